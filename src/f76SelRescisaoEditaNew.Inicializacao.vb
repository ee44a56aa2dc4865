Partial Friend Class f76SelRescisaoEditaNew
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string operations on it before any
    ''' assignment do not fail.
    ''' </summary>
    Dim lsDtCompetResc As String = ""
    ''' <summary>
    ''' These helper objects are created with each form instance, after the base constructor and
    ''' before InitializeComponents, and live as long as the form.
    ''' </summary>
    Dim oSelRsc As New o77SelecRescisaoNew
    Dim oParFer As New oParamFerias
    Dim CgcFormat As String = ""
    Dim CgcMask As String = ""
    Dim oEstrChefia As New o77EstrutChefias
    Dim oHistChefias As New o77HistChefias

    'Exigido pelo Windows Form Designer

    Public WithEvents cmdPlist_001 As VBLibrary.VB6CommandButton
    ''' <summary>
    ''' Together with cmdPlist_001, these buttons are gathered in numeric order into the cmdPlist
    ''' control array built in InitializeComponents.
    ''' </summary>
    Public WithEvents cmdPlist_002 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPlist_003 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPlist_004 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPlist_005 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPlist_006 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPlist_007 As VBLibrary.VB6CommandButton

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base form is built first; the field initializers then run before the designer
        ' controls are created.
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlist_001, cmdPlist_002, cmdPlist_003, cmdPlist_004, cmdPlist_005, cmdPlist_006, cmdPlist_007, cmdPlist_008})
        opForApurBase13 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opForApurBase13_001, opForApurBase13_000})
        opForCalcMed13 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opForCalcMed13_001, opForCalcMed13_000})
        opForCalcMedFer = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opForCalcMedFer_000, opForCalcMedFer_001})
        opForApurBaseFer = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opForApurBaseFer_000, opForApurBaseFer_001})
        opForCalcMedAvPrv = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opForCalcMedAvPrv_001, opForCalcMedAvPrv_000})
        Me.ObjectIsInitializing = False
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, and only when the container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs in Finally so the base form is disposed even if a component throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
