' Sets up a report form: the initial competence field drives the final one, and the constructor
' builds control arrays from individual designer controls.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports CRLib80

Partial Friend Class f77RelResumosColunavel
	Inherits VBLibrary.VB6Form

#Region "Designer MDIChild code "
    Private Report1 As CRRelMgr80.CRGerenciadorRelatorios = New CRRelMgr80.CRGerenciadorRelatorios()
#End Region

	Dim sCodLotacao As String = ""
	Dim sCodLotacaoAcumulado As String = ""
	Dim sCodCentroCustoAcumulado As String = ""
	Dim sCodGrpsAcumulado As String = ""

#Region "Designer MDIChild code "
#End Region

    Private Sub mskCompetIni_GotFocus() Handles mskCompetIni.GotFocus
        ' The backslash makes the slash literal, so the mask takes four digits, a slash and two
        ' digits.
        mskCompetIni.Mask = "####\/##"
    End Sub

    Private Sub mskCompetIni_Change() Handles mskCompetIni.Change
        ' Every edit to the initial competence is copied into the final one, so a single-period
        ' range needs one entry.
        mskCompetFim.Text = CRBiblioteca.GetTextBoxValue(mskCompetIni)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        mskDataPgto = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {mskDataPgto_000, mskDataPgto_001})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_002, cmdPLst_006, cmdPLst_005, cmdPLst_004, cmdPLst_003, cmdPLst_000, cmdPLst_001})
        opGrupo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opGrupo_001, opGrupo_000})
        mskDataATS = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {mskDataATS_000, mskDataFinal})
        opEstrCC = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opEstrCC_000, opEstrCC_001})
        opTpRes = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpRes_000})
        opCriQbr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opCriQbr_003, opCriQbr_002, opCriQbr_000, opCriQbr_001, opCriQbr_004})
        optQbr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optQbr_000, optQbr_003, optQbr_002, optQbr_001})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_000, optOpc_003, optOpc_002, optOpc_001})
        opEstrLot = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opEstrLot_001, opEstrLot_000})
        MyBase.ObjectIsInitializing = False
    End Sub

#Region "Designer MDIChild code "
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            ' Sitting in Finally, base disposal still runs if releasing components throws.
            MyBase.Dispose(Disposing)
        End Try
    End Sub
#End Region

End Class
