Imports VB = Microsoft.VisualBasic
Imports Lantalia.o76Constantes
Partial Friend Class f76ResumosGrupoRubricasImp2
	Inherits VBLibrary.VB6Form
	Dim oGrupam As New o76Grupamento
	Dim lsDtCompet As String = ""
	Dim sLotac As String = ""
	Dim CgcFormat As String = ""
	Dim CgcMask As String = ""
	Dim CeiMask As String = ""
	Dim CeiFormat As String = ""
	''' <summary>
	''' Created by the field initializer with each form instance, so every use on this form shares
	''' one report manager.
	''' </summary>
	Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    Dim sLotacAcm As String = ""
	Dim sCCustAcm As String = ""
	Dim sGPSAcm As String = ""

    'Required by the Windows Form Designer

    Private Sub chkExpAbs_Click() Handles chkExpAbs.Click
        ' Only ticking clears the 19-column option. Unticking leaves chk19Colunas as it is, and it
        ' can still be ticked again by hand.
        If chkExpAbs.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            chk19Colunas.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        End If
    End Sub

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' The debugger steps over this constructor and the initializer below instead of stopping in
    ''' them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' The base constructor runs first; InitializeComponents then builds the designer controls
        ' and groups them into control arrays while ObjectIsInitializing is true.
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_000, optOpc_001, optOpc_002, optOpc_003})
        OptAb = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {OptAb_000, OptAb_001})
        txDataPgto = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {txDataPgto_000, txDataPgto_001})
        txeCompet = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {txeCompet_000, txeCompet_001})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_006, cmdPLst_005, cmdPLst_003, cmdPLst_000, cmdPLst_004, cmdPLst_002, cmdPLst_001})
        opEstrCC = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opEstrCC_001, opEstrCC_000})
        opCriQbr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opCriQbr_001, opCriQbr_000, opCriQbr_002, opCriQbr_003})
        opOrdem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opOrdem_003, opOrdem_002, opOrdem_001, opOrdem_000})
        opRel = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRel_001, opRel_000})
        opRes = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRes_000, opRes_001, opRes_002})
        opEstrLot = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opEstrLot_001, opEstrLot_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing components throws.
        Try
            ' Owned components are released only on an explicit Dispose; when Disposing is False
            ' they are left alone.
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
#End Region

End Class
