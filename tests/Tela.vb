Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports CRToolBar80
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the options screen as a host module does, through CROpcMgr.OPC_MostraOpcoes on a new
''' SQLite file, and drives it under Xvfb with real mouse and keyboard input from xdotool. Each
''' message box it shows is recorded as "title|text" in Caixas and answered with Resposta.
''' </summary>
Friend Class Tela
    Public ReadOnly Cn As New ADODB.Connection
    Public ReadOnly Caixas As New List(Of String)
    Public Resposta As DialogResult = DialogResult.OK
    Public Form As fTelaOpcoes
    Private ReadOnly mRespondidas As New HashSet(Of Form)

    Public Sub New()
        Dim sPasta As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(sPasta)
        ' The audit log is written to the current directory.
        Environment.CurrentDirectory = sPasta
        Cn.Open("Data Source=" & Path.Combine(sPasta, "opcoes.db"))
        Cn.Execute(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SIS_OPCAO_MODULO.sql")))
        oSql = New CRSql80.CRSql
        oDll = New CRLib80.CRBiblioteca
    End Sub

    ''' <summary>Stores an option's value through oOpcModulo, as the screen's save does.</summary>
    Public Function Grava(ByVal iModulo As Short, ByVal iOpcao As Short, ByVal iTipo As Short, ByVal valor As Object) As oOpcModulo
        Dim o As New oOpcModulo With {.BD = Cn, .NroModulo = iModulo, .NroOpcao = iOpcao, .Tipo = iTipo}
        Select Case iTipo
            Case D_STRING : o.ValorString = valor
            Case D_INTEGER : o.ValorInt = valor
            Case D_CURRENCY : o.ValorDec = valor
            Case D_DATE : o.ValorData = valor
        End Select
        o.Salva()
        Return o
    End Function

    ''' <summary>Every stored row, "modulo|opcao|tipo|string|int|dec|data", in key order.</summary>
    Public Function Linhas() As List(Of String)
        Dim l As New List(Of String)
        Dim rs As ADODB.Recordset = Cn.Execute("SELECT * FROM SIS_OPCAO_MODULO ORDER BY cfgNroModulo, cfgNroOpcao")
        While Not rs.EOF
            l.Add(String.Join("|", From c In {"cfgNroModulo", "cfgNroOpcao", "cfgTipo", "cfgValorString", "cfgValorInt", "cfgValorDec", "cfgValorData"} Select Convert.ToString(rs.Fields(c).Value)))
            rs.MoveNext()
        End While
        Return l
    End Function

    Public Function Auditoria() As String
        Return If(File.Exists(CRAudit80.CRTrilhaAuditoria.Arquivo), File.ReadAllText(CRAudit80.CRTrilhaAuditoria.Arquivo), "")
    End Function

    ''' <summary>Opens module iModulo for user level iNivel, runs acao once the screen shows, then closes it.</summary>
    Public Sub Abre(ByVal iModulo As Short, ByVal iNivel As Short, ByVal acao As Action)
        Dim erro As Exception = Nothing
        Dim iCaixas As Integer = -1
        Form = Nothing
        ' Mono does not tick a timer again while its handler runs, so the boxes have one of their own.
        Using t As New System.Windows.Forms.Timer With {.Interval = 100}, tCaixas As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler tCaixas.Tick, Sub() sRespondeCaixas()
            AddHandler t.Tick,
                Sub()
                    Form = Application.OpenForms.OfType(Of fTelaOpcoes)().FirstOrDefault(Function(f) f.Visible)
                    If Form Is Nothing OrElse fCaixas().Any() Then Exit Sub
                    t.Stop()
                    Try
                        acao()
                    Catch ex As Exception
                        erro = ex
                    End Try
                    ' The question a pending edit asks on closing is answered No and not recorded.
                    iCaixas = Caixas.Count
                    Resposta = DialogResult.No
                    If Form.Visible Then Form.Close()
                End Sub
            t.Start()
            tCaixas.Start()
            CROpcMgr.OPC_MostraOpcoes(Cn, iModulo, "Teste", iNivel, True)
        End Using
        If iCaixas >= 0 Then Caixas.RemoveRange(iCaixas, Caixas.Count - iCaixas)
        If erro IsNot Nothing Then ExceptionDispatchInfo.Capture(erro).Throw()
    End Sub

    ''' <summary>Records the open message boxes and answers each with Resposta, as its button would.</summary>
    Private Sub sRespondeCaixas()
        For Each f As Form In fCaixas()
            If mRespondidas.Add(f) Then
                Caixas.Add(f.Text & "|" & f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                f.DialogResult = Resposta
            End If
        Next
    End Sub

    Private Function fCaixas() As List(Of Form)
        Return Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible).ToList()
    End Function

    ''' <summary>Pumps the screen's messages until fCondicao holds or iMs pass; returns its last answer.</summary>
    Public Function Espera(ByVal fCondicao As Func(Of Boolean), Optional ByVal iMs As Integer = 5000) As Boolean
        Dim limite As Date = Now.AddMilliseconds(iMs)
        Do
            Application.DoEvents()
            If fCondicao() Then Return True
            Thread.Sleep(20)
        Loop While Now < limite
        Return fCondicao()
    End Function

    ''' <summary>Runs xdotool, pumping the screen's messages while it runs and a little after.</summary>
    Public Sub Xdo(ByVal sArgs As String)
        Using p As Process = Process.Start(New ProcessStartInfo("xdotool", sArgs) With {.UseShellExecute = False})
            Espera(Function() p.HasExited, 20000)
        End Using
        Espera(Function() False, 400)
    End Sub

    Public Sub Clica(ByVal c As Control, ByVal p As Point, Optional ByVal iVezes As Integer = 1)
        Dim s As Point = c.PointToScreen(p)
        Xdo($"mousemove {s.X} {s.Y} click --repeat {iVezes} --delay 120 1")
    End Sub

    Public Function Celula(ByVal iRow As Integer, Optional ByVal iCol As Integer = 2) As String
        Return "" & Form.grParam.DataGridView(iCol, iRow).Value
    End Function

    ''' <summary>Clicks the Valor cell of grid row iRow, scrolled into view first.</summary>
    Public Sub ClicaValor(ByVal iRow As Integer, Optional ByVal iVezes As Integer = 1)
        Dim g As DataGridView = Form.grParam.DataGridView
        If iRow > 15 Then
            g.CurrentCell = g(0, iRow)
            Espera(Function() False, 300)
        End If
        Dim r As Rectangle = g.GetCellDisplayRectangle(2, iRow, False)
        Clica(g, New Point(r.X + r.Width \ 2, r.Y + r.Height \ 2), iVezes)
    End Sub

    ''' <summary>Opens the editor over grid row iRow with a double click and types sTexto over its value.</summary>
    Public Sub Edita(ByVal iRow As Integer, ByVal sTexto As String)
        ClicaValor(iRow, 2)
        Assert.True(Espera(Function() Form.txeValor.Visible), "o editor não abriu na linha " & iRow)
        Clica(Form.txeValor, New Point(5, 5))
        ' Xvfb runs no window manager: once a message box has closed, Mono no longer takes a click as
        ' activating the screen, so the focus that the click gives on a desktop is given here.
        If Not Form.txeValor.Focused Then Form.txeValor.Focus()
        Xdo("key ctrl+a BackSpace")
        If sTexto <> "" Then Xdo("type --delay 40 """ & sTexto & """")
    End Sub

    ''' <summary>Types sTexto over grid row iRow's value, as Edita does, and presses Salvar.</summary>
    Public Sub Salva(ByVal iRow As Integer, ByVal sTexto As String)
        Edita(iRow, sTexto)
        Botao("SALVA")
    End Sub

    Public Sub Tecla(ByVal sTecla As String)
        Xdo("key " & sTecla)
    End Sub

    Public Sub Botao(ByVal sKey As String)
        Dim barra As ToolStrip = Form.CRTBAR1.Controls.OfType(Of ToolStrip)().First()
        Dim r As Rectangle = barra.Items(sKey).Bounds
        Clica(barra, New Point(r.X + r.Width \ 2, r.Y + r.Height \ 2))
    End Sub

    Public Function Ativo(ByVal botao As crEnumTBBotoes) As Boolean
        Return Form.CRTBAR1.CR_BotaoAtivo(botao)
    End Function
End Class
