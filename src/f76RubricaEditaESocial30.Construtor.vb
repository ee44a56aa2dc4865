Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Friend Class f76RubricaEditaESocial30
	Inherits VBLibrary.VB6Form

	'Exigido pelo Windows Form Designer

	''' <summary>
	''' These start as empty strings, so string operations on them before their first assignment see
	''' "" rather than Nothing.
	''' </summary>
	Dim SqlG As String = ""
	Dim lsTpRub As String = ""
	Dim lsNatRub As String = ""

	''' <summary>
	''' WithEvents lets handlers declared with Handles on these fields attach when the field is
	''' assigned. InitializeComponents passes the three buttons to the opESProcRPPSContr array in
	''' the order 002, 001, 000, so their order there is the reverse of their suffixes.
	''' </summary>
	Public WithEvents opESProcRPPSContr_002 As VBLibrary.VB6OptionButton
	''' <summary>
	''' Sits in the middle of the opESProcRPPSContr array, between 002 and 000.
	''' </summary>
	Public WithEvents opESProcRPPSContr_001 As VBLibrary.VB6OptionButton
	''' <summary>
	''' Comes last in the opESProcRPPSContr array, although its suffix is the lowest.
	''' </summary>
	Public WithEvents opESProcRPPSContr_000 As VBLibrary.VB6OptionButton
	''' <summary>
	''' Goes into the opCompEvento array ahead of 000 and 001, so its place there does not follow
	''' its suffix.
	''' </summary>
	Public WithEvents opCompEvento_002 As VBLibrary.VB6OptionButton

	''' <summary>
	''' DebuggerNonUserCode makes the debugger step over this constructor by default.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		' The base form is fully constructed before InitializeComponents runs.
		' InitializeComponents sets ObjectIsInitializing to True for the whole of control creation
		' and array building, and resets it to False only at the end.
		MyBase.New()
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		cmdPlst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlst_005, cmdPlst_001, cmdPlst_002, cmdPlst_003, cmdPlst_051, cmdPlst_050, cmdPlst_049, cmdPlst_048, cmdPlst_047, cmdPlst_046, cmdPlst_045, cmdPlst_044, cmdPlst_007, cmdPlst_037, cmdPlst_038, cmdPlst_039, cmdPlst_040, cmdPlst_041, cmdPlst_042, cmdPlst_043, cmdPlst_036, cmdPlst_035, cmdPlst_034, cmdPlst_033, cmdPlst_032, cmdPlst_031, cmdPlst_030, cmdPlst_029, cmdPlst_028, cmdPlst_009, cmdPlst_027, cmdPlst_026, cmdPlst_025, cmdPlst_024, cmdPlst_023, cmdPlst_022, cmdPlst_021, cmdPlst_020, cmdPlst_019, cmdPlst_008, cmdPlst_018, cmdPlst_017, cmdPlst_016, cmdPlst_015, cmdPlst_014, cmdPlst_013, cmdPlst_012, cmdPlst_011, cmdPlst_010, cmdPlst_006, cmdPlst_000, cmdPlst_004})
		opTetoLantalia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTetoLantalia_002, opTetoLantalia_001, opTetoLantalia_000})
		opESInformativa = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESInformativa_000, opESInformativa_001})
		opESindApurIR = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opESindApurIR_000, opESindApurIR_001})
		opCompEvento = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opCompEvento_002, opCompEvento_000, opCompEvento_001})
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

	'Descartar substituições de formulário para limpar a lista de componentes.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' Try/Finally guarantees the base form is disposed even when disposing the component
		' container throws.
		Try
			' components stays Nothing unless the designer code created a container. Without the
			' check, Dispose would raise a NullReferenceException. Disposing only when disposing
			' is True keeps the finalizer path from touching other managed objects.
			If disposing AndAlso components IsNot Nothing Then
				' Disposing the container also disposes each component it holds.
				components.Dispose()
			End If
		Finally
			' This must run last and exactly once, whatever happens above, so that the base form
			' releases its own handles and controls.
			MyBase.Dispose(disposing)
		End Try
	End Sub

End Class
