' Prints two payroll reports for the current calculation: a holiday-enjoyment report (sImprime2)
' and a calculation-memory report (sImprime), both run through the shared Report1 manager. Both
' build a record-selection formula in {TABLE.field} syntax. The user scopes the output through the
' optOpc options: all, one branch, a branch plus lotação, or one registration. Event handlers for
' the branch combo, the registration selector CRMATR1 and the picklist PL1 fill the shared fields
' iNroFilial, lCodPessoa and wgCodGrupo that the print routines read. The toolbar print button
' always runs sImprime2 first and then sImprime, and each clears subreports before setting its own
' report file.
Option Strict Off
Option Explicit On

Imports CRSql80

Imports CRHstSal80
Imports CRResMgr80
Imports CRProg80
Imports CRLibFAD80
Imports CRDater80
Imports CRPLst80
Imports CRToolBar80
Imports CRSelMat80
Imports CRRelMgr80
Imports VBLibrary

Partial Friend Class f77GeralFerias
    Inherits VB6Form
    Dim sCodAgrupMatr As String = ""
    ''' <summary>
    ''' Person code from the registration selector, with -1 meaning no person is chosen; Form_Load
    ''' and CRMATR1_Resposta both reset it to -1.
    ''' </summary>
    Dim lCodPessoa As Integer
    ''' <summary>
    ''' One report manager shared by both print routines, so each must clear subreports and reset
    ''' its formulas before printing; Form_Load replaces this instance with a new one.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Rubric group code taken from picklist index 4. Cancelling the picklist sets it to 0, and
    ''' sImprime sets it to 15 when the grouped layout is chosen with no group name filled in.
    ''' </summary>
    Dim wgCodGrupo As Short
    'Variáveis para Relatório
    Dim iNroFilial As Short    'Número da Filial

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        cmdPLst = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdPLst_000, cmdPLst_009, cmdPLst_004})
        optOpc = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optOpc_000, optOpc_001, optOpc_002, optOpc_003})
        Frame1 = New VB6ControlArray(Of VB6Frame)(New VB6Frame() {Frame1_000})
        opTpRel = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opTpRel_000, opTpRel_001})
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Builds the calculation-memory report. Validation runs first and exits with a message on
    ''' failure; after that the formula is built as a chain of "and" clauses, one per filter.
    ''' </summary>
    Private Sub sImprime()
        On Error GoTo Trata_Erro
        Dim sSqlRel As String = ""
        ' These two values are only set when PC_iTipoFlCalc is 2 or 3, which are also the only
        ' cases that read them below.
        Dim vIniVig, vFimVig As Object
        Dim sSqlDetHis As String = ""
        Dim sSqlRestr As String = ""
        Dim ErrResp As Short

        'Só testa se é revisão
        If PC_iTipoFlCalc = 2 Or PC_iTipoFlCalc = 3 Then
            ' The typed period is checked only for calculation types 2 and 3, because no other
            ' type uses it in this report.
            If Not VB6Methods.IsDate6(txeDataInicio.FormattedText) Then
                oErr.CR_Msg(22, 64, "Crítica")
                txeDataInicio.SetFocus()
                Exit Sub
            End If

            If Not VB6Methods.IsDate6(txeDataFinal.FormattedText) Then
                oErr.CR_Msg(22, 64, "Crítica")
                txeDataFinal.SetFocus()
                Exit Sub
            End If

            vIniVig = ((CType(txeDataInicio.FormattedText, String)))
            vFimVig = ((CType(txeDataFinal.FormattedText, String)))
        End If

        'Verifica se a lotação foi digitada
        If optOpc(2).Value = True AndAlso Trim(txLotac.Text) = "" Then
            oErr.CR_Msg(698, 64, "Crítica")
            ' Index 0 of the button array opens the lotação picklist, so focus goes to the control
            ' that fills txLotac.
            cmdPLst(0).SetFocus()
            Exit Sub
        End If

        'Verifica se a matricula foi digitada
        If optOpc(3).Value AndAlso lCodPessoa = -1 Then
            oErr.CR_Msg(289, 64, "Crítica")
            Exit Sub
        End If

        ' Picking a group through PL1 selects this layout and fills the name; if the name is blank
        ' here, group 15 is used instead of whatever code is stored.
        If opTpRel(1).Value = True Then
            If Trim(txDenomGrupo.Text) = "" Then
                wgCodGrupo = 15
            End If
        End If
        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        ' Clears the InfCompl subreport that an earlier run of the grouped layout added, so it is
        ' not carried into this run.
        Report1.SubreportToChange = ""
        Report1.ClearSubRelatorios()
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        'Monta a formula
        sSqlRel = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & HSIS.CodEmpresa & "' and "
        ' Each scope clause ends with "and " so the fixed filters below can follow it directly;
        ' for example, branch 3 gives "... = 'X' and {FICHAFINANC_HEADER.fihNroFilial} = 3 and ".
        If optOpc(1).Value = True Then
            ' Se optar pela filial selecionada, chamo a função que carrega a filial
            sSqlRel = sSqlRel & " {FICHAFINANC_HEADER.fihNroFilial} = " & CStr(iNroFilial) & " and "
        ElseIf optOpc(2).Value Then
            sSqlRel = sSqlRel & " {FICHAFINANC_HEADER.fihNroFilial} = " & CStr(iNroFilial) & " and " & "{FICHAFINANC_HEADER.fihCodLotacao} = '" & txLotac.Text & "' and "
        ElseIf optOpc(3).Value Then
            If lCodPessoa = -1 Then
                sSqlRel = sSqlRel & "{MATRICULA_EXTERNA.mteCandidato} = 0 and "
            Else
                sSqlRel = sSqlRel & "{MATRICULA_EXTERNA.mteCodPessoa} = " & lCodPessoa & "  and "
            End If
        End If


        ' A blank company code is listed next to the configured one, so rows stored with an empty
        ' company also match.
        sSqlRel = sSqlRel & "{TIPOFOLHA.tflCodEmpresa} in ['" & P_EmpTpFolha & "', ''] and "
        sSqlRel = sSqlRel & "{RUBRICA.rubCodEmpresa} in ['" & P_EmpRubrica & "', ''] and "
        sSqlRel = sSqlRel & "{LOTACAO.lotCodEmpresa} in ['" & P_EmpLotac & "', ''] and "

        sSqlRel = sSqlRel & "{MEMORIA_CALCULO.memDataCompet} =" & PC_lCompetencia & " and"
        sSqlRel = sSqlRel & "{MEMORIA_CALCULO.memTipoFolhaSecund} = '" & PC_sTpFolha & "' and  "
        ' Dates are passed as Date(year, month, day) built from their parts, so the formula text
        ' does not depend on regional date formatting.
        sSqlRel = sSqlRel & "{MEMORIA_CALCULO.memDtInicVigencia} >= Date(" & Year(PC_dDtIniVig) & "," & Month(PC_dDtIniVig) & "," & DateAndTime.Day(PC_dDtIniVig) & ") and "
        sSqlRel = sSqlRel & "{MEMORIA_CALCULO.memCaracFolha} = " & PC_iFolhaComplem

        ' Type 2 limits the validity start to the typed period, while type 3 limits the rescission
        ' date to it instead.
        If PC_iTipoFlCalc = 2 Then

            sSqlRel = sSqlRel & " AND {MEMORIA_CALCULO.memDtInicVigencia} in Date(" & Year(vIniVig) & "," & Month(vIniVig) & "," & DateAndTime.Day(vIniVig) & ") to  Date(" & Year(vFimVig) & "," & Month(vFimVig) & "," & DateAndTime.Day(vFimVig) & ")"
        ElseIf PC_iTipoFlCalc = 3 Then
            sSqlRel = sSqlRel & " AND {SELECAO_RESCISAO.rscDataRescisao} in Date(" & Year(vIniVig) & "," & Month(vIniVig) & "," & DateAndTime.Day(vIniVig) & ") to  Date(" & Year(vFimVig) & "," & Month(vFimVig) & "," & DateAndTime.Day(vFimVig) & ")"
        End If

        ' Every type except 2 also caps the validity end at PC_dDtFimVig; type 2 relies only on
        ' the typed period.
        If PC_iTipoFlCalc <> 2 Then
            sSqlRel = sSqlRel & " and  {MEMORIA_CALCULO.memDtFimVigencia} <= Date(" & Year(PC_dDtFimVig) & "," & Month(PC_dDtFimVig) & "," & DateAndTime.Day(PC_dDtFimVig) & ")"
        End If

        sSqlRestr = CR77Lib.CR_GetSqlRelRestricao(HSIS.CodEmpresa, "{MATRICULA_EXTERNA.mteNroFilial}", "{PESSOA_FUNC.pfuCodLotacao}", oModObj.CR_TipoRestricao)

        ' The restriction text is appended with no connector, so it has to carry its own leading
        ' operator or be empty.
        sSqlRel = sSqlRel & sSqlRestr

        ' The grouped layout keeps rows of the chosen group with subgroup 100, or with a subgroup
        ' above 100 that equals the line's main rubric; for group 15 this adds "AND
        ' {GRUPAMENTO_RUBRICA.GRRCODGRUPO} = 15 AND (... = 100 OR (...))".
        If opTpRel(1).Value = True Then
            sSqlRel = sSqlRel & " AND {GRUPAMENTO_RUBRICA.GRRCODGRUPO}  = " & wgCodGrupo
            sSqlRel = sSqlRel & " AND ({GRUPAMENTO_RUBRICA.GRRCODSUBGRUPO} = 100"
            sSqlRel = sSqlRel & " OR ({GRUPAMENTO_RUBRICA.GRRCODSUBGRUPO} > 100"
            sSqlRel = sSqlRel & " AND {GRUPAMENTO_RUBRICA.GRRCODSUBGRUPO} = {MEMORIA_CALCULO.MEMRUBRICAPRINCIPAL}))"
        End If

        Report1.SelectionFormula = sSqlRel

        ' Formula slots 0 and 1 receive the company name and the competence as quoted text
        ' literals.
        Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0)
        Report1.SetFormula("DtCompetAux= '" & PC_lCompetencia & "'", 1)

        ' The detailed layout uses rrmemc; the grouped layout uses rrmemn plus an InfCompl
        ' subreport filtered to the same group code.
        If opTpRel(0).Value = True Then
            Report1.ReportFileName = (CR_f76MontaNomeExterno("rrmemc", False, 0))
        Else
            Report1.ReportFileName = (CR_f76MontaNomeExterno("rrmemn", False, 0))

            Dim oSubRelSG1 As New CRSubRelatorio

            sSqlDetHis = "{GRUPAMENTO_RUBRICA.GRRCODGRUPO} = " & wgCodGrupo
            oSubRelSG1.SeletionFormula = sSqlDetHis
            oSubRelSG1.Nome = "InfCompl"
            Report1.AddSubRelatorio(oSubRelSG1)
        End If

        ' When the report action fails, the manager's own error code and message are shown instead
        ' of raising an error.
        If Not Report1.Action(2) Then
            ErrResp = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

' Both the normal path and the error handler end here, so the hourglass cursor is always restored.
Fim:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        ErrResp = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume Fim
    End Sub

    ''' <summary>
    ''' Choosing a branch also switches the scope to single branch; the combo's ItemData holds the
    ''' branch number.
    ''' </summary>
    Private Sub cbFilial_Click() Handles cbFilial.Click
        optOpc(1).Value = True
        If cbFilial.ListIndex = -1 Then
            iNroFilial = -1
        Else
            iNroFilial = CInt(cbFilial.ItemData(cbFilial.ListIndex))
        End If
    End Sub

    Private Sub chkGpsEsp_Click() Handles chkGpsEsp.Click
        ' Unchecking clears the GPS code and disables its picker, which removes the GPS filter and
        ' label from sImprime2.
        If chkGpsEsp.Value = 0 Then
            txCodGRPS.Text = ""
            lblGPS.Caption = ""
            cmdPLst(9).Enabled = False
        Else
            cmdPLst(9).Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Sets up the shared picklist PL1 for the button pressed. The Index is stored on PL1 so that
    ''' PL1_Change knows which field to fill. The hourglass set here is reset in PL1_Change or
    ''' PL1_TrapError.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Dim sSql As String = ""


        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' Parâmetros de tela
        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)
        PL1.Indice = Index
        Select Case Index
            Case 0 ' lotação
                PL1.Tipo = crEnumTipoPickList.crKFiltro
                PL1.Titulo = "Lotação"
                PL1.CodEmpresa = HSIS.CodEmpresa
                PL1.NroFilial = iNroFilial
                PL1.Restricao = oModObj.CR_TipoRestricao
                PL1.UserGrupo = HSIS.UsrNivel
                PL1.UserID = HSIS.UsrNome
            Case 3
                PL1.Tipo = crEnumTipoPickList.crKNormal
                PL1.Titulo = "Identificação de Seleção"
                PL1.TituloCol2 = "Cód. Empresa"
                ' The column is written in brackets when HSIS.BDClasse is 0 and left bare
                ' otherwise.
                If HSIS.BDClasse = 0 Then
                    PL1.Campo1 = "DISTINCT [rscIdSelecao]"
                Else
                    PL1.Campo1 = "DISTINCT rscIdSelecao"
                End If
                PL1.Campo2 = "mteCodEmpresa"
                ' PL1.Sql holds the table list and WHERE clause; the join lists non-candidate
                ' registrations of this company with rescissions in competence PC_lCompetOrig.
                sSql = "SELECAO_RESCISAO, MATRICULA_EXTERNA "
                sSql = sSql & " WHERE mteCodEmpresa='" & HSIS.CodEmpresa & "'"
                sSql = sSql & " AND mteCandidato=0"
                sSql = sSql & " AND mteCodPessoa=rscCodPessoa"
                sSql = sSql & " AND rscCompetRescisao=" & PC_lCompetOrig
                PL1.Sql = sSql
                PL1.SqlOrdCod = "ORDER BY rscIdSelecao ASC"
            Case 4
                PL1.Tipo = crEnumTipoPickList.crKNormal
                PL1.Titulo = "Grupos de Rubricas"
                PL1.Campo1 = "grpCodGrupo"
                PL1.Campo2 = "grpDenominacao"
                PL1.Sql = "GRUPO WHERE grpCodEmpresa='" & P_EmpRubrica & "'"
                PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"
            Case 9
                PL1.Tipo = crEnumTipoPickList.crKNormal
                PL1.Titulo = "Grps"
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"
                ' Only GPS codes whose grpHabilitado is 0 or null are offered, with both a code
                ' order and an alphabetical order.
                PL1.Sql = "GPRS WHERE grpCodEmpresa='" & HSIS.CodEmpresa & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"

        End Select
        PL1.Ativa()

    End Sub

    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Dim ErrResp As Short = oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
    End Sub

    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        ' Lets pending window messages run before the selector's result is read.
        VB6Methods.DoEvents6()
        ' A successful selection switches scope to the single registration; a failed one resets
        ' the code to -1, so sImprime then refuses that scope.
        If Status = True Then
            lCodPessoa = CRMATR1.CR_oCodPessoa
            optOpc(3).Value = True
        Else
            lCodPessoa = -1
        End If
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo Trata_Erro

        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
            Case "IMPRIME"
                ' Both reports print in sequence. sImprime2 handles its own errors and validation
                ' exits, so sImprime still runs after sImprime2 fails or stops.
                sImprime2()
                sImprime()
        End Select

        Exit Sub
Trata_Erro:
        Dim ErrResp As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        '-----------------------Help----------------------------------------------------
        ' Define o tag (Nome do arquivo MDB de AjudaOnLine) no.
        ' Campo HelpContextID deste formulário
        CR77Lib.setaHelpContextID(Me)
        '----------------------------------------------------------------
        Me.Icon = CR77LibView.FMDI.Icon
        Me.Top = 200
        Me.Left = 200

        Call CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        Call CRTBAR1.CR_SetBarra("0000001")
        lblLotacao.Caption = ""

        ' Fills the branch combo that cbFilial_Click later reads.
        Call oModObj.CR_sCarregaFiliais(cbFilial, 2)

        optOpc(0).Value = True

        ' Replaces the field's initial report manager with a fresh one and applies the preview
        ' settings to it.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        ' The date frame is editable only for types 2 and 3; both branches preload the current
        ' validity period.
        If PC_iTipoFlCalc <> 2 And PC_iTipoFlCalc <> 3 Then
            frDatas.Enabled = False
            txeDataInicio.Text = PC_dDtIniVig
            txeDataFinal.Text = PC_dDtFimVig
        Else
            frDatas.Enabled = True
            txeDataInicio.Text = PC_dDtIniVig
            txeDataFinal.Text = PC_dDtFimVig
        End If


        ' Starts with no person chosen and the GPS picker disabled until chkGpsEsp is ticked.
        lCodPessoa = -1
        cmdPLst(9).Enabled = False
        ' The alternate-order box is shown only for custom ID CST0002, but its value is still sent
        ' as OrdAlt by sImprime2.
        If HSIS.CustomID <> "CST0002" Then
            chkOrdAlt.Visible = False
        End If

        With MATRIC
            .Cadastro = crEnumTipoCadastro.crTodosCadastros
            .Pessoa = crEnumTipoPessoa.crTodosTipoPessoa
            .Situacao = crEnumUltimaSituacao.crTodas
            .PermiteSelecao = True
            .TituloQuadro = "Emissão Individual"
        End With

        ' If the registration selector cannot be started, the form unloads instead of opening half
        ' set up.
        If CR_fStartMATRIC(CRMATR1) = False Then
            VB6Methods.Unload6(Me)
            Exit Sub
        End If


    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

    End Sub

    ''' <summary>
    ''' A cancelled picklist clears the lotação or group fields. A confirmed one copies
    ''' Retorno1/Retorno2 into the field for that index and switches the matching scope option.
    ''' Index 9 is not cleared on cancel.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        If Status = False Then
            Select Case Indice
                Case 0
                    txLotac.Text = ""
                    lblLotacao.Caption = ""
                Case 4
                    wgCodGrupo = 0
                    txDenomGrupo.Text = ""
            End Select
        Else
            Select Case Indice
                Case 0
                    txLotac.Text = PL1.Retorno1
                    lblLotacao.Caption = PL1.Retorno2
                    optOpc(2).Value = True
                Case 4
                    ' Val turns the returned code into a number and gives 0 for non-numeric text.
                    wgCodGrupo = Val(PL1.Retorno1)
                    txDenomGrupo.Text = PL1.Retorno2
                    opTpRel(1).Value = True
                Case 9
                    txCodGRPS.Text = PL1.Retorno1
                    lblGPS.Caption = PL1.Retorno2
                    chkGpsEsp.Value = 1

            End Select
        End If
        MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Builds the holiday-enjoyment report. Unlike sImprime, it always requires both typed dates,
    ''' because the enjoyment filter uses them for every calculation type.
    ''' </summary>
    Private Sub sImprime2()
        On Error GoTo Trata_Erro
        Dim sSqlEmpr As String = ""
        Dim sSqlRestr As String = ""
        Dim sNomeRpt As String = ""
        Dim vIniVig, vFimVig As Object
        Dim ErrResp As Short


        If Not VB6Methods.IsDate6(txeDataInicio.FormattedText) Then
            ' Uses severity 16 here, where sImprime uses 64 for the same check.
            oErr.CR_Msg(22, 16, "Crítica")
            txeDataInicio.SetFocus()
            Exit Sub
        End If

        If Not VB6Methods.IsDate6(txeDataFinal.FormattedText) Then
            oErr.CR_Msg(22, 16, "Crítica")
            txeDataFinal.SetFocus()
            Exit Sub
        End If

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        vIniVig = ((CType(txeDataInicio.FormattedText, String)))
        vFimVig = ((CType(txeDataFinal.FormattedText, String)))

        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        Report1.ClearSubRelatorios()

        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        'Monta as formulas
        sSqlEmpr = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & HSIS.CodEmpresa & "' "
        sSqlEmpr = sSqlEmpr & " AND {TIPOFOLHA.tflCodEmpresa} in ['" & P_EmpTpFolha & "', ''] "
        sSqlEmpr = sSqlEmpr & " AND {RUBRICA.rubCodEmpresa} in ['" & P_EmpRubrica & "', ''] "
        sSqlEmpr = sSqlEmpr & " AND {FICHAFINANC_HEADER.fihDataCompet} =" & PC_lCompetencia & " "
        sSqlEmpr = sSqlEmpr & " AND {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & PC_sTpFolha & "'  "
        ' Folha type 4 needs the validity start to equal PC_dDtIniVig exactly; other types accept
        ' any later start.
        If PC_iFolhaComplem = 4 Then
            sSqlEmpr = sSqlEmpr & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(" & Year(PC_dDtIniVig) & "," & Month(PC_dDtIniVig) & "," & DateAndTime.Day(PC_dDtIniVig) & ") "
        Else
            sSqlEmpr = sSqlEmpr & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} >= Date(" & Year(PC_dDtIniVig) & "," & Month(PC_dDtIniVig) & "," & DateAndTime.Day(PC_dDtIniVig) & ") "
        End If


        sSqlEmpr = sSqlEmpr & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & PC_iFolhaComplem
        ' Alterado para o gozo fazer parte na seleção
        sSqlEmpr = sSqlEmpr & " AND {LOTACAO.lotCodEmpresa} in ['" & P_EmpLotac & "', '']"
        ' Keeps only holidays whose enjoyment starts inside the typed period, for example
        ' Date(2,1,...) to Date(...) built from the two text boxes.
        sSqlEmpr = sSqlEmpr & " AND {HIST_FERIAS_GOZO.hfgInicUsoFruicao} in Date(" & Year(vIniVig) & "," & Month(vIniVig) & "," & DateAndTime.Day(vIniVig) & ") to  Date(" & Year(vFimVig) & "," & Month(vFimVig) & "," & DateAndTime.Day(vFimVig) & ")"
        If optOpc(1).Value Then
            sSqlEmpr = sSqlEmpr & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & CStr(iNroFilial)
        ElseIf optOpc(2).Value Then
            sSqlEmpr = sSqlEmpr & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & CStr(iNroFilial) & _
                          " and " & "{FICHAFINANC_HEADER.fihCodLotacao} = '" & txLotac.Text & "'"

        ElseIf optOpc(3).Value Then
            ' Filters the payroll header directly by lCodPessoa, with no candidate clause as in
            ' sImprime.
            sSqlEmpr = sSqlEmpr & " AND {FICHAFINANC_HEADER.fihCodPessoa} =" & lCodPessoa
        End If

        'Só testa se é revisão
        If PC_iTipoFlCalc <> 2 Then
            sSqlEmpr = sSqlEmpr & " and  {FICHAFINANC_HEADER.fihDtFimVigencia} <= Date(" & Year(PC_dDtFimVig) & "," & Month(PC_dDtFimVig) & "," & DateAndTime.Day(PC_dDtFimVig) & ")"
        End If
        ' The GPS filter applies only when the box is ticked and a code is present; the code goes
        ' in unquoted as a number.
        If chkGpsEsp.Value = 1 And Trim(txCodGRPS.Text) <> "" Then
            sSqlEmpr = sSqlEmpr & " AND {FICHAFINANC_HEADER.fihCodGRPS} =" & txCodGRPS.Text
        End If

        sSqlRestr = CR77Lib.CR_GetSqlRelRestricao(HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", oModObj.CR_TipoRestricao)

        sSqlEmpr = sSqlEmpr & sSqlRestr

        Report1.SelectionFormula = sSqlEmpr

        Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0)
        Report1.SetFormula("DtCompetAux= '" & PC_lCompetencia & "'", 1)
        ' Formula slot 2 is set only for custom ID CST0014.
        If HSIS.CustomID = "CST0014" Then
            Report1.SetFormula("P_CstGlb= '" & HSIS.CustomID & "'", 2)
        End If


        'Modelo baseado no modelo simplificado 
        sNomeRpt = CR_f76MontaNomeExterno("rrrcfr", False, 0)
        Report1.ReportFileName = sNomeRpt


        If chkGpsEsp.Value = 1 And Trim(txCodGRPS.Text) <> "" Then
            ' NomeGPS is set only when the report file name has no "Custom"/"custom". Single
            ' quotes are doubled so the label cannot end the literal early; for example, code 12
            ' with label A'B gives 'GPS: 12-A''B'.
            If InStr(sNomeRpt, "Custom") = 0 And InStr(sNomeRpt, "custom") = 0 Then
                Report1.SetFormula("NomeGPS= 'GPS: " & Replace(txCodGRPS.Text & "-" & lblGPS.Caption, "'", "''") & "'", 3)
            End If
        End If

        ' Sends the checkbox state, 0 or 1, as a number literal.
        Report1.SetFormula("OrdAlt= " & CStr(chkOrdAlt.Value), 4)


        'Saida semi-gráfica
        If Not Report1.Action(1) Then
            ErrResp = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

' Reached on both success and error, so the cursor is always reset.
Fim:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        ErrResp = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume Fim
    End Sub
End Class
