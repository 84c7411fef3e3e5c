' Stand-in for CRErro80, the error manager of the screen's maker; the real one can't be had here.
' It shows the error in a message box.

Namespace CRErro80

    Public Class CRGerenciadorDeErros
        ''' <summary>Shows the code, the message when given, and the title; returns the answer.</summary>
        Public Function CR_ExibeErros(ByVal iCodigo As Integer, ByVal sMensagem As String, ByVal iEstilo As Integer, ByVal sTitulo As String, ByVal iTipo As Integer) As Short
            Return MsgBox("Erro " & iCodigo & If(sMensagem = "", "", ": " & sMensagem), CType(iEstilo, MsgBoxStyle), sTitulo)
        End Function
    End Class

End Namespace
