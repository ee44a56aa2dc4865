' Lets the user enter, correct and delete movement entries for one batch, and checks the batch
' against the totals it was opened with. Each save or delete is checked field by field: matrícula,
' rubric, date, then lotação or GPS. It then goes through the shared oMovim object, and sMontaGrid
' rereads every movement of the batch into Grid1. sMontaGrid also rebuilds the Soma* totals, which
' cmdRefaz_Click and the difference labels reuse. Form_Load must run first, because it connects
' oMovim, loads the option lists and builds the grid header. The person and matrícula found on
' Enter or from the picklist are stored in F_REM globals, and cmdGrava_Click looks them up again
' before saving.
#Region "Option"
Option Strict Off
Option Explicit On
#End Region

Imports VBLibrary.VB6Methods

Partial Friend Class f76MovLoteLancamento
	Inherits VBLibrary.VB6Form
	
	'Objetos
	
	Dim D1, D2, d3 As Object
	Dim SqlG As String = ""
	Private lfModoEdicao As Short
	''' <summary>
	''' Last input to gain focus: 0 rubric, 1 reference, 2 value, 4 lotação, 5 save button.
	''' txeDtLanc_GotFocus reads it to decide where to send focus when the date is fixed and already
	''' valid.
	''' </summary>
	Private posFoco As Short

    ''' <summary>
    ''' Set only by the call in cbTpPess_Click, and passed to every matrícula lookup and to the
    ''' matrícula picklist filter. Until a person type is chosen it stays an empty string.
    ''' </summary>
    Dim mvlCodAgrupMatr As String = ""
	
	''' <summary>
	''' Number of movements read by the last sMontaGrid, shown against the informed count
	''' F_REM.F_lQtdeLanc.
	''' </summary>
	Dim lQtdeCalc As Integer
	''' <summary>
	''' Column totals from the last sMontaGrid. Matrícula numbers and rubric codes are added up as
	''' well as references and values. Any checked ckFechLote option can then be checked against the
	''' informed batch total.
	''' </summary>
	Dim SomaMatr As Double
	Dim SomaRub As Double
	Dim SomaRef As Double
	Dim SomaVlr As Double
	''' <summary>
	''' Sum of the SomaXxx totals whose ckFechLote box is checked; compared with F_REM.F_TotalLote.
	''' </summary>
	Dim SomaLote As Double
	
	''' <summary>
	''' One instance serves saving, deleting and listing. Its properties carry over between
	''' operations, so each method sets the keys it needs, such as LoteSet True for listing and
	''' False for deleting. sGravaLanc also reads .Reserva back before rewriting it.
	''' </summary>
	Dim oMovim As New o76Movimento
	''' <summary>
	''' Filled once in Form_Load from module options 9/15 and 9/16 and handed to oMovim on every
	''' save.
	''' </summary>
	Dim sListaRubricas As String = ""
	Dim sListaFolhas As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponents()
        ' chkSomaMov_Click has no Handles clause, so it is wired here after the controls exist.
        AddHandler chkSomaMov.Click, AddressOf chkSomaMov_Click
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        ckFechLote = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {ckFechLote_003, ckFechLote_002, ckFechLote_001, ckFechLote_000})
        cmdPlst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlst_001, cmdPlst_000})
        Me.ObjectIsInitializing = False
    End Sub
	
    Private Sub cbFilial_Click() Handles cbFilial.Click
        ' CShort raises if the combo text is not numeric. The value is used for matrícula lookups
        ' unless P_InsNumMatr = 1, when 0 is passed instead.
        I_iNroFilial = CShort(cbFilial.Text)
    End Sub

    Private Sub cbTpPess_Click() Handles cbTpPess.Click
        Dim sTP As String
        Dim iPInd As Short
        Dim iQtde As Short
        sTP = cbTpPess.Text
        ' Keeps the text before the first hyphen, e.g. "12-XYZ" gives "12". The text must contain
        ' a hyphen, since Left with a length of -1 raises an argument error.
        iPInd = InStr(sTP, "-")
        sTP = Strings.Left(sTP, iPInd - 1)
        ' The returned count is not used. mvlCodAgrupMatr is assigned nowhere else in this form,
        ' so any value it holds for later lookups comes from this call.
        iQtde = oFAD.CR_fGetAgrupMatricula(sTP, mvlCodAgrupMatr)
        PC_sTipoPessoa = sTP
    End Sub

    ''' <summary>
    ''' Checks the edit privilege, disables the toolbar save button and rechecks every field in
    ''' order. It stops at the first failure and focuses the field at fault. Matrícula failures also
    ''' reset F_REM.F_mvlMatricula to 0. Only after all checks pass does it save, redraw the grid
    ''' and clear the inputs.
    ''' </summary>
    Private Sub cmdGrava_Click() Handles cmdGrava.Click
        If Not CR_f76ChecaUsrPriv(F_REM.F_movUsrPriv, CRSegMgr80.crEnumPrivilegios.crPrivEdita, 0) Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crToolBotGrava, CRToolBar80.crEnumTBBotaoStatus.crToolBotDesabilitado)
        ' Checked before CLng below, which would raise on an empty string.
        If Len6(txMatric.Text) = 0 Then
            oErr.CR_Msg(313, 16, "Crítica")
            txMatric.Text = ""
            txMatric.SetFocus()
            F_REM.F_mvlMatricula = 0
            Exit Sub
        End If
        ' Filial 0 is passed when P_InsNumMatr = 1, otherwise the selected filial. A result of -1
        ' means no person was found for the matrícula.
        F_REM.F_mvlCodPessoa = oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, CShort(If(P_InsNumMatr = 1, 0, I_iNroFilial)), mvlCodAgrupMatr, 0, CLng(txMatric.Text), 1, 2)
        If F_REM.F_mvlCodPessoa = -1 Then
            oErr.CR_Msg(128, 16, "Crítica")
            txMatric.Text = ""
            txMatric.SetFocus()
            F_REM.F_mvlMatricula = 0
            Exit Sub
        ElseIf Not CR_GetAcessoLotacao(HSIS.CodEmpresa, CStr(oModObj.CR_fGetFilialPessoa(F_REM.F_mvlCodPessoa)), oModObj.CR_fGetCodLotPessoa(F_REM.F_mvlCodPessoa), oModObj.CR_TipoRestricao) Then
            oErr.CR_Msg(560, 16, "Crítica")
            txMatric.Text = ""
            txMatric.SetFocus()
            F_REM.F_mvlMatricula = 0
            Exit Sub
        ElseIf Not CR_GetAcessoTipoPessoa(oModObj.CR_fGetTipoPessoa(F_REM.F_mvlCodPessoa), oModObj.CR_TipoRestricao) Then
            MsgBox6("Tipo de pessoa não liberado para acesso! Contate o administrador do sistema.", 16, "Crítica")
            txMatric.Text = ""
            txMatric.SetFocus()
            F_REM.F_mvlMatricula = 0
            Exit Sub
        ElseIf oModObj.CR_fVerifTpPessFolha(F_REM.F_mvlCodPessoa, P_EmpTpFolha, PC_sTpFolApr) = -1 Then
            MsgBox6("O tipo de pessoa do colaborador não está associado a esta folha!", MsgBoxStyle.Critical, "Crítica")
            txMatric.Text = ""
            txMatric.SetFocus()
            F_REM.F_mvlMatricula = 0
            Exit Sub
        Else
            F_REM.F_mvlMatricula = CInt(txMatric.Text)
        End If

        ' Val never raises, so both sides of Or are always safe to evaluate; "0", "abc" and an
        ' empty field are all rejected.
        If Not IsNumeric6(txRub.Text) Or Val(txRub.Text) = 0 Then
            oErr.CR_Msg(47, 16, "Crítica")
            txRub.SetFocus()
            Exit Sub
        End If
        If oModObj.CR_fGetRubNome(P_EmpRubrica, CShort(txRub.Text)) = "" Then
            oErr.CR_Msg(93, 16, "Crítica")
            txRub.SetFocus()
            Exit Sub
        End If
        ' Rejects the rubric only when the lookup returns True but leaves I_sArgRet empty. A False
        ' result lets the rubric through.
        If oFAD.CR_fGetFolhaRubDef(CShort(txRub.Text), PC_sTpFolha, I_sArgRet) Then
            If I_sArgRet = "" Then
                oErr.CR_Msg(173, 16, "Folha: " & PC_sTpFolha)
                txRub.SetFocus()
                Exit Sub
            End If
        End If
        If Not IsDate6(txeDtLanc.Text) Then
            oErr.CR_Msg(22, 16, "Crítica: Data de Lançamento")
            txeDtLanc.SetFocus()
            Exit Sub
        End If
        If txCodLotac.Text = "" Then
            ' An empty lotação is stored as 17 "X" characters. sMontaGrid shows this as blank, and
            ' the delete path builds the same value so its key matches the stored row.
            F_REM.F_sCodLotacao = String6(17, "X")
        Else
            '=============================================================================================
            ' Consistencia para Lotacao ou GPS :    02/10/2012
            '=============================================================================================
            If F_REM.F_Opcoes.MetodoRateio = 1 Then
                If oModObj.CR_fGetNomeLotacao(P_EmpLotac, txCodLotac.Text) = "" Then
                    oErr.CR_Msg(24, 16, "Crítica: Lotação")
                    txCodLotac.SetFocus()
                    Exit Sub
                End If
            Else
                ' With MetodoRateio other than 1 the field holds a GPS code, looked up with a
                ' leading zero: "1234" is searched as "01234".
                If oModObj.CR_fGetNomeGPS(HSIS.CodEmpresa, "0" & txCodLotac.Text) = "" Then
                    MsgBox6("GPS não cadastrada!", MsgBoxStyle.Critical, "Crítica")
                    txCodLotac.SetFocus()
                    Exit Sub
                End If
            End If
            '-------------------------------------------------------------------------------------------------------------
            F_REM.F_sCodLotacao = txCodLotac.Text
        End If
        '---------------------------------------------------------
        '- Grava Lancto.do Colaborador na Tabela de Movimentos
        '---------------------------------------------------------
        Call sGravaLanc()

        '---------------------------------------------------------
        '- Mostra Grid com movimentos do Lote
        '---------------------------------------------------------
        Call sMontaGrid()

        '--------------------------------------------------------
        '- Limpa Campos de Edição
        '--------------------------------------------------------
        txMatric.Text = ""
        txRub.Text = ""
        ' The reference and value return to zero; the date is kept when chkFixDt is checked, so
        ' consecutive entries reuse it.
        txRef.Text = Format6(0#, "#,##0.0000", 0, 0)
        txVal.Text = Format6(0#, "Fixed", 0, 0)
        If chkFixDt.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
            txeDtLanc.Text = ""
        End If
        txMatric.SetFocus()
    End Sub

    Private Sub cmdGrava_GotFocus() Handles cmdGrava.GotFocus
        ' Lets txeDtLanc_GotFocus send focus back to the value field when it arrives from the save
        ' button.
        posFoco = 5
    End Sub

    ''' <summary>
    ''' Sets up the PL1 picklist for matrículas (Index 0) or rubrics (Index 1) and opens it. The
    ''' choice comes back in PL1_Change with the same index. The hourglass set here is reset there
    ''' or in PL1_TrapError.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Dim sSql As String

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crIniciais
        PL1.Indice = Index

        Select Case Index
            Case 0
                'Seleciona matricula de todo o Grupo
                '-------------------------------------

                PL1.Tipo = CRPLst80.crEnumTipoPickList.crIniciaisOuNum
                PL1.Titulo = "Matrículas"
                ' Single quotes in text values are doubled so they stay literal inside the SQL;
                ' the filial number is inserted directly.
                sSql = "MATRICULA_EXTERNA,PESSOA_PESS,TIPOFOLHA_TIPOPESSOA" & " WHERE mteCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'" & " and mteNroFilial = " & I_iNroFilial & " and mteCodAgrupMatr = '" & Replace(mvlCodAgrupMatr, "'", "''") & "'"
                ' Only non-candidate matrículas of the selected filial and grouping are listed,
                ' and only when the person's type is linked to the approval folha PC_sTpFolApr.
                sSql = sSql & " and mteCandidato =0"
                sSql = sSql & " and mteCodPessoa = pesCodPessoa"
                sSql = sSql & " and pesTipoPessoa = ttpTipoPessoa"
                sSql = sSql & " and ttpCodEmpresa = '" & Replace(P_EmpTpFolha, "'", "''") & "'"
                sSql = sSql & " and ttptipofolha = '" & Replace(PC_sTpFolApr, "'", "''") & "'"
                PL1.Sql = sSql
                PL1.MatrInicial = oModObj.CR_fGetMatrInicial(HSIS.CodEmpresa, CShort(If(P_InsNumMatr = 1, 0, I_iNroFilial)), I_iNroFilial, mvlCodAgrupMatr, 0, True)
            Case 1
                PL1.Titulo = "Rubricas"
                PL1.TituloCol1 = "Código"
                PL1.TituloCol2 = "Tipo"
                PL1.TituloCol3 = "Denominação"
                PL1.Campo1 = "rubCodigoRubrica"
                PL1.Campo2 = "rubTipo"
                PL1.Campo3 = "rubDenominacao"
                ' Lists rubrics of the rubric company that are linked to the current secondary
                ' folha PC_sTpFolha, keeping rows whose rubHabilitada is 0 or null.
                sSql = "RUBRICA R, TIPOFOLHA_RUBRICA TR"
                sSql = sSql & " WHERE R.rubCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "'"
                sSql = sSql & " AND R.rubCodigoRubrica=TR.ttrCodigoRubrica"
                sSql = sSql & " AND TR.ttrTipoFolha='" & Replace(PC_sTpFolha, "'", "''") & "'"
                sSql = sSql & " AND (R.rubHabilitada=0 or rubHabilitada is Null)"
                PL1.Sql = sSql
                PL1.SqlOrdCod = "ORDER BY R.rubCodigoRubrica ASC"
                PL1.SqlOrdAlfa = "ORDER BY R.rubDenominacao ASC"
        End Select

        PL1.Ativa()

    End Sub

    ''' <summary>
    ''' Recomputes the batch total from the sums kept by the last sMontaGrid without rereading the
    ''' database. For example, with values 1500 and references 40 and both boxes checked, the total
    ''' is 1.540,0000. The difference label shows F_TotalLote minus that total.
    ''' </summary>
    Private Sub cmdRefaz_Click() Handles cmdRefaz.Click
        SomaLote = 0
        If ckFechLote(0).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then SomaLote = SomaLote + SomaMatr
        If ckFechLote(1).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then SomaLote = SomaLote + SomaRub
        If ckFechLote(2).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then SomaLote = SomaLote + SomaRef
        If ckFechLote(3).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then SomaLote = SomaLote + SomaVlr

        txValorCalc.Caption = Format6(SomaLote, "#,##0.0000", 0, 0)
        txValorDif.Caption = Format6(F_REM.F_TotalLote - SomaLote, "#,##0.0000", 0, 0)

    End Sub

    ''' <summary>
    ''' SAI closes the form. EXCLUI deletes the movement matching the typed matrícula, rubric, date
    ''' and lotação in the current batch, after a confirmation. Runtime errors go to Err_Renamed,
    ''' which shows them and resets the pointer through Fim.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        Dim iCodErro As Short
        On Error GoTo Err_Renamed
        Select Case Button.Key
            Case "SAI"
                Unload6(Me)
                Exit Sub
            Case "EXCLUI"
                If Not CR_f76ChecaUsrPriv(F_REM.F_movUsrPriv, CRSegMgr80.crEnumPrivilegios.crPrivExclui, 0) Then Exit Sub

                CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crToolBotGrava, CRToolBar80.crEnumTBBotaoStatus.crToolBotDesabilitado)

                '----------------------------------------------------------------------
                ' Deve-se posicionar no código de pessoa validado
                ' Como a verificação é bastante rigorosa, nesta opção qq ID incorreto
                ' de pessoa invalidará a exclusão do movimento
                '----------------------------------------------------------------------
                If Len6(txMatric.Text) = 0 Then
                    ' Unlike the save path, a bad matrícula here keeps the typed text so the user
                    ' can correct it.
                    oErr.CR_Msg(313, 16, "Crítica")
                    txMatric.SetFocus()
                    F_REM.F_mvlMatricula = 0
                    Exit Sub
                End If
                F_REM.F_mvlCodPessoa = oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, CShort(If(P_InsNumMatr = 1, 0, I_iNroFilial)), mvlCodAgrupMatr, 0, CLng(txMatric.Text), 1, 2)
                If F_REM.F_mvlCodPessoa = -1 Then
                    oErr.CR_Msg(128, 16, "Crítica")
                    txMatric.SetFocus()
                    F_REM.F_mvlMatricula = 0
                    Exit Sub
                End If
                ' Any reply other than 6 cancels the deletion.
                iCodErro = oErr.CR_Msg(12, 292, "Confirmação")
                If iCodErro <> 6 Then Exit Sub
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

                '------------------------------------------------------------
                ' Garante que caso se use tela de lote com parametrização
                ' de uma lotação fixa, 17 'X's será a lotação fixa usada
                ' na exclusão, pois qq lot, se houver, será colocada
                ' no arquivo somente da Filial, e não da Folha
                '------------------------------------------------------------

                If txCodLotac.Text = "" Then
                    ' The same empty-lotação rule as in saving, so the delete key matches rows
                    ' stored without a lotação.
                    F_REM.F_sCodLotacao = String6(17, "X")
                Else
                    '=============================================================================================
                    ' Consistencia para Lotacao ou GPS :    02/10/2012
                    '=============================================================================================

                    If F_REM.F_Opcoes.MetodoRateio = 1 Then
                        If oModObj.CR_fGetNomeLotacao(P_EmpLotac, txCodLotac.Text) = "" Then
                            oErr.CR_Msg(24, 16, "Crítica: Lotação")
                            txCodLotac.SetFocus()
                            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                            Exit Sub
                        End If
                    Else
                        If oModObj.CR_fGetNomeGPS(HSIS.CodEmpresa, "0" & txCodLotac.Text) = "" Then
                            MsgBox6("GPS não cadastrada!", MsgBoxStyle.Critical, "Crítica")
                            txCodLotac.SetFocus()
                            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                            Exit Sub
                        End If
                    End If
                    '-------------------------------------------------------------------------------------------------------------
                    F_REM.F_sCodLotacao = txCodLotac.Text
                End If

                ' The delete key is company, competence, secondary folha, validity start, rubric,
                ' date, lotação, batch and person. LoteSet False makes oMovim act on that single
                ' movement rather than the whole batch.
                With oMovim
                    .CodEmpresa = HSIS.CodEmpresa
                    .DataCompetencia = PC_lCompetencia
                    .TipoFolhaSecund = PC_sTpFolha
                    .DtInicVigencial = PC_dDtIniVig
                    ' An empty or non-numeric rubric makes CShort raise, which ends in Err_Renamed
                    ' with only an error message.
                    .CodRubrica = CShort(txRub.Text)
                    .DtLancamento = txeDtLanc.Text
                    .CodLotacao = F_REM.F_sCodLotacao
                    .IdentProces = F_REM.F_sCodLote
                    .CodPessoa = F_REM.F_mvlCodPessoa
                    .LoteSet = False
                    .Exclui()
                    ' On success the grid and totals are rebuilt. The audit text uses whatever
                    ' reference and value are currently typed, which need not be those of the
                    ' deleted row.
                    If .Retorno = 0 Then
                        Call sMontaGrid()
                        oAudit.CR_Registra("Exclusão Movimento: Folha " & PC_sTpFolha & " / Rubrica " & txRub.Text & " / Ref. " & txRef.Text & " / Valor " & txVal.Text & " / Matricula " & txMatric.Text)
                    End If
                End With
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                Exit Sub
            Case Else
        End Select
' Shared exit for the error path; the EXCLUI branch exits before reaching it.
Fim:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Err_Renamed:
        iCodErro = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume Fim
    End Sub

    ''' <summary>
    ''' Order matters here: oMovim gets its connection and database type before sMontaGrid reads the
    ''' batch. The option lists are also loaded before any save can use them.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        setaHelpContextID(Me)

        '-- Centraliza o form na Área do Cliente
        Top = 45
        Left = 45

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0020000")

        If PC_fFolhaFechada Then
            ' A closed folha disables the whole edit frame, so only viewing and the toolbar
            ' remain.
            frEdicao.Enabled = (Not (True))
        Else
            frEdicao.Enabled = (Not (False))
        End If

        With oMovim
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
        End With

        ' Module 9 options 15 and 16 are kept in form fields and passed to oMovim on each save.
        Call oFAD.CR_fGetOpcaoModulo(9, 15, sListaRubricas)
        Call oFAD.CR_fGetOpcaoModulo(9, 16, sListaFolhas)

        ' MetodoRateio 1 makes the lotação/GPS field mean lotação; any other value means GPS, both
        ' here and in every check.
        If F_REM.F_Opcoes.MetodoRateio = 1 Then
            lblLotGps.Caption = "Lotação"
        Else
            lblLotGps.Caption = "GPS"

        End If

        lblTitulo.Caption = "Lançamentos Folha:[" & F_REM.F_sDenom & "]"

        '----------------------------------------------------
        '-- Montagem dos Dados que serão informativos
        '----------------------------------------------------

        txeDtLanc.Text = Format6(Now, "dd/mm/yyyy", 0, 0)

        ' The date is fixed by default, so focus skips the date field while it holds a valid date.
        chkFixDt.Value = 1
        txCodLote.Text = F_REM.F_sCodLote
        txDenomLote.Text = F_REM.F_sDenomLote
        txQtdeInf.Caption = Format6(F_REM.F_lQtdeLanc, "#,##0", 0, 0)
        txValorInf.Caption = Format6(F_REM.F_TotalLote, "#,##0.0000", 0, 0)

        ' Restores the last chkSomaMov state saved by chkSomaMov_Click.
        chkSomaMov.Value = F_REM.F_fSetModoMovimento(crEnumOpRegistry.cr0LeRegistry, 0)

        Call oModObj.CR_sCarregaFiliais(cbFilial, 0)

        ' Fills cbTpPess; the user must choose from it so that mvlCodAgrupMatr is filled before
        ' matrícula lookups.
        Call F_REM.F_sBuscaTpPessFol(cbTpPess, PC_sTpFolApr)

        '--------------------------------------------------------
        '- Tratamento para montagem de grid com mov.existentes
        '--------------------------------------------------------

        Grid1.Rows = CInt(Grid1.Height / 230 + 1)
        Grid1.Cols = 8

        Grid1.FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        Grid1.FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        Grid1.FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        Grid1.FixedAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        Grid1.FixedAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        Grid1.FixedAlignment(5) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        Grid1.FixedAlignment(6) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        Grid1.FixedAlignment(7) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter

        Grid1.ColWidth(0) = 550
        Grid1.ColWidth(1) = 1000
        Grid1.ColWidth(2) = 750
        Grid1.ColWidth(3) = 2000
        Grid1.ColWidth(4) = 1450
        Grid1.ColWidth(5) = 1700
        Grid1.ColWidth(6) = 1250
        Grid1.ColWidth(7) = 2230


        Grid1.Row = 0
        Grid1.Col = 0
        Grid1.Text = "Ord"
        Grid1.Col = 1
        Grid1.Text = "Matrícula"
        Grid1.Col = 2
        Grid1.Text = "Rubrica"
        Grid1.Col = 3
        Grid1.Text = "Denominação"
        Grid1.Col = 4
        Grid1.Text = "Referência"
        Grid1.Col = 5
        Grid1.Text = "Valor"
        Grid1.Col = 6
        Grid1.Text = "Data"
        Grid1.Col = 7
        If F_REM.F_Opcoes.MetodoRateio = 1 Then
            Grid1.Text = "Lotação"
        Else
            Grid1.Text = "GPS"
        End If

        ' Batch codes may be up to 50 characters when the current pack is 24 or later, otherwise
        ' 10.
        If oModObj.fGetNroPackAtual() >= 24 Then

            txCodLote.MaxLength = 50

        Else

            txCodLote.MaxLength = 10

        End If

        '--------------------------------------------------------
        '- Inicializações correspondentes ao tipo do campo
        '- Valor é R$ - F_REM.F_iTrataFracaoMinuto = 0
        '- Referência é Horas - F_REM.F_iTrataFracaoMinuto = 1
        '--------------------------------------------------------
        txRef.Text = Format6(0#, "#,##0.0000", 0, 0)
        txVal.Text = Format6(0#, "Fixed", 0, 0)
        ' Only the label changes here. The minute-to-hundredths conversion in sGravaLanc runs only
        ' when F_iTrataFracaoMinuto is 1.
        If F_REM.F_iTrataFracaoMinuto = 2 Then
            Label29.Caption = "Centésimos"
        Else
            Label29.Caption = "Minutos"
        End If
        '--------------------------------------------------------
        '- Inicializa CK de Fechameno de Lote Opção Valor
        '--------------------------------------------------------
        ckFechLote(3).Value = 1
        
        '--------------------------------------------------------
        '- Traz todos os Movimentos existentes no Lote
        '--------------------------------------------------------
        Call sMontaGrid()

		'---------------------------------------------------------
        '- Auditoria :    12/03/2003
        '---------------------------------------------------------
        Call oAudit.CR_Registra("Entrada Movimento - Lotes/Lançamentos")

    End Sub

    ''' <summary>
    ''' Only switches the pointer; nothing is released or saved on unload.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        On Error Resume Next

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Copies the form fields and F_REM globals into oMovim and builds the reserve text. It saves
    ''' only when no movement already exists for the same person, secondary folha, competence and
    ''' rubric. Errors are passed to CR_TrataErros and the pointer is reset.
    ''' </summary>
    Private Sub sGravaLanc()

        On Error GoTo Err_Renamed
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        With oMovim

            .NomeFolha = oModObj.CR_fGetNomeFolha(P_EmpTpFolha, PC_sTpFolha)

            '-----------------------------------------------------------------------
            ' Auditoria : 19/02/2003
            '-----------------------------------------------------------------------
            .ListaRubricas = sListaRubricas
            .ListaFolhas = sListaFolhas
            .CodUsuario = HSIS.UsrNome
            '------------------------------------------------------------------------

            'Finalidade da rotina abaixo : conv.horas.min. para
            'formato cent. para atendimento com precisao de "dig.tela"

            If txRef.Text <> 0 And F_REM.F_iTrataFracaoMinuto = 1 Then
                If F_REM.F_fRubRefHora(CShort(txRub.Text)) Then
                    txRef.Text = oLib.CR_fConvMinParaCents(CDbl(txRef.Text))
                End If
            End If

            .CodEmpresa = HSIS.CodEmpresa
            .CodPessoa = F_REM.F_mvlCodPessoa
            ' The approval folha is trimmed before storing, while the secondary folha is stored as
            ' is.
            .TipoFolha = Trim$(PC_sTpFolApr)
            .TipoFolhaSecund = PC_sTpFolha
            .DataCompetencia = PC_lCompetencia
            .DtInicVigencial = PC_dDtIniVig
            .CodRubrica = CShort(txRub.Text)
            .NroSequencial = 0
            .DtLancamento = txeDtLanc.Text
            .CodLotacao = F_REM.F_sCodLotacao
            .CodCentroCusto = ""
            .NroMatrExterno = F_REM.F_mvlMatricula
            .DtFimVigencia = PC_dDtFimVig
            .NroFilial = I_iNroFilial
            .Valor = CDbl(txVal.Text)
            .Referencia = CDbl(txRef.Text)
            .NroRegistro = 0
            .IdentProces = F_REM.F_sCodLote

            '-------------------------------------------------------------------------------
            ' Grava sempre os 20 primeiros bytes da Reserva com espaços
            ' para que não ocorra o caso do ultimo digito do nomusr ser
            ' possuir caracteres de 2 bytes que não sejam reconhecidos em varchar
            '-------------------------------------------------------------------------------
            If Trim$(.Reserva) = "" Then
                If F_REM.vSizeMovReserva = 30 Then
                    .Reserva = Space(20) & Strings.Right(HSIS.UsrNome, 10)
                Else
                    .Reserva = Space(20) & HSIS.UsrNome
                End If
            Else
                If F_REM.vSizeMovReserva = 30 Then
                    .Reserva = Strings.Left(.Reserva, 20) & Space(20 - Len6(Strings.Left(.Reserva, 20))) & Strings.Right(HSIS.UsrNome, 10)
                Else
                    .Reserva = Strings.Left(.Reserva, 20) & Space(20 - Len6(Strings.Left(.Reserva, 20))) & HSIS.UsrNome
                End If
            End If
            ' Passes the registry-backed chkSomaMov choice to oMovim on each save.
            If chkSomaMov.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                .SomaMovim = True
            Else
                .SomaMovim = False
            End If

            'Antes de gravar o movimento verifica se
            'esta rubrica foi alterada pelo usuario
            'Se tiver sido alterada, nao grava o movimento
            'para nao repl.ou engessar o val.calculado p/ definit.
            '--------------------------------------------------------
            If Not F_REM.F_fExisteMovimento(oMovim.CodPessoa, oMovim.TipoFolhaSecund, VBLibrary.VB6SpecialMethods.ByVal6(Of Integer)(oMovim.DataCompetencia), VBLibrary.VB6SpecialMethods.ByVal6(Of Short)(oMovim.CodRubrica)) Then
                .Salva()
                ' Only a zero Retorno is audited; other results pass silently.
                If .Retorno = 0 Then
                    oAudit.CR_Registra("Digitação Movimento: Folha " & PC_sTpFolha & " / Rubrica " & txRub.Text & " / Ref. " & txRef.Text & " / Valor " & txVal.Text & " / Matricula " & F_REM.F_mvlMatricula & " Compet.: " & oMovim.DataCompetencia)
                End If
            End If
        End With
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
' Any runtime error above ends the save; cmdGrava_Click still continues with the grid refresh.
Err_Renamed:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Gravação de Lançamento")
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Clears the grid and all counters, then opens the batch set in oMovim (LoteSet True,
    ''' classification "N"). It reads movements with LeProximo while Retorno stays 0, one row each,
    ''' adding to the counts and sums. It ends by updating the calculated and difference labels.
    ''' With 10 entries informed and 8 read, txQtdeDif shows 2.
    ''' </summary>
    Private Sub sMontaGrid()
        Dim iGrid As Short
        Dim iCodErro As Short

        On Error GoTo Err_sMontaGrid
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        '--------------------------------------------------------------
        'Monta o Grid de Visualização de Movimentos já existentes
        '--------------------------------------------------------------

        Grid1.Rows = 1
        Grid1.Rows = CInt(Grid1.Height / 235)
        lQtdeCalc = 0
        SomaMatr = 0
        SomaRub = 0
        SomaRef = 0
        SomaVlr = 0
        SomaLote = 0

        With oMovim
            .CodEmpresa = HSIS.CodEmpresa
            .DataCompetencia = PC_lCompetencia
            .TipoFolhaSecund = PC_sTpFolha
            .DtInicVigencial = PC_dDtIniVig
            .IdentProces = F_REM.F_sCodLote
            .LoteSet = True
            .Classificacao = "N"
            .MontaSet()

            iGrid = 1

            ' An empty batch ends the loop at once: no rows, all sums 0, and each difference
            ' equals its informed total.
            Do While .Retorno = 0

                Grid1.Row = iGrid
                Grid1.Col = 0
                ' The order number is right-aligned to 4 characters before display.
                Grid1.Text = oLib.CR_fAjustaDireita(CStr(iGrid), 4, "")
                Grid1.Col = 1
                Grid1.ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                Grid1.Text = CStr(.NroMatrExterno)
                Grid1.Col = 2
                Grid1.ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                Grid1.Text = CStr(.CodRubrica)
                Grid1.Col = 3
                Grid1.ColAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                Grid1.Text = .NomeRubrica
                Grid1.Col = 4
                Grid1.ColAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                Grid1.Text = Format6(.Referencia, "#,##0.0000", 0, 0)
                Grid1.Col = 5
                Grid1.ColAlignment(5) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                Grid1.Text = Format6(.Valor, "#,###,##0.00", 0, 0)
                Grid1.Col = 6
                Grid1.ColAlignment(6) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                Grid1.Text = .DtLancamento
                Grid1.Col = 7
                Grid1.ColAlignment(7) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                ' Lotações saved as the 17 "X" placeholder are shown blank; Grid1_Click copies
                ' that blank back into txCodLotac.
                If Strings.Left(.CodLotacao, 6) = "XXXXXX" Then
                    Grid1.Text = ""
                Else
                    Grid1.Text = .CodLotacao
                End If
                lQtdeCalc = lQtdeCalc + 1
                SomaMatr = SomaMatr + .NroMatrExterno
                SomaRub = SomaRub + .CodRubrica
                SomaRef = SomaRef + .Referencia
                SomaVlr = SomaVlr + .Valor

                iGrid = iGrid + 1
                ' Keeps one empty row after the last entry. For example, with 10 rows the 9th
                ' entry makes iGrid 10, and Rows becomes 11. Grid1_Click treats a blank first
                ' column as a new entry.
                If iGrid > Grid1.Rows - 1 Then
                    Grid1.Rows = iGrid + 1
                End If

                Call .LeProximo()

            Loop
        End With

        txQtdeCalc.Caption = Format6(lQtdeCalc, "#,##0", 0, 0)

        '---------------------------------------------------------
        ' Set. Calculo Fecham.Lote conf.Default do Form.
        '---------------------------------------------------------
        If ckFechLote(0).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then SomaLote = SomaLote + SomaMatr
        If ckFechLote(1).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then SomaLote = SomaLote + SomaRub
        If ckFechLote(2).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then SomaLote = SomaLote + SomaRef
        If ckFechLote(3).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then SomaLote = SomaLote + SomaVlr

        txValorCalc.Caption = Format6(SomaLote, "#,##0.0000", 0, 0)
        txQtdeDif.Caption = Format6(F_REM.F_lQtdeLanc - lQtdeCalc, "#,##0", 0, 0)
        txValorDif.Caption = Format6(F_REM.F_TotalLote - SomaLote, "#,##0.0000", 0, 0)

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
' If CR_TrataErros returns 5, execution resumes at the statement after the failure. Otherwise the
' method stops, leaving the grid and sums partly filled.
Err_sMontaGrid:
        iCodErro = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
        If iCodErro = 5 Then
            Resume Next
        End If
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' A row with an empty first column starts a new entry for the same matrícula: rubric,
    ''' reference and value are cleared and saving is disabled. A filled row is copied into the
    ''' inputs, except when the folha is closed, and enables saving. Errors, including SetFocus on a
    ''' disabled control, are ignored.
    ''' </summary>
    Private Sub Grid1_Click() Handles Grid1.Click
        On Error Resume Next
        Grid1.Col = 0
        If Grid1.Text = "" Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crToolBotGrava, CRToolBar80.crEnumTBBotaoStatus.crToolBotDesabilitado)
            txRub.Text = ""
            txRef.Text = Format6(0#, "#,##0.0000", 0, 0)
            txVal.Text = Format6(0#, "#,##0.00", 0, 0)
            txRub.SetFocus()
            Exit Sub
        Else
            If PC_fFolhaFechada Then
                oErr.CR_Msg(462, 16, "Movim. por Lotes")
                Exit Sub
            Else
                CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crToolBotGrava, CRToolBar80.crEnumTBBotaoStatus.crToolBotHabilitado)
                Grid1.Col = 1
                ' The copied matrícula is not rechecked here; cmdGrava_Click looks up the person
                ' again before saving or deleting.
                txMatric.Text = Grid1.Text
                Grid1.Col = 2
                txRub.Text = Grid1.Text
                Grid1.Col = 4
                txRef.Text = Grid1.Text
                Grid1.Col = 5
                txVal.Text = Grid1.Text
                Grid1.Col = 6
                txeDtLanc.Text = Grid1.Text
                Grid1.Col = 7
                txCodLotac.Text = Grid1.Text
                ' Highlights the whole row from the first to the last column.
                Grid1.HighLight = -1
                Grid1.Col = 0
                Grid1.ColSel = Grid1.Cols - 1
                cmdGrava.SetFocus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Status False means the picklist closed without a choice, and focus returns to the matching
    ''' field. Index 0 loads the chosen matrícula and runs the access checks and warnings of the
    ''' Enter handler, but not its -1 and folha-type checks. cmdGrava_Click repeats those before
    ''' saving. Index 1 only copies the rubric code.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        Dim iFilial As Short
        Dim sTipoR As String
        Dim sLotacao As String
        Dim sTipoP As String
        Dim sCCusto As String

        sTipoR = ""
        sLotacao = ""
        sTipoP = ""
        sCCusto = ""

        If Not Status Then
            If Indice = 0 Then
                txMatric.Text = ""
                txMatric.SetFocus()
            Else
                txRef.SetFocus()
            End If
            MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
            Exit Sub
        End If

        Select Case Indice
            Case 0

                txMatric.Text = CStr(PL1.Retorno1)
                F_REM.F_mvlCodPessoa = oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, CShort(If(P_InsNumMatr = 1, 0, I_iNroFilial)), mvlCodAgrupMatr, 0, CLng(txMatric.Text), 1, 2)

                ' obtem as informações do código de pessoa
                '-----------------------------------------
                iFilial = oModObj.CR_fGetFilialPessoa(F_REM.F_mvlCodPessoa)
                sLotacao = oModObj.CR_fGetCodLotPessoa(F_REM.F_mvlCodPessoa)
                sTipoP = oModObj.CR_fGetTipoPessoa(F_REM.F_mvlCodPessoa)
                If Not CR_GetAcessoLotacao(HSIS.CodEmpresa, CStr(iFilial), sLotacao, oModObj.CR_TipoRestricao) Then
                    oErr.CR_Msg(560, 16, "Crítica")
                    MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                    txMatric.Text = ""
                    txMatric.SetFocus()
                    F_REM.F_mvlMatricula = 0
                    Exit Sub
                End If
                If Not CR_GetAcessoTipoPessoa(sTipoP, oModObj.CR_TipoRestricao) Then
                    MsgBox6("Tipo de pessoa não liberado para acesso! Contate o administrador do sistema.", 16, "Crítica")
                    MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                    txMatric.Text = ""
                    txMatric.SetFocus()
                    F_REM.F_mvlMatricula = 0
                    Exit Sub
                End If

                ' Situation "03" only shows a warning (style 64); entry continues.
                If Trim(oModObj.CR_fGetUltSitPessoa(F_REM.F_mvlCodPessoa)) = "03" Then
                    oErr.CR_Msg(564, 64, "Crítica")
                End If
                '- Testa a existencia de Afastamento/Ferias
                '- no periodo de validade do lote.Se houver,
                '- um aviso será obtido!
                '------------------------------------------------

                If oModObj.CR_f77SePessTemAfast(F_REM.F_mvlCodPessoa, PC_dDtIniVig, PC_dDtFimVig, sTipoR, sCCusto) = 1 Then
                    MsgBox6("Movimento para colaborador com afastamento (" & sTipoR & "-" & sCCusto & ")!" & vbCrLf, _
                            MsgBoxStyle.Information, "Crítica")
                End If

                '----------------------------------------------------
                '- Passa a matricula validada para uma var.global
                '----------------------------------------------------
                F_REM.F_mvlMatricula = CInt(txMatric.Text)
                txRub.SetFocus()
            Case 1

                txRub.Text = CStr(PL1.Retorno1)

            Case Else

        End Select

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Picklist failures go to the shared error routine, and the pointer set by cmdPLst_Click is
    ''' restored.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub txCodLotac_GotFocus() Handles txCodLotac.GotFocus
        posFoco = 4
        txCodLotac.SelStart = 0
        ' Selects the whole code so typing replaces it.
        txCodLotac.SelLength = Len6(txCodLotac.Text)
    End Sub

    Private Sub txCodLotac_KeyPress(ByRef KeyAscii As Short) Handles txCodLotac.KeyPress

        ' A blank code is accepted on Enter and becomes the 17 "X" placeholder on save. A filled
        ' code must exist as a lotação or as a GPS, depending on MetodoRateio, before focus moves
        ' to the save button.
        If KeyAscii = 13 Then   'Tratamento de "Enter"
            '===================================================================
            ' Consistencia para Lotacao ou GPS :    02/10/2012
            '===================================================================
            If Trim(txCodLotac.Text) <> "" Then
                If F_REM.F_Opcoes.MetodoRateio = 1 Then
                    If oModObj.CR_fGetNomeLotacao(P_EmpLotac, txCodLotac.Text) = "" Then
                        oErr.CR_Msg(311, 16, "Crítica")
                        txCodLotac.SetFocus()
                        Exit Sub
                    End If
                Else
                    If oModObj.CR_fGetNomeGPS(HSIS.CodEmpresa, "0" & txCodLotac.Text) = "" Then
                        MsgBox6("GPS não cadastrada!", MsgBoxStyle.Critical, "Crítica")
                        txCodLotac.SetFocus()
                        Exit Sub
                    End If
                End If
            End If

            '-----------------------------------------------------------------------------------
            cmdGrava.SetFocus()
        End If
    End Sub

    Private Sub txeDtLanc_GotFocus() Handles txeDtLanc.GotFocus
        ' Value is 1 when checked, and 1 And True gives 1, so the skip happens only when the date
        ' is fixed and valid. Arriving from the value field goes on to lotação; arriving from the
        ' save button goes back to the value.
        If chkFixDt.Value And IsDate6(txeDtLanc.Text) Then
            Select Case posFoco
                Case 2
                    txCodLotac.SetFocus()
                    Exit Sub
                Case 5
                    txVal.SetFocus()
                    Exit Sub
            End Select
        End If
        ' The mask is set only while editing and removed on Enter or leaving, so the stored text
        ' has no mask characters.
        txeDtLanc.Mask = "##/##/####"
        txeDtLanc.SelStart = 0
        txeDtLanc.SelLength = Len6(txeDtLanc.Text)

    End Sub

    Private Sub txeDtLanc_KeyPress(ByRef KeyAscii As Short) Handles txeDtLanc.KeyPress
        If KeyAscii = 13 Then
            txeDtLanc.Mask = ""
            ' An invalid date is replaced by today's date rather than rejected.
            If Not IsDate6(txeDtLanc.Text) Then
                txeDtLanc.Text = Format6(Now, "dd/mm/yyyy", 0, 0)
            End If
            txCodLotac.SetFocus()
        End If
    End Sub

    Private Sub txeDtLanc_LostFocus() Handles txeDtLanc.LostFocus
        txeDtLanc.Mask = ""
        ' Same rule as Enter, so the field never keeps an invalid date after losing focus.
        If Not IsDate6(txeDtLanc.Text) Then
            txeDtLanc.Text = Format6(Now, "dd/mm/yyyy", 0, 0)
        End If

    End Sub

	Private Sub txMatric_KeyPress(ByRef KeyAscii As Short) Handles txMatric.KeyPress
        Dim iFilial As Short
        Dim sLotacao As String
        Dim sTipoP As String
        Dim sTipoR As String
        Dim sCCusto As String

        sTipoR = ""
        sLotacao = ""
        sTipoP = ""
        sCCusto = ""

        ' Enter looks up the person, then checks lotação access and person-type access. It warns
        ' about situation "03" and absences, checks the folha link, and stores
        ' F_REM.F_mvlMatricula. Each failure clears the field and resets the global to 0. KeyAscii
        ' 0 stops the Enter from reaching the control.
        If KeyAscii = 13 Then
            KeyAscii = 0
            F_REM.F_mvlCodPessoa = oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, CShort(If(P_InsNumMatr = 1, 0, I_iNroFilial)), mvlCodAgrupMatr, 0, CLng(txMatric.Text), 1, 2)
            If F_REM.F_mvlCodPessoa = -1 Then
                oErr.CR_Msg(128, 16, "Crítica")
                txMatric.Text = ""
                txMatric.SetFocus()
                F_REM.F_mvlMatricula = 0
                Exit Sub
            End If
            iFilial = oModObj.CR_fGetFilialPessoa(F_REM.F_mvlCodPessoa)
            sLotacao = oModObj.CR_fGetCodLotPessoa(F_REM.F_mvlCodPessoa)
            sTipoP = oModObj.CR_fGetTipoPessoa(F_REM.F_mvlCodPessoa)

            If Not CR_GetAcessoLotacao(HSIS.CodEmpresa, CStr(iFilial), sLotacao, oModObj.CR_TipoRestricao) Then
                oErr.CR_Msg(560, 16, "Crítica")
                txMatric.Text = ""
                txMatric.SetFocus()
                F_REM.F_mvlMatricula = 0
                Exit Sub
            End If
            If Not CR_GetAcessoTipoPessoa(sTipoP, oModObj.CR_TipoRestricao) Then
                MsgBox6("Tipo de pessoa não liberado para acesso! Contate o administrador do sistema.", 16, "Crítica")
                txMatric.Text = ""
                txMatric.SetFocus()
                F_REM.F_mvlMatricula = 0
                Exit Sub
            End If

            If Trim(oModObj.CR_fGetUltSitPessoa(F_REM.F_mvlCodPessoa)) = "03" Then
                oErr.CR_Msg(564, 64, "Crítica")
            End If
			'- Testa a existencia de Afastamento/Ferias
			'- no periodo de validade do lote.Se houver,
			'- um aviso será obtido!
			'------------------------------------------------

            If oModObj.CR_f77SePessTemAfast(F_REM.F_mvlCodPessoa, PC_dDtIniVig, PC_dDtFimVig, sTipoR, sCCusto) = 1 Then
                MsgBox6("Movimento para colaborador com afastamento (" & sTipoR & "-" & sCCusto & ")!" & vbCrLf, _
                        MsgBoxStyle.Information, "Crítica")
            End If

            '---------------------------------------------------
            'Aqui, sera validado se o tipo de pessoa informado
            'esta associado a folha atualmente em movimentacao

            If (oModObj.CR_fVerifTpPessFolha(F_REM.F_mvlCodPessoa, P_EmpTpFolha, PC_sTpFolApr) = -1) Then
                MsgBox6("O tipo de pessoa do colaborador não está associado a esta folha!", MsgBoxStyle.Critical, "Crítica")
                txMatric.Text = ""
                txMatric.SetFocus()
                F_REM.F_mvlMatricula = 0
                Exit Sub
            End If

            '-----------------------------------------------------------------------------------------------------

            '----------------------------------------------------
            '- Passa a matricula validada para uma var.global
            '----------------------------------------------------
            F_REM.F_mvlMatricula = CInt(txMatric.Text)
            txRub.SetFocus()
        End If    'Fim de Tratamento de "Enter"

    End Sub

	Private Sub txRef_Change() Handles txRef.Change
	End Sub
	
	Private Sub txRef_GotFocus() Handles txRef.GotFocus
        ' Selecting all lets a new reference overwrite the formatted one.
        posFoco = 1
        txRef.SelStart = 0
        txRef.SelLength = Len6(txRef.Text)
	End Sub
	
	Private Sub txRef_KeyPress(ByRef KeyAscii As Short) Handles txRef.KeyPress
		' Only digits, minus, comma, backspace and Enter pass; a period becomes a comma, so "12.5"
		' is entered as "12,5". Any other key beeps and is dropped.
		Select Case KeyAscii
			Case 46
				KeyAscii = 44
			Case 8, 45, 13, 44, 48, 49, 50, 51, 52, 53, 54, 55, 56, 57
				KeyAscii = KeyAscii
			Case Else
				Beep()
				KeyAscii = 0
		End Select
		If KeyAscii = 13 Then
			KeyAscii = 0
            ' Non-numeric text becomes 0, then four decimals are applied: in a comma-decimal
            ' locale "12,5" becomes "12,5000".
            If Not IsNumeric6(txRef.Text) Then
                txRef.Text = CStr(0)
            End If
            txRef.Text = Format6(txRef.Text, "#,##0.0000", 0, 0)
            txVal.SetFocus()
		End If
	End Sub
	
	Private Sub txRef_LostFocus() Handles txRef.LostFocus
        ' Same normalisation when leaving, so a reference is always numeric text before saving.
        If Not IsNumeric6(txRef.Text) Then
            txRef.Text = CStr(0)
        End If
        txRef.Text = Format6(txRef.Text, "#,##0.0000", 0, 0)
	End Sub
	
	Private Sub txRub_GotFocus() Handles txRub.GotFocus
        ' Lets txeDtLanc_GotFocus know the rubric field was last.
        posFoco = 0
	End Sub
	
	Private Sub txRub_KeyPress(ByRef KeyAscii As Short) Handles txRub.KeyPress
		' Enter on an empty field is ignored and the key is not cleared. Otherwise the rubric must
		' be numeric and non-zero, must exist, must not be disabled, and must be defined for
		' PC_sTpFolha before focus moves to the reference.
		If KeyAscii = 13 And Trim(txRub.Text) <> "" Then
			KeyAscii = 0 
            If Not IsNumeric6(txRub.Text) Or Val(txRub.Text) = 0 Then
                oErr.CR_Msg(47, 16, "Crítica")
                Exit Sub
            Else
                If Not oModObj.CR_fExisteRubrica(P_EmpRubrica, CShort(txRub.Text)) Then
                    oErr.CR_Msg(93, 16, "Crítica")
                    txRub.Text = ""
                    Exit Sub
                End If
                '--------------------------------------------------------------------
                oModObj.CR_CodEmpTabela = P_EmpRubrica
			  	If oModObj.CR_fRubFixa(CShort(txRub.Text)) = 2 Then  'verifica se eh disabled
			     	MsgBox("Rubrica Desabilitada!", MsgBoxStyle.Critical, "Crítica")
			      	txRub.Text = ""
			      	Exit Sub
			  	End If
                '--------------------------------------------------------------------

                If oFAD.CR_fGetFolhaRubDef(CShort(txRub.Text), PC_sTpFolha, I_sArgRet) Then
                    If I_sArgRet = "" Then
                        oErr.CR_Msg(173, 16, "Folha: " & PC_sTpFolha)
                        txRub.SetFocus()
                        Exit Sub
                    End If
                End If
                txRef.SetFocus()
            End If
		End If
		
	End Sub
	
	Private Sub txVal_Change() Handles txVal.Change
	End Sub
	
	Private Sub txVal_GotFocus() Handles txVal.GotFocus
        ' Read by txeDtLanc_GotFocus to send focus on to lotação.
        posFoco = 2
        txVal.SelStart = 0
        txVal.SelLength = Len6(txVal.Text)
	End Sub
	
	Private Sub txVal_KeyPress(ByRef KeyAscii As Short) Handles txVal.KeyPress

        ' Same key filter as the reference: a period becomes the comma decimal separator.
        Select Case KeyAscii
            Case 46
                KeyAscii = 44
            Case 8, 45, 13, 44, 48, 49, 50, 51, 52, 53, 54, 55, 56, 57
                KeyAscii = KeyAscii
            Case Else
                Beep()
                KeyAscii = 0
        End Select

        If KeyAscii = 13 Then  'Tratamento de "Enter"
            KeyAscii = 0
            If Not IsNumeric6(txVal.Text) Then
                txVal.Text = CStr(0)
            End If
            ' Enter applies "Fixed" with two decimals and no grouping, e.g. "1234,5" gives
            ' "1234,50". Leaving the field then applies grouping. The date field is skipped when
            ' it is fixed and already valid.
            txVal.Text = Format6(txVal.Text, "Fixed", 0, 0)
            If chkFixDt.Value And IsDate6(txeDtLanc.Text) Then
                txCodLotac.SetFocus()
            Else
                txeDtLanc.SetFocus()
            End If
        End If

    End Sub

    Private Sub txVal_LostFocus() Handles txVal.LostFocus
        If Len6(txVal.Text) = 0 Then txVal.Text = CStr(0)
        If Not IsNumeric6(txVal.Text) Then
            txVal.Text = CStr(0)
        End If

        ' Formats with grouping, e.g. 1234,5 gives "1.234,50" in a comma-decimal locale. It also
        ' fills an empty reference with 0 so the CDbl in sGravaLanc has text to convert.
        txVal.Text = Format6(txVal.Text, "#,##0.00", 0, 0)
        If Len6(txRef.Text) = 0 Then txRef.Text = CStr(0)
    End Sub
    ' Grava no registry a escolha "Substitui lançamento", lida de volta ao abrir o movimento.
    Private Sub chkSomaMov_Click()
        F_REM.F_fSetModoMovimento(crEnumOpRegistry.cr1GravaRegistry, chkSomaMov.Value)
    End Sub

End Class
