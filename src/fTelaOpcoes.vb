' Shows the options of the current module (giNroModulo) in a three-column grid with number, name
' and value, and lets the user edit one value at a time in a masked text box laid over the value
' cell. Form_Load lays out the grid and calls fMostraTela. That method first writes a default row
' for each option from vOpcNode, then reads the stored options through oOpcMod and overwrites the
' names and values. A click or double-click selects a row, checks access and calls sMostraCampo to
' place txeValor. The toolbar handler runs fCritica, fMontaOpcao and oOpcMod.Salva in that order,
' then rebuilds the grid. The fields liNroOpcao, liRow and lfLoading carry the current option, the
' editor row and a guard against self-made changes between these handlers.
Option Strict Off
Option Explicit On

Imports VBLibrary
Imports CRToolBar80
Partial Friend Class fTelaOpcoes

	''' <summary>
	''' Zero-based index into vOpcNode of the selected option. It equals the grid row minus one,
	''' because row 0 is the header. The click handlers and sMostraCampo set it; fCritica,
	''' fMontaOpcao, the save path and KeyPress read it.
	''' </summary>
	Private liNroOpcao As Short
	''' <summary>
	''' Grid column that the editor covers; sMostraCampo always sets it to 2, the value column.
	''' </summary>
	Private liCol As Short
	''' <summary>
	''' Grid row the editor sits on; the Up and Down arrow handlers move the editor to liRow - 1 or
	''' liRow + 1.
	''' </summary>
	Private liRow As Short
	''' <summary>
	''' Vertical position for the editor, recomputed in sMostraCampo from the cell's measured
	''' location each time the editor opens.
	''' </summary>
	Private lnCelTop As Single
	''' <summary>
	''' Horizontal position for the editor: the widths of the number and name columns plus 55, so
	''' with the Form_Load widths it is 450 + 3800 + 55 = 4305.
	''' </summary>
	Private lnCelLeft As Single
	''' <summary>
	''' True while code fills or clears txeValor itself, so txeValor_Change does not treat that as a
	''' user edit and leaves the toolbar alone.
	''' </summary>
	Private lfLoading As Boolean

	''' <summary>
	''' Builds the form by calling InitializeComponents, which runs the designer's
	''' InitializeComponent with the base ObjectIsInitializing flag held True for the duration.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		MyBase.ObjectIsInitializing = False
	End Sub
	
	''' <summary>
	''' Checks the text in txeValor against the rule for the current module (giNroModulo) and option
	''' (liNroOpcao). It returns True only when execution reaches the final assignment. On a failed
	''' rule it shows an oErro message, puts focus back in the editor and exits with False, so the
	''' save does not happen. Modules and options that have no case here pass unchecked. Because
	''' Option Strict is Off, the text is compared with numbers by late conversion: "2" passes a
	''' 0-to-2 rule and "3" fails it.
	''' </summary>
	Private Function fCritica() As Boolean
'---------------------------------------------------------------------------------------
' Procedure : fCritica
'---------------------------------------------------------------------------------------
		On Error Resume Next
		' Start from failure so that every early Exit Function reports the value as rejected.
		fCritica = False
		' Rules are grouped first by module and then by option index; the index sets here mirror
		' the display sets in fMostraTela's second phase.
		Select Case giNroModulo
			Case 1
				'   Contabilização de PIS/PASEP
				'   Variável         Opção
				'      1             Tipo de Relacionamento do Campo com as Variáveis
				'                     0-Não / 1-Sim / 2-Parte Texto(Com PIC) / 3-Parte Inteira(Com PIC)
				'      2             Local para Gravação PIS/PASEP
				'                     0-Arquivo / 1-Ficha / 2-Ambos
				'      3             Tipo Cálculo Rescisão
				'                     0-Competência / 1-Valor do Salário Posição / 2-Média do Período
				Select Case liNroOpcao
					' In module 1, option index 3 accepts 0 to 2; every other index falls to Case
					' Else and must be 0 or 1.
					Case 3
						If txeValor.Text < 0 Or txeValor.Text > 2 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
					Case Else
						' Binary rule: "0" and "1" pass, while "2" or "-1" trip the error with
						' code 1033.
						If txeValor.Text < 0 Or txeValor.Text > 1 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
				End Select
			' Module 2 has three options, indices 0 to 2, and all of them are binary.
			Case 2
				Select Case liNroOpcao
					Case 0 To 2
						If txeValor.Text < 0 Or txeValor.Text > 1 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
				End Select
			' Module 3: option 0 must be numeric (error 168 otherwise), and options 1 to 10 must
			' be 0 or 1.
			Case 3
				Select Case liNroOpcao
					Case 0
						If Not IsNumeric6(txeValor.Text) Then
							Call oErro.CR_ExibeErros(168, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
					Case 1 To 10
						If txeValor.Text < 0 Or txeValor.Text > 1 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
						' Option 10 has a stricter rule on top of the 0-or-1 range: only "1" may
						' be saved. A "0" passes the range check above but is stopped here with a
						' message box. The toolbar's clear button is then pressed instead of
						' refocusing the editor.
						If liNroOpcao = 10 Then
							If txeValor.Text <> "1" Then
								MessageBox.Show("O valor do step não pode voltar a ser '0-Fixo' pois compromete a estrutura de salários atual!", "Crítica", MessageBoxButtons.OK, MessageBoxIcon.Stop)
								CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CR_TB_LIMPAR)
								Exit Function
							End If
						End If
				End Select
			' Module 4 splits its options into binary flags and plain numbers; index 12 is in
			' neither list, so it passes with any text.
			Case 4
				Select Case liNroOpcao
					Case 0, 1, 4, 6, 7, 9, 10
						If txeValor.Text < 0 Or txeValor.Text > 1 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
					Case 2, 3, 5, 8, 11, 13, 14
						If Not IsNumeric6(txeValor.Text) Then
							Call oErro.CR_ExibeErros(168, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
				End Select
			' Module 5 validates only option 0 as binary; fMostraTela has no default rows for
			' module 5, so its grid holds only what the stored-option loop writes.
			Case 5
				Select Case liNroOpcao
					Case 0
						If txeValor.Text < 0 Or txeValor.Text > 1 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
				End Select
			' Module 6 carries the largest rule table. It has binary flags, one 0-to-2 option
			' (13), options that must be exactly 1 or 2, numeric options, a 1-to-4 option (20), a
			' numeric option bounded 0 to 120 (36) and option 41, whose text is discarded.
			Case 6
				Select Case liNroOpcao
					Case 0 To 7, 9, 10, 15, 17, 18, 22, 25, 32, 37, 39, 43 To 45
						If txeValor.Text < 0 Or txeValor.Text > 1 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
					Case 13
						If txeValor.Text < 0 Or txeValor.Text > 2 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
					Case 8, 19, 30, 35, 40
						' Both inequalities must hold to fail, so only the exact values 1 and 2
						' pass; unlike the binary rule, 0 is rejected here.
						If txeValor.Text <> 1 And txeValor.Text <> 2 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
					Case 11, 16, 24, 26, 27, 29, 33, 34
						If Not IsNumeric6(txeValor.Text) Then
							Call oErro.CR_ExibeErros(168, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
					Case 20
						' Accepts exactly 1, 2, 3 or 4, so "0" or "5" are refused with error 1033.
						If txeValor.Text <> 1 And txeValor.Text <> 2 And txeValor.Text <> 3 And txeValor.Text <> 4 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
					Case 36
						' The numeric test runs first so that the range comparison below always
						' sees text that converts to a number.
						If Not IsNumeric6(txeValor.Text) Then
							Call oErro.CR_ExibeErros(168, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
						' Range 0 to 120 inclusive: "120" passes and "121" is rejected.
						If txeValor.Text < 0 Or txeValor.Text > 120 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
					Case 41
						' Whatever was typed for option 41 is thrown away, so fMontaOpcao builds
						' the saved value from empty text.
						txeValor.Text = ""
				End Select
			' Module 7 mostly uses 1-or-2 choices. Option 1 is an optional date, option 7 depends
			' on another stored option, and 19 and 21 are numeric.
			Case 7
				Select Case liNroOpcao
					Case 0
						If txeValor.Text <> 1 And txeValor.Text <> 2 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
					Case 1
						' An empty date is allowed; otherwise FormattedText, which keeps the
						' mask's separators, must parse as a date.
						If Trim(txeValor.Text) <> "" Then
							If Not IsDate6(txeValor.FormattedText) Then
								Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
								txeValor.SetFocus()
								Exit Function
							End If
						End If
					Case 2
						If txeValor.Text <> 1 And txeValor.Text <> 2 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
					Case 3
						If txeValor.Text <> 1 And txeValor.Text <> 2 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
					Case 4, 5
						If txeValor.Text <> 1 And txeValor.Text <> 2 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
					' Option 7 is checked for 1 or 2 and then against the stored value of option
					' index 2 in the same module.
					Case 7
						If txeValor.Text <> 1 And txeValor.Text <> 2 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
						'   Crítica para verificar se módulo de transferência está habilitado
						'   Verifica se opção 1 está habilitada
						With oOpcMod
							' This reuses the shared oOpcMod object and overwrites its NroModulo,
							' NroOpcao and TotalSet. The save path therefore sets NroModulo and
							' NroOpcao again after fCritica returns, and that order must be kept.
							.NroModulo = giNroModulo
							.NroOpcao = 2
							' TotalSet False makes MontaSet fetch the single option named above,
							' unlike the whole-module read in fMostraTela.
							.TotalSet = False
							.MontaSet()
							Select Case .Retorno
								Case 0
									' With the stored option 2 at 1, choosing 2 here is refused;
									' any other combination passes.
									If .ValorInt = 1 And txeValor.Text = 2 Then
										'   Não permite habilitar Contabilização de Provisão de Férias
										Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
										txeValor.SetFocus()
										Exit Function
									End If
								Case 1
									' When the lookup returns 1 instead of a row, the value 2 is
									' refused outright and 1 is still accepted.
									If txeValor.Text = 2 Then
										'   Não permite definir modo de transferência, pois o controle de módulos não está habilitado
										Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
										txeValor.SetFocus()
										Exit Function
									End If
							End Select
						End With
					' Select Case takes the first list that matches, so 18 and 20 are checked here
					' as 1-or-2, and only 19 and 21 reach the numeric test below.
					Case 8 To 15, 18, 20
						If txeValor.Text <> 1 And txeValor.Text <> 2 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
					' This numeric failure is reported with code 1033 rather than the 168 used by
					' the other numeric checks.
					Case 19 To 21
						If Not IsNumeric6(txeValor.Text) Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
				End Select
			' Module 8: option 0 accepts 0 to 2, options 1 and 3 are binary, and option 2 must be
			' numeric.
			Case 8
				Select Case liNroOpcao
					Case 0
						If txeValor.Text < 0 Or txeValor.Text > 2 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
					Case 1
						If txeValor.Text < 0 Or txeValor.Text > 1 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
					Case 2
						If Not IsNumeric6(txeValor.Text) Then
							Call oErro.CR_ExibeErros(168, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
					Case 3
						If txeValor.Text < 0 Or txeValor.Text > 1 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
				End Select
			' Module 9 mixes binary flags, a 6-to-10 range, 0-to-99 counters and free numeric
			' options; its option 0 never gets here, because the click handlers do not open the
			' editor for it.
			Case 9
				Select Case liNroOpcao
					Case 0, 3, 8 To 13, 19, 20, 22, 24, 26 To 29
						If txeValor.Text < 0 Or txeValor.Text > 1 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
					Case 1
						' Range 6 to 10 inclusive: "5" and "11" fail, while "6" and "10" pass.
						If txeValor.Text < 6 Or txeValor.Text > 10 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
					Case 2, 4 To 7
						' Counter options accept 0 to 99; fMostraTela shows a stored 0 for these
						' as "0 - Desativado".
						If txeValor.Text < 0 Or txeValor.Text > 99 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
					Case 14, 17
						If Not IsNumeric6(txeValor.Text) Then
							Call oErro.CR_ExibeErros(168, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
				End Select
			' Module 17 checks only options 0 to 2 as numeric; options 3 to 6 pass with any text.
			Case 17
				Select Case liNroOpcao
					Case 0 To 2
						If Not IsNumeric6(txeValor.Text) Then
							Call oErro.CR_ExibeErros(168, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
				End Select
			' Module 19 has one option, which must be 1, 2 or 3.
			Case 19
				Select Case liNroOpcao
					Case 0
						If txeValor.Text < 1 Or txeValor.Text > 3 Then
							Call oErro.CR_ExibeErros(1033, "", MsgBoxStyle.Critical, "Crítica", 1)
							txeValor.SetFocus()
							Exit Function
						End If
				End Select
		End Select
		' Reached only when no rule rejected the value, including for modules and options that
		' have no rule at all.
		fCritica = True
	End Function
	
	''' <summary>
	''' Centers the form on the screen, sizes and titles the grid, sets the toolbar's starting
	''' state, then fills the grid through fMostraTela. If filling fails, the form is unloaded.
	''' </summary>
	Private Sub Form_Load() Handles MyBase.Load
		On Error Resume Next
		Me.Top = (VisualBasic6_Support.Screen6.Height - Me.Height) / 2
		Me.Left = (VisualBasic6_Support.Screen6.Width - Me.Width) / 2
		
		' The grid takes the form's height less 2900, which leaves room for the controls around
		' it.
		grParam.Height = ScaleHeight - 2900
		lblNomeModulo.Caption = "Opções do Módulo " & gsNomeModulo
		
		CRTBAR1.CR_MostraTitulo(gfMostraTitulo)
		' This is the same toolbar pattern that the cancel and save paths restore once an edit
		' ends.
		CRTBAR1.CR_SetBarra("0202200")
		
		With grParam
			.Rows = .Height / 135
			' 47 rows are the header plus the 46 option rows module 6 fills. The loop in
			' fMostraTela adds more rows if a module stores more options.
			.Rows = 47
			' Columns: 0 holds the option number (an empty cell there marks a non-option row for
			' the click handlers), 1 the name, 2 the value.
			.Cols = 3
			.Row = 0
			.Col = 0
			.FixedAlignment(0) = 4
			.ColWidth(0) = 450
			.Text = "#"
			
			.Col = 1
			.FixedAlignment(1) = 4
			.ColWidth(1) = 3800
			.Text = "Nome da Opção"
			
			.Col = 2
			.FixedAlignment(1) = 4
			.ColWidth(2) = .Width - 4400
			' The value column ends up 4050 wide, and sMostraCampo sizes the editor to this width.
			.ColWidth(2) = 4050
			.Text = "Valor"
		End With
		
		' fMostraTela returns gfResultado, which is False after oOpcMod reports Retorno 2 or after
		' a runtime error is trapped.
		If Not fMostraTela Then
			Unload6(Me)
		End If
		
	End Sub
	
	''' <summary>
	''' Fills the grid in two phases. First, each option of the current module gets a default row:
	''' row r shows r, vOpcNode(r-1).NomeOpcao and a placeholder value. Then the stored options are
	''' read from oOpcMod as a whole set, and a label-based loop overwrites each option's name, with
	''' an access mark, and its value. The result travels through the global gfResultado, which is
	''' also the return value.
	''' </summary>
	Private Function fMostraTela() As Boolean
'---------------------------------------------------------------------------------------
' Procedure : fMostraTela
' Purpose   : Monta a tela do módulo em questão
'---------------------------------------------------------------------------------------
		Dim sValor As String
		Dim sMarca As String
		' ssError is updated at each phase and becomes the error caption, so a trapped error names
		' the phase it came from.
		Dim ssError As String
		Dim iNroOpcao As Short
		
		On Error GoTo fMostraTela_Erro
		
		ssError = "Mostra Tela (I)"
		
		MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		' gfResultado is global and may still hold False from an earlier call, so it is reset
		' before any work.
		gfResultado = True
		
		'   Montagem de Opções Específicas para cada Log
		Select Case giNroModulo
			' Every block below follows one pattern: row r gets r in column 0,
			' vOpcNode(r-1).NomeOpcao in column 1 and a default in column 2. The default is "k - "
			' & Opcoes(k) for choice options, "0" or "0,00" for numbers, or empty text. Here, row
			' 7 starts as "1 - " & vOpcNode(6).Opcoes(1).
			Case 1
				With grParam
					.Row = 1
					.Col = 0
					.Text = 1
					.Col = 1
					.Text = vOpcNode(0).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(0).Opcoes(0)
					
					.Row = 2
					.Col = 0
					.Text = 2
					.Col = 1
					.Text = vOpcNode(1).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(1).Opcoes(0)
					
					.Row = 3
					.Col = 0
					.Text = 3
					.Col = 1
					.Text = vOpcNode(2).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(2).Opcoes(0)
					
					.Row = 4
					.Col = 0
					.Text = 4
					.Col = 1
					.Text = vOpcNode(3).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(3).Opcoes(0)
					
					.Row = 5
					.Col = 0
					.Text = 5
					.Col = 1
					.Text = vOpcNode(4).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(4).Opcoes(0)
					
					.Row = 6
					.Col = 0
					.Text = 6
					.Col = 1
					.Text = vOpcNode(5).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(5).Opcoes(0)
					
					.Row = 7
					.Col = 0
					.Text = 7
					.Col = 1
					.Text = vOpcNode(6).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "1 - " & vOpcNode(6).Opcoes(1)
				End With
				
			' Module 2 gets three rows, all starting at choice 0.
			Case 2
				With grParam
					.Row = 1
					.Col = 0
					.Text = 1
					.Col = 1
					.Text = vOpcNode(0).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(0).Opcoes(0)
					
					.Row = 2
					.Col = 0
					.Text = 2
					.Col = 1
					.Text = vOpcNode(1).NomeOpcao
					.Col = 2
					.ColAlignment(1) = 2
					.Text = "0 - " & vOpcNode(1).Opcoes(0)
					
					.Row = 3
					.Col = 0
					.Text = 3
					.Col = 1
					.Text = vOpcNode(2).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(2).Opcoes(0)
				End With
				
			' Module 3 gets eleven rows: a numeric first option shown as "0,00", option index 2
			' starting at choice 1, and the rest at choice 0.
			Case 3
				With grParam
					.Row = 1
					.Col = 0
					.Text = 1
					.Col = 1
					.Text = vOpcNode(0).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0,00"
					
					.Row = 2
					.Col = 0
					.Text = 2
					.Col = 1
					.Text = vOpcNode(1).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(1).Opcoes(0)
					
					.Row = 3
					.Col = 0
					.Text = 3
					.Col = 1
					.Text = vOpcNode(2).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "1 - " & vOpcNode(2).Opcoes(1)
					
					.Row = 4
					.Col = 0
					.Text = 4
					.Col = 1
					.Text = vOpcNode(3).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(3).Opcoes(0)
					
					.Row = 5
					.Col = 0
					.Text = 5
					.Col = 1
					.Text = vOpcNode(4).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(4).Opcoes(0)
					
					.Row = 6
					.Col = 0
					.Text = 6
					.Col = 1
					.Text = vOpcNode(5).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(5).Opcoes(0)
					
					.Row = 7
					.Col = 0
					.Text = 7
					.Col = 1
					.Text = vOpcNode(6).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(6).Opcoes(0)
					
					.Row = 8
					.Col = 0
					.Text = 8
					.Col = 1
					.Text = vOpcNode(7).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(7).Opcoes(0)
					
					.Row = 9
					.Col = 0
					.Text = 9
					.Col = 1
					.Text = vOpcNode(8).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(8).Opcoes(0)
					
					.Row = 10
					.Col = 0
					.Text = 10
					.Col = 1
					.Text = vOpcNode(9).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(9).Opcoes(0)
					
					.Row = 11
					.Col = 0
					.Text = 11
					.Col = 1
					.Text = vOpcNode(10).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(10).Opcoes(0)
				End With
				
			' Module 4 gets fifteen rows. Its numeric options start at "0" (option index 5 at
			' "10"), and the last three start empty.
			Case 4
				With grParam
					.Row = 1
					.Col = 0
					.Text = 1
					.Col = 1
					.Text = vOpcNode(0).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(0).Opcoes(0)
					
					.Row = 2
					.Col = 0
					.Text = 2
					.Col = 1
					.Text = vOpcNode(1).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(1).Opcoes(0)
					
					.Row = 3
					.Col = 0
					.Text = 3
					.Col = 1
					.Text = vOpcNode(2).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
					
					.Row = 4
					.Col = 0
					.Text = 4
					.Col = 1
					.Text = vOpcNode(3).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
					
					.Row = 5
					.Col = 0
					.Text = 5
					.Col = 1
					.Text = vOpcNode(4).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(4).Opcoes(0)
					
					.Row = 6
					.Col = 0
					.Text = 6
					.Col = 1
					.Text = vOpcNode(5).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "10"
					
					.Row = 7
					.Col = 0
					.Text = 7
					.Col = 1
					.Text = vOpcNode(6).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(6).Opcoes(0)
					
					.Row = 8
					.Col = 0
					.Text = 8
					.Col = 1
					.Text = vOpcNode(7).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(7).Opcoes(0)
					
					.Row = 9
					.Col = 0
					.Text = 9
					.Col = 1
					.Text = vOpcNode(8).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
					
					.Row = 10
					.Col = 0
					.Text = 10
					.Col = 1
					.Text = vOpcNode(9).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(9).Opcoes(0)
					
					.Row = 11
					.Col = 0
					.Text = 11
					.Col = 1
					.Text = vOpcNode(10).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(10).Opcoes(0)
					
					.Row = 12
					.Col = 0
					.Text = 12
					.Col = 1
					.Text = vOpcNode(11).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
					
					.Row = 13
					.Col = 0
					.Text = 13
					.Col = 1
					.Text = vOpcNode(12).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					
					.Row = 14
					.Col = 0
					.Text = 14
					.Col = 1
					.Text = vOpcNode(13).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					
					.Row = 15
					.Col = 0
					.Text = 15
					.Col = 1
					.Text = vOpcNode(14).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
				End With
				
			' Module 6 fills rows 1 to 46, which uses every option row created in Form_Load.
			Case 6
				With grParam
					.Row = 1
					.Col = 0
					.Text = 1
					.Col = 1
					.Text = vOpcNode(0).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(0).Opcoes(0)
					
					.Row = 2
					.Col = 0
					.Text = 2
					.Col = 1
					.Text = vOpcNode(1).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(1).Opcoes(0)
					
					.Row = 3
					.Col = 0
					.Text = 3
					.Col = 1
					.Text = vOpcNode(2).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(2).Opcoes(0)
					
					.Row = 4
					.Col = 0
					.Text = 4
					.Col = 1
					.Text = vOpcNode(3).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(3).Opcoes(0)
					
					.Row = 5
					.Col = 0
					.Text = 5
					.Col = 1
					.Text = vOpcNode(4).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(4).Opcoes(0)
					
					.Row = 6
					.Col = 0
					.Text = 6
					.Col = 1
					.Text = vOpcNode(5).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(5).Opcoes(0)
					
					.Row = 7
					.Col = 0
					.Text = 7
					.Col = 1
					.Text = vOpcNode(6).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(6).Opcoes(0)
					
					.Row = 8
					.Col = 0
					.Text = 8
					.Col = 1
					.Text = vOpcNode(7).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(7).Opcoes(0)
					
					.Row = 9
					.Col = 0
					.Text = 9
					.Col = 1
					.Text = vOpcNode(8).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "1 - " & vOpcNode(8).Opcoes(1)
					
					.Row = 10
					.Col = 0
					.Text = 10
					.Col = 1
					.Text = vOpcNode(9).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(9).Opcoes(0)
					
					.Row = 11
					.Col = 0
					.Text = 11
					.Col = 1
					.Text = vOpcNode(10).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(10).Opcoes(0)
					
					.Row = 12
					.Col = 0
					.Text = 12
					.Col = 1
					.Text = vOpcNode(11).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
					
					.Row = 13
					.Col = 0
					.Text = 13
					.Col = 1
					.Text = vOpcNode(12).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					
					.Row = 14
					.Col = 0
					.Text = 14
					.Col = 1
					.Text = vOpcNode(13).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(13).Opcoes(0)
					
					.Row = 15
					.Col = 0
					.Text = 15
					.Col = 1
					.Text = vOpcNode(14).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					
					.Row = 16
					.Col = 0
					.Text = 16
					.Col = 1
					.Text = vOpcNode(15).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(15).Opcoes(0)
					
					.Row = 17
					.Col = 0
					.Text = 17
					.Col = 1
					.Text = vOpcNode(16).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
					
					.Row = 18
					.Col = 0
					.Text = 18
					.Col = 1
					.Text = vOpcNode(17).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(17).Opcoes(0)
					
					.Row = 19
					.Col = 0
					.Text = 19
					.Col = 1
					.Text = vOpcNode(18).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(18).Opcoes(0)
					
					.Row = 20
					.Col = 0
					.Text = 20
					.Col = 1
					.Text = vOpcNode(19).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "1 - " & vOpcNode(19).Opcoes(1)
					
					.Row = 21
					.Col = 0
					.Text = 21
					.Col = 1
					.Text = vOpcNode(20).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					
					.Row = 22
					.Col = 0
					.Text = 22
					.Col = 1
					.Text = vOpcNode(21).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					
					.Row = 23
					.Col = 0
					.Text = 23
					.Col = 1
					.Text = vOpcNode(22).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(22).Opcoes(0)
					
					.Row = 24
					.Col = 0
					.Text = 24
					.Col = 1
					.Text = vOpcNode(23).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					
					.Row = 25
					.Col = 0
					.Text = 25
					.Col = 1
					.Text = vOpcNode(24).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
					
					.Row = 26
					.Col = 0
					.Text = 26
					.Col = 1
					.Text = vOpcNode(25).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(25).Opcoes(0)
					
					.Row = 27
					.Col = 0
					.Text = 27
					.Col = 1
					.Text = vOpcNode(26).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
					
					.Row = 28
					.Col = 0
					.Text = 28
					.Col = 1
					.Text = vOpcNode(27).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
					
					.Row = 29
					.Col = 0
					.Text = 29
					.Col = 1
					.Text = vOpcNode(28).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					
					.Row = 30
					.Col = 0
					.Text = 30
					.Col = 1
					.Text = vOpcNode(29).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					
					.Row = 31
					.Col = 0
					.Text = 31
					.Col = 1
					.Text = vOpcNode(30).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "1 - " & vOpcNode(30).Opcoes(1)
					
					.Row = 32
					.Col = 0
					.Text = 32
					.Col = 1
					.Text = vOpcNode(31).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					
					.Row = 33
					.Col = 0
					.Text = 33
					.Col = 1
					.Text = vOpcNode(32).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(32).Opcoes(0)
					
					.Row = 34
					.Col = 0
					.Text = 34
					.Col = 1
					.Text = vOpcNode(33).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
					
					.Row = 35
					.Col = 0
					.Text = 35
					.Col = 1
					.Text = vOpcNode(34).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
					
					.Row = 36
					.Col = 0
					.Text = 36
					.Col = 1
					.Text = vOpcNode(35).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "1 - " & vOpcNode(35).Opcoes(1)
					
					.Row = 37
					.Col = 0
					.Text = 37
					.Col = 1
					.Text = vOpcNode(36).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
					
					.Row = 38
					.Col = 0
					.Text = 38
					.Col = 1
					.Text = vOpcNode(37).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "1 - " & vOpcNode(37).Opcoes(1)
					
					.Row = 39
					.Col = 0
					.Text = 39
					.Col = 1
					.Text = vOpcNode(38).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
					
					.Row = 40
					.Col = 0
					.Text = 40
					.Col = 1
					.Text = vOpcNode(39).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(39).Opcoes(0)
					
					.Row = 41
					.Col = 0
					.Text = 41
					.Col = 1
					.Text = vOpcNode(40).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "1 - " & vOpcNode(40).Opcoes(1)
					
					.Row = 42
					.Col = 0
					.Text = 42
					.Col = 1
					.Text = vOpcNode(41).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
					
					.Row = 43
					.Col = 0
					.Text = 43
					.Col = 1
					.Text = vOpcNode(42).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
					
					.Row = 44
					.Col = 0
					.Text = 44
					.Col = 1
					.Text = vOpcNode(43).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(43).Opcoes(0)
					
					.Row = 45
					.Col = 0
					.Text = 45
					.Col = 1
					.Text = vOpcNode(44).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(44).Opcoes(0)
					
					.Row = 46
					.Col = 0
					.Text = 46
					.Col = 1
					.Text = vOpcNode(45).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(45).Opcoes(0)
				End With
				
			' Module 7 gets 22 rows. Rows 17 and 18 show Opcoes(1) without a "1 - " prefix, and
			' rows 20 to 22 start at "0".
			Case 7
				With grParam
					.Row = 1
					.Col = 0
					.Text = 1
					.Col = 1
					.Text = vOpcNode(0).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "1 - " & vOpcNode(0).Opcoes(1)
					
					.Row = 2
					.Col = 0
					.Text = 2
					.Col = 1
					.Text = vOpcNode(1).NomeOpcao
					.Col = 2
					.ColAlignment(1) = 2
					.Text = ""
					
					.Row = 3
					.Col = 0
					.Text = 3
					.Col = 1
					.Text = vOpcNode(2).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "1 - " & vOpcNode(2).Opcoes(1)
					
					.Row = 4
					.Col = 0
					.Text = 4
					.Col = 1
					.Text = vOpcNode(3).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "1 - " & vOpcNode(3).Opcoes(1)
					
					.Row = 5
					.Col = 0
					.Text = 5
					.Col = 1
					.Text = vOpcNode(4).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "1 - " & vOpcNode(4).Opcoes(1)
					
					.Row = 6
					.Col = 0
					.Text = 6
					.Col = 1
					.Text = vOpcNode(5).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "1 - " & vOpcNode(5).Opcoes(1)
					
					.Row = 7
					.Col = 0
					.Text = 7
					.Col = 1
					.Text = vOpcNode(6).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					
					.Row = 8
					.Col = 0
					.Text = 8
					.Col = 1
					.Text = vOpcNode(7).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "1 - " & vOpcNode(7).Opcoes(1)
					
					.Row = 9
					.Col = 0
					.Text = 9
					.Col = 1
					.Text = vOpcNode(8).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					
					.Row = 10
					.Col = 0
					.Text = 10
					.Col = 1
					.Text = vOpcNode(9).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					
					.Row = 11
					.Col = 0
					.Text = 11
					.Col = 1
					.Text = vOpcNode(10).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					
					.Row = 12
					.Col = 0
					.Text = 12
					.Col = 1
					.Text = vOpcNode(11).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					
					.Row = 13
					.Col = 0
					.Text = 13
					.Col = 1
					.Text = vOpcNode(12).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					
					.Row = 14
					.Col = 0
					.Text = 14
					.Col = 1
					.Text = vOpcNode(13).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "1 - " & vOpcNode(13).Opcoes(1)
					
					.Row = 15
					.Col = 0
					.Text = 15
					.Col = 1
					.Text = vOpcNode(14).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "1 - " & vOpcNode(14).Opcoes(1)
					
					.Row = 16
					.Col = 0
					.Text = 16
					.Col = 1
					.Text = vOpcNode(15).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "1 - " & vOpcNode(15).Opcoes(1)
					
					.Row = 17
					.Col = 0
					.Text = 17
					.Col = 1
					.Text = vOpcNode(16).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = vOpcNode(16).Opcoes(1)
					
					.Row = 18
					.Col = 0
					.Text = 18
					.Col = 1
					.Text = vOpcNode(17).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = vOpcNode(17).Opcoes(1)
					
					.Row = 19
					.Col = 0
					.Text = 19
					.Col = 1
					.Text = vOpcNode(18).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "1 - " & vOpcNode(18).Opcoes(1)
					
					.Row = 20
					.Col = 0
					.Text = 20
					.Col = 1
					.Text = vOpcNode(19).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
					
					.Row = 21
					.Col = 0
					.Text = 21
					.Col = 1
					.Text = vOpcNode(20).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
					
					.Row = 22
					.Col = 0
					.Text = 22
					.Col = 1
					.Text = vOpcNode(21).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
				End With
				
			Case 8
				'   Parâmetros Cálculo PLR/INDIVIDUAL
				For iNroOpcao = 0 To 2
					With grParam
						.Row = iNroOpcao + 1
						.Col = 0
						.Text = iNroOpcao + 1
						.Col = 1
						.Text = vOpcNode(iNroOpcao).NomeOpcao
						.Col = 2
						.ColAlignment(2) = 2
						.Text = "0 - " & vOpcNode(iNroOpcao).Opcoes(0)
					End With
				Next
				With grParam
					.Row = 4
					.Col = 0
					.Text = 4
					.Col = 1
					.Text = vOpcNode(3).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(3).Opcoes(0)
				End With
				
			' Module 9 gets 30 rows. Option indices 2 and 4 to 7 start as Opcoes(0) & " -
			' Desativado", the same form the second phase uses when their stored value is 0.
			Case 9
				With grParam
					.Row = 1
					.Col = 0
					.Text = 1
					.Col = 1
					.Text = vOpcNode(0).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "1 - " & vOpcNode(0).Opcoes(1)
					.Row = 2
					.Col = 0
					.Text = 2
					.Col = 1
					.Text = vOpcNode(1).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = vOpcNode(1).Opcoes(0)
					.Row = 3
					.Col = 0
					.Text = 3
					.Col = 1
					.Text = vOpcNode(2).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = vOpcNode(2).Opcoes(0) & " - Desativado"
					.Row = 4
					.Col = 0
					.Text = 4
					.Col = 1
					.Text = vOpcNode(3).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(3).Opcoes(0)
					.Row = 5
					.Col = 0
					.Text = 5
					.Col = 1
					.Text = vOpcNode(4).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = vOpcNode(4).Opcoes(0) & " - Desativado"
					.Row = 6
					.Col = 0
					.Text = 6
					.Col = 1
					.Text = vOpcNode(5).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = vOpcNode(5).Opcoes(0) & " - Desativado"
					.Row = 7
					.Col = 0
					.Text = 7
					.Col = 1
					.Text = vOpcNode(6).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = vOpcNode(6).Opcoes(0) & " - Desativado"
					.Row = 8
					.Col = 0
					.Text = 8
					.Col = 1
					.Text = vOpcNode(7).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = vOpcNode(7).Opcoes(0) & " - Desativado"
					.Row = 9
					.Col = 0
					.Text = 9
					.Col = 1
					.Text = vOpcNode(8).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(8).Opcoes(0)
					.Row = 10
					.Col = 0
					.Text = 10
					.Col = 1
					.Text = vOpcNode(9).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(9).Opcoes(0)
					.Row = 11
					.Col = 0
					.Text = 11
					.Col = 1
					.Text = vOpcNode(10).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(10).Opcoes(0)
					.Row = 12
					.Col = 0
					.Text = 12
					.Col = 1
					.Text = vOpcNode(11).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(11).Opcoes(0)
					.Row = 13
					.Col = 0
					.Text = 13
					.Col = 1
					.Text = vOpcNode(12).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(12).Opcoes(0)
					.Row = 14
					.Col = 0
					.Text = 14
					.Col = 1
					.Text = vOpcNode(13).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(13).Opcoes(0)
					.Row = 15
					.Col = 0
					.Text = 15
					.Col = 1
					.Text = vOpcNode(14).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0,00"
					.Row = 16
					.Col = 0
					.Text = 16
					.Col = 1
					.Text = vOpcNode(15).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					.Row = 17
					.Col = 0
					.Text = 17
					.Col = 1
					.Text = vOpcNode(16).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					.Row = 18
					.Col = 0
					.Text = 18
					.Col = 1
					.Text = vOpcNode(17).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
					.Row = 19
					.Col = 0
					.Text = 19
					.Col = 1
					.Text = vOpcNode(18).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					.Row = 20
					.Col = 0
					.Text = 20
					.Col = 1
					.Text = vOpcNode(19).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "1 - " & vOpcNode(19).Opcoes(1)
					.Row = 21
					.Col = 0
					.Text = 21
					.Col = 1
					.Text = vOpcNode(20).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(20).Opcoes(0)
					.Row = 22
					.Col = 0
					.Text = 22
					.Col = 1
					.Text = vOpcNode(21).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					.Row = 23
					.Col = 0
					.Text = 23
					.Col = 1
					.Text = vOpcNode(22).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(22).Opcoes(0)
					.Row = 24
					.Col = 0
					.Text = 24
					.Col = 1
					.Text = vOpcNode(23).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					.Row = 25
					.Col = 0
					.Text = 25
					.Col = 1
					.Text = vOpcNode(24).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(24).Opcoes(0)
					.Row = 26
					.Col = 0
					.Text = 26
					.Col = 1
					.Text = vOpcNode(25).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					.Row = 27
					.Col = 0
					.Text = 27
					.Col = 1
					.Text = vOpcNode(26).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(26).Opcoes(0)
					.Row = 28
					.Col = 0
					.Text = 28
					.Col = 1
					.Text = vOpcNode(27).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(27).Opcoes(0)
					.Row = 29
					.Col = 0
					.Text = 29
					.Col = 1
					.Text = vOpcNode(28).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(28).Opcoes(0)
					.Row = 30
					.Col = 0
					.Text = 30
					.Col = 1
					.Text = vOpcNode(29).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0 - " & vOpcNode(29).Opcoes(0)
				End With
			' Module 17 gets seven rows: "0,00" for the first, "0" for the next two and empty
			' values for the rest.
			Case 17
				With grParam
					.Row = 1
					.Col = 0
					.Text = 1
					.Col = 1
					.Text = vOpcNode(0).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0,00"
					.Row = 2
					.Col = 0
					.Text = 2
					.Col = 1
					.Text = vOpcNode(1).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
					.Row = 3
					.Col = 0
					.Text = 3
					.Col = 1
					.Text = vOpcNode(2).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
					.Row = 4
					.Col = 0
					.Text = 4
					.Col = 1
					.Text = vOpcNode(3).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					.Row = 5
					.Col = 0
					.Text = 5
					.Col = 1
					.Text = vOpcNode(4).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					.Row = 6
					.Col = 0
					.Text = 6
					.Col = 1
					.Text = vOpcNode(5).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
					.Row = 7
					.Col = 0
					.Text = 7
					.Col = 1
					.Text = vOpcNode(6).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = ""
				End With
			' Module 19 has a single option, which starts at "0".
			Case 19
				With grParam
					.Row = 1
					.Col = 0
					.Text = 1
					.Col = 1
					.Text = vOpcNode(0).NomeOpcao
					.Col = 2
					.ColAlignment(2) = 2
					.Text = "0"
				End With
		End Select

		' Second phase: stored values replace the defaults. Modules without a default block, such
		' as 5, get their rows only from this loop.
		ssError = "Mostra Tela (II)"

		With oOpcMod
			' TotalSet True makes MontaSet prepare every stored option of the module, whereas
			' fCritica asks for a single one.
			.TotalSet = True
			.MontaSet()
			' iNroOpcao now counts rows written, starting at 1, and is used only to grow the grid
			' when needed.
			iNroOpcao = 1

			' Retorno 2 is the error case: the error is shown and the function exits with False.
			' Any other code jumps to the loop test, which enters the body only while Retorno is
			' 0.
			Select Case .Retorno
				Case 2
					Call oErro.CR_ExibeErros(.CodErro, .MsgErro, MsgBoxStyle.Critical, "Busca Opções", .Tipo)
					gfResultado = False
					GoTo fMostraTela_Exit
				Case Else
					GoTo fMostraTela_Proximo
			End Select
		End With

	fMostraTela_Mostra:
		With grParam
			' Each stored record goes to row NroOpcao + 1, so the order in which oOpcMod returns
			' records does not matter.
			.Row = oOpcMod.NroOpcao + 1
			.Col = 1
			' Options with Acesso 0 are marked "(*)"; the click handlers let only users with
			' giUserNivel 0 edit them.
			If vOpcNode(oOpcMod.NroOpcao).Acesso = 0 Then
				sMarca = "(*)"
			Else
				sMarca = ""
			End If
			.ColAlignment(1) = 2
			.Text = sMarca & vOpcNode(oOpcMod.NroOpcao).NomeOpcao
			.Col = 2
			.ColAlignment(1) = 2
			' The option type decides which oOpcMod field holds the value and how it becomes text:
			' dates as dd/mm/yyyy, currency with two decimals and digit grouping, integers as they
			' are, and anything else as the stored string.
			If oOpcMod.Tipo = D_DATE Then
				sValor = Format6(oOpcMod.ValorData, "dd/mm/yyyy", 0, 0)
			ElseIf oOpcMod.Tipo = D_CURRENCY Then
				sValor = Format6(oOpcMod.ValorDec, "#,##0.00", 0, 0)
			ElseIf oOpcMod.Tipo = D_INTEGER Then
				sValor = oOpcMod.ValorInt
			Else
				sValor = oOpcMod.ValorString
			End If
			' The displayed text is also kept on the option node, so vOpcNode holds the value as
			' last read.
			vOpcNode(oOpcMod.NroOpcao).Valor = sValor
			' Display rules mirror fCritica's option sets. Choice options show "v - Opcoes(v)",
			' with the text sValor used as the index through late conversion; numeric and free
			' options show the bare value. For example, a stored 1 shows as "1 - " & Opcoes(1).
			Select Case oOpcMod.NroModulo

				Case 1
					.Text = sValor & " - " & vOpcNode(oOpcMod.NroOpcao).Opcoes(sValor)

				Case 2
					Select Case oOpcMod.NroOpcao
						Case 0, 1
							.Text = sValor & " - " & vOpcNode(oOpcMod.NroOpcao).Opcoes(sValor)
						Case 2
							.Text = sValor & " - " & vOpcNode(oOpcMod.NroOpcao).Opcoes(sValor)
					End Select
				Case 3
					Select Case oOpcMod.NroOpcao
						Case 0
							.Text = sValor
						Case 1 To 10
							.Text = sValor & " - " & vOpcNode(oOpcMod.NroOpcao).Opcoes(sValor)
					End Select
				Case 4
					Select Case oOpcMod.NroOpcao
						Case 0, 1, 4, 6, 7, 9, 10
							.Text = sValor & " - " & vOpcNode(oOpcMod.NroOpcao).Opcoes(sValor)
						Case 2, 3, 5, 8, 11, 13, 14
							' CShort turns the stored text back into a number, so the cell shows a
							' whole value such as 10.
							.Text = CShort(sValor)
						Case 12
							.Text = sValor
					End Select
				Case 6
					Select Case oOpcMod.NroOpcao
						' Select Case runs only the first list that matches. Here 17 and 18
						' display through this first list, 19, 30 and 35 through the next one, and
						' 8 and 40 through the third; all three produce the same "v - Opcoes(v)"
						' text.
						Case 0, 1, 2, 3, 4, 5, 6, 7, 9, 10, 15, 17, 18, 22, 25, 32, 37, 39, 43 To 45
							.Text = sValor & " - " & vOpcNode(oOpcMod.NroOpcao).Opcoes(sValor)
						Case 13, 17, 18, 19, 30, 35
							.Text = sValor & " - " & vOpcNode(oOpcMod.NroOpcao).Opcoes(sValor)
						Case 8, 19, 30, 35, 40
							.Text = sValor & " - " & vOpcNode(oOpcMod.NroOpcao).Opcoes(sValor)
						Case 11
							.Text = CShort(sValor)
						Case 12, 14, 16, 21, 23, 24, 26, 27, 28, 29, 31, 33, 34, 36, 38, 42
							.Text = sValor
						Case 20
							.Text = sValor & " - " & vOpcNode(oOpcMod.NroOpcao).Opcoes(sValor)
						Case 41
							' Option 41 is always shown blank, whatever is stored, which matches
							' fCritica discarding its typed text.
							.Text = ""
					End Select
				Case 7
					Select Case oOpcMod.NroOpcao
						Case 0
							.Text = sValor & " - " & vOpcNode(oOpcMod.NroOpcao).Opcoes(sValor)
						Case 1, 16, 17, 19, 21
							.Text = sValor
						Case 6
							.Text = sValor
						Case 2 To 5, 7 To 15, 18, 20
							.Text = sValor & " - " & vOpcNode(oOpcMod.NroOpcao).Opcoes(sValor)
					End Select
				Case 8
					Select Case oOpcMod.NroOpcao
						Case 0, 1, 3
							.Text = sValor & " - " & vOpcNode(oOpcMod.NroOpcao).Opcoes(sValor)
						Case 2
							.Text = CShort(sValor)
					End Select
				Case 9
					Select Case oOpcMod.NroOpcao
						Case 0
							' Module 9's option 0 always shows choice 1 regardless of the stored
							' value; the click handlers never open the editor for it.
							.Text = "1 - " & vOpcNode(oOpcMod.NroOpcao).Opcoes(1)
						Case 3, 8 To 13, 19, 20, 22, 24, 26 To 29
							.Text = sValor & " - " & vOpcNode(oOpcMod.NroOpcao).Opcoes(sValor)
						Case 1
							.Text = sValor
						Case 2, 4 To 7
							' A stored 0 for these counters shows as "0 - Desativado", matching
							' their default rows; any other value shows bare, for example "12".
							If CShort(sValor) = 0 Then
								.Text = sValor & " - Desativado"
							Else
								.Text = sValor
							End If
						Case 14 To 18, 21, 23, 25
							.Text = sValor
					End Select
				Case 17
					Select Case oOpcMod.NroOpcao
						Case 0 To 6
							.Text = sValor
					End Select
				Case 19
					Select Case oOpcMod.NroOpcao
						Case 0
							.Text = sValor & " - " & vOpcNode(oOpcMod.NroOpcao).Opcoes(sValor)
					End Select
			End Select
		End With
		' The grid grows one row at a time when the count passes the last row: with 47 rows and
		' the count at 47, Rows becomes 48.
		iNroOpcao = iNroOpcao + 1
		With grParam
			If iNroOpcao > .Rows - 1 Then
				.Rows = iNroOpcao + 1
			End If
		End With
		' LeProximo moves to the next record and updates Retorno, and control then falls through
		' into the loop test below.
		oOpcMod.LeProximo()
	fMostraTela_Proximo:
		' Retorno 0 means a record is available, so the body runs again; any other code ends the
		' loop.
		If oOpcMod.Retorno = 0 Then
			GoTo fMostraTela_Mostra
		End If

	' Both the normal and the error path end here, so the hourglass pointer set at the start is
	' always restored.
	fMostraTela_Exit:
		fMostraTela = gfResultado
		MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Function

	fMostraTela_Erro:
		' A runtime error anywhere in either phase makes the result False, and Form_Load then
		' unloads the form.
		gfResultado = False
		Call oErro.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, ssError, 0)
		Resume fMostraTela_Exit
		Resume
	End Function
	
	''' <summary>
	''' Hides and empties the editor and clears the status bar. lfLoading is held True so the
	''' emptying does not fire the toolbar change in txeValor_Change.
	''' </summary>
	Private Sub sLimpaTela()
		lfLoading = True
		txeValor.Visible = False
		txeValor.Mask = ""
		txeValor.Text = ""
		msgBar.Caption = ""
		lfLoading = False
	End Sub
	
	''' <summary>
	''' When the record button is active and the user answers Yes, Cancel = -1 keeps the form open
	''' and the button is pressed to save. Otherwise the form closes without saving.
	''' </summary>
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		If CRTBAR1.CR_BotaoAtivo(crEnumTBBotoes.CR_TB_GRAVAR) AndAlso MsgBox6("Deseja salvar as alterações?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Saida") = MsgBoxResult.Yes Then
			Cancel = -1
			CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CR_TB_GRAVAR)
		End If
	End Sub
	
	''' <summary>
	''' Single click: a row whose number cell is empty is not an option, so the highlight is
	''' dropped. Otherwise the option index comes from the current row minus the header, its comment
	''' goes to the status bar, and the editor opens when access allows.
	''' </summary>
	Private Sub grParam_Click() Handles grParam.Click
		On Error Resume Next
		
		With grParam
			.Col = 0
			If .Text <> "" Then
				.HighLight = 1
				liNroOpcao = .DataGridView.CurrentCell.RowIndex - 1
				msgBar.Caption = vOpcNode(liNroOpcao).Comentario
				' Acesso 1 lets anyone edit, and Acesso 0 only users with giUserNivel 0; any other
				' Acesso value never opens the editor. For example, an Acesso 0 option clicked by
				' a level 2 user shows its comment but no editor.
				If vOpcNode(liNroOpcao).Acesso = 1 Or (vOpcNode(liNroOpcao).Acesso = 0 And giUserNivel = 0) Then
					If fConsiste(liNroOpcao) Then
						' Module 9's first option is display-only; the toolbar is just put back to
						' its idle pattern.
						If giNroModulo = 9 And liNroOpcao = 0 Then
							CRTBAR1.CR_SetBarra("0202200")
						Else
							Call sMostraCampo(.Row)
						End If
					End If
				End If
				' ColSel 2 stretches the highlight across all three columns of the row.
				.ColSel = 2
			Else
				.HighLight = 0
			End If
		End With
	End Sub
	
	''' <summary>
	''' Hook for per-module conditions before an option may be edited. The module 1 case is empty,
	''' so the function returns True for every module and option.
	''' </summary>
	Private Function fConsiste(ByVal pNroOpcao As Short) As Boolean
		fConsiste = False
		
		'   Tratamento específico para cada módulo
		Select Case giNroModulo
			Case 1
		End Select
		
		fConsiste = True
	End Function
	
	''' <summary>
	''' Places txeValor over the value cell of grid row pRow and loads it with that option's mask
	''' and current text. A row below 1 hides the editor. A row past the last, or one with an empty
	''' number cell, presses the clear button instead. Whenever the editor is not opened, focus
	''' returns to the grid.
	''' </summary>
	Private Sub sMostraCampo(ByVal pRow As Short)
		On Error Resume Next
		
		If pRow < 1 Then
			' Coloca o focus no control para remover o focus do campo também
			txeValor.Visible = False
		Else
			With grParam
				If pRow > .Rows - 1 Then
					CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CR_TB_LIMPAR)
				Else
					' lfLoading stays True while the mask and text are loaded, so these
					' assignments do not mark the option as changed.
					lfLoading = True
					.Row = pRow
					.Col = 0
					If .Text = "" Then
						CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CR_TB_LIMPAR)
					Else
						liCol = 2
						' The arrow keys move the editor on from liRow; the option follows its row.
						liRow = pRow
						' The option index is derived from the row here too, so moving with the
						' arrow keys keeps liNroOpcao in step with the editor.
						liNroOpcao = pRow - 1
						.Col = liCol
						.ColSel = 2
						
						' A first estimate of 255 per row below the grid top, which is replaced
						' just below by the cell's measured position.
						lnCelTop = (255 * pRow) + .Top
						' celula alvo
						Dim loc As System.Drawing.Point = .DataGridView.PointToScreen(.DataGridView.GetCellDisplayRectangle(.DataGridView.CurrentCell.ColumnIndex, .DataGridView.CurrentCell.RowIndex, False).Location)
						' The cell's screen position is taken into the form's own and turned into
						' twips at 15 per pixel.
						lnCelTop = PointToClient(loc).Y * 15
						' The editor starts 55 past the end of the number and name columns, so it
						' lies over the value column.
						lnCelLeft = .ColWidth(0) + .ColWidth(1) + 55
						
						With txeValor
							.Width = grParam.ColWidth(liCol)
							
							.Move(lnCelLeft, lnCelTop, Single.MinValue, Single.MinValue)
							
							' Each option carries its own edit mask in vOpcNode, and it is applied
							' before the text so the text is read through that mask.
							.Mask = vOpcNode(liNroOpcao).Mascara
							' grParam.Text now reads the value cell, because Row was set to pRow
							' and Col to liCol above.
							.Text = grParam.Text
							.ZOrder(0)
							' The whole text is selected, so typing replaces the current value
							' instead of adding to it.
							.SelStart = 0
							.SelLength = Len6(.Text)
							txeValor.Refresh()
						End With
						lfLoading = False
						' The toolbar switches to its editing pattern while the editor is open;
						' txeValor_Change switches it again on the first real keystroke.
						CRTBAR1.CR_SetBarra("0102100")
						txeValor.SetFocus()
						
						' Returning here skips the grid refocus at the end, so focus stays in the
						' editor.
						Exit Sub
					End If
				End If
			End With
		End If
		grParam.SetFocus()
		
	End Sub
	
	''' <summary>
	''' Double click: hides any open editor and resets the toolbar, then uses the same row and
	''' access logic as a single click. When the editor opens, the edit button is enabled; the
	''' button is then pressed programmatically.
	''' </summary>
	Private Sub grParam_DblClick() Handles grParam.DblClick
		On Error Resume Next
		
		txeValor.Visible = False
		
		CRTBAR1.CR_SetBarra("0202200")
		
		With grParam
			.Col = 0
			If .Text <> "" Then
				.HighLight = 1
				
				' Considerando que o row 0 é o header
				liNroOpcao = .DataGridView.CurrentCell.RowIndex - 1
				msgBar.Caption = vOpcNode(liNroOpcao).Comentario
				
				If vOpcNode(liNroOpcao).Acesso = 1 Or (vOpcNode(liNroOpcao).Acesso = 0 And giUserNivel = 0) Then
					
					If giNroModulo = 9 And liNroOpcao = 0 Then
						CRTBAR1.CR_SetBarra("0202200")
					ElseIf fConsiste(liNroOpcao) Then
						sMostraCampo(.Row)
						CRTBAR1.CR_SetBotao(crEnumTBBotoes.CR_TB_EDITAR, crEnumTBBotaoStatus.crEnabled)
					End If
				End If
				.ColSel = 2
				' This button is pressed for every numbered row, whether or not the editor was
				' opened above.
				CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CR_TB_EDITAR)
			Else
				.HighLight = 0
			End If
		End With
		
	End Sub
	
	''' <summary>
	''' Toolbar actions by button key. SAI closes the form. EDITA shows the editor. CANCELA drops
	''' the edit and rebuilds the grid from storage. SALVA validates, saves one option, writes an
	''' audit entry and rebuilds the grid. A failed rebuild or save unloads the form.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal button As VB6Button) Handles CRTBAR1.Clicado
		On Error Resume Next
		
		Select Case button.Key
			Case "SAI"
				Unload6(Me)
				Exit Sub
			Case "EDITA"
				txeValor.Visible = True
				CRTBAR1.CR_SetBarra("0202100")
			Case "CANCELA"
				CRTBAR1.CR_SetBarra("0202200")
				sLimpaTela()
				If Not fMostraTela() Then
					Unload6(Me)
					Exit Sub
				End If
			Case "SALVA"
				' fCritica must run before oOpcMod is set up below, because its module 7 check
				' reuses oOpcMod and overwrites its module and option numbers.
				If fCritica() Then
					MousePointer = VBRUN.MousePointerConstants.vbHourglass
					With oOpcMod
						.NroModulo = giNroModulo
						.NroOpcao = liNroOpcao
						' The saved type comes from the option's definition, so fMontaOpcao and
						' the storage layer agree on which value field counts.
						.Tipo = vOpcNode(liNroOpcao).Tipo
						If Not fMontaOpcao Then
							Unload6(Me)
							Exit Sub
						End If
						' All four value fields are copied, but fMontaOpcao wrote only the one for
						' this option's type; the others carry whatever Opcao held before.
						.ValorString = Opcao.ValorString
						.ValorInt = Opcao.ValorInt
						.ValorDec = Opcao.ValorDec
						.ValorData = Opcao.ValorData
						.Salva()
						' Retorno 2 from Salva is the same error code fMostraTela checks for, and
						' here it closes the form.
						If .Retorno = 2 Then
							Unload6(Me)
							Exit Sub
						End If
					End With
					' Registra o Audit
					oAudit.CR_Registra("Definição de Opção de Módulo Nro.: " & liNroOpcao + 1 & "-" & vOpcNode(liNroOpcao).NomeOpcao & ": " & txeValor.Text)
					' After a successful save the grid is rebuilt from storage, so the cell shows
					' the stored value rather than the typed text.
					CRTBAR1.CR_SetBarra("0202200")
					sLimpaTela()
					If Not fMostraTela Then
						Unload6(Me)
						Exit Sub
					End If
				End If
		End Select
		' The pointer reset is skipped only by the branches that exit early, and those unload the
		' form.
		MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	''' <summary>
	''' Converts the editor text into the Opcao field that matches the option's Tipo: string as
	''' typed, integer by CShort, currency by CDbl and date from FormattedText. A conversion error,
	''' such as CShort of "abc" or of 40000, goes to the handler, and the function returns False.
	''' </summary>
	Private Function fMontaOpcao() As Boolean
		On Error GoTo fMontaOpcao_Erro
		fMontaOpcao = False
		With Opcao
			If vOpcNode(liNroOpcao).Tipo = D_STRING Then
				.ValorString = txeValor.Text
			ElseIf vOpcNode(liNroOpcao).Tipo = D_INTEGER Then
				.ValorInt = CShort(txeValor.Text)
			ElseIf vOpcNode(liNroOpcao).Tipo = D_CURRENCY Then
				.ValorDec = CDbl(txeValor.Text)
			Else
				' An empty date is stored as empty text; otherwise FormattedText, with the mask's
				' separators, is handed over as the date.
				If Trim(txeValor.Text) = "" Then
					.ValorData = ""
				Else
					.ValorData = txeValor.FormattedText
				End If
			End If
		End With
		fMontaOpcao = True
		Exit Function
		
	fMontaOpcao_Erro:
		' The error is shown with its runtime number and text; the function still returns False,
		' as set at the start.
		Call oErro.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Monta Opção", 0)
		Exit Function
		
	End Function
	
	''' <summary>
	''' Any edit that the code did not make itself switches the toolbar to its changed pattern;
	''' fills done under lfLoading are ignored.
	''' </summary>
	Private Sub txeValor_Change() Handles txeValor.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("0201100")
		End If
	End Sub
	
	Private Sub txeValor_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short) Handles txeValor.KeyDown
		' Down moves the editor to the next row. Past the last row, sMostraCampo presses the clear
		' button instead.
		If KeyCode = Keys.Down Then ' Seta para baixo
			Call sMostraCampo(liRow + 1)
			KeyCode = 0
		ElseIf KeyCode = Keys.Up Then
			' Up moves the editor to the previous row. From row 1 this gives row 0, and
			' sMostraCampo then hides the editor.
			Call sMostraCampo(liRow - 1)
			KeyCode = 0
		End If
	End Sub
	
	''' <summary>
	''' Enter checks the text against the option's type and, if it fits, writes it into the grid
	''' cell under the editor; nothing is saved until the save button runs. Zeroing KeyAscii keeps
	''' the masked box from taking the keystroke itself.
	''' </summary>
	Private Sub txeValor_KeyPress(ByRef KeyAscii As Short) Handles txeValor.KeyPress
		On Error Resume Next
		
		If KeyAscii = 13 Then ' Enter
			KeyAscii = 0
			Select Case vOpcNode(liNroOpcao).Tipo
				Case D_STRING
					' ClipText leaves out the mask's literal characters, so text made only of mask
					' literals counts as blank and is refused with error 667.
					If Trim(txeValor.ClipText) = "" Then
						Call oErro.CR_ExibeErros(667, "", MsgBoxStyle.Critical, "Crítica", 1)
						txeValor.SetFocus()
						Exit Sub
					Else
						grParam.Text = txeValor.Text
					End If
				Case D_INTEGER
					If Not IsNumeric6(txeValor.Text) Then
						Call oErro.CR_ExibeErros(168, "", MsgBoxStyle.Critical, "Crítica", 1)
						txeValor.SetFocus()
						Exit Sub
					Else
						grParam.Text = txeValor.Text
					End If
				Case D_CURRENCY
					If Not IsNumeric6(txeValor.Text) Then
						Call oErro.CR_ExibeErros(168, "", MsgBoxStyle.Critical, "Crítica", 1)
						txeValor.SetFocus()
						Exit Sub
					Else
						' Currency values go into the cell with two decimals and digit grouping,
						' the same format fMostraTela uses.
						grParam.Text = Format6(txeValor.Text, "#,##0.00", 0, 0)
					End If
				Case D_DATE
					If Not oDll.CR_fIsDate(txeValor.FormattedText) Then
						Call oErro.CR_ExibeErros(22, "", MsgBoxStyle.Critical, "Crítica", 1)
						txeValor.SetFocus()
						Exit Sub
					Else
						' Text drops the mask's literals; FormattedText keeps the date's separators.
						grParam.Text = Format6(txeValor.FormattedText, "dd/mm/yyyy", 0, 0)
					End If
			End Select
		ElseIf KeyAscii = 46 And vOpcNode(liNroOpcao).Tipo = D_CURRENCY Then
			' For currency options a typed period is turned into a comma (character 44) before it
			' reaches the box.
			KeyAscii = 44
		ElseIf KeyAscii = 27 And vOpcNode(liNroOpcao).Tipo = D_CURRENCY Then
			' Escape hides the editor only for currency options; other types let the key through
			' unchanged.
			txeValor.Visible = False
			KeyAscii = 0
		ElseIf KeyAscii = 40 Then
			liRow = liRow + 1
		ElseIf KeyAscii = 38 Then
		End If
	End Sub
	
	''' <summary>
	''' Leaving the editor always hides it. The grid cell keeps whatever Enter last wrote, and the
	''' stored value is unchanged until saved.
	''' </summary>
	Private Sub txeValor_LostFocus() Handles txeValor.LostFocus
		txeValor.Visible = False
	End Sub
End Class
