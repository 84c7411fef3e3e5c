''' <summary>
''' What a host module calls to show and change its own options: the screen opens, modal, on the
''' host's open connection, with the options of module iNroModulo.
''' </summary>
Public Class CROpcMgr

    Public Shared Sub OPC_MostraOpcoes(ByVal cn As ADODB.Connection, ByVal iNroModulo As Short, ByVal sNomeModulo As String, ByVal iUserNivel As Short, ByVal fMostraTitulo As Boolean)
        oDll = New CRLib80.CRBiblioteca
        oSql = New CRSql80.CRSql
        oErro = New CRErro80.CRGerenciadorDeErros
        oOpcMod = New oOpcModulo With {.BD = cn, .NroModulo = iNroModulo}
        giNroModulo = iNroModulo
        gsNomeModulo = sNomeModulo
        giUserNivel = iUserNivel
        gfMostraTitulo = fMostraTitulo
        OPC_sSetaOpcoes(iNroModulo)
        Using f As New fTelaOpcoes
            f.ShowDialog()
        End Using
    End Sub

End Class
