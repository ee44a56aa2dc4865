' Handles key, focus and change events for the form's entry fields, and builds its control arrays
' when the form is constructed. The numeric boxes turn a typed period into a comma and drop Enter.
' When focus leaves, they reformat their text with digit grouping and fixed decimals. Edits to
' several fields call CRTBAR1.CR_SetBarra unless lfLoading is set, so values filled in while
' loading do not trigger it.
Option Strict Off
Option Explicit On

Imports VBLibrary
Partial Friend Class f76RubricaEdita
	Inherits VBLibrary.VB6Form
	Dim SqlG As String = ""
	Dim lsTpRub As String = ""
	Dim lsNatRub As String = ""
	
	''' <summary>
	''' A period is swapped for a comma before the box receives it, so either key enters the decimal
	''' comma. Setting KeyAscii to 0 discards Enter (13), so it adds nothing to the text.
	''' </summary>
	Private Sub txRefMin_KeyPress(ByRef KeyAscii As Short) Handles txRefMin.KeyPress
		If KeyAscii = Asc(".") Then
			KeyAscii = Asc(",")
		End If
		If KeyAscii = 13 Then KeyAscii = 0
	End Sub
	
	''' <summary>
	''' The limit is set to 12 and the text is reformatted with the pattern #,##0.0000, giving four
	''' decimals with grouping.
	''' </summary>
	Private Sub txRefMin_LostFocus() Handles txRefMin.LostFocus
		txRefMin.MaxLength = 12
		txRefMin.Text = VB6Methods.Format6(txRefMin.Text, "#,##0.0000", 0, 0)
	End Sub
	
	''' <summary>
	''' Only HS enables frDivCHDia, and because the text is upper-cased first, hs or Hs work too.
	''' Any other value clears chkDivCHDia before disabling the frame, so no checked state is left
	''' behind a disabled frame.
	''' </summary>
	Private Sub txTpRef_Change() Handles txTpRef.Change
		If UCase(txTpRef.Text) = "HS" Then
			frDivCHDia.Enabled = True
		Else
			chkDivCHDia.Value = VBRUN.CheckBoxConstants.vbUnchecked
			frDivCHDia.Enabled = False
		End If
		If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")
	End Sub
	
	Private Sub txValMax_Change() Handles txValMax.Change
		If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")
	End Sub
	
	''' <summary>
	''' Typing is limited to 15 characters, while LostFocus sets the limit to 20 for the formatted
	''' text.
	''' </summary>
	Private Sub txValMax_GotFocus() Handles txValMax.GotFocus
		txValMax.MaxLength = 15
	End Sub
	
	Private Sub txValMax_KeyPress(ByRef KeyAscii As Short) Handles txValMax.KeyPress
		If KeyAscii = Asc(".") Then
			KeyAscii = Asc(",")
		End If
		If KeyAscii = 13 Then KeyAscii = 0
	End Sub
	
	''' <summary>
	''' Same pattern as txValMin_LostFocus, giving two decimals with grouping.
	''' </summary>
	Private Sub txValMax_LostFocus() Handles txValMax.LostFocus
		txValMax.MaxLength = 20
		txValMax.Text = VB6Methods.Format6(txValMax.Text, "#,##0.00", 0, 0)
	End Sub
	
	Private Sub txValMin_Change() Handles txValMin.Change
		If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")
	End Sub
	
	Private Sub txValMin_GotFocus() Handles txValMin.GotFocus
		txValMin.MaxLength = 15
	End Sub
	
	Private Sub txValMin_KeyPress(ByRef KeyAscii As Short) Handles txValMin.KeyPress
		If KeyAscii = Asc(".") Then
			KeyAscii = Asc(",")
		End If
		If KeyAscii = 13 Then KeyAscii = 0
	End Sub
	
	Private Sub txValMin_LostFocus() Handles txValMin.LostFocus
		txValMin.MaxLength = 20
		txValMin.Text = VB6Methods.Format6(txValMin.Text, "#,##0.00", 0, 0)
	End Sub
	
	Private Sub txVincul_Change() Handles txVincul.Change
		If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")
	End Sub
	
	''' <summary>
	''' On Error Resume Next keeps a failed selection from interrupting focus. Selecting the whole
	''' text lets typing replace it; the handlers below repeat this for other boxes.
	''' </summary>
	Private Sub txESProcIRRF_GotFocus() Handles txESProcIRRF.GotFocus
		On Error Resume Next
		txESProcIRRF.SelStart = 0
		txESProcIRRF.SelLength = Len(txESProcIRRF.Text)
	End Sub

	Private Sub txPrior_GotFocus() Handles txPrior.GotFocus
		On Error Resume Next
		txPrior.SelStart = 0
		txPrior.SelLength = Len(txPrior.Text)
	End Sub

	Private Sub txNomeRed_GotFocus() Handles txNomeRed.GotFocus
		On Error Resume Next
		txNomeRed.SelStart = 0
		txNomeRed.SelLength = Len(txNomeRed.Text)
	End Sub

	Private Sub txTpRef_GotFocus() Handles txTpRef.GotFocus
		On Error Resume Next
		txTpRef.SelStart = 0
		txTpRef.SelLength = Len(txTpRef.Text)
	End Sub

	''' <summary>
	''' Combo boxes get the same select-all treatment as the text boxes.
	''' </summary>
	Private Sub cbTpRub_GotFocus() Handles cbTpRub.GotFocus
		On Error Resume Next
		cbTpRub.SelStart = 0
		cbTpRub.SelLength = Len(cbTpRub.Text)
	End Sub

	Private Sub cbNatRub_GotFocus() Handles cbNatRub.GotFocus
		On Error Resume Next
		cbNatRub.SelStart = 0
		cbNatRub.SelLength = Len(cbNatRub.Text)
	End Sub

	Private Sub txCodReg_GotFocus() Handles txCodReg.GotFocus
		On Error Resume Next
		txCodReg.SelStart = 0
		txCodReg.SelLength = Len(txCodReg.Text)
	End Sub

	Private Sub txVincul_GotFocus() Handles txVincul.GotFocus
		On Error Resume Next
		txVincul.SelStart = 0
		txVincul.SelLength = Len(txVincul.Text)
	End Sub

	Private Sub CRTBAR1_ControlAdded(sender As Object, e As System.Windows.Forms.ControlEventArgs) Handles CRTBAR1.ControlAdded

	End Sub

	''' <summary>
	''' Each control array is indexed by its position in the list built in InitializeComponents, not
	''' by the numeric suffix in the control name. For example, opTetoLantalia(0) is opTetoLantalia_002,
	''' cmdPlst(0) is cmdPlst_005, and opCompEvento(2) is opCompEvento_002. Any code that reads or
	''' sets an element by index must follow that list order.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New()
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		cmdPlst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlst_005, cmdPlst_001, cmdPlst_002, cmdPlst_003, cmdPlst_051, cmdPlst_050, cmdPlst_049, cmdPlst_048, cmdPlst_047, cmdPlst_046, cmdPlst_045, cmdPlst_044, cmdPlst_007, cmdPlst_037, cmdPlst_038, cmdPlst_039, cmdPlst_040, cmdPlst_041, cmdPlst_042, cmdPlst_043, cmdPlst_036, cmdPlst_035, cmdPlst_034, cmdPlst_033, cmdPlst_032, cmdPlst_031, cmdPlst_030, cmdPlst_029, cmdPlst_028, cmdPlst_009, cmdPlst_027, cmdPlst_026, cmdPlst_025, cmdPlst_024, cmdPlst_023, cmdPlst_022, cmdPlst_021, cmdPlst_020, cmdPlst_019, cmdPlst_008, cmdPlst_018, cmdPlst_017, cmdPlst_016, cmdPlst_015, cmdPlst_014, cmdPlst_013, cmdPlst_012, cmdPlst_011, cmdPlst_010, cmdPlst_006, cmdPlst_000, cmdPlst_004})
		opTetoLantalia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTetoLantalia_002, opTetoLantalia_001, opTetoLantalia_000})
		opESInformativa = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESInformativa_000, opESInformativa_001})
		opCompEvento = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opCompEvento_001, opCompEvento_000, opCompEvento_002})
		opESProc7RPPSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc7RPPSContr_000, opESProc7RPPSContr_001, opESProc7RPPSContr_002})
		opESProc6RPPSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc6RPPSContr_002, opESProc6RPPSContr_001, opESProc6RPPSContr_000})
		opESProc5RPPSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc5RPPSContr_000, opESProc5RPPSContr_001, opESProc5RPPSContr_002})
		opESProc4RPPSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc4RPPSContr_002, opESProc4RPPSContr_001, opESProc4RPPSContr_000})
		opESProc3RPPSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc3RPPSContr_000, opESProc3RPPSContr_001, opESProc3RPPSContr_002})
		opESProc2RPPSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc2RPPSContr_002, opESProc2RPPSContr_001, opESProc2RPPSContr_000})
		opESProc1RPPSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc1RPPSContr_000, opESProc1RPPSContr_001, opESProc1RPPSContr_002})
		opESProcRPPSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProcRPPSContr_002, opESProcRPPSContr_001, opESProcRPPSContr_000})
		opESProc15INSSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc15INSSContr_001, opESProc15INSSContr_000})
		opESProc14INSSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc14INSSContr_001, opESProc14INSSContr_000})
		opESProc13INSSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc13INSSContr_001, opESProc13INSSContr_000})
		opESProc12INSSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc12INSSContr_001, opESProc12INSSContr_000})
		opESProc11INSSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc11INSSContr_001, opESProc11INSSContr_000})
		opESProc10INSSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc10INSSContr_000, opESProc10INSSContr_001})
		opESProc9INSSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc9INSSContr_001, opESProc9INSSContr_000})
		opESProc8INSSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc8INSSContr_000, opESProc8INSSContr_001})
		opESProcINSSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProcINSSContr_001, opESProcINSSContr_000})
		opESProc1INSSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc1INSSContr_000, opESProc1INSSContr_001})
		opESProc2INSSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc2INSSContr_001, opESProc2INSSContr_000})
		opESProc3INSSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc3INSSContr_000, opESProc3INSSContr_001})
		opESProc4INSSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc4INSSContr_000, opESProc4INSSContr_001})
		opESProc5INSSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc5INSSContr_000, opESProc5INSSContr_001})
		opESProc6INSSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc6INSSContr_000, opESProc6INSSContr_001})
		opESProc7INSSContr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESProc7INSSContr_000, opESProc7INSSContr_001})
		opVigRFx = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opVigRFx_002, opVigRFx_001, opVigRFx_000})
		opRateio = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRateio_007, opRateio_006, opRateio_005, opRateio_004, opRateio_003, opRateio_002, opRateio_001, opRateio_000})
		chkAss = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {chkAss_002, chkAss_001, chkAss_000})
		chkImp = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {chkImp_000, chkImp_001, chkImp_002})
		MyBase.ObjectIsInitializing = False
	End Sub

	''' <summary>
	''' Runs from both Dispose and finalization paths, so components is released only when disposing
	''' is True.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
End Class
