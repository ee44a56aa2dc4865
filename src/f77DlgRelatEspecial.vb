Option Strict Off
Option Explicit On

Imports VBLibrary

''' <summary>
''' Relatórios › Especiais (CST0021): the payroll summary for the treasury of the payroll selected
''' in the main window (PC_sTpFolha) in the competence typed, printed through the report manager.
''' </summary>
Friend Class f77DlgRelatEspecial
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Created again in Form_Load before each use and released in Form_Unload.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Competence and payroll are checked before the error handler is set, so a rejection only
    ''' shows its message and returns. The mouse pointer has not been changed yet at that point.
    ''' </summary>
    Private Sub sImprime()
        Dim sCompet As String

        sCompet = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
        ' A nonzero return means the typed competence was rejected.
        If oLib.CR_fValidaCompetencia(sCompet) <> 0 Then
            oErr.CR_Msg(535, 16, "Crítica")
            txeCompet.SetFocus()
            Exit Sub
        End If
        If Trim(PC_sTpFolha) = "" Then
            oErr.CR_Msg(42, 16, "Crítica")
            Exit Sub
        End If

        On Error GoTo L1
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
        ' Filters by company, competence and secondary payroll type, with single quotes doubled
        ' inside the quoted values. The competence goes in unquoted, exactly as typed.
        ' CR_GetSqlRelRestricao appends the user's restriction on the branch and cost centre
        ' fields.
        Report1.SelectionFormula = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'" & _
            " AND {FICHAFINANC_HEADER.fihDataCompet} = " & sCompet & _
            " AND {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & Replace(PC_sTpFolha, "'", "''") & "'" & _
            CR_GetSqlRelRestricao(HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", oModObj.CR_TipoRestricao)
        Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 0)
        ' Uses the masked text as displayed, while the selection formula uses the raw value read
        ' into sCompet.
        Report1.SetFormula("DtCompetAux= '" & txeCompet.FormattedText & "'", 1)
        ' The empty-payroll check above keeps the "(nenhuma folha selecionada)" placeholder from
        ' ever reaching the report.
        Report1.SetFormula("Folha= '" & Replace(lblFolha.Caption, "'", "''") & "'", 2)
        Report1.ReportFileName = CR_f76MontaNomeExterno("rrrstes", False, 0)

        ' A False result shows the report manager's own error code and message, then falls through
        ' to L0.
        If Not Report1.Action(1) Then
            oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical, "Impressão", 0)
        End If
L0:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
' Any runtime error after the handler is set is shown, and Resume L0 still resets the mouse
' pointer.
L1:
        oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Impressão", 0)
        Resume L0
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo L1

        ' Keys other than SAI and IMPRIME are ignored.
        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
            Case "IMPRIME"
                sImprime()
        End Select

        Exit Sub
L1:
        oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Operação", 0)
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        CR_s76CenterForm(Me)

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(Report1, "Relatórios Especiais")

        ' The payroll selected in the main window and its competence are the defaults.
        If PC_lCompetencia > 0 Then txeCompet.Text = VB6Methods.Format6(PC_lCompetencia, "####\/##", 0, 0)
        lblFolha.Caption = If(Trim(PC_sTpFolha) = "", "(nenhuma folha selecionada)", VB6Methods.Format6(PC_sTpFolha, "0#\.0#", 0, 0) & " - " & PC_sNomeFolha)
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Report1 = Nothing
    End Sub

End Class
