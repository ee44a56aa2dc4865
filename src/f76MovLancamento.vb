' Lets a user pick a person's matrícula, then list, add and delete entries for that person in the
' current sheet and competence. The person comes from Enter in txMatric or from picklist index 1
' (cmdPLst_Click then PL1_Change). Either path runs access checks, enables the editing frame and
' grid, and calls sMontaGrid. Entry fields are filled in the order txRub, txRef, txVal, txeDtLanc,
' txCodLotac and then cmdGrava, with posFoco recording the last field that had focus.
' cmdGrava_Click validates the fields, saves through sGravaLanc and reloads the grid; the EXCLUI
' toolbar button deletes the row loaded by Grid1_Click. All three operations share one oMovim
' object and the person code held in F_locCodPessoa.
Option Strict Off
Option Explicit On

Imports VBLibrary
Imports VB = Microsoft.VisualBasic
Partial Friend Class f76MovLancamento
    Inherits VB6Form
    '--
    Private oMovim As New o76Movimento
    '--
    Private lfModoEdicao As Short
    '--
    Private posFoco As Short
    ''' <summary>
    ''' Person code for the selected matrícula. Form_Load seeds it from F_movCodPessoa and the
    ''' matrícula lookups replace it. txMatric_KeyPress presets it to -1 so that a failed lookup is
    ''' detected.
    ''' </summary>
    Private F_locCodPessoa As Integer
    ''' <summary>
    ''' Set to the accepted matrícula number, and reset to 0 whenever the selection is cleared or
    ''' rejected.
    ''' </summary>
    Private F_locMatricula As Integer
    ''' <summary>
    ''' True only while Form_Load runs. It stops txMatric_Change from wiping the fields and
    ''' disabling the grid when Form_Load writes the initial matrícula.
    ''' </summary>
    Private lfLoading As Boolean
    '--
    Private sListaRubricas As String = ""
    Private sListaFolhas As String = ""


    '--------------------------------------------------------------------------
    Private Sub cmdGrava_Click() Handles cmdGrava.Click
        ' If the user lacks change privilege, the handler returns before anything on the form
        ' changes.
        If Not CR_f76ChecaUsrPriv(F_movUsrPriv, CRSegMgr80.crEnumPrivilegios.VG_ALTERACAO, 0) Then
            Exit Sub
        End If
        '--
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBB_GRAVA, CRToolBar80.crEnumTBBotaoStatus.TBB_DESLIGADO)
        '--
        If Not IsNumeric6(Me.txRub.Text) Or Val(txRub.Text) = 0 Then
            oErr.CR_Msg(47, 16, "Crítica")
            Me.txRub.SetFocus()
            Exit Sub
        End If
        '--
        If oModObj.CR_fGetRubNome(P_EmpRubrica, CShort(txRub.Text)) = "" Then
            oErr.CR_Msg(93, 16, "Crítica")
            Me.txRub.SetFocus()
            Exit Sub
        End If
        '--
        If oFAD.CR_fGetFolhaRubDef(CShort(txRub.Text), PC_sTpFolha, I_sArgRet) Then
            If I_sArgRet = "" Then
                oErr.CR_Msg(crMsgError.crERR_NAO_PERMITIDO, 16, "Folha: " & PC_sTpFolha)
                Me.txRub.SetFocus()
                Exit Sub
            End If
        End If
        ''--------------------------
        If Not IsDate6(txeDtLanc.Text) Then
            oErr.CR_Msg(22, 16, "Crítica: Data de Lançamento")
            Me.txeDtLanc.SetFocus()
            Exit Sub
        End If
        '--
        If Me.txCodLotac.Text = "" Then
            F_sCodLotacao = String6(17, "X")
        Else
            ' MetodoRateio 1 means the field holds a lotação code checked by name lookup. Any
            ' other value means it holds a GPS number, which must be numeric and have a name for
            ' the company. Form_Load sets lblLotGps and the grid header to match.
            If F_Opcoes.MetodoRateio = 1 Then
                If oModObj.CR_fGetNomeLotacao(P_EmpLotac, Me.txCodLotac.Text) = "" Then
                    oErr.CR_Msg(24, 16, "Crítica: Lotação")
                    Me.txCodLotac.SetFocus()
                    Exit Sub
                End If
            Else
                ' OrElse keeps CLng from running on text that is not numeric.
                If Not IsNumeric6(Me.txCodLotac.Text) OrElse oModObj.CR_fGetNomeGPS(HSIS.CodEmpresa, CLng(Me.txCodLotac.Text)) = "" Then
                    MsgBox6("GPS não cadastrada!", MsgBoxStyle.Critical, "Crítica")
                    Me.txCodLotac.SetFocus()
                    Exit Sub
                End If
            End If
            '--
            F_sCodLotacao = Me.txCodLotac.Text
        End If
        '--
        sGravaLanc()
        '--
        sMontaGrid()
        '--
        Me.txRub.Text = ""
        Me.txRef.Text = Format6(0.0, "#,##0.0000")
        Me.txVal.Text = Format6(0.0, "Fixed")
        '--
        If Me.chkFixDt.Value <> 1 Then
            Me.txeDtLanc.Text = ""
        End If
        '--
        Me.txRub.SetFocus()
        '--
    End Sub

    Private Sub cmdGrava_GotFocus() Handles cmdGrava.GotFocus
        ' The value 5 tells txeDtLanc_GotFocus that focus came back from the save button, so a
        ' fixed date sends it on to txVal.
        posFoco = 5
    End Sub


    '---------------------------------------------------------------------------
    Private Sub cmdPLst_Click(ByRef Index As Short)
        '---------------------
        Dim whereSQL As String = ""
        Dim sSql As String = ""
        Dim sRest As String = ""
        '--
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        '------------------
        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)
        Me.CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBB_GRAVA, _
                            CRToolBar80.crEnumTBBotaoStatus.TBB_DESLIGADO)
        '--
        PL1.Indice = Index
        Select Case Index
            Case 0 'Rubricas
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPL_SQL
                PL1.Titulo = "Rubricas"
                PL1.TituloCol1 = "Código"
                PL1.TituloCol2 = "Tipo"
                PL1.TituloCol3 = "Denominação"
                PL1.Campo1 = "rubCodigoRubrica"
                PL1.Campo2 = "rubTipo"
                PL1.Campo3 = "rubDenominacao"
                '--------------------------------------------------------------------------
                whereSQL = "RUBRICA R, TIPOFOLHA_RUBRICA TR"
                ' Single quotes are doubled so that each value sits inside one SQL literal; for
                ' example O'B becomes 'O''B'.
                whereSQL = whereSQL & " WHERE R.rubCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "'"
                whereSQL = whereSQL & " AND R.rubCodigoRubrica=TR.ttrCodigoRubrica"
                whereSQL = whereSQL & " AND TR.ttrTipoFolha='" & Replace(PC_sTpFolha, "'", "''") & "'"
                ' The join to TIPOFOLHA_RUBRICA limits the list to rubrics linked to sheet
                ' PC_sTpFolha, and only rubrics whose rubHabilitada is 0 or null are offered.
                whereSQL = whereSQL & " AND (R.rubHabilitada=0 or rubHabilitada is Null)"
                '--
                PL1.Sql = whereSQL
                PL1.SqlOrdCod = "ORDER BY R.rubCodigoRubrica ASC"
                PL1.SqlOrdAlfa = "ORDER BY R.rubDenominacao ASC"
            Case 1
                ' Clears the current person in the same way as txMatric_Change. The editing frame
                ' and grid stay disabled until PL1_Change accepts a new matrícula.
                Me.txNome.Text = ""
                Me.CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBB_GRAVA, _
                                        CRToolBar80.crEnumTBBotaoStatus.TBB_DESLIGADO)
                F_locMatricula = 0
                '------
                Me.txRub.Text = ""
                Me.txRef.Text = Format6(0.0, "#,##0.0000")
                Me.txVal.Text = Format6(0.0, "#,##0.00")
                '------
                Me.frEdicao.Enabled = False
                Me.Grid1.Enabled = False
                With Me.Grid1
                    .Rows = 1
                    ' Setting Rows to 1 first discards the old rows, so the regrown rows are
                    ' blank. The Double quotient is converted to an integer; for example a Height
                    ' of 2350 gives 10 rows, the header at row 0 plus 9 empty rows.
                    .Rows = (.Height / (235)) 'Altura da primeira linha + 1
                End With
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPL_MATRICULA
                PL1.Titulo = "Matrículas"
                ' Lists external matrículas that are not candidates, for this company, branch
                ' I_iNroFilial and grouping F_movCodAgrupMatr. Only people whose type is
                ' associated with sheet PC_sTpFolApr are included. The branch number is
                ' concatenated without quotes.
                sSql = "MATRICULA_EXTERNA,PESSOA_PESS,TIPOFOLHA_TIPOPESSOA, PESSOA_FUNC" & _
                        " WHERE mteCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                sSql = sSql & " and mteCodPessoa = pfuCodPessoa"
                sSql = sSql & " and mteNroFilial = " & I_iNroFilial
                sSql = sSql & " and mteCodAgrupMatr = '" & Replace(F_movCodAgrupMatr, "'", "''") & "'"
                sSql = sSql & " and mteCandidato =0"
                sSql = sSql & " and mteCodPessoa = pesCodPessoa"
                sSql = sSql & " and pesTipoPessoa = ttpTipoPessoa"
                sSql = sSql & " and ttpCodEmpresa = '" & Replace(P_EmpTpFolha, "'", "''") & "'"
                sSql = sSql & " and ttptipofolha = '" & Replace(PC_sTpFolApr, "'", "''") & "'"
                '----
                sRest = CR_GetSqlAplRestricao(HSIS.CodEmpresa, "mteNroFilial", _
                                                "pfuCodLotacao", CType(oModObj.CR_TipoRestricao _
                                                , crEnumTipoRestricao))
                '----  
                sSql = sSql & sRest
                '----  
                PL1.Sql = sSql
                ' When P_InsNumMatr is 1, branch 0 is passed instead of I_iNroFilial. PL1_Change
                ' and txMatric_KeyPress use the same expression for their lookups.
                PL1.MatrInicial = oModObj.CR_fGetMatrInicial(HSIS.CodEmpresa, CType(If(P_InsNumMatr <> 1, I_iNroFilial, 0), Short), I_iNroFilial, F_movCodAgrupMatr, 0, True)
                '----  
        End Select
        '--
        PL1.Ativa()
        '----------------
    End Sub


    '--------------------------------------------------------------------------------------------
    Private Sub CRTBAR1_Clicado(ByVal Button As VB6Button) Handles CRTBAR1.Clicado
        ' Only the SAI and EXCLUI keys are handled; any other key falls through to Sai_Rotina,
        ' which only resets the pointer.
        On Error GoTo Erro_Rotina
        '--------------------------------
        Select Case Button.Key
            Case "SAI"
                Unload6(Me)
                Exit Sub
                '--
            Case "EXCLUI"
                If Not CR_f76ChecaUsrPriv(F_movUsrPriv, CRSegMgr80.crEnumPrivilegios.VG_EXCLUSAO, 0) Then
                    Exit Sub
                End If
                Me.CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBB_GRAVA, _
                                        CRToolBar80.crEnumTBBotaoStatus.TBB_DESLIGADO)
                ' Any answer other than Yes cancels the deletion before any field is read.
                If oErr.CR_Msg(12, 292, "Confirmação") <> MsgBoxResult.Yes Then
                    Exit Sub
                End If
                Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
                ' Rebuilds the same 17-X marker that cmdGrava_Click stores, so a row showing a
                ' blank lotação is matched by its stored code.
                If Me.txCodLotac.Text = "" Then
                    F_sCodLotacao = String6(17, "X")
                Else
                    F_sCodLotacao = Me.txCodLotac.Text
                End If
                '--
                With oMovim
                    .CodEmpresa = HSIS.CodEmpresa
                    .CodPessoa = F_locCodPessoa
                    .DataCompetencia = PC_lCompetencia
                    .TipoFolhaSecund = PC_sTpFolha
                    .DtInicVigencial = PC_dDtIniVig
                    .DtLancamento = Me.txeDtLanc.Text
                    '----
                    .CodRubrica = CShort(Me.txRub.Text)
                    '----
                    .CodLotacao = F_sCodLotacao
                    ' LoteSet is also False in sMontaGrid before MontaSet.
                    .LoteSet = False
                    .Exclui()
                    ' A Retorno of 0 marks success. Only then is the grid reloaded and the audit
                    ' entry written, using the text still in the fields.
                    If .Retorno = 0 Then
                        sMontaGrid()
                        '--
                        oAudit.CR_Registra("Exclusão Movimento: " & _
                                            "Folha " & PC_sTpFolha & " / Rubrica " _
                                            & Me.txRub.Text & " / Ref. " & Me.txRef.Text _
                                            & " / Valor " & Me.txVal.Text & " / Matricula " & I_lNroMatricula)
                    Else
                        MsgBox6("Lançamento não excluído!", MsgBoxStyle.Critical, "Exclusão")
                    End If
                End With
                '------
                MousePointer = VBRUN.MousePointerConstants.vbDefault
                ' The pointer has already been reset here, so the handler exits before reaching
                ' Sai_Rotina.
                Exit Sub
        End Select
Sai_Rotina:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Erro_Rotina:
        ' After the error is shown, Resume Sai_Rotina restores the default pointer.
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume Sai_Rotina
        '--------------------------------------
    End Sub

    '-------------------------------------------------------------------------------
    Private Sub Form_Load() Handles MyBase.Load
        '-----------
        setaHelpContextID(Me)
        '-----------
        Me.Top = 45
        Me.Left = 45
        '------------------------------
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0020000")
        '--------------------------------------------------------------------------------------
        If PC_fFolhaFechada Then
            Me.frEdicao.Enabled = False
            Me.cmdPlst(1).Enabled = False
            Me.txMatric.Enabled = False
        Else
            Me.frEdicao.Enabled = True
        End If
        '--
        lfLoading = True
        '--
        oFAD.CR_fGetOpcaoModulo(MODULOS.mdlREMUNERACAO, OPCOES_LANTALIA.MOV_LISTA_RUBRICAS, sListaRubricas)
        oFAD.CR_fGetOpcaoModulo(MODULOS.mdlREMUNERACAO, OPCOES_LANTALIA.MOV_LISTA_FOLHAS, sListaFolhas)
        If F_Opcoes.MetodoRateio = 1 Then
            Me.lblLotGps.Caption = "Lotação"
        Else
            Me.lblLotGps.Caption = "GPS"
        End If
        '--
        SetaConexao(oMovim.BD)
        oMovim.TipoBanco = HSIS.BDClasse
        '--
        F_locCodPessoa = F_movCodPessoa
        F_locMatricula = F_movMatricula
        Me.lblTitulo.Caption = "Lançamentos Folha:" & "[" & F_sDenom & "]"
        Me.txMatric.Text = CStr(I_lNroMatricula)
        Me.txNome.Text = I_sNomePessoa
        '----
        Me.txeDtLanc.Text = Format6(Now, "dd/mm/yyyy")
        Me.chkFixDt.Value = 1
        '---
        Me.chkSomaMov.Value = F_fSetModoMovimento(crEnumOpRegistry.cr0LeRegistry, 0)
        '--
        With Me.Grid1
            ' Row count follows the control height: a Height of 2300 gives 2300/230 + 1 = 11 rows,
            ' with row 0 as the header.
            .Rows = (.Height / (230)) + 1 'Número de linhas possíveis no grid
            .Cols = 7
            '--
            .FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            '--
            .ColWidth(0) = 550 '" Ord ")
            .ColWidth(1) = 900 '" Rubrica ")
            .ColWidth(2) = 2500 '" Denominação   ")
            .ColWidth(3) = 1800 '" Referência ")
            .ColWidth(4) = 2000 '" Valor ")
            .ColWidth(5) = 1250 '" Data ")
            .ColWidth(6) = 2230 '" Lotação ")
            '--
            .Row = 0
            '--
            .Col = 0
            .Text = "Ord"
            .Col = 1
            .Text = "Rubrica"
            .Col = 2
            .Text = "Denominação"
            .Col = 3
            .Text = "Referência"
            .Col = 4
            .Text = "Valor"
            .Col = 5
            .Text = "Data"
            .Col = 6
            ' The header follows the same MetodoRateio choice as lblLotGps.
            If F_Opcoes.MetodoRateio = 1 Then
                .Text = "Lotação"
            Else
                .Text = "GPS"
            End If
        End With
        '------
        Me.txRef.Text = Format6(0.0, "#,##0.0000")
        Me.txVal.Text = Format6(0.0, "Fixed")
        '------
        If F_iTrataFracaoMinuto = 2 Then
            Me.Label15.Caption = "Centésimos"
        Else
            Me.Label15.Caption = "Minutos"
        End If
        ' Loads the entries of the starting person before lfLoading is cleared.
        sMontaGrid()
        ''------------------------------------------
        lfLoading = False
        oAudit.CR_Registra("Entrada Movimento - Universal/Lançamentos")
        '--------------------------------------
    End Sub

    '-----------------------------------------------------------------------------
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        '--------------------------------------
    End Sub
    ''' <summary>
    ''' Copies the fields and the module context into oMovim and saves one entry. Callers must have
    ''' validated the rubric and date and set F_sCodLotacao, as cmdGrava_Click does. The record is
    ''' saved only if no movement already exists for that person, secondary sheet, competence and
    ''' rubric.
    ''' </summary>
    Private Sub sGravaLanc()
        '--------------------
        On Error GoTo Erro_Rotina
        '--
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        '--
        With oMovim
            .NomeFolha = oModObj.CR_fGetNomeFolha(P_EmpTpFolha, PC_sTpFolha)
            .ListaRubricas = sListaRubricas
            .ListaFolhas = sListaFolhas
            .CodUsuario = HSIS.UsrNome
            '-----------------
            If (Me.txRef.Text <> 0) And (F_iTrataFracaoMinuto = 1) Then
                If F_fRubRefHora(CShort(Me.txRub.Text)) Then
                    Me.txRef.Text = oLib.CR_fConvMinParaCents(CDbl(Me.txRef.Text))
                End If
            End If
            '----
            .CodEmpresa = HSIS.CodEmpresa
            .CodPessoa = F_locCodPessoa
            ' The main sheet is the trimmed PC_sTpFolApr, and the secondary sheet is PC_sTpFolha,
            ' which sMontaGrid and the deletion also use as their key.
            .TipoFolha = (Trim(PC_sTpFolApr))
            .TipoFolhaSecund = PC_sTpFolha
            ''----
            .DataCompetencia = PC_lCompetencia
            .DtInicVigencial = PC_dDtIniVig
            '----
            .CodRubrica = CShort(Me.txRub.Text)
            ' Sequence and record numbers are 0 for a new entry; NroRegistro is set to 0 further
            ' down.
            .NroSequencial = 0
            .DtLancamento = Me.txeDtLanc.Text
            .CodLotacao = F_sCodLotacao
            .CodCentroCusto = ""
            .NroMatrExterno = I_lNroMatricula
            .DtFimVigencia = PC_dDtFimVig
            '----
            .NroFilial = I_iNroFilial
            .Valor = CDbl(Me.txVal.Text)
            .Referencia = CDbl(Me.txRef.Text)
            .NroRegistro = 0
            '-------------
            If Trim(.Reserva) = "" Then
                If vSizeMovReserva = 30 Then
                    .Reserva = Space(20) & VB.Right(HSIS.UsrNome, 10)
                Else
                    .Reserva = Space(20) & HSIS.UsrNome
                End If
            Else
                If vSizeMovReserva = 30 Then
                    ' The existing prefix is cut to 20 characters and padded back to exactly 20;
                    ' for example "ABC" becomes "ABC" plus 17 spaces before the name.
                    .Reserva = VB.Left(.Reserva, 20) & _
                                Space(20 - Len6(VB.Left(.Reserva, 20))) & VB.Right(HSIS.UsrNome, 10)
                Else
                    .Reserva = VB.Left(.Reserva, 20) & _
                                Space(20 - Len6(VB.Left(.Reserva, 20))) & HSIS.UsrNome
                End If
            End If
            .IdentProces = ""
            '----
            If chkSomaMov.Value = 1 Then
                .SomaMovim = True
            Else
                .SomaMovim = False
            End If
            '
            If Not F_fExisteMovimento(oMovim.CodPessoa, oMovim.TipoFolhaSecund, ByVal6(oMovim.DataCompetencia), ByVal6(oMovim.CodRubrica)) Then
                .Salva()
                ' The audit entry is written only when Salva returns 0, and it includes the
                ' reference after any conversion above.
                If .Retorno = 0 Then
                    oAudit.CR_Registra("Digitação Movimento: " & _
                                        "Folha " & PC_sTpFolha & " / Rubrica " _
                                        & Me.txRub.Text & " / Ref. " & Me.txRef.Text _
                                        & " / Valor " & Me.txVal.Text & " / Matricula " _
                                        & I_lNroMatricula & " Compet.: " & oMovim.DataCompetencia)
                End If
            End If
        End With
        '------
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Erro_Rotina:
        ' There is no Resume, so the procedure ends after reporting and cmdGrava_Click carries on
        ' with sMontaGrid.
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Gravação de Lançamento")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        '--------------------------------------------------
    End Sub

    ''' <summary>
    ''' Reloads the grid with every movement of F_locCodPessoa for the current company, competence,
    ''' secondary sheet and validity start. It opens the set with MontaSet, writes one row per
    ''' record, and moves on with LeProximo until Retorno is no longer 0.
    ''' </summary>
    Private Sub sMontaGrid()
        '-----------------
        Dim LinAtual As Short
        '--
        On Error GoTo Erro_Rotina
        '-------------------
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        '------------------------------------
        With Me.Grid1
            ' Shrinking to 1 row wipes the previous listing before the grid is regrown to fit the
            ' height.
            .Rows = 1
            .Rows = (.Height / (235))
        End With
        ''-
        With oMovim
            '-------------
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
            '--
            .CodEmpresa = HSIS.CodEmpresa
            .CodPessoa = F_locCodPessoa
            .DataCompetencia = PC_lCompetencia
            .TipoFolhaSecund = PC_sTpFolha
            .DtInicVigencial = PC_dDtIniVig
            .LoteSet = False
            '--
            '--Default
            .MontaSet()
            '--
            LinAtual = 1
            '--
            Do While .Retorno = 0
                '---
                Me.Grid1.Row = LinAtual
                '--
                Me.Grid1.Col = 0
                ' The Ord cell gets the 1-based row number, right-aligned to 4 characters.
                ' Grid1_Click uses an empty Ord cell to recognise a blank row.
                Me.Grid1.Text = oLib.CR_fAjustaDireita(CStr(LinAtual), 4, "")
                '--
                Me.Grid1.Col = 1
                Me.Grid1.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                Me.Grid1.Text = CStr(.CodRubrica)
                '--
                Me.Grid1.Col = 2
                Me.Grid1.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                Me.Grid1.Text = .NomeRubrica
                '--
                Me.Grid1.Col = 3
                Me.Grid1.ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                Me.Grid1.Text = Format6(.Referencia, "#,##0.0000")
                '--
                Me.Grid1.Col = 4
                Me.Grid1.ColAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                Me.Grid1.Text = Format6(.Valor, "#,###,##0.00")
                '--
                Me.Grid1.Col = 5
                Me.Grid1.ColAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                Me.Grid1.Text = .DtLancamento
                '-----------------
                Me.Grid1.Col = 6
                Me.Grid1.ColAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                ' Codes starting with six X characters are the no-lotação marker and are shown as
                ' blank.
                If VB.Left(.CodLotacao, 6) = "XXXXXX" Then
                    Me.Grid1.Text = ""
                Else
                    Me.Grid1.Text = .CodLotacao
                End If
                '--
                LinAtual = LinAtual + 1
                ' The grid grows one row at a time when needed. With 10 rows (0 to 9), after the
                ' ninth record LinAtual is 10, which is greater than 9, so Rows becomes 11.
                If LinAtual > Grid1.Rows - 1 Then
                    Me.Grid1.Rows = LinAtual + 1
                End If
                .LeProximo()
                '--
            Loop
            '--
        End With
        '--------------------------
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Erro_Rotina:
        ' Only the NextResume action resumes at the statement after the error; any other action
        ' resets the pointer and ends the reload.
        Select Case oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
            Case crEnumErroAcao.crErr_NextResume
                Resume Next
        End Select
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        '--------------------------------------
    End Sub

    '---------------------------------------------------------------------------------
    Private Sub Grid1_Click() Handles Grid1.Click
        '------------------
        On Error Resume Next
        '-------------------
        Me.Grid1.Col = 0
        ' A blank Ord cell means an empty row, so the fields are reset for a new entry and save
        ' stays off.
        If Me.Grid1.Text = "" Then
            '--Inclusão
            Me.CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBB_GRAVA, _
                                    CRToolBar80.crEnumTBBotaoStatus.TBB_DESLIGADO)
            '----------
            Me.txRub.Text = ""
            Me.txRef.Text = Format6(0.0, "#,##0.0000")
            Me.txVal.Text = Format6(0.0, "#,##0.00")
            '----------

            Me.txRub.SetFocus()

        ElseIf Not (PC_fFolhaFechada) Then
            ' Save is enabled only for an existing row on an open sheet. The row's cells are
            ' copied back as formatted text, and a blank lotação cell leaves txCodLotac empty,
            ' which becomes the 17-X marker on save or delete.
            Me.CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBB_GRAVA, CRToolBar80.crEnumTBBotaoStatus.TBB_LIGADO)
            Me.Grid1.Col = 1
            Me.txRub.Text = Me.Grid1.Text
            Me.Grid1.Col = 3
            Me.txRef.Text = Me.Grid1.Text
            Me.Grid1.Col = 4
            Me.txVal.Text = Me.Grid1.Text
            '--------------------------------------------------
            Me.Grid1.Col = 5
            Me.txeDtLanc.Text = Me.Grid1.Text
            Me.Grid1.Col = 6
            Me.txCodLotac.Text = Me.Grid1.Text
            ' Setting Col to 0 and ColSel to the last column highlights the whole row.
            Me.Grid1.HighLight = True
            Me.Grid1.Col = 0
            Me.Grid1.ColSel = Me.Grid1.Cols - 1
            '--------------------------
            Me.cmdGrava.SetFocus()
        Else
            ' A row clicked while the sheet is closed only shows a message; no fields are filled.
            oErr.CR_Msg(462, 16, "Lançamentos")
        End If
        '--------------------------------------
    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        '---------
        Dim iFilial As Short
        Dim sTlot As String = ""
        Dim sTpPess As String = ""
        Dim sMotAfast As String = ""
        Dim sDesMotAfast As String = ""
        '--
        If Status = False Then
            If Indice = 0 Then
                Me.txRub.Text = ""
            End If
            '--
            MousePointer = VBRUN.MousePointerConstants.vbDefault
            '--
            Exit Sub
        End If
        '--
        Select Case Indice
            Case 0
                ' The rubric code is taken without the checks in txRub_KeyPress; cmdGrava_Click
                ' repeats the existence and sheet checks.
                Me.txRub.Text = PL1.Retorno1
                Me.txRef.SetFocus()
            Case 1
                ' Writing txMatric runs txMatric_Change, which clears the fields and disables the
                ' grid until this branch enables them again.
                Me.txMatric.Text = CStr(PL1.Retorno1)
                F_locCodPessoa = oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, CType(If(P_InsNumMatr <> 1, I_iNroFilial, 0), Short), F_movCodAgrupMatr, 0, CLng(Me.txMatric.Text), 1, 2)
                iFilial = oModObj.CR_fGetFilialPessoa(F_locCodPessoa)
                sTlot = oModObj.CR_fGetCodLotPessoa(F_locCodPessoa)
                sTpPess = oModObj.CR_fGetTipoPessoa(F_locCodPessoa)
                '----
                If Not CR_GetAcessoLotacao(HSIS.CodEmpresa, CStr(iFilial), sTlot, CType(oModObj.CR_TipoRestricao, crEnumTipoRestricao)) Then
                    oErr.CR_Msg(560, 16, "Crítica")
                    Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
                    Me.txMatric.Text = ""
                    Me.txNome.Text = ""
                    Me.txMatric.SetFocus()
                    F_locMatricula = 0
                    Exit Sub
                    '--
                End If
                '--Tipo de pessoa
                If Not CR_GetAcessoTipoPessoa(sTpPess, CType(oModObj.CR_TipoRestricao, crEnumTipoRestricao)) Then
                    MsgBox6("Tipo de pessoa não liberado para acesso! Contate o administrador do sistema.", MsgBoxStyle.Critical, "Crítica")
                    Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
                    Me.txMatric.Text = ""
                    Me.txNome.Text = ""
                    Me.txMatric.SetFocus()
                    F_locMatricula = 0
                    Exit Sub
                End If
                ' A last situation of "03" only shows a warning; the selection continues.
                If Trim(oModObj.CR_fGetUltSitPessoa(F_locCodPessoa)) = "03" Then
                    oErr.CR_Msg(crMsgError.crERR_PESSOA_INATIVA, 64, "Crítica")
                End If
                '------------------------------
                If oModObj.CR_f77SePessTemAfast(F_locCodPessoa, PC_dDtIniVig, PC_dDtFimVig, sMotAfast, sDesMotAfast) = 1 Then
                    MsgBox6("Movimento para colaborador com afastamento (" & sMotAfast & "-" & sDesMotAfast & ")!" & vbNewLine, MsgBoxStyle.Information, "Crítica")
                End If
                '---
                Me.txNome.Text = PL1.Retorno2
                F_locMatricula = CInt(Me.txMatric.Text)
                Me.frEdicao.Enabled = True
                Me.Grid1.Enabled = True
                sMontaGrid()
        End Select
        '--
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        '--------------------------------------
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        ' Picklist errors go to oErr, and the pointer is reset here because cmdPLst_Click left the
        ' hourglass on.
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        '--------------------------------------------------------------------------    
    End Sub

    '--------------------------------------------------------------------------
    Private Sub txMatric_Change() Handles txMatric.Change
        '--------------
        If Not lfLoading Then
            ' Any edit after loading invalidates the current person: save, the editing frame and
            ' the grid are disabled until a matrícula is accepted again.
            Me.txNome.Text = ""
            Me.CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBB_GRAVA, _
                        CRToolBar80.crEnumTBBotaoStatus.TBB_DESLIGADO)
            F_locMatricula = 0
            '------
            Me.txRub.Text = ""
            Me.txRef.Text = Format6(0.0, "#,##0.0000")
            Me.txVal.Text = Format6(0.0, "#,##0.00")
            '------
            Me.frEdicao.Enabled = False
            Me.Grid1.Enabled = False
            With Me.Grid1
                .Rows = 1
                .Rows = (.Height / (235)) 'Altura da primeira linha + 1
            End With
        End If
        '--------------------------------------------------------------------
    End Sub

    '-----------------------------------------------------------------------
    Private Sub txMatric_KeyPress(ByRef KeyAscii As Short) Handles txMatric.KeyPress
        '---------------
        Dim ret As Short
        Dim iFilial As Short
        Dim sTlot As String = "", sSitPessoa As String = ""
        Dim sTpPess As String = ""
        Dim sMotAfast As String = ""
        Dim sDesMotAfast As String = ""
        '--
        On Error Resume Next
        ' Only Enter is acted on. Setting KeyAscii to 0 discards the keystroke.
        If KeyAscii = 13 Then
            KeyAscii = 0
            If Not IsNumeric6(Me.txMatric.Text) Or Val(Me.txMatric.Text) = 0 Then
                ret = oErr.CR_Msg(24, 16, "Crítica")
                Me.txMatric.Text = ""
                Me.txNome.Text = ""
                Me.txMatric.SetFocus()
            Else
                ' The -1 preset matters because On Error Resume Next is active: if the lookup
                ' raises an error, the value stays -1 and is handled as not found.
                F_locCodPessoa = -1
                F_locCodPessoa = oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, CType(If(P_InsNumMatr <> 1, I_iNroFilial, 0), Short), F_movCodAgrupMatr, CType(0, Short), CLng(Me.txMatric.Text), CType(1, Short), 2)
                If F_locCodPessoa = -1 Then
                    'Se não achou é angariação
                    ret = oErr.CR_Msg(128, 16, "Crítica")
                    Me.txMatric.Text = ""
                    Me.txNome.Text = ""
                    Me.txMatric.SetFocus()
                    F_locMatricula = 0
                Else
                    iFilial = oModObj.CR_fGetFilialPessoa(F_locCodPessoa)
                    sTlot = oModObj.CR_fGetCodLotPessoa(F_locCodPessoa)
                    sTpPess = oModObj.CR_fGetTipoPessoa(F_locCodPessoa)
                    '--Restrição de lotação
                    If Not CR_GetAcessoLotacao(HSIS.CodEmpresa, CStr(iFilial), sTlot, CType(oModObj.CR_TipoRestricao, crEnumTipoRestricao)) Then
                        ret = oErr.CR_Msg(crMsgError.crERR_COLABORADOR_NAO_LIBERADO_ACESSO, 16, "Crítica") 'Mesma mensagem do 18003-Matr. não liberada
                        Me.txMatric.Text = ""
                        Me.txNome.Text = ""
                        Me.txMatric.SetFocus()
                        F_locMatricula = 0
                        Exit Sub
                        '--
                    End If
                    '--Restrição por tipo de pessoa
                    If Not CR_GetAcessoTipoPessoa(sTpPess, CType(oModObj.CR_TipoRestricao, crEnumTipoRestricao)) Then
                        MsgBox6("Tipo de pessoa não liberado para acesso! Contate o administrador do sistema.", MsgBoxStyle.Critical, "Crítica")
                        Me.txMatric.Text = ""
                        Me.txNome.Text = ""
                        Me.txMatric.SetFocus()
                        F_locMatricula = 0
                        Exit Sub
                        '--
                    End If
                    sSitPessoa = oModObj.CR_fGetUltSitPessoa(F_locCodPessoa)
                    If Trim(sSitPessoa) = "03" Then
                        ret = oErr.CR_Msg(crMsgError.crERR_PESSOA_INATIVA, 64, "Crítica")
                    End If
                    '------------------------------
                    ret = oModObj.CR_f77SePessTemAfast(F_locCodPessoa, PC_dDtIniVig, PC_dDtFimVig, sMotAfast, sDesMotAfast)
                    If ret = 1 Then
                        MsgBox6("Movimento para colaborador com afastamento (" & sMotAfast & "-" & sDesMotAfast & ")!" & vbNewLine, MsgBoxStyle.Information, "Crítica")
                    End If
                    '------------ 
                    ret = oModObj.CR_fVerifTpPessFolha(F_locCodPessoa, P_EmpTpFolha, PC_sTpFolApr)
                    If ret = -1 Then
                        MsgBox6("O tipo de pessoa do colaborador não está associado a esta folha!", MsgBoxStyle.Critical, "Crítica")
                        Me.txMatric.Text = ""
                        Me.txNome.Text = ""
                        Me.txMatric.SetFocus()
                        F_locMatricula = 0
                        Exit Sub
                    End If
                    Me.txNome.Text = oModObj.CR_fGetNomePessoa(F_locCodPessoa)
                    F_locMatricula = CInt(Me.txMatric.Text)
                    '--
                    If P_InsNumMatr = 1 Then
                        ret = oModObj.CR_fGetFilialPessoa(F_locCodPessoa)
                        If ret = -1 Then
                            ret = oErr.CR_Msg(crMsgError.crERR_MATR_FILIAL_INVALIDA, 16, "Crítica")
                            Me.txMatric.Text = ""
                            Me.txNome.Text = ""
                            Me.txMatric.SetFocus()
                            F_locMatricula = 0
                            Exit Sub
                        End If
                    End If
                    '-------
                    Me.frEdicao.Enabled = True
                    Me.Grid1.Enabled = True
                    sMontaGrid()
                End If
            End If
        End If
        '--
    End Sub

    '-------------------------------------------------------------------------------------
    Private Sub txCodLotac_GotFocus() Handles txCodLotac.GotFocus
        posFoco = 4
        ' Selecting all the text makes the next keystroke replace the code.
        Me.txCodLotac.SelStart = 0
        Me.txCodLotac.SelLength = Len6(Me.txCodLotac.Text)
    End Sub
    Private Sub txCodLotac_KeyPress(ByRef KeyAscii As Short) Handles txCodLotac.KeyPress
        '------------------
        If KeyAscii = 13 Then
            KeyAscii = 0
            If F_Opcoes.MetodoRateio = 1 Then
                ' An empty code passes, because cmdGrava_Click stores it as the 17-X marker. A
                ' non-empty code gets the same lotação or GPS test used at save time.
                If Trim(Me.txCodLotac.Text) <> "" Then
                    If oModObj.CR_fGetNomeLotacao(P_EmpLotac, Me.txCodLotac.Text) = "" Then
                        oErr.CR_Msg(311, 16, "Crítica")
                        Me.txCodLotac.SetFocus()
                        Exit Sub
                    End If
                End If
            Else
                If Trim(Me.txCodLotac.Text) <> "" Then
                    If Not IsNumeric6(Me.txCodLotac.Text) OrElse oModObj.CR_fGetNomeGPS(HSIS.CodEmpresa, CLng(Me.txCodLotac.Text)) = "" Then
                        MsgBox6("GPS não cadastrada!", MsgBoxStyle.Critical, "Crítica")
                        Me.txCodLotac.SetFocus()
                        Exit Sub
                    End If
                End If
            End If
            Me.cmdGrava.SetFocus()
        End If
        '--------------------------------------
    End Sub


    '-------------------------------------------------------------------------------
    Private Sub txeDtLanc_GotFocus() Handles txeDtLanc.GotFocus
        ' Under Option Strict Off, And is bitwise: checked (1) And True (-1) gives 1, which is
        ' treated as true, while unchecked (0) gives 0. When the date is fixed and valid, focus
        ' moves forward from txVal (posFoco 2) or back from cmdGrava (posFoco 5).
        If Me.chkFixDt.Value And IsDate6(Me.txeDtLanc.Text) Then
            Select Case posFoco
                Case 2
                    Me.txCodLotac.SetFocus()
                    Exit Sub
                Case 5
                    Me.txVal.SetFocus()
                    Exit Sub
            End Select
        End If
        ' The mask applies only while the field is being edited; the KeyPress and LostFocus
        ' handlers remove it so the text is read without it.
        Me.txeDtLanc.Mask = "##/##/####"
        Me.txeDtLanc.SelStart = 0
        Me.txeDtLanc.SelLength = Len6(Me.txeDtLanc.Text)
        '--------------------------------------
    End Sub
    Private Sub txeDtLanc_KeyPress(ByRef KeyAscii As Short) Handles txeDtLanc.KeyPress
        If KeyAscii = 13 Then
            KeyAscii = 0
            Me.txeDtLanc.Mask = ""
            If Not IsDate6(Me.txeDtLanc.Text) Then
                ' A date that does not parse is replaced with today's date, so Enter always moves
                ' on to the lotação field.
                Me.txeDtLanc.Text = Format6(Now, "dd/mm/yyyy")
            End If
            Me.txCodLotac.SetFocus()
        End If
        '--------------------------------------
    End Sub
    Private Sub txeDtLanc_LostFocus() Handles txeDtLanc.LostFocus
        Me.txeDtLanc.Mask = ""
        ' After leaving the field, it holds either a valid date or today's date.
        If Not IsDate6(Me.txeDtLanc.Text) Then
            Me.txeDtLanc.Text = Format6(Now, "dd/mm/yyyy")
        End If
        '------------------
    End Sub

    Private Sub txRef_GotFocus() Handles txRef.GotFocus
        posFoco = 1
        Me.txRef.SelStart = 0
        Me.txRef.SelLength = Len6(Me.txRef.Text)
    End Sub
    Private Sub txRef_KeyPress(ByRef KeyAscii As Short) Handles txRef.KeyPress
        ' A typed period becomes a comma, so the number is entered with a comma as its decimal
        ' separator.
        If KeyAscii = Asc(".") Then
            KeyAscii = Asc(",")
        End If
        '---
        If KeyAscii = 13 Then
            KeyAscii = 0
            If Not IsNumeric6(Me.txRef.Text) Then
                ' Text that is not numeric is replaced by 0 before formatting, so the field always
                ' ends with a formatted number.
                Me.txRef.Text = 0
            End If
            Me.txRef.Text = Format6(Me.txRef.Text, "#,##0.0000")
            Me.txVal.SetFocus()
        End If
        '--------------------------------------
    End Sub
    Private Sub txRef_LostFocus() Handles txRef.LostFocus
        ' Same normalisation as on Enter, so clicking away also leaves a formatted number.
        If Not IsNumeric6(Me.txRef.Text) Then
            Me.txRef.Text = 0
        End If
        Me.txRef.Text = Format6(Me.txRef.Text, "#,##0.0000")
        '--------------------------------------
    End Sub

    Private Sub txRub_GotFocus() Handles txRub.GotFocus
        ' Setting posFoco to 0 means a later visit to the date field is not skipped.
        posFoco = 0
    End Sub

    Private Sub txRub_KeyPress(ByRef KeyAscii As Short) Handles txRub.KeyPress
        '--
        If KeyAscii = 13 And Not (Trim(Me.txRub.Text) = "") Then
            KeyAscii = 0
            If Not IsNumeric6(Me.txRub.Text) Or Val(Me.txRub.Text) = 0 Then
                oErr.CR_Msg(47, 16, "Crítica")
                Exit Sub
            End If
            If Not oModObj.CR_fExisteRubrica(P_EmpRubrica, CShort(Me.txRub.Text)) Then
                oErr.CR_Msg(93, 16, "Crítica")
                Me.txRub.Text = ""
                Exit Sub
            End If
            '---
            oModObj.CR_CodEmpTabela = P_EmpRubrica 'Controle de empresa liberada para acesso ao cadastro de rubrica
            '-----
            If oModObj.CR_fRubFixa(CShort(Me.txRub.Text)) = crEnumTipoRubrica.crTP_REPOUSO Then 'Rubrica desabilitada
                '--
                MsgBox("Rubrica Desabilitada!", MsgBoxStyle.Critical, "Crítica")
                Me.txRub.Text = ""
                Exit Sub
            End If
            '-----
            If oFAD.CR_fGetFolhaRubDef(CShort(Me.txRub.Text), PC_sTpFolha, I_sArgRet) Then
                If I_sArgRet = "" Then
                    oErr.CR_Msg(crMsgError.crERR_NAO_PERMITIDO, 16, "Folha: " & PC_sTpFolha)
                    Me.txRub.SetFocus()
                    Exit Sub
                End If
            End If
            ' Focus moves to the reference field only after every rubric check has passed.
            Me.txRef.SetFocus()
        End If
        '-------------------------------------------------------------------------------------------------------
    End Sub

    Private Sub txVal_Change() Handles txVal.Change
    End Sub

    Private Sub txVal_GotFocus() Handles txVal.GotFocus
        ' The value 2 lets txeDtLanc_GotFocus send focus forward to txCodLotac when the date is
        ' fixed.
        posFoco = 2
        Me.txVal.SelStart = 0
        Me.txVal.SelLength = Len6(Me.txVal.Text)
    End Sub

    Private Sub txVal_KeyPress(ByRef KeyAscii As Short) Handles txVal.KeyPress
        ' Only digits, comma, minus, backspace (8) and Enter (13) get through; a period becomes a
        ' comma, and any other key beeps and is discarded.
        Select Case KeyAscii
            Case Asc(".")
                KeyAscii = Asc(",")
            Case 8, 13, Asc(","), Asc("-"), Asc("0") To Asc("9")
                KeyAscii = KeyAscii
            Case Else
                Beep()
                KeyAscii = 0
        End Select
        '--
        If KeyAscii = 13 Then
            KeyAscii = 0
            Me.txVal.Text = Format6(Me.txVal.Text, "Fixed")
            ' Follows the same rule as txeDtLanc_GotFocus: a fixed, valid date is skipped and
            ' focus goes straight to the lotação field.
            If Me.chkFixDt.Value = 1 And IsDate6(Me.txeDtLanc.Text) Then
                Me.txCodLotac.SetFocus()
            Else
                Me.txeDtLanc.SetFocus()
            End If
        End If
        '--------------------------------------
    End Sub

    Private Sub txVal_LostFocus() Handles txVal.LostFocus
        ' Text that is not numeric becomes 0, then the value is shown with thousands separators
        ' and two decimals.
        If Not IsNumeric6(Me.txVal.Text) Then
            Me.txVal.Text = 0
        End If
        Me.txVal.Text = Format6(Me.txVal.Text, "#,##0.00")
        '--------------------------------------
    End Sub
    ' Grava no registry a escolha "Substitui lançamento", lida de volta ao abrir o movimento.
    Private Sub chkSomaMov_Click()
        ' The stored value is what Form_Load reads back into chkSomaMov, and sGravaLanc maps it to
        ' SomaMovim on the next save.
        F_REM.F_fSetModoMovimento(crEnumOpRegistry.cr1GravaRegistry, chkSomaMov.Value)
    End Sub

End Class
