' Exports payroll totals from the FICHAFINANC tables when either button is clicked: Index 0 writes
' a semicolon-separated file, and Index 1 hands the same filters to Report1 as a selection
' formula. On the file path one FROM/WHERE fragment in Sql is shared by three queries: a row count
' that sizes the progress bar, the detail query, and the column query. Detail rows are summed into
' Rendimento, and also into dbl_ValorReferencia in general rubrica mode, indexed by competence
' column and slot. One line is written per break group and the arrays are then zeroed, so the
' ORDER BY must keep each group contiguous. Cleanup for both paths runs at Saida.
Imports CRLib80
Imports VBLibrary
Imports VBLibrary.VB6ArrayMethods
Imports VBLibrary.VB6FileMethods
Imports VBLibrary.VB6Methods
Imports VisualBasic6_Support

Partial Class f77ExpFichaFinancNewFlex
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Runs validation first, and each failed check returns before any query, file or hourglass
    ''' cursor is touched, so those early exits need no cleanup. After that, Index 0 asks for a
    ''' target file and writes it, while Index 1 builds a report selection formula from the same
    ''' list and date filters and runs Report1.
    ''' </summary>
    Private Sub cmdGerar_Click(ByRef Index As Short)
        ' w_aa is the number of competence columns and qtdSub the number of subgroup or rubrica
        ' slots per column. iColAnt and iSubAnt remember the last cell counted for "TC" groupings
        ' in synthetic mode. nArq is the handle every FilePrintLine6 call writes to.
        Dim iCol, iSub, w_aa, qtdSub, nArq, iColAnt, iSubAnt As Short
        ' Reference-value totals per competence column and rubrica. They are dimensioned and
        ' filled only in general rubrica mode, with the same (column, slot) layout as Rendimento,
        ' so the two arrays can be written side by side.
        Dim dbl_ValorReferencia(,) As Double
        ' Installed before any work, so a database, file or dialog error anywhere below jumps to
        ' L6, which resumes at Saida for cleanup.
        On Error GoTo L6
        Dim lCompet As Integer
        Dim i, j, iAno, iMes As Short
        Dim lCompetIni, lCompetFim As Integer
        ' Share of the progress bar advanced per detail row, derived from the row count of the
        ' first query; it stays 0 when nothing is counted.
        Dim dblPasso As Double = 0
        Dim DtAdm As String = ""
        Dim vCont As Integer
        Dim DtDem As String = ""
        ' Person code of the current output group. In analytic mode it is one of the three break
        ' keys; in synthetic mode it only tracks the last person counted for "TC" groupings.
        Dim matrMestra As Integer
        ' Holds the third break key of the current group: the lotação in analytic mode, and the
        ' lotação, GRPS code or team code in synthetic mode.
        Dim CodLotacaoAnt As String = ""
        Dim NroFilialAnt As Short
        Dim CodEmpresaAnt As String = ""
        Dim Arquivo As String = ""
        Dim txLinha As String = ""
        Dim qtdTipos As Short
        Dim NomeCargo As String = ""
        ' Set to -1 right after the export file is opened. Saida closes nArq only when this flag
        ' is set, so a jump to Saida before the file exists does not close a handle that was never
        ' opened.
        Dim fArqAberto As Short = 0
        Dim CodCargo As String = ""
        Dim CodMaoObra As String = ""
        Dim DescrMaoObra As String = ""
        Dim DescrTpPessoa As String = ""
        Dim CodRecebimento As String = ""
        Dim DescrRecebimento As String = ""
        Dim CodTime As String = ""
        Dim NomeTime As String = ""
        Dim qtdColunas As Short
        Dim qtt As String = ""
        Dim CodCCusto As String = ""
        Dim NomeCCusto As String = ""
        Dim NroChapeira As String = ""
        Dim varInicPerAquisitivo As String = ""
        Dim strAux As String = ""
        Dim CategTrab As String = ""
        Dim CategTrabAdm As String = ""
        Dim CodOcorrencia As String = ""
        Dim NomeOcorrencia As String = ""
        Dim vbRetorno As Boolean
        Dim strRetorno As String = ""
        ' Accumulated totals indexed (competence column, slot), with both indices starting at 1.
        Dim Rendimento(,) As Double
        Dim NroCTPS As String = ""
        Dim SerieCTPS As String = ""
        Dim DtExpCTPS As String = ""
        Dim CodEstCtps As String = ""
        Dim CodPessoaSuperv As Integer
        Dim CodBanco As String = ""
        Dim NomeBanco As String = ""
        Dim NomeAgencia As String = ""
        Dim CodGps As String = ""
        Dim CodBancoPgto As String = ""
        Dim DtPagto As String = ""
        Dim vbInseriuTab As Boolean
        Dim NomeSexo As String = ""
        Dim IdFuncionario As String = ""
        Dim IdFuncionarioData As String = ""
        Dim NroDigCCorr As String = ""
        Dim strCompetIni As String = ""
        Dim strCompetFim As String = ""
        Dim strCompetFinal As String = ""
        Dim intDiaFinalCompet As Short
        Dim pesNomeReduzido As String = ""
        Dim CodigoSit As String = ""
        Dim DescrSit As String = ""
        Dim NomeSituacao As String = ""
        Dim DtSitOutra As String = ""
        Dim ObsSitOutra As String = ""
        Dim DtSit02 As String = ""
        Dim ObsSit02 As String = ""
        Dim DtSit03 As String = ""
        Dim ObsSit03 As String = ""
        Dim strOcorr As String = ""
        Dim strDt As String = ""
        Dim strObs As String = ""
        Dim CampoUsuario As String = ""
        ' Holds the pieces of a "company - code" list item split on "-": element 0 is the company
        ' and element 1 is the lotação or cargo code.
        Dim ApDados() As String
        Dim xCodEmp As String = ""
        Dim vlUneg As String = ""
        Dim CodUneg As String = ""
        Dim xValSal As String = ""
        Dim CodSindicato As String = ""
        Dim NomeSindicato As String = ""
        Dim NomeColunaAux As String = ""
        Dim CPos As Short
        Dim xPerAquisLP As String = ""
        Dim fOk As Short
        ' General rubrica export builds its columns from the distinct rubricas found at run time.
        ' The report path always filters by vrCodGrupo and has no such mode, so this combination
        ' is refused for Index 1 before any validation.
        If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbChecked And Index = 1 Then
            MsgBox6("A opção de exportação geral das rubricas se destina somente à geração de arquivo!", MsgBoxStyle.Critical, "Crítica")
        Else
            Dim CausaRescisao As String
            ' Both competence bounds are required. They drive the BETWEEN filter, the number of
            ' columns and the last-day date computed below.
            If Trim(CRBiblioteca.GetTextBoxValue(mskCompet)) = "" Then
                CR77Lib.oErr.CR_Msg(130, 16, "Crítica")
                mskCompet.SetFocus()
                Exit Sub
            End If
            If Trim(CRBiblioteca.GetTextBoxValue(mskCompetFinal)) = "" Then
                CR77Lib.oErr.CR_Msg(130, 16, "Crítica")
                mskCompetFinal.SetFocus()
                Exit Sub
            End If
            ' Without general rubrica export the columns come from a grouping, so a group must
            ' have been chosen first. txDenomGrupo shows its name, and vrCodGrupo holds the code
            ' used in the queries.
            If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                If Trim(txDenomGrupo.Text) = "" Then
                    CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
                    cmdPLst(0).SetFocus()
                    Exit Sub
                End If
            End If
            ' Analytic mode writes one cell per field listed in lstCampos(1), so at least one
            ' field is required. The check applies only to the file path.
            If OptMod(0).Value = True And Index = 0 Then
                If lstCampos(1).ListCount < 1 Then
                    MsgBox6("Nenhum campo para exportação selecionado!", MsgBoxStyle.Critical, "Crítica")
                    GoTo Saida
                End If
            End If
            ' Each date pair is optional, but once either end is filled, both ends must be valid
            ' dates. The filters below are added only when both parse, so this check keeps a
            ' half-typed range from being silently dropped.
            If Trim(CRBiblioteca.GetTextBoxValue(mskDtInicial)) <> "" Or Trim(CRBiblioteca.GetTextBoxValue(mskDtFinal)) <> "" Then
                If Not IsDate6(mskDtInicial.FormattedText) Then
                    CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                    mskDtInicial.SetFocus()
                    Exit Sub
                End If
                If Not IsDate6(mskDtFinal.FormattedText) Then
                    CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                    mskDtFinal.SetFocus()
                    Exit Sub
                End If
            End If
            If Trim(CRBiblioteca.GetTextBoxValue(txeDtPgInicial)) <> "" Or Trim(CRBiblioteca.GetTextBoxValue(txeDtPgFinal)) <> "" Then
                If Not IsDate6(txeDtPgInicial.FormattedText) Then
                    CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                    txeDtPgInicial.SetFocus()
                    Exit Sub
                End If
                If Not IsDate6(txeDtPgFinal.FormattedText) Then
                    CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                    txeDtPgFinal.SetFocus()
                    Exit Sub
                End If
            End If
            If Trim(CRBiblioteca.GetTextBoxValue(mskDtRescInicial)) <> "" Or Trim(CRBiblioteca.GetTextBoxValue(mskDtRescFinal)) <> "" Then
                If Not IsDate6(mskDtRescInicial.FormattedText) Then
                    CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                    mskDtRescInicial.SetFocus()
                    Exit Sub
                End If
                If Not IsDate6(mskDtRescFinal.FormattedText) Then
                    CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                    mskDtRescFinal.SetFocus()
                    Exit Sub
                End If
            End If

            ' The competence boxes are read as YYYYMM numbers, so the BETWEEN filter compares
            ' integers, and a range crossing a year, such as 202311 to 202402, still compares in
            ' calendar order.
            lCompetIni = CInt(Val(CRBiblioteca.GetTextBoxValue(mskCompet)))
            lCompetFim = CInt(Val(CRBiblioteca.GetTextBoxValue(mskCompetFinal)))

            ' strCompetIni and strCompetFinal bound the date range passed to CR_f77GetSitPessoa
            ' for each person. strCompetFinal is the last day of the final competence month: month
            ' and year come from the extended final competence, the day comes from
            ' CR_fUltimoDiaMes, and the parts are joined with "/" and converted by CDate6.
            strCompetIni = CR77Lib.oLib.CR_fExtendCompetencia(CRBiblioteca.GetTextBoxValue(mskCompet))
            strCompetFim = CR77Lib.oLib.CR_fExtendCompetencia(CRBiblioteca.GetTextBoxValue(mskCompetFinal))
            intDiaFinalCompet = CR77Lib.oLib.CR_fUltimoDiaMes(Month(CDate(strCompetFim)), Year(CDate(strCompetFim)))
            strCompetFinal = CDate6(Format6(intDiaFinalCompet, "0#", 0, 0) & "/" & Format6(Month(CDate(strCompetFim)), "0#", 0, 0) & "/" & Format6(Year(CDate(strCompetFim)), "0#", 0, 0))

            ' Column labels and competence keys are built only for the file; the report path never
            ' reads w_aa, vtCompet or Compet.
            If Index = 0 Then
                With CR77LibConfig.oCmdDialog
                    .DialogTitle = "Gravar Arquivo Em"
                    ' With CancelError on, cancelling the dialog raises an error instead of
                    ' returning normally, so control goes to L6 and then to Saida.
                    .CancelError = True
                    .InitDir = CR77LibLogin.HSIS.DiretorioTemp
                    .FileName = "ExpFicha"
                    .Filter = "(*.txt)|*.txt|(*.csv)|*.csv"
                    ' FilterIndex 2 preselects the *.csv entry of the filter list, and Action 2
                    ' opens the dialog as a save dialog.
                    .FilterIndex = 2
                    .Action = 2
                    Arquivo = .FileName
                End With
                ' Switches the current drive back to the configured system drive after the dialog,
                ' before the chosen path is checked.
                ChDrive(CR77LibLogin.HSIS.Drive)
                If Arquivo = "" Then
                    CR77Lib.oErr.CR_Msg(11, 16, "Crítica")
                    Exit Sub
                End If
                ' Month names used to label each competence column in the first header row;
                ' indices 1 to 12 match the month number read from the competence.
                vtMes(1) = "Janeiro"
                vtMes(2) = "Fevereiro"
                vtMes(3) = "Marco"
                vtMes(4) = "Abril"
                vtMes(5) = "Maio"
                vtMes(6) = "Junho"
                vtMes(7) = "Julho"
                vtMes(8) = "Agosto"
                vtMes(9) = "Setembro"
                vtMes(10) = "Outubro"
                vtMes(11) = "Novembro"
                vtMes(12) = "Dezembro"
                iAno = CShort(Val(Strings.Left(CRBiblioteca.GetTextBoxValue(mskCompet), 4)))
                iMes = CShort(Val(Strings.Right(CRBiblioteca.GetTextBoxValue(mskCompet), 2)))
                lCompet = CInt(Val(CRBiblioteca.GetTextBoxValue(mskCompet)))
                ' Number of months from the initial to the final competence, inclusive: the month
                ' difference plus one, plus twelve per year of difference. For 202311 to 202402
                ' this is 2 - 11 + 1 + (2024 - 2023) * 12 = 4 columns.
                w_aa = CShort(Val(Strings.Right(CRBiblioteca.GetTextBoxValue(mskCompetFinal), 2)) - Val(Strings.Right(CRBiblioteca.GetTextBoxValue(mskCompet), 2)) + 1 + (Val(Strings.Left(CRBiblioteca.GetTextBoxValue(mskCompetFinal), 4)) - Val(Strings.Left(CRBiblioteca.GetTextBoxValue(mskCompet), 4))) * 12)
                ' Consolidated output folds every competence into a single column, so the arrays
                ' get one slot and every row is later added to column 1.
                If chkConsolidado.Value = VBRUN.CheckBoxConstants.vbChecked Then
                    w_aa = 1
                End If
                ' vtCompet holds the header label and Compet the YYYYMM key of each column; both
                ' are filled from index 1.
                ReDim vtCompet(w_aa)
                ReDim Compet(w_aa)
                ' Walks month by month from the initial competence. In consolidated mode the
                ' single label is the two competence texts joined by " a ", and only the first key
                ' is stored.
                For i = 1 To w_aa
                    If chkConsolidado.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                        vtCompet(i) = vtMes(iMes) & "-" & iAno
                    Else
                        vtCompet(i) = mskCompet.Text & " a " & mskCompetFinal.Text
                    End If
                    Compet(i) = lCompet
                    iMes = iMes + 1
                    lCompet = lCompet + 1
                    ' Rolling past December adjusts both the label counters and the numeric key.
                    ' After 202312, the increment gives 202313, and adding 88 turns it into
                    ' 202401, January of the next year.
                    If iMes > 12 Then
                        iMes = iMes - 12
                        iAno = iAno + 1
                        lCompet = lCompet + 88
                    End If
                Next i
            End If
            '
            qtdTipos = 0
            ' ReDim Preserve to 0 leaves only slot 0, so the list restarts empty. A later UBound6
            ' of 0 means no folha type was collected.
            ReDim Preserve vtCodFolha(qtdTipos)
            For i = 0 To lstTpFolha.ListCount - 1
                If lstTpFolha.Selected(i) = True Then
                    qtdTipos = qtdTipos + 1
                    ReDim Preserve vtCodFolha(qtdTipos)
                    ' The stored code joins characters 1-2 and 4-5 of the list text, dropping the
                    ' separator at position 3. An item starting "AB-CD" yields "ABCD", the form
                    ' compared with fihTipoFolhaSecund.
                    vtCodFolha(qtdTipos) = Mid(lstTpFolha.List(i), 1, 2) & Mid(lstTpFolha.List(i), 4, 2)
                End If
            Next i
            ' When folha types are tied to the user, nothing is selected and the user level is not
            ' 0, every listed type is added. Such users therefore stay limited to the types in the
            ' list, instead of getting no folha filter at all.
            If F_REM.F_Opcoes.VincEspFolhaUsr = True And qtdTipos = 0 And CR77LibLogin.HSIS.UsrNivel <> 0 Then
                For i = 0 To lstTpFolha.ListCount - 1
                    qtdTipos = qtdTipos + 1
                    ReDim Preserve vtCodFolha(qtdTipos)
                    vtCodFolha(qtdTipos) = Mid(lstTpFolha.List(i), 1, 2) & Mid(lstTpFolha.List(i), 4, 2)
                Next i
            End If
            '
            Screen6.MousePointer = VBRUN.MousePointerConstants.vbHourglass
            '
            qtdTipos = 0
            ' Situation codes are the numeric value, via Val, of the text before the first "-" of
            ' each selected item, collected from slot 1 upward.
            ReDim Preserve vSituacao(qtdTipos)
            For i = 0 To LstSit.ListCount - 1
                If LstSit.Selected(i) = True Then
                    qtdTipos = qtdTipos + 1
                    ReDim Preserve vSituacao(qtdTipos)
                    vSituacao(qtdTipos) = Val(Mid(LstSit.List(i), 1, InStr(LstSit.List(i), "-", CompareMethod.Binary) - 1))
                End If
            Next i
            qtdTipos = 0
            ' Labour types use the same pattern, but keep the trimmed text before the first "-" as
            ' a string.
            ReDim Preserve vMaoObra(qtdTipos)
            For i = 0 To LstMO.ListCount - 1
                If LstMO.Selected(i) = True Then
                    qtdTipos = qtdTipos + 1
                    ReDim Preserve vMaoObra(qtdTipos)
                    vMaoObra(qtdTipos) = Trim(Mid(LstMO.List(i), 1, InStr(LstMO.List(i), "-", CompareMethod.Binary) - 1))
                End If
            Next i
            qtdTipos = 0
            ReDim Preserve vEmpresa(qtdTipos)
            For i = 0 To lstEmpresa.ListCount - 1
                ' An empty company selection counts as all companies. When SelCount is 0 every
                ' item passes the test, so as long as the list has items, vEmpresa is filled and
                ' the company IN filter below is built.
                If lstEmpresa.Selected(i) = True Or lstEmpresa.SelCount = 0 Then
                    qtdTipos = qtdTipos + 1
                    ReDim Preserve vEmpresa(qtdTipos)
                    vEmpresa(qtdTipos) = Trim(Mid(lstEmpresa.List(i), 1, InStr(lstEmpresa.List(i), "-", CompareMethod.Binary) - 1))
                End If
            Next i
            qtdTipos = 0
            ReDim Preserve vCodReceb(qtdTipos)
            For i = 0 To lstCodReceb.ListCount - 1
                If lstCodReceb.Selected(i) = True Then
                    qtdTipos = qtdTipos + 1
                    ReDim Preserve vCodReceb(qtdTipos)
                    vCodReceb(qtdTipos) = Trim(Mid(lstCodReceb.List(i), 1, InStr(lstCodReceb.List(i), "-", CompareMethod.Binary) - 1))
                End If
            Next i
            ' vTime is reset first, so a hidden team tab leaves it with only slot 0, and the team
            ' filter is then skipped because UBound6 is 0.
            ReDim vTime(0)
            If SSTab1.TabVisible(8) = True Then
                qtdTipos = 0
                ReDim Preserve vTime(qtdTipos)
                For i = 0 To lstTime.ListCount - 1
                    If lstTime.Selected(i) = True Then
                        qtdTipos = qtdTipos + 1
                        ReDim Preserve vTime(qtdTipos)
                        vTime(qtdTipos) = Trim(Mid(lstTime.List(i), 1, InStr(lstTime.List(i), "-", CompareMethod.Binary) - 1))
                    End If
                Next i
            End If
            ' Called before the query is assembled; the filial, lotação, cargo and person-type
            ' filters below read vLotacao, vCargo and vTpPess together with the list selections.
            fSelFilial()
            fSelCargo()
            fSelLotacao()
            fSelTpPess()
            '
            If Index = 0 Then
                ' Sql holds only the FROM and WHERE text, so the same fragment can be prefixed by
                ' the count query, the detail query and the distinct-rubrica query.
                Sql = " FROM"
                Sql = Sql & " FICHAFINANC_HEADER, FICHAFINANC_DETALHE, MATRICULA_EXTERNA, PESSOA_FIS_FUNC, PESSOA_FUNC"
                Sql = Sql & ",PESSOA_PESS, RUBRICA"
                ' The grouping tables are joined only when columns come from a grouping; in
                ' general rubrica mode, every rubrica of the detail rows is kept.
                If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                    Sql = Sql & ",GRUPAMENTO_RUBRICA, GRUPAMENTO"
                End If
                Sql = Sql & " WHERE"
                ' The header and detail tables are joined on all six key columns: person, folha
                ' type, secondary type, competence, start of validity and folha character. Detail
                ' rows therefore pair only with the header of their own folha.
                Sql = Sql & " FICHAFINANC_HEADER.fihCodPessoa = FICHAFINANC_DETALHE.finCodPessoa"
                Sql = Sql & " AND FICHAFINANC_HEADER.fihTipoFolha = FICHAFINANC_DETALHE.finTipoFolha"
                Sql = Sql & " AND FICHAFINANC_HEADER.fihTipoFolhaSecund = FICHAFINANC_DETALHE.finTipoFolhaSecund"
                Sql = Sql & " AND FICHAFINANC_HEADER.fihDataCompet = FICHAFINANC_DETALHE.finDataCompet"
                Sql = Sql & " AND FICHAFINANC_HEADER.fihDtInicVigencia = FICHAFINANC_DETALHE.finDtInicVigencia"
                Sql = Sql & " AND FICHAFINANC_HEADER.fihCaracFolha = FICHAFINANC_DETALHE.finCaracFolha"
                Sql = Sql & " AND FICHAFINANC_HEADER.fihCodPessoa = MATRICULA_EXTERNA.mteCodPessoa"
                Sql = Sql & " AND FICHAFINANC_HEADER.fihCodPessoa = PESSOA_FIS_FUNC.pffCodPessoa"
                Sql = Sql & " AND FICHAFINANC_HEADER.fihCodPessoa = PESSOA_FUNC.pfuCodPessoa"
                Sql = Sql & " AND FICHAFINANC_HEADER.fihCodPessoa = PESSOA_PESS.pesCodPessoa"
                If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                    Sql = Sql & " AND FICHAFINANC_DETALHE.finCodigoRubrica = GRUPAMENTO_RUBRICA.grrCodigoRubrica"
                    Sql = Sql & " AND GRUPAMENTO_RUBRICA.grrCodEmpresa = GRUPAMENTO.gsgCodEmpresa"
                    Sql = Sql & " AND GRUPAMENTO_RUBRICA.grrCodGrupo = GRUPAMENTO.gsgCodGrupo"
                    Sql = Sql & " AND GRUPAMENTO_RUBRICA.grrCodSubGrupo = GRUPAMENTO.gsgCodSubGrupo"
                End If
                Sql = Sql & " AND FICHAFINANC_DETALHE.finCodigoRubrica = RUBRICA.rubCodigoRubrica"
                ' Competences compare as YYYYMM integers, for example BETWEEN 202311 AND 202402.
                Sql = Sql & " AND FICHAFINANC_HEADER.fihDataCompet BETWEEN " & lCompetIni & " AND " & lCompetFim

                If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                    Sql = Sql & " AND GRUPAMENTO_RUBRICA.grrCodGrupo = " & vrCodGrupo
                End If
                ' Date literals go through CR_FormatData with the database class, so they match
                ' the connected database's date syntax. A range is added only when both ends are
                ' valid dates.
                If IsDate6(mskDtInicial.FormattedText) And IsDate6(mskDtFinal.FormattedText) Then
                    Sql = Sql & " AND pfuDtInicioContrato BETWEEN " & CR77Lib.oLib.CR_FormatData(mskDtInicial.FormattedText, CR77LibLogin.HSIS.BDClasse)
                    Sql = Sql & " AND " & CR77Lib.oLib.CR_FormatData(mskDtFinal.FormattedText, CR77LibLogin.HSIS.BDClasse)
                End If
                If IsDate6(txeDtPgInicial.FormattedText) And IsDate6(txeDtPgFinal.FormattedText) Then
                    Sql = Sql & " AND fihDataPagto BETWEEN " & CR77Lib.oLib.CR_FormatData(txeDtPgInicial.FormattedText, CR77LibLogin.HSIS.BDClasse)
                    Sql = Sql & " AND " & CR77Lib.oLib.CR_FormatData(txeDtPgFinal.FormattedText, CR77LibLogin.HSIS.BDClasse)
                End If
                If IsDate6(mskDtRescInicial.FormattedText) And IsDate6(mskDtRescFinal.FormattedText) Then
                    Sql = Sql & " AND pffDtRescisao BETWEEN " & CR77Lib.oLib.CR_FormatData(mskDtRescInicial.FormattedText, CR77LibLogin.HSIS.BDClasse)
                    Sql = Sql & " AND " & CR77Lib.oLib.CR_FormatData(mskDtRescFinal.FormattedText, CR77LibLogin.HSIS.BDClasse)
                End If
                'time
                If (UBound6(vTime, 1) > 0) And (UBound6(vTime, 1) < lstTime.ListCount) Then
                    ' A list filter is added only when some but not all items are chosen. With
                    ' none chosen, UBound6 stays 0; with all chosen, the clause would match
                    ' everything. In both cases the IN clause is skipped.
                    For i = 1 To UBound6(vTime, 1)
                        If i = 1 Then
                            ' Values are quoted with embedded apostrophes doubled. The first item
                            ' opens "In (", later items add ",'x'", and the closing parenthesis
                            ' follows the loop.
                            Sql = Sql & " AND fihCodTime In ('" & Replace(vTime(i), "'", "''") & "'"
                        Else
                            Sql = Sql & ",'" & Replace(vTime(i), "'", "''") & "'"
                        End If
                    Next i
                    Sql = Sql & ")"
                End If
                'cod recebimento
                If (UBound6(vCodReceb, 1) > 0) And (UBound6(vCodReceb, 1) < lstCodReceb.ListCount) Then
                    ' Receipt codes follow the same some-but-not-all rule and quoting as the team
                    ' list.
                    For i = 1 To UBound6(vCodReceb, 1)
                        If i = 1 Then
                            Sql = Sql & " AND pfuCodRecebimento In ('" & Replace(vCodReceb(i), "'", "''") & "'"
                        Else
                            Sql = Sql & ",'" & Replace(vCodReceb(i), "'", "''") & "'"
                        End If
                    Next i
                    Sql = Sql & ")"
                End If
                ' Appended whenever vEmpresa has entries. With companies A and B it yields " AND
                ' FICHAFINANC_HEADER.fihCodEmpresa In ('A','B')".
                For i = 1 To UBound6(vEmpresa, 1)
                    If i = 1 Then
                        Sql = Sql & " AND FICHAFINANC_HEADER.fihCodEmpresa In ('" & Replace(vEmpresa(i), "'", "''") & "'"
                    Else
                        Sql = Sql & ",'" & Replace(vEmpresa(i), "'", "''") & "'"
                    End If
                Next i
                Sql = Sql & ")"
                vbInseriuTab = False
                ' Filiais form an OR of (company, filial) pairs wrapped in one parenthesis, opened
                ' by the first match. With a restriction type of 2 or more and no selection, every
                ' listed filial is included; in any other case, no selection adds no filial
                ' filter.
                For i = 0 To lstFilial.ListCount - 1
                    If lstFilial.Selected(i) = True Or (CR77Lib.oModObj.CR_TipoRestricao >= 2 And lstFilial.SelCount = 0) Then
                        If vbInseriuTab = False Then
                            vbInseriuTab = True
                            Sql = Sql & " AND ("
                        Else
                            Sql = Sql & " OR "
                        End If
                        Sql = Sql & "(FICHAFINANC_HEADER.fihCodEmpresa = '" & Replace(Trim(Mid(lstFilial.List(i), 1, InStr(lstFilial.List(i), "-", CompareMethod.Binary) - 1)), "'", "''") & "'"
                        ' The company comes from the text before the first "-" and the filial
                        ' number from Val of the text after it.
                        Sql = Sql & " AND FICHAFINANC_HEADER.fihNroFilial = " & Val(Mid(lstFilial.List(i), InStr(lstFilial.List(i), "-", CompareMethod.Binary) + 1, InStr(lstFilial.List(i), "-", CompareMethod.Binary) + 1)) & ")"
                    End If
                Next i
                If vbInseriuTab = True Then
                    Sql = Sql & ")"
                    vbInseriuTab = False
                End If
                ' When P_EmpLotac is "000", lotação codes are matched on their own. Otherwise each
                ' selected item carries its own company and is matched as a (company, lotação)
                ' pair.
                If CR77Lib.P_EmpLotac = "000" Then
                    If (UBound6(vLotacao, 1) > 0) And (UBound6(vLotacao, 1) < lstLotac.ListCount) Then
                        For i = 1 To UBound6(vLotacao, 1)
                            If i = 1 Then
                                Sql = Sql & " AND FICHAFINANC_HEADER.fihCodLotacao In ('" & Replace(vLotacao(i), "'", "''") & "'"
                            Else
                                Sql = Sql & ",'" & Replace(vLotacao(i), "'", "''") & "'"
                            End If
                        Next i
                        Sql = Sql & ")"
                    End If
                Else
                    ' Pairs are built only when some but not all items are chosen; the loop adds "
                    ' OR " after each pair.
                    If lstLotac.SelCount > 0 And lstLotac.SelCount <> lstLotac.ListCount Then
                        Sql = Sql & " AND "
                        Sql = Sql & "("
                        For i = 0 To lstLotac.ListCount - 1
                            If lstLotac.Selected(i) = True Then
                                ApDados = Split6(Trim(lstLotac.List(i)), "-", -1, CompareMethod.Binary)
                                Sql = Sql & "("
                                Sql = Sql & "FICHAFINANC_HEADER.fihCodEmpresa = '" & Replace(Trim(ApDados(0)), "'", "''") & "'"
                                Sql = Sql & " AND "
                                Sql = Sql & "FICHAFINANC_HEADER.fihCodLotacao = '" & Replace(Trim(ApDados(1)), "'", "''") & "'"
                                Sql = Sql & ")"
                                Sql = Sql & " OR "
                            End If
                        Next i
                        ' Drops the last four characters, the " OR " left after the final pair,
                        ' before closing the group. "(...='L1') OR " becomes "(...='L1')", and
                        ' then ")" closes the outer group.
                        Sql = Strings.Left(Sql, Len6(Sql) - 4)
                        Sql = Sql & ")"
                    End If
                End If
                If CR77Lib.P_EmpCargo = "000" Then
                    If (UBound6(vCargo, 1) > 0) And (UBound6(vCargo, 1) < lstCargo.ListCount) Then
                        For i = 1 To UBound6(vCargo, 1)
                            If i = 1 Then
                                ' Cargo values are quoted differently: each new item closes the
                                ' previous quote. Codes X and Y give "In ('X", then "','Y", then
                                ' the closing "')", which reads In ('X','Y').
                                Sql = Sql & " AND FICHAFINANC_HEADER.fihCodCargo In ('" & Replace(vCargo(i), "'", "''")
                            Else
                                Sql = Sql & "','" & Replace(vCargo(i), "'", "''")
                            End If
                        Next i
                        Sql = Sql & "')"
                    End If
                Else
                    If lstCargo.SelCount > 0 And lstCargo.SelCount <> lstCargo.ListCount Then
                        Sql = Sql & " AND "
                        Sql = Sql & "("
                        For i = 0 To lstCargo.ListCount - 1
                            If lstCargo.Selected(i) = True Then
                                ApDados = Split6(Trim(lstCargo.List(i)), "-", -1, CompareMethod.Binary)
                                Sql = Sql & "("
                                Sql = Sql & "FICHAFINANC_HEADER.fihCodEmpresa = '" & Replace(Trim(ApDados(0)), "'", "''") & "'"
                                Sql = Sql & " AND "
                                Sql = Sql & "FICHAFINANC_HEADER.fihCodCargo = '" & Replace(Trim(ApDados(1)), "'", "''") & "'"
                                Sql = Sql & ")"
                                Sql = Sql & " OR "
                            End If
                        Next i
                        ' Same trailing " OR " trim as for the lotação pairs.
                        Sql = Strings.Left(Sql, Len6(Sql) - 4)
                        Sql = Sql & ")"
                    End If
                End If
                If (UBound6(vTpPess, 1) > 0) And (UBound6(vTpPess, 1) < lstTpPess.ListCount) Then
                    For i = 1 To UBound6(vTpPess, 1)
                        If i = 1 Then
                            Sql = Sql & " AND FICHAFINANC_HEADER.fihTipoPessoa In ('" & Replace(vTpPess(i), "'", "''") & "'"
                        Else
                            Sql = Sql & ",'" & Replace(vTpPess(i), "'", "''") & "'"
                        End If
                    Next i
                    Sql = Sql & ")"
                End If
                If (UBound6(vSituacao, 1) > 0) And (UBound6(vSituacao, 1) < LstSit.ListCount) Then
                    For i = 1 To UBound6(vSituacao, 1)
                        If i = 1 Then
                            ' Situation codes are numbers but are written quoted, as In ('1','3').
                            Sql = Sql & " AND MATRICULA_EXTERNA.mteUltSituacao In ('" & vSituacao(i) & "'"
                        Else
                            Sql = Sql & ",'" & vSituacao(i) & "'"
                        End If
                    Next i
                    Sql = Sql & ")"
                End If
                If (UBound6(vMaoObra, 1) > 0) And (UBound6(vMaoObra, 1) < LstMO.ListCount) Then
                    For i = 1 To UBound6(vMaoObra, 1)
                        If i = 1 Then
                            Sql = Sql & " AND FICHAFINANC_HEADER.fihCodMaoObra In ('" & Replace(vMaoObra(i), "'", "''") & "'"
                        Else
                            Sql = Sql & ",'" & Replace(vMaoObra(i), "'", "''") & "'"
                        End If
                    Next i
                    Sql = Sql & ")"
                End If
                ' The folha-type filter applies whenever vtCodFolha has entries, including the
                ' all-types case filled for users tied to their folhas.
                If (UBound6(vtCodFolha, 1) > 0) Then
                    For i = 1 To UBound6(vtCodFolha, 1)
                        If i = 1 Then
                            Sql = Sql & " AND FICHAFINANC_HEADER.fihTipoFolhaSecund In ('" & Replace(vtCodFolha(i), "'", "''") & "'"
                        Else
                            Sql = Sql & ",'" & Replace(vtCodFolha(i), "'", "''") & "'"
                        End If
                    Next i
                    Sql = Sql & ")"
                End If
                ' Option 1 keeps only rows with fihCaracFolha 0 and option 2 only rows with 1; any
                ' other option adds no filter.
                If opSelFolha(1).Value = True Then
                    Sql = Sql & " AND FICHAFINANC_HEADER.fihCaracFolha = 0"
                ElseIf opSelFolha(2).Value = True Then
                    Sql = Sql & " AND FICHAFINANC_HEADER.fihCaracFolha = 1"
                End If
                ' A positive lCodPessoa narrows the export to that one person.
                If lCodPessoa > 0 Then
                    Sql = Sql & " AND FICHAFINANC_HEADER.fihCodPessoa = " & lCodPessoa
                End If
                '
                qtt = "SELECT Count(fihCodPessoa) As Total "
                qtt = qtt & Sql
                ' The count uses the same FROM/WHERE as the detail query, so it equals the number
                ' of detail rows the loops will visit, and the progress bar ends at 100.
                dset = CR77LibLogin.HSIS.BDConexao.Execute(qtt)

                ' With no matching rows, a message is shown and everything else is skipped. The
                ' file is not opened in that case, so fArqAberto stays 0.
                If dset.Fields("Total").Value = 0 Then
                    CR77Lib.oErr.CR_Msg(289, 16, "Crítica")
                Else
                    ' Each row advances the bar by 100 / Total. With 400 rows, each adds 0.25, and
                    ' the last row brings vCont * dblPasso to 100.
                    dblPasso = 100 / dset.Fields("Total").Value

                    ' The grouping columns are selected only in grouping mode. In general mode
                    ' those fields are absent, and the loops read finCodigoRubrica instead.
                    qtt = "SELECT fihCodEmpresa, fihNroFilial, fihCodLotacao, fihDataCompet, "
                    qtt = qtt & " fihDtInicVigencia, fihDtFimVigencia, finCodigoRubrica, "
                    If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                        qtt = qtt & " grrCodSubGrupo, gsgCodGrupamento, grrFatorMultipl, grrFatorDivisao, "
                    End If
                    qtt = qtt & " finValorMonetario, fihCodPessoa, finValorReferencia,"
                    qtt = qtt & " fihNroMatrExterno, fihNomeExtenso, fihCodGRPS,fihCodSindicato, fihCodTime,"
                    qtt = qtt & " fihCodCargo, fihTipoPessoa, fihCodMaoObra, pffDtRescisao, pffNroChapeira,"
                    qtt = qtt & " pfuDtInicioContrato, pfuCodTime, fihCodRecebimento, pffPerAquisitivo, "
                    qtt = qtt & " pfuCategTrab, pfuOcorrencia, pfuCodPessoaSuperv "
                    qtt = qtt & ", pfuCodGRPS, pfuCodBancoPgto, fihDataPagto"

                    '---------------------| Verificação da customização  |------------------------------------------
                    Select Case CR77LibLogin.HSIS.CustomID
                        ' The extra customisation columns must match the fields read in the write
                        ' loop under the same CustomID; the loop reads pfuIDFuncionario or
                        ' pffPerAquisitivoLP only when they were selected here.
                        Case "CST0027"
                            'Novos campos - Ficha Financ
                            qtt = qtt & ",pfuIDFuncionario , pfuIDFuncionarioData"

                        Case "CST0139"
                            qtt = qtt & ",pffPerAquisitivoLP"

                    End Select
                    '------------------------------------------------------------------------------------------------

                    qtt = qtt & ", pfuNroDigCCorrente"

                    qtt = qtt & ", pesNomeReduzido"

                    qtt = qtt & ", pffValorSalario"

                    qtt = qtt & ", pffCausaResc"

                    qtt = qtt & Sql
                    ' The ORDER BY must place all rows of one output group next to each other,
                    ' because the write loops close a group as soon as a break key changes. A key
                    ' left out of the sort would split one group into several lines.
                    If OptMod(0).Value = True Then
                        'Relatório Analitico
                        If chkAlfa.Value = VBRUN.CheckBoxConstants.vbChecked Then
                            ' Analytic sort: company first, then filial and lotação unless they
                            ' are ignored, then name (alphabetical option) or external
                            ' registration, then person, competence and slot. An ignored key moves
                            ' after the person, so each person's rows stay together in the sort.
                            If chkDesprezaFilial.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                                    qtt = qtt & " ORDER BY fihCodEmpresa, fihNomeExtenso, fihCodPessoa, fihNroFilial, fihCodLotacao, fihDataCompet, grrCodSubGrupo ASC"
                                Else
                                    qtt = qtt & " ORDER BY fihCodEmpresa, fihNomeExtenso, fihCodPessoa, fihNroFilial, fihCodLotacao, fihDataCompet, finCodigoRubrica ASC"
                                End If
                            ElseIf chkDesprezaLotacao.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                                    qtt = qtt & " ORDER BY fihCodEmpresa, fihNroFilial, fihNomeExtenso, fihCodPessoa, fihCodLotacao, fihDataCompet, grrCodSubGrupo ASC"
                                Else
                                    qtt = qtt & " ORDER BY fihCodEmpresa, fihNroFilial, fihNomeExtenso, fihCodPessoa, fihCodLotacao, fihDataCompet, finCodigoRubrica ASC"
                                End If
                            Else
                                If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                                    qtt = qtt & " ORDER BY fihCodEmpresa, fihNroFilial, fihCodLotacao, fihNomeExtenso, fihCodPessoa, fihDataCompet, grrCodSubGrupo ASC"
                                Else
                                    qtt = qtt & " ORDER BY fihCodEmpresa, fihNroFilial, fihCodLotacao, fihNomeExtenso, fihCodPessoa, fihDataCompet, finCodigoRubrica ASC"
                                End If
                            End If
                        Else
                            If chkDesprezaFilial.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                                    qtt = qtt & " ORDER BY fihCodEmpresa,  fihNroMatrExterno, fihCodPessoa, fihNroFilial, fihCodLotacao, fihDataCompet, grrCodSubGrupo ASC"
                                Else
                                    qtt = qtt & " ORDER BY fihCodEmpresa,  fihNroMatrExterno, fihCodPessoa, fihNroFilial, fihCodLotacao, fihDataCompet, finCodigoRubrica ASC"
                                End If
                            ElseIf chkDesprezaLotacao.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                                    qtt = qtt & " ORDER BY fihCodEmpresa, fihNroFilial,  fihNroMatrExterno, fihCodPessoa, fihCodLotacao, fihDataCompet, grrCodSubGrupo ASC"
                                Else
                                    qtt = qtt & " ORDER BY fihCodEmpresa, fihNroFilial,  fihNroMatrExterno, fihCodPessoa, fihCodLotacao, fihDataCompet, finCodigoRubrica ASC"
                                End If
                            Else
                                If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                                    qtt = qtt & " ORDER BY fihCodEmpresa, fihNroFilial, fihCodLotacao, fihNroMatrExterno, fihCodPessoa, fihDataCompet, grrCodSubGrupo ASC"
                                Else
                                    qtt = qtt & " ORDER BY fihCodEmpresa, fihNroFilial, fihCodLotacao, fihNroMatrExterno, fihCodPessoa, fihDataCompet, finCodigoRubrica ASC"
                                End If
                            End If
                        End If
                    Else
                        'Relatório Sintético
                        If chkQuebraE.Value = VBRUN.CheckBoxConstants.vbChecked Then
                            ' Synthetic sort starts with the break levels of the chosen option
                            ' (company; company and filial; or these plus lotação, GRPS code or
                            ' team), then registration, person, competence and slot. The person
                            ' order is what lets "TC" counting skip repeated rows. With none of
                            ' these options checked, no ORDER BY is added.
                            If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                                qtt = qtt & " ORDER BY fihCodEmpresa, fihNroMatrExterno, fihCodPessoa, fihDataCompet, grrCodSubGrupo ASC"
                            Else
                                qtt = qtt & " ORDER BY fihCodEmpresa, fihNroMatrExterno, fihCodPessoa, fihDataCompet, finCodigoRubrica ASC"
                            End If
                        ElseIf chkQuebraEF.Value = VBRUN.CheckBoxConstants.vbChecked Then
                            If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                                qtt = qtt & " ORDER BY fihCodEmpresa, fihNroFilial, fihNroMatrExterno, fihCodPessoa, fihDataCompet, grrCodSubGrupo ASC"
                            Else
                                qtt = qtt & " ORDER BY fihCodEmpresa, fihNroFilial, fihNroMatrExterno, fihCodPessoa, fihDataCompet, finCodigoRubrica ASC"
                            End If
                        ElseIf chkQuebraEFL.Value = VBRUN.CheckBoxConstants.vbChecked Then
                            If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                                qtt = qtt & " ORDER BY fihCodEmpresa, fihNroFilial, fihCodLotacao, fihNroMatrExterno, fihCodPessoa, fihDataCompet, grrCodSubGrupo ASC"
                            Else
                                qtt = qtt & " ORDER BY fihCodEmpresa, fihNroFilial, fihCodLotacao, fihNroMatrExterno, fihCodPessoa, fihDataCompet, finCodigoRubrica ASC"
                            End If
                        ElseIf chkQuebraEFG.Value = VBRUN.CheckBoxConstants.vbChecked Then
                            If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                                qtt = qtt & " ORDER BY fihCodEmpresa, fihNroFilial, fihCodGrps, fihNroMatrExterno, fihCodPessoa, fihDataCompet, grrCodSubGrupo ASC"
                            Else
                                qtt = qtt & " ORDER BY fihCodEmpresa, fihNroFilial, fihCodGrps, fihNroMatrExterno, fihCodPessoa, fihDataCompet, finCodigoRubrica ASC"
                            End If
                            '
                        ElseIf chkQuebraEFT.Value = VBRUN.CheckBoxConstants.vbChecked Then
                            If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                                qtt = qtt & " ORDER BY fihCodEmpresa, fihNroFilial, fihCodTime, fihNroMatrExterno, fihCodPessoa, fihDataCompet, grrCodSubGrupo ASC"
                            Else
                                qtt = qtt & " ORDER BY fihCodEmpresa, fihNroFilial, fihCodTime, fihNroMatrExterno, fihCodPessoa, fihDataCompet, finCodigoRubrica ASC"
                            End If
                            '
                        End If
                    End If

                    '
                    dset = CR77LibLogin.HSIS.BDConexao.Execute(qtt)

                    ' The file is opened only after the detail query has run and rows exist.
                    ' OpenMode.Output replaces any existing file of that name.
                    nArq = FreeFile6(0)
                    FileOpen6(nArq, Arquivo, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
                    fArqAberto = -1
                    'Subgrupos
                    If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                        ' In grouping mode the columns are the group's subgroups in code order;
                        ' this loop only counts them for the first header row.
                        Sql = "SELECT gsgCodSubGrupo, gsgDenomGrupamento"
                        Sql = Sql & " FROM GRUPAMENTO WHERE gsgCodGrupo = " & vrCodGrupo
                        Sql = Sql & " ORDER BY gsgCodSubGrupo"
                        dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
                        qtdColunas = 0
                        Do While dsetaux.EOF = False
                            qtdColunas = qtdColunas + 1
                            dsetaux.MoveNext()
                        Loop
                    Else
                        ' In general mode the columns are the distinct rubricas that the same
                        ' FROM/WHERE finds, and each takes two cells (reference and value), so
                        ' qtdColunas grows by 2 per rubrica. Sql is replaced by this query and
                        ' reused below for header names and the SubGrupo list.
                        qtt = "SELECT Distinct(finCodigoRubrica) As gsgCodSubGrupo, rubDenominacao as gsgDenomGrupamento "

                        qtt = qtt & Sql
                        qtt = qtt & " ORDER BY finCodigoRubrica ASC"
                        Sql = qtt
                        '
                        dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
                        qtdColunas = 0
                        Do While dsetaux.EOF = False
                            qtdColunas = qtdColunas + 2
                            dsetaux.MoveNext()
                        Loop

                    End If

                    'Gravação Cabeçalho
                    If OptMod(0).Value = True Then
                        ' The first header row starts with one empty cell per selected field, so
                        ' the competence labels sit above the numeric columns.
                        txLinha = ""
                        For i = 0 To lstCampos(1).ListCount - 1
                            txLinha = txLinha & ";"
                        Next i
                    Else
                        If chkIncluiCC.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                            ' Synthetic lines start with four fixed cells (company, filial, code,
                            ' name), or six when the cost-centre pair is included.
                            txLinha = ";;;;"
                        Else
                            txLinha = ";;;;;;"
                        End If
                    End If
                    '
                    For i = 1 To w_aa
                        ' Each competence label is repeated over all of its columns. With w_aa 3
                        ' and 4 columns each, the row carries 12 labels after the blank cells.
                        For j = 1 To qtdColunas
                            txLinha = txLinha & vtCompet(i) & ";"
                        Next j
                    Next i
                    FilePrintLine6(nArq, txLinha)
                    '
                    If OptMod(0).Value = True Then
                        ' Second header row: the names of the selected fields in list order, the
                        ' same order the data lines use. The trailing ";" is removed because each
                        ' slot header adds its own leading ";".
                        txLinha = ""
                        For i = 0 To lstCampos(1).ListCount - 1
                            txLinha = txLinha & vEstruturaCampos(lstCampos(1).ItemData(i)).NomeColuna & ";"
                        Next i
                        txLinha = Mid(txLinha, 1, Len6(txLinha) - 1)
                    Else
                        If chkIncluiCC.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                            If chkQuebraEFG.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                txLinha = "Empresa;Filial;CodGPS;GPS"
                            ElseIf chkQuebraEFT.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                txLinha = "Empresa;Filial;CodTime;Time"
                            Else
                                txLinha = "Empresa;Filial;CodLotacao;Lotacao"
                            End If
                        Else
                            If chkQuebraEFG.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                ' With the cost-centre option on, GPS and team breaks still
                                ' reserve the two cost-centre cells, without names, because their
                                ' data lines write blanks there.
                                txLinha = "Empresa;Filial;CodGPS;GPS;;"
                            ElseIf chkQuebraEFT.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                txLinha = "Empresa;Filial;CodTime;Time;;"
                            Else
                                txLinha = "Empresa;Filial;CodLotacao;Lotacao;CodCentroCusto;CentroCusto"
                            End If
                        End If
                    End If

                    ' Grouping headers: the subgroup query is rerun for each competence, so the
                    ' names repeat once per column block, in the same order later loaded into
                    ' SubGrupo.
                    If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                        'Textos Cabeçalho
                        For i = 1 To w_aa
                            dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
                            qtdSub = 0
                            Do While dsetaux.EOF = False
                                txLinha = txLinha & ";" & Trim(dsetaux.Fields("gsgDenomGrupamento").Value)
                                qtdSub = qtdSub + 1
                                dsetaux.MoveNext()
                            Loop
                        Next i
                    Else
                        'Rubricas
                        For i = 1 To w_aa
                            dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
                            qtdSub = 0
                            Do While dsetaux.EOF = False
                                ' General mode gives each rubrica two headers: "code(R)-name" for
                                ' the summed reference and "code(V)-name" for the summed monetary
                                ' value. These match the pair written per slot on data lines.
                                txLinha = txLinha & ";" & Trim(dsetaux.Fields("gsgCodSubGrupo").Value) & "(R)-" & Trim(dsetaux.Fields("gsgDenomGrupamento").Value)
                                txLinha = txLinha & ";" & Trim(dsetaux.Fields("gsgCodSubGrupo").Value) & "(V)-" & Trim(dsetaux.Fields("gsgDenomGrupamento").Value)
                                qtdSub = qtdSub + 1
                                dsetaux.MoveNext()
                            Loop
                        Next i
                    End If

                    If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                        ' SubGrupo is loaded in the same order as the header names, so a slot
                        ' index found by matching a row's code is also that value's position on
                        ' the line. The header loop's qtdSub gives the size.
                        ReDim SubGrupo(qtdSub)
                        dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
                        qtdSub = 0
                        Do While dsetaux.EOF = False
                            qtdSub = qtdSub + 1
                            SubGrupo(qtdSub) = dsetaux.Fields("gsgCodSubGrupo").Value
                            dsetaux.MoveNext()
                        Loop
                        ' Totals start at zero for the first group, and they are zeroed again
                        ' after each line is written.
                        ReDim Rendimento(w_aa, qtdSub)
                        For iCol = 1 To w_aa
                            For iSub = 1 To qtdSub
                                Rendimento(iCol, iSub) = 0
                            Next iSub
                        Next iCol
                    Else
                        ReDim SubGrupo(qtdSub)
                        dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
                        qtdSub = 0
                        Do While dsetaux.EOF = False
                            qtdSub = qtdSub + 1
                            SubGrupo(qtdSub) = dsetaux.Fields("gsgCodSubGrupo").Value
                            SubGrupo(qtdSub) = dsetaux.Fields("gsgCodSubGrupo").Value
                            dsetaux.MoveNext()
                        Loop
                        ReDim Rendimento(w_aa, qtdSub)
                        For iCol = 1 To w_aa
                            For iSub = 1 To qtdSub
                                Rendimento(iCol, iSub) = 0
                            Next iSub
                        Next iCol
                        ' Reference totals exist only in general mode; grouping mode folds
                        ' reference values into Rendimento through the "R" grouping type instead.
                        ReDim dbl_ValorReferencia(w_aa, qtdSub)
                        For iCol = 1 To w_aa
                            For iSub = 1 To qtdSub
                                dbl_ValorReferencia(iCol, iSub) = 0
                            Next iSub
                        Next iCol
                    End If
                    FilePrintLine6(nArq, txLinha)
                    ' The progress window is set up so the user cannot interrupt it;
                    ' CR_SetProgresso updates it per row and CR_Termina at Saida closes it.
                    With CR77Lib.oProgresso
                        .CR_iAtivaGlobal = False
                        .CR_iPermiteInterromper = False
                        .CR_iTituloJanela = "Geração do Arquivo"
                        .CR_iTituloProcesso = "Processando..."
                    End With
                    ' The break trackers start empty, so the first row normally opens a new group.
                    vCont = 0
                    matrMestra = 0
                    CodLotacaoAnt = ""
                    NroFilialAnt = 0
                    CodEmpresaAnt = ""
                    ' Each pass of the outer loop opens a group on the current row. The inner
                    ' While consumes the consecutive rows with the same keys, one line is written,
                    ' and dset is left on the first row of the next group or at EOF.
                    Do While dset.EOF = False
                        'Grava
                        If OptMod(0).Value = True Then
                            ' Analytic break keys are filial, lotação and person. After the inner
                            ' While stops on a changed key, this test is true, so the next group
                            ' starts at once.
                            If NroFilialAnt <> dset.Fields("fihNroFilial").Value Or CodLotacaoAnt <> dset.Fields("fihCodLotacao").Value Or matrMestra <> dset.Fields("fihCodPessoa").Value Then
                                ' Descriptive fields are read once from the group's first row;
                                ' later rows of the group only add to the totals. The company is
                                ' padded to three digits, so "7" becomes "007".
                                Empresa = Strings.Right("000" & dset.Fields("fihCodEmpresa").Value, 3)
                                NroFilial = dset.Fields("fihNroFilial").Value
                                Matricula = dset.Fields("fihNroMatrExterno").Value
                                NomeFunc = CR77Lib.oLib.CR_fEliminaAcentos(dset.Fields("fihNomeExtenso").Value, True)
                                CodLotacao = Trim(dset.Fields("fihCodLotacao").Value)
                                NomeLotacao = CR77Lib.oLib.CR_fEliminaAcentos(CR77Lib.oModObj.CR_f77GetNomeLotacao(dset.Fields("fihCodEmpresa").Value, dset.Fields("fihCodLotacao").Value), True)
                                ' Codes and names are padded with spaces to fixed widths (2 for
                                ' labour type, 17 for team, 70 for team name), so shorter values
                                ' line up and longer ones are cut.
                                CodMaoObra = Strings.Left(dset.Fields("fihCodMaoObra").Value & Space(2), 2)
                                DescrMaoObra = CR77Lib.oLib.CR_fEliminaAcentos(CR77Lib.oModObj.CR_fGetDescrCarac("MAOOBRA", dset.Fields("fihCodMaoObra").Value), True)
                                CodRecebimento = dset.Fields("fihCodRecebimento").Value
                                DescrRecebimento = CR77Lib.oLib.CR_fEliminaAcentos(CR77Lib.oModObj.CR_fGetDescrCarac("CODRECEB", dset.Fields("fihCodRecebimento").Value), True)
                                CodTime = Strings.Left("" & dset.Fields("fihCodTime").Value & Space(17), 17)
                                NomeTime = Strings.Left(CR77Lib.oModObj.CR_fGetNomeProjetoTime("" & dset.Fields("fihCodTime").Value) & Space(70), 70)
                                DescrTpPessoa = CR77Lib.oLib.CR_fEliminaAcentos(CR77Lib.oModObj.CR_fGetNomeTipoPessoa(dset.Fields("fihTipoPessoa").Value), True)
                                CodCCusto = CR77Lib.oModObj.CR_f77GetCodCCusto(dset.Fields("fihCodEmpresa").Value, CodLotacao)
                                NomeCCusto = CR77Lib.oModObj.CR_f77GetNomeCCustoDescr(dset.Fields("fihCodEmpresa").Value, CodCCusto)

                                ' These three values become the break keys that the inner While
                                ' compares against each following row.
                                matrMestra = dset.Fields("fihCodPessoa").Value
                                CodLotacaoAnt = dset.Fields("fihCodLotacao").Value
                                NroFilialAnt = dset.Fields("fihNroFilial").Value
                                ' Null dates become empty strings, so the cells are blank instead
                                ' of failing on conversion.
                                If IsDBNull(dset.Fields("pfuDtInicioContrato").Value) Then
                                    DtAdm = ""
                                Else
                                    DtAdm = dset.Fields("pfuDtInicioContrato").Value
                                End If
                                CodCargo = Strings.Left(dset.Fields("fihCodCargo").Value & Space(8), 8)
                                NomeCargo = CR77Lib.oLib.CR_fEliminaAcentos(CR77Lib.oModObj.CR_f77GetNomeCargo(dset.Fields("fihCodEmpresa").Value, dset.Fields("fihCodCargo").Value), True)
                                If Not IsDBNull(dset.Fields("pffDtRescisao").Value) Then
                                    DtDem = dset.Fields("pffDtRescisao").Value
                                Else
                                    DtDem = ""
                                End If
                                If IsDBNull(dset.Fields("pffNroChapeira").Value) Then
                                    NroChapeira = ""
                                Else
                                    NroChapeira = dset.Fields("pffNroChapeira").Value
                                End If
                                ' CR_fGetSexo returns -1 when the sex is not informed, which gives
                                ' an empty cell; 0 and 1 are written as the two names.
                                Select Case CR77Lib.oModObj.CR_fGetSexo(dset.Fields("fihCodPessoa").Value)
                                    Case -1 'Nao informado
                                        NomeSexo = ""
                                    Case 0
                                        NomeSexo = "Feminino"
                                    Case 1
                                        NomeSexo = "Masculino"
                                End Select
                                '---------------------| Verificação da customização  |------------------------------------------
                                Select Case CR77LibLogin.HSIS.CustomID
                                    ' Same customisation IDs as in the SELECT; these fields exist
                                    ' in the result only when the matching customisation selected
                                    ' them.
                                    Case "CST0027"
                                        'Novos campos - Ficha Financ
                                        IdFuncionario = "" & dset.Fields("pfuIDFuncionario").Value
                                        IdFuncionarioData = "" & dset.Fields("pfuIDFuncionarioData").Value

                                    Case "CST0139"
                                        'Novos campos - Ficha Financ
                                        xPerAquisLP = "" & dset.Fields("pffPerAquisitivoLP").Value

                                End Select
                                '------------------------------------------------------------------------------------------------
                                CodGps = "" & dset.Fields("fihCodGrps").Value
                                CodBancoPgto = "" & dset.Fields("pfuCodBancoPgto").Value
                                DtPagto = "" & dset.Fields("fihDataPagto").Value
                                NroDigCCorr = "" & dset.Fields("pfuNroDigCCorrente").Value
                                pesNomeReduzido = "" & dset.Fields("pesNomeReduzido").Value
                                ' Gets the person's situation code for the exported period, from
                                ' the first day of the initial competence to the last day of the
                                ' final one. It also fills strOcorr, strDt and strObs, which are
                                ' routed into the columns below.
                                CodigoSit = CR77Lib.oModObj.CR_f77GetSitPessoa(dset.Fields("fihCodPessoa").Value, strCompetIni, strCompetFinal, strOcorr, strDt, strObs)
                                DescrSit = CR77Lib.oModObj.CR_fGetDescrCarac("SITUACAO", CodigoSit)
                                NomeSituacao = CodigoSit & "-" & DescrSit
                                DtSitOutra = ""
                                ObsSitOutra = ""
                                DtSit02 = ""
                                ObsSit02 = ""
                                DtSit03 = ""
                                ObsSit03 = ""
                                ' Occurrence "02" fills the 02 pair, "03" the 03 pair, and "01"
                                ' fills none. Any other code, including an empty one, goes to the
                                ' "other" pair. The six fields are cleared just above, so a
                                ' previous person's values do not carry over.
                                If strOcorr = "02" Then
                                    DtSit02 = strDt
                                    ObsSit02 = strObs
                                ElseIf strOcorr = "03" Then
                                    DtSit03 = strDt
                                    ObsSit03 = strObs
                                ElseIf strOcorr <> "01" Then
                                    DtSitOutra = strDt
                                    ObsSitOutra = strObs
                                End If
                                ' The resignation date is shown only when the situation code is
                                ' "03"; any other situation blanks it, even when pffDtRescisao is
                                ' set.
                                If CodigoSit <> "03" Then DtDem = ""
                                If IsDBNull(dset.Fields("pffPerAquisitivo").Value) Then
                                    varInicPerAquisitivo = ""
                                Else
                                    varInicPerAquisitivo = dset.Fields("pffPerAquisitivo").Value
                                End If
                                'pegar a ocorrencia no período de vigência
                                vbRetorno = CR77Lib.oModObj.CR_fGetCodOcorrGFIP(dset.Fields("fihCodPessoa").Value, dset.Fields("fihDtInicVigencia").Value, dset.Fields("fihDtFimVigencia").Value, strRetorno, 0)
                                If vbRetorno = True Then
                                    CodOcorrencia = strRetorno
                                Else
                                    CodOcorrencia = "" & dset.Fields("pfuOcorrencia").Value
                                End If
                                NomeOcorrencia = CodOcorrencia & "-" & CR77Lib.oModObj.CR_fGetDescrCarac("TABOCOR", CodOcorrencia)
                                ' Flag 1 asks the same lookup for the worker category, with
                                ' pfuCategTrab as the fallback; the cell shows "code-description".
                                vbRetorno = CR77Lib.oModObj.CR_fGetCodOcorrGFIP(dset.Fields("fihCodPessoa").Value, dset.Fields("fihDtInicVigencia").Value, dset.Fields("fihDtFimVigencia").Value, strRetorno, 1)
                                If vbRetorno = True Then
                                    CategTrab = strRetorno
                                Else
                                    CategTrab = "" & dset.Fields("pfuCategTrab").Value
                                End If
                                CategTrabAdm = CategTrab & "-" & CR77Lib.oModObj.CR_fGetDescrCarac("CATEGTRA", CategTrab)
                                '
                                vbRetorno = CR77Lib.oModObj.CR_f77BuscaCTPS(dset.Fields("fihCodPessoa").Value, NroCTPS, SerieCTPS, DtExpCTPS, CodEstCtps)
                                ' A null supervisor becomes 0, so the supervisor name lookup and
                                ' cell always get a number.
                                If IsDBNull(dset.Fields("pfuCodPessoaSuperv").Value) Then
                                    CodPessoaSuperv = 0
                                Else
                                    CodPessoaSuperv = dset.Fields("pfuCodPessoaSuperv").Value
                                End If
                                ' Fills bank code, bank name and agency name from the payment bank
                                ' code CodBancoPgto.
                                vbRetorno = fGetBancoNroAgNomAg(CodBancoPgto, CodBanco, NomeBanco, NomeAgencia)
                                Select Case CR77LibLogin.HSIS.CustomID
                                    ' Salary and business-unit value and code are filled only for
                                    ' CST0021; for other customisations these three cells stay
                                    ' empty.
                                    Case "CST0021"

                                        xCodEmp = "" & dset.Fields("fihCodEmpresa").Value

                                        ' Salary is formatted with two decimals and no digit
                                        ' grouping.
                                        xValSal = Format6(dset.Fields("pffValorSalario").Value, "##########0.00", 0, 0)

                                        vbRetorno = fBuscaUnidadeNegocio(xCodEmp, CodLotacao, vlUneg, CodUneg)

                                End Select

                                CodSindicato = "" & dset.Fields("fihCodSindicato").Value
                                NomeSindicato = CR77Lib.oModObj.CR_fGetNomeSindicato(CodSindicato)

                                ' Campo: causa de Rescisão do Trabalhador
                                CausaRescisao = "" & dset.Fields("pffCausaResc").Value
                                ' A non-empty cause is shown as "code-description"; an empty cause
                                ' stays empty.
                                If CausaRescisao <> ("") Then
                                    CausaRescisao = CausaRescisao & "-" & CR77Lib.oModObj.CR_fGetDescrCarac("CAUSARES", CausaRescisao)
                                End If

                                ' The inner loop adds each row of the group to its cell and stops
                                ' when filial, lotação or person changes. The EOF check after
                                ' MoveNext matters because the While condition reads fields of the
                                ' current row, and there is no current row past the end.
                                While (NroFilialAnt = dset.Fields("fihNroFilial").Value) And (CodLotacaoAnt = dset.Fields("fihCodLotacao").Value) And (matrMestra = dset.Fields("fihCodPessoa").Value)
                                    ' vCont counts rows across all groups, so the bar moves by
                                    ' dblPasso per row.
                                    vCont = vCont + 1
                                    '
                                    CR77Lib.oProgresso.CR_SetProgresso("Exportação Ficha Financeira...", vCont * dblPasso)
                                    '
                                    For i = 1 To w_aa
                                        ' The row's column is the position of its competence in
                                        ' Compet; in consolidated mode every row goes to column 1.
                                        If Compet(i) = dset.Fields("fihDataCompet").Value Then
                                            iCol = i
                                            Exit For
                                        End If
                                    Next i
                                    If chkConsolidado.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                        iCol = 1
                                    End If
                                    '
                                    If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                                        ' The slot is the position of the row's subgroup code in
                                        ' SubGrupo.
                                        For i = 1 To qtdSub
                                            If SubGrupo(i) = dset.Fields("grrcodsubgrupo").Value Then
                                                iSub = i
                                                Exit For
                                            End If
                                        Next i
                                        ' The grouping type decides what is added. "TC" marks the
                                        ' cell with 1. "R" adds the reference value times
                                        ' grrFatorMultipl divided by grrFatorDivisao, and any
                                        ' other type adds the monetary value with the same
                                        ' factors. A reference of 8 with factors 1 and 2 adds 4.
                                        If UCase(Trim(dset.Fields("gsgCodGrupamento").Value)) = "TC" Then
                                            Rendimento(iCol, iSub) = 1
                                        ElseIf UCase(Trim(dset.Fields("gsgCodGrupamento").Value)) = "R" Then
                                            Rendimento(iCol, iSub) = Rendimento(iCol, iSub) + CR77Lib.oLib.CR_fFormataValor(dset.Fields("finValorReferencia").Value) * CR77Lib.oLib.CR_fFormataValor(dset.Fields("grrFatorMultipl").Value) / CR77Lib.oLib.CR_fFormataValor(dset.Fields("grrFatorDivisao").Value)
                                        Else
                                            Rendimento(iCol, iSub) = Rendimento(iCol, iSub) + CR77Lib.oLib.CR_fFormataValor(dset.Fields("finValorMonetario").Value) * CR77Lib.oLib.CR_fFormataValor(dset.Fields("grrFatorMultipl").Value) / CR77Lib.oLib.CR_fFormataValor(dset.Fields("grrFatorDivisao").Value)
                                        End If
                                    Else
                                        For i = 1 To qtdSub
                                            If SubGrupo(i) = dset.Fields("finCodigoRubrica").Value Then
                                                iSub = i
                                                Exit For
                                            End If
                                        Next i
                                        ' In general mode both values are summed per rubrica as
                                        ' stored, without factors.
                                        dbl_ValorReferencia(iCol, iSub) = dbl_ValorReferencia(iCol, iSub) + CR77Lib.oLib.CR_fFormataValor(dset.Fields("finValorReferencia").Value)
                                        Rendimento(iCol, iSub) = Rendimento(iCol, iSub) + CR77Lib.oLib.CR_fFormataValor(dset.Fields("finValorMonetario").Value)
                                    End If
                                    dset.MoveNext()
                                    If dset.EOF = True Then Exit While
                                End While
                                ' Builds the fixed part of the line: one cell per selected field,
                                ' in list order, chosen by the field's Indice. Text cells are
                                ' padded or cut with Left(x & Space(n), n), so "ANA" in a 70-wide
                                ' cell becomes "ANA" followed by 67 spaces.
                                txLinha = ""
                                For i = 0 To lstCampos(1).ListCount - 1
                                    If vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 1 Then
                                        txLinha = txLinha & Empresa & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 2 Then
                                        txLinha = txLinha & CR77Lib.oModObj.CR_fBuscaEmpNome(Empresa) & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 3 Then
                                        txLinha = txLinha & NroFilial & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 4 Then
                                        ' CR_CodEmpresa is set to the row's company before the
                                        ' filial name lookup and set back to the login company
                                        ' right after, leaving the shared object as it was for
                                        ' later lookups.
                                        CR77Lib.oModObj.CR_CodEmpresa = Empresa
                                        txLinha = txLinha & CR77Lib.oModObj.CR_fGetNomeFilial(NroFilial) & ";"
                                        CR77Lib.oModObj.CR_CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 5 Then
                                        ' Cell 5 holds the internal person code and cell 6 the
                                        ' external registration number.
                                        txLinha = txLinha & matrMestra & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 6 Then
                                        txLinha = txLinha & Matricula & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 7 Then
                                        txLinha = txLinha & Strings.Left(NomeFunc & Space(70), 70) & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 8 Then
                                        txLinha = txLinha & Strings.Left(CodLotacao & Space(17), 17) & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 9 Then
                                        txLinha = txLinha & Strings.Left(NomeLotacao & Space(70), 70) & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 10 Then
                                        txLinha = txLinha & DtAdm & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 11 Then
                                        txLinha = txLinha & CodCargo & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 12 Then
                                        txLinha = txLinha & Strings.Left(NomeCargo & Space(70), 70) & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 13 Then
                                        txLinha = txLinha & DtDem & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 14 Then
                                        txLinha = txLinha & CodMaoObra & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 15 Then
                                        txLinha = txLinha & DescrMaoObra & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 16 Then
                                        txLinha = txLinha & CodRecebimento & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 17 Then
                                        txLinha = txLinha & DescrRecebimento & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 18 Then
                                        txLinha = txLinha & DescrTpPessoa & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 19 Then
                                        ' PIS, CPF and birth date are looked up per line from the
                                        ' person code, not read from the query.
                                        txLinha = txLinha & CR77Lib.oModObj.CR_fBuscaPIS(matrMestra) & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 20 Then
                                        txLinha = txLinha & CR77Lib.oModObj.CR_fBuscaCPF(matrMestra) & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 21 Then
                                        txLinha = txLinha & CR77Lib.oModObj.CR_fGetDtNascim(matrMestra) & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 22 Then
                                        txLinha = txLinha & Strings.Left(CodCCusto & Space(17), 17) & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 23 Then
                                        txLinha = txLinha & Strings.Left(NomeCCusto & Space(70), 70) & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 24 Then
                                        txLinha = txLinha & CodTime & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 25 Then
                                        txLinha = txLinha & NomeTime & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 26 Then
                                        txLinha = txLinha & NomeSexo & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 27 Then
                                        txLinha = txLinha & IdFuncionario & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 28 Then
                                        txLinha = txLinha & IdFuncionarioData & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 29 Then
                                        txLinha = txLinha & Strings.Left(NroChapeira & Space(10), 10) & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 30 Then
                                        txLinha = txLinha & CodGps & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 31 Then
                                        txLinha = txLinha & CR77Lib.oModObj.CR_fGetNomeGPS(Empresa, CodGps) & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 32 Then 'CodBanco
                                        txLinha = txLinha & CodBanco & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 33 Then 'NomeBanco
                                        txLinha = txLinha & NomeBanco & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 34 Then
                                        txLinha = txLinha & NomeAgencia & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 35 Then
                                        txLinha = txLinha & DtPagto & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 36 Then
                                        txLinha = txLinha & NroDigCCorr & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 37 Then
                                        txLinha = txLinha & pesNomeReduzido & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 38 Then
                                        txLinha = txLinha & NomeSituacao & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 39 Then
                                        txLinha = txLinha & DtSitOutra & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 40 Then
                                        txLinha = txLinha & ObsSitOutra & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 41 Then
                                        txLinha = txLinha & DtSit02 & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 42 Then
                                        txLinha = txLinha & ObsSit02 & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 43 Then
                                        txLinha = txLinha & DtSit03 & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 44 Then
                                        txLinha = txLinha & ObsSit03 & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 45 Then
                                        txLinha = txLinha & varInicPerAquisitivo & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 46 Then
                                        txLinha = txLinha & CategTrabAdm & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 47 Then
                                        txLinha = txLinha & NomeOcorrencia & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 48 Then
                                        txLinha = txLinha & NroCTPS & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 49 Then
                                        txLinha = txLinha & SerieCTPS & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 50 Then
                                        txLinha = txLinha & DtExpCTPS & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 51 Then
                                        txLinha = txLinha & CodEstCtps & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 52 Then
                                        ' A supervisor code of -1 is written as 0.
                                        txLinha = txLinha & If(CodPessoaSuperv = -1, 0, CodPessoaSuperv) & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 53 Then
                                        txLinha = txLinha & CR77Lib.oModObj.CR_fGetNomePessoa(CodPessoaSuperv) & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 54 Then
                                        txLinha = txLinha & xValSal & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 55 Then
                                        txLinha = txLinha & vlUneg & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 56 Then
                                        txLinha = txLinha & CodUneg & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 57 Then
                                        ' The union cell is "code-name" when a name is found,
                                        ' otherwise just the code.
                                        If Trim(NomeSindicato) <> ("") Then
                                            txLinha = txLinha & CodSindicato & "-" & NomeSindicato & ";"
                                        Else
                                            txLinha = txLinha & CodSindicato & ";"
                                        End If
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 58 Then
                                        txLinha = txLinha & xPerAquisLP & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice = 59 Then
                                        ' Campo: causa de Rescisão do Trabalhador
                                        txLinha = txLinha & CausaRescisao & ";"
                                    ElseIf vEstruturaCampos(lstCampos(1).ItemData(i)).Indice > 200 Then
                                        ' An Indice above 200 marks a user-defined field whose
                                        ' column name starts with the field number before the
                                        ' first "-". "205 - Apelido" gives 205, which
                                        ' CR_fGetCampoUsuario uses to fill CampoUsuario for the
                                        ' person.
                                        NomeColunaAux = vEstruturaCampos(lstCampos(1).ItemData(i)).NomeColuna
                                        CPos = InStr(NomeColunaAux, "-", CompareMethod.Binary)
                                        NomeColunaAux = Val(Trim(Strings.Left(NomeColunaAux, CPos - 1)))
                                        CR77Lib.oModObj.CR_fGetCampoUsuario(matrMestra, Val(NomeColunaAux), CampoUsuario)
                                        txLinha = txLinha & CampoUsuario & ";"
                                    End If
                                Next i
                                ' Removes the trailing ";" left by the field loop, because each
                                ' numeric cell appended next brings its own leading ";".
                                txLinha = Mid(txLinha, 1, Len6(txLinha) - 1) 'Retira ultimo ";"
                                '
                                If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                                    ' Grouping mode writes qtdSub cells per column, column by
                                    ' column, with two decimals, so 1234.5 becomes "1234.50" and
                                    ' an untouched cell "0.00".
                                    For iCol = 1 To w_aa
                                        For iSub = 1 To qtdSub
                                            txLinha = txLinha & ";" & Format6(Rendimento(iCol, iSub), "##########0.00", 0, 0)
                                        Next iSub
                                    Next iCol
                                    FilePrintLine6(nArq, txLinha)
                                    ' Totals are zeroed after writing so the next group starts
                                    ' from nothing.
                                    For iCol = 1 To w_aa
                                        For iSub = 1 To qtdSub
                                            Rendimento(iCol, iSub) = 0
                                        Next iSub
                                    Next iCol
                                Else
                                    ' General mode writes a reference cell, then a value cell, for
                                    ' each rubrica, matching the (R) and (V) header pair.
                                    For iCol = 1 To w_aa
                                        For iSub = 1 To qtdSub
                                            txLinha = txLinha & ";" & Format6(dbl_ValorReferencia(iCol, iSub), "##########0.00", 0, 0)
                                            txLinha = txLinha & ";" & Format6(Rendimento(iCol, iSub), "##########0.00", 0, 0)
                                        Next iSub
                                    Next iCol
                                    FilePrintLine6(nArq, txLinha)
                                    For iCol = 1 To w_aa
                                        For iSub = 1 To qtdSub
                                            dbl_ValorReferencia(iCol, iSub) = 0
                                            Rendimento(iCol, iSub) = 0
                                        Next iSub
                                    Next iCol
                                End If
                            End If
                        Else
                            ' strAux is the third break key: the GRPS code, the team or the
                            ' lotação, depending on the chosen break.
                            If chkQuebraEFG.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                strAux = dset.Fields("fihCodGrps").Value
                            ElseIf chkQuebraEFT.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                strAux = dset.Fields("fihCodTime").Value
                            Else
                                strAux = dset.Fields("fihCodLotacao").Value
                            End If
                            '
                            If CodEmpresaAnt <> dset.Fields("fihCodEmpresa").Value Or NroFilialAnt <> dset.Fields("fihNroFilial").Value Or CodLotacaoAnt <> strAux Then
                                ' A synthetic line starts when the company, the filial or the
                                ' third key differs from the previous group. Empresa, NroFilial,
                                ' CodLotacao and NomeLotacao then take the values written on the
                                ' line.
                                Empresa = Strings.Right("000" & dset.Fields("fihCodEmpresa").Value, 3)
                                NroFilial = dset.Fields("fihNroFilial").Value
                                ' The name cell follows the third key: GPS name, team name or
                                ' lotação name.
                                If chkQuebraEFG.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                    CodLotacao = Trim(strAux)
                                    NomeLotacao = CR77Lib.oLib.CR_fEliminaAcentos(CR77Lib.oModObj.CR_fGetNomeGPS(dset.Fields("fihCodEmpresa").Value, strAux), True)
                                ElseIf chkQuebraEFT.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                    CodLotacao = Trim(strAux)
                                    NomeLotacao = CR77Lib.oLib.CR_fEliminaAcentos(CR77Lib.oModObj.CR_fGetNomeProjetoTime(strAux), True)
                                Else
                                    CodLotacao = Trim(strAux)
                                    NomeLotacao = CR77Lib.oLib.CR_fEliminaAcentos(CR77Lib.oModObj.CR_f77GetNomeLotacao(dset.Fields("fihCodEmpresa").Value, strAux), True)
                                End If
                                ' The cost centre is looked up from CodLotacao only when the
                                ' option is on. Only the lotação break writes it to the line,
                                ' because with GPS or team breaks CodLotacao holds that other
                                ' code.
                                If chkIncluiCC.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                    CodCCusto = CR77Lib.oModObj.CR_f77GetCodCCusto(dset.Fields("fihCodEmpresa").Value, CodLotacao)
                                    NomeCCusto = CR77Lib.oModObj.CR_f77GetNomeCCustoDescr(dset.Fields("fihCodEmpresa").Value, CodCCusto)
                                Else
                                    CodCCusto = ""
                                    NomeCCusto = ""
                                End If
                                NroFilialAnt = dset.Fields("fihNroFilial").Value
                                '
                                If chkQuebraEFG.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                    CodLotacaoAnt = dset.Fields("fihCodGrps").Value
                                ElseIf chkQuebraEFT.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                    CodLotacaoAnt = dset.Fields("fihCodTime").Value
                                Else
                                    CodLotacaoAnt = dset.Fields("fihCodLotacao").Value
                                End If
                                CodEmpresaAnt = dset.Fields("fihCodEmpresa").Value
                                ' Resets the person tracker so "TC" counting starts fresh in each
                                ' group.
                                matrMestra = 0
                                ' Coarser breaks neutralise unused keys. With company and filial,
                                ' the lotação tracker is set to the row's lotação, which equals
                                ' strAux, so lotação changes never end the group; with company
                                ' only, the filial is neutralised as well. The same assignments
                                ' repeat after each MoveNext.
                                If chkQuebraEF.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                    CodLotacaoAnt = dset.Fields("fihCodLotacao").Value
                                ElseIf chkQuebraE.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                    NroFilialAnt = dset.Fields("fihNroFilial").Value
                                    CodLotacaoAnt = dset.Fields("fihCodLotacao").Value
                                End If
                                ' Inner loop for synthetic lines: accumulates rows while the
                                ' company, the filial and the third key stay the same.
                                While (CodEmpresaAnt = dset.Fields("fihCodEmpresa").Value) And (NroFilialAnt = dset.Fields("fihNroFilial").Value) And (CodLotacaoAnt = strAux)
                                    vCont = vCont + 1
                                    '
                                    CR77Lib.oProgresso.CR_SetProgresso("Exportação Ficha Financeira...", vCont * dblPasso)
                                    '
                                    For i = 1 To w_aa
                                        If Compet(i) = dset.Fields("fihDataCompet").Value Then
                                            iCol = i
                                            Exit For
                                        End If
                                    Next i
                                    If chkConsolidado.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                        iCol = 1
                                    End If
                                    '
                                    If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                                        For i = 1 To qtdSub
                                            If SubGrupo(i) = dset.Fields("grrcodsubgrupo").Value Then
                                                iSub = i
                                                Exit For
                                            End If
                                        Next i
                                        If UCase(Trim(dset.Fields("gsgCodGrupamento").Value)) = "TC" Then
                                            ' "TC" counts persons. The cell grows by 1 only when
                                            ' the person, column or slot differs from the last
                                            ' counted one, so consecutive rows of one person in
                                            ' the same cell count once; rows A, A, B in one cell
                                            ' give 2.
                                            If matrMestra <> dset.Fields("fihCodPessoa").Value Or Not iColAnt = iCol Or Not iSubAnt = iSub Then
                                                Rendimento(iCol, iSub) = Rendimento(iCol, iSub) + 1
                                                matrMestra = dset.Fields("fihCodPessoa").Value
                                                iColAnt = iCol
                                                iSubAnt = iSub
                                            End If
                                        ElseIf UCase(Trim(dset.Fields("gsgCodGrupamento").Value)) = "R" Then
                                            ' "R" and other grouping types use the same factor
                                            ' formula as in analytic mode.
                                            Rendimento(iCol, iSub) = Rendimento(iCol, iSub) + CR77Lib.oLib.CR_fFormataValor(dset.Fields("finValorReferencia").Value) * CR77Lib.oLib.CR_fFormataValor(dset.Fields("grrFatorMultipl").Value) / CR77Lib.oLib.CR_fFormataValor(dset.Fields("grrFatorDivisao").Value)
                                        Else
                                            Rendimento(iCol, iSub) = Rendimento(iCol, iSub) + CR77Lib.oLib.CR_fFormataValor(dset.Fields("finValorMonetario").Value) * CR77Lib.oLib.CR_fFormataValor(dset.Fields("grrFatorMultipl").Value) / CR77Lib.oLib.CR_fFormataValor(dset.Fields("grrFatorDivisao").Value)
                                        End If
                                    Else
                                        For i = 1 To qtdSub
                                            If SubGrupo(i) = dset.Fields("finCodigoRubrica").Value Then
                                                iSub = i
                                                Exit For
                                            End If
                                        Next i
                                        dbl_ValorReferencia(iCol, iSub) = dbl_ValorReferencia(iCol, iSub) + CR77Lib.oLib.CR_fFormataValor(dset.Fields("finValorReferencia").Value)
                                        Rendimento(iCol, iSub) = Rendimento(iCol, iSub) + CR77Lib.oLib.CR_fFormataValor(dset.Fields("finValorMonetario").Value)
                                    End If
                                    dset.MoveNext()
                                    ' Leaves before the keys of a row past the end would be read.
                                    If dset.EOF = True Then Exit While
                                    '
                                    If chkQuebraEFG.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                        ' The third key and the neutralised trackers are refreshed
                                        ' from the new row before the While condition tests it.
                                        strAux = dset.Fields("fihCodGrps").Value
                                    ElseIf chkQuebraEFT.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                        strAux = dset.Fields("fihCodTime").Value
                                    Else
                                        strAux = dset.Fields("fihCodLotacao").Value
                                    End If
                                    If chkQuebraEF.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                        CodLotacaoAnt = dset.Fields("fihCodLotacao").Value
                                    ElseIf chkQuebraE.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                        NroFilialAnt = dset.Fields("fihNroFilial").Value
                                        CodLotacaoAnt = dset.Fields("fihCodLotacao").Value
                                    End If
                                End While
                                ' Fixed cells: lotação, GPS and team breaks write the code (17
                                ' wide) and name (30 wide), and company-and-filial leaves both
                                ' blank. The remaining case, company only or no option checked,
                                ' also writes 0 as the filial. The blanks keep each line's cell
                                ' count equal to the header's.
                                If chkQuebraEFL.Value = VBRUN.CheckBoxConstants.vbChecked Or chkQuebraEFG.Value = VBRUN.CheckBoxConstants.vbChecked Or chkQuebraEFT.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                    txLinha = Empresa & ";" & NroFilial & ";" & Strings.Left(CodLotacao & Space(17), 17) & ";"
                                    txLinha = txLinha & Strings.Left(NomeLotacao & Space(30), 30)
                                ElseIf chkQuebraEF.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                    txLinha = Empresa & ";" & NroFilial & ";" & Space(17) & ";"
                                    txLinha = txLinha & Space(30)
                                Else
                                    txLinha = Empresa & ";0;" & Space(17) & ";"
                                    txLinha = txLinha & Space(30)
                                End If
                                ' Cost-centre cells are filled only for the lotação break; other
                                ' breaks write blanks so the columns stay aligned with the header.
                                If chkIncluiCC.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                    If chkQuebraEFL.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                        txLinha = txLinha & ";" & Strings.Left(CodCCusto & Space(17), 17) & ";" & Strings.Left(NomeCCusto & Space(30), 30)
                                    Else
                                        txLinha = txLinha & ";" & Space(17) & ";" & Space(30)
                                    End If
                                End If
                                ' Numeric cells are written exactly as in analytic mode, then
                                ' zeroed.
                                If chkRubrGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                                    For iCol = 1 To w_aa
                                        For iSub = 1 To qtdSub
                                            txLinha = txLinha & ";" & Format6(Rendimento(iCol, iSub), "##########0.00", 0, 0)
                                        Next iSub
                                    Next iCol
                                    FilePrintLine6(nArq, txLinha)
                                    For iCol = 1 To w_aa
                                        For iSub = 1 To qtdSub
                                            Rendimento(iCol, iSub) = 0
                                        Next iSub
                                    Next iCol
                                Else
                                    For iCol = 1 To w_aa
                                        For iSub = 1 To qtdSub
                                            txLinha = txLinha & ";" & Format6(dbl_ValorReferencia(iCol, iSub), "##########0.00", 0, 0)
                                            txLinha = txLinha & ";" & Format6(Rendimento(iCol, iSub), "##########0.00", 0, 0)
                                        Next iSub
                                    Next iCol
                                    FilePrintLine6(nArq, txLinha)
                                    For iCol = 1 To w_aa
                                        For iSub = 1 To qtdSub
                                            dbl_ValorReferencia(iCol, iSub) = 0
                                            Rendimento(iCol, iSub) = 0
                                        Next iSub
                                    Next iCol
                                End If
                            End If
                        End If
                    Loop
                End If
            Else
                ' Report path: the filters are rewritten as a report selection formula over braced
                ' table fields, using "In a To b" ranges, "[...]" lists and Date(y, m, d) literals
                ' instead of SQL.
                CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Exportação Ficha Financeira")
                ' Logs the report on to the same data source with the stored connection
                ' credentials.
                Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
                Sql = ""
                ' The competence range and the group are always part of the formula, since general
                ' rubrica mode never reaches this path.
                Sql = Sql & "{FICHAFINANC_HEADER.fihDataCompet} In " & lCompetIni & " To " & lCompetFim
                Sql = Sql & " AND {GRUPAMENTO_RUBRICA.grrCodGrupo} = " & vrCodGrupo
                If IsDate6(mskDtInicial.FormattedText) And IsDate6(mskDtFinal.FormattedText) Then
                    ' Each date is split into year, month and day for Date(...), so 15 March 2024
                    ' becomes Date(2024,3,15).
                    Sql = Sql & " AND {PESSOA_FUNC.pfuDtInicioContrato} IN Date(" & Year(CDate(mskDtInicial.FormattedText)) & "," & Month(CDate(mskDtInicial.FormattedText)) & "," & DateAndTime.Day(CDate(mskDtInicial.FormattedText)) & ")"
                    Sql = Sql & " To Date(" & Year(CDate(mskDtFinal.FormattedText)) & "," & Month(CDate(mskDtFinal.FormattedText)) & "," & DateAndTime.Day(CDate(mskDtFinal.FormattedText)) & ")"
                End If
                If IsDate6(txeDtPgInicial.FormattedText) And IsDate6(txeDtPgFinal.FormattedText) Then
                    Sql = Sql & " AND {FICHAFINANC_HEADER.fihDataPagto} In Date(" & Year(CDate(txeDtPgInicial.FormattedText)) & "," & Month(CDate(txeDtPgInicial.FormattedText)) & "," & DateAndTime.Day(CDate(txeDtPgInicial.FormattedText)) & ")"
                    Sql = Sql & " To Date(" & Year(CDate(txeDtPgFinal.FormattedText)) & "," & Month(CDate(txeDtPgFinal.FormattedText)) & "," & DateAndTime.Day(CDate(txeDtPgFinal.FormattedText)) & ")"
                End If
                If IsDate6(mskDtRescInicial.FormattedText) And IsDate6(mskDtRescFinal.FormattedText) Then
                    Sql = Sql & " AND {PESSOA_FUNC.pffDtRescisao} In Date(" & Year(CDate(mskDtRescInicial.FormattedText)) & "," & Month(CDate(mskDtRescInicial.FormattedText)) & "," & DateAndTime.Day(CDate(mskDtRescInicial.FormattedText)) & ")"
                    Sql = Sql & " To Date(" & Year(CDate(mskDtRescFinal.FormattedText)) & "," & Month(CDate(mskDtRescFinal.FormattedText)) & "," & DateAndTime.Day(CDate(mskDtRescFinal.FormattedText)) & ")"
                End If
                'time
                If (UBound6(vTime, 1) > 0) And (UBound6(vTime, 1) < lstTime.ListCount) Then
                    ' List filters keep the some-but-not-all rule of the SQL path, but values are
                    ' written without doubling apostrophes.
                    For i = 1 To UBound6(vTime, 1)
                        If i = 1 Then
                            Sql = Sql & " AND {FICHAFINANC_HEADER.fihCodTime} In ['" & vTime(i) & "'"
                        Else
                            Sql = Sql & ",'" & vTime(i) & "'"
                        End If
                    Next i
                    Sql = Sql & "]"
                End If
                'cod recebimento
                If (UBound6(vCodReceb, 1) > 0) And (UBound6(vCodReceb, 1) < lstCodReceb.ListCount) Then
                    For i = 1 To UBound6(vCodReceb, 1)
                        If i = 1 Then
                            Sql = Sql & " AND {PESSOA_FUNC.pfuCodRecebimento} In ['" & vCodReceb(i) & "'"
                        Else
                            Sql = Sql & ",'" & vCodReceb(i) & "'"
                        End If
                    Next i
                    Sql = Sql & "]"
                End If
                ' Company list built from vEmpresa exactly as in the SQL path, but in brackets.
                For i = 1 To UBound6(vEmpresa, 1)
                    If i = 1 Then
                        Sql = Sql & " AND {FICHAFINANC_HEADER.fihCodEmpresa} In ['" & vEmpresa(i) & "'"
                    Else
                        Sql = Sql & ",'" & vEmpresa(i) & "'"
                    End If
                Next i
                Sql = Sql & "]"
                vbInseriuTab = False
                For i = 0 To lstFilial.ListCount - 1
                    ' Filial pairs follow the same selection and restriction rule as the SQL path.
                    If lstFilial.Selected(i) = True Or (CR77Lib.oModObj.CR_TipoRestricao >= 2 And lstFilial.SelCount = 0) Then
                        If vbInseriuTab = False Then
                            vbInseriuTab = True
                            Sql = Sql & " AND ("
                        Else
                            Sql = Sql & " OR "
                        End If
                        Sql = Sql & "({FICHAFINANC_HEADER.fihCodEmpresa} = '" & Trim(Mid(lstFilial.List(i), 1, InStr(lstFilial.List(i), "-", CompareMethod.Binary) - 1)) & "'"
                        Sql = Sql & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & Val(Mid(lstFilial.List(i), InStr(lstFilial.List(i), "-", CompareMethod.Binary) + 1, InStr(lstFilial.List(i), "-", CompareMethod.Binary) + 1)) & ")"
                    End If
                Next i
                If vbInseriuTab = True Then
                    Sql = Sql & ")"
                    vbInseriuTab = False
                End If
                If CR77Lib.P_EmpLotac = "000" Then
                    If (UBound6(vLotacao, 1) > 0) And (UBound6(vLotacao, 1) < lstLotac.ListCount) Then
                        For i = 1 To UBound6(vLotacao, 1)
                            If i = 1 Then
                                Sql = Sql & " AND {FICHAFINANC_HEADER.fihCodLotacao} In ['" & vLotacao(i) & "'"
                            Else
                                Sql = Sql & ",'" & vLotacao(i) & "'"
                            End If
                        Next i
                        Sql = Sql & "]"
                    End If
                Else
                    ' Here lotação pairs are added whenever any item is selected, including when
                    ' all are. The vbInseriuTab flag opens the group on the first match.
                    vbInseriuTab = False
                    For i = 0 To lstLotac.ListCount - 1
                        If lstLotac.Selected(i) = True Then
                            If vbInseriuTab = False Then
                                vbInseriuTab = True
                                Sql = Sql & " AND ("
                            Else
                                Sql = Sql & " OR "
                            End If
                            Sql = Sql & "({FICHAFINANC_HEADER.fihCodEmpresa} = '" & Trim(Mid(lstLotac.List(i), 1, InStr(lstLotac.List(i), "-", CompareMethod.Binary) - 1)) & "'"
                            ' The lotação code is the trimmed text after the first "-".
                            Sql = Sql & " AND {FICHAFINANC_HEADER.fihCodLotacao} = '" & Trim(Mid(lstLotac.List(i), InStr(lstLotac.List(i), "-", CompareMethod.Binary) + 1, InStr(lstLotac.List(i), "-", CompareMethod.Binary) + 1)) & "')"
                        End If
                    Next i
                End If
                ' Closes the lotação pair group. In the "000" branch the flag is still False from
                ' the filial step, so nothing is added.
                If vbInseriuTab = True Then
                    Sql = Sql & ")"
                    vbInseriuTab = False
                End If
                If CR77Lib.P_EmpCargo = "000" Then
                    If (UBound6(vCargo, 1) > 0) And (UBound6(vCargo, 1) < lstCargo.ListCount) Then
                        For i = 1 To UBound6(vCargo, 1)
                            If i = 1 Then
                                ' Same quote-closing pattern as the SQL cargo list, producing In
                                ' ['X','Y'].
                                Sql = Sql & " AND {FICHAFINANC_HEADER.fihCodCargo} In ['" & vCargo(i)
                            Else
                                Sql = Sql & "','" & vCargo(i)
                            End If
                        Next i
                        Sql = Sql & "']"
                    End If
                Else
                    vbInseriuTab = False
                    For i = 0 To lstCargo.ListCount - 1
                        If lstCargo.Selected(i) = True Then
                            If vbInseriuTab = False Then
                                vbInseriuTab = True
                                Sql = Sql & " AND ("
                            Else
                                Sql = Sql & " OR "
                            End If
                            Sql = Sql & "({FICHAFINANC_HEADER.fihCodEmpresa} = '" & Trim(Mid(lstCargo.List(i), 1, InStr(lstCargo.List(i), "-", CompareMethod.Binary) - 1)) & "'"
                            ' The cargo code is the eight characters starting two positions after
                            ' the first "-", skipping the separator and the character after it.
                            Sql = Sql & " AND {FICHAFINANC_HEADER.fihCodCargo} = '" & Trim(Mid(lstCargo.List(i), InStr(lstCargo.List(i), "-", CompareMethod.Binary) + 2, 8)) & "')"
                        End If
                    Next i
                End If
                If vbInseriuTab = True Then
                    Sql = Sql & ")"
                    vbInseriuTab = False
                End If
                If (UBound6(vTpPess, 1) > 0) And (UBound6(vTpPess, 1) < lstTpPess.ListCount) Then
                    For i = 1 To UBound6(vTpPess, 1)
                        If i = 1 Then
                            Sql = Sql & " AND {FICHAFINANC_HEADER.fihTipoPessoa} In ['" & vTpPess(i) & "'"
                        Else
                            Sql = Sql & ",'" & vTpPess(i) & "'"
                        End If
                    Next i
                    Sql = Sql & "]"
                End If
                If (UBound6(vSituacao, 1) > 0) And (UBound6(vSituacao, 1) < LstSit.ListCount) Then
                    For i = 1 To UBound6(vSituacao, 1)
                        If i = 1 Then
                            Sql = Sql & " AND {MATRICULA_EXTERNA.mteUltSituacao} In ['" & vSituacao(i) & "'"
                        Else
                            Sql = Sql & ",'" & vSituacao(i) & "'"
                        End If
                    Next i
                    Sql = Sql & "]"
                End If
                If (UBound6(vMaoObra, 1) > 0) And (UBound6(vMaoObra, 1) < LstMO.ListCount) Then
                    For i = 1 To UBound6(vMaoObra, 1)
                        If i = 1 Then
                            Sql = Sql & " AND {FICHAFINANC_HEADER.fihCodMaoObra} In ['" & vMaoObra(i) & "'"
                        Else
                            Sql = Sql & ",'" & vMaoObra(i) & "'"
                        End If
                    Next i
                    Sql = Sql & "]"
                End If
                If (UBound6(vtCodFolha, 1) > 0) Then
                    For i = 1 To UBound6(vtCodFolha, 1)
                        If i = 1 Then
                            Sql = Sql & " AND {FICHAFINANC_HEADER.fihTipoFolhaSecund} In ['" & vtCodFolha(i) & "'"
                        Else
                            Sql = Sql & ",'" & vtCodFolha(i) & "'"
                        End If
                    Next i
                    Sql = Sql & "]"
                End If
                If opSelFolha(1).Value = True Then
                    Sql = Sql & " AND {FICHAFINANC_HEADER.fihCaracFolha} = 0"
                ElseIf opSelFolha(2).Value = True Then
                    Sql = Sql & " AND {FICHAFINANC_HEADER.fihCaracFolha} = 1"
                End If
                If lCodPessoa > 0 Then
                    Sql = Sql & " AND {FICHAFINANC_HEADER.fihCodPessoa} = " & lCodPessoa
                End If

                ' The assembled formula filters the report records; the SetFormula calls that
                ' follow pass the competence texts and display flags at positions 1 to 4.
                Report1.SelectionFormula = Sql
                Report1.SetFormula("CompetIni= '" & mskCompet.FormattedText & "'", 1)
                Report1.SetFormula("CompetFim= '" & mskCompetFinal.FormattedText & "'", 2)
                ' RelSintetico is 0 for the analytic option and 1 otherwise.
                If OptMod(0).Value = True Then
                    Report1.SetFormula("RelSintetico= 0", 3)
                Else
                    Report1.SetFormula("RelSintetico= 1", 3)
                End If
                If chkInibeDataPagamento.Value = VBRUN.CheckBoxConstants.vbChecked Then
                    Report1.SetFormula("InibeDataPagamento= 1", 4)
                Else
                    Report1.SetFormula("InibeDataPagamento= 0", 4)
                End If
                ' The report file name comes from CR_f76MontaNomeExterno.
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrexff", False, 0)

                ' A False result shows the report's own error code and message.
                If Report1.Action(1) = False Then
                    fOk = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
                End If
            End If
        End If
' Common exit for everything after validation. It is reached after a normal finish, from the empty
' field-list check, and from the error handler.
Saida:
        ' Only the file path opens a file, a progress window and recordsets, so only it cleans
        ' them up; fArqAberto guards the close.
        If Index = 0 Then 'Somente para impressão em texto
            If fArqAberto = -1 Then FileClose6(nArq)
            CR77Lib.oProgresso.CR_Termina()
            If Not (dset Is Nothing) Then dset.Close()
            dset = Nothing
            If Not (dsetaux Is Nothing) Then dsetaux.Close()
            dsetaux = Nothing
        End If
        ' The hourglass set before the filters are read is restored on both paths.
        Screen6.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
        '
L6:
        ' Error 32755 is passed over without a message; any other error is shown with its number
        ' and description.
        If Err.Number <> 32755 Then
            fOk = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        End If
        ' Clears the error and continues at the cleanup, so an open file and recordsets are closed
        ' even after a failure.
        Resume Saida
        Resume
    End Sub

End Class
