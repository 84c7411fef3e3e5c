<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fTelaOpcoes
	Inherits VBLibrary.VB6Form
	
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
	
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	
	Public WithEvents ImageList1 As VBLibrary.VB6ImageList
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents lblNomeModulo As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public WithEvents grParam As VBLibrary.VB6MSFlexGrid
	Public WithEvents txeValor As VBLibrary.VB6MaskEdBox
	Public WithEvents msgBar As VBLibrary.VB6Label
	Public WithEvents ImageList1_Control As System.Windows.Forms.ImageList
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()

		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fTelaOpcoes))
		Me.ImageList1 = New VBLibrary.VB6ImageList
		Me.ImageList1_Control = New System.Windows.Forms.ImageList(Me.components)
		Me.CRTBAR1 = New CRToolBar80.CRTBAR
		Me.Picture1 = New VBLibrary.VB6PictureBox
		Me.lblNomeModulo = New VBLibrary.VB6Label
		Me.Label1 = New VBLibrary.VB6Label
		Me.grParam = New VBLibrary.VB6MSFlexGrid
		Me.txeValor = New VBLibrary.VB6MaskEdBox
		Me.msgBar = New VBLibrary.VB6Label
		CType(Me.ImageList1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		CType(Me.grParam, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'ImageList1
		'
		Me.ImageList1.ImageList = Me.ImageList1_Control
		Me.ImageList1.MaskColor = System.Drawing.Color.Silver
		CType(Me.ImageList1, VBLibrary.VB6Component).Name = "ImageList1"
		CType(Me.ImageList1, VBLibrary.VB6Component).Name6 = "ImageList1"
		CType(Me.ImageList1, VBLibrary.VB6Component).ParentForm = Me
		Me.ImageList1_Control.ImageStream = CType(resources.GetObject("ImageList1_Control.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1_Control.TransparentColor = System.Drawing.Color.Transparent
		Me.ImageList1_Control.Images.SetKeyName(0, "")
		Me.ImageList1_Control.Images.SetKeyName(1, "")
		Me.ImageList1_Control.Images.SetKeyName(2, "")
		Me.ImageList1_Control.Images.SetKeyName(3, "")
		Me.ImageList1_Control.Images.SetKeyName(4, "")
		Me.ImageList1_Control.Images.SetKeyName(5, "")
		Me.ImageList1_Control.Images.SetKeyName(6, "")
		'
		'CRTBAR1
		'
		CType(Me.CRTBAR1, VBLibrary.VB6UserControl).Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
		CType(Me.CRTBAR1, VBLibrary.VB6UserControl).BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		CType(Me.CRTBAR1, VBLibrary.VB6UserControl).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
		CType(Me.CRTBAR1, VBLibrary.VB6UserControl).Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(586, 39)
		Me.CRTBAR1.TabIndex = 6
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.SystemColors.Window
		Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
		Me.Picture1.Controls.Add(Me.lblNomeModulo)
		Me.Picture1.Controls.Add(Me.Label1)
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(0, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(586, 49)
		Me.Picture1.TabIndex = 2
		'
		'lblNomeModulo
		'
		Me.lblNomeModulo.AutoSize = True
		Me.lblNomeModulo.BackColor = System.Drawing.SystemColors.Control
		Me.lblNomeModulo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.lblNomeModulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNomeModulo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNomeModulo.Location = New System.Drawing.Point(16, 4)
		Me.lblNomeModulo.Name = "lblNomeModulo"
		Me.lblNomeModulo.Size = New System.Drawing.Size(113, 13)
		Me.lblNomeModulo.TabIndex = 4
		Me.lblNomeModulo.Text = "Opções do Módulo"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(40, 24)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(455, 13)
		Me.Label1.TabIndex = 3
		Me.Label1.Text = "Opções de funcionamento do Módulo. Para mais detalhes, consulte a ajuda do própri" & _
			"o Modulo."
		'
		'grParam
		'
		Me.grParam.AllowBigSelection = False
		Me.grParam.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
		Me.grParam.BackColorBkg = System.Drawing.Color.Empty
		Me.grParam.BackColorFixed = System.Drawing.Color.Empty
		Me.grParam.BackColorSel = System.Drawing.Color.Empty
		Me.grParam.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
		Me.grParam.FixedCols = 0
		Me.grParam.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
		Me.grParam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grParam.ForeColorFixed = System.Drawing.Color.Empty
		Me.grParam.ForeColorSel = System.Drawing.Color.Empty
		Me.grParam.FormatString = Nothing
		Me.grParam.GridColor = System.Drawing.Color.Empty
		Me.grParam.GridColorFixed = System.Drawing.Color.Empty
		Me.grParam.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
		Me.grParam.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
		Me.grParam.GridLineWidth = CType(0, Short)
		Me.grParam.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
		Me.grParam.Location = New System.Drawing.Point(4, 88)
		CType(Me.grParam, VBLibrary.VB6Control).Name = "grParam"
		Me.grParam.Redraw = False
		Me.grParam.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
		Me.grParam.Size = New System.Drawing.Size(577, 369)
		Me.grParam.TabIndex = 0
		'
		'txeValor
		'
		Me.txeValor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.txeValor.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeValor.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeValor.HidePromptOnLeave = True
		Me.txeValor.Location = New System.Drawing.Point(4, 458)
		Me.txeValor.Name = "txeValor"
		Me.txeValor.ResetOnPrompt = False
		Me.txeValor.ResetOnSpace = False
		Me.txeValor.Size = New System.Drawing.Size(185, 20)
		Me.txeValor.TabIndex = 1
		Me.txeValor.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeValor.Visible = False
		'
		'msgBar
		'
		Me.msgBar.BackColor = System.Drawing.SystemColors.Control
		Me.msgBar.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
		Me.msgBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.msgBar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.msgBar.Location = New System.Drawing.Point(4, 480)
		Me.msgBar.Name = "msgBar"
		Me.msgBar.Size = New System.Drawing.Size(573, 97)
		Me.msgBar.TabIndex = 5
		'
		'fTelaOpcoes
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
		Me.ClientSize = New System.Drawing.Size(586, 585)
		Me.Controls.Add(Me.txeValor)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.grParam)
		Me.Controls.Add(Me.msgBar)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(0, -3)
		Me.MaxButton = False
		Me.MinButton = False
		Me.MinimizeBox = False
		Me.Name = "fTelaOpcoes"
		Me.Text = "Gerenciador de Opções dos Módulos"
		CType(Me.ImageList1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		CType(Me.grParam, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
End Class
