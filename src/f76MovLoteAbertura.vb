' Runs a data-entry form for lotes (batches) of movement entries. A lote is found, created, edited
' or deleted by company, competence, secondary folha type, vigência start and lote code. While a
' lote is open, entries (date, lotação, matrícula, rubrica, reference, value) are typed and saved
' one at a time under its code. Enter in each field validates it and calls sSetFoco, which reads
' the six chkCmp boxes to decide which values carry over to the next entry, where focus goes and
' when to save through cmdGrava_Click, fCritica and sGravaLanc. The vM and vR flags record that
' matrícula and rubrica already passed their checks, and lookups go through the PL1 picklist,
' whose choice comes back in PL1_Change. Much shared state (folha, competence, filial, person and
' lotação codes) lives in globals and F_REM fields.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports CRSegMgr80

Partial Class f76MovLoteAbertura
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Raised (True, stored as -1 in this Short) while code fills the lote fields, so the Change
    ''' handlers of txDenomLote, txQtdeLancamento and txTotalLote do not enable Save and Cancel for
    ''' values the user did not type; chkCmp_Click also does nothing while it is set.
    ''' </summary>
    Dim lfLoading As Short
    ''' <summary>
    ''' Non-zero once the matrícula (vM) or rubrica (vR) has passed the Enter-key checks, so
    ''' fCritica skips those lookups on save; a keypress in the matching field, sSetDefault,
    ''' sSetFoco clearing the field, or a rejected picklist choice puts them back to 0.
    ''' </summary>
    Dim vM, vR As Short

    ''' <summary>
    ''' Privilege string taken in Form_Load from F_REM.F_Priv.Movimento; it is passed to every
    ''' CR_f76ChecaUsrPriv call in this form and to the launch form through F_movUsrPriv.
    ''' </summary>
    Dim lsUsrPrivInd As String = ""
    ''' <summary>
    ''' 1 while a new lote is being included (set by cmdIncLote) and 0 after a lote is loaded or
    ''' saved; sGravaLote passes it to Salva and uses it to choose the screen state afterwards, and
    ''' cmdCancel reloads the lote only when it is not 1.
    ''' </summary>
    Dim lfModoEdicao As Short
    ''' <summary>
    ''' One movement object reused for every entry; Form_Load gives it its connection and sGravaLanc
    ''' sets its fields before each Salva.
    ''' </summary>
    Dim oMovim As New o76Movimento
    ''' <summary>
    ''' Lote object shared by load, save, delete and the launch button; each caller fills the key
    ''' (company, competence, secondary folha, vigência start, lote code) before calling MontaSet,
    ''' Salva or Exclui.
    ''' </summary>
    Dim oMovLot As New oMovimLote
    ''' <summary>
    ''' Per-lote entry counter: set to 0 only by cmdIncLote, incremented by sGravaLanc before each
    ''' save attempt and written zero-padded into the movement's Reserva field.
    ''' </summary>
    Dim lNroReg As Integer
    ''' <summary>
    ''' Option lists read in Form_Activate from module option 9, items 15 and 16, and handed
    ''' unchanged to oMovim in sGravaLanc.
    ''' </summary>
    Dim sListaRubricas As String = ""
    Dim sListaFolhas As String = ""

    ' ** private functions **
    '*************************************************************************************
    'Procedure : cbFilial_Click 
    '*************************************************************************************

    Private Sub cbFilial_Click() Handles cbFilial.Click

        ' Keeps the chosen filial's number, from the list's ItemData, in the global I_iNroFilial,
        ' which matrícula lookups, the matrícula picklist filter and the lotação access checks
        ' read later.
        I_iNroFilial = cbFilial.ItemData(cbFilial.ListIndex)

    End Sub

    '*************************************************************************************
    'Procedure : cbFilial_GotFocus 
    '*************************************************************************************

    Private Sub cbFilial_GotFocus() Handles cbFilial.GotFocus

        ' Focusing the filial list clears matrícula, lotação, rubrica, reference and value, so
        ' entries looked up under the previous filial are not carried over.
        Call sSetDefault()

    End Sub

    '*************************************************************************************
    'Procedure : cbTpPess_Click 
    '*************************************************************************************

    Private Sub cbTpPess_Click() Handles cbTpPess.Click

        Dim lResp As Short
        Dim sTmpStr As String = ""
        Call sSetDefault()

        ' The person-type code is the list text before the first hyphen, e.g. "AB-Something" gives
        ' "AB"; that code fetches the matrícula grouping into F_REM.F_mvlCodAgrupMatr, which
        ' filters matrícula lookups and the matrícula picklist.
        sTmpStr = cbTpPess.Text
        lResp = InStr(sTmpStr, "-")
        sTmpStr = VB.Left(sTmpStr, lResp - 1)
        lResp = oFAD.CR_fGetAgrupMatricula(sTmpStr, F_REM.F_mvlCodAgrupMatr)
        PC_sTipoPessoa = sTmpStr

    End Sub

    '*************************************************************************************
    'Procedure : chkCmp_Click 
    '*************************************************************************************

    Private Sub chkCmp_Click(ByRef Index As Short)

        ' Clicking a box moves focus to its own field; indices 0 to 5 are date, lotação,
        ' matrícula, rubrica, reference and value, the same order sSetFoco walks.
        If lfLoading = 0 Then

            Select Case Index
                Case 0
                    If txeDtLanc.Enabled Then txeDtLanc.SetFocus()
                Case 1
                    If txLotac.Enabled Then txLotac.SetFocus()
                Case 2
                    If txMatric.Enabled Then txMatric.SetFocus()
                Case 3
                    If txCodRub.Enabled Then txCodRub.SetFocus()
                Case 4
                    If txRef.Enabled Then txRef.SetFocus()
                Case 5
                    If txVal.Enabled Then txVal.SetFocus()
            End Select
        End If

    End Sub

    '*************************************************************************************
    'Procedure : cmdCancel_Click 
    '*************************************************************************************

    Private Sub cmdCancel_Click() Handles cmdCancel.Click

        ' Puts the lote area back into its idle state: the editing buttons are disabled and
        ' inclusion and the lote picklist are enabled.
        cmdExcl.Enabled = False
        cmdOKLanc.Enabled = False
        cmdSalva.Enabled = False
        cmdCancel.Enabled = False
        cmdIncLote.Enabled = True
        cmdPlst(1).Enabled = True

        ' Outside inclusion mode, reloading the lote from the database discards unsaved edits to
        ' its name, quantity or total; in inclusion mode nothing is reloaded and lfModoEdicao
        ' stays 1.
        If lfModoEdicao <> 1 Then
            Call sCarregaLote()
        End If


    End Sub

    '*************************************************************************************
    'Procedure : cmdEncLote_Click 
    '*************************************************************************************

    Private Sub cmdEncLote_Click() Handles cmdEncLote.Click

        ' Closes the current lote. The entry frame is locked, the lote and entry fields are
        ' emptied, and the lote buttons and toolbar OK button are enabled for choosing another
        ' lote.
        frDigLanc.Enabled = False
        cmdPlst(1).Enabled = True
        cmdIncLote.Enabled = True
        cmdOKLanc.Enabled = True
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crtbOk, CRToolBar80.crEnumTBBotaoStatus.crtbHabilitado)

        ' Clearing happens under lfLoading so the Change handlers do not turn Save and Cancel back
        ' on.
        lfLoading = True

        txCodLote.Text = ""
        txDenomLote.Text = ""
        txQtdeLancamento.Text = ""
        txTotalLote.Text = ""

        ' Matrícula, rubrica, reference and value stop carrying over to the next entry; the date
        ' and lotação boxes keep their state.
        chkCmp(2).Value = VBRUN.CheckBoxConstants.vbUnchecked
        chkCmp(3).Value = VBRUN.CheckBoxConstants.vbUnchecked
        chkCmp(4).Value = VBRUN.CheckBoxConstants.vbUnchecked
        chkCmp(5).Value = VBRUN.CheckBoxConstants.vbUnchecked

        ' The date mask is removed before the text is emptied, the same state txeDtLanc_LostFocus
        ' leaves the field in.
        txeDtLanc.Mask = ""
        txeDtLanc.Text = ""
        txLotac.Text = ""
        txMatric.Text = ""
        Label10.Caption = ""
        txCodRub.Text = ""
        Label16.Caption = ""
        txRef.Text = ""
        txVal.Text = ""


        lfLoading = 0


    End Sub

    ''' <summary>
    ''' Deletes the open lote only after four checks pass: the delete privilege, a non-empty lote
    ''' code, an open folha (PC_fFolhaFechada False) and a Yes answer to the confirmation; a closed
    ''' folha also drops the edit state through cmdCancel_Click.
    ''' </summary>
    Private Sub cmdExcl_Click() Handles cmdExcl.Click

        Dim lResp As Short

        If CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.crPrivExclusao, 0) Then

            If (Trim(txCodLote.Text) = "") Then
                lResp = oErr.CR_Msg(24, 16, "Crítica")
                cmdPlst(1).SetFocus()
            ElseIf PC_fFolhaFechada = True Then
                lResp = oErr.CR_Msg(462, 16, "Movim. por Lotes")
                Call cmdCancel_Click()
            Else
                lResp = oErr.CR_Msg(12, 292, "Exclusão")
                If lResp = vbYes Then
                    ' The error trap is armed only after the Yes answer; if Exclui fails, L0
                    ' reports through oErr and restores the cursor, and the lote fields keep their
                    ' values because they are cleared only after the delete.
                    On Error GoTo L0

                    'bd
                    With oMovLot
                        .CodEmpresa = HSIS.CodEmpresa
                        .DataCompetencia = PC_lCompetencia
                        .TipoFolhaSecund = PC_sTpFolha
                        .DtInicVigencia = PC_dDtIniVig
                        .CodLote = txCodLote.Text

                        .Exclui()

                        'audit
                        oAudit.CR_Registra("Exclusão de Lote de Movimento: " & txCodLote.Text)
                        'screen
                        cmdExcl.Enabled = False
                        cmdOKLanc.Enabled = False
                        cmdSalva.Enabled = False
                        cmdCancel.Enabled = False

                        ' Clearing under lfLoading keeps the Change handlers from re-enabling Save
                        ' and Cancel for the emptied lote.
                        lfLoading = True
                        txCodLote.Text = ""
                        txDenomLote.Text = ""
                        txQtdeLancamento.Text = ""
                        txTotalLote.Text = ""
                        lfLoading = False
                        MousePointer = VBRUN.MousePointerConstants.vbDefault ' Returns cursor
                    End With

                    Exit Sub

L0:
                    oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exclusão de Lote")
                    MousePointer = VBRUN.MousePointerConstants.vbDefault ' Returns cursor

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves the current entry only while the folha is open; with a closed folha the button does
    ''' nothing. The date is checked first, a blank lotação is replaced, fCritica validates the
    ''' rest, sGravaLanc writes, and sSetFoco(0) prepares the next entry.
    ''' </summary>
    Private Sub cmdGrava_Click() Handles cmdGrava.Click

        Dim lResp As Short

        If PC_fFolhaFechada = False Then
            If IsDate6(txeDtLanc.Text) = False Then
                lResp = oErr.CR_Msg(22, 16, "Crítica: Data de Lançamento")
                txeDtLanc.SetFocus()
                Exit Sub
            End If

            ' A blank lotação is sent as 17 "X" characters in the shared lotação code, overriding
            ' the empty value txLotac_Change copied there.
            If Trim(txLotac.Text) = "" Then
                F_REM.F_sCodLotacao = String6(17, "X")
            End If

            If fCritica() = True Then
                Call sGravaLanc()
                Call sSetFoco(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the lote print form for users with the print privilege; the toolbar's IMPRIME key
    ''' calls it.
    ''' </summary>
    Private Sub sImprime()

        If CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.crPrivImpressao, 0) Then

            MousePointer = VBRUN.MousePointerConstants.vbHourglass

            f76MovLoteImprime.Show(0, Nothing)

            Refresh()

            MousePointer = VBRUN.MousePointerConstants.vbDefault

        End If

    End Sub

    ''' <summary>
    ''' Starts inclusion of a new lote: checks the inclusion privilege and an open folha, sets
    ''' lfModoEdicao to 1, locks the other lote actions and opens the code field for typing.
    ''' </summary>
    Private Sub cmdIncLote_Click() Handles cmdIncLote.Click
        If CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.crPrivInclusao, 0) Then
            If PC_fFolhaFechada = True Then
                oErr.CR_Msg(462, 16, "Movim. por Lotes")
                Exit Sub
            End If
            lfModoEdicao = 1

            cmdPlst(1).Enabled = False
            cmdExcl.Enabled = False
            cmdOKLanc.Enabled = False
            cmdIncLote.Enabled = False

            txCodLote.Enabled = True
            ' Emptying the code can fire txCodLote_Change, which disables Save and Cancel, so they
            ' are enabled again after it below.
            txCodLote.Text = ""
            txDenomLote.Text = ""
            txQtdeLancamento.Text = ""
            txTotalLote.Text = ""
            txCodLote.SetFocus()
            cmdSalva.Enabled = True
            cmdCancel.Enabled = True
            ' Numbering in the Reserva field starts again, so the first entry saved under the new
            ' lote gets 1.
            lNroReg = 0
        End If

    End Sub

    ''' <summary>
    ''' Opens the launch form from what is on screen, without reading the lote back from the
    ''' database (cmdOKLanc_Click does) and without passing the privilege string.
    ''' </summary>
    Private Sub cmdLancam_Click() Handles cmdLancam.Click

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        If Trim(txLotac.Text) = "" Then
            F_REM.F_sCodLotacao = String6(17, "X")
        End If

        ' F_sDenom joins folha type and folha name with a hyphen, e.g. type "M" and name "Mensal"
        ' give "M-Mensal".
        F_REM.F_sDenom = txeTpFol.Text & "-" & txNomeFol.Text
        F_REM.F_sCodLote = txCodLote.Text
        F_REM.F_sDenomLote = txDenomLote.Text
        ' Blank quantity and total are sent as 0; otherwise CInt and CDbl read the formatted text,
        ' group separators included.
        F_REM.F_lQtdeLanc = If(Trim(txQtdeLancamento.Text) = "", 0, CInt(txQtdeLancamento.Text))
        F_REM.F_TotalLote = If(Trim(txTotalLote.Text) = "", 0, CDbl(txTotalLote.Text))
        F_REM.F_dDtIniVig = txDtIniVig.Text
        F_REM.F_dDtFimVig = txDtFimVig.Text

        f76MovLoteLancamento.Show(0, Nothing)

        MousePointer = VBRUN.MousePointerConstants.vbDefault ' Returns cursor

    End Sub

    Private Sub cmdOK_Click()

        Unload6(Me)

    End Sub

    '*************************************************************************************
    'Procedure : fCritica 
    '*************************************************************************************

    Private Function fCritica() As Short

        ' Returns True (-1) when the entry may be saved and False (0) at the first failing check,
        ' after its message. Matrícula and rubrica are re-checked only while vM or vR is 0, that
        ' is when their Enter handlers did not accept them. Reference and value are always
        ' normalised: blank becomes 0 and the text is reformatted.
        Dim lResp As Short

        ' Starts as success; each failing check sets False, and matrícula and rubrica failures
        ' jump straight to L0 at the end.
        fCritica = True

        If Not vM Then

            ' The matrícula must be numeric and non-zero; e.g. "0" and "12a" are both rejected
            ' with message 24.
            If ((IsNumeric6(txMatric.Text) = False) Or (Val(txMatric.Text) = 0)) Then
                lResp = oErr.CR_Msg(24, 16, "Crítica")
                txMatric.SetFocus()
                fCritica = False
                GoTo L0
            End If

            ' Resolves the matrícula to a person code within the company and the chosen grouping,
            ' and within the selected filial unless P_InsNumMatr is 1 (then 0 is passed); -1 is
            ' treated as a failed lookup.
            F_REM.F_mvlCodPessoa = oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, If(P_InsNumMatr <> 1, I_iNroFilial, 0), F_REM.F_mvlCodAgrupMatr, 0, txMatric.Text, 1, 2)

            If ((F_REM.F_mvlCodPessoa) = -1) Then
                lResp = oErr.CR_Msg(128, 16, "Crítica")
                txMatric.SetFocus()
                fCritica = False
                GoTo L0
            End If

            ' Analise de tipo de pessoa por folha
            lResp = oModObj.CR_fVerifTpPessFolha(F_REM.F_mvlCodPessoa, P_EmpTpFolha, PC_sTpFolApr)
            ' The person's type must be linked to folha type PC_sTpFolApr under P_EmpTpFolha; -1
            ' rejects the entry.
            If lResp = -1 Then
                MsgBox6("O tipo de pessoa do colaborador não está associado a esta folha!", MsgBoxStyle.Critical, "Crítica")
                txMatric.SetFocus()
                fCritica = False
                GoTo L0
            End If

            ' The name shown comes from the global I_sNomePessoa, not from a lookup in this
            ' function.
            Label16.Caption = I_sNomePessoa

        End If

        If Not vR Then

            If ((IsNumeric6(txCodRub.Text) = False) Or (Val(txCodRub.Text) = 0)) Then
                lResp = oErr.CR_Msg(47, 16, "Crítica")
                txCodRub.SetFocus()
                fCritica = False
                GoTo L0
            End If

            ' An empty name from the rubrica lookup rejects the code and empties the field without
            ' moving focus.
            Label17.Caption = oModObj.CR_fGetRubNome(P_EmpRubrica, CShort(txCodRub.Text))

            If ((Label17.Caption) = "") Then
                lResp = oErr.CR_Msg(93, 16, "Crítica")
                txCodRub.Text = ""
                fCritica = False
                GoTo L0
            End If

            ' CR_fRubFixa reads the table company set just above; a result of 2 rejects the
            ' rubrica as disabled.
            oModObj.CR_CodEmpTabela = P_EmpRubrica
            ' analise de rubrica Desabilitada.
            If oModObj.CR_fRubFixa(CShort(txCodRub.Text)) = 2 Then
                MsgBox("Rubrica Desabilitada!", MsgBoxStyle.Critical, "Crítica")
                txCodRub.Text = ""
                fCritica = False
                GoTo L0
            End If

            ' When the folha-rubrica call returns True but leaves I_sArgRet empty, the rubrica is
            ' refused for this folha with message 173; a False result lets it pass because AndAlso
            ' stops there.
            If oFAD.CR_fGetFolhaRubDef(CShort(txCodRub.Text), PC_sTpFolha, I_sArgRet) AndAlso I_sArgRet = "" Then
                lResp = oErr.CR_Msg(173, 16, "Folha: " & PC_sTpFolha)
                txCodRub.SetFocus()
                fCritica = False
                GoTo L0
            End If

            ' Focus moves to the reference while checking goes on; a later failure or sSetFoco(0)
            ' after the save moves it again.
            txRef.SetFocus()

        End If

        ' Blank reference and value count as 0; e.g. an empty reference becomes zero with four
        ' decimals, and an empty value zero with two under the Fixed format.
        If Trim(txRef.Text) = "" Then
            txRef.Text = 0
        End If

        If Not IsNumeric6(txRef.Text) Then
            lResp = oErr.CR_Msg(168, 16, "Folha: " & PC_sTpFolha)
            txRef.SetFocus()
            fCritica = False
        Else
            txRef.Text = Format6(Trim(txRef.Text), "#,##0.0000", 0, 0)

            ' Analise do Valor
            If Trim(txVal.Text) = "" Then
                txVal.Text = 0
            End If

            If Not IsNumeric6(txVal.Text) Then
                lResp = oErr.CR_Msg(168, 16, "Folha: " & PC_sTpFolha)
                txVal.SetFocus()
                fCritica = False
            Else
                txVal.Text = Format6(Trim(txVal.Text), "Fixed", 0, 0)
            End If
        End If


L0:

    End Function

    '*************************************************************************************
    'Procedure : cmdPLst_Click 
    '*************************************************************************************

    Private Sub cmdPLst_Click(ByRef Index As Short)

        ' Sets up the shared PL1 picklist for the button pressed and opens it with Ativa; the
        ' chosen row comes back through PL1_Change with the same index. .Sql holds the table list
        ' and WHERE clause, and Campo1 to Campo3 with the ORDER BY strings give the shown columns
        ' and sort orders.
        Dim sSqlWhere As String = ""
        Dim sSqlRestriAdc As String = ""


        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        With PL1
            ' Each use starts from the default list type, the database class and connection, and
            ' Indice, which PL1_Change receives back.
            .DBClasse = HSIS.BDClasse
            SetaConexao(.DBConexao)
            .Tipo = CRPLst80.crEnumTipoPickList.crCRPListaDefault
            .Indice = Index

            Select Case Index
                ' Button 0 does not use the picklist: it resets the entry fields, opens the folha
                ' selection form and returns before Ativa, restoring the cursor itself.
                Case 0
                    Call sSetDefault()
                    f76SelFolhaCadastro.Show(0, Nothing)
                    MousePointer = VBRUN.MousePointerConstants.vbDefault
                    Exit Sub

                Case 1
                    .Titulo = "Lotes"
                    .Campo1 = "mvlCodLote"
                    .Campo2 = "mvlDenomLote"
                    ' Lotes are filtered by the same key the lote object uses (company,
                    ' competence, secondary folha, vigência start); CR_FormatData writes the date
                    ' in the form the database class expects.
                    sSqlWhere = "MOVIM_LOTE WHERE mvlCodEmpresa=" & "'" & HSIS.CodEmpresa & "'"
                    sSqlWhere = sSqlWhere & " AND mvlDataCompetencia=" & CStr(PC_lCompetencia)
                    sSqlWhere = sSqlWhere & " AND mvlTipoFolhaSecund=" & "'" & PC_sTpFolha & "'"
                    sSqlWhere = sSqlWhere & " AND mvlDtInicVigencia = " & oLib.CR_FormatData(PC_dDtIniVig, HSIS.BDClasse)
                    .Sql = sSqlWhere
                    .SqlOrdCod = "ORDER BY mvlCodLote ASC"

                Case 2
                    ' With MetodoRateio 1 the lotação list uses the crCRPListaBIN type, fed by
                    ' company, filial, restriction and user instead of SQL; otherwise it lists GPS
                    ' codes whose enabled flag is 0 or null.
                    If F_REM.F_Opcoes.MetodoRateio = 1 Then
                        .Tipo = CRPLst80.crEnumTipoPickList.crCRPListaBIN
                        .Titulo = "Lotação"
                        .CodEmpresa = HSIS.CodEmpresa
                        .NroFilial = I_iNroFilial
                        .Restricao = oModObj.CR_TipoRestricao
                        .UserGrupo = HSIS.UsrNivel
                        .UserID = HSIS.UsrNome
                    Else
                        .Tipo = CRPLst80.crEnumTipoPickList.crCRPListaDefault
                        .Titulo = "Grps"
                        .Campo1 = "grpCodGRPS"
                        .Campo2 = "grpDenominacao"
                        .Sql = "GPRS" & " WHERE grpCodEmpresa=" & "'" & HSIS.CodEmpresa & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                        .SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                        .SqlOrdAlfa = "ORDER BY grpDenominacao ASC"

                    End If

                Case 3
                    .Tipo = CRPLst80.crEnumTipoPickList.crCRPListaComTotal
                    .Titulo = "Matrículas"
                    'bd
                    sSqlWhere = "MATRICULA_EXTERNA,PESSOA_PESS,TIPOFOLHA_TIPOPESSOA, PESSOA_FUNC WHERE mteCodEmpresa = " & "'" & HSIS.CodEmpresa & "'"
                    sSqlWhere = sSqlWhere & " and mteCodPessoa = pfuCodPessoa"
                    sSqlWhere = sSqlWhere & " and mteNroFilial = " & CStr(I_iNroFilial)
                    sSqlWhere = sSqlWhere & " and mteCodAgrupMatr = " & "'" & F_REM.F_mvlCodAgrupMatr & "'"
                    sSqlWhere = sSqlWhere & " and mteCandidato =0"

                    sSqlWhere = sSqlWhere & " and mteCodPessoa = pesCodPessoa"
                    sSqlWhere = sSqlWhere & " and pesTipoPessoa = ttpTipoPessoa"
                    sSqlWhere = sSqlWhere & " and ttpCodEmpresa = " & "'" & P_EmpTpFolha & "'"
                    sSqlWhere = sSqlWhere & " and ttptipofolha = '" & PC_sTpFolApr & "'"

                    sSqlRestriAdc = CR_GetSqlAplRestricao(HSIS.CodEmpresa, "mteNroFilial", "pfuCodLotacao", oModObj.CR_TipoRestricao)
                    sSqlWhere = sSqlWhere & sSqlRestriAdc

                    .Sql = sSqlWhere

                    .MatrInicial = oModObj.CR_fGetMatrInicial(HSIS.CodEmpresa, If(P_InsNumMatr <> 1, I_iNroFilial, 0), I_iNroFilial, F_REM.F_mvlCodAgrupMatr, 0, True)

                Case 4
                    .Titulo = "Rubricas"
                    .TituloCol1 = "Código"
                    .TituloCol2 = "Tipo"
                    .TituloCol3 = "Denominação"
                    .Campo1 = "rubCodigoRubrica"
                    .Campo2 = "rubTipo"
                    .Campo3 = "rubDenominacao"
                    ' Only rubricas linked to the secondary folha type and enabled (flag 0 or
                    ' null) are offered.
                    sSqlWhere = "RUBRICA R, TIPOFOLHA_RUBRICA TR"
                    sSqlWhere = sSqlWhere & " WHERE R.rubCodEmpresa=" & "'" & P_EmpRubrica & "'"
                    sSqlWhere = sSqlWhere & " AND R.rubCodigoRubrica=TR.ttrCodigoRubrica"
                    sSqlWhere = sSqlWhere & " AND TR.ttrTipoFolha='" & PC_sTpFolha & "'"
                    sSqlWhere = sSqlWhere & " AND (R.rubHabilitada=0 OR rubHabilitada IS NULL)"

                    .Sql = sSqlWhere
                    .SqlOrdCod = "ORDER BY R.rubCodigoRubrica ASC"
                    .SqlOrdAlfa = "ORDER BY R.rubDenominacao ASC"

            End Select

            .Ativa()

        End With

    End Sub

    '*************************************************************************************
    'Procedure : cmdSalva_Click 
    '*************************************************************************************

    Private Sub cmdSalva_Click() Handles cmdSalva.Click
        ' Checks the lote header before sGravaLote: inclusion privilege, open folha (otherwise the
        ' edit is cancelled), non-empty code and name, and numeric quantity and total.
        Dim lResp As Short

        If CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.crPrivInclusao, 0) Then
            If PC_fFolhaFechada = True Then
                lResp = oErr.CR_Msg(462, 16, "Movim. por Lotes")
                cmdCancel_Click()
                Exit Sub
            End If
            If Trim(txCodLote.Text) = "" Then
                lResp = oErr.CR_Msg(24, 16, "Crítica")
                txCodLote.SetFocus()
                Exit Sub
            End If
            If Trim(txDenomLote.Text) = "" Then
                lResp = oErr.CR_Msg(24, 16, "Crítica")
                txDenomLote.SetFocus()
                Exit Sub
            End If
            ' Blank quantity or total becomes 0 before the numeric test, so an empty field saves
            ' as zero instead of failing.
            If Trim(txQtdeLancamento.Text) = "" Then
                txQtdeLancamento.Text = 0
            End If

            If Not IsNumeric6(Trim(txQtdeLancamento.Text)) Then
                lResp = oErr.CR_Msg(24, 16, "Crítica")
                txQtdeLancamento.SetFocus()
                Exit Sub
            End If
            If Trim(txTotalLote.Text) = "" Then
                txTotalLote.Text = 0
            End If

            If Not IsNumeric6(Trim(txTotalLote.Text)) Then
                lResp = oErr.CR_Msg(24, 16, "Crítica")
                txTotalLote.SetFocus()
                Exit Sub
            End If

            Call sGravaLote()
        End If

    End Sub

    ''' <summary>
    ''' Reads the lote back from the database by its key and, when found, passes its stored name,
    ''' quantity and total with folha, vigência and the privilege string to the launch form through
    ''' F_REM fields.
    ''' </summary>
    Private Sub cmdOKLanc_Click() Handles cmdOKLanc.Click

        Dim lResp As Short

        On Error GoTo L0

        If Trim(txCodLote.Text) = "" Then
            lResp = oErr.CR_Msg(24, 16, "Crítica")
            cmdPlst(1).SetFocus()
            Exit Sub
        End If

        MousePointer = VBRUN.MousePointerConstants.vbHourglass 'cursor

        With oMovLot

            .CodEmpresa = HSIS.CodEmpresa
            .DataCompetencia = PC_lCompetencia
            .TipoFolhaSecund = PC_sTpFolha
            .DtInicVigencia = PC_dDtIniVig
            .CodLote = txCodLote.Text

            .MontaSet()

            ' Retorno 1 shows message 45; Case Is <= 1 only sees what Case 1 did not catch, so
            ' values below 1 count as found, and values above 1 do nothing.
            Select Case .Retorno
                Case 1
                    lResp = oErr.CR_Msg(45, 16, "Lancamentos")
                Case Is <= 1

                    ' As in cmdGrava_Click, a blank lotação is passed on as 17 "X" characters.
                    If Trim(txLotac.Text) = "" Then
                        F_REM.F_sCodLotacao = String6(17, "X")
                    End If

                    F_REM.F_sDenom = txeTpFol.Text & "-" & txNomeFol.Text
                    F_REM.F_sCodLote = .CodLote
                    F_REM.F_sDenomLote = .DenomLote
                    F_REM.F_lQtdeLanc = .QtdeLancamento
                    F_REM.F_TotalLote = .TotalLote
                    F_REM.F_dDtIniVig = txDtIniVig.Text
                    F_REM.F_dDtFimVig = txDtFimVig.Text
                    F_REM.F_movUsrPriv = lsUsrPrivInd

                    f76MovLoteLancamento.Show(0, Nothing)

            End Select

        End With

        MousePointer = VBRUN.MousePointerConstants.vbDefault

        Exit Sub

L0:

        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Lancamentos")
        MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    '*************************************************************************************
    'Procedure : CRTBAR1_Clicado 
    '*************************************************************************************

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        ' Errors raised by the toolbar actions are ignored; "SAI" closes the form and "IMPRIME"
        ' prints.
        On Error Resume Next

        Select Case Button.Key
            Case "SAI"
                Unload6(Me)
            Case "IMPRIME"
                Call sImprime()

        End Select

    End Sub

    ''' <summary>
    ''' Runs on every activation, so the folha, competence and vigência globals are read again each
    ''' time. Without a secondary folha type, the matrícula field and folha picklist button are
    ''' disabled and the rest of the set-up is skipped.
    ''' </summary>
    Private Sub Form_Activate() Handles MyBase.Activate
        Dim lResp As Short

        If Len6(PC_sTpFolha) = 0 Then
            lResp = oErr.CR_Msg(131, 16, "Movimento")
            txMatric.Enabled = False
            cmdPlst(0).Enabled = False
            Exit Sub
        End If

        ' Names beside fields that do not carry over are cleared; carried-over fields keep both
        ' code and name.
        If chkCmp(1).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            Label10.Caption = ""
        End If

        If chkCmp(2).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            Label16.Caption = ""
        End If

        If chkCmp(3).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            Label17.Caption = ""
        End If

        txMatric.Enabled = True
        cmdPlst(0).Enabled = True

        ' sGravaLote and the launch buttons read the vigência dates from these screen copies.
        txeCompet.Text = PC_lCompetencia
        txDtIniVig.Text = PC_dDtIniVig
        txDtFimVig.Text = PC_dDtFimVig
        txeTpFol.Text = PC_sTpFolha

        F_Main.oREMObj.REM_CodEmpTabela = P_EmpRubrica
        txNomeFol.Text = F_Main.oREMObj.REM_fGetNomeTpFolha(txeTpFol.Text)

        ' Reloads the two option lists that sGravaLanc hands to every movement.
        oFAD.CR_fGetOpcaoModulo(9, 15, sListaRubricas)

        oFAD.CR_fGetOpcaoModulo(9, 16, sListaFolhas)
        ' The replace/add mode box is restored from what F_fSetModoMovimento reads, and sGravaLanc
        ' turns it into SomaMovim.
        chkSomaMov.Value = F_REM.F_fSetModoMovimento(crEnumOpRegistry.cr0LeRegistry, 0)

        ' F_iTrataFracaoMinuto 2 labels hours as hundredths and any other value as minutes; with
        ' 1, sGravaLanc converts hour references from minutes to hundredths before saving.
        If F_REM.F_iTrataFracaoMinuto = 2 Then
            Label29.Caption = "Centésimos"
        Else
            Label29.Caption = "Minutos"
        End If

        ' Builds F_REM.vRubHora, which Form_Unload erases when the form closes.
        F_REM.F_sMontaVetorRubHora()


    End Sub


    '*************************************************************************************
    'Procedure : Form_Load 
    '*************************************************************************************

    Private Sub Form_Load() Handles MyBase.Load

        ' Prepares the form once: help context, position, toolbar, privilege string and database
        ' connections, then shows the form before filling the filial and person-type lists.
        setaHelpContextID(Me)

        Top = 0 ' pixels
        Left = 100 ' pixels

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        lsUsrPrivInd = F_REM.F_Priv.Movimento


        ' From here on errors are skipped, so a failed connection set-up or list fill does not
        ' stop the load, and lfLoading is still lowered at the end.
        On Error Resume Next
        With oMovim
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
        End With

        With oMovLot
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
        End With

        If F_REM.F_Opcoes.MetodoRateio = 1 Then
            chkCmp(1).Caption = "Lotação"
        Else
            chkCmp(1).Caption = "GPS"
        End If

        If oModObj.fGetNroPackAtual() >= 24 Then
            txCodLote.MaxLength = 50
        Else
            txCodLote.MaxLength = 10
        End If

        ' lfLoading stays raised while Show and the list fills run, so events they fire do not
        ' mark the lote as changed.
        lfLoading = True

        My.Forms.MDILantalia.WindowState = System.Windows.Forms.FormWindowState.Maximized

        ' The form is shown before the lists are filled, and DoEvents6 with Refresh lets it
        ' repaint between the fills.
        Me.Show(0, Nothing)

        Call oModObj.CR_sCarregaFiliais(cbFilial, 2)

        Call DoEvents6()
        Call Me.Refresh()

        Call F_REM.F_sBuscaTpPessFol(cbTpPess, PC_sTpFolApr)
        Call DoEvents6()
        Call Me.Refresh()

        ' No matrícula is selected when the form opens.
        F_REM.F_mvlMatricula = 0

        'audit
        oAudit.CR_Registra("Entrada Movimento - Lotes")

        lfLoading = False

    End Sub

    '*************************************************************************************
    'Procedure : Form_Unload 
    '*************************************************************************************

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload


        ' Erases the hour-rubrica vector built in Form_Activate; errors are skipped, so this step
        ' does not stop the form from closing.
        On Error Resume Next
        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        VB6ArrayMethods.Erase6(F_REM.vRubHora)

        MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    '*************************************************************************************
    'Procedure : sGravaLote 
    '*************************************************************************************

    Private Sub sGravaLote()

        ' Writes the lote header with Salva, passing lfModoEdicao (1 for a new lote), then sets
        ' the screen from Retorno; errors go to L0, which reports them and restores the cursor.
        Dim lResp As Short

        On Error GoTo L0

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        With oMovLot
            .CodEmpresa = HSIS.CodEmpresa
            .TipoFolha = PC_sTpFolApr
            .TipoFolhaSecund = PC_sTpFolha
            .DataCompetencia = PC_lCompetencia
            ' The vigência dates come from the text boxes Form_Activate filled from PC_dDtIniVig
            ' and PC_dDtFimVig, while the other lote calls read PC_dDtIniVig directly.
            .DtInicVigencia = txDtIniVig.Text
            .DtFimVigencia = txDtFimVig.Text
            .CodLote = txCodLote.Text
            .DenomLote = txDenomLote.Text
            ' CInt reads the group separator that LostFocus and the batch load put in the
            ' quantity, so "1.234" is saved as 1234.
            .QtdeLancamento = CInt(txQtdeLancamento.Text)
            .TotalLote = CDbl(txTotalLote.Text)

            .Salva(lfModoEdicao)

            ' Retorno 45 and 15 show their messages and leave Save and Cancel on for another
            ' attempt; only 1 or below ends the edit, unlike sCarregaLote, which treats 1 as a
            ' message.
            If .Retorno = 45 Then
                lResp = oErr.CR_Msg(45, 16, "Gravação de Lote")
            ElseIf .Retorno = 15 Then
                lResp = oErr.CR_Msg(15, 16, "Gravação de Lote")
            ElseIf .Retorno <= 1 Then
                ' A newly included lote goes straight to entry: the entry frame opens with focus
                ' on the date. An edited lote instead returns to the lote selection state.
                If lfModoEdicao = 1 Then
                    frDigLanc.Enabled = True
                    txeDtLanc.SetFocus()
                Else
                    CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crtbOk, CRToolBar80.crEnumTBBotaoStatus.crtbHabilitado)
                    cmdIncLote.Enabled = True
                    cmdOKLanc.Enabled = True
                    cmdPlst(1).Enabled = True
                    cmdPlst(1).SetFocus()

                End If
                ' Screen
                cmdSalva.Enabled = False
                cmdCancel.Enabled = False
                ' The mode returns to 0, so a later Cancel reloads this lote from the database.
                lfModoEdicao = 0
            End If
        End With

        MousePointer = VBRUN.MousePointerConstants.vbDefault

        Exit Sub

L0:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Alteração de Lote")
        MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    '*************************************************************************************
    'Procedure : sGravaLanc 
    '*************************************************************************************

    Private Sub sGravaLanc()

        ' Builds one movement from the screen and globals. It tags the movement with the lote code
        ' in IdentProces and a per-lote counter in Reserva. It saves only when no movement exists
        ' yet for the same person, secondary folha, competence and rubrica, and audits only a save
        ' that returns 0.
        On Error GoTo L0

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        With oMovim
            .NomeFolha = oModObj.CR_fGetNomeFolha(P_EmpTpFolha, PC_sTpFolha)
            .ListaRubricas = sListaRubricas
            .ListaFolhas = sListaFolhas

            .CodUsuario = HSIS.UsrNome

            ' 02/04/2003
            If Not CDbl(Me.txRef.Text) = 0 And F_REM.F_iTrataFracaoMinuto = 1 AndAlso F_REM.F_fRubRefHora(CShort(Me.txCodRub.Text)) <> 0 Then
                ' Converts the reference from minutes to hundredths when it is non-zero, minute
                ' mode (F_iTrataFracaoMinuto 1) is on and F_fRubRefHora is non-zero for the
                ' rubrica; the converted text replaces the field, so the audit line shows the
                ' converted number.
                Me.txRef.Text = oLib.CR_fConvMinParaCents(CDbl(Me.txRef.Text))
            End If

            ' The person code is the one resolved during matrícula validation; the sequence and
            ' registry numbers below are always sent as 0.
            .CodEmpresa = HSIS.CodEmpresa
            .CodPessoa = F_REM.F_mvlCodPessoa
            .TipoFolha = Trim(PC_sTpFolApr)
            .TipoFolhaSecund = PC_sTpFolha
            .DataCompetencia = PC_lCompetencia

            .DtInicVigencial = PC_dDtIniVig
            .CodRubrica = CShort(txCodRub.Text)
            .NroSequencial = 0
            .DtLancamento = txeDtLanc.Text
            .CodLotacao = F_REM.F_sCodLotacao
            .CodCentroCusto = ""
            ' The matrícula is saved as a number; the Enter handler or fCritica already required
            ' it to be numeric and non-zero.
            .NroMatrExterno = CInt(txMatric.Text)
            .DtFimVigencia = PC_dDtFimVig
            .NroFilial = I_iNroFilial
            .Valor = CDbl(txVal.Text)
            .Referencia = CDbl(txRef.Text)
            .NroRegistro = 0
            .IdentProces = txCodLote.Text

            If chkSomaMov.Value = VBRUN.CheckBoxConstants.vbChecked Then
                .SomaMovim = True
            Else
                .SomaMovim = False
            End If


            ' The counter grows before the existence check, so an entry skipped as a duplicate
            ' still uses up a number.
            lNroReg += 1

            ' Reserva is 10 spaces, the counter padded to 10 digits, then the user name; e.g.
            ' entry 7 by user "OPERADOR" gives 10 spaces, "0000000007" and "OPERADOR". When
            ' vSizeMovReserva is 30, only the name's last 10 characters are kept, so the field is
            ' at most 30 long.
            If F_REM.vSizeMovReserva = 30 Then
                .Reserva = Space(10) & VB.Right("0000000000" & lNroReg, 10) & VB.Right(HSIS.UsrNome, 10)
            Else
                .Reserva = Space(10) & VB.Right("0000000000" & lNroReg, 10) & HSIS.UsrNome
            End If

            ' An existing movement with the same person, secondary folha, competence and rubrica
            ' makes this entry skip the save without any message here.
            If F_REM.F_fExisteMovimento(oMovim.CodPessoa, oMovim.TipoFolhaSecund, VB6SpecialMethods.ByVal6(oMovim.DataCompetencia), VB6SpecialMethods.ByVal6(oMovim.CodRubrica)) = False Then
                .Salva()

                If .Retorno = 0 Then
                    oAudit.CR_Registra("Digitação Movimento: " & "Folha " & PC_sTpFolha & " / Rubrica " & txCodRub.Text & " / Ref. " & txRef.Text & " / Valor " & txVal.Text & " / Matricula " & txMatric.Text & " Compet.: " & CStr(oMovim.DataCompetencia))
                End If
            End If

        End With

        MousePointer = VBRUN.MousePointerConstants.vbDefault

        Exit Sub

L0:

        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Gravação de Lançamento")
        MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Resets the entry after a new folha, filial or person type is chosen. Codes, names, reference
    ''' and value are emptied, date and lotação are set to carry over, and vM and vR are lowered so
    ''' fCritica checks again.
    ''' </summary>
    Private Sub sSetDefault()

        txRef.Text = ""
        txVal.Text = ""

        chkCmp(0).Value = VBRUN.CheckBoxConstants.vbChecked
        chkCmp(1).Value = VBRUN.CheckBoxConstants.vbChecked

        txLotac.Text = ""
        Label10.Caption = ""
        txMatric.Text = ""
        Label16.Caption = ""
        txCodRub.Text = ""
        Label17.Caption = ""
        vM = 0
        vR = 0

    End Sub

    '*************************************************************************************
    'Procedure : sSetFoco 
    '*************************************************************************************
    Private Sub sSetFoco(ByVal pOrigem As Short)

        ' Decides what follows an accepted field, reading the chkCmp boxes as carry-over flags in
        ' the order date, lotação, matrícula, rubrica, reference, value. pOrigem 1 to 5 names the
        ' field just accepted, and the walk starts at the next one; 0 is the reset after a save
        ' and starts at the date. Each field that does not carry over is cleared on the way, until
        ' the first such field among rubrica, reference and value ends the walk, and focus then
        ' goes to the earliest field cleared. Errors are skipped.
        On Error Resume Next

        Dim lRV As Short
        Dim lResp As Short
        Dim bGravaFlag As Boolean
        Dim i As Short
        Dim cON As Boolean

        lRV = -1

        cON = True

        ' cON stays True only when all six boxes are checked; then message 464 is shown and
        ' nothing is cleared, focused or saved.
        i = 0
        Do
            If (chkCmp(i).Value = VBRUN.CheckBoxConstants.vbUnchecked) Then
                cON = False
                Exit Do
            End If
            i = i + 1
        Loop While i <= 5

        If cON Then
            lResp = oErr.CR_Msg(464, 16, "Crítica")
            i = lResp
        Else

            ' Only calls from an Enter handler may save, so the reset that follows a save does not
            ' start another save.
            If pOrigem = 0 Then
                bGravaFlag = False ' fica de fora
            Else
                bGravaFlag = True
            End If


            ' pOrigem 1 to 5 jump past the earlier sections, so fields before the one just
            ' accepted are never cleared; e.g. pOrigem 3 (Enter in matrícula) starts at L2, and if
            ' rubrica does not carry over it clears rubrica and vR, sets lRV to 3 and focuses
            ' txCodRub.
            Select Case pOrigem


                Case 0

                Case 1
                    GoTo L0

                Case 2
                    GoTo L1

                Case 3
                    GoTo L2

                Case 4
                    GoTo L3

                Case 5
                    GoTo L4

            End Select

            ' Runs only for pOrigem 0: a date that does not carry over is cleared and becomes
            ' focus target 0. Reference and value are set to formatted zeros here, but L3 and L4
            ' may empty them again.
            If (chkCmp(0).Value = VBRUN.CheckBoxConstants.vbUnchecked) Then
                txeDtLanc.Text = ""
                lRV = 0
            End If

            If (chkCmp(4).Value = VBRUN.CheckBoxConstants.vbUnchecked) Then
                txRef.Text = Format6(0.0, "#,##0.0000", 0, 0)
            End If

            If (chkCmp(5).Value = VBRUN.CheckBoxConstants.vbUnchecked) Then
                txVal.Text = Format6(0.0, "fixed", 0, 0)
            End If

L0:

            ' lRV keeps the first field cleared; later sections only clear their own fields.
            If (chkCmp(1).Value = VBRUN.CheckBoxConstants.vbUnchecked) Then
                If lRV = -1 Then
                    lRV = 1
                End If
                txLotac.Text = ""
                Label10.Caption = ""
            End If

L1:

            If (chkCmp(2).Value = VBRUN.CheckBoxConstants.vbUnchecked) Then
                If lRV = -1 Then
                    lRV = 2
                End If
                txMatric.Text = ""
                vM = 0
                Label16.Caption = ""
            End If

L2:
            ' A rubrica that does not carry over ends the walk here: reference and value are left
            ' as they are.
            If (chkCmp(3).Value = VBRUN.CheckBoxConstants.vbUnchecked) Then
                If lRV = -1 Then
                    lRV = 3
                End If
                txCodRub.Text = ""
                vR = 0
                Label17.Caption = ""
                GoTo L5
            End If

L3:
            If (chkCmp(4).Value = VBRUN.CheckBoxConstants.vbUnchecked) Then
                If lRV = -1 Then
                    lRV = 4
                End If
                txRef.Text = ""
                GoTo L5
            End If

L4:
            If (chkCmp(5).Value = VBRUN.CheckBoxConstants.vbUnchecked) Then
                If lRV = -1 Then
                    lRV = 5
                End If
                txVal.Text = ""
            Else


                ' A carried-over value ends the walk. From an Enter handler the entry is saved
                ' through cmdGrava_Click, and either way the routine returns without the focus
                ' step, even when an earlier field was cleared.
                If bGravaFlag = True Then
                    Call cmdGrava_Click()
                End If

                Exit Sub
            End If


L5:
            ' Focus goes to the earliest field cleared on the walk.
            Select Case lRV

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

                Case 5
                    txVal.SetFocus()
            End Select
        End If


    End Sub

    '*************************************************************************************
    'Procedure : sCarregaLote 
    '*************************************************************************************

    Private Sub sCarregaLote()

        ' Loads the lote whose code is in txCodLote and fills its name, quantity and total. The
        ' fill runs under lfLoading so Save and Cancel stay off, and lfModoEdicao becomes 0 so the
        ' lote is handled as an existing one.
        Dim lResp As Short

        On Error GoTo L0

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        lfModoEdicao = 0
        lfLoading = True

        txDenomLote.Text = ""
        txQtdeLancamento.Text = ""
        txTotalLote.Text = ""

        With oMovLot
            .CodEmpresa = HSIS.CodEmpresa
            .DataCompetencia = PC_lCompetencia
            .TipoFolhaSecund = PC_sTpFolha
            .DtInicVigencia = PC_dDtIniVig
            .CodLote = txCodLote.Text

            .MontaSet()

            ' Retorno 1 shows message 45 and leaves the fields empty; values below 1 mean the lote
            ' was found, and values above 1 show nothing.
            Select Case .Retorno
                Case 1
                    lResp = oErr.CR_Msg(45, 16, "Lancamentos")
                Case Is <= 1
                    txCodLote.Text = .CodLote
                    txDenomLote.Text = .DenomLote
                    ' Quantity is shown grouped with no decimals and the total with four decimals;
                    ' e.g. a quantity of 25000 appears as "25.000" where the dot is the group
                    ' separator.
                    txQtdeLancamento.Text = Format6(.QtdeLancamento, "#,##0", 0, 0)
                    txTotalLote.Text = Format6(.TotalLote, "#,##0.0000", 0, 0)

                    ' Only a found lote enables the launch and delete buttons.
                    cmdOKLanc.Enabled = True
                    cmdExcl.Enabled = True
                    lfLoading = False

            End Select
        End With
        ' lfLoading is lowered on every path, the error handler below included.
        lfLoading = False

        MousePointer = VBRUN.MousePointerConstants.vbDefault

        Exit Sub

L0:
        lfLoading = False
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Abertura de Lote")
        MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    '*************************************************************************************
    'Procedure : PL1_Change 
    '*************************************************************************************

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        ' Handles the picklist result for the index set in cmdPLst_Click. A cancelled list (Status
        ' False) clears the matrícula or the rubrica name. A chosen row fills its field and runs
        ' the same follow-up as typing it, with errors skipped.
        Dim lResp As Short
        Dim sCodLot As String = ""
        Dim iFilial As Short
        Dim sCodLot1 As String = ""
        Dim sCodTpPessoa As String = ""
        Dim sNumInicio As String = ""
        Dim sNumFim As String = ""


        On Error Resume Next

        If Status = False Then
            If Indice = 3 Then
                txMatric.Text = ""
                Label16.Caption = ""
                txMatric.SetFocus()
            ElseIf Indice = 4 Then
                Label17.Caption = ""
            End If
            MousePointer = VBRUN.MousePointerConstants.vbDefault
            Exit Sub
        End If

        Select Case Indice

            Case 1
                ' Choosing a lote loads it at once through sCarregaLote.
                txCodLote.Text = CStr(PL1.Retorno1)
                Call sCarregaLote()

            Case 2
                txLotac.Text = CStr(PL1.Retorno1)
                Label10.Caption = CStr(PL1.Retorno2)
                F_REM.F_sCodLotacao = txLotac.Text

                txMatric.SetFocus()

            Case 3
                ' A picked matrícula goes through the same lotação-access, person-type-access,
                ' situation and absence checks as txMatric_KeyPress. It skips the folha
                ' person-type check and the filial sync, and vM is not raised, so fCritica checks
                ' it again on save.
                txMatric.Text = CStr(PL1.Retorno1)
                F_REM.F_mvlCodPessoa = oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, If(P_InsNumMatr <> 1, I_iNroFilial, 0), F_REM.F_mvlCodAgrupMatr, 0, txMatric.Text, 1, 2)

                iFilial = oModObj.CR_fGetFilialPessoa(F_REM.F_mvlCodPessoa)
                sCodLot = oModObj.CR_fGetCodLotPessoa(F_REM.F_mvlCodPessoa)
                sCodTpPessoa = oModObj.CR_fGetTipoPessoa(F_REM.F_mvlCodPessoa)

                If Not CR_GetAcessoLotacao(HSIS.CodEmpresa, iFilial, sCodLot, oModObj.CR_TipoRestricao) Then

                    lResp = oErr.CR_Msg(560, 16, "Crítica")

                    MousePointer = VBRUN.MousePointerConstants.vbDefault

                    txMatric.Text = ""
                    Label16.Caption = ""
                    txMatric.SetFocus()

                    F_REM.F_mvlMatricula = 0
                    vM = 0

                    Exit Sub
                End If

                If CR_GetAcessoTipoPessoa(sCodTpPessoa, oModObj.CR_TipoRestricao) = False Then
                    MsgBox6("Tipo de pessoa não liberado para acesso! Contate o administrador do sistema.", MsgBoxStyle.Critical, "Crítica")

                    MousePointer = VBRUN.MousePointerConstants.vbDefault

                    txMatric.Text = ""
                    Label16.Caption = ""
                    txMatric.SetFocus()

                    F_REM.F_mvlMatricula = 0
                    vM = 0

                    Exit Sub
                End If

                sCodLot1 = oModObj.CR_fGetUltSitPessoa(F_REM.F_mvlCodPessoa)

                ' Situation "03" from the person's last situation only warns with message 564; the
                ' entry is still accepted.
                If Trim(sCodLot1) = "03" Then
                    lResp = oErr.CR_Msg(564, 64, "Crítica")
                End If

                ' Movimento para colaborador com Afastamento é permitido com Critica.
                lResp = oModObj.CR_f77SePessTemAfast(F_REM.F_mvlCodPessoa, PC_dDtIniVig, PC_dDtFimVig, sNumInicio, sNumFim)

                ' A result of 1 shows the period returned in sNumInicio and sNumFim as information
                ' only; other results show nothing.
                If lResp = 1 Then
                    MsgBox6("Movimento para colaborador com afastamento (" & sNumInicio & "-" & sNumFim & ")!" & vbCrLf, MsgBoxStyle.Information, "Crítica")
                End If
                Label16.Caption = CStr(PL1.Retorno2)
                F_REM.F_mvlMatricula = CInt(txMatric.Text)

            Case 4
                ' The rubrica name comes from the third column (rubDenominacao); vR stays 0, so
                ' fCritica validates the picked rubrica on save.
                txCodRub.Text = CStr(PL1.Retorno1)
                Label17.Caption = CStr(PL1.Retorno3)

                txRef.SetFocus()

        End Select

        MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    '*************************************************************************************
    'Procedure : PL1_TrapError 
    '*************************************************************************************

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        ' Picklist errors are reported through oErr, and the busy cursor set by cmdPLst_Click is
        ' reset.
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub txCodRub_Change() Handles txCodRub.Change
        If txCodRub.Text = "" Then
            Label17.Caption = ""

        End If

    End Sub

    Private Sub txCodRub_Click() Handles txCodRub.Click

    End Sub

    '*************************************************************************************
    'Procedure : txCodRub_KeyPress 
    '*************************************************************************************

    Private Sub txCodRub_KeyPress(ByRef KeyAscii As Short) Handles txCodRub.KeyPress

        ' Validates a rubrica on Enter with the same checks fCritica uses; any other key, and
        ' Enter on an empty field, only lowers vR so the rubrica is checked again later.
        Dim lResp As Short

        vR = 0
        If KeyAscii = 13 And Trim(txCodRub.Text) <> "" Then ' ENTER
            KeyAscii = 0

            If ((IsNumeric6(txCodRub.Text) = False) Or (Val(txCodRub.Text) = 0)) Then
                lResp = oErr.CR_Msg(47, 16, "Crítica")
                txCodRub.SetFocus()
                vR = 0
                Exit Sub
            End If

            Label17.Caption = oModObj.CR_fGetRubNome(P_EmpRubrica, CShort(txCodRub.Text))

            If ((Label17.Caption) = "") Then
                lResp = oErr.CR_Msg(93, 16, "Crítica")
                txCodRub.Text = ""
                vR = 0
                Exit Sub
            End If
            oModObj.CR_CodEmpTabela = P_EmpRubrica
            ' analise de rubrica Desabilitada.
            If oModObj.CR_fRubFixa(CShort(txCodRub.Text)) = 2 Then
                MsgBox("Rubrica Desabilitada!", MsgBoxStyle.Critical, "Crítica")
                txCodRub.Text = ""
                vR = 0
                Exit Sub
            End If

            ' Unlike the failures above, this one keeps the typed code and returns focus to it.
            If oFAD.CR_fGetFolhaRubDef(CShort(txCodRub.Text), PC_sTpFolha, I_sArgRet) AndAlso I_sArgRet = "" Then
                lResp = oErr.CR_Msg(173, 16, "Folha: " & PC_sTpFolha)
                txCodRub.SetFocus()
                Exit Sub
            End If

            ' Set before the save or focus move, so the reset after a save (sSetFoco(0)) can
            ' clear it again for the next rubrica.
            vR = True
            ' gera set e perguntar prox campo
            If chkCmp(4).Value = VBRUN.CheckBoxConstants.vbChecked And chkCmp(5).Value = VBRUN.CheckBoxConstants.vbChecked Then
                ' With reference and value both carried over there is nothing left to type, so the
                ' entry is saved directly; otherwise sSetFoco(4) continues at the reference.
                Call cmdGrava_Click()
            Else
                Call sSetFoco(4)
            End If
        End If

    End Sub

    '*************************************************************************************
    'Procedure : txeDtLanc_GotFocus 
    '*************************************************************************************
    Private Sub txeDtLanc_GotFocus() Handles txeDtLanc.GotFocus
        ' The date mask is on only while the field has focus; txeDtLanc_LostFocus removes it
        ' again.
        Me.txeDtLanc.Mask = "##/##/####"

    End Sub


    Private Sub txeDtLanc_KeyPress(ByRef KeyAscii As Short) Handles txeDtLanc.KeyPress

        ' Enter with an invalid date beeps and keeps focus; a valid date continues the walk at the
        ' lotação through sSetFoco(1).
        If KeyAscii = 13 Then
            KeyAscii = 0
            If IsDate6(txeDtLanc.Text) = False Then
                Beep()
                txeDtLanc.SetFocus()
                Exit Sub
            End If
            Call sSetFoco(1)
        End If

    End Sub


    '*************************************************************************************
    'Procedure : txeDtLanc_LostFocus 
    '*************************************************************************************
    Private Sub txeDtLanc_LostFocus() Handles txeDtLanc.LostFocus
        Me.txeDtLanc.Mask = ""
    End Sub

    Private Sub txCodLote_Change() Handles txCodLote.Change
        ' An emptied lote code puts every lote button back into the no-lote state; this runs even
        ' under lfLoading.
        If txCodLote.Text = "" Then
            cmdPlst(1).Enabled = True
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crtbOk, CRToolBar80.crEnumTBBotaoStatus.crtbHabilitado)
            cmdSalva.Enabled = False
            cmdCancel.Enabled = False
            cmdIncLote.Enabled = True
            cmdExcl.Enabled = False
            cmdOKLanc.Enabled = False
        End If

    End Sub

    Private Sub txDenomLote_Change() Handles txDenomLote.Change
        ' Typing in the name marks the lote as changed; filling it under lfLoading does not.
        If Not lfLoading Then
            cmdSalva.Enabled = True
            cmdCancel.Enabled = True
        End If


    End Sub

    Private Sub txLotac_Change() Handles txLotac.Change
        ' Every edit is copied to the shared lotação code at once, so a lotação typed but not
        ' confirmed with Enter is still what gets saved; a blank one is replaced by the "X" filler
        ' only at save time.
        F_REM.F_sCodLotacao = txLotac.Text
        If txLotac.Text = "" Then
            Label10.Caption = ""
        End If
    End Sub

    Private Sub txLotac_Click() Handles txLotac.Click

    End Sub

    '*************************************************************************************
    'Procedure : txLotac_KeyPress 
    '*************************************************************************************

    Private Sub txLotac_KeyPress(ByRef KeyAscii As Short) Handles txLotac.KeyPress

        Dim lResp As Short

        ' On Enter the check depends on the rateio method. With MetodoRateio 1, a non-blank code
        ' must have a name under P_EmpLotac and pass the access check for the selected filial, and
        ' a blank code is accepted. Otherwise the text must be a numeric GPS code with a name. A
        ' valid lotação continues at the matrícula through sSetFoco(2).
        If KeyAscii = 13 Then
            KeyAscii = 0

            If F_REM.F_Opcoes.MetodoRateio = 1 Then
                If Trim(txLotac.Text) <> "" Then
                    Label10.Caption = oModObj.CR_fGetNomeLotacao(P_EmpLotac, txLotac.Text)

                    If ((Label10.Caption) = "") Then
                        lResp = oErr.CR_Msg(311, 16, "Crítica")
                        txLotac.SetFocus()
                        Exit Sub
                    End If

                    ' A failed access check clears the name but keeps the code and does not move
                    ' focus.
                    If CR_GetAcessoLotacao(HSIS.CodEmpresa, CStr(I_iNroFilial), txLotac.Text, oModObj.CR_TipoRestricao) = False Then

                        lResp = oErr.CR_Msg(559, 16, "Crítica")
                        Label10.Caption = ""
                        KeyAscii = 0
                        Exit Sub

                    End If
                End If

            Else

                Label10.Caption = If(IsNumeric6(txLotac.Text) = False, "", oModObj.CR_fGetNomeGPS(HSIS.CodEmpresa, CLng(txLotac.Text)))

                If ((Label10.Caption) = "") Then
                    MsgBox6("GPS não cadastrada!", MsgBoxStyle.Critical, "Crítica")
                    txLotac.SetFocus()
                    Exit Sub
                End If
            End If

            Call sSetFoco(2)

        End If
    End Sub

    Private Sub txLotac_LostFocus() Handles txLotac.LostFocus

        If txLotac.Text = "" Then
            Label10.Caption = ""

        End If

    End Sub

    Private Sub txMatric_Change() Handles txMatric.Change

        ' The launch button is usable only while a matrícula is typed.
        If txMatric.Text = "" Then
            Label16.Caption = ""
            cmdLancam.Enabled = False
        Else
            cmdLancam.Enabled = True
        End If

    End Sub

    Private Sub txMatric_Click() Handles txMatric.Click

    End Sub

    '*************************************************************************************
    'Procedure : txMatric_KeyPress 
    '*************************************************************************************

    Private Sub txMatric_KeyPress(ByRef KeyAscii As Short) Handles txMatric.KeyPress
        ' Validates a matrícula on Enter, and any keypress first lowers vM. The order is: numeric
        ' and non-zero, person found, lotação access, person-type access, situation warning,
        ' absence notice, then the folha person-type link; each rejection empties the field and
        ' its name, and unexpected errors go to L0.
        Dim lResp, lFilial As Short
        Dim sLotac As String = ""
        Dim sCodTpPessoa As String = ""
        Dim sCodLot1 As String = ""
        Dim sTmpStr As String = ""
        Dim sNumInicio As String = ""
        Dim sNumFim As String = ""


        On Error GoTo L0

        vM = 0
        If KeyAscii <> 13 Then Exit Sub ' <ENTER>
        KeyAscii = 0

        If ((IsNumeric6(txMatric.Text) = False) Or (Val(txMatric.Text) = 0)) Then
            lResp = oErr.CR_Msg(24, 16, "Crítica")
            txMatric.Text = ""
            Label16.Caption = ""
            txMatric.SetFocus()
            vM = 0
            Exit Sub
        End If

        F_REM.F_mvlCodPessoa = oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, If(P_InsNumMatr <> 1, I_iNroFilial, 0), F_REM.F_mvlCodAgrupMatr, 0, txMatric.Text, 1, 2)

        If ((F_REM.F_mvlCodPessoa) = -1) Then
            lResp = oErr.CR_Msg(128, 16, "Crítica")
            txMatric.Text = ""
            Label16.Caption = ""
            txMatric.SetFocus()
            F_REM.F_mvlMatricula = 0
            vM = 0
            Exit Sub
        End If
        ' Access is checked against the person's own filial and lotação, not the filial chosen in
        ' the list.
        lFilial = oModObj.CR_fGetFilialPessoa(F_REM.F_mvlCodPessoa)
        sLotac = oModObj.CR_fGetCodLotPessoa(F_REM.F_mvlCodPessoa)
        sCodTpPessoa = oModObj.CR_fGetTipoPessoa(F_REM.F_mvlCodPessoa)

        If Not CR_GetAcessoLotacao(HSIS.CodEmpresa, lFilial, sLotac, oModObj.CR_TipoRestricao) Then
            lResp = oErr.CR_Msg(560, 16, "Crítica")

            txMatric.Text = ""
            Label16.Caption = ""
            txMatric.SetFocus()
            F_REM.F_mvlMatricula = 0
            vM = 0
            Exit Sub
        End If

        If CR_GetAcessoTipoPessoa(sCodTpPessoa, oModObj.CR_TipoRestricao) = False Then
            MsgBox6("Tipo de pessoa não liberado para acesso! Contate o administrador do sistema.", MsgBoxStyle.Critical, "Crítica")
            txMatric.Text = ""
            Label16.Caption = ""
            txMatric.SetFocus()
            F_REM.F_mvlMatricula = 0
            vM = 0
            Exit Sub
        End If

        sCodLot1 = oModObj.CR_fGetUltSitPessoa(F_REM.F_mvlCodPessoa)

        If Trim(sCodLot1) = "03" Then
            lResp = oErr.CR_Msg(564, 64, "Crítica")
        End If

        ' Movimento para colaborador com Afastamento é permitido com Critica.
        lResp = oModObj.CR_f77SePessTemAfast(F_REM.F_mvlCodPessoa, PC_dDtIniVig, PC_dDtFimVig, sNumInicio, sNumFim)

        If lResp = 1 Then
            MsgBox6("Movimento para colaborador com afastamento (" & sNumInicio & "-" & sNumFim & ")!" & vbCrLf, MsgBoxStyle.Information, "Crítica")
        End If

        'aplica regra de Negocio
        lResp = oModObj.CR_fVerifTpPessFolha(F_REM.F_mvlCodPessoa, P_EmpTpFolha, PC_sTpFolApr)
        If lResp = -1 Then
            MsgBox6("O tipo de pessoa do colaborador não está associado a esta folha!", MsgBoxStyle.Critical, "Crítica")
            txMatric.Text = ""
            Label16.Caption = ""
            txMatric.SetFocus()
            F_REM.F_mvlMatricula = 0
            vM = 0
            Exit Sub
        End If


        sTmpStr = oModObj.CR_fGetNomePessoa(F_REM.F_mvlCodPessoa)
        Label16.Caption = sTmpStr
        F_REM.F_mvlMatricula = CInt(txMatric.Text)

        ' When P_InsNumMatr is 1, the lookup ran without a filial, so the filial list is moved to
        ' the person's filial; -1 from the filial lookup rejects the matrícula with message 454.
        If P_InsNumMatr = 1 Then
            ' seta cbFilial de acordo c/ nro da filial da pessoa
            lResp = oModObj.CR_fGetFilialPessoa(F_REM.F_mvlCodPessoa)
            If (lResp = -1) Then
                lResp = oErr.CR_Msg(454, 16, "Crítica")

                txMatric.Text = ""
                Label16.Caption = ""
                txMatric.SetFocus()
                F_REM.F_mvlMatricula = 0
                vM = 0
                Exit Sub
            End If
            Call CR_sSetCbFilial(lResp, cbFilial)

        End If

        Call sSetFoco(3)

        ' vM is raised only after sSetFoco(3) returns, so a save started inside that call still
        ' has fCritica check the matrícula again.
        vM = -1

        Exit Sub

L0:
        lResp = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Matrícula")
        MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    '*************************************************************************************
    'Procedure : txQtdeLancamento_Change 
    '*************************************************************************************

    Private Sub txQtdeLancamento_Change() Handles txQtdeLancamento.Change
        ' Same change marking as txDenomLote_Change.
        If Not lfLoading Then
            cmdSalva.Enabled = True
            cmdCancel.Enabled = True
        End If


    End Sub

    Private Sub txQtdeLancamento_GotFocus() Handles txQtdeLancamento.GotFocus
        ' While typing, the quantity is held to 6 characters; LostFocus widens the limit to 20
        ' before formatting, because separators lengthen the text, e.g. "123456" becomes the
        ' 7-character "123.456" with a dot separator.
        txQtdeLancamento.MaxLength = 6

    End Sub

    Private Sub txQtdeLancamento_LostFocus() Handles txQtdeLancamento.LostFocus

        txQtdeLancamento.MaxLength = 20
        txQtdeLancamento.Text = Format6(txQtdeLancamento.Text, "#,##0", 0, 0)

    End Sub

    Private Sub txRef_Change() Handles txRef.Change
    End Sub

    '*************************************************************************************
    'Procedure : txRef_GotFocus 
    '*************************************************************************************
    Private Sub txRef_GotFocus() Handles txRef.GotFocus
        ' Selecting the whole text on focus makes the next keystroke replace the shown value.
        txRef.SelStart = 0
        txRef.SelLength = Len6(txRef.Text)

    End Sub

    '*************************************************************************************
    'Procedure : txRef_KeyPress 
    '*************************************************************************************
    Private Sub txRef_KeyPress(ByRef KeyAscii As Short) Handles txRef.KeyPress

        ' Key filter: a typed dot is turned into a comma; backspace, Enter, comma, minus and
        ' digits pass, and every other key beeps and is dropped.
        Select Case KeyAscii
            Case 46
                KeyAscii = 44

            Case 8, 13, 44, 45, 48 To 57

            Case Else
                Beep()
                KeyAscii = 0
        End Select

        ' Enter normalises the reference to four decimals (non-numeric becomes 0) and continues at
        ' the value with sSetFoco(5).
        If KeyAscii = 13 Then ' ENTER
            KeyAscii = 0
            If IsNumeric6(txRef.Text) = False Then
                txRef.Text = 0
            End If
            txRef.Text = Format6(txRef.Text, "#,##0.0000", 0, 0)
            Call sSetFoco(5)
        End If

    End Sub

    Private Sub txRef_LostFocus() Handles txRef.LostFocus

        ' Leaving the field applies the same normalisation, so a reference typed without Enter is
        ' already formatted when fCritica reads it.
        If IsNumeric6(txRef.Text) = False Then
            txRef.Text = 0
        End If

        ' 02/04/2003
        txRef.Text = Format6(txRef.Text, "#,##0.0000", 0, 0)

    End Sub

    '*************************************************************************************
    'Procedure : txTotalLote_Change 
    '*************************************************************************************

    Private Sub txTotalLote_Change() Handles txTotalLote.Change
        ' Same change marking as txDenomLote_Change.
        If Not lfLoading Then
            cmdSalva.Enabled = True
            cmdCancel.Enabled = True
        End If

    End Sub

    Private Sub txTotalLote_GotFocus() Handles txTotalLote.GotFocus
        ' The total accepts 15 typed characters and 20 once LostFocus adds separators and four
        ' decimals.
        txTotalLote.MaxLength = 15

    End Sub

    Private Sub txTotalLote_KeyPress(ByRef KeyAscii As Short) Handles txTotalLote.KeyPress
        ' A dot becomes a comma, and Enter is swallowed so it does nothing in this field.
        If KeyAscii = 46 Then ' e' ponto
            KeyAscii = 44
        End If

        If KeyAscii = 13 Then
            KeyAscii = 0
        End If


    End Sub

    '*************************************************************************************
    'Procedure : txTotalLote_LostFocus 
    '*************************************************************************************

    Private Sub txTotalLote_LostFocus() Handles txTotalLote.LostFocus

        txTotalLote.MaxLength = 20
        txTotalLote.Text = Format6(txTotalLote.Text, "#,##0.0000", 0, 0)


    End Sub

    '*************************************************************************************
    'Procedure : txVal_Change 
    '*************************************************************************************

    Private Sub txVal_Change() Handles txVal.Change
    End Sub

    Private Sub txVal_GotFocus() Handles txVal.GotFocus

        txVal.SelStart = 0
        txVal.SelLength = Len6(txVal.Text)

    End Sub

    Private Sub txVal_KeyPress(ByRef KeyAscii As Short) Handles txVal.KeyPress

        ' Same key filter as txRef_KeyPress; Enter formats the value with two decimals (Fixed) and
        ' saves the entry through cmdGrava_Click without going through sSetFoco.
        Select Case KeyAscii
            Case 46
                KeyAscii = 44

            Case 8, 13, 44, 45, 48 To 57

            Case Else
                Beep()
                KeyAscii = 0
        End Select

        If KeyAscii = 13 Then ' ENTER
            KeyAscii = 0
            If IsNumeric6(txVal.Text) = False Then
                txVal.Text = 0
            End If
            txVal.Text = Format6(txVal.Text, "Fixed", 0, 0)
            Call cmdGrava_Click()
        End If

    End Sub

    Private Sub txVal_LostFocus() Handles txVal.LostFocus

        ' Leaving the field applies the same Fixed formatting, so fCritica and sGravaLanc read a
        ' normalised number.
        If IsNumeric6(txVal.Text) = False Then
            txVal.Text = 0
        End If
        txVal.Text = Format6(txVal.Text, "Fixed", 0, 0)

    End Sub


    ' Grava no registry a escolha "Substitui lançamento", lida de volta ao abrir o movimento.
    Private Sub chkSomaMov_Click()
        F_REM.F_fSetModoMovimento(crEnumOpRegistry.cr1GravaRegistry, chkSomaMov.Value)
    End Sub

End Class
