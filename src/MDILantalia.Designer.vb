Partial Class MDILantalia
    Inherits VBLibrary.VB6MdiForm

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        Call InitializeComponent()
        mnuArqOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuArqOpc_000, mnuArqOpc_002, mnuArqOpc_004, mnuArqOpc_005, mnuArqOpc_006, mnuArqOpc_008})
        mnuCadOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuCadOpc_000, mnuCadOpc_001, mnuCadOpc_002, mnuCadOpc_004, mnuCadOpc_006, mnuCadOpc_007, mnuCadOpc_009, mnuCadOpc_010})
        mnuativ = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuativ_000, mnuativ_001})
        mnuPagOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuPagOpc_000, mnuPagOpc_002, mnuPagOpc_004, mnuPagOpc_005, mnuPagOpc_006, mnuPagOpc_007, mnuPagOpc_009})
        mnuMovOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuMovOpc_000, mnuMovOpc_001, mnuMovOpc_002, mnuMovOpc_003, mnuMovOpc_004, mnuMovOpc_005, mnuMovOpc_006})
        mnuPagOpcFer = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuPagOpcFer_000, mnuPagOpcFer_002, mnuPagOpcFer_004, mnuPagOpcFer_006, mnuPagOpcFer_007, mnuPagOpcFer_008, mnuPagOpcFer_009, mnuPagOpcFer_010, mnuPagOpcFer_011, mnuPagOpcFer_012})
        mnuPagOpcRes = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuPagOpcRes_000, mnuPagOpcRes_002, mnuPagOpcRes_004, mnuPagOpcRes_005, mnuPagOpcRes_006, mnuPagOpcRes_007, mnuPagOpcRes_008, mnuPagOpcRes_009, mnuPagOpcRes_010, mnuPagOpcRes_011, mnuPagOpcRes_012, mnuPagOpcRes_013})
        mnuPagOpcFol = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuPagOpcFol_000, mnuPagOpcFol_002, mnuPagOpcFol_003, mnuPagOpcFol_004, mnuPagOpcFol_005, mnuPagOpcFol_006, mnuPagOpcFol_007, mnuPagOpcFol_008})
        mnuPagOpcLicP = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuPagOpcLicP_000, mnuPagOpcLicP_002, mnuPagOpcLicP_003})
        mnuRelatOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuRelatOpc_000, mnuRelatOpc_001, mnuRelatOpc_002, mnuRelatOpc_003, mnuRelatOpc_004, mnuRelatOpc_005, mnuRelatOpc_006, mnuRelatOpc_007, mnuRelatOpc_008, mnuRelatOpc_009, mnuRelatOpc_010, mnuRelatOpc_011, mnuRelatOpc_012, mnuRelatOpc_013, mnuRelatOpc_015, mnuRelatOpc_016, mnuRelatOpc_018, mnuRelatOpc_020, mnuRelatOpc_022, mnuRelatOpc_023, mnuRelatOpc_025})
        mnuCustomOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuCustomOpc_000})
        mnuAjuOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuAjuOpc_000, mnuAjuOpc_002})
        MyBase.ObjectIsInitializing = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    Public mnuArqOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuCadOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuativ As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuPagOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuMovOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuPagOpcFer As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuPagOpcRes As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuPagOpcFol As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuPagOpcLicP As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuRelatOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuCustomOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuAjuOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public WithEvents mnuArqOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuArqOpc_002 As VBLibrary.VB6Menu
    Public WithEvents mnuArqOpc_004 As VBLibrary.VB6Menu
    Public WithEvents mnuArqOpc_005 As VBLibrary.VB6Menu
    Public WithEvents mnuArqOpc_006 As VBLibrary.VB6Menu
    Public WithEvents mnuArqOpc_008 As VBLibrary.VB6Menu
    Public WithEvents mnuCadOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuCadOpc_001 As VBLibrary.VB6Menu
    Public WithEvents mnuCadOpc_002 As VBLibrary.VB6Menu
    Public WithEvents mnuCadOpc_004 As VBLibrary.VB6Menu
    Public WithEvents mnuCadOpc_006 As VBLibrary.VB6Menu
    Public WithEvents mnuCadOpc_007 As VBLibrary.VB6Menu
    Public WithEvents mnuCadOpc_009 As VBLibrary.VB6Menu
    Public WithEvents mnuativ_000 As VBLibrary.VB6Menu
    Public WithEvents mnuativ_001 As VBLibrary.VB6Menu
    Public WithEvents mnuCadOpc_010 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpc_002 As VBLibrary.VB6Menu
    Public WithEvents mnuMovOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuMovOpc_001 As VBLibrary.VB6Menu
    Public WithEvents mnuMovOpc_002 As VBLibrary.VB6Menu
    Public WithEvents mnuMovOpc_003 As VBLibrary.VB6Menu
    Public WithEvents mnuMovOpc_004 As VBLibrary.VB6Menu
    Public WithEvents mnuMovOpc_005 As VBLibrary.VB6Menu
    Public WithEvents mnuMovOpc_006 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpc_004 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcFer_000 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcFer_002 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcFer_004 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcFer_006 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcFer_007 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcFer_008 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcFer_009 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcFer_010 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcFer_011 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcFer_012 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpc_005 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcRes_000 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcRes_002 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcRes_004 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcRes_005 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcRes_006 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcRes_007 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcRes_008 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcRes_009 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcRes_010 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcRes_011 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcRes_012 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcRes_013 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpc_006 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcFol_000 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcFol_002 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcFol_003 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcFol_004 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcFol_005 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcFol_006 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcFol_007 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcFol_008 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpc_007 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcLicP_000 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcLicP_002 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpcLicP_003 As VBLibrary.VB6Menu
    Public WithEvents mnuPagOpc_009 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_001 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_002 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_003 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_004 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_005 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_006 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_007 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_008 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_009 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_010 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_011 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_012 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_013 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_015 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_016 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_018 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_020 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_022 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_023 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_025 As VBLibrary.VB6Menu
    Public WithEvents mnuCustomOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuAjuOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuAjuOpc_002 As VBLibrary.VB6Menu

End Class
