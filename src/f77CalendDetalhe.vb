' Maintains one calendar's special days: weekends, holidays and normal days, shown one month at a
' time in a calendar control and a two-column grid. Moving between months sets PMonth, PYear and
' DiasNoMes, fills the date-range boxes and calls smostragrid, which rebuilds the grid and colours
' from stored records. A day edit writes the grid cell, recolours through MarcaCal and then saves
' through sGravaGrid, which deletes the month's range and inserts again every non-normal row. A
' second tab generates whole years at once, marking weekends and a list of holidays. Colours per
' day type live in lblCor and are saved through oCalDet.
Option Strict Off
Option Explicit On

Partial Friend Class f77CalendDetalhe
	Inherits VBLibrary.VB6Form
	'
	'******************************************************************************
	' Module....: 77CALEND.FRM
	' Descricao.: Cadastro de Calendário - Detalhe
	' Criação...: 9 de maio de 1999
	'******************************************************************************

	Private oCalDet As New o77CalendDetalhe
	''' <summary>
	''' PMonth and PYear hold the month shown. Every navigation handler changes them before it
	''' rebuilds the date range and the grid.
	''' </summary>
	Private PMonth As Short
	Private PYear As Short
	''' <summary>
	''' DiaCorr is only ever set to 1, in Form_Load. Dates built from it are therefore always the
	''' first of a month, and that day exists in every month, so no built date can be invalid, as
	''' 31/02 would be.
	''' </summary>
	Private DiaCorr As Short
	Private lfCancela As Boolean
	'Indica que a tela está carregando

	Private lfLoading As Boolean
	Private MesAnt As Short
	Private AnoAnt As Short
	''' <summary>
	''' lfAlterou is set while grid edits are not yet saved. Printing and unloading test it to
	''' decide whether sGravaGrid must run first.
	''' </summary>
	Private lfAlterou As Boolean
	''' <summary>
	''' DiasNoMes comes from the calendar control. It sets the grid's data row count and the last
	''' day in txeDataFinal.
	''' </summary>
	Private DiasNoMes As Short
	''' <summary>
	''' lsUsrPrivInd is the privilege key taken from F_REM in Form_Load. It is passed to every
	''' privilege check on this form.
	''' </summary>
	Private lsUsrPrivInd As String = ""
	''' <summary>
	''' liTipoDia is the lblCor index picked in lblCor_Click. L_Click reads it to know which day
	''' type gets the new colour.
	''' </summary>
	Private liTipoDia As Short
	Private liTabAtiva As Short
	Private oCalHea As New o77CalendHeader

	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		optRep = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optRep_000, optRep_001, optRep_002})
		lblCor = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {lblCor_000, lblCor_001, lblCor_002})
		L = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {L_015, L_014, L_013, L_012, L_011, L_010, L_009, L_008, L_007, L_006, L_005, L_004, L_003, L_002, L_001, L_000})
		Me.ObjectIsInitializing = False
	End Sub

	''' <summary>
	''' cmdAdd_Click adds one holiday date to List1, stored as yyyy/mm/dd text. The generator later
	''' reads the day and month back from fixed positions in that text.
	''' </summary>
	Private Sub cmdAdd_Click() Handles cmdAdd.Click
		Dim lvDataFeriado As Object

		If Not VBLibrary.VB6Methods.IsDate6(txeDataFeriado.FormattedText) Then
			' data invalida
			CR77Lib.oErr.CR_ExibeErros(22, "", 16, "Inclusão de Data", 1)
			Exit Sub
		End If


		lvDataFeriado = txeDataFeriado.FormattedText
		' With Option Strict Off, the year boxes are converted to numbers for these comparisons. A
		' date whose year lies outside the generation range is refused with the same message as an
		' invalid date.
		If Year(lvDataFeriado) < txAnoInicial.Text Or Year(lvDataFeriado) > txAnoFinal.Text Then
			CR77Lib.oErr.CR_ExibeErros(22, "", 16, "Inclusão de Data", 1)

			Exit Sub
		End If

		' The duplicate test compares formatted strings. Two entries for the same day always share
		' one yyyy/mm/dd text, so each date can appear in the list at most once.
		If fJaExiste(VBLibrary.VB6Methods.Format6(lvDataFeriado, "yyyy/mm/dd", 0, 0)) = False Then
			List1.AddItem(VBLibrary.VB6Methods.Format6(lvDataFeriado, "yyyy/mm/dd", 0, 0), -1)
			List1.Refresh()
			txeDataFeriado.Text = ""
			txeDataFeriado.SetFocus()
		End If

	End Sub

	''' <summary>
	''' fJaExiste returns True at the first list entry equal to pData. On an empty list it returns
	''' False, so the date is added.
	''' </summary>
	Private Function fJaExiste(ByVal pData As Object) As Boolean

		On Error Resume Next
		Dim lsCorrente As Short

		fJaExiste = False
		For lsCorrente = 0 To List1.ListCount - 1
			If List1.List(lsCorrente) = pData Then
				fJaExiste = True
				Exit For
			End If
		Next

	End Function

	Private Sub cmdCorSai_Click() Handles cmdCorSai.Click
		frCores.Visible = False
	End Sub

	Private Sub cmdGeraCalendario_Click() Handles cmdGeraCalendario.Click

		On Error GoTo L1
		Dim vData As Object
		Dim vDataFinalInt As Object
		Dim vDataInicialInt As Object
		Dim lsCorrente As Short
		Dim lps As Short
		Dim lsUltimoDiaMes As Short
		Dim lsMes As Short
		Dim lsPsd As Short
		Dim lsPorcenta As Double
		Dim lsConta1 As Short
		Dim lsPercentual As Integer

		' checa o privilegio
		If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CRSegMgr__Alteração, 0) = False Then
			Exit Sub
		End If

		' validações
		If VBLibrary.VB6Methods.IsNumeric6(txAnoInicial.Text) = False Then
			CR77Lib.oErr.CR_ExibeErros(168, "", 16, "Crítica", 1)
			txAnoInicial.SetFocus()
			Exit Sub
		End If

		If VBLibrary.VB6Methods.IsNumeric6(txAnoFinal.Text) = False Then
			CR77Lib.oErr.CR_ExibeErros(168, "", 16, "Crítica", 1)
			txAnoFinal.SetFocus()
			Exit Sub
		End If

		If (txAnoFinal.Text - txAnoInicial.Text) < 0 Then
			CR77Lib.oErr.CR_ExibeErros(703, "", 16, "Crítica", 1)
			txAnoInicial.SetFocus()
			Exit Sub
		End If

		' The percentage per day assumes 365 days a year. For example, a two-year range gives
		' lsConta1 = 2 and lsPorcenta = 100 / 730, about 0.137 per day. Leap years add days, which
		' can push the total past 100, so it is clamped below.
		lsConta1 = CShort(txAnoFinal.Text - txAnoInicial.Text + 1)
		lsPorcenta = 100 / (lsConta1 * 365)


		' limpa se a opção estiver selecionada
		If chkLimpaCalendario.Value = 1 Then
			With oCalDet
				.CodCalend = F_REM.REM_CodCalend
				' exclui o calendário
				vDataInicialInt = "01/01/" & txAnoInicial.Text
				vDataFinalInt = "31/12/" & txAnoFinal.Text
				.Exclui(vDataInicialInt, vDataFinalInt)
			End With
		End If

		' marcar sábados e domingos
		If chkMarcaDomingo.Value = 1 Then
			lsPercentual = 0
			' lsConta1 is reused here as the year counter, after it served as the year count
			' above.
			For lsConta1 = CShort(txAnoInicial.Text) To CShort(txAnoFinal.Text)
				lsMes = 1
				Do
					lsUltimoDiaMes = CR77Lib.oLib.CR_fUltimoDiaMes(lsMes, lsConta1)
					For lsCorrente = 1 To lsUltimoDiaMes
						' Each day is formatted as dd/mm/yyyy from its day, month and year.
						' CR_fUltimoDiaMes gives the month's length, which stops invalid days such
						' as the 30th of February.
						vData = VBLibrary.VB6Methods.Format6(CStr(lsCorrente) & "/" & CStr(lsMes) & "/" & CStr(lsConta1), "dd/mm/yyyy", 0, 0)
						If chkMarcaDomingo.Value = 1 Then
							' Weekday6 with 1 counts Sunday as the first day, so it matches the
							' FirstDayOfWeek values for Sunday and Saturday. Weekend days are
							' saved as occurrence type 1.
							If VBLibrary.VB6Support.Weekday6(vData, 1) = FirstDayOfWeek.Sunday Or VBLibrary.VB6Support.Weekday6(vData, 1) = FirstDayOfWeek.Saturday Then
								With oCalDet
									.CodCalend = F_REM.REM_CodCalend
									.Data = vData
									.TipoOcorrencia = 1
									.Salva()
									' The first failed save ends generation at once. The remaining
									' days, the holidays and the audit record are all skipped.
									If .Retorno <> 0 Then
										Exit Sub
									End If
								End With
							End If
						End If
						VBLibrary.VB6Methods.DoEvents6()
						lsPercentual = lsPercentual + 1
						lsPsd = CShort(lsPorcenta * lsPercentual)
						If lsPsd > 100 Then lsPsd = 100
						ProgBar.Value = lsPsd
					Next
					VBLibrary.VB6Methods.DoEvents6()
					lsMes = lsMes + 1
				Loop Until lsMes > 12
				VBLibrary.VB6Methods.DoEvents6()
			Next
		End If

		' cadastra feriados
		If List1.ListCount > 0 Then
			' Holiday progress is lps times 100/count, so it lags one item. For example, 4 entries
			' show 0, 25, 50 and 75.
			lsPorcenta = 100 / List1.ListCount
			ProgBar.Value = 0
			For lps = 0 To List1.ListCount - 1
				If chkFerTodoInter.Value = 1 Then
					' gera para todos os anos do intervalo definido
					For lsConta1 = CShort(txAnoInicial.Text) To CShort(txAnoFinal.Text)
						' The list text is yyyy/mm/dd, so position 9 holds the day and position 6
						' the month. For example, "…/12/25" gives "25/12/" plus each year, and one
						' type 2 record is saved per year in the range.
						vData = VBLibrary.VB6Methods.Format6(Mid(List1.List(lps), 9, 2) & "/" & Mid(List1.List(lps), 6, 2) & "/" & CStr(lsConta1), "dd/mm/yyyy", 0, 0)
						With oCalDet
							.CodCalend = F_REM.REM_CodCalend
							.Data = vData
							.TipoOcorrencia = 2
							.Salva()
							If .Retorno <> 0 Then
								Exit Sub
							End If
						End With
					Next
				Else
					' Without the all-years option, only the exact listed date is saved as a
					' holiday.
					vData = VBLibrary.VB6Methods.Format6(List1.List(lps), "dd/mm/yyyy", 0, 0)
					With oCalDet
						.CodCalend = F_REM.REM_CodCalend
						.Data = vData
						.TipoOcorrencia = 2
						.Salva()
						If .Retorno <> 0 Then
							Exit Sub
						End If
					End With
				End If
				lsPsd = CShort(lps * lsPorcenta)
				If lsPsd > 100 Then
					lsPsd = 100
				End If
				ProgBar.Value = lsPsd
				VBLibrary.VB6Methods.DoEvents6()
			Next
		End If

		' registra auditoria
		CR77Lib.oAudit.CR_Registra("Calendário/Geração Automática/Nro:" & F_REM.REM_CodCalend)
		ProgBar.Value = 0
L0:
		Exit Sub

L1:

		' Any runtime error in generation is shown, then execution resumes at L0 to leave the
		' routine.
		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Geração do Calendário", 0)
		Resume L0

		' fim
	End Sub

	Private Sub cmdTira_Click() Handles cmdTira.Click
		If List1.ListCount = 0 Then Exit Sub
		' cmdTira is only enabled by a click in List1, which selects an item for RemoveItem. It is
		' disabled again after each removal.
		List1.RemoveItem(List1.ListIndex)
		cmdTira.Enabled = False
	End Sub

	Private Sub CRCalendar1_Change() Handles CRCalendar1.Change
		' This handler is skipped during Form_Load, which sets the control's day, month and year
		' one by one. The grid is then built once at the end of loading.
		If lfLoading = False Then
			PMonth = CRCalendar1.Mes
			PYear = CRCalendar1.Ano
			txAno.Text = CStr(PYear)
			txMes.Text = CStr(PMonth)
			Label6.Caption = CR77Lib.oLib.CR_fDiaDaSemana(VBLibrary.VB6Support.Weekday6(CRCalendar1.Data, 1)) & " - " & CRCalendar1.Data
			' atualiza o grid , etc.
			DiasNoMes = CRCalendar1.DiasNoMes
			' The range boxes span the whole month. For example, PMonth = 3 with DiasNoMes = 31
			' gives "01/03/<year>" and "31/03/<year>", with "0#" padding the month to two digits.
			' MontaSet and Exclui use these ranges.
			txeDataInicio.Text = "01/" & VBLibrary.VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
			txeDataFinal.Text = CStr(DiasNoMes) & "/" & VBLibrary.VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
			smostragrid()
		End If
	End Sub

	Private Sub CRCalendar1_TrapErro(ByVal CodErro As Integer, ByVal Descricao As String) Handles CRCalendar1.TrapErro
		CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Calendário")
	End Sub

	''' <summary>
	''' cmdDiaOk_Click sets the type of the day selected in the calendar. The grid row equals the
	''' day of the month, because row 0 is the header.
	''' </summary>
	Private Sub cmdDiaOk_Click() Handles cmdDiaOk.Click

		' checa o privilegio
		If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CRSegMgr__Alteração, 0) = False Then
			Exit Sub
		End If

		lfAlterou = True
		grCot.Row = DateAndTime.Day(CRCalendar1.Data)
		grCot.Col = 1
		grCot.ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
		' The first option accepts only a Saturday or a Sunday. Any other weekday clears the cell
		' and exits before MarcaCal and sGravaGrid run.
		If optRep(0).Value Then
			If VBLibrary.VB6Support.Weekday6(CRCalendar1.Data, 1) = FirstDayOfWeek.Sunday Then
				grCot.Text = "Domingo"
			Else
				If VBLibrary.VB6Support.Weekday6(CRCalendar1.Data, 1) = FirstDayOfWeek.Saturday Then
					grCot.Text = "Sábado"
				Else
					grCot.Text = ""
					VBLibrary.VB6Methods.MsgBox6("Dia assinalado não corresponte a sábado ou domingo!", MsgBoxStyle.Critical, "Crítica")
					Exit Sub
				End If
			End If
		Else
			If optRep(1).Value Then
				grCot.Text = "FER"
			Else
				grCot.Text = ""
			End If
		End If
		' Recolouring comes before saving, so the calendar shows the new type even if the save
		' then fails.
		MarcaCal()
		sGravaGrid()
		lfAlterou = False
	End Sub

	Private Sub cmdSP1Dir_Click() Handles cmdSP1Dir.Click
		' suporta um evento Click por parte dos botões Mês>, Mês>
		' avançamos um mês
		PMonth = PMonth + 1
		' Moving past December wraps to January of the next year. cmdSp1Esq_Click wraps the other
		' way.
		If PMonth > 12 Then
			PMonth = 1
			PYear = PYear + 1
		End If
		txMes.Text = CStr(PMonth)
		txAno.Text = CStr(PYear)
		' Setting Data moves the calendar control. The date range and grid are then rebuilt from
		' the new month.
		CRCalendar1.Data = VBLibrary.VB6Methods.Format6(CStr(DiaCorr) & "/" & CStr(PMonth) & "/" & CStr(PYear), "dd/mm/yyyy", 0, 0)
		CRCalendar1.Refresh()
		' atualiza os dados de início e fim do mês
		DiasNoMes = CRCalendar1.DiasNoMes
		txeDataInicio.Text = "01/" & VBLibrary.VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
		txeDataFinal.Text = CStr(DiasNoMes) & "/" & VBLibrary.VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
		smostragrid()
	End Sub

	Private Sub cmdSp1Esq_Click() Handles cmdSp1Esq.Click
		PMonth = PMonth - 1
		If PMonth < 1 Then
			PMonth = 12
			PYear = PYear - 1
		End If
		txMes.Text = CStr(PMonth)
		txAno.Text = CStr(PYear)
		CRCalendar1.Data = VBLibrary.VB6Methods.Format6(CStr(DiaCorr) & "/" & CStr(PMonth) & "/" & CStr(PYear), "dd/mm/yyyy", 0, 0)
		CRCalendar1.Refresh()
		' atualiza os dados
		DiasNoMes = CRCalendar1.DiasNoMes
		txeDataInicio.Text = "01/" & VBLibrary.VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
		txeDataFinal.Text = CStr(DiasNoMes) & "/" & VBLibrary.VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
		smostragrid()
	End Sub


	Private Sub cmdSP2Dir_Click() Handles cmdSP2Dir.Click

		' avançamos um ano
		PYear = PYear + 1
		txAno.Text = CStr(PYear)
		CRCalendar1.Data = VBLibrary.VB6Methods.Format6(CStr(DiaCorr) & "/" & CStr(PMonth) & "/" & CStr(PYear), "dd/mm/yyyy", 0, 0)
		CRCalendar1.Refresh()
		' atualiza 2 datas
		DiasNoMes = CRCalendar1.DiasNoMes
		txeDataInicio.Text = "01/" & VBLibrary.VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
		txeDataFinal.Text = CStr(DiasNoMes) & "/" & VBLibrary.VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
		smostragrid()
	End Sub

	Private Sub cmdSP2Esq_Click() Handles cmdSP2Esq.Click
		' Retrocedemos um Ano
		PYear = PYear - 1
		txAno.Text = CStr(PYear)
		CRCalendar1.Data = VBLibrary.VB6Methods.Format6(CStr(DiaCorr) & "/" & CStr(PMonth) & "/" & CStr(PYear), "dd/mm/yyyy", 0, 0)
		CRCalendar1.Refresh()
		' atualiza 2 datas

		DiasNoMes = CRCalendar1.DiasNoMes
		txeDataInicio.Text = "01/" & VBLibrary.VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
		txeDataFinal.Text = CStr(DiasNoMes) & "/" & VBLibrary.VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
		smostragrid()

	End Sub

	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

		On Error GoTo L4

		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

		' The toolbar button's Key selects the action. "SAI" and "CANCELA" unload the form;
		' "CANCELA" also sets lfCancela.
		Select Case Button.Key

			Case "SAI"
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub

			Case "CANCELA"
				lfCancela = True
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub

			Case "IMPRIME"
				' Pending grid edits are written before the print form opens.
				If lfAlterou Then
					sGravaGrid()
				End If

				' checa o privilegio
				If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CRSegMgr__Impressão, 0) = False Then
					Exit Sub
				End If

				' chama o relatório (form) de impressão dos dias grupos

				My.Forms.f77CalendImp.Show(0, Nothing)
				VBLibrary.VB6Methods.DoEvents6()

		End Select

L3:
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub

L4:

		' Errors are shown, then Resume L3 restores the default mouse pointer.
		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)

		Resume L3
		' fim
	End Sub

	Private Sub Form_Load() Handles MyBase.Load
		' setar helpcontextid
		Dim f As VBLibrary.VB6Form = Me
		CR77Lib.setaHelpContextID(f)

		On Error Resume Next

		' icone
		Me.Icon = CR77LibView.FMDI.Icon

		' The form sits near the top and is centred across the screen width.
		Me.Top = 15
		Me.Left = VisualBasic6_Support.Screen6.Width / 2 - Me.Width / 2
		Me.stBar_Control.Width = ((Me.Width / 15) - 1)

		' inicia a tela na guia Geral
		liTabAtiva = 0

		' statusbar
		CRTBAR1.CR_SetBarra("0000001")

		' inicialização dos objetos de dados
		oCalHea = New o77CalendHeader
		With oCalHea
			.BDClasse = CR77LibLogin.HSIS.BDClasse
			CR77LibLogin.SetaConexao(.BDConexao)
		End With

		oCalDet = New o77CalendDetalhe
		With oCalDet
			CR77LibLogin.SetaConexao(.BDConexao)
			.BDClasse = CR77LibLogin.HSIS.BDClasse
		End With

		' privilegio
		lsUsrPrivInd = F_REM.F_Priv.CalendarioPagamento

		' Exibe No Grupo de Horários Selecionado
		stBar_Panel1.Text = F_REM.REM_CodCalend
		stBar_Panel2.Text = F_REM.REM_DescrCalend

		' inicia o grid
		grCot.Cols = 2
		' The first row count comes from the grid height at 285 twips per row. smostragrid
		' replaces it with DiasNoMes + 1.
		grCot.Rows = (grCot.Height / 285)
		grCot.FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
		grCot.FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
		grCot.ColWidth(0) = 1250
		' Column 1 takes the width left after column 0's 1250 twips plus a margin.
		grCot.ColWidth(1) = grCot.Width - 1535
		grCot.Row = 0
		grCot.Col = 0
		grCot.Text = "Data"

		grCot.Col = 1
		grCot.Text = "Tipo"
		Dim lfCont As Short
		' L(i) gets QBColor(i), so the index of each palette label matches its colour code from 0
		' to 15.
		For lfCont = 0 To 15
			L(lfCont).Caption = ""
			L(lfCont).BackColor = VBLibrary.VB6Support.FromOleColor6(QBColor(lfCont))
		Next

		' The saved day-type colours are loaded before smostragrid uses lblCor to paint days.
		sBuscaCores()

		optRep(0).Value = True
		' flag de carregando
		lfLoading = True
		' recupera os campos anteriores
		PMonth = Month(Today)
		PYear = Year(Today)
		DiaCorr = 1
		CRCalendar1.Dia = DiaCorr
		CRCalendar1.Mes = PMonth
		CRCalendar1.Ano = PYear
		txAno.Text = CStr(PYear)
		txMes.Text = CStr(PMonth)
		' atualiza os dados de início e fim do mês
		DiasNoMes = CRCalendar1.DiasNoMes
		txeDataInicio.Text = "01/" & VBLibrary.VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
		txeDataFinal.Text = CStr(DiasNoMes) & "/" & VBLibrary.VB6Methods.Format6(PMonth, "0#", 0, 0) & "/" & CStr(PYear)
		Label6.Caption = CR77Lib.oLib.CR_fDiaDaSemana(VBLibrary.VB6Support.Weekday6(CRCalendar1.Data, 1))
		MesAnt = 0
		AnoAnt = 0

		smostragrid()
		lfAlterou = False
		lfCancela = False
		lfLoading = False
	End Sub

	''' <summary>
	''' Answering No to confirmation 702 clears lfAlterou, so Form_Unload then skips the save.
	''' </summary>
	Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
		If lfAlterou Then
			If CR77Lib.oErr.CR_ExibeErros(702, "", 36, "Confirmação", 1) = MsgBoxResult.No Then
				lfAlterou = False
			End If
		End If

	End Sub

	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		On Error Resume Next
		If lfAlterou Then sGravaGrid()
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub

	''' <summary>
	''' MarcaCal repaints every day from the grid text alone: weekend names use lblCor(0), "FER"
	''' uses lblCor(1), and anything else uses lblCor(2).
	''' </summary>
	Private Sub MarcaCal()
		Dim Rcont As Short

		For Rcont = 1 To grCot.Rows - 1
			grCot.Row = Rcont
			grCot.Col = 1

			If grCot.Text = "Sábado" Or grCot.Text = "Domingo" Then
				CRCalendar1.MarcaCor(Rcont) = VBLibrary.VB6Support.ToOleColor6(lblCor(0).BackColor)
			Else
				If grCot.Text = "FER" Then
					CRCalendar1.MarcaCor(Rcont) = VBLibrary.VB6Support.ToOleColor6(lblCor(1).BackColor)
				Else
					CRCalendar1.MarcaCor(Rcont) = VBLibrary.VB6Support.ToOleColor6(lblCor(2).BackColor)
				End If
			End If
		Next

	End Sub

	''' <summary>
	''' sGravaGrid replaces the month's stored days. It deletes the range in txeDataInicio to
	''' txeDataFinal, then inserts each row whose type is not normal.
	''' </summary>
	Private Sub sGravaGrid()
		On Error GoTo L2
		Dim vData As Object
		Dim Rcont As Short
		Dim liTipo As Short
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		With oCalDet
			.CodCalend = F_REM.REM_CodCalend
			.Exclui((txeDataInicio.FormattedText), (txeDataFinal.FormattedText))
			' If the delete fails, nothing is inserted, and lfAlterou is still cleared at L1.
			If .Retorno <> 0 Then GoTo L1 ' Deu erro na exclusão, sai
			' Percorre os dias marcados no grid inserindo no calendário do Grupo de Horário
			For Rcont = 1 To grCot.Rows - 1
				grCot.Row = Rcont
				grCot.Col = 0
				vData = grCot.Text
				grCot.Col = 1
				' Only "Sábado" and "Domingo" become type 1 and only "FER" becomes type 2. Any
				' other text, blank included, maps to 0 and is not inserted again after the
				' delete.
				If Trim(grCot.Text) = "Sábado" Or Trim(grCot.Text) = "Domingo" Then
					liTipo = 1
				Else
					If Trim(grCot.Text) = "FER" Then
						liTipo = 2
					Else
						liTipo = 0
					End If
				End If
				' Cadastra tipo diferente de Normal
				If liTipo Then
					With oCalDet
						.CodCalend = F_REM.REM_CodCalend
						.Data = vData
						.TipoOcorrencia = liTipo
						.Salva()
						If .Retorno <> 0 Then GoTo L1
					End With
				End If
				VBLibrary.VB6Methods.DoEvents6()
			Next
			CR77Lib.oAudit.CR_Registra("Integração Financeira/" & _
			                     "Marcação do Calendário alterada/Grupo: " & F_REM.REM_CodCalend)

		End With
L1:
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		lfAlterou = False
		Exit Sub
L2:
		' The error is shown, then Resume L1 restores the cursor and clears lfAlterou.
		liTipo = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Atualização", 0)
		Resume L1

	End Sub

	Private Sub sBuscaCores()

		On Error Resume Next

		Dim ln As Short
		With oCalDet
			For ln = 0 To 3
				lblCor(ln).BackColor = VBLibrary.VB6Support.FromOleColor6(.GetCorDia(ln))
				VBLibrary.VB6Methods.DoEvents6()
			Next
		End With

	End Sub

	''' <summary>
	''' smostragrid rebuilds the grid for PMonth and PYear. It creates new data objects, writes one
	''' dated row per day painted in the normal colour, then overlays the stored occurrences of the
	''' month's range.
	''' </summary>
	Private Sub smostragrid()
		On Error GoTo L1
		Dim liLinha As Short
		Dim liDia As Short
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		' Instancia os estratos de dados
		oCalHea = New o77CalendHeader
		With oCalHea
			.BDClasse = CR77LibLogin.HSIS.BDClasse
			CR77LibLogin.SetaConexao(.BDConexao)
		End With

		oCalDet = New o77CalendDetalhe
		With oCalDet
			CR77LibLogin.SetaConexao(.BDConexao)
			.BDClasse = CR77LibLogin.HSIS.BDClasse
		End With

		' inicia o grid
		With grCot
			' Setting Rows to 1 first drops all data rows, so no cell text from the previous month
			' survives the resize.
			.Rows = 1
			.Rows = DiasNoMes + 1
		End With
		' Escreve no Grid os Dias e as cores do Mês-Ano Indicado
		For liDia = 1 To DiasNoMes
			grCot.Row = liDia
			grCot.Col = 0
			grCot.ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
			grCot.Text = VBLibrary.VB6Methods.Format6(CStr(liDia) & "/" & CStr(PMonth) & "/" & CStr(PYear), "dd/mm/yyyy", 0, 0)
			CRCalendar1.MarcaCor(liDia) = VBLibrary.VB6Support.ToOleColor6(lblCor(2).BackColor)
			VBLibrary.VB6Methods.DoEvents6()
		Next

		MesAnt = PMonth
		AnoAnt = PYear
		' Escreve os dias marcados
		With oCalDet
			.CodCalend = F_REM.REM_CodCalend
			.MontaSet(txeDataInicio.FormattedText, txeDataFinal.FormattedText)
			If .Retorno = 0 Then
				liDia = 1
				' Records are read with LeProximo until Retorno turns non-zero. The day of each
				' record's date picks its grid row.
				Do While .Retorno = 0
					liLinha = DateAndTime.Day(CDate(.Data))
					grCot.Row = liLinha
					grCot.Col = 1
					grCot.ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
					Select Case .TipoOcorrencia
						Case 1
							' Type 1 shows "DSR" unless the date falls on a Sunday or a Saturday,
							' which get the day's name.
							grCot.Text = "DSR"
							If VBLibrary.VB6Support.Weekday6(.Data, 1) = FirstDayOfWeek.Sunday Then
								grCot.Text = "Domingo"
							Else
								If VBLibrary.VB6Support.Weekday6(.Data, 1) = FirstDayOfWeek.Saturday Then
									grCot.Text = "Sábado"
								End If
							End If
							CRCalendar1.MarcaCor(liLinha) = VBLibrary.VB6Support.ToOleColor6(lblCor(0).BackColor)
						Case 2
							grCot.Text = "FER"
							CRCalendar1.MarcaCor(liLinha) = VBLibrary.VB6Support.ToOleColor6(lblCor(1).BackColor)
						Case Else
							grCot.Text = "JCP"
							CRCalendar1.MarcaCor(liLinha) = VBLibrary.VB6Support.ToOleColor6(lblCor(2).BackColor)
					End Select
					.LeProximo()
					VBLibrary.VB6Methods.DoEvents6()
				Loop
			End If
		End With
L0:
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
L1:
		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)
		Resume L0
		' fim
	End Sub

	''' <summary>
	''' L_Click applies the clicked palette colour to day type liTipoDia. It stores the colour
	''' through SetCorDia, hides the palette and repaints through MarcaCal.
	''' </summary>
	Private Sub L_Click(ByRef Index As Short)

		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		lblCor(liTipoDia).BackColor = L(Index).BackColor
		oCalDet.SetCorDia(liTipoDia, VBLibrary.VB6Support.ToOleColor6(L(Index).BackColor))
		frCores.Visible = False
		MarcaCal()
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

	End Sub

	''' <summary>
	''' lblCor_Click records which day type is being recoloured and brings the palette frame to the
	''' front.
	''' </summary>
	Private Sub lblCor_Click(ByRef Index As Short)
		liTipoDia = Index
		frCores.Visible = True
		frCores.ZOrder(0)
	End Sub

	Private Sub List1_Click() Handles List1.Click
		If List1.ListCount = 0 Then Exit Sub
		cmdTira.Enabled = True
	End Sub

	Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
		If SSTab1.Tab = 0 Then
			CRCalendar1.Refresh()
		End If
	End Sub

	Private Sub txAno_KeyPress(ByRef KeyAscii As Short) Handles txAno.KeyPress

		If KeyAscii = 13 Then
			If VBLibrary.VB6Methods.IsNumeric6(txAno.Text) Then
				' Only the calendar control moves here. Unlike the arrow buttons, this handler
				' does not rebuild the range boxes or the grid itself.
				PYear = CShort(txAno.Text)
				CRCalendar1.Data = VBLibrary.VB6Methods.Format6(CStr(DiaCorr) & "/" & CStr(PMonth) & "/" & CStr(PYear), "dd/mm/yyyy", 0, 0)
				CRCalendar1.Refresh()
			Else
				CR77Lib.oErr.CR_Msg(22, 16, "Calendário")
			End If
		End If

	End Sub

	Private Sub txeDataFeriado_Change() Handles txeDataFeriado.Change

		If CRLib80.CRBiblioteca.GetTextBoxValue(txeDataFeriado) = "" Then
			cmdAdd.Enabled = False
		Else
			cmdAdd.Enabled = True
		End If
	End Sub

	Private Sub txeDataFeriado_GotFocus() Handles txeDataFeriado.GotFocus
		txeDataFeriado.SelStart = 0
		' Ten characters is the length of a dd/mm/yyyy date, so the whole entry is selected.
		txeDataFeriado.SelLength = 10
	End Sub

	Private Sub txeDataFeriado_KeyPress(ByRef KeyAscii As Short) Handles txeDataFeriado.KeyPress

		If KeyAscii = 13 Then
			' Enter in the holiday box adds the date exactly as the Add button does.
			cmdAdd_Click()
		End If
	End Sub

	Private Sub txMes_KeyPress(ByRef KeyAscii As Short) Handles txMes.KeyPress

		If KeyAscii = 13 Then
			If VBLibrary.VB6Methods.IsNumeric6(txMes.Text) Then
				' PMonth is taken as typed. The calendar date is then built with DiaCorr and
				' PYear.
				PMonth = CShort(txMes.Text)
				CRCalendar1.Data = VBLibrary.VB6Methods.Format6(CStr(DiaCorr) & "/" & CStr(PMonth) & "/" & CStr(PYear), "dd/mm/yyyy", 0, 0)
				CRCalendar1.Refresh()
			Else
				CR77Lib.oErr.CR_Msg(22, 16, "Calendário")
			End If
		End If

	End Sub

End Class
