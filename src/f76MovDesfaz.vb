' Lets the user choose an identifier listed in cbIdMov and undo that movement import. On load, the
' form sets up the form-level o76Movimento with a connection, company, competence, sheet type and
' start date, then fills the list from it. Processing sets those values again, passes the chosen
' text, calls DesfazImportacao, records an audit entry and closes. A shared counter goes up on
' load and down on unload.
Partial Friend Class f76MovDesfaz
    Inherits VBLibrary.VB6Form
    Private oMovim As New o76Movimento
    Private Sub cmdOK_Click() Handles cmdOK.Click
        VBLibrary.VB6Methods.Unload6(Me)
    End Sub
    Private Sub cmdProcessa_Click() Handles cmdProcessa.Click
        ' If the undo raises an error, the audit entry is skipped, the form stays open and the
        ' pointer is restored.
        On Error GoTo Err_Proces

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        With oMovim
            .CodEmpresa = HSIS.CodEmpresa
            .DataCompetencia = PC_lCompetencia
            .TipoFolhaSecund = PC_sTpFolha
            .DtInicVigencial = PC_dDtIniVig
            .IdentProces = cbIdMov.Text
            .DesfazImportacao()
        End With
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        oAudit.CR_Registra("Desfaz Importação de Movimento: " & cbIdMov.Text)
        VBLibrary.VB6Methods.Unload6(Me)

        Exit Sub

Err_Proces:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Remoção de Movimentos")
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub
    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        ' Paired with the decrement in Form_Unload, so each open instance adds one.
        I_ProcGeracaoAtivo += 1

        ' Centres the form; for example, a screen height of 768 and a form height of 400 give Top
        ' 184.
        Top = (VisualBasic6_Support.Screen6.Height - Height) / 2
        Left = (VisualBasic6_Support.Screen6.Width - Width) / 2

        On Error GoTo Erro_Load
        With oMovim
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
            .CodEmpresa = HSIS.CodEmpresa
            .DataCompetencia = PC_lCompetencia
            .TipoFolhaSecund = PC_sTpFolha
            .DtInicVigencial = PC_dDtIniVig
            .CarregaIdentMov(cbIdMov)
        End With
        ' Selecting the first entry gives cbIdMov.Text a value, and an empty list disables
        ' processing.
        If cbIdMov.ListCount > 0 Then
            cbIdMov.ListIndex = 0
        Else
            cmdProcessa.Enabled = False
        End If
        Exit Sub

Erro_Load:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Identificação dos Movimentos")
    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        I_ProcGeracaoAtivo -= 1
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub
End Class
