' Stand-in for VBLibrary, the VB6-compatibility layer over Windows Forms that the screen was
' converted onto; the real library can't be had here. It holds only the members the screen calls.
' Sizes and positions named as in VB6 (Left, Top, Width, Height, ScaleHeight, ColWidth, Move) are
' in twips, 15 to the pixel; the designer's Location and Size stay pixels.
Imports System.ComponentModel

Namespace VBLibrary

    Namespace VBRUN
        Public Enum AlignConstants
            vbAlignTop = 1
        End Enum

        Public Enum MousePointerConstants
            vbDefault = 0
            vbHourglass = 11
        End Enum

        Public Enum FormBorderStyleConstants
            FixedSingle = 1
        End Enum
    End Namespace

    Namespace MSFlexGridLib
        Public Enum AppearanceSettings
            flexFlat = 0
        End Enum

        Public Enum BorderStyleSettings
            flexBorderNone = 0
        End Enum

        Public Enum FocusRectSettings
            flexFocusNone = 0
        End Enum

        Public Enum GridLineSettings
            flexGridNone = 0
        End Enum

        Public Enum HighLightSettings
            flexHighlightNever = 0
        End Enum

        Public Enum SelectionModeSettings
            flexSelectionByRow = 1
        End Enum
    End Namespace

    Namespace MSMask
        Public Enum ClipModeConstants
            mskExcludeLiterals = 1
        End Enum
    End Namespace

    Public Enum VB6BorderStyleConstants
        vbFixedSingle = 1
    End Enum

    Public Enum VB6BackStyleConstants
        vbTransparent = 0
    End Enum

    Friend Module Medidas
        ''' <summary>
        ''' Fixed at 15 twips per pixel, which VB6's Screen.TwipsPerPixelX and TwipsPerPixelY equal
        ''' only at 96 DPI; at any other DPI setting every twip conversion here differs from VB6.
        ''' </summary>
        Public Const PorPixel As Integer = 15

        Public Function Pixels(ByVal twips As Single) As Integer
            Return CInt(twips / PorPixel)
        End Function

        Public Function Borda(ByVal estilo As VB6BorderStyleConstants) As BorderStyle
            Return If(estilo = VB6BorderStyleConstants.vbFixedSingle, BorderStyle.FixedSingle, BorderStyle.None)
        End Function
    End Module

    Public Class VB6Form
        Inherits Form

        ''' <summary>Raised when the form is closing; a Cancel other than 0 keeps it open.</summary>
        Public Event Unload(ByRef Cancel As Short)

        Protected Property ObjectIsInitializing As Boolean

        Protected Overridable Sub InitializeComponents()
        End Sub

        Public Shadows Property Top As Single
            Get
                Return MyBase.Top * PorPixel
            End Get
            Set(ByVal value As Single)
                MyBase.Top = Pixels(value)
            End Set
        End Property

        Public Shadows Property Left As Single
            Get
                Return MyBase.Left * PorPixel
            End Get
            Set(ByVal value As Single)
                MyBase.Left = Pixels(value)
            End Set
        End Property

        Public Shadows ReadOnly Property Width As Single
            Get
                Return MyBase.Width * PorPixel
            End Get
        End Property

        Public Shadows ReadOnly Property Height As Single
            Get
                Return MyBase.Height * PorPixel
            End Get
        End Property

        Public ReadOnly Property ScaleHeight As Single
            Get
                Return ClientSize.Height * PorPixel
            End Get
        End Property

        Public WriteOnly Property MousePointer As VBRUN.MousePointerConstants
            Set(ByVal value As VBRUN.MousePointerConstants)
                ' Only vbHourglass gives a different cursor; every other MousePointer value, such
                ' as an arrow or an I-beam, falls back to the default cursor, unlike VB6.
                Cursor = If(value = VBRUN.MousePointerConstants.vbHourglass, Cursors.WaitCursor, Cursors.Default)
            End Set
        End Property

        Public Shadows WriteOnly Property BorderStyle As VBRUN.FormBorderStyleConstants
            Set(ByVal value As VBRUN.FormBorderStyleConstants)
                ' The value is ignored: any BorderStyle, including none or sizable, gives a fixed
                ' single border, unlike a VB6 form.
                FormBorderStyle = FormBorderStyle.FixedSingle
            End Set
        End Property

        Public WriteOnly Property MaxButton As Boolean
            Set(ByVal value As Boolean)
                MaximizeBox = value
            End Set
        End Property

        Public WriteOnly Property MinButton As Boolean
            Set(ByVal value As Boolean)
                MinimizeBox = value
            End Set
        End Property

        Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
            Dim Cancel As Short = 0
            RaiseEvent Unload(Cancel)
            e.Cancel = Cancel <> 0
            MyBase.OnFormClosing(e)
        End Sub
    End Class

    Public Class VB6Control
        Inherits UserControl

        Public Shadows ReadOnly Property Top As Single
            Get
                Return MyBase.Top * PorPixel
            End Get
        End Property

        Public Shadows ReadOnly Property Width As Single
            Get
                Return MyBase.Width * PorPixel
            End Get
        End Property

        Public Shadows Property Height As Single
            Get
                Return MyBase.Height * PorPixel
            End Get
            Set(ByVal value As Single)
                MyBase.Height = Pixels(value)
            End Set
        End Property
    End Class

    Public Class VB6UserControl
        Inherits UserControl

        Public WriteOnly Property Align As VBRUN.AlignConstants
            Set(ByVal value As VBRUN.AlignConstants)
                ' The value is ignored: any Align setting docks the control at the top, unlike
                ' VB6, where vbAlignBottom, vbAlignLeft and vbAlignRight dock it elsewhere.
                Dock = DockStyle.Top
            End Set
        End Property
    End Class

    Public Class VB6Component
        Inherits Component

        Public Property Name As String
        Public Property Name6 As String
        Public Property ParentForm As Form
    End Class

    Public Class VB6ImageList
        Inherits VB6Component
        Implements ISupportInitialize

        Public Property ImageList As ImageList
        Public Property MaskColor As Color

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class VB6PictureBox
        Inherits Panel
        Implements ISupportInitialize

        Public Shadows WriteOnly Property BorderStyle As VB6BorderStyleConstants
            Set(ByVal value As VB6BorderStyleConstants)
                MyBase.BorderStyle = Borda(value)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class VB6Label
        Inherits Label

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property

        Public WriteOnly Property BackStyle As VB6BackStyleConstants
            Set(ByVal value As VB6BackStyleConstants)
                If value = VB6BackStyleConstants.vbTransparent Then BackColor = Color.Transparent
            End Set
        End Property

        Public Shadows WriteOnly Property BorderStyle As VB6BorderStyleConstants
            Set(ByVal value As VB6BorderStyleConstants)
                MyBase.BorderStyle = Borda(value)
            End Set
        End Property
    End Class

    ''' <summary>A toolbar button, known by its Key.</summary>
    Public Class VB6Button
        Inherits ToolStripButton

        Public Property Key As String
    End Class

    ''' <summary>
    ''' MSFlexGrid over a DataGridView: grid row r is DataGridView row r, row 0 the fixed header row.
    ''' Row and Col are the current cell, which Text reads and writes.
    ''' </summary>
    Public Class VB6MSFlexGrid
        Inherits VB6Control
        Implements ISupportInitialize

        Private ReadOnly mGrade As New Grade
        Private mRows, mCols, mRow, mCol As Integer
        Private mPintada As Boolean

        Public Event DblClick()

        Public Sub New()
            With mGrade
                .Dock = DockStyle.Fill
                .ReadOnly = True
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToResizeRows = False
                .RowHeadersVisible = False
                .ColumnHeadersVisible = False
                .MultiSelect = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .BackgroundColor = SystemColors.Window
            End With
            Controls.Add(mGrade)
            AddHandler mGrade.CellClick, AddressOf Celula_Click
            AddHandler mGrade.CellDoubleClick, AddressOf Celula_DblClick
            AddHandler mGrade.Paint, Sub() mPintada = True
        End Sub

        Public ReadOnly Property DataGridView As DataGridView
            Get
                Return mGrade
            End Get
        End Property

        Public Property AllowBigSelection As Boolean
        Public Property Appearance As MSFlexGridLib.AppearanceSettings
        Public Property BackColorBkg As Color
        Public Property BackColorFixed As Color
        Public Property BackColorSel As Color
        Public Shadows Property BorderStyle As MSFlexGridLib.BorderStyleSettings
        Public Property FixedCols As Integer
        Public Property FocusRect As MSFlexGridLib.FocusRectSettings
        Public Property ForeColorFixed As Color
        Public Property ForeColorSel As Color
        Public Property FormatString As String
        Public Property GridColor As Color
        Public Property GridColorFixed As Color
        Public Property GridLines As MSFlexGridLib.GridLineSettings
        Public Property GridLinesFixed As MSFlexGridLib.GridLineSettings
        Public Property GridLineWidth As Short
        Public Property Redraw As Boolean
        Public Property SelectionMode As MSFlexGridLib.SelectionModeSettings
        Public Property ColSel As Integer

        Public Property Rows As Integer
            Get
                Return mRows
            End Get
            Set(ByVal value As Integer)
                mRows = value
                sAjusta()
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return mCols
            End Get
            Set(ByVal value As Integer)
                mCols = value
                sAjusta()
            End Set
        End Property

        Public Property Row As Integer
            Get
                Return mRow
            End Get
            Set(ByVal value As Integer)
                mRow = value
                sMarca()
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return mCol
            End Get
            Set(ByVal value As Integer)
                mCol = value
                sMarca()
            End Set
        End Property

        Public Shadows Property Text As String
            Get
                Return "" & mGrade(mCol, mRow).Value
            End Get
            Set(ByVal value As String)
                mGrade(mCol, mRow).Value = value
            End Set
        End Property

        Public Property ColWidth(ByVal iCol As Integer) As Single
            Get
                Return mGrade.Columns(iCol).Width * PorPixel
            End Get
            Set(ByVal value As Single)
                mGrade.Columns(iCol).Width = Pixels(value)
            End Set
        End Property

        Public WriteOnly Property ColAlignment(ByVal iCol As Integer) As Short
            Set(ByVal value As Short)
                mGrade.Columns(iCol).DefaultCellStyle.Alignment = fAlinhamento(value)
            End Set
        End Property

        Public WriteOnly Property FixedAlignment(ByVal iCol As Integer) As Short
            Set(ByVal value As Short)
                mGrade(iCol, 0).Style.Alignment = fAlinhamento(value)
            End Set
        End Property

        ''' <summary>flexHighlightNever (0) hides the selection; any other value shows it.</summary>
        Public WriteOnly Property HighLight As MSFlexGridLib.HighLightSettings
            Set(ByVal value As MSFlexGridLib.HighLightSettings)
                With mGrade.DefaultCellStyle
                    ' Only flexHighlightNever is told apart: flexHighlightWithFocus shows the
                    ' selection even when the grid lacks focus, unlike MSFlexGrid.
                    .SelectionBackColor = If(value = MSFlexGridLib.HighLightSettings.flexHighlightNever, .BackColor, SystemColors.Highlight)
                    .SelectionForeColor = If(value = MSFlexGridLib.HighLightSettings.flexHighlightNever, .ForeColor, SystemColors.HighlightText)
                End With
            End Set
        End Property

        Public Sub SetFocus()
            mGrade.Focus()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>MSFlexGrid codes: 0 to 8 are left, centre and right, each top, centre and bottom.</summary>
        Private Shared Function fAlinhamento(ByVal iCodigo As Short) As DataGridViewContentAlignment
            Return CType((1 << (iCodigo \ 3)) << (4 * (iCodigo Mod 3)), DataGridViewContentAlignment)
        End Function

        Private Sub sAjusta()
            If mCols = 0 Then Exit Sub
            mGrade.ColumnCount = mCols
            mGrade.RowCount = mRows
            For Each c As DataGridViewColumn In mGrade.Columns
                c.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            If mRows > 0 Then
                mGrade.Rows(0).Frozen = True
                mGrade.Rows(0).DefaultCellStyle.BackColor = SystemColors.Control
            End If
        End Sub

        ''' <summary>Makes Row and Col the DataGridView's current cell, once it is on screen, without scrolling it.</summary>
        Private Sub sMarca()
            ' Out-of-range Row or Col values are stored without error, where MSFlexGrid raises
            ' one. Before the first paint, the DataGridView's current cell is not moved.
            If mPintada AndAlso mRow < mGrade.RowCount AndAlso mCol < mGrade.ColumnCount Then
                Dim iTopo As Integer = mGrade.Rolagem.Value
                mGrade.CurrentCell = mGrade(mCol, mRow)
                mGrade.Rolagem.Value = iTopo
            End If
        End Sub

        ''' <summary>A DataGridView that lets its vertical scroll bar be read and set.</summary>
        Private Class Grade
            Inherits DataGridView

            Public ReadOnly Property Rolagem As ScrollBar
                Get
                    Return VerticalScrollBar
                End Get
            End Property
        End Class

        Private Sub Celula_Click(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            ' Clicks on the fixed row 0 raise no Click and leave Row and Col unchanged, while
            ' MSFlexGrid raises Click for a click on any cell.
            If e.RowIndex < 1 OrElse e.ColumnIndex < 0 Then Exit Sub
            mRow = e.RowIndex
            mCol = e.ColumnIndex
            OnClick(EventArgs.Empty)
        End Sub

        Private Sub Celula_DblClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            If e.RowIndex < 1 OrElse e.ColumnIndex < 0 Then Exit Sub
            RaiseEvent DblClick()
        End Sub
    End Class

    ''' <summary>
    ''' MaskEdBox over a MaskedTextBox. Mask takes VB6 syntax ("#" a digit, other characters
    ''' literals, "" none). KeyDown and KeyPress hand their code by reference: 0 swallows the key,
    ''' another KeyAscii replaces the character typed.
    ''' </summary>
    Public Class VB6MaskEdBox
        Inherits MaskedTextBox

        Private mMascara As String = ""

        Public Shadows Event KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        Public Shadows Event KeyPress(ByRef KeyAscii As Short)
        Public Event Change()

        Public Property ClipMode As MSMask.ClipModeConstants

        Public Shadows Property Mask As String
            Get
                Return mMascara
            End Get
            Set(ByVal value As String)
                ' Mono's MaskedTextBox forgets TextMaskFormat when its mask changes.
                Dim formato As MaskFormat = TextMaskFormat
                mMascara = value
                MyBase.Mask = value.Replace("#", "9")
                TextMaskFormat = formato
            End Set
        End Property

        ''' <summary>Setting keeps, from the start, the characters that fit the mask in order.</summary>
        Public Shadows Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                If mMascara = "" Then
                    MyBase.Text = value
                    Exit Property
                End If
                Dim i As Integer = 0
                For Each c As Char In mMascara
                    ' VB6's MaskEdBox rejects text that does not fit its mask with an error. This
                    ' stub instead keeps the leading part that fits: with mask "##/##", "12a4"
                    ' stops at 'a' against '/' and gives "12".
                    If i >= value.Length OrElse If(c = "#"c, Not Char.IsDigit(value(i)), value(i) <> c) Then Exit For
                    i += 1
                Next
                MyBase.Text = value.Substring(0, i)
            End Set
        End Property

        Public ReadOnly Property FormattedText As String
            Get
                Return If(mMascara = "", MyBase.Text, MaskedTextProvider.ToString(False, True))
            End Get
        End Property

        Public ReadOnly Property ClipText As String
            Get
                Return If(mMascara = "", MyBase.Text, MaskedTextProvider.ToString(False, False))
            End Get
        End Property

        Public Shadows Property Width As Single
            Get
                Return MyBase.Width * PorPixel
            End Get
            Set(ByVal value As Single)
                MyBase.Width = Pixels(value)
            End Set
        End Property

        ''' <summary>Twips; Single.MinValue leaves that value as it is.</summary>
        Public Shadows Sub Move(ByVal nEsquerda As Single, ByVal nTopo As Single, ByVal nLargura As Single, ByVal nAltura As Single)
            If nEsquerda <> Single.MinValue Then MyBase.Left = Pixels(nEsquerda)
            If nTopo <> Single.MinValue Then MyBase.Top = Pixels(nTopo)
            If nLargura <> Single.MinValue Then MyBase.Width = Pixels(nLargura)
            If nAltura <> Single.MinValue Then MyBase.Height = Pixels(nAltura)
        End Sub

        Public Property SelStart As Integer
            Get
                Return SelectionStart
            End Get
            Set(ByVal value As Integer)
                SelectionStart = value
            End Set
        End Property

        Public Property SelLength As Integer
            Get
                Return SelectionLength
            End Get
            Set(ByVal value As Integer)
                SelectionLength = value
            End Set
        End Property

        Public Sub ZOrder(ByVal iPosicao As Integer)
            If iPosicao = 0 Then BringToFront() Else SendToBack()
        End Sub

        Public Sub SetFocus()
            Focus()
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent Change()
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            Dim KeyCode As Short = CShort(e.KeyCode)
            Dim Shift As Short = CShort(CInt(e.Modifiers) >> 16)
            RaiseEvent KeyDown(KeyCode, Shift)
            If KeyCode = 0 Then
                e.Handled = True
                e.SuppressKeyPress = True
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            Dim KeyAscii As Short = CShort(AscW(e.KeyChar))
            RaiseEvent KeyPress(KeyAscii)
            If KeyAscii = 0 Then
                e.Handled = True
            Else
                e.KeyChar = ChrW(KeyAscii)
            End If
            MyBase.OnKeyPress(e)
        End Sub
    End Class

    Public Class VisualBasic6_Support
        Public Class Screen6
            Public Shared ReadOnly Property Height As Single
                Get
                    Return Screen.PrimaryScreen.Bounds.Height * PorPixel
                End Get
            End Property

            Public Shared ReadOnly Property Width As Single
                Get
                    Return Screen.PrimaryScreen.Bounds.Width * PorPixel
                End Get
            End Property
        End Class
    End Class

    Public Class VB6ArrayMethods
        ''' <summary>ReDim with VB6's fresh elements: each entry of a class type is created.</summary>
        Public Shared Sub Redim6(Of T)(ByRef arr() As T, ByVal lower As Integer, ByVal upper As Integer)
            ' The lower bound does not shape the array, which always starts at 0, unlike VB6's
            ' ReDim with a lower bound. Entries below lower stay Nothing.
            ReDim arr(upper)
            If GetType(T).IsClass AndAlso GetType(T).GetConstructor(Type.EmptyTypes) IsNot Nothing Then
                For i As Integer = lower To upper
                    arr(i) = Activator.CreateInstance(Of T)()
                Next
            End If
        End Sub

        Public Shared Sub Erase6(Of T)(ByRef arr() As T)
            arr = Nothing
        End Sub
    End Class

    Public Class VB6VariantMethods
        Public Shared Function IsNull6(ByVal value As Object) As Boolean
            Return value Is Nothing OrElse TypeOf value Is DBNull
        End Function
    End Class

    Public Module VB6Functions
        ''' <summary>VB6 Format for the two formats the screen uses: "dd/mm/yyyy" and "#,##0.00".</summary>
        Public Function Format6(ByVal value As Object, ByVal sFormato As String, ByVal iPrimeiroDia As Integer, ByVal iPrimeiraSemana As Integer) As String
            If "" & value = "" Then Return ""
            If sFormato = "dd/mm/yyyy" Then Return CDate(value).ToString("dd/MM/yyyy")
            ' Any format other than "dd/mm/yyyy" goes to Double.ToString as a .NET format string.
            ' VB6 named formats such as "Short Date" or "Currency" are not handled, unlike VB6
            ' Format.
            Return CDbl(value).ToString(sFormato)
        End Function

        Public Function IsNumeric6(ByVal value As Object) As Boolean
            Return IsNumeric(value)
        End Function

        Public Function IsDate6(ByVal value As Object) As Boolean
            Return IsDate(value)
        End Function

        Public Function Len6(ByVal value As String) As Integer
            Return Len(value)
        End Function

        Public Function MsgBox6(ByVal prompt As String, ByVal style As MsgBoxStyle, ByVal title As String) As MsgBoxResult
            Return MsgBox(prompt, style, title)
        End Function

        Public Sub Unload6(ByVal form As Form)
            form.Close()
        End Sub
    End Module

End Namespace
