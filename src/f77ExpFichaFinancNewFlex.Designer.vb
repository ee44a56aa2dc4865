Partial Friend Class f77ExpFichaFinancNewFlex
    Inherits VBLibrary.VB6Form

    'Requisito do Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public cmdGerar As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public cmdCimaOuBaixo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public cmdAdicionaOuRemove As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public lstCampos As VBLibrary.VB6ControlArray(Of VBLibrary.VB6ListBox)
    Public opSelFolha As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdTodSel2 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public cmdTodDes2 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public OptMod As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    Public WithEvents cmdGerar_000 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPLst_002 As VBLibrary.VB6CommandButton
    Public WithEvents cmdGerar_001 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPLst_000 As VBLibrary.VB6CommandButton
    Public WithEvents OptMod_001 As VBLibrary.VB6OptionButton
    Public WithEvents OptMod_000 As VBLibrary.VB6OptionButton
    Public WithEvents lstCampos_000 As VBLibrary.VB6ListBox
    Public WithEvents cmdTodSel2_000 As VBLibrary.VB6CommandButton
    Public WithEvents cmdTodDes2_000 As VBLibrary.VB6CommandButton
    Public WithEvents lstCampos_001 As VBLibrary.VB6ListBox
    Public WithEvents cmdTodSel2_001 As VBLibrary.VB6CommandButton
    Public WithEvents cmdTodDes2_001 As VBLibrary.VB6CommandButton
    Public WithEvents cmdAdicionaOuRemove_001 As VBLibrary.VB6CommandButton
    Public WithEvents cmdAdicionaOuRemove_000 As VBLibrary.VB6CommandButton
    Public WithEvents cmdCimaOuBaixo_000 As VBLibrary.VB6CommandButton
    Public WithEvents cmdCimaOuBaixo_001 As VBLibrary.VB6CommandButton
    Public WithEvents opSelFolha_000 As VBLibrary.VB6OptionButton
    Public WithEvents opSelFolha_001 As VBLibrary.VB6OptionButton
    Public WithEvents opSelFolha_002 As VBLibrary.VB6OptionButton

    <DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        cmdGerar = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {Me.cmdGerar_000, Me.cmdGerar_001})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {Me.cmdPLst_002, Me.cmdPLst_000})
        opSelFolha = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.opSelFolha_000, Me.opSelFolha_001, Me.opSelFolha_002})
        cmdCimaOuBaixo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {Me.cmdCimaOuBaixo_001, Me.cmdCimaOuBaixo_000})
        cmdAdicionaOuRemove = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {Me.cmdAdicionaOuRemove_000, Me.cmdAdicionaOuRemove_001})
        lstCampos = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6ListBox)(New VBLibrary.VB6ListBox() {Me.lstCampos_001, Me.lstCampos_000})
        cmdTodSel2 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {Me.cmdTodSel2_001, Me.cmdTodSel2_000})
        cmdTodDes2 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {Me.cmdTodDes2_001, Me.cmdTodDes2_000})
        OptMod = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.OptMod_001, Me.OptMod_000})
        Me.ObjectIsInitializing = False
    End Sub

    <DebuggerNonUserCode()>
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
