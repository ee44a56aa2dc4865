' Data-entry screen for the payroll movement launches (lançamentos) of one selected employee in
' the current folha and competência, with optional copies into the following competências. A
' successful answer from the matrícula selector fills the shared F_mov* values.
' sCarregaLancamentos then lists that person's launches in grLanc, and sCarregaBases lists the
' base rubricas of the highlighted one in grBases. Toolbar keys drive the work: EDITA reloads one
' launch through sBuscaMovimento, SALVA runs field checks and fCritica before sGravaLanc, and
' EXCLUI deletes by keys read from the grid's hidden columns. The chkCmp boxes mark fields whose
' contents are kept between entries, and sSetFoco uses them to pick the next field; lfLoading
' silences the toolbar changes that edit handlers make while code fills fields.
Imports VBLibrary

Partial Friend Class f76MovSeletivo
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Set while code fills the fields or the grids, so the Change handlers leave the toolbar alone
    ''' and chkCmp_Click does not move focus; always cleared again at the end of the filling
    ''' routine, including its error exit.
    ''' </summary>
    Private lfLoading As Boolean
    ''' <summary>
    ''' Privilege string copied from F_Priv.Movimento in Form_Load; CR_f76ChecaUsrPriv tests it
    ''' before delete, save and print.
    ''' </summary>
    Private lsUsrPrivInd As String = ""
    ''' <summary>
    ''' Lotação code used by the delete; txcodLotac_Change mirrors the field into it, and EXCLUI
    ''' replaces an empty value with 17 X characters, the same placeholder written when a launch is
    ''' saved without lotação.
    ''' </summary>
    Private lsCodLotacao As String = ""
    ''' <summary>
    ''' True only after txCodRub passed its Enter-key checks; any keystroke in that box and any
    ''' clear of it in sSetFoco resets it, and fCritica repeats the rubrica checks whenever it is
    ''' False.
    ''' </summary>
    Private vR As Boolean
    ''' <summary>
    ''' Shared movement object reused by the list, the single search, the save and the delete, so
    ''' properties set by one call remain in place for the next unless reassigned.
    ''' </summary>
    Private oMovim As New o76Movimento
    ''' <summary>
    ''' Looks up calculation parameters for each following competência when a launch is replicated
    ''' in sGravaLanc.
    ''' </summary>
    Private oParCalc As New o77ParametroCalculo
    ''' <summary>
    ''' Rubrica of the row picked in grLanc or chosen in the picklist; feeds sCarregaBases,
    ''' sBuscaMovimento and the delete.
    ''' </summary>
    Private iCodRub As Short
    ''' <summary>
    ''' Competência of the picked grid row (hidden column 8); it stays 0 until a row is picked,
    ''' which SALVA uses to refuse a new launch while future mode is on.
    ''' </summary>
    Private lDataCompetencia As Integer
    ''' <summary>
    ''' Vigência start of the picked row (hidden column 9); used as a key in future mode and as the
    ''' month whose last day becomes dDtFimVigencia.
    ''' </summary>
    Private dDtInicVigencia As Object
    Private dDtFimVigencia As Object
    ''' <summary>
    ''' Launch date of the picked row (column 6), the key that lets sBuscaMovimento find that exact
    ''' launch.
    ''' </summary>
    Private dDtLancamento As Object
    ''' <summary>
    ''' Option lists read once in Form_Load from module option 9, items 15 and 16, and handed to
    ''' oMovim before every save.
    ''' </summary>
    Private sListaRubricas As String = ""
    Private sListaFolhas As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponents()
        ' chkSomaMov_Click has no Handles clause, so this wiring is what makes each change of that
        ' box reach the registry.
        AddHandler chkSomaMov.Click, AddressOf chkSomaMov_Click
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        chkCmp = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {chkCmp_003, chkCmp_002, chkCmp_001, chkCmp_004, chkCmp_005, chkCmp_006, chkCmp_000})
        cmdPlst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlst_000, cmdPlst_001})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Ticking or clearing a keep box sends focus to its field: 1 launch date, 2 lotação or GPS, 3
    ''' rubrica, 4 reference, 5 value, 6 repeat count; index 0 moves nothing, nothing happens while
    ''' lfLoading is set, and any focus error is ignored.
    ''' </summary>
    Private Sub chkCmp_Click(ByRef Index As Short)
        On Error Resume Next
        If lfLoading Then Exit Sub
        Select Case Index
            Case 1
                txeDtLanc.SetFocus()
            Case 2
                txCodLotac.SetFocus()
            Case 3
                txCodRub.SetFocus()
            Case 4
                txRef.SetFocus()
            Case 5
                txVal.SetFocus()
            Case 6
                txNroVzs.SetFocus()
        End Select
    End Sub

    ''' <summary>
    ''' Switching between current and future launches reloads the grid, because sCarregaLancamentos
    ''' passes this box as MovFuturo.
    ''' </summary>
    Private Sub chkMovFuturo_Click() Handles chkMovFuturo.Click
        sCarregaLancamentos()
    End Sub

    ''' <summary>
    ''' Configures picklist PL1 for the button pressed and opens it; the choice returns through
    ''' PL1_Change with the same Indice, and PL1_Change or PL1_TrapError restore the hourglass
    ''' pointer set here.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Dim sSql As String = ""

        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        PL1.Tipo = 0
        PL1.Indice = Index
        Select Case Index
            Case 0
                ' With MetodoRateio 1 the field holds a lotação code and the built-in lotação
                ' list, limited by the user's restriction, is used; any other value makes it a GPS
                ' code picked from a custom query on GPRS.
                If F_REM.F_Opcoes.MetodoRateio = 1 Then
                    'Lotações
                    PL1.Tipo = cr_PLLotacoes
                    PL1.Titulo = "Lotação"
                    PL1.CodEmpresa = HSIS.CodEmpresa
                    PL1.NroFilial = I_iNroFilial
                    PL1.Restricao = oModObj.CR_TipoRestricao
                    PL1.UserGrupo = HSIS.UsrNivel
                    PL1.UserID = HSIS.UsrNome
                Else
                    'GPS
                    PL1.Tipo = cr_PLCustom
                    PL1.Titulo = "Grps"
                    PL1.Campo1 = "grpCodGRPS"
                    PL1.Campo2 = "grpDenominacao"
                    ' Only the table and WHERE part are passed; the empresa code has its single
                    ' quotes doubled so a quote inside it cannot end the SQL literal, and a GPS
                    ' counts as enabled when grpHabilitado is 0 or null.
                    PL1.Sql = "GPRS WHERE " & _
                              "grpCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "' AND " & _
                              "(grpHabilitado = 0 OR grpHabilitado Is Null)"
                    PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                    PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
                End If
            Case 1
                PL1.Titulo = "Rubricas"
                PL1.TituloCol1 = "Código"
                PL1.TituloCol2 = "Tipo"
                PL1.TituloCol3 = "Denominação"
                PL1.Campo1 = "rubCodigoRubrica"
                PL1.Campo2 = "rubTipo"
                PL1.Campo3 = "rubDenominacao"
                ' Rubricas of the rubrica empresa that are linked to the current folha type in
                ' TIPOFOLHA_RUBRICA and not disabled (rubHabilitada 0 or null); the folha type is
                ' quoted the same way as the empresa.
                sSql = "RUBRICA R, TIPOFOLHA_RUBRICA TR"
                sSql = sSql & " WHERE R.rubCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "'"
                sSql = sSql & " AND R.rubCodigoRubrica=TR.ttrCodigoRubrica"
                sSql = sSql & " AND TR.ttrTipoFolha='" & Replace(PC_sTpFolha, "'", "''") & "'"
                sSql = sSql & " AND (R.rubHabilitada=0 OR rubHabilitada IS NULL)"
                PL1.Sql = sSql
                PL1.SqlOrdCod = "ORDER BY R.rubCodigoRubrica ASC"
                PL1.SqlOrdAlfa = "ORDER BY R.rubDenominacao ASC"
        End Select
        PL1.Ativa()
    End Sub

    Private Sub CRDater1_Click() Handles CRDater1.Click
        ' Copies the date picked in the calendar control into the launch date field, which fires
        ' its Change check.
        txeDtLanc.Text = CRDater1.Data
    End Sub

    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        ' Selector errors are only displayed; the returned value is not used.
        Dim iTrap As Short = oErr.CR_ExibeErros(CodErro, Descricao, vbCritical, "Seleção de Matrícula", Tipo)
    End Sub

    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        Dim iCodFilial As Short
        Dim sCodLotacao As String = ""
        Dim sSitAtual As String = ""
        Dim sTpPessoa As String = ""
        Dim sDtInicial As String = ""
        Dim sObserv As String = ""
        ' On success the selection is copied into the shared F_mov* values and I_iNroFilial, which
        ' every later query, check and save of this screen reads.
        If Status = True Then
            F_movCodPessoa = CRMATR1.CR_oCodPessoa
            F_movMatricula = CRMATR1.CR_oMatricula
            F_movCodAgrupMatr = CRMATR1.CR_oCodAgrupMatr
            I_iNroFilial = CRMATR1.CR_oNroFilial
            iCodFilial = I_iNroFilial
            sCodLotacao = CRMATR1.CR_oCodLotacao
            'Checar se colaborador pode ser acessado
            sTpPessoa = oModObj.CR_fGetTipoPessoa(F_movCodPessoa)
            ' Access is checked by lotação first, then by person type; either failure sets
            ' F_movMatricula to 0 and leaves the grid and the future-launch frame as they were.
            If Not CR_GetAcessoLotacao(HSIS.CodEmpresa, CStr(iCodFilial), sCodLotacao, oModObj.CR_TipoRestricao) Then
                Call oErr.CR_Msg(560, 16, "Crítica")
                F_movMatricula = 0
                Exit Sub
            End If
            If Not CR_GetAcessoTipoPessoa(sTpPessoa, oModObj.CR_TipoRestricao) Then
                VB6Methods.MsgBox6("Tipo de pessoa não liberado para acesso! Contate o administrador do sistema.", MsgBoxStyle.Critical, "Crítica")
                F_movMatricula = 0
                Exit Sub
            End If
            sSitAtual = CRMATR1.CR_oUltimaSituacao
            ' Situação 03, or 3 without the leading zero, only shows message 564; the selection
            ' still goes on.
            If Trim(sSitAtual) = "03" Or Trim(sSitAtual) = "3" Then Call oErr.CR_Msg(564, 64, "Crítica")
            ' An absence overlapping the folha's vigência period is reported with its start date
            ' and note, but the launch is not blocked.
            If oModObj.CR_f77SePessTemAfast(F_movCodPessoa, PC_dDtIniVig, PC_dDtFimVig, sDtInicial, sObserv) = 1 Then
                VB6Methods.MsgBox6("Movimento para colaborador com afastamento" & _
                       " (" & sDtInicial & "-" & sObserv & ")!" & vbCrLf, MsgBoxStyle.Information, "Crítica")
            End If
            ' Launches are listed before the future frame is enabled, and focus starts from step 2
            ' of sSetFoco, the lotação field, skipping the launch date.
            sCarregaLancamentos()
            frMovFuturo.Enabled = True
            sSetFoco(2)
        Else
            ' A cancelled or failed selection clears the fields that are not kept and resets the
            ' person keys to -1; the Change handlers test F_movCodPessoa > 0, so later edits no
            ' longer touch the toolbar.
            sLimpaTela()
            F_movCodPessoa = -1
            F_movMatricula = -1
            F_movCodAgrupMatr = ""
            I_iNroFilial = -1
            iCodFilial = I_iNroFilial
            sCodLotacao = ""
            frMovFuturo.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Dispatches toolbar actions by button key; runtime errors go to LError, which shows them and
    ''' resumes at LSAI to restore the pointer.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo LError
        Dim iDiaMes As Short
        Dim iMes As Short
        Dim iAno As Short

        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
                Exit Sub
            Case "CANCELA"
                ' Cancel re-enables the grid and the future frame that EDITA locked, reloads the
                ' launches and restarts focus from the first field.
                grLanc.Enabled = True
                frMovFuturo.Enabled = True
                sCarregaLancamentos()
                CRTBAR1.CR_SetBarra("0222201")
                sSetFoco(0)
            Case "EDITA"
                ' Editing is refused on a closed folha; otherwise the grid and the future frame
                ' are locked so the keys read from the picked row cannot change while the launch
                ' is edited.
                If PC_fFolhaFechada Then
                    Call oErr.CR_Msg(462, 16, "Lançamentos")
                    Exit Sub
                Else
                    CRTBAR1.CR_SetBarra("0211102")
                    sBuscaMovimento()
                    grLanc.Enabled = False
                    frMovFuturo.Enabled = False
                End If
            Case "EXCLUI"
                ' Delete needs the exclusion privilege and a Yes answer to message 12 before
                ' anything is sent.
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, cr77priv_Exclusao, 0) Then Exit Sub
                If oErr.CR_Msg(12, 292, "Confirmação") <> vbYes Then Exit Sub
                ' An empty lotação is sent as 17 X characters, the same placeholder stored when
                ' the launch was saved without lotação, so the keys match.
                If txCodLotac.Text = "" Then
                    lsCodLotacao = VB6Methods.String6(17, "X")
                Else
                    lsCodLotacao = txCodLotac.Text
                End If
                ' In future mode the vigência end is rebuilt as the last day of the month of
                ' dDtInicVigencia; a start of 15/03/2025 gives month 3, year 2025 and, with a last
                ' day of 31, the end 31/03/2025.
                If chkMovFuturo.Value = VBRUN.CheckBoxConstants.vbChecked Then
                    iMes = Month(dDtInicVigencia)
                    iAno = Year(dDtInicVigencia)
                    iDiaMes = CR77Lib.oLib.CR_fUltimoDiaMes(iMes, iAno)
                    dDtFimVigencia = VB6Methods.Format6(VB6Methods.Format6(iDiaMes, "0#", 0, 0) & "/" & VB6Methods.Format6(iMes, "0#", 0, 0) & "/" & CStr(iAno), "dd/mm/yyyy", 0, 0)
                End If
                With oMovim
                    .CodEmpresa = HSIS.CodEmpresa
                    .CodPessoa = F_movCodPessoa
                    .TipoFolhaSecund = PC_sTpFolha
                    ' Current mode deletes inside the folha's own competência and vigência start;
                    ' future mode uses those read from the picked grid row.
                    If chkMovFuturo.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                        .DataCompetencia = PC_lCompetencia
                        .DtInicVigencial = PC_dDtIniVig
                    Else
                        .DataCompetencia = lDataCompetencia
                        .DtInicVigencial = dDtInicVigencia
                    End If
                    .DtLancamento = txeDtLanc.FormattedText
                    .CodRubrica = iCodRub
                    .CodLotacao = lsCodLotacao
                    .LoteSet = False
                    .Exclui()
                    ' Only a zero Retorno counts as deleted; then an audit line with folha,
                    ' rubrica, reference, value and matrícula is written and toolbar button 7 is
                    ' fired.
                    If .Retorno = 0 Then
                        'Tudo certo na exclusão...exibir o primeiro registro
                        Call oAudit.CR_Registra("Exclusão Movimento: Folha " & PC_sTpFolha & " / " & _
                                                "Rubrica " & txCodRub.Text & " / Ref. " & txRef.Text & " / " & _
                                                "Valor " & txVal.Text & " / Matricula " & CStr(F_movMatricula))
                        Call CRTBAR1.CR_ClicaBotao(7)
                    End If
                End With

            ' Checks run in this order and any failure stops the save: closed folha, inclusion
            ' privilege, valid launch date, a picked row in future mode, lotação or GPS existence,
            ' fCritica, then the repeat count.
            Case "SALVA"
                If PC_fFolhaFechada Then Exit Sub
                'Checar se o usuário tem privilégio de inclusão de ocorrências
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, cr77priv_Inclusao, 0) Then Exit Sub
                'Data de lançamento
                If Not VB6Methods.IsDate6(txeDtLanc.FormattedText) Then
                    Call oErr.CR_Msg(22, 16, "Crítica: Data de Lançamento")
                    txeDtLanc.SetFocus()
                    Exit Sub
                End If
                If chkMovFuturo.Value = VBRUN.CheckBoxConstants.vbChecked Then
                    ' lDataCompetencia is still 0 until a grid row has been picked, so in future
                    ' mode only an existing launch can be saved again.
                    If lDataCompetencia = 0 Then
                        VB6Methods.MsgBox6("Desmarque o assinalamento de lançamento futuro para incluir um novo lançamento!", MsgBoxStyle.Critical, "Crítica")
                        Exit Sub
                    End If
                End If
                'Checar a lotação
                If Trim(txCodLotac.Text) = "" Then
                    ' No lotação is stored as 17 X characters; a typed code must exist as a
                    ' lotação when MetodoRateio is 1, or as a GPS otherwise, where a non-numeric
                    ' code fails in CLng and is reported through LError.
                    F_sCodLotacao = VB6Methods.String6(17, "X")
                Else
                    If F_Opcoes.MetodoRateio = 1 Then
                        If oModObj.CR_fGetNomeLotacao(P_EmpLotac, txCodLotac.Text) = "" Then
                            Call oErr.CR_Msg(24, 16, "Crítica: Lotação")
                            txCodLotac.SetFocus()
                            MousePointer = VBRUN.MousePointerConstants.vbDefault
                            Exit Sub
                        End If
                    Else
                        If oModObj.CR_fGetNomeGPS(HSIS.CodEmpresa, CLng(txCodLotac.Text)) = "" Then
                            VB6Methods.MsgBox6("GPS não cadastrada!", MsgBoxStyle.Critical, "Crítica")
                            txCodLotac.SetFocus()
                            MousePointer = VBRUN.MousePointerConstants.vbDefault
                            Exit Sub
                        End If
                    End If
                    F_sCodLotacao = txCodLotac.Text
                End If
                ' Same end-of-month rebuild as in EXCLUI, done here so sGravaLanc copies a fresh
                ' dDtFimVigencia into the save.
                If chkMovFuturo.Value = VBRUN.CheckBoxConstants.vbChecked Then
                    iMes = Month(dDtInicVigencia)
                    iAno = Year(dDtInicVigencia)
                    iDiaMes = CR77Lib.oLib.CR_fUltimoDiaMes(iMes, iAno)
                    dDtFimVigencia = VB6Methods.Format6(VB6Methods.Format6(iDiaMes, "0#", 0, 0) & "/" & VB6Methods.Format6(iMes, "0#", 0, 0) & "/" & CStr(iAno), "dd/mm/yyyy", 0, 0)
                End If
                'Aplicar críticas
                If Not fCritica() Then Exit Sub
                'Checar o número de vezes da rubrica se o usuário informou
                If Trim(txNroVzs.Text) <> "" Then
                    ' A blank count means a single launch; a count above 1 must be confirmed, and
                    ' sGravaLanc then writes that many launches in total, the typed one included.
                    If Not VB6Methods.IsNumeric6(txNroVzs.Text) Then
                        Call oErr.CR_Msg(24, 16, "Crítica")
                        txNroVzs.SetFocus()
                        Exit Sub
                    Else
                        If Val(txNroVzs.Text) > 1 Then
                            If VB6Methods.MsgBox6("Este lançamento será replicado " & txNroVzs.Text & " vezes para as folhas seguintes! Você confirma?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Aviso") <> MsgBoxResult.Yes Then Exit Sub
                        End If
                    End If
                End If
                'F_iTrataFracaoMinuto=2 Somente Centesimal no lançamento - F_iTrataFracaoMinuto default=1 Hora definida no cadastro de rubricas
                sGravaLanc()
                ' Button 7 is fired after sGravaLanc whatever the save result was.
                Call CRTBAR1.CR_ClicaBotao(7)
            Case "IMPRIME"
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, cr77priv_Impressao, 0) Then Exit Sub
                ' Opens the print form modeless once the print privilege check passes.
                f76MovImprime.Show(0, Nothing)
        End Select

LSAI:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

LError:
        ' The error is shown with the operation title and control resumes at LSAI.
        Dim iTrap As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Operação", 0)
        Resume LSAI
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        ' Without a folha type the message is shown and none of the setup below runs.
        If VB6Methods.Len6(PC_sTpFolha) = 0 Then Call oErr.CR_Msg(131, 16, "Movimento") : Exit Sub
        stBar_Control.Width = (Me.Width / 15) - 1 'Alinha a borda direita

        lblCompetencia.Caption = ""
        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        Me.Top = 0 : Me.Left = 0
        F_movCodPessoa = -1

        ' Both lists are read once here and only used when sGravaLanc passes them to oMovim.
        Call oFAD.CR_fGetOpcaoModulo(9, 15, sListaRubricas)
        Call oFAD.CR_fGetOpcaoModulo(9, 16, sListaFolhas)

        'ajustar conexões dos objetos vinculados
        With oMovim
            ' oMovim and oParCalc receive the shared connection and database class before any
            ' query; sCarregaBases does the same for its own object on every call.
            SetaConexao(.BD) : .TipoBanco = HSIS.BDClasse
        End With
        With oParCalc
            SetaConexao(.BD) : .TipoBanco = HSIS.BDClasse
        End With
        ' The same MetodoRateio test chooses between lotação and GPS in the picklist, the grid
        ' header, key handling, the search and the save.
        If F_Opcoes.MetodoRateio = 1 Then
            chkCmp(2).Caption = "Lotação"
        Else
            chkCmp(2).Caption = "GPS"
        End If

        'SELEÇÃO DE MATRÍCULA
        With MATRIC
            .Cadastro = cr77Cad_Ativo
            .Pessoa = cr77TpPessoa_Todas
            .Situacao = cr77Situacao_Todas
            .PermiteSelecao = True
            .TituloQuadro = ""
        End With
        ' The rest of setup runs only when the matrícula selector starts; both branches set the
        ' same toolbar state.
        If CRLibMatric.CR_fStartMATRIC(CRMATR1) Then
            If PC_fFolhaFechada Then
                CRTBAR1.CR_SetBarra("0222201")
            Else
                CRTBAR1.CR_SetBarra("0222201")
            End If
            'Picklist
            With PL1
                .DBClasse = HSIS.BDClasse
                SetaConexao(.DBConexao)
            End With
            ' The sum-movements box starts from the registry value that chkSomaMov_Click writes
            ' back.
            chkSomaMov.Value = F_fSetModoMovimento(crEnumOpRegistry.cr0LeRegistry, 0)

            'Carregar barra de status com informações
            F_Main.oREMObj.REM_CodEmpTabela = P_EmpTpFolha
            ' The status panels show competência, folha code and name and the vigência period;
            ' REM_CodEmpTabela was pointed at the folha-type empresa just before for the name
            ' lookup and is pointed at the rubrica empresa right after.
            With stBar
                .Panels(1).Text = CStr(PC_lCompetencia)
                .Panels(2).Text = PC_sTpFolha
                .Panels(3).Text = F_Main.oREMObj.REM_fGetNomeTpFolha(PC_sTpFolha)
                .Panels(4).Text = PC_dDtIniVig
                .Panels(5).Text = PC_dDtFimVig
            End With

            'Definir se utiliza rubrica em ponto ou horas
            F_Main.oREMObj.REM_CodEmpTabela = P_EmpRubrica
            ' Mode 2 labels the reference as hundredths; otherwise it is typed in minutes and
            ' sGravaLanc converts it for rubricas referenced in hours.
            If F_iTrataFracaoMinuto = 2 Then
                lblCentesimos.Caption = "Centésimos"
            Else
                lblCentesimos.Caption = "Minutos"
            End If

            Call F_sMontaVetorRubHora() 'Montar o vetor de valores e códigos para conversão
            Me.Show(0, Nothing)
            ' Privileges are loaded after the form is shown; then the launch date and lotação
            ' start as kept fields and the date defaults to today.
            lsUsrPrivInd = F_Priv.Movimento

            'Setar variáveis de controle de conteúdo de campos
            chkCmp(1).Value = VBRUN.CheckBoxConstants.vbChecked
            chkCmp(2).Value = VBRUN.CheckBoxConstants.vbChecked
            txeDtLanc.Text = VB6Methods.Format6(Today, "dd/mm/yyyy", 0, 0)
        End If
        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Validates the person and the launch fields before a save and normalises reference and value
    ''' text; returns False on the first failing check, with a message and usually focus on the
    ''' field.
    ''' </summary>
    Private Function fCritica() As Boolean
        Dim iOcoTpPess As Short
        ' Starts True; each failed check sets False, and the person and rubrica checks also exit
        ' at once.
        fCritica = True
        'checar se colaborador é desta folha de pagamento
        iOcoTpPess = oModObj.CR_fVerifTpPessFolha(F_movCodPessoa, P_EmpTpFolha, PC_sTpFolApr)
        ' A -1 from the person/folha check rejects the save with error 740.
        If iOcoTpPess = -1 Then 'A ocorrência é só para alguns tipos de pessoa
            Call oErr.CR_ExibeErros(740, "", vbCritical, "Crítica", 1)
            fCritica = False
            Exit Function
        End If
        ' The rubrica checks run again only when vR is False, for instance after a picklist
        ' choice, which does not set it; a code accepted with Enter skips them.
        If Not vR Then
            If Not VB6Methods.IsNumeric6(txCodRub.Text) Or Val(txCodRub.Text) = 0 Then
                Call oErr.CR_Msg(47, 16, "Crítica")
                txCodRub.SetFocus()
                fCritica = False
                Exit Function
            Else
                lblRubrica.Caption = oModObj.CR_fGetRubNome(P_EmpRubrica, CShort(txCodRub.Text))
                If lblRubrica.Caption = "" Then
                    Call oErr.CR_Msg(93, 16, "Crítica")
                    txCodRub.Text = ""
                    fCritica = False
                    Exit Function
                Else
                    'checar se a rubrica incide nesta folha
                    If oFAD.CR_fGetFolhaRubDef(CShort(txCodRub.Text), PC_sTpFolha, I_sArgRet) = True Then
                        ' A True return with an empty I_sArgRet is treated as the rubrica not
                        ' applying to this folha, the same test txCodRub_KeyPress makes.
                        If I_sArgRet = "" Then
                            Call oErr.CR_Msg(173, 16, "Folha: " & PC_sTpFolha)
                            txCodRub.SetFocus()
                            fCritica = False
                            Exit Function
                        End If
                    End If
                    txRef.SetFocus()
                End If
            End If
        End If
        ' Blank reference and value default to 0 and are rewritten in their display formats, so
        ' the CDbl calls in sGravaLanc read formatted text; a reference of 2 becomes 2 with four
        ' decimals.
        If Trim(txRef.Text) = "" Then
            txRef.Text = 0
        End If
        ' A non-numeric reference fails without the value field being looked at.
        If Not VB6Methods.IsNumeric6(txRef.Text) Then
            Call oErr.CR_Msg(168, 16, "Folha: " & PC_sTpFolha)
            txRef.SetFocus()
            fCritica = False
        Else
            txRef.Text = VB6Methods.Format6(Trim(txRef.Text), "#,##0.0000", 0, 0)
            If Trim(txVal.Text) = "" Then txVal.Text = 0
            If Not VB6Methods.IsNumeric6(txVal.Text) Then
                Call oErr.CR_Msg(168, 16, "Folha: " & PC_sTpFolha)
                txVal.SetFocus()
                fCritica = False
            Else
                txVal.Text = VB6Methods.Format6(Trim(txVal.Text), "Fixed", 0, 0)
            End If
        End If
    End Function

    ''' <summary>
    ''' Rebuilds both grid layouts on every resize; any error in it is ignored.
    ''' </summary>
    Private Sub Form_Resize() Handles MyBase.Resize
        On Error Resume Next
        sSetGridBases() 'ajusta e preenche a rubrica
        sSetGridLancamentos() 'ajusta e preenche o grid de lançamentos
    End Sub

    ''' <summary>
    ''' Releases both movement objects; errors while unloading are ignored.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next

        'destruir objetos passivos de conexões...
        oMovim = Nothing
        oParCalc = Nothing
    End Sub

    ''' <summary>
    ''' Clicking a row copies its keys into the form fields so EDITA and EXCLUI act on that launch.
    ''' </summary>
    Private Sub grLanc_Click() Handles grLanc.Click
        With grLanc
            .Col = 0
            ' An empty column 0 marks a blank row, and toolbar button 7 is fired instead of
            ' loading keys.
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(7)
            Else
                If PC_fFolhaFechada Then
                    Call oErr.CR_Msg(462, 16, "Lançamentos")
                    Exit Sub
                End If
                ' lfLoading stops the lotação Change handler from switching the toolbar while keys
                ' are copied from the row.
                lfLoading = True
                CRTBAR1.CR_SetBarra("0122202")
                .Col = 1
                iCodRub = .Text
                ' Columns 8 and 9 have zero width in sSetGridLancamentos and carry the competência
                ' and vigência start that EDITA and EXCLUI need as keys.
                .Col = 6
                dDtLancamento = .Text
                .Col = 7
                txCodLotac.Text = .Text
                .Col = 8
                lDataCompetencia = CInt(.Text)
                .Col = 9
                dDtInicVigencia = .Text
                Call sCarregaBases()
                lfLoading = False
                ' Selecting from column 0 to the last column highlights the whole row.
                .Col = 0
                .ColSel = .Cols - 1
            End If
        End With

    End Sub

    ''' <summary>
    ''' Same key copy as a single click, except that the rubrica goes into txCodRub, no closed-folha
    ''' check is made and toolbar button 4 is fired afterwards; errors are ignored.
    ''' </summary>
    Private Sub grLanc_DblClick() Handles grLanc.DblClick
        On Error Resume Next
        With grLanc
            .Col = 0
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(7)
            Else
                lfLoading = True
                .Col = 1
                txCodRub.Text = .Text
                .Col = 6
                dDtLancamento = .Text
                .Col = 7
                txCodLotac.Text = .Text
                .Col = 8
                lDataCompetencia = CInt(.Text)
                .Col = 9
                dDtInicVigencia = .Text
                lfLoading = False
                CRTBAR1.CR_ClicaBotao(4)
                .Col = 0
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Receives the picklist result; Indice tells which button opened it.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        ' Status False means the picklist closed without a choice; for the rubrica list the name
        ' label is then cleared.
        If Status = False Then
            If Indice = 1 Then lblRubrica.Caption = ""
            MousePointer = VBRUN.MousePointerConstants.vbDefault
        Else
            Select Case Indice
                Case 0
                    txCodLotac.Text = PL1.Retorno1
                    lblLotacao.Caption = PL1.Retorno2
                    ' F_sCodLotacao is the value sGravaLanc saves, so a picked lotação or GPS is
                    ' taken at once.
                    F_sCodLotacao = txCodLotac.Text
                    txCodRub.SetFocus()
                Case 1
                    txCodRub.Text = PL1.Retorno1
                    lblRubrica.Caption = PL1.Retorno3
                    ' A picked rubrica does not set vR, so fCritica checks it again on save; its
                    ' base rubricas are shown right away.
                    iCodRub = txCodRub.Text
                    sCarregaBases()
                    txRef.SetFocus()
            End Select
            MousePointer = VBRUN.MousePointerConstants.vbDefault
        End If
    End Sub

    ''' <summary>
    ''' Picklist errors are shown and the pointer set in cmdPLst_Click is restored.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        Dim iTrap As Short
        iTrap = oErr.CR_ExibeErros(CodErro, Descricao, vbCritical, "Picklist", Tipo)
        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Writes the launch on screen and, when a repeat count above 1 is given, one copy for each
    ''' following competência; every copy is resolved before the first write.
    ''' </summary>
    Private Sub sGravaLanc()
        On Error GoTo LError
        Dim iQtd As Short, i As Short, iDiasMes As Short
        Dim iMes As Short, iAno As Short
        Dim lComp As Integer
        Dim dDtIniVig() As Object, dDtFimVig() As Object
        Dim lDataComp() As Integer
        Dim iTemMovReplic As Short = 0

        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        'F_iTrataFracaoMinuto=2 Somente Centesimal no lançamento - F_iTrataFracaoMinuto default=1 Hora definida no cadastro de rubricas
        With oMovim
            .NomeFolha = oModObj.CR_fGetNomeFolha(P_EmpTpFolha, PC_sTpFolha)
            .ListaRubricas = sListaRubricas
            .ListaFolhas = sListaFolhas
            .CodUsuario = HSIS.UsrNome
            ' A nonzero reference is converted with CR_fConvMinParaCents only in mode 1 and only
            ' for rubricas that F_fRubRefHora marks as referenced in hours.
            If txRef.Text <> 0 Then
                If F_iTrataFracaoMinuto = 1 Then
                    If F_fRubRefHora(CShort(txCodRub.Text)) <> 0 Then 'Verifica se a rubrica é referenciada em hora e trata a fração em minuto
                        txRef.Text = CR77Lib.oLib.CR_fConvMinParaCents(CDbl(txRef.Text))
                    End If
                End If
            End If
            ' A numeric count above 1 turns replication on; iQtd then holds the number of extra
            ' launches, so a typed 3 gives iQtd 2.
            If VB6Methods.IsNumeric6(txNroVzs.Text) Then
                iQtd = CShort(txNroVzs.Text)
                If iQtd > 1 Then
                    iTemMovReplic = -1
                    iQtd = iQtd - 1
                    ' The competência is read as text: its first four digits go into iMes and its
                    ' last two into iAno, taken from the folha in current mode or from the picked
                    ' row in future mode.
                    If chkMovFuturo.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                        iMes = CShort(Strings.Left(CStr(PC_lCompetencia), 4))
                        iAno = CShort(Strings.Right(CStr(PC_lCompetencia), 2))
                    Else
                        iMes = CShort(Strings.Left(CStr(lDataCompetencia), 4))
                        iAno = CShort(Strings.Right(CStr(lDataCompetencia), 2))
                    End If
                    ' Each pass moves one month on, carrying into the four-digit part when the
                    ' two-digit part reaches 13; 202412 with iQtd 2 yields 202501, then 202502.
                    For i = 1 To iQtd
                        iAno = iAno + 1
                        If iAno = 13 Then
                            iAno = 1 : iMes = iMes + 1
                        End If
                        lComp = CInt(CStr(iMes) & VB6Methods.Format6(iAno, "0#", 0, 0))
                        With oParCalc
                            .CodEmpresa = HSIS.CodEmpresa
                            .CodFolha = PC_sTpFolha
                            .DataCompetencia = lComp
                            .CaracFolha = 0
                            .ValidFolha = 0
                            .IdEspecif = 1
                            ' A nonzero Retorno stops the whole save with message 547 before
                            ' anything is written when LancFutSemParCalc is False; when it is True
                            ' the vigência is built as the whole month.
                            .MontaSet()
                            If .Retorno <> 0 Then
                                If F_Opcoes.LancFutSemParCalc = False Then
                                    Call oErr.CR_Msg(547, 16, "Crítica")
                                    GoTo LSAI
                                Else
                                    ReDim Preserve dDtIniVig(i), dDtFimVig(i), lDataComp(i)
                                    ' Built dates run from day 01 to the last day from
                                    ' CR_fUltimoDiaMes, called with the two-digit part then the
                                    ' four-digit part; 202501 with a last day of 31 gives
                                    ' 01/01/2025 to 31/01/2025.
                                    dDtIniVig(i) = VB6Methods.Format6("01/" & VB6Methods.Format6(iAno, "0#", 0, 0) & "/" & CStr(iMes), "dd/mm/yyyy", 0, 0)
                                    iDiasMes = CR77Lib.oLib.CR_fUltimoDiaMes(iAno, iMes)
                                    dDtFimVig(i) = VB6Methods.Format6(VB6Methods.Format6(iDiasMes, "0#", 0, 0) & "/" & VB6Methods.Format6(iAno, "0#", 0, 0) & "/" & CStr(iMes), "dd/mm/yyyy", 0, 0)
                                    lDataComp(i) = lComp
                                End If
                            Else
                                ' Otherwise the parameters' own vigência and competência are used;
                                ' ReDim Preserve grows the three arrays together so index i
                                ' matches in each.
                                ReDim Preserve dDtIniVig(i), dDtFimVig(i), lDataComp(i)
                                dDtIniVig(i) = .DtInicVigencia
                                dDtFimVig(i) = .DtFimVigencia
                                lDataComp(i) = .DataCompetencia
                            End If
                        End With
                    Next
                End If
            End If

            ' Fields of the first launch; in future mode competência and vigência come from the
            ' picked row, and the end date comes from the rebuild in SALVA.
            .CodEmpresa = HSIS.CodEmpresa
            .CodPessoa = F_movCodPessoa
            .TipoFolha = Trim(PC_sTpFolApr)
            .TipoFolhaSecund = PC_sTpFolha
            If chkMovFuturo.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                .DataCompetencia = PC_lCompetencia
                .DtInicVigencial = PC_dDtIniVig
                .DtFimVigencia = PC_dDtFimVig
            Else
                .DataCompetencia = lDataCompetencia
                .DtInicVigencial = dDtInicVigencia
                .DtFimVigencia = dDtFimVigencia
            End If
            .CodRubrica = CShort(txCodRub.Text)
            .NroSequencial = 0
            .DtLancamento = txeDtLanc.FormattedText
            .CodLotacao = F_sCodLotacao
            .CodCentroCusto = ""
            .NroMatrExterno = F_movMatricula
            .NroFilial = I_iNroFilial
            .Valor = CDbl(txVal.Text)
            .Referencia = CDbl(txRef.Text)
            .NroRegistro = 0
            .IdentProces = ""
            ' chkSomaMov decides SomaMovim; its state is also saved to the registry by
            ' chkSomaMov_Click.
            If chkSomaMov.Value = VBRUN.CheckBoxConstants.vbChecked Then
                .SomaMovim = True
            Else
                .SomaMovim = False
            End If

            ' Reserva holds a 20-character prefix followed by the user name, cut to its last 10
            ' characters when vSizeMovReserva is 30; grid column 10 shows it from character 21. A
            ' replicated first launch uses 01/ and the total, such as 01/03, padded with spaces to
            ' 20.
            If iTemMovReplic = 0 Then
                If vSizeMovReserva = 30 Then
                    .Reserva = Space(20) & Strings.Right(HSIS.UsrNome, 10)
                Else
                    .Reserva = Space(20) & HSIS.UsrNome
                End If
            Else
                If vSizeMovReserva = 30 Then
                    .Reserva = "01/" & VB6Methods.Format6(txNroVzs.Text, "0#", 0, 0) _
                             & Space(20 - VB6Methods.Len6("01/" & VB6Methods.Format6(txNroVzs.Text, "0#", 0, 0))) _
                             & Strings.Right(HSIS.UsrNome, 10)
                Else
                    .Reserva = "01/" & VB6Methods.Format6(txNroVzs.Text, "0#", 0, 0) _
                             & Space(20 - VB6Methods.Len6("01/" & VB6Methods.Format6(txNroVzs.Text, "0#", 0, 0))) _
                             & HSIS.UsrNome
                End If
            End If
            ' A launch is written only if F_fExisteMovimento finds none for the same person,
            ' folha, competência and rubrica; an existing one is skipped with no message, and the
            ' audit line is written only when Salva returns 0.
            If Not F_fExisteMovimento(oMovim.CodPessoa, oMovim.TipoFolhaSecund, VB6SpecialMethods.ByVal6(oMovim.DataCompetencia), VB6SpecialMethods.ByVal6(oMovim.CodRubrica)) Then
                .Salva()
                If .Retorno = 0 Then
                    Call oAudit.CR_Registra("Digitação Movimento: Folha " & PC_sTpFolha & " / " & _
                                            "Rubrica " & txCodRub.Text & " / Ref. " & txRef.Text & " / " & _
                                            "Valor " & txVal.Text & " / Matricula " & CStr(F_movMatricula) & _
                                            " Compet.: " & CStr(.DataCompetencia))
                End If
            End If
        End With 'oMovim
        'Gravar os lançamentos futuros
        If iTemMovReplic Then
            ' The copies reuse oMovim as left by the first save, so person, rubrica, lotação,
            ' matrícula, SomaMovim and the rest carry over; only competência, vigência, launch
            ' date, value, reference and Reserva change.
            With oMovim
                For i = 1 To iQtd
                    .DataCompetencia = lDataComp(i)
                    .DtInicVigencial = dDtIniVig(i)
                    ' Each copy's launch date is the typed date plus i months.
                    .DtLancamento = VB6VariantMethods.DateAdd6("m", i, txeDtLanc.FormattedText)
                    .DtFimVigencia = dDtFimVig(i)
                    .Valor = CDbl(txVal.Text)
                    .Referencia = CDbl(txRef.Text)
                    If vSizeMovReserva = 30 Then
                        ' The prefix shows the launch's position over the total, such as 02/03
                        ' then 03/03; its padding is measured on the 01/ prefix, which has the
                        ' same length while both numbers have two digits.
                        .Reserva = VB6Methods.Format6((i + 1), "0#", 0, 0) & "/" & VB6Methods.Format6(txNroVzs.Text, "0#", 0, 0) _
                                 & Space(20 - VB6Methods.Len6("01/" & VB6Methods.Format6(txNroVzs.Text, "0#", 0, 0))) _
                                 & Strings.Right(HSIS.UsrNome, 10)
                    Else
                        .Reserva = VB6Methods.Format6((i + 1), "0#", 0, 0) & "/" & VB6Methods.Format6(txNroVzs.Text, "0#", 0, 0) _
                                 & Space(20 - VB6Methods.Len6("01/" & VB6Methods.Format6(txNroVzs.Text, "0#", 0, 0))) _
                                 & HSIS.UsrNome
                    End If
                    If Not F_fExisteMovimento(oMovim.CodPessoa, oMovim.TipoFolhaSecund, VB6SpecialMethods.ByVal6(oMovim.DataCompetencia), VB6SpecialMethods.ByVal6(oMovim.CodRubrica)) Then
                        .Salva()
                        If .Retorno = 0 Then
                            Call oAudit.CR_Registra("Digitação Movimento: Folha " & PC_sTpFolha & " / " & _
                                                    "Rubrica " & txCodRub.Text & " / Ref. " & txRef.Text & " / " & _
                                                    "Valor " & txVal.Text & " / Matricula " & CStr(F_movMatricula) & _
                                                    " Compet.: " & CStr(.DataCompetencia))
                        End If
                    End If
                Next
            End With 'oMovim
        End If

LSAI:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

LError:
        ' The error is shown under the title of this operation and control goes to LSAI to restore
        ' the pointer.
        Dim iTrap As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Gravação de Lançamento", 0)
        GoTo LSAI
    End Sub

    Private Sub sLimpaTela()
        ' Clears only fields whose keep box is unchecked, with lfLoading set so the Change
        ' handlers stay quiet, then empties both grids and lets sSetFoco choose the next field.
        lfLoading = True
        If chkCmp(1).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            txeDtLanc.Text = ""
        End If
        If chkCmp(2).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            txCodLotac.Text = ""
            lblLotacao.Caption = ""
        End If
        If chkCmp(3).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            txCodRub.Text = ""
            lblRubrica.Caption = ""
        End If
        If chkCmp(4).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            txRef.Text = ""
        End If
        If chkCmp(5).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            txVal.Text = ""
        End If
        If chkCmp(6).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            txNroVzs.Text = ""
        End If
        lblCompetencia.Caption = ""
        With grBases
            ' Setting Rows to 1 drops every data row before the grid is grown back to the rows its
            ' height allows.
            .Rows = 1
            .Rows = (.Height / 235)
        End With
        With grLanc
            .Rows = 1
            .Rows = (.Height / 235)
        End With
        lfLoading = False
        sSetFoco(0)
    End Sub

    Private Sub sSetFoco(ByVal pOrigem As Short)
        'Origem define se a origem ou o destino do foco na tela
        '0 parte do inicio da tela
        '1 parte do campo linha 1
        '-1 parte do ultimo campo
        '99 testa se pode ou não confirmar o processamento
        Dim iDestino As Short = -1
        Dim i As Short
        Dim bTudoMarcado As Boolean

        'Primeiro testar se está tudo marcado
        bTudoMarcado = True
        ' With all seven keep boxes ticked no field is left to fill, so message 464 is shown and
        ' focus is not moved.
        For i = 0 To 6
            If chkCmp(i).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                bTudoMarcado = False
                Exit For
            End If
        Next
        If bTudoMarcado Then
            i = oErr.CR_Msg(464, 16, "Crítica")
            Exit Sub 'nada a focar ...tudo já lançado
        End If

        ' The labels below fall through in order, so starting at a later label skips the earlier
        ' fields; iDestino keeps the first unchecked field reached.
        Select Case pOrigem
            Case 0
                GoTo LProximo
            Case 1
                GoTo LP
            Case 2
                GoTo LL
            Case 3
                GoTo LC
            Case 4
                GoTo LR
            Case 5
                GoTo LV
            Case 6
                GoTo LN
        End Select
' From the start, unkept reference, value and count receive their defaults and an unkept launch
' date is cleared.
LProximo:
        If chkCmp(1).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            txeDtLanc.Text = ""
            iDestino = 0 'primeiro campo
        End If
        If chkCmp(4).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            txRef.Text = VB6Methods.Format6(0.0, "#,##0.0000", 0, 0) 'o default
        End If
        If chkCmp(5).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            txVal.Text = VB6Methods.Format6(0.0, "fixed", 0, 0) 'o default
        End If
        If chkCmp(6).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            txNroVzs.Text = ""
        End If
LP: '1
        If chkCmp(0).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            If iDestino = -1 Then
                iDestino = 0 'marca o seletor de matrícula
            End If
        End If
LL: '2
        If chkCmp(2).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            If iDestino = -1 Then
                iDestino = 2
            End If
            txCodLotac.Text = ""
            lblLotacao.Caption = ""
        End If
' An unkept rubrica also resets vR and jumps straight to LFoco, leaving reference, value and count
' untouched; LR and LV jump the same way for the fields after them.
LC: '3
        If chkCmp(3).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            If iDestino = -1 Then
                iDestino = 3
            End If
            txCodRub.Text = ""
            vR = False
            lblRubrica.Caption = ""
            GoTo LFoco
        End If
LR: '4
        If chkCmp(4).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            If iDestino = -1 Then
                iDestino = 4
            End If
            txRef.Text = ""
            GoTo LFoco
        End If
LV: '5
        If chkCmp(5).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            If iDestino = -1 Then
                iDestino = 5
            End If
            txVal.Text = ""
            GoTo LFoco
        End If
LN: '6
        If chkCmp(6).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            If iDestino = -1 Then
                iDestino = 6
            End If
            txNroVzs.Text = ""
        End If

LFoco:
        ' Destination 0 focuses the matrícula selector.
        Select Case iDestino
            Case 0
                CRMATR1.SetFocus()
            Case 1
                txeDtLanc.SetFocus()
            Case 2
                txCodLotac.SetFocus()
            Case 3
                txCodRub.SetFocus()
            Case 4
                txRef.SetFocus()
            Case 5
                txVal.SetFocus()
            Case 6
                txNroVzs.SetFocus()
        End Select
    End Sub

    Private Sub txCodLotac_KeyPress(ByRef KeyAscii As Short) Handles txCodLotac.KeyPress
        ' Enter is swallowed; a non-blank code is checked as a lotação, with an access check, or
        ' as a GPS depending on MetodoRateio, while a blank field is accepted as no lotação.
        If KeyAscii = 13 Then
            KeyAscii = 0
            If Trim(txCodLotac.Text) <> "" Then
                If F_Opcoes.MetodoRateio = 1 Then
                    'Lotações
                    lblLotacao.Caption = oModObj.CR_fGetNomeLotacao(P_EmpLotac, txCodLotac.Text)
                    If lblLotacao.Caption = "" Then
                        Call oErr.CR_Msg(311, 16, "Crítica")
                        txCodLotac.SetFocus()
                        Exit Sub
                    Else
                        If Not CR_GetAcessoLotacao(HSIS.CodEmpresa, CStr(I_iNroFilial), txCodLotac.Text, oModObj.CR_TipoRestricao) Then
                            Call oErr.CR_Msg(559, 16, "Crítica")
                            lblLotacao.Caption = ""
                            KeyAscii = 0
                            Exit Sub
                        End If
                    End If
                Else
                    'GPS
                    If VB6Methods.IsNumeric6(txCodLotac.Text) Then
                        ' A GPS code must be numeric before CLng is tried; otherwise the name
                        ' stays blank and the GPS error is shown.
                        lblLotacao.Caption = oModObj.CR_fGetNomeGPS(HSIS.CodEmpresa, CLng(txCodLotac.Text))
                    Else
                        lblLotacao.Caption = ""
                    End If
                    If lblLotacao.Caption = "" Then
                        VB6Methods.MsgBox6("GPS não cadastrada!", MsgBoxStyle.Critical, "Crítica")
                        txCodLotac.SetFocus()
                        Exit Sub
                    End If
                End If
            End If
            ' Only an accepted or blank code reaches F_sCodLotacao, the value that is saved, and
            ' focus then moves on from the rubrica step.
            F_sCodLotacao = txCodLotac.Text
            Call sSetFoco(3)
        End If
    End Sub

    ''' <summary>
    ''' Clears the rubrica name when the code is erased.
    ''' </summary>
    Private Sub txCodRub_Change() Handles txCodRub.Change
        If txCodRub.Text = "" Then
            lblRubrica.Caption = ""
        End If
        ' Any edit made while a person is selected switches the toolbar to 0221102; lfLoading
        ' blocks this during code-driven fills, and the other Change handlers follow the same
        ' rule.
        If F_movCodPessoa > 0 Then
            If lfLoading = False Then
                CRTBAR1.CR_SetBarra("0221102")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates the rubrica code on Enter and, on success, marks it confirmed and shows its base
    ''' rubricas.
    ''' </summary>
    Private Sub txCodRub_KeyPress(ByRef KeyAscii As Short) Handles txCodRub.KeyPress
        ' Any key clears vR; only a successful Enter on a non-blank code sets it back to True at
        ' the end.
        vR = False
        If KeyAscii = 13 And Trim(txCodRub.Text) <> "" Then
            KeyAscii = 0
            If Not VB6Methods.IsNumeric6(txCodRub.Text) Or Val(txCodRub.Text) = 0 Then
                Call oErr.CR_Msg(47, 16, "Crítica")
                txCodRub.SetFocus()
                vR = False
                Exit Sub
            End If
            lblRubrica.Caption = oModObj.CR_fGetRubNome(P_EmpRubrica, CShort(txCodRub.Text))
            If lblRubrica.Caption = "" Then
                Call oErr.CR_Msg(93, 16, "Crítica")
                txCodRub.Text = ""
                vR = False
                Exit Sub
            End If
            'TRATA AS RUBRICAS QUE NÃO INCIDEM NESTA FOLHA, EXIBINDO UMA MENSAGEM
            oModObj.CR_CodEmpTabela = P_EmpRubrica
            ' The empresa table was switched to the rubrica empresa before CR_fRubFixa; a return
            ' of 2 rejects the rubrica as disabled, a check fCritica does not repeat.
            If CR77Lib.oModObj.CR_fRubFixa(CShort(txCodRub.Text)) = 2 Then
                MsgBox("Rubrica Desabilitada!", MsgBoxStyle.Critical, "Crítica")
                txCodRub.Text = ""
                vR = False
                Exit Sub
            End If
            If CR77Lib.oFAD.CR_fGetFolhaRubDef(CShort(txCodRub.Text), PC_sTpFolha, CR77Lib.I_sArgRet) = True Then
                If CR77Lib.I_sArgRet = "" Then
                    Call oErr.CR_Msg(173, 16, "Folha: " & PC_sTpFolha)
                    txCodRub.SetFocus()
                    Exit Sub
                End If
            End If
            ' When reference, value and count are all kept, toolbar button 6 is fired at once;
            ' otherwise focus moves on from the reference step.
            If chkCmp(4).Value = VBRUN.CheckBoxConstants.vbChecked And chkCmp(5).Value = VBRUN.CheckBoxConstants.vbChecked And chkCmp(6).Value = VBRUN.CheckBoxConstants.vbChecked Then
                CRTBAR1.CR_ClicaBotao(6)
            Else
                Call sSetFoco(4)
            End If
            ' On the success path the field is still non-blank here, so vR becomes True and the
            ' bases grid shows the rubrica's base rubricas.
            If Trim(txCodRub.Text) <> "" Then
                vR = True
                iCodRub = txCodRub.Text
                Call sCarregaBases()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Beeps twice on each change that leaves text that is not a date; SALVA checks the date again.
    ''' </summary>
    Private Sub txeDtLanc_Change() Handles txeDtLanc.Change
        If Not VB6Methods.IsDate6(txeDtLanc.Text) Then
            Beep()
            Beep()
        End If
        If F_movCodPessoa > 0 Then
            If lfLoading = False Then
                CRTBAR1.CR_SetBarra("0221102")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to the lotação step only when the formatted date is valid.
    ''' </summary>
    Private Sub txeDtLanc_KeyPress(ByRef KeyAscii As Short) Handles txeDtLanc.KeyPress
        If KeyAscii = 13 Then
            KeyAscii = 0
            If Not VB6Methods.IsDate6(txeDtLanc.FormattedText) Then
                Beep()
                txeDtLanc.SetFocus()
                Exit Sub
            End If
            Call sSetFoco(2)
        End If
    End Sub

    ''' <summary>
    ''' Every change is mirrored into lsCodLotacao, the value the delete uses.
    ''' </summary>
    Private Sub txcodLotac_Change() Handles txCodLotac.Change
        lsCodLotacao = txCodLotac.Text
        If txCodLotac.Text = "" Then
            lblLotacao.Caption = ""
        End If
        If F_movCodPessoa > 0 Then
            If lfLoading = False Then
                CRTBAR1.CR_SetBarra("0221102")
            End If
        End If
    End Sub

    Private Sub txNroVzs_Change() Handles txNroVzs.Change
        If F_movCodPessoa > 0 Then
            If lfLoading = False Then
                CRTBAR1.CR_SetBarra("0221102")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter fires toolbar button 6; comma and dot keys are dropped so only a whole count can be
    ''' typed.
    ''' </summary>
    Private Sub txNroVzs_KeyPress(ByRef KeyAscii As Short) Handles txNroVzs.KeyPress
        If KeyAscii = 13 Then
            KeyAscii = 0
            CRTBAR1.CR_ClicaBotao(6)
        End If
        If KeyAscii = 44 Then KeyAscii = 0
        If KeyAscii = 46 Then KeyAscii = 0
    End Sub

    Private Sub txRef_Change() Handles txRef.Change
        If F_movCodPessoa > 0 Then
            If lfLoading = False Then
                CRTBAR1.CR_SetBarra("0221102")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects the whole text on focus so typing replaces it.
    ''' </summary>
    Private Sub txRef_GotFocus() Handles txRef.GotFocus
        With txRef
            .SelStart = 0 : .SelLength = VB6Methods.Len6(.Text)
        End With
    End Sub

    ''' <summary>
    ''' The dot key becomes a comma; only backspace, Enter, comma, minus and digits pass, and any
    ''' other key beeps and is dropped.
    ''' </summary>
    Private Sub txRef_KeyPress(ByRef KeyAscii As Short) Handles txRef.KeyPress
        Select Case KeyAscii
            Case 46
                KeyAscii = 44 '".", "Pto.Decimal"
            'BS,CR,.,-,0,1,2,...9 = numbers, control characters and decimal point and minus sign (for negative numbers)
            Case 8, 13, 44, 45, 48 To 57
                KeyAscii = KeyAscii
            Case Else
                Beep()
                KeyAscii = 0
        End Select
        ' On Enter a non-numeric entry becomes 0 and is shown with four decimals; button 6 fires
        ' when value and count are both kept, otherwise focus goes to the value step.
        If KeyAscii = 13 Then
            KeyAscii = 0
            If Not VB6Methods.IsNumeric6(txRef.Text) Then
                txRef.Text = 0
            End If
            txRef.Text = VB6Methods.Format6(txRef.Text, "#,##0.0000", 0, 0)
            If chkCmp(5).Value <> 0 And chkCmp(6).Value <> 0 Then
                CRTBAR1.CR_ClicaBotao(6)
            Else
                Call sSetFoco(5)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaving the field applies the same 0 default and four-decimal format as Enter.
    ''' </summary>
    Private Sub txRef_LostFocus() Handles txRef.LostFocus
        If Not VB6Methods.IsNumeric6(txRef.Text) Then
            txRef.Text = 0
        End If
        txRef.Text = VB6Methods.Format6(txRef.Text, "#,##0.0000", 0, 0)
    End Sub

    Private Sub txVal_Change() Handles txVal.Change
        If F_movCodPessoa > 0 Then
            If lfLoading = False Then
                CRTBAR1.CR_SetBarra("0221102")
            End If
        End If
    End Sub

    Private Sub txVal_GotFocus() Handles txVal.GotFocus
        With txVal
            .SelStart = 0 : .SelLength = VB6Methods.Len6(.Text)
        End With
    End Sub

    Private Sub txVal_KeyPress(ByRef KeyAscii As Short) Handles txVal.KeyPress
        Select Case KeyAscii
            Case 46
                KeyAscii = 44 '".", "Pto.Decimal"
            'BS,CR,.,-,0,1,2,...9 = numbers, control characters and decimal point and minus sign (for negative numbers)
            Case 8, 13, 44, 45, 48 To 57
                KeyAscii = KeyAscii
            Case Else
                Beep()
                KeyAscii = 0
        End Select
        ' On Enter a non-numeric value becomes 0 and is formatted Fixed with two decimals; button
        ' 6 fires when the count is kept, otherwise focus goes to the count.
        If KeyAscii = 13 Then
            KeyAscii = 0
            If Not VB6Methods.IsNumeric6(txVal.Text) Then
                txVal.Text = 0
            End If
            txVal.Text = VB6Methods.Format6(txVal.Text, "Fixed", 0, 0)
            If chkCmp(6).Value <> 0 Then
                CRTBAR1.CR_ClicaBotao(6)
            Else
                Call sSetFoco(6)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lays out the two-column bases grid and its headers; the row count follows the grid height.
    ''' </summary>
    Private Sub sSetGridBases()
        With grBases
            .Rows = (.Height / 230) + 1
            .Cols = 2
            .FixedAlignment(0) = 4
            .FixedAlignment(1) = 4
            .ColWidth(0) = 900
            .ColWidth(1) = .Width - 1220

            'Defini os títulos
            .Row = 0
            .Col = 0
            .Text = "Código"
            .Col = 1
            .Text = "Denominação"

        End With
    End Sub

    ''' <summary>
    ''' Column 0 holds a running number, and columns 8 and 9 are zero width but carry the keys that
    ''' grLanc_Click and grLanc_DblClick read back.
    ''' </summary>
    Private Sub sSetGridLancamentos()
        With grLanc
            .Rows = (.Height / 230) + 1
            .Cols = 12
            .FixedAlignment(0) = 4
            .FixedAlignment(1) = 4
            .FixedAlignment(2) = 4
            .FixedAlignment(3) = 4
            .FixedAlignment(4) = 4
            .FixedAlignment(5) = 4
            .FixedAlignment(6) = 4
            .FixedAlignment(7) = 4
            .ColWidth(0) = 550
            .ColWidth(1) = 900 'Rub
            .ColWidth(2) = 550 'Tipo
            ' Denominação takes whatever width the fixed columns leave.
            .ColWidth(3) = .Width - 11200 'Denominação
            .ColWidth(4) = 1250 'Ref.
            .ColWidth(5) = 1250 'Val.
            .ColWidth(6) = 1150 'Data
            .ColWidth(7) = 1700 'Lotação/GPS
            .ColWidth(8) = 0
            .ColWidth(9) = 0
            .ColWidth(10) = 1735 'Codigo do usuário
            .ColWidth(11) = 1735 'Lote de importação

            'Definir os títulos
            .Row = 0
            .Col = 0
            .ColAlignment(0) = 4
            .Text = "Ord"
            .Col = 1
            .ColAlignment(1) = 7
            .Text = "Rubrica"
            .Col = 2
            .ColAlignment(2) = 2
            .Text = "Tipo"
            .Col = 3
            .ColAlignment(3) = 2
            .Text = "Denominação"
            .Col = 4
            .ColAlignment(4) = 7
            .Text = "Referência"
            .Col = 5
            .ColAlignment(5) = 7
            .Text = "Valor"
            .Col = 6
            .ColAlignment(6) = 4
            .Text = "Data"
            .Col = 7
            .ColAlignment(7) = 4
            ' The column header follows MetodoRateio, like the chkCmp(2) caption.
            If F_Opcoes.MetodoRateio = 1 Then
                .Text = "Lotação"
            Else
                .Text = "GPS"
            End If

            .Col = 10
            .ColAlignment(10) = 4
            .Text = "Código do Usuário"
            .Col = 11
            .ColAlignment(11) = 4
            .Text = "Lote de Importação"
        End With
    End Sub

    ''' <summary>
    ''' Lists the selected person's launches into grLanc and highlights the first one, loading its
    ''' base rubricas.
    ''' </summary>
    Private Sub sCarregaLancamentos()
        On Error GoTo LError
        Dim iRow As Short = 1

        ' lfLoading stays set for the whole fill and is cleared at LSAI, after an error too.
        lfLoading = True
        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        lblCompetencia.Caption = ""
        With grBases
            .Rows = 1
            .Rows = (.Height / 235)
        End With
        With grLanc
            .Rows = 1
            .Rows = (.Height / 235)
        End With
        ' The search runs with the folha's competência and vigência, TotalSet True and
        ' BuscaEspecifica False, unlike the single search in sBuscaMovimento; MovFuturo follows
        ' the future box.
        With oMovim
            .CodEmpresa = HSIS.CodEmpresa
            .CodPessoa = F_movCodPessoa
            .DataCompetencia = PC_lCompetencia
            .TipoFolhaSecund = PC_sTpFolha
            .DtInicVigencial = PC_dDtIniVig
            .TotalSet = True
            .LoteSet = False
            If chkMovFuturo.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                .MovFuturo = False
            Else
                .MovFuturo = True
            End If
            .BuscaEspecifica = False
            .MontaSet()
            ' Rows are read until Retorno is nonzero; the grid gets one more row whenever the next
            ' index would pass its last row.
            Do While .Retorno = 0
                With grLanc
                    .Row = iRow
                    .Col = 0
                    .ColAlignment(1) = 4
                    .Text = VB6Methods.Format6(iRow, "000#", 0, 0)
                    'código da rubrica
                    .Col = 1
                    .ColAlignment(1) = 4
                    .Text = CStr(oMovim.CodRubrica)
                    'Tipo da rubrica
                    .Col = 2
                    .ColAlignment(2) = 4
                    .Text = oMovim.TipoRubrica
                    'Denominação da rubrica
                    .Col = 3
                    .ColAlignment(3) = 2
                    .Text = oMovim.NomeRubrica
                    'Referência
                    .Col = 4
                    .ColAlignment(4) = 7
                    .Text = VB6Methods.Format6(oMovim.Referencia, "#,##0.0000", 0, 0)
                    'Valor
                    .Col = 5
                    .ColAlignment(5) = 7
                    .Text = VB6Methods.Format6(oMovim.Valor, "#,###,##0.00", 0, 0)
                    'Data de Lançamento
                    .Col = 6
                    .ColAlignment(6) = 4
                    .Text = VB6Methods.Format6(oMovim.DtLancamento, "dd/mm/yyyy", 0, 0)
                    'Lotação
                    .Col = 7
                    .ColAlignment(7) = 2
                    ' A lotação starting with XXXXXX is the no-lotação placeholder and shows
                    ' blank.
                    If Strings.Left(oMovim.CodLotacao, 6) = "XXXXXX" Then
                        .Text = ""
                    Else
                        .Text = oMovim.CodLotacao
                    End If
                    .Col = 8
                    .Text = CStr(oMovim.DataCompetencia)
                    .Col = 9
                    .Text = CStr(oMovim.DtInicVigencial)
                    'Código do usuário
                    .Col = 10
                    ' Column 10 shows Reserva from character 21 on, the user name part written by
                    ' sGravaLanc.
                    .Text = Trim(Mid(oMovim.Reserva, 21, 70))
                    'Lote de importação
                    .Col = 11
                    .Text = oMovim.IdentProces
                    iRow = iRow + 1
                    If iRow > .Rows - 1 Then .Rows = iRow + 1
                End With 'grLanc
                Call .LeProximo()
            Loop
        End With
        ' If row 1 has a rubrica, it becomes iCodRub, its bases are loaded and the row is
        ' highlighted.
        If iRow > 0 Then
            grLanc.Row = 1
            grLanc.Col = 1
            If Trim(grLanc.Text) <> "" Then
                iCodRub = grLanc.Text
                Call sCarregaBases()
                grLanc.Col = 0
                grLanc.ColSel = grLanc.Cols - 1
            End If
        End If

LSAI:
        lfLoading = False
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

LError:
        Dim iTrap As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Exibição da Tela", 0)
        Resume LSAI
    End Sub

    ''' <summary>
    ''' Reloads one launch into the fields for EDITA.
    ''' </summary>
    Private Sub sBuscaMovimento()
        On Error GoTo LError
        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        lfLoading = True
        ' The launch is found by person, folha, competência, vigência start, launch date, rubrica
        ' and lotação taken from the picked row; future mode differs only in using that row's
        ' competência and vigência.
        With oMovim
            .CodEmpresa = HSIS.CodEmpresa
            .CodPessoa = F_movCodPessoa
            .TipoFolhaSecund = PC_sTpFolha
            If chkMovFuturo.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                .DataCompetencia = PC_lCompetencia
                .DtInicVigencial = PC_dDtIniVig
                .DtLancamento = dDtLancamento
                .BuscaEspecifica = True
            Else
                .DataCompetencia = lDataCompetencia
                .DtInicVigencial = dDtInicVigencia
                .DtLancamento = dDtLancamento
                .BuscaEspecifica = True
            End If
            .CodRubrica = iCodRub
            ' Empty lotação is searched as the 17 X placeholder used when saving.
            If txCodLotac.Text = "" Then
                .CodLotacao = VB6Methods.String6(17, "X")
            Else
                .CodLotacao = txCodLotac.Text
            End If
            .LoteSet = False
            .TotalSet = False
            .MontaSet()
            ' The fields are filled while lfLoading is set, so the Change handlers leave the
            ' toolbar state set by EDITA.
            If .Retorno = 0 Then
                txCodRub.Text = CStr(iCodRub)
                txRef.Text = VB6Methods.Format6(.Referencia, "#,##0.0000", 0, 0)
                txVal.Text = VB6Methods.Format6(.Valor, "#,##0.00", 0, 0)
                txeDtLanc.Text = VB6Methods.Format6(.DtLancamento, "dd/mm/yyyy", 0, 0)
                ' A lotação starting with XXX is treated as none and both field and name are
                ' cleared.
                If Strings.Left(.CodLotacao, 3) = "XXX" Then
                    txCodLotac.Text = ""
                    lblLotacao.Caption = ""
                Else
                    txCodLotac.Text = .CodLotacao
                    If F_Opcoes.MetodoRateio = 1 Then
                        'Lotações
                        lblLotacao.Caption = oModObj.CR_fGetNomeLotacao(P_EmpLotac, txCodLotac.Text)
                    Else
                        ' GPS codes go through CLng, so a stored non-numeric code raises an error
                        ' handled at LError.
                        lblLotacao.Caption = oModObj.CR_fGetNomeGPS(HSIS.CodEmpresa, CLng(txCodLotac.Text))
                    End If
                End If
                lblCompetencia.Caption = "Data de Vigência: " & VB6Methods.Format6(.DtInicVigencial, "dd/mm/yyyy", 0, 0)
            End If
            ' The count is always cleared, so saving an edited launch does not replicate it unless
            ' a count is typed again.
            txNroVzs.Text = ""
        End With 'oMovim
LSAI:
        lfLoading = False
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

LError:
        Dim iTrap As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Busca Movimento", 0)
        Resume LSAI
    End Sub

    Private Sub sCarregaBases()
        On Error GoTo LError
        ' A new o76RubricasBases is created on each call, given the shared connection and released
        ' at LSAI.
        Dim oBase As New o76RubricasBases
        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        With grBases
            .Rows = 1
            .Rows = (.Height / 235)
        End With
        With oBase
            SetaConexao(.BD)
            .CodEmpresa = P_EmpRubrica
            ' Lists the base rubricas linked to iCodRub, so iCodRub must be set before the call.
            .CodigoRubricaIncid = iCodRub
            .BuscaBases()
            Dim iRow As Short = 1
            Do While .Retorno = 0
                With grBases
                    .Row = iRow
                    .Col = 0
                    .ColAlignment(0) = 4
                    .Text = CStr(oBase.CodigoRubricaBase)
                    .Col = 1
                    .ColAlignment(1) = 2
                    .Text = oBase.Denominacao
                    iRow = iRow + 1
                    If iRow > .Rows - 1 Then .Rows = iRow + 1
                End With 'grBases
                Call .LeProximo()
            Loop
        End With

LSAI:
        oBase = Nothing
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

LError:
        Dim iTrap As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Exibição da Tela", 0)
        Resume LSAI
    End Sub

    ''' <summary>
    ''' Leaving the value field applies the same 0 default and Fixed format as Enter.
    ''' </summary>
    Private Sub txVal_LostFocus() Handles txVal.LostFocus
        If Not VB6Methods.IsNumeric6(txVal.Text) Then
            txVal.Text = 0
        End If
        txVal.Text = VB6Methods.Format6(txVal.Text, "Fixed", 0, 0)
    End Sub
    ' Grava no registry a escolha "Substitui lançamento", lida de volta ao abrir o movimento.
    Private Sub chkSomaMov_Click()
        F_REM.F_fSetModoMovimento(crEnumOpRegistry.cr1GravaRegistry, chkSomaMov.Value)
    End Sub

End Class
