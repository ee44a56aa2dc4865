' Picklist results and field edits of the sheet-selection form are handled here. PL1_Change copies
' the picklist's Retorno values into the slot named by Indice, or clears that slot when Status is
' False. Index 0 chooses the sheet type and sets up the date fields, indices 1 to 3 fill three
' consolidated-sheet slots both on screen and in oSelFol, and 4 to 6 fill union code and name
' pairs. txeCompet_LostFocus must run before a pick at 1 to 3, because those picks copy
' llCompetencia. The field Change handlers that have a body call CRTBAR1.CR_SetBarra("00011") only
' while lfLoading is False, so code that sets lfLoading first can fill fields without that call.
Imports CRLib80.CRBiblioteca

Partial Friend Class f76SelFolhaEditaESocial30
	Inherits VBLibrary.VB6Form
	
	Private lsTpFolApr As String = ""
	''' <summary>
	''' Raw competence text as typed, read as yyyymm: the first four characters are the year and the
	''' last two the month.
	''' </summary>
	Private lsDtCompet As String = ""
	''' <summary>
	''' Stores the three consolidated-sheet slots (the plain, 1 and 2 suffixes) that picklist
	''' indices 1 to 3 fill and clear.
	''' </summary>
	Private oSelFol As New oSelecFolhas
	Private oParFer As New oParamFerias
	
	'667
	Private oEmlCtrAvs As New o77EmlControleAviso
	Private sCodUsrCtrAvs As String = ""
	
	''' <summary>
	''' Declared WithEvents so that the Handles clause on txCodSind1_Change below can bind to it.
	''' </summary>
	Public WithEvents txCodSind1 As VBLibrary.VB6TextBox
	Public WithEvents lblNomeSind1 As VBLibrary.VB6Label
	
	''' <summary>
	''' Status False clears only indices 1 to 6; index 0 has no clear branch, so a False result for
	''' the sheet type leaves its earlier values in place.
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		Me.Refresh()
		If Status = False Then
			Select Case Indice
				Case Is = 1
					txFolConsolidFolCompl.Text = ""
					lblFolConsolidFolCompl.Caption = ""
					oSelFol.ESCodFolhaCons = ""
					' Zero is what this code stores as the empty competence, matching
					' llCompetencia when txeCompet is blank.
					oSelFol.ESDataCompetenciaCons = 0
					oSelFol.ESInicVigenciaCons = ""
					oSelFol.ESCaracFolhaCons = 0
					oSelFol.ESValidFolhaCons = 0
					
				Case Is = 2
					'121174
					txFolConsolidFolCompl1.Text = ""
					lblFolConsolidFolCompl1.Caption = ""
					oSelFol.ESCodFolhaCons1 = ""
					oSelFol.ESDataCompetenciaCons1 = 0
					oSelFol.ESInicVigenciaCons1 = ""
					oSelFol.ESCaracFolhaCons1 = 0
					oSelFol.ESValidFolhaCons1 = 0
				Case Is = 3
					'121174
					txFolConsolidFolCompl2.Text = ""
					lblFolConsolidFolCompl2.Caption = ""
					oSelFol.ESCodFolhaCons2 = ""
					oSelFol.ESDataCompetenciaCons2 = 0
					oSelFol.ESInicVigenciaCons2 = ""
					oSelFol.ESCaracFolhaCons2 = 0
					oSelFol.ESValidFolhaCons2 = 0
					
				Case Is = 4 '121174
					txCodSind.Text = ""
					lblNomeSind.Caption = ""

				Case Is = 5 '121174
					txCodSind1.Text = ""
					lblNomeSind1.Caption = ""
				Case Is = 6 '121174
					txCodSind2.Text = ""
					lblNomeSind2.Caption = ""
			End Select
			' This branch does not touch lfLoading, so it keeps whatever value it had before the
			' event.
			Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Else
			Select Case Indice
				Case Is = 0
					txeTpFolha.Text = PL1.Retorno1
					oREMObj.REM_CodEmpTabela = P_EmpRubrica
					txNomeFol.Text = oREMObj.REM_fGetNomeTpFolha(GetTextBoxValue(txeTpFolha))
					' The integer sheet type picks how the three date fields are filled and
					' enabled below, and it is also stored in F_REM.F_pclTipoFolha.
					liTpIntFl = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, GetTextBoxValue(txeTpFolha))
					F_REM.F_pclTipoFolha = liTpIntFl
					
					' Stays 0 for every type except 2, where it becomes 3; it is passed to
					' sSetaBotoes together with the type.
					Dim liIndexStatusCamposData As Short = 0
					' Set before the date fields are written so their Change handlers skip
					' CR_SetBarra.
					lfLoading = True
					If liTpIntFl = 2 Then 'Se for adiantamento
						txeDtIniVig.Text = oLib.CR_fExtendCompetencia(CStr(llCompetencia)) & vbNullString
						' Adds (last day of month − 1) days to the start date. For a 30-day month
						' starting on the 1st, 29 days are added and the end lands on the 30th.
						txeDtFimVig.Text = VBLibrary.VB6VariantMethods.DateAdd6("d", CDbl(oLib.CR_fUltimoDiaMes(Month(txeDtIniVig.FormattedText), Year(txeDtIniVig.FormattedText)) - 1), txeDtIniVig.FormattedText)
						' For type 2 the payment date copies the end date.
						txeDtPag.Text = txeDtFimVig.FormattedText
						liIndexStatusCamposData = 3
					End If
					
					' Type 3 clears and locks all three dates. Type 4 clears and locks only the
					' validity dates and leaves the payment date editable. Any other type,
					' including 2 after its dates are filled above, enables all three.
					If liTpIntFl = 3 Then 'Se for complementar
						txeDtIniVig.Text = ""
						txeDtFimVig.Text = ""
						txeDtPag.Text = ""
						txeDtIniVig.Enabled = False
						txeDtFimVig.Enabled = False
						txeDtPag.Enabled = False
					ElseIf liTpIntFl = 4 Then 'Se for eventos de DOU
						txeDtIniVig.Text = ""
						txeDtFimVig.Text = ""
						txeDtIniVig.Enabled = False
						txeDtFimVig.Enabled = False
						txeDtPag.Enabled = True
					Else
						txeDtIniVig.Enabled = True
						txeDtFimVig.Enabled = True
						txeDtPag.Enabled = True
					End If
					
					' lfLoading is set again so it is still True while sSetaBotoes runs; it
					' returns to False only after the Select ends.
					lfLoading = True
					sSetaBotoes(liTpIntFl, liIndexStatusCamposData, 1)
					
				Case Is = 1
					' Retorno1 is the sheet code. The label joins Retorno2 and Retorno3 with two
					' spaces, and Retorno3 is also stored as the start of validity.
					txFolConsolidFolCompl.Text = PL1.Retorno1
					lblFolConsolidFolCompl.Caption = PL1.Retorno2 & "  " & PL1.Retorno3
					oSelFol.ESCodFolhaCons = PL1.Retorno1
					' Uses the competence last read by txeCompet_LostFocus, so a pick made while
					' txeCompet is blank stores 0.
					oSelFol.ESDataCompetenciaCons = llCompetencia
					oSelFol.ESInicVigenciaCons = PL1.Retorno3
					' Characteristic and validity reset to 0 on every new pick, not kept from an
					' earlier one.
					oSelFol.ESCaracFolhaCons = 0
					oSelFol.ESValidFolhaCons = 0
					
				Case Is = 2
					txFolConsolidFolCompl1.Text = PL1.Retorno1
					lblFolConsolidFolCompl1.Caption = PL1.Retorno2 & "  " & PL1.Retorno3
					oSelFol.ESCodFolhaCons1 = PL1.Retorno1
					oSelFol.ESDataCompetenciaCons1 = llCompetencia
					oSelFol.ESInicVigenciaCons1 = PL1.Retorno3
					oSelFol.ESCaracFolhaCons1 = 0
					oSelFol.ESValidFolhaCons1 = 0
				Case Is = 3
					txFolConsolidFolCompl2.Text = PL1.Retorno1
					lblFolConsolidFolCompl2.Caption = PL1.Retorno2 & "  " & PL1.Retorno3
					oSelFol.ESCodFolhaCons2 = PL1.Retorno1
					oSelFol.ESDataCompetenciaCons2 = llCompetencia
					oSelFol.ESInicVigenciaCons2 = PL1.Retorno3
					oSelFol.ESCaracFolhaCons2 = 0
					oSelFol.ESValidFolhaCons2 = 0
				Case Is = 4 '121174
					txCodSind.Text = PL1.Retorno1
					lblNomeSind.Caption = PL1.Retorno2
				Case Is = 5 '121174
					txCodSind1.Text = PL1.Retorno1
					lblNomeSind1.Caption = PL1.Retorno2
				Case Is = 6 '121174
					txCodSind2.Text = PL1.Retorno1
					lblNomeSind2.Caption = PL1.Retorno2
			End Select
			' Runs for every index. For indices 1 to 6 lfLoading was not raised first, so the text
			' writes above call CR_SetBarra if it was already False.
			lfLoading = False
			Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		End If
	End Sub
	
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		Dim lsErros As Short
		' Passes the picklist's code, description and type to the shared error display, with 16S
		' and "Picklist" as its other arguments.
		lsErros = oErr.CR_ExibeErros(CodErro, Descricao, 16S, "Picklist", Tipo)
		' Puts the default pointer back after an error.
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	'121174
	Private Sub txCodSind_Change() Handles txCodSind.Change
		' Like the other field handlers, this one skips CR_SetBarra while lfLoading is True, so
		' only user edits reach the toolbar call.
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	'121174
	Private Sub txCodSind1_Change() Handles txCodSind1.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	'121174
	Private Sub txCodSind2_Change() Handles txCodSind2.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txDescrSitGeradora_Change() Handles txDescrSitGeradora.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txDescrSitGeradora1_Change() Handles txDescrSitGeradora1.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txDescrSitGeradora2_Change() Handles txDescrSitGeradora2.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	''' <summary>
	''' Blank input resets the competence to 0 and "", but leaves the date fields as they were.
	''' </summary>
	Private Sub txeCompet_LostFocus() Handles txeCompet.LostFocus
		If txeCompet.Text <> "" Then
			' CInt raises an exception if the text is not numeric. llCompetencia is updated even
			' when the validation below fails; only the date defaults depend on it.
			llCompetencia = CInt(txeCompet.Text)
			lsDtCompet = txeCompet.Text
			If oLib.CR_fValidaCompetencia(txeCompet.FormattedText) = CRLib80.crEnumValCompetencia.crECompetenciaValida Then
				Dim liAno As Short
				Dim liMes As Short
				Dim liUltDiaMes As Short
				liAno = CShort(Strings.Left(lsDtCompet, 4))
				liMes = CShort(Strings.Right(lsDtCompet, 2))
				' Month text with value 3 is padded by "0#" to 03, so the start becomes 01/03/
				' followed by the four-digit year.
				txeDtIniVig.Text = VBLibrary.VB6Methods.Format6("01/" & VBLibrary.VB6Methods.Format6(liMes, "0#", 0, 0) & "/" & CStr(liAno), "dd/mm/yyyy", 0, 0)
				liUltDiaMes = oLib.CR_fUltimoDiaMes(liMes, liAno)
				' The end date uses the month length from CR_fUltimoDiaMes, for example 31/03/ and
				' the year for a month of 31 days.
				txeDtFimVig.Text = VBLibrary.VB6Methods.Format6(CStr(liUltDiaMes) & "/" & VBLibrary.VB6Methods.Format6(liMes, "0#", 0, 0) & "/" & CStr(liAno), "dd/mm/yyyy", 0, 0)
			End If
		Else
			llCompetencia = 0
			lsDtCompet = ""
		End If
	End Sub
	Private Sub txeDtAcordo_Change() Handles txeDtAcordo.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txeDtAcordo1_Change() Handles txeDtAcordo1.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txeDtAcordo2_Change() Handles txeDtAcordo2.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txeDtFimVig_Change() Handles txeDtFimVig.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txeDtIniVig_Change() Handles txeDtIniVig.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txeDtIniVigOrig_Change() Handles txeDtIniVigOrig.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txeDtPag_Change() Handles txeDtPag.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txeEScompAcConv_Change() Handles txeEScompAcConv.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txeEScompAcConv1_Change() Handles txeEScompAcConv1.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txeEScompAcConv2_Change() Handles txeEScompAcConv2.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txeESDtEfAcConv_Change() Handles txeESDtEfAcConv.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txeESDtEfAcConv1_Change() Handles txeESDtEfAcConv1.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txeESDtEfAcConv2_Change() Handles txeESDtEfAcConv2.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txeESDtEfLei_Change() Handles txeESDtEfLei.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txeESDtEfLei1_Change() Handles txeESDtEfLei1.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txeESDtEfLei2_Change() Handles txeESDtEfLei2.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txeESDtLei_Change() Handles txeESDtLei.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txeESDtLei1_Change() Handles txeESDtLei1.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txeESDtLei2_Change() Handles txeESDtLei2.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txESNrLei_Change() Handles txESNrLei.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txESNrLei1_Change() Handles txESNrLei1.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txESNrLei2_Change() Handles txESNrLei2.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txFolConsolidFolCompl_Change() Handles txFolConsolidFolCompl.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txFolConsolidFolCompl1_Change() Handles txFolConsolidFolCompl1.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txFolConsolidFolCompl2_Change() Handles txFolConsolidFolCompl2.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub Frame3_Click() Handles Frame3.Click
		
	End Sub
	Private Sub cbTpAcordoConv2_Change() Handles cbTpAcordoConv2.Change
		
	End Sub
	Private Sub cbTpAcordoConv1_Change() Handles cbTpAcordoConv1.Change
		
	End Sub
	Private Sub cbTpAcordoConv_Change() Handles cbTpAcordoConv.Change
		
	End Sub
	
	''' <summary>
	''' The checkbox follows the same rule as the text fields: a click calls CR_SetBarra only
	''' outside loading.
	''' </summary>
	Private Sub chkESremunSuc2_Click_1() Handles chkESremunSuc2.Click
		If lfLoading = False Then
			CRTBAR1.CR_SetBarra("00011")
			
		End If
	End Sub
	
	Private Sub optEncerra_001_Click() Handles optEncerra_001.Click
		
	End Sub
	
	''' <summary>
	''' The base constructor runs first, then InitializeComponents builds the designer controls and
	''' the cmdPlist, optEncerra and optFerias control arrays.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub
	
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPList_001, cmdPlist_000})
		optEncerra = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optEncerra_000, optEncerra_001})
		optFerias = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optFerias_000, optFerias_001})
		MyBase.ObjectIsInitializing = False
	End Sub
	
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' The Finally block makes sure the base Dispose still runs if disposing the component list
		' throws.
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

End Class
