' Stand-in for CRToolBar80, the toolbar control of the screen's maker; the real one can't be had
' here. It holds only the members the screen calls, with text buttons where the real one has art.
Imports System.ComponentModel
Imports VBLibrary

Namespace CRToolBar80

    ''' <summary>Buttons by their position in CR_SetBarra's string (1-based).</summary>
    Public Enum crEnumTBBotoes
        CR_TB_EDITAR = 2
        CR_TB_GRAVAR = 4
        CR_TB_LIMPAR = 5
    End Enum

    ''' <summary>A button's state, as CR_SetBarra writes it: "1" enabled.</summary>
    Public Enum crEnumTBBotaoStatus
        crEnabled = 1
    End Enum

    ''' <summary>
    ''' The toolbar: Edit ("EDITA"), Save ("SALVA") and Cancel ("CANCELA") at positions 2, 4 and 5
    ''' of CR_SetBarra's string, where "0" hides a button, "1" enables it and "2" shows it disabled;
    ''' Exit ("SAI") is always there and enabled. Clicado is raised for enabled buttons only.
    ''' </summary>
    Public Class CRTBAR
        Inherits VB6UserControl
        Implements ISupportInitialize

        Private ReadOnly mBarra As New ToolStrip
        Private ReadOnly mBotoes As New Dictionary(Of Integer, VB6Button)

        Public Event Clicado(ByVal button As VB6Button)

        Public Sub New()
            mBarra.Dock = DockStyle.Fill
            mBarra.GripStyle = ToolStripGripStyle.Hidden
            Controls.Add(mBarra)
            sCria(crEnumTBBotoes.CR_TB_EDITAR, "EDITA", "Editar")
            sCria(crEnumTBBotoes.CR_TB_GRAVAR, "SALVA", "Salvar")
            sCria(crEnumTBBotoes.CR_TB_LIMPAR, "CANCELA", "Cancelar")
            sCria(0, "SAI", "Sair")
        End Sub

        Private Sub sCria(ByVal iPosicao As Integer, ByVal sKey As String, ByVal sTitulo As String)
            Dim b As New VB6Button With {.Key = sKey, .Name = sKey, .Text = sTitulo, .ToolTipText = sTitulo}
            AddHandler b.Click, Sub() CR_ClicaBotao(iPosicao)
            mBarra.Items.Add(b)
            mBotoes(iPosicao) = b
        End Sub

        Public Sub CR_SetBarra(ByVal sBarra As String)
            For Each iPosicao As Integer In mBotoes.Keys
                If iPosicao > 0 AndAlso iPosicao <= sBarra.Length Then CR_SetBotao(iPosicao, Val(sBarra(iPosicao - 1)))
            Next
        End Sub

        ''' <summary>Status as in CR_SetBarra: 0 hidden, 1 enabled, 2 shown disabled.</summary>
        Public Sub CR_SetBotao(ByVal iBotao As crEnumTBBotoes, ByVal iStatus As crEnumTBBotaoStatus)
            mBotoes(iBotao).Visible = iStatus <> 0
            mBotoes(iBotao).Enabled = iStatus = crEnumTBBotaoStatus.crEnabled
        End Sub

        Public Function CR_BotaoAtivo(ByVal iBotao As crEnumTBBotoes) As Boolean
            Return mBotoes(iBotao).Available AndAlso mBotoes(iBotao).Enabled
        End Function

        Public Sub CR_ClicaBotao(ByVal iBotao As crEnumTBBotoes)
            If CR_BotaoAtivo(iBotao) Then RaiseEvent Clicado(mBotoes(iBotao))
        End Sub

        ''' <summary>Shows the buttons' captions, or leaves them to the tooltips.</summary>
        Public Sub CR_MostraTitulo(ByVal fMostra As Boolean)
            For Each b As VB6Button In mBotoes.Values
                b.DisplayStyle = If(fMostra, ToolStripItemDisplayStyle.Text, ToolStripItemDisplayStyle.None)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
