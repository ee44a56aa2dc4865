' Payroll movement entry form. The user picks a branch and a person type, then types the posting
' date, allocation (lotação or GPS, depending on F_Opcoes.MetodoRateio), registration, rubric,
' reference, value and an optional repeat count. Each field is validated on Enter in its KeyPress
' handler, and then sSetFoco moves focus to the next field whose keep box in chkCmp is unchecked.
' The PL1 picklist is set up in cmdPLst_Click and returns its choice through PL1_Change, which
' fills the same fields. Saving runs cmdGrava_Click, then fCritica, then sGravaLanc, which writes
' one oMovim record for the current competence plus one for each following month when the repeat
' count is above one, taking those months' dates from oParCalc. The flags vM and vR let fCritica
' skip checks already passed on Enter, and lfLoading stops sSetDefault from moving focus while the
' form is being set up.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports CRSegMgr80
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods
Imports VBLibrary.VB6ArrayMethods

Partial Friend Class f76MovUniversal
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Nonzero while controls are being filled programmatically; sSetDefault and chkCmp_Click skip
    ''' their SetFocus calls while it is set, so setup code does not pull focus around.
    ''' </summary>
    Dim lfLoading As Short
    ''' <summary>
    ''' D1 and D2 receive the period start and end as mm/dd/yyyy strings each time Form_Activate
    ''' runs.
    ''' </summary>
    Dim D1, D2, d3 As Object 'INI e FIM da vigencia
    ''' <summary>
    ''' Set to -1 only after txMatric_KeyPress has accepted the registration, and reset to 0 on
    ''' every key typed there. fCritica tests Not vM, so only -1 skips the registration checks: Not
    ''' -1 is 0, but Not 0 is -1.
    ''' </summary>
    Dim vM As Short 'existe matricula
    ''' <summary>
    ''' Same rule as vM, for the rubric code: txCodRub_KeyPress sets it to -1 after all checks pass
    ''' and resets it on any key, so an edited code is checked again on save.
    ''' </summary>
    Dim vR As Short 'existe rubrica
    ''' <summary>
    ''' Privilege key loaded in Form_Load; it is checked before saving and printing and handed to
    ''' the posting form through F_movUsrPriv.
    ''' </summary>
    Private lsUsrPrivInd As String = ""
    ''' <summary>
    ''' Record object that is reused for every save: its connection and database type are set once
    ''' in Form_Load, and sGravaLanc rewrites its fields for the base entry and for each replica.
    ''' </summary>
    Private oMovim As New o76Movimento
    ''' <summary>
    ''' Used only by sGravaLanc to look up the calculation parameters, and so the validity dates, of
    ''' each month a replicated entry goes to.
    ''' </summary>
    Private oParCalc As New o77ParametroCalculo
    ''' <summary>
    ''' Filled from module options by CR_fGetOpcaoModulo in Form_Load and copied to oMovim before
    ''' each save, together with sListaFolhas below.
    ''' </summary>
    Private sListaRubricas As String = ""
    Private sListaFolhas As String = ""

    Private Sub cbFilial_Click() Handles cbFilial.Click
        ' ItemData carries the branch number behind the displayed text; this global is the branch
        ' used by the registration lookups, picklists and the saved record.
        I_iNroFilial = CShort(cbFilial.ItemData(cbFilial.ListIndex))
    End Sub

    Private Sub cbFilial_GotFocus() Handles cbFilial.GotFocus
        ' Clears the entry fields when the branch combo gets focus; lfLoading is raised around the
        ' call so sSetDefault does not move focus away from the combo.
        lfLoading = True
        sSetDefault()
        lfLoading = False
    End Sub

    Private Sub cbTpPess_Click() Handles cbTpPess.Click
        Dim lstpPess As String = ""
        Dim Tam As Short
        Dim vCatmp As Short

        'Apaga campos do form
        sSetDefault()
        ' The combo text has the form "code-description", and only the code before the first
        ' hyphen is kept: "01-Staff" gives Tam 3 and code "01". The text must contain a hyphen,
        ' because with none Tam is 0 and VB.Left gets -1, which raises an error.
        lstpPess = cbTpPess.Text
        Tam = InStr(lstpPess, "-")
        lstpPess = VB.Left(lstpPess, Tam - 1)
        ' Looks up the registration grouping for this person type into F_movCodAgrupMatr, which
        ' the registration lookups and the registration picklist filter by.
        vCatmp = oFAD.CR_fGetAgrupMatricula(lstpPess, F_movCodAgrupMatr)
        PC_sTipoPessoa = lstpPess
    End Sub

    Private Sub chkCmp_Click(ByRef Index As Short)
        ' Clicking a keep box moves focus to its field (0 date, 1 allocation, 2 registration, 3
        ' rubric, 4 reference, 5 value), except while the form is loading.
        If lfLoading = 0 Then
            Select Case Index
                Case 0
                    txeDtLanc.SetFocus()
                Case 1
                    txLotac.SetFocus()
                Case 2
                    txMatric.SetFocus()
                Case 3
                    txCodRub.SetFocus()
                Case 4
                    txRef.SetFocus()
                Case 5 'valor
                    txVal.SetFocus()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Saves only when the period is open and the user holds the alter privilege. The date and
    ''' allocation are checked first, then fCritica checks the remaining fields, then the repeat
    ''' count is confirmed, and only then does sGravaLanc write the entries.
    ''' </summary>
    Private Sub cmdGrava_Click() Handles cmdGrava.Click
        If PC_fFolhaFechada = False Then
            If CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.cr2Alterar, 0) Then
                ' The posting-list button is disabled as soon as a save starts; a new registration
                ' validation enables it again.
                cmdLancam.Enabled = False
                If IsDate6(txeDtLanc.Text) = False Then
                    oErr.CR_Msg(22, 16, "Crítica: Data de Lançamento")
                    txeDtLanc.SetFocus()
                    Return
                End If
                If Trim(txLotac.Text) = "" Then
                    ' A blank allocation is stored as 17 "X" characters, the same filler
                    ' cmdLancam_Click uses, so the record never carries an empty allocation code.
                    F_sCodLotacao = String6(17, "X")
                Else
                    ' With MetodoRateio 1 the code must name an existing lotação in P_EmpLotac.
                    ' Any other method treats the code as a GPS number that must be numeric and
                    ' registered for the company.
                    If F_Opcoes.MetodoRateio = 1 Then
                        If oModObj.CR_fGetNomeLotacao(P_EmpLotac, F_sCodLotacao) = "" Then
                            oErr.CR_Msg(24, 16, "Crítica: Lotação")
                            txLotac.SetFocus()
                            Return
                        End If
                    Else 'GPS
                        ' OrElse short-circuits, so CLng is never applied to non-numeric text.
                        If Not IsNumeric6(F_sCodLotacao) OrElse oModObj.CR_fGetNomeGPS(HSIS.CodEmpresa, CLng(F_sCodLotacao)) = "" Then
                            MsgBox6("GPS não cadastrada!", MsgBoxStyle.Critical, "Crítica")
                            txLotac.SetFocus()
                            Return
                        End If
                    End If
                End If


                If fCritica() = True Then 'tudo OK
                    ' A blank repeat count means a single entry. A non-numeric count blocks the
                    ' save, "1" saves once without asking, and anything higher asks the user to
                    ' confirm the replication first.
                    If Trim(txNroVzs.Text) = "" Then
                    Else
                        If IsNumeric6(txNroVzs.Text) = False Then
                            oErr.CR_Msg(24, 16, "Crítica")
                            txNroVzs.SetFocus()
                            Return
                        End If
                        If Val(txNroVzs.Text) > 1 Then
                            If MsgBox6("Este lançamento será replicado " & txNroVzs.Text & " vezes para as folhas seguintes! Você confirma?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Aviso") <> MsgBoxResult.Yes Then
                                Return
                            End If
                        End If
                    End If
                    sGravaLanc()
                    ' Origin 0 makes sSetFoco clear every unchecked field, ready for the next
                    ' entry, without triggering another save.
                    sSetFoco(0)
                End If
            End If
        End If
    End Sub

    Private Sub sImprime()
        ' Printing needs the print privilege. A blank registration resets F_movMatricula to 0 so
        ' the print form does not get the registration from an earlier entry.
        If CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.cr4Imprimir, 0) = False Then Return
        If txMatric.Text = "" Then F_movMatricula = 0
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        f76MovImprime.Show(0, Nothing)
        Me.Refresh()
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub cmdLancam_Click() Handles cmdLancam.Click
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        ' The registration must be present and numeric before the posting list opens; the Or
        ' evaluates both tests, and either failure stops it.
        If Len6(txMatric.Text) = 0 Or IsNumeric6(txMatric.Text) = False Then
            oErr.CR_Msg(313, 16, "Crítica")
            txMatric.SetFocus()
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
            Exit Sub
        End If
        If Trim(txLotac.Text) = "" Then F_sCodLotacao = String6(17, "X")
        ' Copies the form's current state into the globals that f76MovLancamento reads: the sheet
        ' label as "type-name", registration, person name, validity and privilege key.
        F_sDenom = txeTpFol.Text & "-" & txNomeFol.Text
        I_lNroMatricula = CType(txMatric.Text, Integer)
        I_sNomePessoa = Label16.Caption
        F_dDtIniVig = txDtIniVig.Text
        F_dDtFimVig = txDtFimVig.Text
        F_movUsrPriv = lsUsrPrivInd
        f76MovLancamento.Show(0, Nothing)
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub cmdLancam_LostFocus() Handles cmdLancam.LostFocus
        ' The button is disabled whenever it loses focus, so it is usable only right after a
        ' registration is validated.
        cmdLancam.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns -1 (True) when every field passes, otherwise 0. Fields are checked in order:
    ''' registration, rubric, reference, value. The first failure shows a message, focuses that
    ''' field and returns. Registration and rubric checks run only when vM or vR is 0. As a side
    ''' effect, the reference and value texts are rewritten in their display formats.
    ''' </summary>
    Private Function fCritica() As Short
        Dim liInd As Short

        fCritica = True
        'Verifica matricula
        If Not vM Then
            If IsNumeric6(txMatric.Text) = False Or Val(txMatric.Text) = 0 Then
                oErr.CR_Msg(24, 16, "Crítica")
                txMatric.Text = ""
                Label16.Caption = ""
                txMatric.SetFocus()
                fCritica = False
                Exit Function
            End If
            ' Branch 0 is passed when P_InsNumMatr is 1, otherwise the selected branch; a result
            ' of -1 means no person matches the registration.
            F_movCodPessoa = oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, CShort(IIf(P_InsNumMatr = 1, 0, I_iNroFilial)), F_movCodAgrupMatr, 0, CType(txMatric.Text, Long), CShort(1), 2)
            If F_movCodPessoa = -1 Then
                oErr.CR_Msg(128, 16, "Crítica")
                txMatric.Text = ""
                Label16.Caption = ""
                txMatric.SetFocus()
                fCritica = False
                Exit Function
            End If
            'certifica que o TP da matricula digitada é participante da folha cadastrada
            liInd = oModObj.CR_fVerifTpPessFolha(F_movCodPessoa, P_EmpTpFolha, PC_sTpFolApr)
            If liInd = -1 Then
                MsgBox6("O tipo de pessoa do colaborador não está associado a esta folha!", MsgBoxStyle.Critical, "Crítica")
                txMatric.Text = ""
                Label16.Caption = ""
                txMatric.SetFocus()
                fCritica = False
                Exit Function
            End If

            Label16.Caption = I_sNomePessoa
            cmdLancam.Enabled = True
        End If

        'Verifica rubrica
        If Not vR Then
            If IsNumeric6(txCodRub.Text) = False Or Val(txCodRub.Text) = 0 Then
                oErr.CR_Msg(47, 16, "Crítica")
                txCodRub.SetFocus()
                fCritica = False
                Exit Function
            End If
            ' An empty name from the lookup means the rubric code does not exist for the company
            ' P_EmpRubrica.
            Label17.Caption = oModObj.CR_fGetRubNome(P_EmpRubrica, CShort(txCodRub.Text))
            If Label17.Caption = "" Then
                oErr.CR_Msg(93, 16, "Crítica")
                txCodRub.Text = ""
                fCritica = False
                Exit Function
            End If
            ' When the rubric/sheet lookup succeeds but returns an empty I_sArgRet, the rubric is
            ' rejected for the current sheet type PC_sTpFolha.
            If (oFAD.CR_fGetFolhaRubDef(CShort(txCodRub.Text), PC_sTpFolha, I_sArgRet)) Then
                If (I_sArgRet = "") Then
                    oErr.CR_Msg(173, 16, "Folha: " & PC_sTpFolha)
                    txCodRub.SetFocus()
                    fCritica = False
                    Exit Function
                End If
            End If

            txRef.SetFocus()
        End If

        'Verifica referencia
        If Trim(txRef.Text) = "" Then txRef.Text = CStr(0)
        If IsNumeric6(txRef.Text) = False Then
            oErr.CR_Msg(168, 16, "Folha: " & PC_sTpFolha)
            txRef.SetFocus()
            fCritica = False
            Exit Function
        Else
            txRef.Text = Format6(Trim(txRef.Text), "#,##0.0000", 0, 0)
            'tratamento da fracao de negativo passou para o dispara da procedure, neste ponto ja estaria convertida a fracao
        End If
        'Verifica valor
        If Trim(txVal.Text) = "" Then txVal.Text = CStr(0)
        If IsNumeric6(txVal.Text) = False Then
            oErr.CR_Msg(168, 16, "Folha: " & PC_sTpFolha)
            txVal.SetFocus()
            fCritica = False
            Exit Function
        Else
            txVal.Text = Format6(Trim(txVal.Text), "Fixed", 0, 0)
        End If
    End Function

    Private Sub cmdPLst_Click(ByRef Index As Short)
        Dim sSql As String = ""
        Dim critApl As String = ""

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        ' Tipo is reset on every call because only some cases set it, and a leftover type from an
        ' earlier opening would change how the rubric list is shown.
        PL1.Tipo = 0
        PL1.Indice = Index

        Select Case Index
            Case 0 'cadastro de folhas
                ' Index 0 does not use the picklist: it clears the fields, opens the sheet
                ' selection form and returns before PL1.Ativa.
                sSetDefault()
                f76SelFolhaCadastro.Show(0, Nothing)
                Exit Sub
            Case 1
                If F_Opcoes.MetodoRateio = 1 Then
                    PL1.Tipo = 3
                    PL1.Titulo = "Lotação"
                    PL1.CodEmpresa = HSIS.CodEmpresa
                    PL1.NroFilial = I_iNroFilial
                    PL1.Restricao = oModObj.CR_TipoRestricao
                    PL1.UserGrupo = HSIS.UsrNivel
                    PL1.UserID = HSIS.UsrNome
                Else 'GPS
                    PL1.Tipo = 0
                    PL1.Titulo = "Grps"
                    PL1.Campo1 = "grpCodGRPS"
                    PL1.Campo2 = "grpDenominacao"
                    ' PL1.Sql holds the table list and WHERE clause, while the ordering clauses go
                    ' in the separate properties. Only GPS records whose enabled flag is 0 or null
                    ' are listed.
                    PL1.Sql = "GPRS WHERE grpCodEmpresa='" & HSIS.CodEmpresa & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                    PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                    PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
                End If

            Case 2
                PL1.Tipo = 2
                PL1.Titulo = "Matrículas"
                ' Lists registrations of this company, branch and grouping that are not candidates
                ' and whose person type is linked to sheet PC_sTpFolApr, joining the registration,
                ' person, type/sheet and functional tables.
                sSql = "MATRICULA_EXTERNA,PESSOA_PESS,TIPOFOLHA_TIPOPESSOA, PESSOA_FUNC" & " WHERE mteCodEmpresa = " & "'" & HSIS.CodEmpresa & "'"
                sSql = sSql & " and mteCodPessoa = pfuCodPessoa"
                sSql = sSql & " and mteNroFilial = " & CStr(I_iNroFilial)
                sSql = sSql & " and mteCodAgrupMatr = " & "'" & F_movCodAgrupMatr & "'"
                sSql = sSql & " and mteCandidato =0"
                sSql = sSql & " and mteCodPessoa = pesCodPessoa"
                sSql = sSql & " and pesTipoPessoa = ttpTipoPessoa"
                sSql = sSql & " and ttpCodEmpresa = " & "'" & P_EmpTpFolha & "'"
                sSql = sSql & " and ttptipofolha = " & "'" & PC_sTpFolApr & "'"
                ' Appends the user's branch and lotação restriction clause, so the list shows only
                ' registrations the user may access.
                critApl = CR_GetSqlAplRestricao(HSIS.CodEmpresa, "mteNroFilial", "pfuCodLotacao", oModObj.CR_TipoRestricao)
                sSql = sSql & critApl

                PL1.Sql = sSql
                ' Starting registration for the picklist; it uses the same branch rule as the
                ' registration lookup (0 when P_InsNumMatr is 1).
                PL1.MatrInicial = oModObj.CR_fGetMatrInicial(HSIS.CodEmpresa, CShort(IIf(P_InsNumMatr = 1, 0, I_iNroFilial)), I_iNroFilial, F_movCodAgrupMatr, 0, True)
            Case 3
                PL1.Titulo = "Rubricas"
                PL1.TituloCol1 = "Código"
                PL1.TituloCol2 = "Tipo"
                PL1.TituloCol3 = "Denominação"
                PL1.Campo1 = "rubCodigoRubrica"
                PL1.Campo2 = "rubTipo"
                PL1.Campo3 = "rubDenominacao"
                ' Lists only enabled rubrics linked to the current sheet type, with code, type and
                ' name as the three columns; PL1_Change reads the name from the third.
                sSql = "RUBRICA R, TIPOFOLHA_RUBRICA TR"
                sSql = sSql & " WHERE R.rubCodEmpresa=" & "'" & P_EmpRubrica & "'"
                sSql = sSql & " AND R.rubCodigoRubrica=TR.ttrCodigoRubrica"
                sSql = sSql & " AND TR.ttrTipoFolha=" & "'" & PC_sTpFolha & "'"
                sSql = sSql & " AND (R.rubHabilitada=0 OR rubHabilitada IS NULL)"
                PL1.Sql = sSql
                PL1.SqlOrdCod = "ORDER BY R.rubCodigoRubrica ASC"
                PL1.SqlOrdAlfa = "ORDER BY R.rubDenominacao ASC"
        End Select

        ' Shows the picklist; the user's choice or cancellation comes back through PL1_Change.
        PL1.Ativa()
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        ' Errors from closing or printing are ignored, so a failure here never interrupts the
        ' toolbar.
        On Error Resume Next
        Select Case Button.Key
            Case "SAI" : Unload6(Me)
            Case "IMPRIME" : sImprime()
        End Select
    End Sub

    ''' <summary>
    ''' Runs on every activation, not just the first, so returning from the sheet selection form
    ''' refreshes the competence, validity and sheet fields shown here.
    ''' </summary>
    Private Sub Form_Activate() Handles MyBase.Activate
        Dim liInd As Short

        ' With no sheet type selected, the registration field and picklist 0 are disabled and the
        ' rest of activation is skipped.
        If Len6(PC_sTpFolha) = 0 Then
            oErr.CR_Msg(131, 16, "Movimento")
            txMatric.Enabled = False
            cmdPlst(0).Enabled = False
            Exit Sub
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' The picklist database class and connection are set again on every activation, before any
        ' picklist can open.
        PL1.DBClasse = HSIS.BDClasse
        Call SetaConexao(PL1.DBConexao)

        ' Saving is allowed only while the period is open; the same flag is checked again inside
        ' cmdGrava_Click.
        If (PC_fFolhaFechada = True) Then
            cmdGrava.Enabled = False
        Else
            cmdGrava.Enabled = True
        End If

        ' A keep box with value 0 means the field is not kept, so its description label is
        ' cleared; kept fields keep their descriptions between entries.
        If chkCmp(1).Value = 0 Then
            Label10.Caption = ""
        End If
        If chkCmp(2).Value = 0 Then
            Label16.Caption = ""
        End If
        If chkCmp(3).Value = 0 Then
            Label17.Caption = ""
        End If

        txMatric.Enabled = True
        cmdPlst(0).Enabled = True
        ' Reads the saved "sum movement" choice from the registry; chkSomaMov_Click writes it back
        ' when it changes.
        liInd = F_fSetModoMovimento(crEnumOpRegistry.cr0LeRegistry, 0)
        chkSomaMov.Value = liInd
        txeCompet.Text = CStr(PC_lCompetencia)
        txDtIniVig.Text = PC_dDtIniVig
        txDtFimVig.Text = PC_dDtFimVig
        txeTpFol.Text = PC_sTpFolha

        F_Main.oREMObj.REM_CodEmpTabela = P_EmpRubrica
        txNomeFol.Text = F_Main.oREMObj.REM_fGetNomeTpFolha(txeTpFol.Text)

        D1 = Format6(PC_dDtIniVig, "mm/dd/yyyy", 0, 0) 'INI da vigencia
        D2 = Format6(PC_dDtFimVig, "mm/dd/yyyy", 0, 0) 'FIM da vigencia
        'Tratamento da fracao
        If F_iTrataFracaoMinuto = 2 Then
            Label15.Caption = "Centésimos"
        Else
            Label15.Caption = "Minutos"
        End If

        'Monta o vetor de rubricas com referencia em hora, caso o vetor não esteja montado.
        F_sMontaVetorRubHora()

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)
        Me.Top = 45
        Me.Left = 45
        ' Sets up the toolbar title and button bar; CRTBAR1_Clicado handles the SAI and IMPRIME
        ' keys.
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        'chave de segurança do form
        lsUsrPrivInd = F_Priv.Movimento

        ' From here on, any failing step in loading is skipped and loading continues.
        On Error Resume Next

        ' The allocation keep box is captioned after the allocation method, matching the
        ' lotação/GPS choice used when validating and in the picklist.
        If F_Opcoes.MetodoRateio = 1 Then
            Me.chkCmp(1).Caption = "Lotação"
        Else
            Me.chkCmp(1).Caption = "GPS"
        End If

        ' Both record objects get their connection and database type once here and are reused for
        ' every save.
        With oMovim
            Call SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
        End With

        With oParCalc
            Call SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
        End With

        oFAD.CR_fGetOpcaoModulo(9, 15, sListaRubricas)
        oFAD.CR_fGetOpcaoModulo(9, 16, sListaFolhas)

        ' lfLoading stays raised while the form is shown and its combos are filled, so any
        ' focus-driven reset that fires meanwhile does not move focus.
        lfLoading = True
        MDILantalia.WindowState = FormWindowState.Maximized
        Me.Show(0, Nothing)

        Call oModObj.CR_sCarregaFiliais(cbFilial, 2)
        Call F_sBuscaTpPessFol(cbTpPess, PC_sTpFolApr)

        ' Clears the registration left in the shared global by an earlier use of the form.
        F_movMatricula = 0

        Call oAudit.CR_Registra("Entrada Movimento - Universal")

        lfLoading = False
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        'limpa também o LAYER, o que prepara para o próximo uso

        On Error Resume Next
        ' Also closes the posting-list form opened from this one. Erasing vRubHora means
        ' Form_Activate's F_sMontaVetorRubHora builds the vector again on the next opening.
        Unload6(f76MovLancamento)
        Erase6(vRubHora, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Writes the entry. First it converts the reference from minutes when needed. If the repeat
    ''' count is above one, it then works out the competence and validity dates of each following
    ''' month. It saves the base entry for the current competence and then one replica for each
    ''' later month. A save is skipped when a movement already exists for the same person, secondary
    ''' sheet, competence and rubric.
    ''' </summary>
    Private Sub sGravaLanc()
        Dim vDtIni() As Object
        Dim vDtFim() As Object
        Dim vCompet As Integer
        Dim vRegCreated() As Integer
        Dim iQtdVzs As Short
        Dim vReplica As Short
        Dim wAno As Short
        Dim wMes As Short
        Dim i As Short
        Dim wUltDia As Short
        Dim liExist As Integer

        On Error GoTo L1

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        vReplica = 0

        With oMovim
            .NomeFolha = txNomeFol.Text
            .ListaRubricas = sListaRubricas
            .ListaFolhas = sListaFolhas
            .CodUsuario = HSIS.UsrNome
        End With

        'Tratamento para referencia em horas
        If txRef.Text <> 0 And F_iTrataFracaoMinuto = 1 Then
            If F_fRubRefHora(CShort(txCodRub.Text)) Then
                'Tratamento via function - não necessita configuração do F_Opcoes
                txRef.Text = CStr(oLib.CR_fConvMinParaCents(CDbl(txRef.Text)))
            End If
        End If

        ' A blank or non-numeric count leaves vReplica at 0, so only the base entry is written.
        If IsNumeric6(txNroVzs.Text) Then
            iQtdVzs = CShort(txNroVzs.Text)
            If iQtdVzs > 1 Then
                vReplica = -1
                ' One less, because the base entry covers the current competence; with a count of
                ' 3, two further months are built.
                iQtdVzs -= 1
                ' The competence is read as four year digits followed by two month digits. Month
                ' 12 with two replicas gives months 1 and 2 of the next year, and the year is
                ' carried when the month reaches 13.
                wAno = CShort(VB.Left(CStr(PC_lCompetencia), 4))
                wMes = CShort(VB.Right(CStr(PC_lCompetencia), 2))
                For i = 1 To iQtdVzs
                    wMes = CShort(wMes + 1)
                    If wMes = 13 Then wMes = 1 : wAno = CShort(wAno + 1)
                    ' "0#" pads the month to two digits, so month 1 becomes "01" and the
                    ' competence keeps its fixed year-plus-month form.
                    vCompet = CInt(CStr(wAno) & Format6(wMes, "0#", 0, 0))

                    With oParCalc
                        .CodEmpresa = HSIS.CodEmpresa
                        .CodFolha = PC_sTpFolha
                        .DataCompetencia = vCompet
                        .CaracFolha = 0
                        .ValidFolha = 0
                        .IdEspecif = 1
                        .MontaSet()
                        ' A nonzero Retorno after MontaSet is the branch with no calculation
                        ' parameter record for that month; the Else branch uses the found record's
                        ' dates.
                        If .Retorno Then
                            ' When the option forbids future entries without a parameter record,
                            ' the message is shown and control jumps to L0. Nothing is saved, not
                            ' even the base entry, because all saves come after this loop.
                            If F_Opcoes.LancFutSemParCalc = False Then 'preferencia do cliente
                                oErr.CR_Msg(547, 16, "Crítica")
                                GoTo L0
                            End If
                            'Forca a insercao dos movimentos futuros.
                            ReDim Preserve vDtIni(i)
                            ReDim Preserve vDtFim(i)
                            ReDim Preserve vRegCreated(i)
                            ' Without a parameter record, the month's validity runs from day 01 to
                            ' the last day returned by CR_fUltimoDiaMes, both as dd/mm/yyyy.
                            vDtIni(i) = Format6("01" & "/" & Format6(wMes, "0#", 0, 0) & "/" & wAno, "dd/mm/yyyy", 0, 0)
                            wUltDia = oLib.CR_fUltimoDiaMes(wMes, wAno)
                            vDtFim(i) = Format6(Format6(wUltDia, "0#", 0, 0) & "/" & Format6(wMes, "0#", 0, 0) & "/" & wAno, "dd/mm/yyyy", 0, 0)
                            vRegCreated(i) = vCompet
                        Else 'Achou registro de parametro de calculo com datas montadas, pega do ParCalc.
                            ReDim Preserve vDtIni(i)
                            ReDim Preserve vDtFim(i)
                            ReDim Preserve vRegCreated(i)
                            vDtIni(i) = .DtInicVigencia
                            vDtFim(i) = .DtFimVigencia
                            vRegCreated(i) = .DataCompetencia
                        End If
                    End With
                Next i
            End If
        End If

        ' Base entry for the current competence. The replicas below reuse every field set here and
        ' change only the competence, dates, reference, value and Reserva.
        With oMovim
            .CodEmpresa = HSIS.CodEmpresa
            .CodPessoa = F_movCodPessoa
            .TipoFolha = Trim(PC_sTpFolApr)
            .TipoFolhaSecund = PC_sTpFolha
            .DataCompetencia = PC_lCompetencia
            .DtInicVigencial = PC_dDtIniVig
            .CodRubrica = CShort(txCodRub.Text)
            ' NroSequencial and NroRegistro are sent as 0 for every new record.
            .NroSequencial = 0
            .DtLancamento = txeDtLanc.Text
            .CodLotacao = F_sCodLotacao
            .CodCentroCusto = ""
            .NroMatrExterno = CInt(txMatric.Text)
            .DtFimVigencia = txDtFimVig.Text
            .NroFilial = I_iNroFilial
            .Valor = CDbl(txVal.Text)
            .Referencia = CDbl(txRef.Text)
            .NroRegistro = 0
            .IdentProces = ""
            ' The "sum movement" choice is copied from the check box, whose value is persisted in
            ' the registry.
            If chkSomaMov.Value = 1 Then
                .SomaMovim = True
            Else
                .SomaMovim = False
            End If
            ' Reserva is 20 characters of counter or spaces followed by the user name, cut to its
            ' last 10 characters when vSizeMovReserva is 30. A single entry gets 20 spaces. A
            ' replicated one starts with "01/NN": with count 3 that is "01/03" plus 15 spaces.
            If vReplica = 0 Then
                If vSizeMovReserva = 30 Then
                    .Reserva = Space(20) & VB.Right(HSIS.UsrNome, 10)
                Else
                    .Reserva = Space(20) & HSIS.UsrNome
                End If
            Else
                If vSizeMovReserva = 30 Then
                    .Reserva = "01/" & Format6(txNroVzs.Text, "0#", 0, 0) & Space(20 - Len6("01/" & Format6(txNroVzs.Text, "0#", 0, 0))) & VB.Right(HSIS.UsrNome, 10)
                Else
                    .Reserva = "01/" & Format6(txNroVzs.Text, "0#", 0, 0) & Space(20 - Len6("01/" & Format6(txNroVzs.Text, "0#", 0, 0))) & HSIS.UsrNome
                End If
            End If
            ' An existing movement with the same person, secondary sheet, competence and rubric
            ' makes this save a silent skip. No message is shown and the replicas are still tried.
            liExist = F_fExisteMovimento(oMovim.CodPessoa, oMovim.TipoFolhaSecund, VBLibrary.VB6SpecialMethods.ByVal6(Of Integer)(oMovim.DataCompetencia), VBLibrary.VB6SpecialMethods.ByVal6(Of Short)(oMovim.CodRubrica))
            If liExist = False Then
                .Salva()
                ' The audit line is written only when Salva reports Retorno 0.
                If .Retorno = 0 Then
                    oAudit.CR_Registra("Digitação Movimento: Folha " & PC_sTpFolha & " / Rubrica " & txCodRub.Text & " / Ref. " & txRef.Text & " / Valor " & txVal.Text & " / Matricula " & txMatric.Text & " Compet.: " & CStr(oMovim.DataCompetencia))
                End If
            End If
        End With

        ' Each replica takes its month's competence and validity from the arrays built above.
        If vReplica <> 0 Then
            For i = 1 To iQtdVzs
                With oMovim
                    .DataCompetencia = vRegCreated(i)
                    .DtInicVigencial = vDtIni(i)
                    ' The posting date moves forward by i months from the typed date, so the
                    ' second entry is dated one month after the first.
                    .DtLancamento = DateAdd6("m", CDbl(i), txeDtLanc.Text)
                    .DtFimVigencia = vDtFim(i)
                    .Referencia = CDbl(txRef.Text)
                    .Valor = CDbl(txVal.Text)
                    If vSizeMovReserva = 30 Then
                        ' The counter is i + 1 because the base entry is "01": with count 3 the
                        ' replicas are "02/03" and "03/03". Padding uses the length of "01/NN",
                        ' which has the same length.
                        .Reserva = Format6(i + 1, "0#", 0, 0) & "/" & Format6(txNroVzs.Text, "0#", 0, 0) & Space(20 - Len6("01/" & Format6(txNroVzs.Text, "0#", 0, 0))) & VB.Right(HSIS.UsrNome, 10)
                    Else
                        .Reserva = Format6(i + 1, "0#", 0, 0) & "/" & Format6(txNroVzs.Text, "0#", 0, 0) & Space(20 - Len6("01/" & Format6(txNroVzs.Text, "0#", 0, 0))) & HSIS.UsrNome
                    End If
                    liExist = F_fExisteMovimento(oMovim.CodPessoa, oMovim.TipoFolhaSecund, VBLibrary.VB6SpecialMethods.ByVal6(Of Integer)(oMovim.DataCompetencia), VBLibrary.VB6SpecialMethods.ByVal6(Of Short)(oMovim.CodRubrica))
                    If liExist = False Then
                        .Salva()
                        If .Retorno = 0 Then
                            oAudit.CR_Registra("Digitação Movimento: Folha " & PC_sTpFolha & " / Rubrica " & txCodRub.Text & " / Ref. " & txRef.Text & " / Valor " & txVal.Text & " / Matricula " & txMatric.Text & " Compet.: " & CStr(oMovim.DataCompetencia))
                        End If
                    End If
                End With
            Next i
        End If
' Shared exit that restores the cursor; it is also the target of the jump when a future month has
' no parameter record.
L0:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
' Any runtime error in the save is reported through CR_TrataErros, and the cursor is restored.
L1:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Gravação de Lançamento")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Clears all entry fields and descriptions and re-checks the date and allocation keep boxes.
    ''' It disables the posting-list button and moves focus to the date unless lfLoading is set.
    ''' </summary>
    Private Sub sSetDefault()
        txRef.Text = ""
        txVal.Text = ""
        chkCmp(0).Value = 1
        chkCmp(1).Value = 1
        txLotac.Text = ""
        Label10.Caption = ""
        txMatric.Text = ""
        Label16.Caption = ""
        txCodRub.Text = ""
        Label17.Caption = ""
        txNroVzs.Text = ""
        If Not lfLoading Then
            txeDtLanc.SetFocus()
        End If
        cmdLancam.Enabled = False
    End Sub

    ''' <summary>
    ''' pOrigem is the field just finished: 1 date, 2 allocation, 3 registration, 4 rubric, 5
    ''' reference, 6 value. Origin n jumps to label Swt n and walks forward: each unchecked field is
    ''' cleared, and the first one found receives focus. When every later field is kept, the entry
    ''' is saved directly. Origin 0 runs after a save and first clears the unchecked fields from the
    ''' date onward.
    ''' </summary>
    Private Sub sSetFoco(ByVal pOrigem As Short)
        'Coloca o foco no campo a ser digitado

        Dim vIniciado As Short
        Dim I As Short
        Dim vTPass As Boolean
        Dim vOpcao As Boolean

        vIniciado = -1

        vTPass = True
        ' If all seven keep boxes are checked there is no field left to type, so a message is
        ' shown and nothing changes.
        For I = 0 To 6
            If chkCmp(I).Value = 0 Then
                vTPass = False
                Exit For
            End If
        Next
        If vTPass = True Then
            I = oErr.CR_Msg(464, 16, "Crítica")
            Exit Sub
        End If

        ' vOpcao is False only for origin 0, so finishing a save never starts another save when
        ' all remaining fields are kept.
        If pOrigem = 0 Then 'tecla tab resolvida ok
            vOpcao = False
        Else
            vOpcao = True
        End If

        Select Case pOrigem
            Case 0
                'nada
            Case 1
                GoTo Swt1
            Case 2
                GoTo Swt2
            Case 3
                GoTo Swt3
            Case 4
                GoTo Swt4
            Case 5
                GoTo Swt5
            Case 6
                GoTo Swt6
        End Select
        If chkCmp(0).Value = 0 Then
            txeDtLanc.Text = ""
            vIniciado = 0
        End If

        If chkCmp(4).Value = 0 Then
            ' After a save, an unchecked reference or value is reset to zero in its display
            ' format, and an unchecked repeat count is cleared.
            txRef.Text = Format6(CDbl("0"), "#,##0.0000", 0, 0)
        End If

        If chkCmp(5).Value = 0 Then
            txVal.Text = Format6(CDbl("0"), "fixed", 0, 0)
        End If

        If chkCmp(6).Value = 0 Then
            txNroVzs.Text = ""
        End If

Swt1:
        ' Swt1 and Swt2 have no jump after clearing, so coming from the date also clears unchecked
        ' registration and rubric fields. Focus still goes to the first cleared field.
        If chkCmp(1).Value = 0 Then
            If vIniciado = -1 Then vIniciado = 1
            txLotac.Text = ""
            Label10.Caption = ""
        End If
Swt2:
        If chkCmp(2).Value = 0 Then
            If vIniciado = -1 Then vIniciado = 2
            txMatric.Text = ""
            vM = 0
            Label16.Caption = ""
        End If
Swt3:
        If chkCmp(3).Value = 0 Then
            If vIniciado = -1 Then vIniciado = 3
            txCodRub.Text = ""
            vR = 0
            Label17.Caption = ""
            ' From the rubric onward, the first unchecked field ends the walk. For example, origin
            ' 4 with the reference kept and the value unchecked clears txVal and focuses it.
            GoTo SwtEnd
        End If
Swt4: 'referencia
        If chkCmp(4).Value = 0 Then
            If vIniciado = -1 Then vIniciado = 4
            txRef.Text = ""
            GoTo SwtEnd
        End If
Swt5:  'valor
        If chkCmp(5).Value = 0 Then
            If vIniciado = -1 Then vIniciado = 5
            txVal.Text = ""
            GoTo SwtEnd
        End If
        ' The reference and value are both kept here. A kept repeat count means nothing is left to
        ' type, so the entry is saved at once, unless this call came from a save.
        If chkCmp(6).Value <> 0 Then
            If vOpcao = False Then GoTo Fim
            Call cmdGrava_Click()
            Exit Sub
        End If
Swt6:  'tpvzs
        If chkCmp(6).Value = 0 Then
            If vIniciado = -1 Then vIniciado = 6
            txNroVzs.Text = ""
        Else
            If vOpcao = False Then GoTo Fim
            Call cmdGrava_Click()
            Exit Sub
        End If
SwtEnd:
        ' vIniciado still -1 means no field was cleared, so focus is left where it is.
        Select Case vIniciado
            Case 0 : txeDtLanc.SetFocus()
            Case 1 : txLotac.SetFocus()
            Case 2 : txMatric.SetFocus()
            Case 3 : txCodRub.SetFocus()
            Case 4 : txRef.SetFocus()
            Case 5 : txVal.SetFocus()
            Case 6 : txNroVzs.SetFocus()
        End Select

Fim:
    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        Dim llCodLot As String = ""
        Dim llCodPess As Short
        Dim llCodTpPess As String = ""
        Dim liInicioAfast As String = ""
        Dim liFinalAfast As String = ""

        ' Lets pending window messages run before the picklist result is read.
        DoEvents6()

        ' Status False means the picklist was closed without a choice: focus returns to the
        ' registration, or the rubric description is cleared.
        If Status = False Then
            'Retirar
            If Indice = 2 Then
                txMatric.SetFocus()
            ElseIf Indice = 3 Then
                Label17.Caption = ""
            End If
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
            Exit Sub
        End If

        Select Case Indice
            Case 1
                txLotac.Text = CStr(PL1.Retorno1)
                Label10.Caption = CStr(PL1.Retorno2)

                ' Keeps the global allocation code in step with the picked value, since
                ' cmdGrava_Click validates F_sCodLotacao.
                F_sCodLotacao = txLotac.Text

                txMatric.SetFocus()

            Case 2 'matricula
                txMatric.Text = CStr(PL1.Retorno1)
                ' Repeats the access checks of txMatric_KeyPress for a picked registration, but
                ' leaves vM at 0. fCritica therefore checks the registration again on save,
                ' including its link to the sheet.
                F_movCodPessoa = oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, CShort(IIf(P_InsNumMatr = 1, 0, I_iNroFilial)), F_movCodAgrupMatr, 0, CType(txMatric.Text, Long), CShort(1), 2)
                ' llCodPess receives the person's branch from CR_fGetFilialPessoa, and it is
                ' passed as the branch in the lotação access check.
                llCodPess = oModObj.CR_fGetFilialPessoa(F_movCodPessoa)
                llCodLot = oModObj.CR_fGetCodLotPessoa(F_movCodPessoa)
                llCodTpPess = oModObj.CR_fGetTipoPessoa(F_movCodPessoa)
                'Verifica se tem acesso á Lotacao
                If CR_GetAcessoLotacao(HSIS.CodEmpresa, CStr(llCodPess), llCodLot, oModObj.CR_TipoRestricao) = False Then
                    oErr.CR_Msg(560, 16, "Crítica")
                    Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                    txMatric.Text = ""
                    Label16.Caption = ""
                    txMatric.SetFocus()
                    F_movMatricula = 0
                    vM = 0
                    Exit Sub
                End If
                'verifica a restrição do tipo de pessoa, só não libera para as matriculas que o user não possa enxergar
                'PDR deve usar

                If CR_GetAcessoTipoPessoa(llCodTpPess, oModObj.CR_TipoRestricao) = False Then
                    MsgBox6("Tipo de pessoa não liberado para acesso! Contate o administrador do sistema.", MsgBoxStyle.Critical, "Crítica")
                    Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                    txMatric.Text = ""
                    Label16.Caption = ""
                    txMatric.SetFocus()
                    F_movMatricula = 0
                    vM = 0
                    Exit Sub
                End If

                ' A last situation of "03" only shows a warning; the registration is still
                ' accepted.
                If Trim(oModObj.CR_fGetUltSitPessoa(F_movCodPessoa)) = "03" Then
                    oErr.CR_Msg(564, 64, "Crítica")
                End If
                'Se o colaborador estiver afastado, buscar periodo do afastamento
                If oModObj.CR_f77SePessTemAfast(F_movCodPessoa, PC_dDtIniVig, PC_dDtFimVig, liInicioAfast, liFinalAfast) = 1 Then
                    Call MsgBox6("Movimento para colaborador com afastamento (" & liInicioAfast & "-" & liFinalAfast & ")!" & vbCrLf, MsgBoxStyle.Information, "Crítica")
                End If

                Label16.Caption = CStr(PL1.Retorno2)
                F_movMatricula = CType(txMatric.Text, Integer)
                cmdLancam.Enabled = True

            Case 3 'rubrica
                ' The rubric name comes from the third picklist column. vR is not set, so the
                ' rubric is checked again by fCritica on save.
                txCodRub.Text = CStr(PL1.Retorno1)
                Label17.Caption = CStr(PL1.Retorno3)
                txRef.SetFocus()
        End Select
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        ' Picklist errors go to the common handler, and the cursor set by cmdPLst_Click is
        ' restored.
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub txCodRub_Change() Handles txCodRub.Change
        If txCodRub.Text = "" Then
            Label17.Caption = ""
        End If
    End Sub

    Private Sub txCodRub_Click() Handles txCodRub.Click
    End Sub

    Private Sub txCodRub_KeyPress(ByRef KeyAscii As Short) Handles txCodRub.KeyPress
        ' Any keystroke invalidates an earlier acceptance, so an edited code must pass the checks
        ' again before fCritica can skip them.
        vR = 0
        If KeyAscii = 13 And Trim(txCodRub.Text) <> "" Then
            KeyAscii = 0
            If IsNumeric6(txCodRub.Text) = False Or Val(txCodRub.Text) = 0 Then
                oErr.CR_Msg(47, 16, "Crítica")
                txCodRub.SetFocus()
                vR = 0
                Exit Sub
            End If
            Label17.Caption = oModObj.CR_fGetRubNome(P_EmpRubrica, CShort(txCodRub.Text))
            If Label17.Caption = "" Then
                oErr.CR_Msg(93, 16, "Crítica")
                txCodRub.Text = ""
                vR = 0
                Exit Sub
            End If
            'Se rubrica esta desabilitada, nao deixar digitar.
            oModObj.CR_CodEmpTabela = P_EmpRubrica
            If oModObj.CR_fRubFixa(CShort(txCodRub.Text)) = 2 Then
                'MSG1431=Rubrica Desabilitada!
                MsgBox6("Rubrica Desabilitada!", MsgBoxStyle.Critical, "Crítica")
                txCodRub.Text = ""
                vR = 0
                Exit Sub
            End If
            ' Same sheet/rubric check as fCritica; on failure vR stays 0.
            If (oFAD.CR_fGetFolhaRubDef(CShort(txCodRub.Text), PC_sTpFolha, I_sArgRet)) Then
                If (I_sArgRet = "") Then
                    oErr.CR_Msg(173, 16, "Folha: " & PC_sTpFolha)
                    txCodRub.SetFocus()
                    Exit Sub
                End If
            End If
            vR = -1
            ' When both the reference and the value are kept, nothing is left to type before
            ' saving, so the entry is saved at once; otherwise focus moves on from the reference.
            If chkCmp(4).Value = 1 And chkCmp(5).Value = 1 Then
                Call cmdGrava_Click()
            Else
                sSetFoco(4)
            End If
        End If
    End Sub

    Private Sub txeDtLanc_GotFocus() Handles txeDtLanc.GotFocus
        'Formata como data
        txeDtLanc.Mask = "##/##/####"
    End Sub

    Private Sub txeDtLanc_KeyPress(ByRef KeyAscii As Short) Handles txeDtLanc.KeyPress
        ' On Enter, an invalid date beeps and keeps focus; a valid one moves on to the allocation.
        If KeyAscii = System.Windows.Forms.Keys.Return Then
            KeyAscii = 0
            If IsDate6(txeDtLanc.Text) = False Then
                Beep()
                txeDtLanc.SetFocus()
            Else
                sSetFoco(1)
            End If
        End If
    End Sub

    Private Sub txeDtLanc_LostFocus() Handles txeDtLanc.LostFocus
        'Descartar mascara
        txeDtLanc.Mask = ""

    End Sub

    Private Sub txLotac_Change() Handles txLotac.Change
        ' Every edit updates the global allocation code, so cmdGrava_Click validates exactly what
        ' is typed; clearing the field also clears its description.
        F_sCodLotacao = txLotac.Text
        If txLotac.Text = "" Then
            Label10.Caption = ""
        End If
    End Sub

    Private Sub txLotac_Click() Handles txLotac.Click
    End Sub

    Private Sub txLotac_KeyPress(ByRef KeyAscii As Short) Handles txLotac.KeyPress
        ' A blank allocation passes Enter unchecked and moves on; the save later stores the "X"
        ' filler for it.
        If KeyAscii = System.Windows.Forms.Keys.Return Then
            KeyAscii = 0
            If Trim(txLotac.Text) <> "" Then
                If F_Opcoes.MetodoRateio = 1 Then
                    Label10.Caption = oModObj.CR_fGetNomeLotacao(P_EmpLotac, txLotac.Text)
                    If Label10.Caption = "" Then
                        oErr.CR_Msg(311, 16, "Crítica")
                        txLotac.SetFocus()
                        Exit Sub
                    End If
                    'Critica Acesso a Lotacao
                    If CR_GetAcessoLotacao(HSIS.CodEmpresa, CStr(I_iNroFilial), txLotac.Text, oModObj.CR_TipoRestricao) = False Then
                        oErr.CR_Msg(559, 16, "Crítica")
                        Label10.Caption = ""
                        KeyAscii = 0
                        Exit Sub
                    End If
                Else
                    ' If() evaluates only the chosen branch, so CLng runs only on numeric text and
                    ' non-numeric GPS codes end with an empty description.
                    Label10.Caption = If(IsNumeric6(txLotac.Text) = False, "", oModObj.CR_fGetNomeGPS(HSIS.CodEmpresa, CLng(txLotac.Text)))
                    If Label10.Caption = "" Then
                        MsgBox6("GPS não cadastrada!", MsgBoxStyle.Critical, "Crítica")
                        txLotac.SetFocus()
                        Exit Sub
                    End If

                End If
                'Fim critica
            End If
            ' Reached only when the allocation is blank or accepted; focus moves on to the
            ' registration.
            Call sSetFoco(2)
        End If
    End Sub

    Private Sub txLotac_LostFocus() Handles txLotac.LostFocus
        If txLotac.Text = "" Then
            Label10.Caption = ""
        End If
    End Sub

    Private Sub txMatric_Change() Handles txMatric.Change
        If txMatric.Text = "" Then
            Label16.Caption = ""
            ' Clearing the registration disables the posting-list button, which needs a chosen
            ' person.
            cmdLancam.Enabled = False
        End If
    End Sub

    Private Sub txMatric_Click() Handles txMatric.Click
    End Sub

    Private Sub txMatric_KeyPress(ByRef KeyAscii As Short) Handles txMatric.KeyPress
        Dim vCatmp As Short
        Dim llCodPess As Short
        Dim llCodLot As String = ""
        Dim llCodTpPess As String = ""
        Dim lsUltSit As String = ""
        Dim liInicioAfast As String = ""
        Dim liFinalAfast As String = ""

        'Enter - verifica limites
        On Error Resume Next
        ' Reset on every key, so vM is -1 only right after a full acceptance on Enter.
        vM = 0

        If KeyAscii = System.Windows.Forms.Keys.Return Then
            KeyAscii = 0
            If IsNumeric6(txMatric.Text) = False Or Val(txMatric.Text) = 0 Then
                vCatmp = oErr.CR_Msg(24, 16, "Crítica")
                txMatric.Text = ""
                Label16.Caption = ""
                txMatric.SetFocus()
                vM = 0
                Exit Sub
            End If

            F_movCodPessoa = oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, CShort(IIf(P_InsNumMatr = 1, 0, I_iNroFilial)), F_movCodAgrupMatr, 0, CType(txMatric.Text, Long), CShort(1), 2)
            If F_movCodPessoa = -1 Then
                vCatmp = oErr.CR_Msg(128, 16, "Crítica")
                txMatric.Text = ""
                Label16.Caption = ""
                txMatric.SetFocus()
                F_movMatricula = 0
                vM = 0
                Exit Sub
            End If

            llCodPess = oModObj.CR_fGetFilialPessoa(F_movCodPessoa)
            llCodLot = oModObj.CR_fGetCodLotPessoa(F_movCodPessoa)
            llCodTpPess = oModObj.CR_fGetTipoPessoa(F_movCodPessoa)
            'Verifica se tem acesso á Lotacao
            If CR_GetAcessoLotacao(HSIS.CodEmpresa, CStr(llCodPess), llCodLot, oModObj.CR_TipoRestricao) = False Then
                vCatmp = oErr.CR_Msg(560, 16, "Crítica")
                txMatric.Text = ""
                Label16.Caption = ""
                txMatric.SetFocus()
                F_movMatricula = 0
                vM = 0
                Exit Sub
            End If
            'verifica a restrição do tipo de pessoa, só não libera para as matriculas que o user não possa enxergar
            'PDR deve usar

            If CR_GetAcessoTipoPessoa(llCodTpPess, oModObj.CR_TipoRestricao) = False Then
                MsgBox6("Tipo de pessoa não liberado para acesso! Contate o administrador do sistema.", MsgBoxStyle.Critical, "Crítica")
                txMatric.Text = ""
                Label16.Caption = ""
                txMatric.SetFocus()
                F_movMatricula = 0
                vM = 0
                Exit Sub
            End If

            lsUltSit = oModObj.CR_fGetUltSitPessoa(F_movCodPessoa)
            If Trim(lsUltSit) = "03" Then
                ' A last situation of "03" is only warned about, and the absence check below is
                ' informational; neither stops the entry.
                vCatmp = oErr.CR_Msg(564, 64, "Crítica")
            End If
            'Se o colaborador estiver afastado, buscar periodo do afastamento
            vCatmp = oModObj.CR_f77SePessTemAfast(F_movCodPessoa, PC_dDtIniVig, PC_dDtFimVig, liInicioAfast, liFinalAfast)
            If vCatmp = 1 Then
                Call MsgBox6("Movimento para colaborador com afastamento (" & liInicioAfast & "-" & liFinalAfast & ")!" & vbCrLf, MsgBoxStyle.Information, "Crítica")
            End If

            'certifica que o TP da matricula digitada é participante da folha cadastrada
            vCatmp = oModObj.CR_fVerifTpPessFolha(F_movCodPessoa, P_EmpTpFolha, PC_sTpFolApr)
            If vCatmp = -1 Then
                MsgBox6("O tipo de pessoa do colaborador não está associado a esta folha!", MsgBoxStyle.Critical, "Crítica")
                txMatric.Text = ""
                Label16.Caption = ""
                txMatric.SetFocus()
                F_movMatricula = 0
                vM = 0
                Exit Sub
            End If

            Label16.Caption = oModObj.CR_fGetNomePessoa(F_movCodPessoa)
            F_movMatricula = CType(txMatric.Text, Integer)
            cmdLancam.Enabled = True

            ' When P_InsNumMatr is 1 the lookup used branch 0, so the person's own branch is
            ' looked up and selected in cbFilial. A result of -1 rejects the registration.
            If P_InsNumMatr = 1 Then
                vCatmp = oModObj.CR_fGetFilialPessoa(F_movCodPessoa)
                If vCatmp = -1 Then
                    vCatmp = oErr.CR_Msg(454, 16, "Crítica")
                    txMatric.Text = ""
                    Label16.Caption = ""
                    txMatric.SetFocus()
                    F_movMatricula = 0
                    vM = 0
                    Exit Sub
                End If

                Call CR_sSetCbFilial(CType(vCatmp, Short), cbFilial)
                'vcompativel
            End If

            ' Marks the registration as accepted for fCritica and moves focus on to the rubric.
            vM = -1 'OK
            Call sSetFoco(3)
        End If
    End Sub

    Private Sub txMatric_LostFocus() Handles txMatric.LostFocus
        If Len6(txMatric.Text) = 0 Then
            cmdLancam.Enabled = False
        End If
    End Sub

    Private Sub txNroVzs_KeyPress(ByRef KeyAscii As Short) Handles txNroVzs.KeyPress
        If KeyAscii = System.Windows.Forms.Keys.Return Then
            KeyAscii = 0
            ' Enter on the repeat count is the last step and saves directly.
            Call cmdGrava_Click()
        End If
    End Sub

    Private Sub txRef_GotFocus() Handles txRef.GotFocus
        ' Selects the whole text on entry, so typing replaces the formatted number.
        txRef.SelStart = 0
        txRef.SelLength = Len6(txRef.Text)
    End Sub

    Private Sub txRef_KeyPress(ByRef KeyAscii As Short) Handles txRef.KeyPress
        ' KeyAscii is passed by reference, so changing it changes the character typed. A dot is
        ' turned into a comma, and only backspace, Enter, comma, minus and digits get through; any
        ' other key beeps and is dropped.
        Select Case KeyAscii
            Case Asc(".")
                KeyAscii = Asc(",")
                'vcompativel
            Case System.Windows.Forms.Keys.Back, System.Windows.Forms.Keys.Return, Asc(","), Asc("-"), Asc("0") To Asc("9")
                'vcompativel
                KeyAscii = KeyAscii
            Case Else
                Beep()
                KeyAscii = 0
        End Select
        If KeyAscii = System.Windows.Forms.Keys.Return Then
            KeyAscii = 0
            ' On Enter, non-numeric text becomes 0 and is shown with four decimals before focus
            ' moves on to the value.
            If IsNumeric6(txRef.Text) = False Then
                txRef.Text = CStr(0)
            End If
            txRef.Text = Format6(txRef.Text, "#,##0.0000", 0, 0)
            Call sSetFoco(5)
        End If
    End Sub

    Private Sub txRef_LostFocus() Handles txRef.LostFocus
        ' The same normalization runs when focus leaves, so the field never keeps unformatted or
        ' non-numeric text.
        If IsNumeric6(txRef.Text) = False Then
            txRef.Text = CStr(0)
        End If
        txRef.Text = Format6(txRef.Text, "#,##0.0000", 0, 0)
    End Sub

    Private Sub txVal_Change() Handles txVal.Change
    End Sub

    Private Sub txVal_GotFocus() Handles txVal.GotFocus
        txVal.SelStart = 0
        txVal.SelLength = Len6(txVal.Text)
    End Sub

    Private Sub txVal_KeyPress(ByRef KeyAscii As Short) Handles txVal.KeyPress
        ' Same key filter as the reference field: a dot becomes a comma, and anything other than
        ' digits, comma, minus, backspace or Enter is refused.
        Select Case KeyAscii
            Case Asc(".")
                KeyAscii = Asc(",")
            Case System.Windows.Forms.Keys.Back, System.Windows.Forms.Keys.Return, Asc(","), Asc("-"), Asc("0") To Asc("9")
                'vcompativel
                KeyAscii = KeyAscii
            Case Else
                Beep()
                KeyAscii = 0
        End Select
        If KeyAscii = System.Windows.Forms.Keys.Return Then
            KeyAscii = 0
            ' Non-numeric text becomes 0 and is shown with two decimals before focus moves on to
            ' the repeat count.
            If IsNumeric6(txVal.Text) = False Then
                txVal.Text = CStr(0)
            End If
            txVal.Text = Format6(txVal.Text, "Fixed", 0, 0)
            Call sSetFoco(6)
        End If
    End Sub

    Private Sub txVal_LostFocus() Handles txVal.LostFocus
        ' Normalizes the value when focus leaves as well, matching the Enter path.
        If IsNumeric6(txVal.Text) = False Then
            txVal.Text = CStr(0)
        End If
        txVal.Text = Format6(txVal.Text, "Fixed", 0, 0)
    End Sub
    ' Grava no registry a escolha "Substitui lançamento", lida de volta ao abrir o movimento.
    Private Sub chkSomaMov_Click()
        F_REM.F_fSetModoMovimento(crEnumOpRegistry.cr1GravaRegistry, chkSomaMov.Value)
    End Sub

End Class
