' Holds the state for a rescission-selection screen and records a supervisor-history entry for a
' person. The constructor groups the designer's buttons and option buttons into indexed control
' arrays, and disposal releases the designer components before the base form.
Friend Partial Class f76SelRescisaoEditaNewDP
    Inherits VBLibrary.VB6Form

    Private lsDtCompetResc As String = "" 'Competência de Rescisão
    Private oSelRsc As New o77SelecRescisaoNew
    Private oParFer As New oParamFerias
    Private CgcFormat As String = ""
    Private CgcMask As String = ""

    'Private Estrutura */
    Private oEstrChefia As New o77EstrutChefias
    ''' <summary>
    ''' Every call to fGravaHistChefias reuses this object, so its properties keep the last values
    ''' written.
    ''' </summary>
    Private oHistChefias As New o77HistChefias

    Private oProgLP As New o77LicPremioProgramacao
    Private oHistLP As New oHistLicPremioGozo

    'Required by the Visual Basic Form Designer


    Public Function fGravaHistChefias(ByVal pCodPessoa As Integer, ByVal pCodPessoaSuperv As Integer) As Object

        On Error GoTo L1
        With oHistChefias
            .CodPessoa = pCodPessoa
            .CodPessoaSuperv = pCodPessoaSuperv
            .DataAlteracao = VBLibrary.VB6Methods.Format6(Today, "dd/MM/yyyy", 0, 0)
            ' The branch and company come from the supervisor's code, not the person's code.
            .NroFilialSuperv = oModObj.CR_fGetFilialPessoa(pCodPessoaSuperv)
            .CodEmpresaSuperv = oModObj.CR_fGetEmpresaPessoa(pCodPessoaSuperv)
            .Inclui(oHistChefias)
        End With
L0:
        Exit Function
L1:
        ' Any failure goes to the shared error handler, and then control resumes at the exit.
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "fGravaHistChefias")
        Resume L0
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlist_001, cmdPlist_002, cmdPlist_003, cmdPlist_004, cmdPlist_005, cmdPlist_006, cmdPlist_007, cmdPlist_008})
        opForApurBase13 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opForApurBase13_001, opForApurBase13_000})
        opForCalcMed13 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opForCalcMed13_001, opForCalcMed13_000})
        opForCalcMedFer = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opForCalcMedFer_000, opForCalcMedFer_001})
        opForApurBaseFer = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opForApurBaseFer_000, opForApurBaseFer_001})
        opForCalcMedAvPrv = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opForCalcMedAvPrv_001, opForCalcMedAvPrv_000})
        MyBase.ObjectIsInitializing = False
    End Sub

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
