Imports CRToolBar80
Imports Xunit

''' <summary>The screen, driven as a user drives it, and the rules it rests on.</summary>
Public Class TelaTests

    <Fact>
    Public Sub Abrir_MostraPadroesEValoresGravados()
        ' Row 0 of the grid is its header, so grid row r shows option r-1; option 1 saved here
        ' appears on row 2.
        Dim t As New Tela
        t.Grava(9, 1, D_INTEGER, 8)
        t.Abre(9, 1, Sub()
                         Assert.Equal("Opções do Módulo Teste", t.Form.lblNomeModulo.Caption)
                         Assert.Equal({"#", "Nome da Opção", "Valor"}, {t.Celula(0, 0), t.Celula(0, 1), t.Celula(0)})
                         Assert.Equal("(*)Tamanho mínimo da senha", t.Celula(2, 1))
                         Assert.Equal("8", t.Celula(2))
                         Assert.Equal("0 - Desativado", t.Celula(3))
                         Assert.Equal("1 - Sim", t.Celula(20))
                         ' Module 9 lists options up to row 30, and row 31 stays empty.
                         Assert.Equal("30", t.Celula(30, 0))
                         Assert.Equal("", t.Celula(31, 0))
                     End Sub)
        t.Abre(6, 0, Sub() Assert.Equal("1 - Colaboradores ativos atualmente", t.Celula(41)))
        ' Module 5 shows no option rows at all.
        t.Abre(5, 0, Sub() Assert.All(Enumerable.Range(1, 46), Sub(r) Assert.Equal("", t.Celula(r, 0))))
    End Sub

    <Fact>
    Public Sub Selecionar_MostraAjudaEArmaOEditor()
        Dim t As New Tela
        ' A single click shows the option's help and loads the editor with its mask and current
        ' value. The editor stays hidden, and only Edit is enabled.
        t.Abre(6, 1, Sub()
                         t.ClicaValor(9)
                         Assert.StartsWith("1-Lotação", t.Form.msgBar.Caption)
                         Assert.Equal("#", t.Form.txeValor.Mask)
                         Assert.Equal("1", t.Form.txeValor.Text)
                         Assert.False(t.Form.txeValor.Visible)
                         Assert.True(t.Ativo(crEnumTBBotoes.CR_TB_EDITAR))
                     End Sub)
    End Sub

    <Fact>
    Public Sub Selecionar_OpcoesTravadasNaoAbrem()
        Dim t As New Tela
        ' At user level 1, the "(*)" option on row 2 does not open on a double click, but its help
        ' still shows. At level 0, row 2 opens while row 1 does not.
        t.Abre(9, 1, Sub()
                         t.ClicaValor(2, 2)
                         Assert.False(t.Espera(Function() t.Form.txeValor.Visible, 1000))
                         Assert.False(t.Ativo(crEnumTBBotoes.CR_TB_EDITAR))
                         Assert.StartsWith("Entre 6 e 10 caracteres", t.Form.msgBar.Caption)
                     End Sub)
        t.Abre(9, 0, Sub()
                         t.ClicaValor(1, 2)
                         Assert.False(t.Espera(Function() t.Form.txeValor.Visible, 1000))
                         t.ClicaValor(2, 2)
                         Assert.True(t.Espera(Function() t.Form.txeValor.Visible))
                     End Sub)
    End Sub

    ''' <summary>
    ''' Edit places the editor within 2 pixels of the Valor cell's top-left corner, in screen
    ''' coordinates mapped back to the form.
    ''' </summary>
    <Fact>
    Public Sub Editar_MostraOEditorSobreACelula()
        Dim t As New Tela
        t.Abre(6, 0, Sub()
                         t.ClicaValor(9)
                         t.Botao("EDITA")
                         Assert.True(t.Espera(Function() t.Form.txeValor.Visible))
                         Dim g As DataGridView = t.Form.grParam.DataGridView
                         Dim celula As Point = t.Form.PointToClient(g.PointToScreen(g.GetCellDisplayRectangle(2, 9, False).Location))
                         Assert.InRange(t.Form.txeValor.Top, celula.Y - 2, celula.Y + 2)
                         Assert.InRange(t.Form.txeValor.Left, celula.X - 2, celula.X + 2)
                         Assert.Equal("1", t.Form.txeValor.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub Digitar_EnterCopiaParaACelulaESetasMovemOEditor()
        Dim t As New Tela
        ' The mask shows the typed "2.5" as "2,5", and the edit enables Save and Clear. Return
        ' copies the value to the cell formatted as "2,50". Down moves the editor to row 2 with
        ' that row's value and mask. Escape there leaves it open, while Escape after moving back
        ' up closes it.
        t.Abre(3, 0, Sub()
                         t.Edita(1, "2.5")
                         Assert.True(t.Ativo(crEnumTBBotoes.CR_TB_GRAVAR) And t.Ativo(crEnumTBBotoes.CR_TB_LIMPAR))
                         Assert.Equal("2,5", t.Form.txeValor.Text)
                         t.Tecla("Return")
                         Assert.Equal("2,50", t.Celula(1))
                         t.Tecla("Down")
                         Assert.Equal("0", t.Form.txeValor.Text)
                         Assert.Equal("#", t.Form.txeValor.Mask)
                         t.Tecla("Escape")
                         Assert.True(t.Form.txeValor.Visible)
                         t.Tecla("Up")
                         t.Tecla("Escape")
                         Assert.True(t.Espera(Function() Not t.Form.txeValor.Visible))
                     End Sub)
        ' Return and the arrow keys only change the grid, so nothing reaches the table.
        Assert.Empty(t.Linhas())
    End Sub

    <Fact>
    Public Sub Digitar_EnterConfereVazioNumeroEData()
        Dim t As New Tela
        t.Abre(9, 0, Sub()
                         t.Edita(16, "")
                         t.Tecla("Return")
                         t.Edita(18, "abc")
                         t.Tecla("Return")
                     End Sub)
        t.Abre(7, 0, Sub()
                         t.Edita(2, "31022021")
                         t.Tecla("Return")
                         Assert.Equal("", t.Celula(2))
                         t.Edita(2, "05032021")
                         t.Tecla("Return")
                         Assert.Equal("05/03/2021", t.Celula(2))
                     End Sub)
        Assert.Equal({"Crítica|Erro 667", "Crítica|Erro 168", "Crítica|Erro 22"}, t.Caixas)
    End Sub

    <Fact>
    Public Sub Salvar_GravaRegistraEMostraOValor()
        Dim t As New Tela
        t.Abre(9, 0, Sub()
                         t.Salva(16, "a'b")
                         Assert.True(t.Espera(Function() t.Linhas().Count = 1))
                         Assert.Equal("a'b", t.Celula(16))
                         Assert.False(t.Form.txeValor.Visible)
                         Assert.False(t.Ativo(crEnumTBBotoes.CR_TB_GRAVAR))
                     End Sub)
        t.Abre(3, 0, Sub()
                         t.Salva(1, "2.5")
                         Assert.True(t.Espera(Function() t.Celula(1) = "2,50"))
                     End Sub)
        t.Abre(7, 0, Sub()
                         t.Salva(2, "05032021")
                         Assert.True(t.Espera(Function() t.Celula(2) = "05/03/2021"))
                     End Sub)
        Assert.Equal({"3|0|2||0|2,5|", "7|1|3||0|0|05/03/2021 00:00:00", "9|15|0|a'b|0|0|"}, t.Linhas())
        Assert.Contains("Definição de Opção de Módulo Nro.: 16-Rubricas Controladas para Avisos e Alertas: a'b", t.Auditoria())
        Assert.Empty(t.Caixas)
    End Sub

    <Fact>
    Public Sub Salvar_RecusaForaDaFaixaNaoNumeroEDataInvalida()
        Dim t As New Tela
        t.Abre(9, 0, Sub()
                         t.Salva(2, "5")
                         t.Salva(2, "8")
                     End Sub)
        t.Abre(6, 0, Sub()
                         t.Salva(12, "x")
                         t.Salva(38, "5")
                     End Sub)
        t.Abre(7, 0, Sub()
                         t.Salva(2, "31022021")
                     End Sub)
        Assert.Equal({"Crítica|Erro 1033", "Crítica|Erro 168", "Crítica|Erro 1033", "Crítica|Erro 1033"}, t.Caixas)
        Assert.Equal({"9|1|1||8|0|"}, t.Linhas())
        Assert.DoesNotContain("Nro.: 12", t.Auditoria())
    End Sub

    <Fact>
    Public Sub Salvar_Modulo7Opcao8ConfereAOpcao3()
        Dim t As New Tela
        t.Abre(7, 0, Sub()
                         t.Salva(8, "2")
                     End Sub)
        t.Grava(7, 2, D_INTEGER, 1)
        t.Abre(7, 0, Sub()
                         t.Salva(8, "2")
                     End Sub)
        Assert.Equal({"Crítica|Erro 1033", "Crítica|Erro 1033"}, t.Caixas)
        t.Grava(7, 2, D_INTEGER, 2)
        t.Abre(7, 0, Sub()
                         t.Salva(8, "2")
                         Assert.True(t.Espera(Function() t.Celula(8) = "2 - Não"))
                     End Sub)
        Assert.Equal({"7|2|1||2|0|", "7|7|1||2|0|"}, t.Linhas())
    End Sub

    <Fact>
    Public Sub Salvar_Modulo3Opcao11NaoVoltaAZero()
        Dim t As New Tela
        t.Abre(3, 0, Sub()
                         t.Salva(11, "0")
                         Assert.True(t.Espera(Function() Not t.Ativo(crEnumTBBotoes.CR_TB_LIMPAR)))
                         t.Salva(11, "1")
                         Assert.True(t.Espera(Function() t.Celula(11) = "1 - Variável"))
                     End Sub)
        Assert.Single(t.Caixas)
        Assert.StartsWith("Crítica|O valor do step não pode voltar a ser '0-Fixo'", t.Caixas(0))
        Assert.Equal({"3|10|1||1|0|"}, t.Linhas())
    End Sub

    <Fact>
    Public Sub Salvar_Modulo6Opcao42SempreVazia()
        Dim t As New Tela
        t.Abre(6, 0, Sub()
                         t.Salva(42, "x")
                         Assert.True(t.Espera(Function() t.Linhas().Count = 1))
                     End Sub)
        Assert.Equal({"6|41|0||0|0|"}, t.Linhas())
    End Sub

    <Fact>
    Public Sub Cancelar_DescartaAEdicao()
        Dim t As New Tela
        t.Grava(6, 11, D_INTEGER, 7)
        t.Abre(6, 0, Sub()
                         t.Edita(12, "9")
                         t.Tecla("Return")
                         Assert.Equal("9", t.Celula(12))
                         t.Botao("CANCELA")
                         Assert.True(t.Espera(Function() t.Celula(12) = "7"))
                         Assert.False(t.Form.txeValor.Visible)
                         Assert.False(t.Ativo(crEnumTBBotoes.CR_TB_GRAVAR))
                     End Sub)
        Assert.Equal({"6|11|1||7|0|"}, t.Linhas())
    End Sub

    <Fact>
    Public Sub Sair_PerguntaSeHaEdicaoPendente()
        Dim t As New Tela
        t.Abre(6, 0, Sub()
                         t.Edita(1, "1")
                         t.Resposta = DialogResult.Yes
                         t.Botao("SAI")
                         Assert.True(t.Espera(Function() t.Linhas().Count = 1))
                         Assert.True(t.Form.Visible)
                         t.Botao("SAI")
                         Assert.True(t.Espera(Function() Not t.Form.Visible))
                     End Sub)
        t.Abre(6, 0, Sub()
                         t.Edita(2, "1")
                         t.Resposta = DialogResult.No
                         t.Botao("SAI")
                         Assert.True(t.Espera(Function() Not t.Form.Visible))
                     End Sub)
        Assert.Equal({"Saida|Deseja salvar as alterações?", "Saida|Deseja salvar as alterações?"}, t.Caixas)
        Assert.Equal({"6|0|1||1|0|"}, t.Linhas())
    End Sub

    <Fact>
    Public Sub Falha_AoCarregarOuMontarMostraOErroEFecha()
        Dim t As New Tela
        t.Abre(6, 0, Sub()
                         t.Salva(12, "99999")
                         Assert.True(t.Espera(Function() Not t.Form.Visible))
                     End Sub)
        Assert.StartsWith("Monta Opção|Erro 6", t.Caixas(0))
        Assert.Empty(t.Linhas())
        Assert.Equal("", t.Auditoria())
        ' With the table dropped, loading the options fails in "Busca Opções", so the screen never
        ' shows and the action never runs.
        t.Cn.Execute("DROP TABLE SIS_OPCAO_MODULO")
        Dim fAbriu As Boolean = False
        t.Abre(6, 0, Sub() fAbriu = True)
        Assert.False(fAbriu)
        Assert.StartsWith("Busca Opções|Erro ", t.Caixas.Last())
    End Sub

End Class
