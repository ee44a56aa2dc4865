' Gathers filter choices on a form, turns them into a report selection formula and runs the report
' through the CRRelMgr80 manager. Form_Load fills the branch combo, defaults the date fields to
' PC_dDtIniVig and PC_dDtFimVig, decides whether the time option is available and starts the
' CRMATR1 person selector. optOpc picks the scope and enables the matching picklist button, and
' PL1_Change stores what the picklist returned in the text boxes and in sArea or sTime. The
' IMPRIME toolbar button calls sImprime, which reads that shared form state, validates it, appends
' one condition per active filter and hands the result to Report1.
Option Strict Off
Option Explicit On

Imports VBLibrary
Imports VBLibrary.VB6Methods

Partial Friend Class f76ReciboFerias
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Holds -1 whenever no person is selected, and CRMATR1_Resposta keeps it in step with
    ''' optOpc(3), which is the only option that reads it.
    ''' </summary>
    Private lCodPessoa As Integer
    ''' <summary>
    ''' Holds -1 while the combo has no selection, otherwise the ItemData of the chosen row; the
    ''' branch, location, area and time filters all compare against it.
    ''' </summary>
    Private iNroFilial As Short
    ''' <summary>
    ''' Set only by the area picklist, so the area filter uses the code that was picked rather than
    ''' anything typed into txArea.
    ''' </summary>
    Private sArea As String = ""
    Private sTime As String = ""
    ''' <summary>
    ''' Form_Load replaces this instance with a fresh one before configuring the preview.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    Public cmdPLst As VB6ControlArray(Of VB6CommandButton)
    Public optOpc As VB6ControlArray(Of VB6OptionButton)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        cmdPLst = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdPLst_009, cmdPLst_001, cmdPLst_000, cmdPLst_002})
        optOpc = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optOpc_004, optOpc_001, optOpc_003, optOpc_002, optOpc_000, optOpc_005})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Reacts only to clicks, so iNroFilial keeps its field default of 0 until the user chooses a
    ''' branch.
    ''' </summary>
    Private Sub cbFilial_Click() Handles cbFilial.Click

        If cbFilial.ListIndex = -1 Then
            iNroFilial = -1
        Else
            iNroFilial = cbFilial.ItemData(cbFilial.ListIndex)
        End If

    End Sub
    ''' <summary>
    ''' Validates the inputs, then builds the selection formula as AND-joined conditions, sets the
    ''' report formula slots 0 to 4, picks the report file and runs it with Action(1).
    ''' </summary>
    Private Sub sImprime()

        ' Any runtime error jumps to L1, which shows the error and resumes at L0 so the hourglass
        ' pointer is always reset.
        On Error GoTo L1

        Dim sFormula As String
        Dim varDataInicio As Object, varDataFinal As Object
        Dim strSQL As String
        Dim sRetPrtr As String = ""

        ' Each failed check shows a message, returns focus to the bad field and exits before the
        ' pointer changes, so nothing needs to be undone.
        If Not IsDate6(txeDataInicio.FormattedText) Then
            oErr.CR_Msg(22, 16, "Crítica")
            txeDataInicio.SetFocus()
            Exit Sub
        End If

        If Not IsDate6(txeDataFinal.FormattedText) Then
            oErr.CR_Msg(22, 16, "Crítica")
            txeDataFinal.SetFocus()
            Exit Sub
        End If

        ' Only the area scope demands a value here; with the time scope and an empty txTime, the
        ' time conditions further down are skipped and no error is shown.
        If optOpc(4).Value = True And txArea.Text = "" Then
            MsgBox6("Área não informada!", MsgBoxStyle.Critical, "Crítica")
            txArea.SetFocus()
            Exit Sub
        End If

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        ' The dates are kept as the formatted text, and Year, Month and Day convert them when the
        ' Date(y,m,d) literals are built.
        varDataInicio = txeDataInicio.FormattedText
        varDataFinal = txeDataFinal.FormattedText

        ' Logs on with the shared connection settings before the selection formula and file name
        ' are assigned.
        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        '---------------------------------------------------------------------------------
        ' Monta SQL de seleção/fórmula/seleção
        '---------------------------------------------------------------------------------
        sFormula = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & HSIS.CodEmpresa & "' "
        ' The list in ['code', ''] also accepts rows whose company code is empty, so shared
        ' records pass together with the company's own.
        sFormula = sFormula & " AND {TIPOFOLHA.tflCodEmpresa} in ['" & P_EmpTpFolha & "', ''] "
        sFormula = sFormula & " AND {RUBRICA.rubCodEmpresa} in ['" & P_EmpRubrica & "', ''] "
        ' The competence value is concatenated without quotes, so it is compared as a number.
        sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihDataCompet} =" & PC_lCompetencia & " "
        sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & PC_sTpFolha & "'  "
        ' Projeto 9088
        If PC_iFolhaComplem = 4 Then
            ' When PC_iFolhaComplem is 4, only records whose vigência starts on exactly that day
            ' qualify; for any other value, every record starting on or after it qualifies.
            sFormula = sFormula & " and {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(" & Year(CDate(PC_dDtIniVig)) _
                & "," & Month(CDate(PC_dDtIniVig)) _
                & "," & DateAndTime.Day(CDate(PC_dDtIniVig)) _
                & ")"
        Else
            sFormula = sFormula & " and {FICHAFINANC_HEADER.fihDtInicVigencia} >= Date(" & Year(CDate(PC_dDtIniVig)) _
                & "," & Month(CDate(PC_dDtIniVig)) _
                & "," & DateAndTime.Day(CDate(PC_dDtIniVig)) _
                & ")"
        End If
        ' End Projeto
        sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & CStr(PC_iFolhaComplem)
        sFormula = sFormula & " AND {LOTACAO.lotCodEmpresa} in ['" & P_EmpLotac & "', '']"

        ' The Crystal range "in Date(a) to Date(b)" includes both ends, so a start field and an
        ' end field holding the same day select only that day.
        sFormula = sFormula & " AND {HIST_FERIAS_GOZO.hfgInicUsoFruicao} in Date(" & Year(varDataInicio) _
                    & "," & Month(varDataInicio) _
                    & "," & DateAndTime.Day(varDataInicio) _
                    & ") to  Date(" & Year(varDataFinal) _
                    & "," & Month(varDataFinal) _
                    & "," & DateAndTime.Day(varDataFinal) & ")"

        ' Only one option button can be on, so at most one of these branches runs; optOpc(0) adds
        ' nothing and covers every branch.
        If optOpc(1).Value = True Then
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & CStr(iNroFilial)
        ElseIf optOpc(2).Value = True Then
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & CStr(iNroFilial) & " and {FICHAFINANC_HEADER.fihCodLotacao} = '" & txLotac.Text & "'"
        ElseIf optOpc(3).Value = True Then
            ' If CRMATR1 has reported failure, optOpc(3) has already been turned off, so the -1
            ' sentinel never reaches this filter.
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihCodPessoa} =" & lCodPessoa
        End If

        ' Both the area scope and the time scope also pin the branch, so iNroFilial has to be set
        ' for their results to be meaningful.
        If optOpc(4).Value = True And Trim(txArea.Text) <> "" Then
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & CStr(iNroFilial)
            sFormula = sFormula & " AND {CAD_AREA_LOTACAO.CodArea} = '" & sArea & "'"
        End If
        If optOpc(5).Value = True And Trim(txTime.Text) <> "" Then
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & CStr(iNroFilial)
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihCodTime} = '" & sTime & "'"
        End If

        ' When PC_iTipoFlCalc is 2 there is no upper bound on the end of vigência.
        If PC_iTipoFlCalc <> 2 Then
            sFormula = sFormula & " and  {FICHAFINANC_HEADER.fihDtFimVigencia} <= Date(" & Year(CDate(PC_dDtFimVig)) _
                & "," & Month(CDate(PC_dDtFimVig)) _
                & "," & DateAndTime.Day(CDate(PC_dDtFimVig)) _
                & ")"
        End If

        ' The GRPS code is concatenated without quotes, so it has to be numeric for the formula to
        ' parse.
        If chkGpsEsp.Value = VBRUN.CheckBoxConstants.vbChecked And Trim(txCodGRPS.Text) <> "" Then
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihCodGRPS} =" & txCodGRPS.Text
        End If

        If HSIS.CustomID = "CST0231" Then
            sFormula = sFormula & " AND {RUBRICA.rubIndImpressao} IN [7,5,1]"
        End If

        ' The returned restriction text is appended as it is, with no connector added here.
        strSQL = CR_GetSqlRelRestricao(HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", oModObj.CR_TipoRestricao)
        sFormula = sFormula & strSQL

        Report1.SelectionFormula = sFormula

        '====================================================================
        '         CONFIGURA AS VARIAVEIS DA FORMULA DO RELATORIO
        '====================================================================
        Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0)
        ' Formula slots are addressed by position; slot 3 (NomeGPS) is filled only when a GRPS
        ' code is in use.
        Report1.SetFormula("DtCompetAux= '" & PC_lCompetencia & "'", 1)
        Report1.SetFormula("P_CstGlb= '" & HSIS.CustomID & "'", 2)

        If HSIS.CustomID = "CST0155" Then
            sRetPrtr = CR_f76MontaNomeExterno("rrrcfrBrCentr", False, 0)
        Else
            sRetPrtr = CR_f76MontaNomeExterno("rrrcfr", False, 0)
        End If
        Report1.ReportFileName = sRetPrtr

        If chkGpsEsp.Value = VBRUN.CheckBoxConstants.vbChecked And Trim(txCodGRPS.Text) <> "" Then
            ' NomeGPS is skipped for report files whose name contains "Custom" or "custom"; quotes
            ' in the code and caption are doubled so they stay inside the string literal.
            If InStr(sRetPrtr, "Custom") = 0 And InStr(sRetPrtr, "custom") = 0 Then
                Report1.SetFormula("NomeGPS= '" & "GPS: " & Replace(txCodGRPS.Text & "-" & lblGPS.Caption, "'", "''") & "'", 3)
            End If
        End If

        ' Passes the checkbox value (0 or 1); outside CST0002 the box is hidden but its value is
        ' still sent.
        Report1.SetFormula("OrdAlt= " & chkOrdAlt.Value, 4)

        ' A false return means the manager failed, and its own error code and message are shown.
        If Not Report1.Action(1) Then
            oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If


L0:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

L1:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume L0

    End Sub
    ''' <summary>
    ''' Configures the shared PL1 picklist for the button index and opens it; PL1.Indice carries the
    ''' index back so PL1_Change knows which fields to fill.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)

        ' The hourglass set here is cleared only in PL1_Change or PL1_TrapError.
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' Picklist
        PL1.DBClasse = HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)

        ' The generic type is set before the Select, so an index with no matching Case opens with
        ' whatever Campo and Sql values PL1 still holds.
        PL1.Tipo = CRPLst80.crEnumTipoPickList.cr_PL_OUTRAS
        PL1.Indice = Index
        Select Case Index
            Case 0
                PL1.Tipo = CRPLst80.crEnumTipoPickList.cr_PL_LOTACAO
                PL1.Titulo = "Lotação"
                PL1.CodEmpresa = HSIS.CodEmpresa
                ' The location list is limited to the branch currently chosen in the combo.
                PL1.NroFilial = iNroFilial
                PL1.Restricao = oModObj.CR_TipoRestricao
                PL1.UserGrupo = HSIS.UsrNivel
                PL1.UserID = HSIS.UsrNome

            Case 1
                PL1.Tipo = CRPLst80.crEnumTipoPickList.cr_PL_OUTRAS
                PL1.Titulo = "Cadastro de Áreas"
                PL1.Campo1 = "CodArea"
                PL1.Campo2 = "Denominacao"
                PL1.Sql = "CAD_AREA Where CodEmpresa='" & P_EmpLotac & "'"
                PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
                PL1.SqlOrdCod = "ORDER BY CodArea ASC"
            Case 2
                PL1.Tipo = CRPLst80.crEnumTipoPickList.cr_PL_OUTRAS
                PL1.Titulo = "Times"
                PL1.Campo1 = "CodTime"
                PL1.Campo2 = "Denominacao"
                PL1.Sql = " PROJETO_TIME WHERE (Habilitado = 0 OR Habilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY CodTime ASC"
                PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"

            Case 9 'Cód GPS
                PL1.Tipo = CRPLst80.crEnumTipoPickList.cr_PL_OUTRAS
                PL1.Titulo = "Grps"
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"
                PL1.Sql = "GPRS WHERE grpCodEmpresa='" & HSIS.CodEmpresa & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
        End Select

        PL1.Ativa()

    End Sub

    Private Sub cmdTelaOK_Click()
        Unload6(Me)
    End Sub


    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro

        oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)

    End Sub

    ''' <summary>
    ''' Keeps optOpc(3) usable only while a person is selected, and moves the choice back to
    ''' optOpc(0) if the person scope was active when the selection failed.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

        ' Lets pending UI messages run before the option buttons are changed.
        DoEvents6()

        With CRMATR1
            If Status = True Then
                lCodPessoa = .CR_oCodPessoa
                optOpc(3).Enabled = True
                optOpc(3).Value = True
            Else
                lCodPessoa = -1
                optOpc(3).Enabled = False
                If optOpc(3).Value = True Then
                    optOpc(0).Value = True
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Errors raised while printing or unloading are reported here under "Operação".
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VB6Button) Handles CRTBAR1.Clicado

        On Error GoTo L1

        Select Case Button.Key

            ' Imprimir
            Case "IMPRIME"
                Call sImprime()

            Case "SAI"
                Unload6(Me)

        End Select

        Exit Sub

L1:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)

    End Sub
    Private Sub Form_Activate() Handles MyBase.Activate

        ' Runs on every activation, so the form closes whenever no folha type is loaded.
        If Len6(PC_sTpFolha) = 0 Then
            oErr.CR_Msg(131, 16, "Emissão da Folha de Pagamento")
            Unload6(Me)
        End If

    End Sub
    ''' <summary>
    ''' Sets up the form's controls, the report, the branch combo and the person selector.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        ' Carrega Form
        setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        Me.Top = 45
        Me.Left = 45

        lblGPS.Caption = ""

        lblArea.Caption = ""
        lblTime.Caption = ""
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")


        ' Selecao de Relatorio
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        ' Carrega Combo Filiais
        oModObj.CR_sCarregaFiliais(cbFilial, 2)

        ' The date range defaults to the vigência period used elsewhere in the formula.
        txeDataInicio.Text = PC_dDtIniVig
        txeDataFinal.Text = PC_dDtFimVig
        lblLotacao.Caption = ""

        lCodPessoa = -1

        ' Every customer except CST0002 gets a shorter form and no alternate-order checkbox.
        If HSIS.CustomID <> "CST0002" Then
            Me.Height = 6495
            chkOrdAlt.Visible = False
        End If

        Dim strTime As String
        Dim i_Time As Short
        ' Only the module option values "1" and "2" count as enabled; anything else, including an
        ' empty value, gives 0.
        oFAD.CR_fGetOpcaoModulo(6, 13, strTime)
        If Trim(strTime) = "1" Then
            i_Time = 1
        ElseIf Trim(strTime) = "2" Then
            i_Time = 2
        Else
            i_Time = 0
        End If

        ' The time scope and its picklist button are enabled only when I_PacRelTime is non-zero
        ' and the module option is enabled.
        If I_PacRelTime = 0 Or i_Time = 0 Then
            optOpc(5).Enabled = False
            cmdPLst(2).Enabled = False
        Else
            optOpc(5).Enabled = True
            cmdPLst(2).Enabled = True

        End If

        With MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.cr_TipoCad_Ambos
            .Pessoa = CRSelMat80.crEnumTipoPessoa.cr_TipoPessoa_Ambos
            .Situacao = CRSelMat80.crEnumUltimaSituacao.Nenhuma
            .PermiteSelecao = True
            .TituloQuadro = "Emissão Individual"
        End With

        ' The form cannot work without the person selector, so it closes if that fails to start.
        If Not CRLibMatric.CR_fStartMATRIC(CRMATR1) Then
            Unload6(Me)
        End If


    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

    End Sub
    ''' <summary>
    ''' Clears every scope field, then enables only the picklist button that belongs to the chosen
    ''' option; sArea and sTime are not reset here.
    ''' </summary>
    Private Sub optOpc_Click(ByRef Index As Short)

        cmdPLst(0).Enabled = False
        cmdPLst(1).Enabled = False
        cmdPLst(2).Enabled = False
        txLotac.Text = ""
        lblLotacao.Caption = ""
        txArea.Text = ""
        lblArea.Caption = ""
        txTime.Text = ""
        lblTime.Caption = ""
        If optOpc(2).Value = True Then
            cmdPLst(0).Enabled = True
        End If
        If optOpc(4).Value = True Then
            cmdPLst(1).Enabled = True
        End If
        If optOpc(5).Value = True Then
            cmdPLst(2).Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Copies the code and the description returned by PL1 into the fields for the picklist that
    ''' was opened, and always restores the pointer.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        If Status = True Then
            If Indice = 0 Then
                txLotac.Text = CStr(PL1.Retorno1)
                lblLotacao.Caption = CStr(PL1.Retorno2)
            ElseIf Indice = 1 Then
                sArea = CStr(PL1.Retorno1)
                txArea.Text = CStr(PL1.Retorno1)
                lblArea.Caption = CStr(PL1.Retorno2)
            ElseIf Indice = 2 Then
                sTime = CStr(PL1.Retorno1)
                txTime.Text = CStr(PL1.Retorno1)
                lblTime.Caption = CStr(PL1.Retorno2)
            ElseIf Indice = 9 Then
                txCodGRPS.Text = CStr(PL1.Retorno1)
                lblGPS.Caption = CStr(PL1.Retorno2)
                ' Picking a GRPS code also ticks the checkbox, so sImprime applies the GRPS
                ' filter.
                chkGpsEsp.Value = VBRUN.CheckBoxConstants.vbChecked
            End If

        End If
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub
    ''' <summary>
    ''' Shows the picklist error and clears the hourglass that cmdPLst_Click set.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        oErr.CR_ExibeErros(CodErro, Descricao, 16, "Picklist", Tipo)
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub
End Class
