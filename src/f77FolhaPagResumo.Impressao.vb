Option Strict Off
Option Explicit On

Imports VBLibrary

Partial Friend Class f77FolhaPagResumo

    ''' <summary>
    ''' Leaving the company tab after the company list was clicked reloads the lists that depend
    ''' on the companies checked (the f76ExpFichaFinancNew.SSTab1_Click pattern): branch,
    ''' department, job, GPS and, when shown, team.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        Dim i As Short

        ' The reload runs only while iSelEmpresa is 1, and the flag goes back to 0 at the end, so
        ' later tab changes skip the reload until the flag is set to 1 again.
        If iSelEmpresa <> 1 Then Exit Sub

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        sListaFilial()
        ' Each checkbox value is passed as the list's enabled flag; sListaGPS, for one, lists only
        ' enabled groups when it gets 0.
        i = CShort(ChkHabilitado(0).Value)
        sListaLotacao(i)
        i = CShort(ChkHabilitado(1).Value)
        sListaCargo(i)
        i = CShort(ChkHabilitado(2).Value)
        sListaGPS(i)
        ' The team list exists only while tab 7 is visible; sImprime uses the same check before
        ' filtering by team.
        If SSTab1.TabVisible(7) Then sCarregaTime(lstTime)
        iSelEmpresa = 0
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Código de FOLHA_RESUMO.CodRelatorio das linhas que este relatório grava para a estação.
    ''' </summary>
    Private Const CODREL_FOLHARESUMO As String = "FOLPAGRES"

    ''' <summary>
    ''' Monta o relatório: confere a seleção (empresas, competência, uma folha assinalada e a
    ''' cotação), grava em FOLHA_RESUMO da estação uma linha por lançamento dos colaboradores
    ''' (proventos, descontos e auxiliares/bases lado a lado, em moeda alternativa quando houver
    ''' cotação) e os totais por quebra (empresa, filial, lotação, GPS ou time), e emite o relatório
    ''' sobre essas linhas.
    ''' </summary>
    Private Sub sImprime()
        Dim i As Short
        Dim iQtdFolhas As Short
        Dim sFolha As String = ""
        Dim sDtIniVig As String = ""
        Dim iTipoFolha As Short
        Dim iCaracFolha As Short
        Dim dCotacao As Double
        Dim iQuebra As Short
        Dim iNroPosLot As Short
        Dim sSql As String
        Dim vPar As New System.Collections.Generic.List(Of Object)
        Dim rsHd As ADODB.Recordset
        Dim rsDt As ADODB.Recordset
        Dim sChave As String
        ' Nothing means no header has been read yet, so no break totals are written before the
        ' first header or when the query returns no rows.
        Dim sChaveAnt As String = Nothing
        Dim nProv, nDesc, nAxBs As Short
        Dim nLinhas As Short
        Dim lTotColab As Integer
        ' The dictionary is sorted by key, so the totals come out with proventos first, then
        ' descontos, then the rest, each group in rubric order (see sAcumula).
        Dim vTot As New System.Collections.Generic.SortedDictionary(Of Integer, TD_Proventos)
        Dim oLinha As TD_Proventos
        Dim sUltEmp As String = ""
        Dim iUltFil As Short
        Dim sUltLot As String = ""

        ' Any runtime error shows its message and resumes at Sai, which restores the mouse
        ' pointer.
        On Error GoTo TrataErro

        '--- Seleção
        If lstEmpresa.SelCount < 1 Then
            VB6Methods.MsgBox6("Selecione pelo menos uma Empresa", MsgBoxStyle.Critical, "Crítica")
            SSTab1.Tab = 0
            Exit Sub
        End If
        ' Any nonzero result from the month check is treated as invalid.
        If oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet2)) <> 0 Then
            oErr.CR_Msg(535, vbCritical, "Crítica")
            SSTab1.Tab = 6
            txeCompet2.SetFocus()
            Exit Sub
        End If
        llCompetencia = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet2))

        iQtdFolhas = 0
        ' Row 0 is the grid header. A sheet counts as chosen when the picture in column 3 is the
        ' same object as picOk.Picture.
        For i = 1 To grCot.Rows - 1
            grCot.Row = i
            grCot.Col = 3
            If grCot.CellPicture Is picOk.Picture Then
                iQtdFolhas += 1
                grCot.Col = 1
                sFolha = Replace(grCot.Text, ".", "")
                grCot.Col = 4
                sDtIniVig = grCot.Text
                iTipoFolha = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, Trim(sFolha))
                grCot.Col = 6
                ' The sheet's characteristic comes from column 6 and is read together with the
                ' sheet type found above; both feed the header and detail queries.
                iCaracFolha = CR_fCaracFolhaNum(grCot.Text, iTipoFolha)
            End If
        Next i
        ' Exactly one sheet must be marked. None gives message 267 and more than one gives message
        ' 272.
        If iQtdFolhas = 0 Then
            oErr.CR_Msg(267, vbCritical, "Crítica")
            SSTab1.Tab = 6
            Exit Sub
        End If
        If iQtdFolhas > 1 Then
            oErr.CR_Msg(272, vbCritical, "Crítica")
            SSTab1.Tab = 6
            Exit Sub
        End If

        ' Moeda alternativa: valor x multiplicador / divisor da cotação escolhida
        dCotacao = 1
        ' The currency conversion applies only when an indicator code is filled in; otherwise
        ' dCotacao stays 1 and values are kept unchanged.
        If Trim(txCodIndic.Text) <> "" Then
            If Not VB6Methods.IsDate6(txeDataCotac.Text) Or Not VB6Methods.IsNumeric6(txValorCotac.Text) Or _
               Not VB6Methods.IsNumeric6(txMultiplCotac.Text) Or Not VB6Methods.IsNumeric6(txDivisCotac.Text) Then
                oErr.CR_Msg(273, vbInformation, "Crítica")
                cmdCotacao.SetFocus()
                Exit Sub
            End If
            ' For example, value 5 with multiplier 1 and divisor 1 gives 5, so a monetary value of
            ' 100 is written as 20.
            dCotacao = CDbl(txValorCotac.Text) * CDbl(txMultiplCotac.Text) / CDbl(txDivisCotac.Text)
            ' A zero rate is reset to 1 so the divisions of values and salary below never divide
            ' by zero.
            If dCotacao = 0 Then dCotacao = 1
        End If

        ' Lotação pela subdivisão da estrutura: o código é cortado no nro. de posições do nível.
        If opEstrLot(1).Value Then
            ' Cutting by subdivision needs a subdivision chosen; iNroPosLot stays 0 otherwise and
            ' fValorQuebra then leaves the lotação code whole.
            If txSubDvLot.Text = "" Then
                oErr.CR_Msg(449, vbCritical, "Crítica")
                cmdPLst(1).SetFocus()
                Exit Sub
            End If
            iNroPosLot = oModObj.CR_f76LotacaoNroPosicoes(nroPrm)
        End If

        ' The index follows the control array built in InitializeComponents, where index 0 is
        ' opRes_003. With no option checked, iQuebra stays 0 and the report breaks by company.
        For i = 0 To 4
            If opRes(i).Value Then iQuebra = i
        Next i

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        '--- Linhas anteriores da estação
        With oFolRes
            ' Deleting this station's earlier rows lets NroSeql restart at 1 without clashing, and
            ' the report sees only this run.
            .NroEstacao = HSIS.NroEstacao
            .CodRelatorio = CODREL_FOLHARESUMO
            .Exclui()
        End With

        '--- Cabeçalhos das fichas da folha escolhida, com os filtros das abas
        sSql = "SELECT fihCodPessoa, fihTipoFolha, fihDtInicVigencia, fihCodEmpresa, fihNroFilial, fihCodLotacao, fihCodCargo,"
        sSql = sSql & " fihCodGRPS, fihCodTime, fihNroMatrExterno, fihNomeExtenso, fihDepSalFamilia, fihDepIRRF, fihSalario,"
        sSql = sSql & " fihUltSituacao, pfuDtInicioContrato"
        sSql = sSql & " FROM FICHAFINANC_HEADER LEFT JOIN PESSOA_FUNC ON pfuCodPessoa = fihCodPessoa"
        ' vPar must receive one value per "?" in the same order. fFiltroLista appends its
        ' parameters in the same order as the text it writes.
        sSql = sSql & " WHERE fihDataCompet = ? AND fihTipoFolhaSecund = ? AND fihCaracFolha = ?"
        vPar.Add(llCompetencia)
        vPar.Add(Trim(sFolha))
        vPar.Add(CInt(iCaracFolha))
        ' Folhas coletivas (tipo 2) não se distinguem pela vigência
        If iTipoFolha <> 2 And VB6Methods.IsDate6(sDtIniVig) Then
            sSql = sSql & " AND fihDtInicVigencia = ?"
            vPar.Add(VB6Methods.CDate6(sDtIniVig))
        End If
        ' pSempre True writes the company filter even when every company is ticked, so the query
        ' stays limited to the listed companies.
        sSql = sSql & fFiltroLista(lstEmpresa, "", "fihCodEmpresa", False, False, vPar, True)
        ' Branch and GPS entries carry their company, so each is matched as a company and code
        ' pair. Lotação and cargo are paired with the company only when P_EmpLotac and P_EmpCargo
        ' are not "000".
        sSql = sSql & fFiltroLista(lstFilial, "fihCodEmpresa", "fihNroFilial", True, True, vPar, False)
        sSql = sSql & fFiltroLista(lstLotac, "fihCodEmpresa", "fihCodLotacao", P_EmpLotac <> "000", False, vPar, False)
        sSql = sSql & fFiltroLista(lstCargo, "fihCodEmpresa", "fihCodCargo", P_EmpCargo <> "000", False, vPar, False)
        sSql = sSql & fFiltroLista(lstGPS, "fihCodEmpresa", "fihCodGRPS", True, True, vPar, False)
        sSql = sSql & fFiltroLista(lstTpPess, "", "fihTipoPessoa", False, False, vPar, False)
        If SSTab1.TabVisible(7) Then sSql = sSql & fFiltroLista(lstTime, "", "fihCodTime", False, False, vPar, False)
        ' Restrição de filial/lotação do usuário
        sSql = sSql & CR_GetSqlAplRestricao(HSIS.CodEmpresa, "fihNroFilial", "fihCodLotacao", oModObj.CR_TipoRestricao)
        ' Headers of one break must be next to each other because the loop compares each key only
        ' with the previous one. For break 0 the company column simply repeats.
        sSql = sSql & " ORDER BY fihCodEmpresa, " & fColunaQuebra(iQuebra) & ", "
        ' Index 0 of opOrdEm is opOrdEm_001 in the control array; it orders by name, and otherwise
        ' by external matrícula.
        sSql = sSql & If(opOrdEm(0).Value, "fihNomeExtenso", "fihNroMatrExterno")

        rsHd = fComandoFolRes(sSql, vPar).Execute()
        ' NroSeql is shared with sGravaTotais, so employee and total rows form one sequence.
        ' ttColEmp counts the headers read.
        NroSeql = 0
        ttColEmp = 0
        Do While Not rsHd.EOF
            ' Quebra: os totais acumulados da anterior são gravados quando a chave muda
            sChave = fValorQuebra(rsHd, iQuebra, iNroPosLot)
            ' For keys A, A, B: on reaching B, the totals of A are written with lTotColab 2 before
            ' B's entries start new totals.
            If sChaveAnt IsNot Nothing AndAlso sChave <> sChaveAnt Then
                sGravaTotais(vTot, lTotColab, sUltEmp, iUltFil, sUltLot, iQuebra)
                vTot.Clear()
                lTotColab = 0
            End If
            sChaveAnt = sChave
            ' These keep the last header of the current break, and its totals row is written with
            ' them.
            sUltEmp = "" & rsHd.Fields("fihCodEmpresa").Value
            iUltFil = CShort(Val("" & rsHd.Fields("fihNroFilial").Value))
            ' For break 2 the key is the lotação cut to the subdivision, so employee rows and
            ' total rows carry that shortened code.
            sUltLot = If(iQuebra = 2, sChave, "" & rsHd.Fields("fihCodLotacao").Value)
            lTotColab += 1
            ttColEmp += 1

            ' Lançamentos da ficha: proventos, descontos e auxiliares/bases em colunas
            ReDim vtProv(0)
            ReDim vtDesc(0)
            ReDim vtAxBs(0)
            nProv = 0 : nDesc = 0 : nAxBs = 0
            ' The rubric type comes from the rubrics of company P_EmpRubrica. When no rubric
            ' matches, rubTipo is Null, and the entry falls into the third column.
            rsDt = fComandoFolRes("SELECT finCodigoRubrica, finValorReferencia, finValorMonetario, rubTipo" & _
                                  " FROM FICHAFINANC_DETALHE LEFT JOIN RUBRICA ON rubCodEmpresa = ? AND rubCodigoRubrica = finCodigoRubrica" & _
                                  " WHERE finCodPessoa = ? AND finTipoFolha = ? AND finTipoFolhaSecund = ? AND finDataCompet = ?" & _
                                  " AND finDtInicVigencia = ? AND finCaracFolha = ? ORDER BY finCodigoRubrica", _
                                  New System.Collections.Generic.List(Of Object)(New Object() {"" & P_EmpRubrica, CInt(rsHd.Fields("fihCodPessoa").Value), _
                                  "" & rsHd.Fields("fihTipoFolha").Value, Trim(sFolha), llCompetencia, rsHd.Fields("fihDtInicVigencia").Value, CInt(iCaracFolha)})).Execute()
            Do While Not rsDt.EOF
                oLinha.Rub = CShort(rsDt.Fields("finCodigoRubrica").Value)
                oLinha.Refer = CDbl(If(IsDBNull(rsDt.Fields("finValorReferencia").Value), 0, rsDt.Fields("finValorReferencia").Value))
                ' Only the monetary value is converted; the reference value stays as stored.
                oLinha.Valor = CDbl(If(IsDBNull(rsDt.Fields("finValorMonetario").Value), 0, rsDt.Fields("finValorMonetario").Value)) / dCotacao
                Select Case UCase(Trim("" & rsDt.Fields("rubTipo").Value))
                    Case "P"
                        nProv += 1 : ReDim Preserve vtProv(nProv) : vtProv(nProv) = oLinha
                    Case "D"
                        nDesc += 1 : ReDim Preserve vtDesc(nDesc) : vtDesc(nDesc) = oLinha
                    Case Else
                        nAxBs += 1 : ReDim Preserve vtAxBs(nAxBs) : vtAxBs(nAxBs) = oLinha
                End Select
                ' Totais da quebra por tipo e rubrica
                sAcumula(vTot, oLinha, UCase(Trim("" & rsDt.Fields("rubTipo").Value)))
                rsDt.MoveNext()
            Loop
            rsDt.Close()

            ' Each employee takes as many rows as the longest column. With 3 proventos, 1 desconto
            ' and 0 auxiliares there are 3 rows, and rows 2 and 3 get zeros in the desconto
            ' column. An employee with no entries still gets one row.
            nLinhas = Math.Max(Math.Max(nProv, nDesc), nAxBs)
            If nLinhas = 0 Then nLinhas = 1
            For i = 1 To nLinhas
                NroSeql += 1
                With oFolRes
                    .NroEstacao = HSIS.NroEstacao
                    .CodRelatorio = CODREL_FOLHARESUMO
                    .CodEmpresa = "" & rsHd.Fields("fihCodEmpresa").Value
                    .TipoQuebraRelatorio = iQuebra
                    ' 2 marks lotação cut by subdivision and 1 marks the whole structure; total
                    ' rows use the same rule.
                    .TipoQuebraLotacao = If(opEstrLot(1).Value, 2, 1)
                    .NroFilial = CShort(Val("" & rsHd.Fields("fihNroFilial").Value))
                    .CodLotacao = sUltLot
                    ' TipoSecao 1 marks employee rows and 2 marks break totals; only total rows
                    ' carry TotColab.
                    .TipoSecao = 1
                    .NroSequencia = NroSeql
                    .CodPessoa = CInt(rsHd.Fields("fihCodPessoa").Value)
                    .Matricula = CInt(Val("" & rsHd.Fields("fihNroMatrExterno").Value))
                    .NomeColaborador = "" & rsHd.Fields("fihNomeExtenso").Value
                    .DataAdmissao = If(IsDBNull(rsHd.Fields("pfuDtInicioContrato").Value), "", VB6Methods.Format6(rsHd.Fields("pfuDtInicioContrato").Value, "dd/mm/yyyy", 0, 0))
                    .DepSalFamilia = CShort(Val("" & rsHd.Fields("fihDepSalFamilia").Value))
                    .DepIRRF = CShort(Val("" & rsHd.Fields("fihDepIRRF").Value))
                    .CodCargo = "" & rsHd.Fields("fihCodCargo").Value
                    .Salario = CDbl(If(IsDBNull(rsHd.Fields("fihSalario").Value), 0, rsHd.Fields("fihSalario").Value)) / dCotacao
                    .UltimaSituacao = "" & rsHd.Fields("fihUltSituacao").Value
                    sColunas(vtProv, nProv, i, 1)
                    sColunas(vtDesc, nDesc, i, 2)
                    sColunas(vtAxBs, nAxBs, i, 3)
                    .TotColab = 0
                    ' CampoAux holds the break key, so the report can group employee rows by it.
                    .CampoAux = sChave
                    ' Linhas da estação foram apagadas acima e NroSequencia é única: sempre inclusão.
                    .Salva(1)
                End With
            Next i
            rsHd.MoveNext()
        Loop
        rsHd.Close()
        ' The last break is not followed by a key change, so its totals are written here, unless
        ' no header was read.
        If sChaveAnt IsNot Nothing Then sGravaTotais(vTot, lTotColab, sUltEmp, iUltFil, sUltLot, iQuebra)

        ' No headers means nothing was written, because the station's old rows were already
        ' deleted above.
        If ttColEmp = 0 Then
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
            VB6Methods.MsgBox6("Nenhuma ficha financeira encontrada para a seleção!", MsgBoxStyle.Information, "Folha de Pagamento com Resumo")
            Exit Sub
        End If

        '--- Emissão sobre as linhas gravadas
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(Report1, Me.Caption)
        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
        ' The report reads only the rows of this station and this report code.
        Report1.SelectionFormula = "{FOLHA_RESUMO.NroEstacao} = " & HSIS.NroEstacao & " AND {FOLHA_RESUMO.CodRelatorio} = '" & CODREL_FOLHARESUMO & "'"
        Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 0)
        ' The mask turns 202403 into "2024/03".
        Report1.SetFormula("DtCompetAux= '" & VB6Methods.Format6(llCompetencia, "####\/##", 0, 0) & "'", 1)
        Report1.SetFormula("Folha= '" & Trim(sFolha) & " - " & Replace(oModObj.CR_fGetNomeFolha(P_EmpTpFolha, Trim(sFolha)), "'", "''") & "'", 2)
        Report1.SetFormula("Quebra= " & iQuebra, 3)
        ' The comma becomes a dot so the formula gets a dot decimal whatever the locale, for
        ' example 5,25 becomes 5.25.
        Report1.SetFormula("Cotacao= " & Replace(CStr(dCotacao), ",", "."), 4)
        Report1.SetFormula("Moeda= '" & Replace(Trim(txNomeIndic.Text), "'", "''") & "'", 5)
        Report1.ReportFileName = CR_f76MontaNomeExterno("rrflpg", False, 0)
        ' When Action(1) returns False, the report's error code and message are shown.
        If Not Report1.Action(1) Then
            oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical, "Impressão", 0)
        End If
        ' The audit entry is written whether or not the report action succeeded.
        oAudit.CR_Registra("Folha de Pagamento com Resumo: Compet. " & llCompetencia & " Folha " & Trim(sFolha))

Sai:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Impressão", 0)
        Resume Sai
    End Sub

    ''' <summary>
    ''' " AND (...)" over the entries checked in a list of this form ("empresa - código - nome" or
    ''' "código - nome"); nothing when none or all are checked (unless pSempre).
    ''' </summary>
    Private Function fFiltroLista(ByVal pLista As VB6CheckedListBox, ByVal pColEmp As String, ByVal pColCod As String, _
                                  ByVal pTemEmpresa As Boolean, ByVal pNumerico As Boolean, _
                                  ByVal pPar As System.Collections.Generic.List(Of Object), ByVal pSempre As Boolean) As String
        Dim i As Short
        Dim sPartes() As String
        Dim sFiltro As String = ""
        Dim sCod As String

        ' With nothing ticked there is no filter, so every row passes. With everything ticked, a
        ' filter is written only when pSempre is set.
        If pLista.SelCount = 0 Then Return ""
        If pLista.SelCount = pLista.ListCount And Not pSempre Then Return ""
        For i = 0 To pLista.ListCount - 1
            If pLista.Selected(i) Then
                ' Splitting "01 - 0007 - Matriz" on "-" gives "01 ", " 0007 " and " Matriz". A
                ' hyphen inside the name only adds later parts, which are ignored.
                sPartes = Split(pLista.List(i), "-")
                ' An entry with fewer than two parts is compared by its first part alone, even
                ' when the list carries a company.
                If pTemEmpresa And UBound(sPartes) >= 1 Then
                    sCod = Trim(sPartes(1))
                    sFiltro = sFiltro & If(sFiltro = "", "", " OR ") & "(" & pColEmp & " = ? AND " & pColCod & " = ?)"
                    ' The company parameter is added before the code, matching the order of the
                    ' two "?" in the pair.
                    pPar.Add(Trim(sPartes(0)))
                Else
                    sCod = Trim(sPartes(0))
                    sFiltro = sFiltro & If(sFiltro = "", "", " OR ") & pColCod & " = ?"
                End If
                ' For a numeric column Val turns " 0007" into 7; otherwise the trimmed text is
                ' passed.
                If pNumerico Then pPar.Add(CInt(Val(sCod))) Else pPar.Add(sCod)
            End If
        Next i
        ' For example, two branches give " AND ((fihCodEmpresa = ? AND fihNroFilial = ?) OR
        ' (fihCodEmpresa = ? AND fihNroFilial = ?))" with four parameters.
        Return " AND (" & sFiltro & ")"
    End Function

    ''' <summary>
    ''' These are the ORDER BY columns for each break and must match the keys built by fValorQuebra.
    ''' Break 0 or any unknown value uses the company.
    ''' </summary>
    Private Function fColunaQuebra(ByVal pQuebra As Short) As String
        Select Case pQuebra
            Case 1 : Return "fihNroFilial"
            Case 2 : Return "fihNroFilial, fihCodLotacao"
            Case 3 : Return "fihCodGRPS"
            Case 4 : Return "fihCodTime"
            Case Else : Return "fihCodEmpresa"
        End Select
    End Function

    ''' <summary>Key of the break of the current header (lotação cut to the subdivision).</summary>
    Private Function fValorQuebra(ByVal pRs As ADODB.Recordset, ByVal pQuebra As Short, ByVal pNroPosLot As Short) As String
        ' Every key except break 2 starts with the company code, so equal branch, GPS or team
        ' codes in different companies stay separate.
        Dim s As String = "" & pRs.Fields("fihCodEmpresa").Value
        Select Case pQuebra
            Case 1 : s = s & "|" & pRs.Fields("fihNroFilial").Value
            Case 2
                s = Trim("" & pRs.Fields("fihCodLotacao").Value)
                ' For example, lotação "010203" with 4 positions gives "0102", so all lotações
                ' under that prefix fall into one break.
                If pNroPosLot > 0 Then s = Strings.Left(s, pNroPosLot)
            Case 3 : s = s & "|" & pRs.Fields("fihCodGRPS").Value
            Case 4 : s = s & "|" & Trim("" & pRs.Fields("fihCodTime").Value)
        End Select
        Return s
    End Function

    ''' <summary>Puts line pLinha of a column (1 proventos, 2 descontos, 3 auxiliares/bases) in oFolRes.</summary>
    Private Sub sColunas(ByVal pVetor() As TD_Proventos, ByVal pQtd As Short, ByVal pLinha As Short, ByVal pColuna As Short)
        Dim iRub As Short
        Dim dRef, dVal As Double
        ' Past the column's last entry, zeros are written, which also clears the values left in
        ' oFolRes from the previous row.
        If pLinha <= pQtd Then
            iRub = pVetor(pLinha).Rub
            dRef = pVetor(pLinha).Refer
            dVal = pVetor(pLinha).Valor
        End If
        With oFolRes
            Select Case pColuna
                Case 1 : .CodRubrica1 = iRub : .Referencia1 = dRef : .Valor1 = dVal
                Case 2 : .CodRubrica2 = iRub : .Referencia2 = dRef : .Valor2 = dVal
                Case Else : .CodRubrica3 = iRub : .Referencia3 = dRef : .Valor3 = dVal
            End Select
        End With
    End Sub

    ''' <summary>Totals of the break, keyed by type order (P, D, other) * 100000 + rubric.</summary>
    Private Sub sAcumula(ByVal pTot As System.Collections.Generic.SortedDictionary(Of Integer, TD_Proventos), ByVal pLinha As TD_Proventos, ByVal pTipo As String)
        ' For example, desconto rubric 45 gets key 2 × 100000 + 45 = 200045.
        Dim iChave As Integer = If(pTipo = "P", 1, If(pTipo = "D", 2, 3)) * 100000 + pLinha.Rub
        Dim t As TD_Proventos
        ' The first entry of a key is copied as it is; later ones add their reference and value,
        ' and the rubric code stays the same.
        If pTot.TryGetValue(iChave, t) Then
            t.Refer += pLinha.Refer
            t.Valor += pLinha.Valor
        Else
            t = pLinha
        End If
        ' Writing t back is what stores the new sum in the dictionary.
        pTot(iChave) = t
    End Sub

    ''' <summary>Writes the totals of a break (TipoSecao 2, no person) in the three columns.</summary>
    Private Sub sGravaTotais(ByVal pTot As System.Collections.Generic.SortedDictionary(Of Integer, TD_Proventos), ByVal pTotColab As Integer, _
                             ByVal pEmp As String, ByVal pFil As Short, ByVal pLot As String, ByVal pQuebra As Short)
        Dim i As Short
        Dim nLinhas As Short
        Dim nP, nD, nA As Short
        ' These arrays are the same ones the employee rows use. They are rebuilt here, and
        ' sImprime clears them again before the next employee.
        ReDim vtProv(0)
        ReDim vtDesc(0)
        ReDim vtAxBs(0)
        For Each k As Integer In pTot.Keys
            ' Integer division gets the type back from the key: 200045 \ 100000 = 2, which means
            ' desconto.
            Select Case k \ 100000
                Case 1 : nP += 1S : ReDim Preserve vtProv(nP) : vtProv(nP) = pTot(k)
                Case 2 : nD += 1S : ReDim Preserve vtDesc(nD) : vtDesc(nD) = pTot(k)
                Case Else : nA += 1S : ReDim Preserve vtAxBs(nA) : vtAxBs(nA) = pTot(k)
            End Select
        Next
        nLinhas = Math.Max(Math.Max(nP, nD), nA)
        ' A break whose employees had no entries still writes one total row of zeros.
        If nLinhas = 0 Then nLinhas = 1
        For i = 1 To nLinhas
            NroSeql += 1
            With oFolRes
                .NroEstacao = HSIS.NroEstacao
                .CodRelatorio = CODREL_FOLHARESUMO
                .CodEmpresa = pEmp
                .TipoQuebraRelatorio = pQuebra
                .TipoQuebraLotacao = If(opEstrLot(1).Value, 2, 1)
                .NroFilial = pFil
                .CodLotacao = pLot
                .TipoSecao = 2
                .NroSequencia = NroSeql
                .CodPessoa = 0
                .Matricula = 0
                ' Person fields are cleared so the total row carries only the break, the three
                ' columns and the head count.
                .NomeColaborador = "Total"
                .DataAdmissao = ""
                .DepSalFamilia = 0
                .DepIRRF = 0
                .CodCargo = ""
                .Salario = 0
                .UltimaSituacao = ""
                sColunas(vtProv, nP, i, 1)
                sColunas(vtDesc, nD, i, 2)
                sColunas(vtAxBs, nA, i, 3)
                .TotColab = pTotColab
                .CampoAux = ""
                .Salva(1)
            End With
        Next i
    End Sub

    Private Function fComandoFolRes(ByVal pSql As String, ByVal pPar As System.Collections.Generic.List(Of Object)) As ADODB.Command
        Dim cmd As New ADODB.Command
        ' Commands run on the shared connection HSIS.BDConexao.
        cmd.ActiveConnection = HSIS.BDConexao
        cmd.CommandText = pSql
        For Each v As Object In pPar
            ' Parameters are unnamed and bound by position, so the list order must follow the "?"
            ' order. Integer values go as adInteger and every other value goes as adVarChar, with
            ' Nothing sent as DBNull.
            cmd.Parameters.Append(cmd.CreateParameter("", If(TypeOf v Is Integer, ADODB.DataTypeEnum.adInteger, ADODB.DataTypeEnum.adVarChar), ADODB.ParameterDirectionEnum.adParamInput, 0, If(v Is Nothing, DBNull.Value, v)))
        Next
        Return cmd
    End Function

End Class
