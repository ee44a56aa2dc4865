' Builds a financial-record export from the filters on the form, either as a semicolon-separated
' file or as a Crystal report with the same filters. The click handler checks the inputs and
' copies the selected list entries into form-level arrays. It then turns those arrays into one
' shared filter string. On the file path it first counts the matching rows, then reads the detail
' rows sorted by the break keys. It writes two header rows and then one line per person (or per
' company, filial, lotação or GPS group) with sub-group totals for each competence month. Every
' path ends at TrataErro, which closes the file and both recordsets and restores the cursor.
Option Strict Off
Option Explicit On

Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6ArrayMethods
Imports VBLibrary.VB6FileMethods
Imports CRLib80.CRBiblioteca
Imports VisualBasic6_Support

Partial Friend Class f76ExpFichaFinancNew
	Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Index 0 asks for a file name and writes the aggregated lines itself; any other value sends
    ''' the same filters to Report1 as a selection formula. Sql, dset, dsetaux, the selection arrays
    ''' and fields such as Empresa or Matricula are not declared here, so each run overwrites what
    ''' the previous run left in them.
    ''' </summary>
    Private Sub cmdGerar_Click(ByRef Index As Short)
        Dim iSubGrupo As Short
        Dim NroFolhas As Short
        Dim NroSubGrupo As Short
        Dim NroArquivo As Short
        Dim UltCompet As Short
        Dim UltSubGrupo As Short
        ' The handler is set before any step that can fail, so a runtime error, including the one
        ' the save dialog raises on Cancel, jumps to ERR1 and from there to the shared cleanup at
        ' TrataErro.
        On Error GoTo ERR1
        Dim iCompet As Short
        Dim MesAnoAux As Integer
        Dim ctNroCol As Short
        Dim iTs As Short
        Dim iCab As Short
        Dim w_Ano_Renamed As Short
        Dim w_Mes_Renamed As Short
        Dim CompetIni As Integer 'DATA DE COMPETENCIA
        Dim CompetFim As Integer 'DATA DE COMPETENCIA
        Dim FatorProgresso As Object
        Dim DtInicio As Object
        Dim iLin As Integer
        Dim DtRescisao As Object
        Dim CtrPessoa As Integer
        Dim CtrLot As String
        Dim CtrFilial As Short
        Dim CtrEmp As String
        Dim NomeArquivo As String
        Dim ExpLin As String
        Dim itens As Short 'REGISTROS RETORNADOS DA PESQUISA
        Dim Cargo As String
        Dim ArqAberto As Short
        Dim CodCargo As String
        Dim CodMaoObra As Object
        Dim NomeMaoObra As String
        Dim NomeTipoPessoa As String
        Dim CodReceb As Object
        Dim NomeReceb As Object
        Dim CodTime As Object
        Dim NomeTime As Object
        Dim NroColGrupo As Short
        Dim SqlSel As String
        Dim CodCCusto As String
        Dim NomeCCusto As String
        Dim aNroChapa As String
        Dim PerAquis As Object
        Dim CodQuebra As String
        Dim CtrCateg As String
        Dim CateTrabDesc As String
        Dim CtrOcorr As String
        Dim OcorrenciaDesc As String
        Dim bAchou As Boolean
        Dim ValAux As String
        Dim DocCTPS As String
        Dim SerieCTPS As String
        Dim DtEmiCTPS As Object
        Dim UFCTPS As String
        Dim w_superv As Integer
        Dim aGrps As String
        Dim CodBanco As String
        Dim Dt_Pagto As Object
        Dim bOk As Boolean
        Dim Sexo As String
        Dim IDFuncionario As String
        Dim IDFuncionarioData As String
        Dim ContaCorrente As String
        Dim DtCompetIni As Object
        Dim DtCompetFim As Object
        Dim fMoFinal As Object ' indica data final
        Dim UltimoDia As Short
        Dim NomeReduz As String
        Dim SituacaoCod As String
        Dim SituacaoDesc As String
        Dim SituacaoCodDesc As String
        Dim DtAfast As Object
        Dim FinAfast As Object
        Dim Dtinicio_ferias As Object
        Dim Dtfinal_ferias As Object
        Dim dtAvPrevio As Object
        Dim fAvPrevio As Object
        Dim SitCod As String
        Dim SitDtIni As Object
        Dim SitDtFim As Object
        ' Accumulator grid for the line being built: the first index is the competence column
        ' (1..NroFolhas) and the second is the sub-group position (1..NroSubGrupo), matching the
        ' SubGrupo array; index 0 in both dimensions is never read.
        Dim vtSomaTot(,) As Double

        ' Both competence boxes are mandatory. Each failed check shows a message, moves focus to
        ' the offending control and leaves before the hourglass cursor is set, so these early
        ' exits need no cleanup.
        If Trim(GetTextBoxValue(mskCompet)) = "" Then
            oErr.CR_Msg(130, 16, "Crítica")
            mskCompet.SetFocus()
            Exit Sub
        End If
        If Trim(GetTextBoxValue(mskCompetFinal)) = "" Then
            oErr.CR_Msg(130, 16, "Crítica")
            mskCompetFinal.SetFocus()
            Exit Sub
        End If
        ' An empty grouping name stops the run before vrCodGrupo is used in the queries below; the
        ' check is made on the displayed denomination, not on the code itself.
        If Trim(txDenomGrupo.Text) = "" Then
            oErr.CR_Msg(24, 16, "Crítica")
            cmdPlst(0).SetFocus()
            Exit Sub
        End If

        ' Date ranges are optional, but once either end is typed both ends must parse as dates, so
        ' a half-filled range is rejected instead of being treated as open-ended. The payment and
        ' termination ranges below follow the same rule.
        If (Trim(GetTextBoxValue(mskDtInicial)) <> "") Or (Trim(GetTextBoxValue(mskDtFinal)) <> "") Then
            If Not IsDate6(mskDtInicial.FormattedText) Then
                oErr.CR_Msg(22, 16, "Crítica")
                mskDtInicial.SetFocus()
                Exit Sub
            End If
            If Not IsDate6(mskDtFinal.FormattedText) Then
                oErr.CR_Msg(22, 16, "Crítica")
                mskDtFinal.SetFocus()
                Exit Sub
            End If
        End If

        If (Trim(GetTextBoxValue(txeDtPgInicial)) <> "") Or (Trim(GetTextBoxValue(txeDtPgFinal)) <> "") Then
            If Not IsDate6(txeDtPgInicial.FormattedText) Then
                oErr.CR_Msg(22, 16, "Crítica")
                txeDtPgInicial.SetFocus()
                Exit Sub
            End If
            If Not IsDate6(txeDtPgFinal.FormattedText) Then
                oErr.CR_Msg(22, 16, "Crítica")
                txeDtPgFinal.SetFocus()
                Exit Sub
            End If
        End If

        If (Trim(GetTextBoxValue(mskDtRescInicial)) <> "") Or (Trim(GetTextBoxValue(mskDtRescFinal)) <> "") Then
            If Not IsDate6(mskDtRescInicial.FormattedText) Then
                oErr.CR_Msg(22, 16, "Crítica")
                mskDtRescInicial.SetFocus()
                Exit Sub
            End If
            If Not IsDate6(mskDtRescFinal.FormattedText) Then
                oErr.CR_Msg(22, 16, "Crítica")
                mskDtRescFinal.SetFocus()
                Exit Sub
            End If
        End If

        ' Competences are read as AAAAMM integers, for example 202311 and 202402. Those order
        ' chronologically, so they can go straight into the BETWEEN on fihDataCompet and into the
        ' Crystal "In ... To" range.
        CompetIni = Val(GetTextBoxValue(mskCompet))
        CompetFim = Val(GetTextBoxValue(mskCompetFinal))

        ' Determinação dos Meses
        DtCompetIni = oLib.CR_fExtendCompetencia(CStr(GetTextBoxValue(mskCompet)))
        ' DtCompetIni and fMoFinal bound the period passed to the per-person situation lookup.
        ' fMoFinal is rebuilt as a dd/mm/yyyy text from the day number CR_fUltimoDiaMes returns
        ' for the final competence's month and year, then converted back to a date.
        DtCompetFim = oLib.CR_fExtendCompetencia(CStr(GetTextBoxValue(mskCompetFinal)))
        UltimoDia = oLib.CR_fUltimoDiaMes(Month(DtCompetFim), Year(DtCompetFim)) ' ultimo dia do mês
        fMoFinal = CDate6(Format6(UltimoDia, "0#", 0, 0) & "/" & Format6(Month(DtCompetFim), "0#", 0, 0) & "/" & Format6(Year(DtCompetFim), "0#", 0, 0))

        Dim tCmn As VBLibrary.VB6CommonDialog
        ' The dialog, the month names and the competence columns are prepared only for the file
        ' path. The report path receives the competences as formula text instead.
        If Index = 0 Then
            tCmn = oCmdDialog
            tCmn.DialogTitle = "Gravar Arquivo"
            ' With CancelError set, pressing Cancel raises error 32755, which ERR1 swallows
            ' without a message. The empty-name test below covers a dialog that closes without a
            ' name. FilterIndex 2 preselects the csv filter.
            tCmn.CancelError = True
            tCmn.InitDir = HSIS.DiretorioTemp
            tCmn.FileName = "ExpFicha"
            tCmn.Filter = "(*.txt)|*.txt|(*.csv)|*.csv"
            tCmn.FilterIndex = 2
            tCmn.Action = 2
            NomeArquivo = tCmn.FileName
            tCmn = Nothing
            ' Puts the current drive back to HSIS.Drive once the dialog has closed.
            ChDrive(HSIS.Drive)
            If NomeArquivo = "" Then
                oErr.CR_Msg(11, 16, "Crítica")
                Exit Sub
            End If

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

            ' w_Ano_Renamed and w_Mes_Renamed walk the selected months to build the column labels.
            ' MesAnoAux walks the same months as AAAAMM values for matching against fihDataCompet.
            w_Ano_Renamed = Val(Strings.Left(GetTextBoxValue(mskCompet), 4))
            w_Mes_Renamed = Val(Strings.Right(GetTextBoxValue(mskCompet), 2))

            ' Calcular data de competencia (AAAAMM)
            MesAnoAux = Val(GetTextBoxValue(mskCompet))

            ' Calcula Nro de Folhas
            NroFolhas = Val(Strings.Right(GetTextBoxValue(mskCompetFinal), 2)) - Val(Strings.Right(GetTextBoxValue(mskCompet), 2)) + 1 + (Val(Strings.Left(GetTextBoxValue(mskCompetFinal), 4)) - Val(Strings.Left(GetTextBoxValue(mskCompet), 4))) * 12
            ' NroFolhas counts months inclusively: for 202311 to 202402 it is (2 − 11 + 1) + (2024
            ' − 2023) × 12 = −8 + 12 = 4. In consolidated mode everything collapses into one
            ' column, and every row is later sent to column 1.
            If chkConsolidado.Value = VBRUN.CheckBoxConstants.vbChecked Then
                NroFolhas = 1
            End If

            ' Both arrays run 1..NroFolhas. vtCompet holds the label written over each block of
            ' sub-group columns; Compet holds the AAAAMM value that decides which column a detail
            ' row adds into.
            ReDim vtCompet(NroFolhas)
            ReDim Compet(NroFolhas)
            For ctNroCol = 1 To NroFolhas
                If chkConsolidado.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                    ' Labels look like "Novembro-2023". In consolidated mode the single label is
                    ' the two masked texts joined by " a ".
                    vtCompet(ctNroCol) = vtMes(w_Mes_Renamed) & "-" & w_Ano_Renamed
                Else
                    vtCompet(ctNroCol) = mskCompet.Text & " a " & mskCompetFinal.Text
                End If
                Compet(ctNroCol) = MesAnoAux
                w_Mes_Renamed = w_Mes_Renamed + 1
                MesAnoAux = MesAnoAux + 1
                ' When the month passes 12, MesAnoAux has already become YYYY13, and adding 88
                ' turns it into next January: 202312 → 202313 → 202401. For the 202311–202402
                ' example, Compet ends up holding 202311, 202312, 202401, 202402.
                If w_Mes_Renamed > 12 Then
                    w_Mes_Renamed = w_Mes_Renamed - 12
                    w_Ano_Renamed = w_Ano_Renamed + 1
                    MesAnoAux = MesAnoAux + 88
                End If
            Next ctNroCol
        End If

        'PRENCHIMENTO DO ARRAY vtCodFolha COM CODIGOS DAS FOLHAS SELECIONADAS
        itens = 0
        ' Every selection array keeps index 0 as an empty slot and stores the picks from 1 upward.
        ' UBound6 therefore equals the number of picks, and 0 means nothing was chosen; the filter
        ' blocks below rely on this.
        ReDim Preserve vtCodFolha(itens)
        For iTs = 0 To lstTpFolha.ListCount - 1
            If lstTpFolha.Selected(iTs) Then
                itens = itens + 1
                ReDim Preserve vtCodFolha(itens)
                ' A sheet code is characters 1–2 plus characters 4–5 of the list entry, skipping
                ' the third character. These four characters are compared with fihTipoFolhaSecund.
                vtCodFolha(itens) = Mid(lstTpFolha.List(iTs), 1, 2) & Mid(lstTpFolha.List(iTs), 4, 2)
            End If
        Next iTs

        ' Código que verifica se o usuário tem disponível
        ' alguma entrada na lista.
        If F_REM.F_Opcoes.VincEspFolhaUsr And itens = 0 And HSIS.UsrNivel <> 0 Then
            ' When VincEspFolhaUsr is on, the user level is not 0 and no sheet was picked, every
            ' entry in lstTpFolha is taken. The query is then held to the sheets the list offers
            ' instead of running without a sheet filter.
            For iTs = 0 To lstTpFolha.ListCount - 1
                itens = itens + 1
                ReDim Preserve vtCodFolha(itens)
                vtCodFolha(itens) = Mid(lstTpFolha.List(iTs), 1, 2) & Mid(lstTpFolha.List(iTs), 4, 2)
            Next iTs
        End If

        ' From this point every path, whether it finishes normally or fails, leaves through
        ' TrataErro, which restores the default cursor.
        Screen6.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        'PREENCHE ARRAY vSituacao() COM CODIGO(S) SELECIONADO(S)
        itens = 0
        ReDim Preserve vSituacao(itens)
        For iTs = 0 To LstSit.ListCount - 1
            If LstSit.Selected(iTs) Then
                itens = itens + 1
                ReDim Preserve vSituacao(itens)
                ' A situation code is the numeric value, read with Val, of the text before the
                ' first hyphen of the entry.
                vSituacao(itens) = Val(Mid(LstSit.List(iTs), 1, InStr(LstSit.List(iTs), "-") - 1))
            End If
        Next iTs

        'PREENCHE ARRAY vMaoObra() COM CODIGO(S) SELECIONADO(S)
        itens = 0
        ReDim Preserve vMaoObra(itens)
        For iTs = 0 To LstMO.ListCount - 1
            If LstMO.Selected(iTs) Then
                itens = itens + 1
                ReDim Preserve vMaoObra(itens)
                ' Labour-type codes are the trimmed text before the first hyphen, kept as strings
                ' for the quoted IN list.
                vMaoObra(itens) = Trim(Mid(LstMO.List(iTs), 1, InStr(LstMO.List(iTs), "-") - 1))
            End If
        Next iTs

        'PREENCHE ARRAY vEmpresa() COM CODIGO(S) SELECIONADO(S)
        itens = 0
        ReDim Preserve vEmpresa(itens)
        For iTs = 0 To lstEmpresa.ListCount - 1
            ' For companies, an empty selection counts as selecting all of them. vEmpresa
            ' therefore lists every entry of lstEmpresa in that case, and the company clause below
            ' is always written.
            If lstEmpresa.Selected(iTs) Or lstEmpresa.SelCount = 0 Then
                itens = itens + 1
                ReDim Preserve vEmpresa(itens)
                vEmpresa(itens) = Trim(Mid(lstEmpresa.List(iTs), 1, InStr(lstEmpresa.List(iTs), "-") - 1))
            End If
        Next iTs

        'PREENCHE ARRAY vCodReceb() COM CODIGO(S) SELECIONADO(S)
        itens = 0
        ReDim Preserve vCodReceb(itens)
        For iTs = 0 To lstCodReceb.ListCount - 1
            If lstCodReceb.Selected(iTs) Then
                itens = itens + 1
                ReDim Preserve vCodReceb(itens)
                ' Receipt codes are the trimmed text before the first hyphen; they feed the
                ' pfuCodRecebimento filter in both output paths.
                vCodReceb(itens) = Trim(Mid(lstCodReceb.List(iTs), 1, InStr(lstCodReceb.List(iTs), "-") - 1))
            End If
        Next iTs

        'PREENCHE ARRAY vTime()
        ReDim vTime(0)
        ' vTime is cut back to its empty slot first. When tab 8 is hidden, the team filter is
        ' skipped and no team picks from an earlier run are reused.
        If SSTab1.TabVisible(8) Then
            itens = 0
            ReDim Preserve vTime(itens)
            For iTs = 0 To lstTime.ListCount - 1
                If lstTime.Selected(iTs) Then
                    itens = itens + 1
                    ReDim Preserve vTime(itens)
                    vTime(itens) = Trim(Mid(lstTime.List(iTs), 1, InStr(lstTime.List(iTs), "-") - 1))
                End If
            Next iTs
        End If

        ' buscar nomes das filiais
        fSelFilial()
        ' buscar nomes dos cargos
        fSelCargo()
        ' buscar nomes das lotacoes
        fSelLotacao()
        ' buscar nomes dos tipos de pessoa
        fSelTpPess()

        ' Sql holds only the FROM and WHERE part. Both the count query and the detail query
        ' prepend their own SELECT to it, so any filter added here narrows both of them alike.
        If Index = 0 Then
            Sql = " FROM"
            Sql = Sql & " FICHAFINANC_HEADER, FICHAFINANC_DETALHE, MATRICULA_EXTERNA, PESSOA_FIS_FUNC, PESSOA_FUNC,"
            Sql = Sql & " PESSOA_PESS, GRUPAMENTO_RUBRICA, GRUPAMENTO"
            Sql = Sql & " WHERE"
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
            Sql = Sql & " AND FICHAFINANC_DETALHE.finCodigoRubrica = GRUPAMENTO_RUBRICA.grrCodigoRubrica"
            Sql = Sql & " AND GRUPAMENTO_RUBRICA.grrCodEmpresa = GRUPAMENTO.gsgCodEmpresa"
            Sql = Sql & " AND GRUPAMENTO_RUBRICA.grrCodGrupo = GRUPAMENTO.gsgCodGrupo"
            Sql = Sql & " AND GRUPAMENTO_RUBRICA.grrCodSubGrupo = GRUPAMENTO.gsgCodSubGrupo"
            ' Besides the AAAAMM competence range, only rubrics mapped into the chosen grouping
            ' vrCodGrupo contribute rows.
            Sql = Sql & " AND FICHAFINANC_HEADER.fihDataCompet BETWEEN " & CompetIni & " AND " & CompetFim
            Sql = Sql & " AND GRUPAMENTO_RUBRICA.grrCodGrupo = " & vrCodGrupo

            If IsDate6(mskDtInicial.FormattedText) And _
                 IsDate6(mskDtFinal.FormattedText) Then
                ' Each date literal is produced by CR_FormatData with HSIS.BDClasse. The BETWEEN
                ' and its upper bound are appended by two separate statements, so they must stay
                ' together.
                Sql = Sql & " AND pfuDtInicioContrato BETWEEN " & oLib.CR_FormatData(mskDtInicial.FormattedText, _
                                    HSIS.BDClasse)
                Sql = Sql & " AND " & oLib.CR_FormatData(mskDtFinal.FormattedText, _
                                    HSIS.BDClasse)
            End If

            If IsDate6(txeDtPgInicial.FormattedText) And _
                 IsDate6(txeDtPgFinal.FormattedText) Then
                Sql = Sql & " AND fihDataPagto BETWEEN " & oLib.CR_FormatData(txeDtPgInicial.FormattedText, _
                                    HSIS.BDClasse)
                Sql = Sql & " AND " & oLib.CR_FormatData(txeDtPgFinal.FormattedText, _
                                    HSIS.BDClasse)
            End If

            If IsDate6(mskDtRescInicial.FormattedText) And _
                IsDate6(mskDtRescFinal.FormattedText) Then
                Sql = Sql & " AND pffDtRescisao BETWEEN " & oLib.CR_FormatData(mskDtRescInicial.FormattedText, _
                                    HSIS.BDClasse)
                Sql = Sql & " AND " & oLib.CR_FormatData(mskDtRescFinal.FormattedText, _
                                    HSIS.BDClasse)
            End If

            ' This list is added only when some but not all entries are picked. Picking 3 of 5
            ' teams gives pfuCodTime In ('a','b','c'), while picking 0 or all 5 adds no clause at
            ' all. The same all-or-none test guards the receipt, lotação, cargo, person-type,
            ' situation and labour lists.
            If UBound6(vTime, 1) > 0 And UBound6(vTime, 1) < lstTime.ListCount Then
                For iTs = 1 To UBound6(vTime, 1)
                    If iTs = 1 Then
                        Sql = Sql & " AND pfuCodTime In ('" & vTime(iTs) & "'"
                    Else
                        Sql = Sql & ",'" & vTime(iTs) & "'"
                    End If
                Next iTs
                Sql = Sql & ")"
            End If

            If UBound6(vCodReceb, 1) > 0 And UBound6(vCodReceb, 1) < lstCodReceb.ListCount Then
                For iTs = 1 To UBound6(vCodReceb, 1)
                    If iTs = 1 Then
                        Sql = Sql & " AND pfuCodRecebimento In ('" & vCodReceb(iTs) & "'"
                    Else
                        Sql = Sql & ",'" & vCodReceb(iTs) & "'"
                    End If
                Next iTs
                Sql = Sql & ")"
            End If

            ' There is no all-or-none test here, because vEmpresa was already filled with every
            ' company when none was picked.
            For iTs = 1 To UBound6(vEmpresa, 1)
                If iTs = 1 Then
                    Sql = Sql & " AND FICHAFINANC_HEADER.fihCodEmpresa In ('" & vEmpresa(iTs) & "'"
                Else
                    Sql = Sql & ",'" & vEmpresa(iTs) & "'"
                End If
            Next iTs
            Sql = Sql & ")"

            'PREENCHE FILIAIS SELECIONADAS
            bOk = False
            For iTs = 0 To lstFilial.ListCount - 1
                ' Filiais are matched as company-and-filial pairs joined by OR inside one bracket.
                ' When CR_TipoRestricao is 2 or more and nothing is picked, every listed filial is
                ' included, so the query stays limited to the listed ones instead of being left
                ' open.
                If lstFilial.Selected(iTs) Or (oModObj.CR_TipoRestricao >= 2 And lstFilial.SelCount = 0) Then
                    If Not bOk Then
                        bOk = True
                        Sql = Sql & " AND ("
                    Else
                        Sql = Sql & " OR "
                    End If
                    Sql = Sql & "(FICHAFINANC_HEADER.fihCodEmpresa = '" & Trim(Mid(lstFilial.List(iTs), 1, InStr(lstFilial.List(iTs), "-") - 1)) & "'"
                    ' The company is the trimmed text before the hyphen. The filial number is Val
                    ' of the text after the hyphen, which keeps only the leading number and
                    ' ignores any description that follows.
                    Sql = Sql & " AND FICHAFINANC_HEADER.fihNroFilial = " & Val(Mid(lstFilial.List(iTs), InStr(lstFilial.List(iTs), "-") + 1, InStr(lstFilial.List(iTs), "-") + 1)) & ")"
                End If
            Next iTs
            ' bOk records that an "AND (" was opened. It is closed here and reset so that the next
            ' OR group opens its own bracket.
            If bOk Then
                Sql = Sql & ")"
                bOk = False
            End If

            'PREENCHE LOTACAO(OES) SELECIONADA(S)
            If P_EmpLotac = "000" Then
                ' With P_EmpLotac equal to "000", lotações are filtered by code alone from
                ' vLotacao. Otherwise each selected entry becomes a company-and-lotação pair in an
                ' OR group.
                If UBound6(vLotacao, 1) > 0 And UBound6(vLotacao, 1) < lstLotac.ListCount Then
                    For iTs = 1 To UBound6(vLotacao, 1)
                        If iTs = 1 Then
                            Sql = Sql & " AND FICHAFINANC_HEADER.fihCodLotacao In ('" & vLotacao(iTs) & "'"
                        Else
                            Sql = Sql & ",'" & vLotacao(iTs) & "'"
                        End If
                    Next iTs
                    Sql = Sql & ")"
                End If
            Else 'OU, SE LOTACAO DE OUTRA EMPRESA, SELECIONADA
                bOk = False
                For iTs = 0 To lstLotac.ListCount - 1
                    If lstLotac.Selected(iTs) Then
                        If Not bOk Then
                            bOk = True
                            Sql = Sql & " AND ("
                        Else
                            Sql = Sql & " OR "
                        End If
                        Sql = Sql & "(FICHAFINANC_HEADER.fihCodEmpresa = '" & Trim(Mid(lstLotac.List(iTs), 1, InStr(lstLotac.List(iTs), "-") - 1)) & "'"
                        ' The lotação code starts two characters after the hyphen, skipping one
                        ' separator character, and is compared as quoted text.
                        Sql = Sql & " AND FICHAFINANC_HEADER.fihCodLotacao = '" & Mid(lstLotac.List(iTs), InStr(lstLotac.List(iTs), "-") + 2, InStr(lstLotac.List(iTs), "-") + 1) & "')"
                    End If
                Next iTs
            End If
            ' This closes a bracket opened only by the per-company branch. In the "000" branch bOk
            ' is still False from the reset after the filial group.
            If bOk Then
                Sql = Sql & ")"
                bOk = False
            End If

            'PREENCHE CARGO(S) SELECIONADO(S)
            If P_EmpCargo = "000" Then
                If UBound6(vCargo, 1) > 0 And UBound6(vCargo, 1) < lstCargo.ListCount Then
                    For iTs = 1 To UBound6(vCargo, 1)
                        If iTs = 1 Then
                            ' The quotes are placed differently here, but the result matches the
                            ' other lists: the first code is opened by a quote, "','" separates
                            ' the codes and "')" closes the list, giving In ('a','b').
                            Sql = Sql & " AND FICHAFINANC_HEADER.fihCodCargo In ('" & vCargo(iTs)
                        Else
                            Sql = Sql & "','" & vCargo(iTs)
                        End If
                    Next iTs
                    Sql = Sql & "')"
                End If
            Else 'OU, SE CARGOS DE OUTRAS EMPRESAS SELECIONADOS
                bOk = False
                For iTs = 0 To lstCargo.ListCount - 1
                    If lstCargo.Selected(iTs) Then
                        If Not bOk Then
                            bOk = True
                            Sql = Sql & " AND ("
                        Else
                            Sql = Sql & " OR "
                        End If
                        Sql = Sql & "(FICHAFINANC_HEADER.fihCodEmpresa = '" & Trim(Mid(lstCargo.List(iTs), 1, InStr(lstCargo.List(iTs), "-") - 1)) & "'"
                        ' The cargo code is read from two characters after the hyphen, at most 8
                        ' characters long, and trimmed.
                        Sql = Sql & " AND FICHAFINANC_HEADER.fihCodCargo = '" & Trim(Mid(lstCargo.List(iTs), InStr(lstCargo.List(iTs), "-") + 2, 8)) & "')"
                    End If
                Next iTs
            End If
            If bOk Then
                Sql = Sql & ")"
                bOk = False
            End If

            'PREENCHE TIPO DE PESSOA
            If UBound6(vTpPess, 1) > 0 And UBound6(vTpPess, 1) < lstTpPess.ListCount Then
                For iTs = 1 To UBound6(vTpPess, 1)
                    If iTs = 1 Then
                        Sql = Sql & " AND FICHAFINANC_HEADER.fihTipoPessoa In ('" & vTpPess(iTs) & "'"
                    Else
                        Sql = Sql & ",'" & vTpPess(iTs) & "'"
                    End If
                Next iTs
                Sql = Sql & ")"
            End If

            'PREENCHE TIPO DE SITUACAO
            If UBound6(vSituacao, 1) > 0 And UBound6(vSituacao, 1) < LstSit.ListCount Then
                For iTs = 1 To UBound6(vSituacao, 1)
                    If iTs = 1 Then
                        ' Situations are compared with mteUltSituacao, so people are chosen by
                        ' their last recorded situation. The Situacao column exported later comes
                        ' instead from the period lookup done for each person.
                        Sql = Sql & " AND MATRICULA_EXTERNA.mteUltSituacao In ('" & vSituacao(iTs) & "'"
                    Else
                        Sql = Sql & ",'" & vSituacao(iTs) & "'"
                    End If
                Next iTs
                Sql = Sql & ")"
            End If

            'PREENCHE MAO DE OBRA SELECIONADA
            If UBound6(vMaoObra, 1) > 0 And UBound6(vMaoObra, 1) < LstMO.ListCount Then
                For iTs = 1 To UBound6(vMaoObra, 1)
                    If iTs = 1 Then
                        Sql = Sql & " AND FICHAFINANC_HEADER.fihCodMaoObra In ('" & vMaoObra(iTs) & "'"
                    Else
                        Sql = Sql & ",'" & vMaoObra(iTs) & "'"
                    End If
                Next iTs
                Sql = Sql & ")"
            End If

            'PREENCHE CODIGOS DAS FOLHAS SELECIONADOS
            If UBound6(vtCodFolha, 1) > 0 Then
                For iTs = 1 To UBound6(vtCodFolha, 1)
                    If iTs = 1 Then
                        Sql = Sql & " AND FICHAFINANC_HEADER.fihTipoFolhaSecund In ('" & vtCodFolha(iTs) & "'"
                    Else
                        Sql = Sql & ",'" & vtCodFolha(iTs) & "'"
                    End If
                Next iTs
                Sql = Sql & ")"
            End If

            'PESQUISA UMA PESSOA ESPECIFICA
            If lCodPessoa > 0 Then
                ' A positive lCodPessoa narrows both queries to that single person.
                Sql = Sql & " AND FICHAFINANC_HEADER.fihCodPessoa = " & lCodPessoa
            End If

            'MONTA FRASE SQL
            SqlSel = "SELECT Count(fihCodPessoa) As Total "
            SqlSel = SqlSel & Sql

            'EXECUTA FRASE SQL
            dset = HSIS.BDConexao.Execute(SqlSel)
            ' The count runs first so that an empty result shows message 289 without creating the
            ' file. It also sets FatorProgresso: with 400 matching rows, each row moves the
            ' progress bar by 0.25 and the last row reaches 100.
            If dset.Fields("Total").Value = 0 Then
                ' Nao existem registros para a pesquisa
                oErr.CR_Msg(289, 16, "Crítica")
            Else
                ' Calcular por cento para a barra de controle
                FatorProgresso = 100 / dset.Fields("Total").Value

                ' The detail query returns one row per detail entry, carrying the rubric value,
                ' reference and grouping factors together with the person and contract fields that
                ' fill each exported line.
                SqlSel = "SELECT fihCodEmpresa, fihNroFilial, fihCodLotacao, fihDataCompet, grrCodSubGrupo,"
                SqlSel = SqlSel & " fihDtInicVigencia, fihDtFimVigencia, gsgCodGrupamento, grrFatorMultipl, grrFatorDivisao,  "
                SqlSel = SqlSel & " finValorMonetario, fihCodPessoa, finValorReferencia,"
                SqlSel = SqlSel & " fihNroMatrExterno, fihNomeExtenso, fihCodGRPS,"
                SqlSel = SqlSel & " fihCodCargo, fihTipoPessoa, fihCodMaoObra, pffDtRescisao, pffNroChapeira,"
                SqlSel = SqlSel & " pfuDtInicioContrato, pfuCodTime, fihCodRecebimento, pffPerAquisitivo, "
                SqlSel = SqlSel & " pfuCategTrab, pfuOcorrencia, pfuCodPessoaSuperv "
                SqlSel = SqlSel & ", pfuCodGRPS, pfuCodBancoPgto, fihDataPagto"

                ' The extra columns for CST0027 are read again in the break block. They are also
                ' matched by the blank header cells and the IDFunc/IDFuncData names, so all four
                ' places change together.
                Select Case HSIS.CustomID
                    Case "CST0027"
                        SqlSel = SqlSel & ",pfuIDFuncionario , pfuIDFuncionarioData"
                End Select

                SqlSel = SqlSel & ", pfuNroDigCCorrente"
                SqlSel = SqlSel & ", pesNomeReduzido"

                SqlSel = SqlSel & Sql
                ' The break logic depends on this ORDER BY: rows sharing a break key must be
                ' adjacent, and within one person they run by competence and then sub-group.
                ' chkAlfa sorts people by name instead of external registration, while
                ' chkDesprezaFilial and chkDesprezaLotacao move filial or lotação after the person
                ' in the sort.
                If OptMod(0).Value = True Then 'E selecionado modulo normal
                    If chkAlfa.Value = VBRUN.CheckBoxConstants.vbChecked Then 'E ordem alfabetica
                        If chkDesprezaFilial.Value = VBRUN.CheckBoxConstants.vbChecked Then
                            SqlSel = SqlSel & " ORDER BY fihCodEmpresa, fihNomeExtenso, fihCodPessoa, fihNroFilial, fihCodLotacao, fihDataCompet, grrCodSubGrupo ASC"
                        ElseIf chkDesprezaLotacao.Value = VBRUN.CheckBoxConstants.vbChecked Then
                            SqlSel = SqlSel & " ORDER BY fihCodEmpresa, fihNroFilial, fihNomeExtenso, fihCodPessoa, fihCodLotacao, fihDataCompet, grrCodSubGrupo ASC"
                        Else
                            SqlSel = SqlSel & " ORDER BY fihCodEmpresa, fihNroFilial, fihCodLotacao, fihNomeExtenso, fihCodPessoa, fihDataCompet, grrCodSubGrupo ASC"
                        End If
                    Else 'E nao e alfabetica
                        If chkDesprezaFilial.Value = VBRUN.CheckBoxConstants.vbChecked Then
                            SqlSel = SqlSel & " ORDER BY fihCodEmpresa,  fihNroMatrExterno, fihCodPessoa, fihNroFilial, fihCodLotacao, fihDataCompet, grrCodSubGrupo ASC"
                        ElseIf chkDesprezaLotacao.Value = VBRUN.CheckBoxConstants.vbChecked Then
                            SqlSel = SqlSel & " ORDER BY fihCodEmpresa, fihNroFilial,  fihNroMatrExterno, fihCodPessoa, fihCodLotacao, fihDataCompet, grrCodSubGrupo ASC"
                        Else
                            SqlSel = SqlSel & " ORDER BY fihCodEmpresa, fihNroFilial, fihCodLotacao, fihNroMatrExterno, fihCodPessoa, fihDataCompet, grrCodSubGrupo ASC"
                        End If
                    End If
                Else 'Se selecionado Módulo Sintético
                    ' The synthetic sorts put the break keys first and then the person, so TC
                    ' counting sees each person's rows together. If none of the four break boxes
                    ' is checked, no ORDER BY is appended at all.
                    If chkQuebraE.Value = VBRUN.CheckBoxConstants.vbChecked Then 'Quebra por Empresa
                        SqlSel = SqlSel & " ORDER BY fihCodEmpresa, fihNroMatrExterno, fihCodPessoa, fihDataCompet, grrCodSubGrupo ASC"
                    ElseIf chkQuebraEF.Value = VBRUN.CheckBoxConstants.vbChecked Then 'Quebra por Empresa e Filial
                        SqlSel = SqlSel & " ORDER BY fihCodEmpresa, fihNroFilial, fihNroMatrExterno, fihCodPessoa, fihDataCompet, grrCodSubGrupo ASC"
                    ElseIf chkQuebraEFL.Value = VBRUN.CheckBoxConstants.vbChecked Then 'Quebra por Empresa Filial e Lotacao
                        SqlSel = SqlSel & " ORDER BY fihCodEmpresa, fihNroFilial, fihCodLotacao, fihNroMatrExterno, fihCodPessoa, fihDataCompet, grrCodSubGrupo ASC"
                    ElseIf chkQuebraEFG.Value = VBRUN.CheckBoxConstants.vbChecked Then 'Quebra por Empresa Filial e GPS
                        SqlSel = SqlSel & " ORDER BY fihCodEmpresa, fihNroFilial, fihCodGrps, fihNroMatrExterno, fihCodPessoa, fihDataCompet, grrCodSubGrupo ASC"
                    End If
                End If

                dset = HSIS.BDConexao.Execute(SqlSel)
                NroArquivo = FreeFile6(0)
                FileOpen6(NroArquivo, NomeArquivo, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
                ' A value of -1 marks the handle as open, so TrataErro closes it both after a
                ' normal finish and after an error.
                ArqAberto = -1

                'EXECUTA PESQUISA DOS SUB-GRUPOS
                Sql = "SELECT gsgDenomGrupamento, gsgCodSubGrupo"
                ' The filter text is overwritten with the sub-group query, after both filtered
                ' queries have used it. This query is executed again below for the header names
                ' and for the SubGrupo codes.
                Sql = Sql & " FROM GRUPAMENTO WHERE gsgCodGrupo = " & vrCodGrupo
                Sql = Sql & " ORDER BY gsgCodSubGrupo"

                dsetaux = HSIS.BDConexao.Execute(Sql)
                NroColGrupo = 0
                ' NroColGrupo counts the sub-groups of the grouping. It is used only to repeat
                ' each competence label over its sub-group columns in the first header row.
                Do While Not dsetaux.EOF
                    NroColGrupo = NroColGrupo + 1
                    dsetaux.MoveNext()
                Loop

                ' The first header row begins with one empty cell per fixed column so that each
                ' competence label sits above its own value columns. That is 24 cells in the
                ' normal module with the team tab, 22 without it and 4 in the synthetic module,
                ' plus 2 when cost centre is included. These counts equal the field counts of the
                ' second header row.
                If chkIncluiCC.Value = VBRUN.CheckBoxConstants.vbUnchecked Then 'Desativado
                    If OptMod(0).Value = True Then
                        If SSTab1.TabVisible(8) Then
                            ExpLin = ";;;;;;;;;;;;;;;;;;;;;;;;"
                        Else
                            ExpLin = ";;;;;;;;;;;;;;;;;;;;;;"
                        End If
                    Else
                        ExpLin = ";;;;"
                    End If
                Else
                    If OptMod(0).Value = True Then
                        If SSTab1.TabVisible(8) Then
                            ExpLin = ";;;;;;;;;;;;;;;;;;;;;;;;;;"
                        Else
                            ExpLin = ";;;;;;;;;;;;;;;;;;;;;;;;"
                        End If
                    Else
                        ExpLin = ";;;;;;"
                    End If
                End If

                ' The customer columns add blanks only in the normal module: 2 for
                ' IDFunc/IDFuncData and 1 for Chapeira.
                Select Case HSIS.CustomID
                    Case "CST0027"
                        If OptMod(0).Value = True Then
                            ExpLin = ExpLin & ";;"
                        End If
                    Case "CST0047"
                        If OptMod(0).Value = True Then
                            ExpLin = ExpLin & ";"
                        End If
                End Select

                If OptMod(0).Value = True Then 'E selecionado modulo normal
                    ' These 7 + 8 + 1 + 2 + 6 = 24 blanks match the 24 columns from CodGPS to
                    ' NomeSupervisor added to the second header row.
                    ExpLin = ExpLin & ";;;;;;;"
                    ExpLin = ExpLin & ";;;;;;;;"
                    ExpLin = ExpLin & ";"
                    ExpLin = ExpLin & ";;"
                    ExpLin = ExpLin & ";;;;;;"
                End If

                ' Each competence label is repeated once per sub-group. With 4 competences and 3
                ' sub-groups the row ends with 12 labels.
                For iTs = 1 To NroFolhas
                    'CABECALHO AGRUPAMENTO
                    For iCab = 1 To NroColGrupo
                        ExpLin = ExpLin & vtCompet(iTs) & ";"
                    Next iCab
                Next iTs
                FilePrintLine6(NroArquivo, ExpLin)

                ' Verifica se inclui Centro de Custo no arquivo.
                If chkIncluiCC.Value = VBRUN.CheckBoxConstants.vbUnchecked Then 'Desativado
                    ' The column names here must follow the order in which the data lines are
                    ' built below. For example, with cost centre and the team tab, DataNasc is
                    ' followed by CodCentroCusto, CentroCusto, CodTime, Denominacao and Sexo.
                    If OptMod(0).Value = True Then
                        If SSTab1.TabVisible(8) Then
                            ExpLin = "Empresa;Nome;Filial;Nome;CodPessoa;Matric;Colaborador;CodLotacao;Lotacao;DtAdmissao;CodCargo;Cargo;DtRescisao;CodMaoObra;MaoObra;CodRecebimento;Denominacao;TipoPessoa;PIS;CPF;DataNasc;CodTime;Denominacao;Sexo"
                        Else
                            ExpLin = "Empresa;Nome;Filial;Nome;CodPessoa;Matric;Colaborador;CodLotacao;Lotacao;DtAdmissao;CodCargo;Cargo;DtRescisao;CodMaoObra;MaoObra;CodRecebimento;Denominacao;TipoPessoa;PIS;CPF;DataNasc;Sexo"
                        End If
                    Else
                        If chkQuebraEFG.Value = VBRUN.CheckBoxConstants.vbChecked Then
                            ExpLin = "Empresa;Filial;CodGPS;GPS"
                        Else
                            ExpLin = "Empresa;Filial;CodLotacao;Lotacao"
                        End If
                    End If
                Else
                    If OptMod(0).Value = True Then
                        If SSTab1.TabVisible(8) Then
                            ExpLin = "Empresa;Nome;Filial;Nome;CodPessoa;Matric;Colaborador;CodLotacao;Lotação;DtAdmissao;CodCargo;Cargo;DtRescisao;CodMaoObra;MaoObra;CodRecebimento;Denominacao;TipoPessoa;PIS;CPF;DataNasc;CodCentroCusto;CentroCusto;CodTime;Denominacao;Sexo"
                        Else
                            ExpLin = "Empresa;Nome;Filial;Nome;CodPessoa;Matric;Colaborador;CodLotacao;Lotacao;DtAdmissao;CodCargo;Cargo;DtRescisao;CodMaoObra;MaoObra;CodRecebimento;Denominacao;TipoPessoa;PIS;CPF;DataNasc;CodCentroCusto;CentroCusto;Sexo"
                        End If
                    Else
                        If chkQuebraEFG.Value = VBRUN.CheckBoxConstants.vbChecked Then
                            ' In the GPS break with cost centre, the two cost-centre cells are
                            ' left unnamed, matching the blank cost-centre cells the synthetic
                            ' lines write in that mode.
                            ExpLin = "Empresa;Filial;CodGPS;GPS;;"
                        Else
                            ExpLin = "Empresa;Filial;CodLotacao;Lotacao;CodCentroCusto;CentroCusto"
                        End If
                    End If
                End If

                Select Case HSIS.CustomID
                    Case "CST0027"
                        If OptMod(0).Value = True Then
                            ExpLin = ExpLin & ";IDFunc;IDFuncData"
                        End If
                    Case "CST0047"
                        If OptMod(0).Value = True Then
                            ExpLin = ExpLin & ";Chapeira"
                        End If
                End Select

                If OptMod(0).Value = True Then 'E selecionado modulo normal
                    ExpLin = ExpLin & ";CodGPS;DenGPS;CodBacen;NroAgencia;NomeAgencia;DataPagamento;ContaCorrente"
                    ExpLin = ExpLin & ";NomeReduzido;Situacao;InícioAfast;FinalAfast;InicioFerias;FinalFerias;InícioAvPrevio;FinalAvPrevio"
                    ExpLin = ExpLin & ";InicioPAquisitivo"
                    ExpLin = ExpLin & ";CategoriaSefip;OcorrenciaSefip"
                    ExpLin = ExpLin & ";CtpsNro;CtpsSerie;CtpsDtEmissao;CtpsEstado;CodPessoaSupervisor;NomeSupervisor"
                End If

                ' Sub-group names are appended once per competence. NroSubGrupo restarts at zero
                ' on each pass, so it ends equal to the number of sub-groups.
                For iTs = 1 To NroFolhas
                    dsetaux = HSIS.BDConexao.Execute(Sql)
                    NroSubGrupo = 0
                    Do While Not dsetaux.EOF
                        ExpLin = ExpLin & ";" & Trim(dsetaux.Fields("gsgDenomGrupamento").Value)
                        NroSubGrupo = NroSubGrupo + 1
                        dsetaux.MoveNext()
                    Loop
                Next iTs

                'EXECUTA PESQUISA DOS SUB-GRUPOS PARA GUARDAR CODIGOS DOS SUB_GRUPOS (SubGrupo())
                ReDim SubGrupo(NroSubGrupo)
                ' This pass stores the codes in SubGrupo(1..n) in the same gsgCodSubGrupo order as
                ' the header names. Position iSubGrupo in vtSomaTot is therefore the column under
                ' that name.
                dsetaux = HSIS.BDConexao.Execute(Sql)
                NroSubGrupo = 0
                Do While Not dsetaux.EOF
                    NroSubGrupo = NroSubGrupo + 1
                    SubGrupo(NroSubGrupo) = dsetaux.Fields("gsgCodSubGrupo").Value
                    dsetaux.MoveNext()
                Loop
                ' The grid is sized to the competence columns by the sub-groups found, and the
                ' loop below sets every used cell to zero before the first line.
                ReDim vtSomaTot(NroFolhas, NroSubGrupo)

                For iCompet = 1 To NroFolhas
                    For iSubGrupo = 1 To NroSubGrupo
                        vtSomaTot(iCompet, iSubGrupo) = 0
                    Next iSubGrupo
                Next iCompet
                FilePrintLine6(NroArquivo, ExpLin) ' Grava Cabeçalho

                With CR77Lib.oProgresso
                    ' The progress window runs without global mode and cannot be interrupted by
                    ' the user.
                    .CR_iAtivaGlobal = False
                    .CR_iPermiteInterromper = False
                    .CR_iTituloJanela = "Geração do Arquivo"
                    .CR_iTituloProcesso = "Processando..."
                End With

                ' The break controls start at 0 and empty text, so the first row opens a new
                ' record as long as its keys differ from these starting values.
                iLin = 0
                CtrPessoa = 0 ' indica pessoa atual
                CtrLot = "" ' indica Codigo da Lotacao
                CtrFilial = 0 ' indica Codigo da Filial
                CtrEmp = "" ' indica Codigo da Empresa

                Do While Not dset.EOF
                    If OptMod(0).Value = True Then
                        ' Normal module: one output line per person, filial and lotação run. A
                        ' person whose rows change lotação or filial gets a separate line for each
                        ' run. The company is not part of this test.
                        If CtrFilial <> dset.Fields("fihNroFilial").Value Or CtrLot <> dset.Fields("fihCodLotacao").Value Or CtrPessoa <> dset.Fields("fihCodPessoa").Value Then

                            ' gerar novo registro
                            Empresa = Strings.Right("000" & dset.Fields("fihCodEmpresa").Value, 3)
                            NroFilial = dset.Fields("fihNroFilial").Value
                            Matricula = dset.Fields("fihNroMatrExterno").Value
                            ' Descriptive fields are taken from the first row of the group only;
                            ' later rows of the same group only add to the totals.
                            NomeFunc = oLib.CR_fEliminaAcentos(dset.Fields("fihNomeExtenso").Value, True)
                            CodLotacao = Trim(dset.Fields("fihCodLotacao").Value)
                            NomeLotacao = oLib.CR_fEliminaAcentos(oModObj.CR_fGetNomeLotacao(P_EmpLotac, dset.Fields("fihCodLotacao").Value), True)
                            ' Left(value & Space(n), n) pads or cuts a value to a fixed width: a
                            ' one-character mão de obra code becomes the code plus one space. The
                            ' team code uses 17 characters and the team name 70.
                            CodMaoObra = Strings.Left(dset.Fields("fihCodMaoObra").Value & Space(2), 2)
                            NomeMaoObra = oLib.CR_fEliminaAcentos(oModObj.CR_fGetDescrCarac("MAOOBRA", dset.Fields("fihCodMaoObra").Value), True)
                            CodReceb = dset.Fields("fihCodRecebimento").Value
                            NomeReceb = oLib.CR_fEliminaAcentos(oModObj.CR_fGetDescrCarac("CODRECEB", dset.Fields("fihCodRecebimento").Value), True)
                            CodTime = Strings.Left("" & dset.Fields("pfuCodTime").Value & Space(17), 17)
                            NomeTime = Strings.Left(oModObj.CR_fGetNomeProjetoTime("" & dset.Fields("pfuCodTime").Value) & Space(70), 70)
                            NomeTipoPessoa = oLib.CR_fEliminaAcentos(oModObj.CR_fGetNomeTipoPessoa(dset.Fields("fihTipoPessoa").Value), True)

                            ' The cost-centre lookups run only when the box is checked; otherwise
                            ' both values are empty and are not written.
                            If chkIncluiCC.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                CodCCusto = oModObj.CR_fGetCodCCusto(P_EmpLotac, CodLotacao)
                                NomeCCusto = oModObj.CR_fGetNomeCCusto(P_EmpCCusto, CodCCusto)
                            Else
                                CodCCusto = ""
                                NomeCCusto = ""
                            End If

                            ' Variaveis de Controle de Quebra
                            CtrPessoa = dset.Fields("fihCodPessoa").Value
                            CtrLot = dset.Fields("fihCodLotacao").Value
                            CtrFilial = dset.Fields("fihNroFilial").Value

                            ' Null contract and termination dates become empty strings, so the
                            ' cell is left blank instead of failing in the concatenation.
                            If IsDBNull(dset.Fields("pfuDtInicioContrato").Value) Then
                                DtInicio = ""
                            Else
                                DtInicio = dset.Fields("pfuDtInicioContrato").Value
                            End If
                            CodCargo = Strings.Left(dset.Fields("fihCodCargo").Value & Space(8), 8)
                            Cargo = oLib.CR_fEliminaAcentos(oModObj.CR_f76GetNomeCargo(P_EmpCargo, dset.Fields("fihCodCargo").Value), True)
                            ' DtRescisao
                            If Not IsDBNull(dset.Fields("pffDtRescisao").Value) Then
                                DtRescisao = dset.Fields("pffDtRescisao").Value
                            Else
                                DtRescisao = ""
                            End If

                            If IsDBNull(dset.Fields("pffNroChapeira").Value) Then
                                aNroChapa = ""
                            Else
                                aNroChapa = dset.Fields("pffNroChapeira").Value
                            End If

                            ' Pega o sexo dessa pessoa
                            Select Case oModObj.CR_fGetSexo(dset.Fields("fihCodPessoa").Value)
                                ' CR_fGetSexo returns -1 for unknown (written blank), 0 for
                                ' Feminino and 1 for Masculino.
                                Case -1
                                    Sexo = ""
                                Case 0
                                    Sexo = "Feminino"
                                Case 1
                                    Sexo = "Masculino"
                            End Select

                            Select Case HSIS.CustomID
                                Case "CST0027"
                                    IDFuncionario = "" & dset.Fields("pfuIDFuncionario").Value
                                    IDFuncionarioData = "" & dset.Fields("pfuIDFuncionarioData").Value
                            End Select

                            ' Prefixing "" turns a database null into an empty string before it is
                            ' stored in a string variable.
                            aGrps = "" & dset.Fields("fihCodGrps").Value
                            CodBanco = "" & dset.Fields("pfuCodBancoPgto").Value
                            Dt_Pagto = "" & dset.Fields("fihDataPagto").Value
                            ContaCorrente = "" & dset.Fields("pfuNroDigCCorrente").Value

                            ' Pega NomeReduzido
                            NomeReduz = "" & dset.Fields("pesNomeReduzido").Value

                            ' Pega Situacao por Periodo
                            SituacaoCod = oModObj.CR_f77GetSitPessoa(dset.Fields("fihCodPessoa").Value, DtCompetIni, _
                                fMoFinal, SitCod, SitDtIni, _
                                SitDtFim)
                            ' The situation lookup covers DtCompetIni through fMoFinal. It returns
                            ' the situation code and also fills SitCod, SitDtIni and SitDtFim,
                            ' which the Select below uses.
                            SituacaoDesc = oModObj.CR_fGetDescrCarac("SITUACAO", SituacaoCod)

                            SituacaoCodDesc = SituacaoCod & "-" & SituacaoDesc

                            DtAfast = ""
                            FinAfast = ""

                            Dtinicio_ferias = ""
                            Dtfinal_ferias = ""

                            dtAvPrevio = ""
                            fAvPrevio = ""

                            ' SitCod decides which date pair receives the situation dates: "02"
                            ' fills the vacation pair, "03" the notice-period pair, "01" none, and
                            ' any other code the leave pair. Pairs not chosen stay blank from the
                            ' resets above.
                            Select Case SitCod
                                Case "02"
                                    Dtinicio_ferias = SitDtIni
                                    Dtfinal_ferias = SitDtFim
                                Case "03"
                                    dtAvPrevio = SitDtIni
                                    fAvPrevio = SitDtFim
                                Case "01"
                                Case Else
                                    DtAfast = SitDtIni
                                    FinAfast = SitDtFim
                            End Select

                            ' The termination date is kept only when the period situation code is
                            ' "03"; in every other case its cell is blank.
                            If SituacaoCod <> "03" Then
                                DtRescisao = ""
                            End If

                            ' Atualiza Per Aquisitivo
                            If IsDBNull(dset.Fields("pffPerAquisitivo").Value) Then
                                PerAquis = ""
                            Else
                                PerAquis = dset.Fields("pffPerAquisitivo").Value
                            End If

                            ' Atualiza Cod Ocorrencia SEFIP
                            bAchou = oModObj.CR_fGetCodOcorrGFIP(dset.Fields("fihCodPessoa").Value, dset.Fields("fihDtInicVigencia").Value, dset.Fields("fihDtFimVigencia").Value, ValAux, 0)
                            ' The GFIP lookup is called with 0 for the occurrence and 1 for the
                            ' category, over the row's vigência dates. When it finds nothing, the
                            ' person's own pfuOcorrencia or pfuCategTrab is used. ValAux is shared
                            ' by both calls.
                            If bAchou Then
                                CtrOcorr = ValAux
                            Else
                                CtrOcorr = "" & dset.Fields("pfuOcorrencia").Value
                            End If
                            OcorrenciaDesc = CtrOcorr & "-" & oModObj.CR_fGetDescrCarac("TABOCOR", CtrOcorr)

                            ' Atualiza Cod Categoria SEFIP
                            bAchou = oModObj.CR_fGetCodOcorrGFIP(dset.Fields("fihCodPessoa").Value, dset.Fields("fihDtInicVigencia").Value, dset.Fields("fihDtFimVigencia").Value, ValAux, 1)
                            If bAchou Then
                                CtrCateg = ValAux
                            Else
                                CtrCateg = "" & dset.Fields("pfuCategTrab").Value
                            End If
                            CateTrabDesc = CtrCateg & "-" & oModObj.CR_fGetDescrCarac("CATEGTRA", CtrCateg)

                            ' Preenche Dados da CTPS
                            bAchou = oModObj.CR_f77BuscaCTPS(dset.Fields("fihCodPessoa").Value, DocCTPS, SerieCTPS, DtEmiCTPS, UFCTPS)

                            ' A null supervisor becomes 0. A value of -1 is later written as 0,
                            ' while the supervisor name lookup still receives the original value.
                            If IsDBNull(dset.Fields("pfuCodPessoaSuperv").Value) Then
                                w_superv = 0
                            Else
                                w_superv = dset.Fields("pfuCodPessoaSuperv").Value
                            End If

                            ' The inner loop moves dset forward through every row of the current
                            ' group. It stops at the first row with a different filial, lotação or
                            ' person, which the outer loop then turns into the next record, or at
                            ' EOF.
                            Do While CtrFilial = dset.Fields("fihNroFilial").Value And CtrLot = dset.Fields("fihCodLotacao").Value And CtrPessoa = dset.Fields("fihCodPessoa").Value
                                iLin = iLin + 1
                                CR77Lib.oProgresso.CR_SetProgresso("Exportação Ficha Financeira...", iLin * FatorProgresso)

                                ' The competence column is the position whose Compet value equals
                                ' fihDataCompet. In the 202311–202402 example, a 202401 row adds
                                ' into column 3.
                                For iTs = 1 To NroFolhas
                                    If Compet(iTs) = dset.Fields("fihDataCompet").Value Then
                                        iCompet = iTs
                                        Exit For
                                    End If
                                Next iTs
                                If chkConsolidado.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                    iCompet = 1
                                End If

                                ' Procura posição para seqüencia de Rubrica - Identificacao de Subgrupos
                                For iTs = 1 To NroSubGrupo
                                    If SubGrupo(iTs) = dset.Fields("grrcodsubgrupo").Value Then
                                        iSubGrupo = iTs
                                        Exit For
                                    End If
                                Next iTs

                                ' Accumulation depends on the grouping kind. "TC" sets the cell to
                                ' 1 to mark that the person appears. "R" adds reference ×
                                ' multiplier ÷ divisor, and any other kind adds monetary value ×
                                ' multiplier ÷ divisor. For example, reference 220 with factors 1
                                ' and 2 adds 110, and value 1500 with factors 1 and 1 adds 1500.
                                If UCase(Trim(dset.Fields("gsgCodGrupamento").Value)) = "TC" Then
                                    vtSomaTot(iCompet, iSubGrupo) = 1
                                ElseIf UCase(Trim(dset.Fields("gsgCodGrupamento").Value)) = "R" Then
                                    vtSomaTot(iCompet, iSubGrupo) = vtSomaTot(iCompet, iSubGrupo) + CDbl(oLib.CR_fFormataValor(dset.Fields("finValorReferencia").Value)) * CDbl(oLib.CR_fFormataValor(dset.Fields("grrFatorMultipl").Value)) / CDbl(oLib.CR_fFormataValor(dset.Fields("grrFatorDivisao").Value))
                                Else
                                    vtSomaTot(iCompet, iSubGrupo) = vtSomaTot(iCompet, iSubGrupo) + CDbl(oLib.CR_fFormataValor(dset.Fields("finValorMonetario").Value)) * CDbl(oLib.CR_fFormataValor(dset.Fields("grrFatorMultipl").Value)) / CDbl(oLib.CR_fFormataValor(dset.Fields("grrFatorDivisao").Value))
                                End If
                                dset.MoveNext()
                                ' Leaving at EOF keeps the loop test from reading fields after the
                                ' last row.
                                If dset.EOF Then Exit Do
                            Loop

                            ' Monta a linha para gravar
                            ExpLin = Empresa & ";" & oModObj.CR_fBuscaEmpNome(Empresa) & ";"
                            ' CR_CodEmpresa is switched to the row's company only around the
                            ' filial-name call and then set back to HSIS.CodEmpresa, so the
                            ' lookups that follow run under the session company.
                            oModObj.CR_CodEmpresa = Empresa
                            ExpLin = ExpLin & NroFilial & ";" & oModObj.CR_fGetNomeFilial(NroFilial) & ";"
                            oModObj.CR_CodEmpresa = HSIS.CodEmpresa
                            ExpLin = ExpLin & CtrPessoa & ";" & Matricula & ";"
                            ' Names and codes are padded or cut to fixed widths (70 and 17), so
                            ' the columns line up when the file is read as plain text.
                            ExpLin = ExpLin & Strings.Left(NomeFunc & Space(70), 70) & ";" & Strings.Left(CodLotacao & Space(17), 17) & ";"
                            ExpLin = ExpLin & Strings.Left(NomeLotacao & Space(70), 70) & ";" & DtInicio & ";"
                            ExpLin = ExpLin & CodCargo & ";" & Strings.Left(Cargo & Space(70), 70) & ";"
                            ExpLin = ExpLin & DtRescisao & ";" & CodMaoObra & ";" & NomeMaoObra & ";"
                            ExpLin = ExpLin & CodReceb & ";" & NomeReceb & ";" & NomeTipoPessoa & ";"
                            ExpLin = ExpLin & oModObj.CR_fBuscaPIS(CtrPessoa) & ";" & oModObj.CR_fBuscaCPF(CtrPessoa) & ";" & oModObj.CR_fGetDtNascim(CtrPessoa)
                            If chkIncluiCC.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                ExpLin = ExpLin & ";" & Strings.Left(CodCCusto & Space(17), 17) & ";" & Strings.Left(NomeCCusto & Space(30), 30)
                            End If
                            If SSTab1.TabVisible(8) Then
                                ExpLin = ExpLin & ";" & CodTime & ";" & NomeTime
                            End If
                            ExpLin = ExpLin & ";" & Sexo

                            Select Case HSIS.CustomID
                                Case "CST0027"
                                    If OptMod(0).Value = True Then
                                        ExpLin = ExpLin & ";" & IDFuncionario & ";" & IDFuncionarioData
                                    End If
                                Case "CST0047"
                                    If OptMod(0).Value = True Then
                                        ExpLin = ExpLin & ";" & Strings.Left(aNroChapa & Space(10), 10)
                                    End If
                            End Select

                            ' The GPS, bank, payment and situation fields follow in the same order
                            ' as the 24 names appended to the second header row; adding or moving
                            ' one means changing both places and the blank count in the first row.
                            ExpLin = ExpLin & ";" & aGrps & ";" & oModObj.CR_fGetNomeGPS(Empresa, aGrps)
                            ExpLin = ExpLin & ";" & fGetBancoNroAgNomAg(CodBanco)
                            ExpLin = ExpLin & ";" & Dt_Pagto
                            ExpLin = ExpLin & ";" & ContaCorrente
                            ExpLin = ExpLin & ";" & NomeReduz
                            ExpLin = ExpLin & ";" & SituacaoCodDesc
                            ExpLin = ExpLin & ";" & DtAfast
                            ExpLin = ExpLin & ";" & FinAfast
                            ExpLin = ExpLin & ";" & Dtinicio_ferias
                            ExpLin = ExpLin & ";" & Dtfinal_ferias
                            ExpLin = ExpLin & ";" & dtAvPrevio
                            ExpLin = ExpLin & ";" & fAvPrevio
                            ExpLin = ExpLin & ";" & PerAquis
                            ExpLin = ExpLin & ";" & CateTrabDesc
                            ExpLin = ExpLin & ";" & OcorrenciaDesc
                            ExpLin = ExpLin & ";" & DocCTPS
                            ExpLin = ExpLin & ";" & SerieCTPS
                            ExpLin = ExpLin & ";" & DtEmiCTPS
                            ExpLin = ExpLin & ";" & UFCTPS
                            ExpLin = ExpLin & ";" & If(w_superv = -1, 0, w_superv)
                            ExpLin = ExpLin & ";" & oModObj.CR_fGetNomePessoa(w_superv)

                            ' Values are written competence by competence, all sub-groups of the
                            ' first competence before the second, matching the header order. The
                            ' format gives two decimals with no grouping, so 1500 is written as
                            ' 1500.00.
                            For iCompet = 1 To NroFolhas
                                For iSubGrupo = 1 To NroSubGrupo
                                    ExpLin = ExpLin & ";" & Format6(vtSomaTot(iCompet, iSubGrupo), "##########0.00", 0, 0)
                                Next iSubGrupo
                            Next iCompet

                            FilePrintLine6(NroArquivo, ExpLin)

                            ' reinicializa matriz de somatorio final
                            '  devido ao LOOP EXTERNO
                            For iCompet = 1 To NroFolhas
                                ' The totals are cleared after each line so that the next group
                                ' starts from zero.
                                For iSubGrupo = 1 To NroSubGrupo
                                    vtSomaTot(iCompet, iSubGrupo) = 0
                                Next iSubGrupo
                            Next iCompet
                        End If
                    Else 'Módulo Sintético
                        If chkQuebraEFG.Value = VBRUN.CheckBoxConstants.vbChecked Then
                            ' In the synthetic module the third break key is the GPS code when the
                            ' GPS break is chosen and the lotação otherwise; CtrLot holds
                            ' whichever key is in use.
                            CodQuebra = dset.Fields("fihCodGrps").Value
                        Else
                            CodQuebra = dset.Fields("fihCodLotacao").Value
                        End If
                        ' A synthetic group ends when the company, the filial or the third break
                        ' key changes. The E and EF modes keep the filial and lotação controls in
                        ' step with each row so those keys do not end the group.
                        If CtrEmp <> dset.Fields("fihCodEmpresa").Value Or CtrFilial <> dset.Fields("fihNroFilial").Value Or CtrLot <> CodQuebra Then
                            Empresa = Strings.Right("000" & dset.Fields("fihCodEmpresa").Value, 3)
                            NroFilial = dset.Fields("fihNroFilial").Value
                            If chkQuebraEFG.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                CodLotacao = Trim(CodQuebra)
                                ' With the GPS break the code and name columns hold the GPS code
                                ' and its name; otherwise they hold the lotação code and name.
                                NomeLotacao = oLib.CR_fEliminaAcentos(oModObj.CR_fGetNomeGPS(dset.Fields("fihCodEmpresa").Value, CodQuebra), True)
                            Else
                                CodLotacao = Trim(CodQuebra)
                                NomeLotacao = oLib.CR_fEliminaAcentos(oModObj.CR_fGetNomeLotacao(P_EmpLotac, CodQuebra), True)
                            End If
                            If chkIncluiCC.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                CodCCusto = oModObj.CR_fGetCodCCusto(P_EmpLotac, CodLotacao)
                                NomeCCusto = oModObj.CR_fGetNomeCCusto(P_EmpCCusto, CodCCusto)
                            Else
                                CodCCusto = ""
                                NomeCCusto = ""
                            End If

                            ' Variaveis de Controle de Quebra
                            CtrFilial = dset.Fields("fihNroFilial").Value
                            If chkQuebraEFG.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                CtrLot = dset.Fields("fihCodGrps").Value
                            Else
                                CtrLot = dset.Fields("fihCodLotacao").Value
                            End If
                            CtrEmp = dset.Fields("fihCodEmpresa").Value
                            ' CtrPessoa is reset to 0 so that the first TC row of the new group is
                            ' counted.
                            CtrPessoa = 0
                            ' For EF the lotação control, and for E both filial and lotação
                            ' controls, are set to the current row's own values and refreshed
                            ' after every MoveNext. Those keys therefore never fail the loop test.
                            ' With E, moving from filial 1 to filial 2 of company 001 stays in the
                            ' group, and reaching company 002 ends it.
                            If chkQuebraEF.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                CtrLot = dset.Fields("fihCodLotacao").Value
                            ElseIf chkQuebraE.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                CtrFilial = dset.Fields("fihNroFilial").Value
                                CtrLot = dset.Fields("fihCodLotacao").Value
                            End If

                            ' This loop moves dset forward through the whole group and ends at the
                            ' first row that fails the company, filial or break-key test, or at
                            ' EOF.
                            Do While CtrEmp = dset.Fields("fihCodEmpresa").Value And CtrFilial = dset.Fields("fihNroFilial").Value And CtrLot = CodQuebra
                                iLin = iLin + 1
                                CR77Lib.oProgresso.CR_SetProgresso("Exportação Ficha Financeira...", iLin * FatorProgresso)

                                For iTs = 1 To NroFolhas
                                    If Compet(iTs) = dset.Fields("fihDataCompet").Value Then
                                        iCompet = iTs
                                        Exit For
                                    End If
                                Next iTs
                                If chkConsolidado.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                    iCompet = 1
                                End If

                                ' Procura posição para seqüencia de Rubrica - Identificacao de Subgrupos
                                For iTs = 1 To NroSubGrupo
                                    If SubGrupo(iTs) = dset.Fields("grrcodsubgrupo").Value Then
                                        iSubGrupo = iTs
                                        Exit For
                                    End If
                                Next iTs

                                If UCase(Trim(dset.Fields("gsgCodGrupamento").Value)) = "TC" Then
                                    ' conta cada pessoa uma vez por competencia e sub-grupo
                                    If CtrPessoa <> dset.Fields("fihCodPessoa").Value Or UltCompet <> iCompet Or UltSubGrupo <> iSubGrupo Then
                                        vtSomaTot(iCompet, iSubGrupo) = vtSomaTot(iCompet, iSubGrupo) + 1
                                        CtrPessoa = dset.Fields("fihCodPessoa").Value
                                        UltCompet = iCompet
                                        UltSubGrupo = iSubGrupo
                                    End If
                                ElseIf UCase(Trim(dset.Fields("gsgCodGrupamento").Value)) = "R" Then
                                    vtSomaTot(iCompet, iSubGrupo) = vtSomaTot(iCompet, iSubGrupo) + CDbl(oLib.CR_fFormataValor(dset.Fields("finValorReferencia").Value)) * CDbl(oLib.CR_fFormataValor(dset.Fields("grrFatorMultipl").Value)) / CDbl(oLib.CR_fFormataValor(dset.Fields("grrFatorDivisao").Value))
                                Else
                                    vtSomaTot(iCompet, iSubGrupo) = vtSomaTot(iCompet, iSubGrupo) + CDbl(oLib.CR_fFormataValor(dset.Fields("finValorMonetario").Value)) * CDbl(oLib.CR_fFormataValor(dset.Fields("grrFatorMultipl").Value)) / CDbl(oLib.CR_fFormataValor(dset.Fields("grrFatorDivisao").Value))
                                End If
                                dset.MoveNext()
                                If dset.EOF Then Exit Do
                                ' CodQuebra is recomputed after the move, so the loop test
                                ' compares the control with the new row's break value.
                                If chkQuebraEFG.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                    CodQuebra = dset.Fields("fihCodGrps").Value
                                Else
                                    CodQuebra = dset.Fields("fihCodLotacao").Value
                                End If
                                If chkQuebraEF.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                    CtrLot = dset.Fields("fihCodLotacao").Value
                                ElseIf chkQuebraE.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                    CtrFilial = dset.Fields("fihNroFilial").Value
                                    CtrLot = dset.Fields("fihCodLotacao").Value
                                End If
                            Loop

                            ' Monta a linha para gravar
                            If chkQuebraEFL.Value = VBRUN.CheckBoxConstants.vbChecked Or chkQuebraEFG.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                ExpLin = Empresa & ";" & NroFilial & ";" & Strings.Left(CodLotacao & Space(17), 17) & ";"
                                ExpLin = ExpLin & Strings.Left(NomeLotacao & Space(30), 30)
                            ElseIf chkQuebraEF.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                ExpLin = Empresa & ";" & NroFilial & ";" & Space(17) & ";"
                                ExpLin = ExpLin & Space(30)
                            Else
                                ExpLin = Empresa & ";0;" & Space(17) & ";"
                                ExpLin = ExpLin & Space(30)
                            End If
                            If chkIncluiCC.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                ' Only EFL writes real cost-centre values; the other modes write
                                ' blank cells of the same widths so the columns still line up with
                                ' the header.
                                If chkQuebraEFL.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                    ExpLin = ExpLin & ";" & Strings.Left(CodCCusto & Space(17), 17) & ";" & Strings.Left(NomeCCusto & Space(30), 30)
                                Else
                                    ExpLin = ExpLin & ";" & Space(17) & ";" & Space(30)
                                End If
                            End If

                            For iCompet = 1 To NroFolhas
                                For iSubGrupo = 1 To NroSubGrupo
                                    ExpLin = ExpLin & ";" & Format6(vtSomaTot(iCompet, iSubGrupo), "##########0.00", 0, 0)
                                Next iSubGrupo
                            Next iCompet

                            FilePrintLine6(NroArquivo, ExpLin)

                            For iCompet = 1 To NroFolhas
                                ' The totals are cleared again so that the next group starts from
                                ' zero.
                                For iSubGrupo = 1 To NroSubGrupo
                                    vtSomaTot(iCompet, iSubGrupo) = 0
                                Next iSubGrupo
                            Next iCompet
                        End If
                    End If
                Loop
            End If
        Else
            ' Execucao Pelo Crystal ...
            CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Exportação Ficha Financeira")

            ' The report path logs Report1 on with the stored connection data before giving it the
            ' selection formula.
            Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

            Sql = ""
            ' This is Crystal selection syntax: {Table.field}, "In a To b" ranges, Date(y, m, d)
            ' literals built from the parts of each typed date, and [ ] lists. The filters
            ' otherwise mirror the SQL ones, with the same all-or-none rules.
            Sql = Sql & "{FICHAFINANC_HEADER.fihDataCompet} In " & CompetIni & " To " & CompetFim
            Sql = Sql & " AND {GRUPAMENTO_RUBRICA.grrCodGrupo} = " & vrCodGrupo
            If IsDate6(mskDtInicial.FormattedText) And _
                IsDate6(mskDtFinal.FormattedText) Then
                Sql = Sql & " AND {PESSOA_FUNC.pfuDtInicioContrato} IN Date(" & _
                Year(mskDtInicial.FormattedText) & "," & Month(mskDtInicial.FormattedText) & "," & DateAndTime.Day(mskDtInicial.FormattedText) & ")"
                Sql = Sql & " To Date(" & Year(mskDtFinal.FormattedText) & "," & Month(mskDtFinal.FormattedText) & "," & DateAndTime.Day(mskDtFinal.FormattedText) & ")"
            End If

            If IsDate6(txeDtPgInicial.FormattedText) And _
                IsDate6(txeDtPgFinal.FormattedText) Then
                Sql = Sql & " AND {FICHAFINANC_HEADER.fihDataPagto} In Date(" & _
                Year(txeDtPgInicial.FormattedText) & "," & Month(txeDtPgInicial.FormattedText) & "," & DateAndTime.Day(txeDtPgInicial.FormattedText) & ")"
                Sql = Sql & " To Date(" & Year(txeDtPgFinal.FormattedText) & "," & Month(txeDtPgFinal.FormattedText) & "," & DateAndTime.Day(txeDtPgFinal.FormattedText) & ")"
            End If

            If IsDate6(mskDtRescInicial.FormattedText) And _
                IsDate6(mskDtRescFinal.FormattedText) Then
                Sql = Sql & " AND {PESSOA_FUNC.pffDtRescisao} In Date(" & Year(mskDtRescInicial.FormattedText) & "," & Month(mskDtRescInicial.FormattedText) & "," & DateAndTime.Day(mskDtRescInicial.FormattedText) & ")"
                Sql = Sql & " To Date(" & Year(mskDtRescFinal.FormattedText) & "," & Month(mskDtRescFinal.FormattedText) & "," & DateAndTime.Day(mskDtRescFinal.FormattedText) & ")"
            End If

            If UBound6(vTime, 1) > 0 And UBound6(vTime, 1) < lstTime.ListCount Then
                For iTs = 1 To UBound6(vTime, 1)
                    If iTs = 1 Then
                        Sql = Sql & " AND {PESSOA_FUNC.pfuCodTime} In ['" & vTime(iTs) & "'"
                    Else
                        Sql = Sql & ",'" & vTime(iTs) & "'"
                    End If
                Next iTs
                Sql = Sql & "]"
            End If

            If UBound6(vCodReceb, 1) > 0 And UBound6(vCodReceb, 1) < lstCodReceb.ListCount Then
                For iTs = 1 To UBound6(vCodReceb, 1)
                    If iTs = 1 Then
                        Sql = Sql & " AND {PESSOA_FUNC.pfuCodRecebimento} In ['" & vCodReceb(iTs) & "'"
                    Else
                        Sql = Sql & ",'" & vCodReceb(iTs) & "'"
                    End If
                Next iTs
                Sql = Sql & "]"
            End If

            ' As in the SQL branch, the company list is always written, because vEmpresa holds
            ' every company when none was picked.
            For iTs = 1 To UBound6(vEmpresa, 1)
                If iTs = 1 Then
                    Sql = Sql & " AND {FICHAFINANC_HEADER.fihCodEmpresa} In ['" & vEmpresa(iTs) & "'"
                Else
                    Sql = Sql & ",'" & vEmpresa(iTs) & "'"
                End If
            Next iTs
            Sql = Sql & "]"

            'filiais selecionadas
            bOk = False
            For iTs = 0 To lstFilial.ListCount - 1
                ' Filiais use the same pairing and restriction rule as the SQL branch, expressed
                ' as Crystal field comparisons.
                If lstFilial.Selected(iTs) Or (oModObj.CR_TipoRestricao >= 2 And lstFilial.SelCount = 0) Then
                    If Not bOk Then
                        bOk = True
                        Sql = Sql & " AND ("
                    Else
                        Sql = Sql & " OR "
                    End If
                    Sql = Sql & "({FICHAFINANC_HEADER.fihCodEmpresa} = '" & Trim(Mid(lstFilial.List(iTs), 1, InStr(lstFilial.List(iTs), "-") - 1)) & "'"
                    Sql = Sql & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & Val(Mid(lstFilial.List(iTs), InStr(lstFilial.List(iTs), "-") + 1, InStr(lstFilial.List(iTs), "-") + 1)) & ")"
                End If
            Next iTs
            If bOk Then
                Sql = Sql & ")"
                bOk = False
            End If

            'lotacao(oes) selecionada(s)
            If P_EmpLotac = "000" Then
                If UBound6(vLotacao, 1) > 0 And UBound6(vLotacao, 1) < lstLotac.ListCount Then
                    For iTs = 1 To UBound6(vLotacao, 1)
                        If iTs = 1 Then
                            Sql = Sql & " AND {FICHAFINANC_HEADER.fihCodLotacao} In ['" & vLotacao(iTs) & "'"
                        Else
                            Sql = Sql & ",'" & vLotacao(iTs) & "'"
                        End If
                    Next iTs
                    Sql = Sql & "]"
                End If
            Else
                bOk = False
                For iTs = 0 To lstLotac.ListCount - 1
                    If lstLotac.Selected(iTs) Then
                        If Not bOk Then
                            bOk = True
                            Sql = Sql & " AND ("
                        Else
                            Sql = Sql & " OR "
                        End If
                        Sql = Sql & "({FICHAFINANC_HEADER.fihCodEmpresa} = '" & Trim(Mid(lstLotac.List(iTs), 1, InStr(lstLotac.List(iTs), "-") - 1)) & "'"
                        Sql = Sql & " AND {FICHAFINANC_HEADER.fihCodLotacao} = " & Val(Mid(lstLotac.List(iTs), InStr(lstLotac.List(iTs), "-") + 1, InStr(lstLotac.List(iTs), "-") + 1)) & ")"
                    End If
                Next iTs
            End If
            If bOk Then
                Sql = Sql & ")"
                bOk = False
            End If

            'cargo(s) selecionado(s)
            If P_EmpCargo = "000" Then
                If UBound6(vCargo, 1) > 0 And UBound6(vCargo, 1) < lstCargo.ListCount Then
                    For iTs = 1 To UBound6(vCargo, 1)
                        If iTs = 1 Then
                            Sql = Sql & " AND {FICHAFINANC_HEADER.fihCodCargo} In ['" & vCargo(iTs)
                        Else
                            Sql = Sql & "','" & vCargo(iTs)
                        End If
                    Next iTs
                    Sql = Sql & "']"
                End If
            Else
                bOk = False
                For iTs = 0 To lstCargo.ListCount - 1
                    If lstCargo.Selected(iTs) Then
                        If Not bOk Then
                            bOk = True
                            Sql = Sql & " AND ("
                        Else
                            Sql = Sql & " OR "
                        End If
                        Sql = Sql & "({FICHAFINANC_HEADER.fihCodEmpresa} = '" & Trim(Mid(lstCargo.List(iTs), 1, InStr(lstCargo.List(iTs), "-") - 1)) & "'"
                        Sql = Sql & " AND {FICHAFINANC_HEADER.fihCodCargo} = '" & Trim(Mid(lstCargo.List(iTs), InStr(lstCargo.List(iTs), "-") + 2, 8)) & "')"
                    End If
                Next iTs
            End If
            If bOk Then
                Sql = Sql & ")"
                bOk = False
            End If

            If UBound6(vTpPess, 1) > 0 And UBound6(vTpPess, 1) < lstTpPess.ListCount Then
                For iTs = 1 To UBound6(vTpPess, 1)
                    If iTs = 1 Then
                        Sql = Sql & " AND {FICHAFINANC_HEADER.fihTipoPessoa} In ['" & vTpPess(iTs) & "'"
                    Else
                        Sql = Sql & ",'" & vTpPess(iTs) & "'"
                    End If
                Next iTs
                Sql = Sql & "]"
            End If

            If UBound6(vSituacao, 1) > 0 And UBound6(vSituacao, 1) < LstSit.ListCount Then
                For iTs = 1 To UBound6(vSituacao, 1)
                    If iTs = 1 Then
                        Sql = Sql & " AND {MATRICULA_EXTERNA.mteUltSituacao} In ['" & vSituacao(iTs) & "'"
                    Else
                        Sql = Sql & ",'" & vSituacao(iTs) & "'"
                    End If
                Next iTs
                Sql = Sql & "]"
            End If

            If UBound6(vMaoObra, 1) > 0 And UBound6(vMaoObra, 1) < LstMO.ListCount Then
                For iTs = 1 To UBound6(vMaoObra, 1)
                    If iTs = 1 Then
                        Sql = Sql & " AND {FICHAFINANC_HEADER.fihCodMaoObra} In ['" & vMaoObra(iTs) & "'"
                    Else
                        Sql = Sql & ",'" & vMaoObra(iTs) & "'"
                    End If
                Next iTs
                Sql = Sql & "]"
            End If

            If UBound6(vtCodFolha, 1) > 0 Then
                For iTs = 1 To UBound6(vtCodFolha, 1)
                    If iTs = 1 Then
                        Sql = Sql & " AND {FICHAFINANC_HEADER.fihTipoFolhaSecund} In ['" & vtCodFolha(iTs) & "'"
                    Else
                        Sql = Sql & ",'" & vtCodFolha(iTs) & "'"
                    End If
                Next iTs
                Sql = Sql & "]"
            End If

            ' pesquisa uma pessoa especifica se informado algum valor
            If lCodPessoa > 0 Then
                Sql = Sql & " AND {FICHAFINANC_HEADER.fihCodPessoa} = " & lCodPessoa
            End If

            'passa selecao para RPT
            Report1.SelectionFormula = Sql

            'substitui valores de competencias para formulario
            Report1.SetFormula("CompetIni= '" & mskCompet.FormattedText & "'", 1)
            ' Formula slots 1 to 4 carry the competence range as text, RelSintetico (0 for the
            ' normal module, 1 for the synthetic one) and InibeDataPagamento (1 when the box is
            ' checked).
            Report1.SetFormula("CompetFim= '" & mskCompetFinal.FormattedText & "'", 2)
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

            ' The report file name comes from CR_f76MontaNomeExterno with "rrexff".
            Report1.ReportFileName = CR_f76MontaNomeExterno("rrexff", False, 0)

            ' When Action(1) returns False, the report's own error code and message are shown.
            If Not Report1.Action(1) Then
                oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
            End If
        End If

TrataErro:
        ' Only the file path opens the file, the progress window and the recordsets, so cleanup is
        ' limited to it. The recordsets are closed only when they are set.
        If Index = 0 Then
            If ArqAberto = -1 Then FileClose6(NroArquivo)
            CR77Lib.oProgresso.CR_Termina()
            If Not dset Is Nothing Then dset.Close()
            dset = Nothing
            If Not dsetaux Is Nothing Then dsetaux.Close()
            dsetaux = Nothing
        End If

        Screen6.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

ERR1: 'TRATA ERRO
        ' 32755 is the error the common dialog raises on Cancel when CancelError is on, so a
        ' cancelled save ends silently. Any other error is shown, and Resume TrataErro then runs
        ' the same cleanup as a normal finish.
        If Err.Number <> 32755 Then
            oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        End If
        Resume TrataErro
        Resume
    End Sub
End Class
