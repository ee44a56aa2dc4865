' Designer half of this form: the constructor runs component setup, which collects the individual
' check boxes and command buttons into control arrays, and disposal releases the component
' container before the base form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class f76MovAutonomos
    Inherits VB6Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Filled in InitializeComponents from a control list whose order differs from the controls'
    ''' numeric suffixes.
    ''' </summary>
    Public chkCmp As VB6ControlArray(Of VB6CheckBox)
    Public cmdPlst As VB6ControlArray(Of VB6CommandButton)

    Private lfLoading As Boolean
    Private lsUsrPrivInd As String = ""
    Private lsCodLotacao As String = ""
    Private vR As Boolean

    Private oMovim As New o76Movimento
    Private oParCalc As New o77ParametroCalculo
    Private oSelFol As New oSelecFolhas

    Private iCodRub As Short
    Private iLoad As Short

    Private vM As Short

    Private lsDtCompet As String = ""
    Private llCompetencia As Integer
    Private lDataCompetencia As Integer 'aaaamm
    Private dDtFimVigencia
    Private sListaRubricas As String = ""
    Private sListaFolhas As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        chkCmp = New VB6ControlArray(Of VB6CheckBox)(New VB6CheckBox() {chkCmp_000, chkCmp_006, chkCmp_005, chkCmp_004, chkCmp_001, chkCmp_002, chkCmp_003})
        cmdPlst = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdPlst_001, cmdPlst_000, cmdPlst_004, cmdPlst_003, cmdPlst_002})
        MyBase.ObjectIsInitializing = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on managed disposal and only when it exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
