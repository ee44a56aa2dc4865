Partial Friend Class f76ResumosImpNew3
    Inherits VBLibrary.VB6Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public txDataPgto As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public txeCompet As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
    Public opGrupo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opEstrCC As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opTpRes As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opCriQbr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opRes As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opEstrLot As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    Public WithEvents txDataPgto_000 As VBLibrary.VB6MaskEdBox
    Public WithEvents txDataPgto_001 As VBLibrary.VB6MaskEdBox
    Public WithEvents cmdPLst_002 As VBLibrary.VB6CommandButton
    Public WithEvents txeCompet_000 As VBLibrary.VB6MaskEdBox
    Public WithEvents txeCompet_001 As VBLibrary.VB6MaskEdBox
    Public WithEvents cmdPLst_006 As VBLibrary.VB6CommandButton
    Public WithEvents opGrupo_001 As VBLibrary.VB6OptionButton
    Public WithEvents opGrupo_000 As VBLibrary.VB6OptionButton
    Public WithEvents opEstrCC_000 As VBLibrary.VB6OptionButton
    Public WithEvents opEstrCC_001 As VBLibrary.VB6OptionButton
    Public WithEvents cmdPLst_005 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPLst_004 As VBLibrary.VB6CommandButton
    Public WithEvents opTpRes_001 As VBLibrary.VB6OptionButton
    Public WithEvents opTpRes_000 As VBLibrary.VB6OptionButton
    Public WithEvents cmdPLst_003 As VBLibrary.VB6CommandButton
    Public WithEvents opCriQbr_003 As VBLibrary.VB6OptionButton
    Public WithEvents opCriQbr_002 As VBLibrary.VB6OptionButton
    Public WithEvents opCriQbr_000 As VBLibrary.VB6OptionButton
    Public WithEvents opCriQbr_001 As VBLibrary.VB6OptionButton
    Public WithEvents cmdPLst_000 As VBLibrary.VB6CommandButton
    Public WithEvents opRes_002 As VBLibrary.VB6OptionButton
    Public WithEvents opRes_001 As VBLibrary.VB6OptionButton
    Public WithEvents opRes_000 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_003 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_002 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_001 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_000 As VBLibrary.VB6OptionButton
    Public WithEvents cmdPLst_001 As VBLibrary.VB6CommandButton
    Public WithEvents opEstrLot_001 As VBLibrary.VB6OptionButton
    Public WithEvents opEstrLot_000 As VBLibrary.VB6OptionButton
    Public WithEvents opCriQbr_004 As VBLibrary.VB6OptionButton

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        ObjectIsInitializing = True
        InitializeComponent()
        txDataPgto = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {txDataPgto_000, txDataPgto_001})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_002, cmdPLst_006, cmdPLst_005, cmdPLst_004, cmdPLst_003, cmdPLst_000, cmdPLst_001})
        txeCompet = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {txeCompet_000, txeCompet_001})
        opGrupo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opGrupo_001, opGrupo_000})
        opEstrCC = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opEstrCC_000, opEstrCC_001})
        opTpRes = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpRes_001, opTpRes_000})
        opCriQbr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opCriQbr_004, opCriQbr_003, opCriQbr_002, opCriQbr_000, opCriQbr_001})
        opRes = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRes_002, opRes_001, opRes_000})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_003, optOpc_002, optOpc_001, optOpc_000})
        opEstrLot = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opEstrLot_001, opEstrLot_000})
        ObjectIsInitializing = False
    End Sub

    'Form overrides dispose to clean up the component list.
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
