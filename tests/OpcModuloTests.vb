Imports VBLibrary
Imports Xunit

''' <summary>oOpcModulo as the screen calls it: the rows of SIS_OPCAO_MODULO.</summary>
Public Class OpcModuloTests

    <Fact>
    Public Sub Salva_InsereEAtualizaCadaTipo()
        ' The string value holds an apostrophe, so a save that quoted it badly would fail here; a
        ' Retorno of 0 means the row was written.
        Dim t As New Tela
        Assert.Equal(0, t.Grava(1, 0, D_STRING, "d'água").Retorno)
        t.Grava(1, 1, D_INTEGER, 7)
        t.Grava(1, 2, D_CURRENCY, 2.5)
        t.Grava(1, 3, D_DATE, "05/03/2021")
        t.Grava(1, 4, D_DATE, "")
        ' The tipo column follows the type passed: string 0, integer 1, currency 2, date 3. Only
        ' the column for that type is filled, decimals use a comma, and an empty date leaves
        ' cfgValorData empty.
        Assert.Equal({"1|0|0|d'água|0|0|", "1|1|1||7|0|", "1|2|2||0|2,5|", "1|3|3||0|0|05/03/2021 00:00:00", "1|4|3||0|0|"}, t.Linhas())
        ' Saving key 1/2 again updates the existing row instead of adding one, as the five-row
        ' result below shows.
        Dim o As oOpcModulo = t.Grava(1, 2, D_CURRENCY, 3.25)
        o.NroOpcao = 2
        ' With TotalSet False, MontaSet reads back only the option named by NroModulo and
        ' NroOpcao.
        o.TotalSet = False
        o.MontaSet()
        Assert.Equal(0, o.Retorno)
        Assert.Equal("3,25", Format6(o.ValorDec, "#,##0.00", 0, 0))
        ' Changing option 0 from string to integer rewrites its tipo and clears the old string
        ' column.
        t.Grava(1, 0, D_INTEGER, 4)
        t.Grava(1, 4, D_DATE, "07/08/2022")
        o.NroOpcao = 4
        o.MontaSet()
        Assert.Equal("07/08/2022", Format6(o.ValorData, "dd/mm/yyyy", 0, 0))
        Assert.Equal({"1|0|1||4|0|", "1|1|1||7|0|", "1|2|2||0|3,25|", "1|3|3||0|0|05/03/2021 00:00:00", "1|4|3||0|0|07/08/2022 00:00:00"}, t.Linhas())
    End Sub

    <Fact>
    Public Sub MontaSet_LeUmaOuTodasDoModuloEExclui()
        Dim t As New Tela
        t.Grava(6, 3, D_INTEGER, 3)
        t.Grava(6, 1, D_INTEGER, 1)
        t.Grava(7, 0, D_INTEGER, 9)
        Dim o As oOpcModulo = t.Grava(6, 2, D_STRING, "dois")
        ' With TotalSet True, MontaSet reads every option of module 6, ordered by option number
        ' (1, 2, 3) whatever order they were saved in, and skips module 7.
        o.TotalSet = True
        o.MontaSet()
        Dim lidas As New List(Of String)
        ' Retorno stays 0 while a row is loaded and turns 1 once LeProximo passes the last one.
        While o.Retorno = 0
            lidas.Add(o.NroModulo & "-" & o.NroOpcao)
            o.LeProximo()
        End While
        Assert.Equal({"6-1", "6-2", "6-3"}, lidas)
        Assert.Equal(1, o.Retorno)
        ' Option 5 was never saved, so the read returns 1 and not an error.
        o.NroOpcao = 5
        o.TotalSet = False
        o.MontaSet()
        Assert.Equal(1, o.Retorno)
        o.NroOpcao = 2
        o.Exclui()
        Assert.Equal(0, o.Retorno)
        o.MontaSet()
        Assert.Equal(1, o.Retorno)
        Assert.Equal({"6|1|1||1|0|", "6|3|1||3|0|", "7|0|1||9|0|"}, t.Linhas())
    End Sub

    <Fact>
    Public Sub Falhas_DeTraducaoEDoBancoRetornam2()
        Dim t As New Tela
        ' A date that cannot exist fails the save with Retorno 2 and the codes below, and writes
        ' nothing.
        Dim o As oOpcModulo = t.Grava(1, 3, D_DATE, "31/02/2021")
        Assert.Equal(2, o.Retorno)
        Assert.Equal(1019, o.CodErro)
        Assert.Equal(CRLib80.crEnumTipoErro.crSQL, o.TipoErro)
        Assert.Empty(t.Linhas())
        ' With the table gone, the read fails as an application error, not an SQL one.
        t.Cn.Execute("DROP TABLE SIS_OPCAO_MODULO")
        o.MontaSet()
        Assert.Equal(2, o.Retorno)
        Assert.Equal(CRLib80.crEnumTipoErro.crAPLICACAO, o.TipoErro)
    End Sub

End Class
