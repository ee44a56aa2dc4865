' Validates the print options chosen on the form, builds a Crystal Reports selection formula and a
' set of named formulas from them, picks the report file for the chosen summary layout, and prints
' through Report1. Control runs top to bottom. First come input checks that focus the offending
' control and exit, then the mask conversion and the collection of ticked sheets from grid grCot
' into the vt arrays. After an optional GPS value refresh, the filter is assembled, formulas and
' the report file are chosen, subreports are logged on, and the report is printed. The GPS values
' set before printing are reset at finaliza_impr, which the error handler also resumes to.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports ADODB
Imports VBLibrary.VB6
Imports CRLib80
Imports CRCfgMgr80
Imports VB6 = VBLibrary.VB6

Partial Class f76ResumosImpNew2
    Inherits VB6Form

    ''' <summary>
    ''' Takes no arguments and reads all input from form controls and form-level fields (nroPrm,
    ''' nroPrmCC, wgCodGrupo, sLotac, sLotacAcm, sGPSAcm, sCCustAcm, NroFaixas, PercFx1 to PercFx5).
    ''' Each validation failure shows a message, moves focus and returns before Report1 is touched.
    ''' </summary>
    Private Sub sImprime()
        Dim FiltroSel As String
        ' NroPosLot and NroPosCc stay 0 unless the subdivided-structure option for their criterion
        ' is chosen; only then are they read from the library.
        Dim l, q, NroPosLot, NroPosCc, p As Short
        Dim i, X, s, k As Short
        Dim ExpRtd As String
        Dim sMaskCGC As String
        Dim sMaskCEI As String

        Dim fValor As Double
        Dim iFlagUnicFolhas As Short
        ' Assigned only inside the custom-ID branch below; otherwise they stay Nothing, which VB
        ' compares equal to an empty string, so the ATS date filter and the DataProc text are
        ' skipped.
        Dim DtIniRef, DtFimRef As Object
        ' flComp is set when any ticked sheet has type code 5, flInc when any has another type
        ' code; together they decide which competences are sent to the GPS routines.
        Dim flInc As Short
        Dim flComp As Short
        Dim stTipoPessoa As String
        'gps
        Dim fcfgGPS As Boolean
        Dim iCompetGPSInc As Integer
        Dim iCompetGPSComp As Integer
        Dim iCompetGPS13 As Integer
        Dim stRestricao As String
        ' Any runtime error jumps to Trata_Erro, which resumes at finaliza_impr so the GPS reset
        ' and the mouse pointer restore still run.
        On Error GoTo Trata_Erro
        flInc = 0
        flComp = 0
        ' Index 0 is the first competence and index 1 the last; both must pass the library check
        ' before anything else is read.
        If CR77Lib.oLib.CR_fValidaCompetencia(txeCompet(0).Text) <> CREnumValCompetencia.CR_ValCompetencia_Success Then
            CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
            'Invalid Data
            txeCompet(0).SetFocus()
            Exit Sub
        End If
        If CR77Lib.oLib.CR_fValidaCompetencia(txeCompet(1).Text) <> CREnumValCompetencia.CR_ValCompetencia_Success Then
            CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
            'Invalid Data
            txeCompet(1).SetFocus()
            Exit Sub
        End If
        ' A subdivided lotação structure needs a subdivision name; its position count later cuts
        ' sLotac into a startswith prefix and is passed to the report as NroPosLot.
        If opEstrLot(1).Value = True Then
            If txSubDvLot.Text = "" Then
                CR77Lib.oErr.CR_Msg(449, 16, "Crítica") ' "N º posições da subdivisão da lotação do cliente é obrigatório!"
                cmdPLst(1).SetFocus()
                Exit Sub
            End If
            NroPosLot = CR77Lib.oModObj.CR_f76LotacaoNroPosicoes(nroPrm)
        End If
        ' Same rule for the cost-centre structure; NroPosCc trims the cost-centre name for its
        ' prefix filter.
        If opEstrCC(1).Value = True Then
            If txSubDvCC.Text = "" Then
                CR77Lib.oErr.CR_Msg(449, 16, "Crítica") ' "N º posições da subdivisão da lotação do cliente é obrigatório!"
                cmdPLst(5).SetFocus()
                Exit Sub
            End If
            NroPosCc = CR77Lib.oModObj.CR_fNroPosCCu(nroPrmCC)
        End If
        ' desenvolvimento 10696
        If opTpRes(0).Value Then
            ' With the rubric summary type and a named group chosen, the group name is required
            ' because it is printed through the DenomGrupo formula.
            If opGrupo(1).Value Then
                If Trim(txDenomGrupo.Text) = "" Then
                    CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
                    cmdPLst(6).SetFocus()
                    Exit Sub
                End If
            End If
        End If

        ' A positive result is treated as failure; otherwise CgcFormat is read by the loop below.
        If CR77Lib.oModObj.CR_fGetMascEdicao(4, "global", CgcMask, CgcFormat) > 0 Then
            CR77Lib.oErr.CR_Msg(30, 16, "Crítica")
            'Identificador de empresa não pode ser null
            Exit Sub
        End If

        If CR77Lib.oModObj.CR_fGetMascEdicao(5, "global", CeiMask, CeiFormat) > 0 Then
            CR77Lib.oErr.CR_Msg(31, 16, "Crítica")
            'Identificador de local de trabalho não pode ser null
            Exit Sub
        End If

        ' Turns the edit format into a report mask: scans at most 30 characters, stops at the
        ' first space, maps '@' to 'X', drops '\' and copies the rest. For example, '\9@@' gives
        ' '9XX'. Mid past the end returns an empty string rather than a space, so a short format
        ' just adds nothing for the remaining positions.
        For X = 1 To 30
            If Mid(CgcFormat, X, 1) = " " Then Exit For
            Select Case Mid(CgcFormat, X, 1)
                Case "@"
                    sMaskCGC = sMaskCGC & "X"
                Case "\"
                    ' ignora esta definicao, pois no listing dos arquivos os caracteres oriundos
                    ' de mascaras do tipo numerico nao estao encapsulados entre aspas duplas
                Case Else
                    sMaskCGC = sMaskCGC & Mid(CgcFormat, X, 1)
            End Select
        Next

        ' Same conversion for the CEI format; both masks are passed only in the GPS-group layout.
        For X = 1 To 30
            If Mid(CeiFormat, X, 1) = " " Then Exit For
            Select Case Mid(CeiFormat, X, 1)
                Case "@"
                    sMaskCEI = sMaskCEI & "X"
                Case "\"
                    ' ignora esta definicao, pois no listing dos arquivos os caracteres oriundos
                    ' de mascaras do tipo numerico nao estao encapsulados entre aspas duplas
                Case Else
                    sMaskCEI = sMaskCEI & Mid(CeiFormat, X, 1)
            End Select
        Next

        ' First pass counts rows whose column 2 shows the picOk picture, meaning ticked sheets, so
        ' the arrays can be sized; row 0 is skipped.
        k = grCot.Rows - 1
        i = 0
        For l = 1 To k
            grCot.Row = l
            grCot.Col = 2
            If grCot.CellPicture Is picOk.Picture Then i = i + 1
        Next

        ' ReDim without Preserve clears the arrays; they are filled from index 1 to i and index 0
        ' stays unused, which the later loops from 1 to UBound6 rely on.
        ReDim vtCodFolha(i)
        ReDim vtCompetencia(i)
        ReDim vtDtInicVigencia(i)
        ReDim vtDtFimVigencia(i)
        ReDim vtTpFol(i)
        ReDim vtCaracFolha(i)

        i = 0
        For l = 1 To k
            grCot.Row = l
            grCot.Col = 2
            If grCot.CellPicture Is picOk.Picture Then
                i = i + 1
                grCot.Col = 0
                ' The sheet code is the text before the first '.' plus the last two characters.
                ' For example, '123.45' gives '123' & '45' = '12345'. A cell without '.' gives a
                ' length of -1 for Left, which raises an error handled by Trata_Erro.
                q = InStr(grCot.Text, ".")
                vtCodFolha(i) = VB.Left(grCot.Text, q - 1) & VB.Right(grCot.Text, 2)
                grCot.Col = 3
                ' The competence keeps the part before '/' plus the last two characters. For
                ' example, '03/2010' gives '03' & '10' = '0310'.
                q = InStr(grCot.Text, "/")
                vtCompetencia(i) = VB.Left(grCot.Text, q - 1) & VB.Right(grCot.Text, 2)
                grCot.Col = 4
                vtDtInicVigencia(i) = grCot.Text
                grCot.Col = 5
                vtDtFimVigencia(i) = grCot.Text
                grCot.Col = 6
                ' The type code comes from the library for this sheet; code 5 marks the sheet as
                ' complementary for flComp, and any other code sets flInc.
                p = CR77Lib.oModObj.CR_fGetTipoFolha(CR77Lib.P_EmpTpFolha, Trim(vtCodFolha(i)))
                vtTpFol(i) = p
                If p = 5 Then
                    flComp = 1
                Else
                    flInc = 1
                End If
                ' The characteristic number is derived from column 6 text together with the type
                ' code, and each sheet clause in the filter matches on it.
                vtCaracFolha(i) = CR77Lib.CR_fCaracFolhaNum(grCot.Text, p)
            End If
        Next

        ' No ticked sheet means nothing to print.
        If i = 0 Then CR77Lib.oErr.CR_Msg(267, 16, "Crítica") : Exit Sub 'INFORMAR FOLHA(S) !

        ' Passed as FlUnic so the report knows whether exactly one sheet was chosen.
        If i = 1 Then
            iFlagUnicFolhas = 1
        Else 'maior que 1
            iFlagUnicFolhas = 0
        End If

        ' Without an index code the quotation factor stays 1. With one, the date, value,
        ' multiplier and divisor must all be filled, and the factor is value * multiplier /
        ' divisor. For example, 2.5 * 10 / 4 = 6.25.
        fValor = 1
        If Trim(txCodIndic.Text) <> "" Then
            If Not VB6Methods.IsDate6(txeDataCotac.Text) Or Trim(txValorCotac.Text) = "" Or Trim(txMultiplCotac.Text) = "" Or Trim(txDivisCotac.Text) = "" Then
                CR77Lib.oErr.CR_Msg(273, 64, "Crítica") 'Indice com Cotacao Invalida
                cmdCotacao.SetFocus() '991004
                Exit Sub
            End If
            fValor = CDbl(txValorCotac.Text) * CDbl(txMultiplCotac.Text) / CDbl(txDivisCotac.Text)
        End If

        ' These checks run only for the installation whose custom ID matches this value. Start and
        ' end dates must both be filled or both be empty, and the end may not precede the start.
        If CR77LibLogin.HSIS.CustomID = "CST0007" Then
            If Trim(txeDataInicio.Text) <> "" Then
                If Not VB6Methods.IsDate6(Trim(txeDataInicio.FormattedText)) Then
                    CR77Lib.oErr.CR_Msg(22, 64, "Crítica") 'Data Invalida
                    txeDataInicio.SetFocus() '991004
                    Exit Sub
                End If
            End If
            If Trim(txeDataFinal.Text) <> "" Then
                If Not VB6Methods.IsDate6(Trim(txeDataFinal.FormattedText)) Then
                    CR77Lib.oErr.CR_Msg(22, 64, "Crítica") 'Data Invalida
                    txeDataFinal.SetFocus() '991004
                    Exit Sub
                End If
            End If
            If Trim(txeDataInicio.Text) <> "" And Trim(txeDataFinal.Text) = "" Then
                CR77Lib.oErr.CR_Msg(22, 64, "Crítica") 'Data Invalida
                txeDataFinal.SetFocus() '991004
                Exit Sub
            ElseIf Trim(txeDataInicio.Text) = "" And Trim(txeDataFinal.Text) <> "" Then
                CR77Lib.oErr.CR_Msg(22, 64, "Crítica") 'Data Invalida
                txeDataInicio.SetFocus() '991004
                Exit Sub
            ElseIf Trim(txeDataInicio.Text) <> "" Then
                ' DateDiff in days from start to end is negative only when the end date is
                ' earlier.
                If VB6VariantMethods.DateDiff6("d", txeDataInicio.FormattedText, txeDataFinal.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                    CR77Lib.oErr.CR_Msg(238, 16, "Crítica") 'Data Final deve ser maior ou igual a Data Inicial!
                    txeDataInicio.SetFocus() '991004.
                    Exit Sub
                End If
                ' Kept as formatted text and later split with Year, Month and Day for the ATS
                ' filter and the DataProc caption.
                DtIniRef = txeDataInicio.FormattedText
                DtFimRef = txeDataFinal.FormattedText
            Else
                DtIniRef = ""
                DtFimRef = ""
            End If
        End If

        ' The payment-date range follows the same rules for every installation: each date must be
        ' valid, both or neither must be given, and the end may not precede the start.
        If Trim(txDataPgto(0).Text) <> "" Then
            If Not VB6Methods.IsDate6(Trim(txDataPgto(0).FormattedText)) Then
                CR77Lib.oErr.CR_Msg(22, 64, "Crítica") 'Data Invalida
                txDataPgto(0).SetFocus() '991004
                Exit Sub
            End If
        End If

        If Trim(txDataPgto(1).Text) <> "" Then
            If Not VB6Methods.IsDate6(Trim(txDataPgto(1).FormattedText)) Then
                CR77Lib.oErr.CR_Msg(22, 64, "Crítica") 'Data Invalida
                txDataPgto(1).SetFocus() '991004
                Exit Sub
            End If
        End If

        If Trim(txDataPgto(0).Text) <> "" And Trim(txDataPgto(1).Text) = "" Then
            CR77Lib.oErr.CR_Msg(22, 64, "Crítica") 'Data Invalida
            txDataPgto(1).SetFocus() '991004
            Exit Sub
        ElseIf Trim(txDataPgto(0).Text) = "" And Trim(txDataPgto(1).Text) <> "" Then
            CR77Lib.oErr.CR_Msg(22, 64, "Crítica") 'Data Invalida
            txDataPgto(0).SetFocus() '991004
            Exit Sub
        ElseIf Trim(txDataPgto(0).Text) <> "" Then
            If VB6VariantMethods.DateDiff6("d", txDataPgto(0).FormattedText, txDataPgto(1).FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                CR77Lib.oErr.CR_Msg(238, 16, "Crítica") 'Data Final deve ser maior ou igual a Data Inicial!
                txDataPgto(0).SetFocus() '991004.
                Exit Sub
            End If
        End If

        ' The GPS refresh applies only when the competence-retention option is on and the layout
        ' is either summary 0 with the rubric type or summary 2 with the rubric type and the
        ' GPS-group criterion. The same test is repeated at finaliza_impr so the reset matches
        ' this update.
        If F_REM.F_Opcoes.RetencaoGpsCompet Then
            If ((opRes(0).Value) And (opTpRes(0).Value)) Or (opRes(2).Value And opTpRes(0).Value And opCriQbr(1).Value = True) Then
                'inclusao do uso do cadastro de opcoes para pesquisa & impressao de folhas do sistema de remuneracao
                'ja em ambiente USE_GPS_CUSTOMIZADO, esta impresso por rubricas
                'setagem da leitura
                '------------------------------------------
                ' desenvolvimento: folhas de pagto
                If flInc = 1 Then
                    ' Competences become yyyymm integers. For example, '2010/03' gives '2010' &
                    ' '03' = 201003. Both stay 0 when no non-complementary sheet was ticked.
                    iCompetGPSInc = Val(Mid(txeCompet(0).Text, 1, 4) & Mid(txeCompet(0).Text, 6, 2))
                    iCompetGPSComp = Val(Mid(txeCompet(1).Text, 1, 4) & Mid(txeCompet(1).Text, 6, 2))
                Else
                    iCompetGPSInc = 0
                    iCompetGPSComp = 0
                End If

                If flComp = 1 Then
                    ' The complementary competence uses month 13 of the first year. For example,
                    ' 2010 gives 201013.
                    iCompetGPS13 = Val(Mid(txeCompet(0).Text, 1, 4) & "13")
                Else
                    iCompetGPS13 = 0
                End If

                ' optOpc(3) covers all companies, so an empty company code is sent; the selection
                ' filter likewise omits the company clause in that case.
                If optOpc(3).Value = True Then
                    fcfgGPS = CR77Lib.oModObj.CR_f76AtualizaValoresGPS("", iCompetGPSInc, iCompetGPSComp, iCompetGPS13)
                Else
                    fcfgGPS = CR77Lib.oModObj.CR_f76AtualizaValoresGPS(CR77LibLogin.HSIS.CodEmpresa, iCompetGPSInc, iCompetGPSComp, iCompetGPS13)
                End If

                ' A False result stops before printing and before the hourglass is set, so the
                ' pointer needs no restore.
                If fcfgGPS = False Then
                    Exit Sub
                End If
            End If
        End If
        MousePointer = VBRUN.MousePointerConstants.vbHourglass 'ampulheta

        ' SubreportToChange = "" targets the main report so its logon uses the stored connection;
        ' subreports are logged on separately further down.
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Caption)
        Report1.SubreportToChange = ""
        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        ' FILTRO DE PARÂMETROS
        ' Desenvolvimento 10811
        ' update 4o quadimestre 2010
        ' Update jan 2011
        FiltroSel = ""
        ' Except in the all-companies option, the header rows are limited to the logged-in
        ' company.
        If optOpc(3).Value <> True Then
            FiltroSel = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "' AND "
        End If

        ' Each company filter also accepts a blank company code, so rows shared across companies
        ' are included.
        FiltroSel = FiltroSel & "{TIPOFOLHA.tflCodEmpresa} in ['" & CR77Lib.P_EmpTpFolha & "', '']"

        ' The rubric type filters by printing indicator 4 to 7 or by the chosen group code; the
        ' other type filters grouping rows by company.
        If opTpRes(0).Value Then
            FiltroSel = FiltroSel & " and {RUBRICA.rubCodEmpresa} in ['" & CR77Lib.P_EmpRubrica & "', '']"
            If opGrupo(0).Value Then
                FiltroSel = FiltroSel & " and {RUBRICA.RUBINDIMPRESSAO} in [4,5,6,7]"
            Else
                FiltroSel = FiltroSel & " and {GRUPAMENTO_RUBRICA.grrCodGrupo} = " & wgCodGrupo
            End If
        Else
            FiltroSel = FiltroSel & " and {GRUPAMENTO_RUBRICA.grrCodEmpresa} in ['" & CR77Lib.P_EmpRubrica & "', '']"
        End If

        ' The lotação company filter is added unless layout 2 is combined with the GPS-group or
        ' result-centre criterion; in that case it is added only for opTpRes(1).
        If ((opCriQbr(1).Value = False And opCriQbr(3).Value = False) Or opRes(2).Value <> True) Then
            FiltroSel = FiltroSel & " AND {LOTACAO.lotCodEmpresa} in ['" & CR77Lib.P_EmpLotac & "', '']"
        Else
            If opTpRes(1).Value Then
                FiltroSel = FiltroSel & " AND {LOTACAO.lotCodEmpresa} in ['" & CR77Lib.P_EmpLotac & "', '']"
            End If
        End If

        ' optOpc(1) filters by branch only. optOpc(2) adds the branch and a criterion-specific
        ' clause: a list or a prefix for lotação and cost centre, a list for GPS groups, and a
        ' single code for the result centre.
        If optOpc(1).Value Then
            FiltroSel = FiltroSel & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
        ElseIf optOpc(2).Value Then
            If opCriQbr(0).Value Then
                If opEstrLot(0).Value Then
                    FiltroSel = FiltroSel & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
                    FiltroSel = FiltroSel & " AND {FICHAFINANC_HEADER.fihCodLotacao} IN [" & sLotacAcm & "]"
                Else
                    FiltroSel = FiltroSel & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
                    ' The prefix keeps the first NroPosLot characters. For example, 3 positions
                    ' and 'ABC123' give startswith 'ABC'.
                    FiltroSel = FiltroSel & " AND {FICHAFINANC_HEADER.fihCodLotacao} startswith '" & VB.Left(sLotac, NroPosLot) & "'"
                End If
            ElseIf opCriQbr(1).Value Then
                FiltroSel = FiltroSel & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
                FiltroSel = FiltroSel & " AND {FICHAFINANC_HEADER.fihCodGrps} IN [" & sGPSAcm & "]"
            ElseIf opCriQbr(2).Value Then
                If opEstrCC(0).Value Then
                    FiltroSel = FiltroSel & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
                    FiltroSel = FiltroSel & " AND {MAPA_CUSTO.mapCodCentroCusto} IN [" & sCCustAcm & "]"
                Else
                    FiltroSel = FiltroSel & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
                    FiltroSel = FiltroSel & " AND {MAPA_CUSTO.mapCodCentroCusto} startswith '" & VB.Left(txNomeCentroCusto.Text, NroPosCc) & "'"
                End If
            ElseIf opCriQbr(3).Value Then
                FiltroSel = FiltroSel & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
                FiltroSel = FiltroSel & " AND {VINC_CENTRO_RESULTADO.vccCodCentroResultado} IN ['" & txNomeCentroCusto.Text & "']"
            End If
        End If

        ' The ticked sheets form one OR group. Each clause matches code, competence and
        ' characteristic, plus the validity dates unless the type code is 2. The first clause
        ' opens an extra parenthesis that is closed after the loop, giving for two sheets ' AND
        ' ((A) OR (B))'.
        For l = 1 To VB6ArrayMethods.UBound6(vtCodFolha, 1)
            If l = 1 Then
                FiltroSel = FiltroSel & " AND (({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtCodFolha(l) & "'"
                FiltroSel = FiltroSel & " AND {FICHAFINANC_HEADER.fihDataCompet} = " & vtCompetencia(l)
                If vtTpFol(l) <> 2 Then
                    ' Dates go in as Crystal Date(y,m,d) calls built from their parts, so the
                    ' formula does not depend on how the date text is formatted.
                    FiltroSel = FiltroSel & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(" & Year(vtDtInicVigencia(l)) & "," & Month(vtDtInicVigencia(l)) & "," & DateAndTime.Day(vtDtInicVigencia(l)) & ")"
                    FiltroSel = FiltroSel & " AND {FICHAFINANC_HEADER.fihDtFimVigencia} = Date(" & Year(vtDtFimVigencia(l)) & "," & Month(vtDtFimVigencia(l)) & "," & DateAndTime.Day(vtDtFimVigencia(l)) & ")"
                End If
                FiltroSel = FiltroSel & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & vtCaracFolha(l) & ")"
            Else
                FiltroSel = FiltroSel & " OR ({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtCodFolha(l) & "'"
                FiltroSel = FiltroSel & " AND {FICHAFINANC_HEADER.fihDataCompet} = " & vtCompetencia(l)
                If vtTpFol(l) <> 2 Then
                    FiltroSel = FiltroSel & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(" & Year(vtDtInicVigencia(l)) & "," & Month(vtDtInicVigencia(l)) & "," & DateAndTime.Day(vtDtInicVigencia(l)) & ")"
                    FiltroSel = FiltroSel & " AND {FICHAFINANC_HEADER.fihDtFimVigencia} = Date(" & Year(vtDtFimVigencia(l)) & "," & Month(vtDtFimVigencia(l)) & "," & DateAndTime.Day(vtDtFimVigencia(l)) & ")"
                End If
                FiltroSel = FiltroSel & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & vtCaracFolha(l) & ")"
            End If
        Next

        ' Closes the outer parenthesis opened by the first sheet clause; at least one sheet is
        ' guaranteed by the check above.
        If VB6ArrayMethods.UBound6(vtCodFolha, 1) > 0 Then
            FiltroSel = FiltroSel & ")"
        End If
        'dataponta inicio e fim de apuração ATS
        If DtIniRef <> "" Then
            ' The Crystal 'in Date(..) to Date(..)' range includes both ends.
            FiltroSel = FiltroSel & " AND {FICHAFINANC_HEADER.fihDataInicioATS} in Date(" & Year(DtIniRef) & "," & Month(DtIniRef) & "," & DateAndTime.Day(DtIniRef) & ")" & " to  Date(" & Year(DtFimRef) & "," & Month(DtFimRef) & "," & DateAndTime.Day(DtFimRef) & ")"
        End If

        'add novo - tipo de pessoa
        stTipoPessoa = ""
        ' Uses the first two characters of each selected person-type item, quoted and joined, then
        ' strips the trailing ', '. For example, two selections give "'01', '02'". The filter is
        ' added only when some items are left unselected, since selecting all means no
        ' restriction; the text is reused in the DataCompet caption either way.
        If lstTipoPessoa.SelCount > 0 Then
            For l = 0 To (lstTipoPessoa.ListCount - 1)
                If lstTipoPessoa.Selected(l) = True Then
                    stTipoPessoa = stTipoPessoa & "'" & VB.Left(lstTipoPessoa.List(l), 2) & "', "
                End If
            Next
            stTipoPessoa = VB.Left(stTipoPessoa, VB6Methods.Len6(stTipoPessoa) - 2)
            If lstTipoPessoa.SelCount <> lstTipoPessoa.ListCount Then
                FiltroSel = FiltroSel & " AND "
                FiltroSel = FiltroSel & "{FICHAFINANC_HEADER.fihTipoPessoa} IN [" & stTipoPessoa & "]"
            End If
        End If

        'restricao
        ' restricao - desenv. 10626
        stRestricao = CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", CR77Lib.oModObj.CR_TipoRestricao)
        FiltroSel = FiltroSel & stRestricao
        'DataPgto
        If CR77Lib.oLib.CR_fIsDate(txDataPgto(0).FormattedText) And CR77Lib.oLib.CR_fIsDate(txDataPgto(1).FormattedText) Then
            FiltroSel = FiltroSel & " AND ({FICHAFINANC_HEADER.fihDataPagto} >= Date(" & Year(txDataPgto(0).FormattedText) & "," & Month(txDataPgto(0).FormattedText) & "," & DateAndTime.Day(txDataPgto(0).FormattedText) & ")"
            FiltroSel = FiltroSel & " AND {FICHAFINANC_HEADER.fihDataPagto} <= Date(" & Year(txDataPgto(1).FormattedText) & "," & Month(txDataPgto(1).FormattedText) & "," & DateAndTime.Day(txDataPgto(1).FormattedText) & "))"
        End If

        Report1.SelectionFormula = FiltroSel
        ' Named formulas are set by slot index (0 to 19); each slot is always paired with the same
        ' formula name below.
        Report1.SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 0)
        ' DataCompet shows one competence or 'first a last', followed by the person types with
        ' quotes removed. For example, "'01', '02'" becomes '(TP: 01, 02)'.
        If txeCompet(0).Text = txeCompet(1).Text Then
            If lstTipoPessoa.SelCount > 0 Then
                Report1.SetFormula("DataCompet= '" & txeCompet(0).Text & " (TP: " & Replace(stTipoPessoa, "'", "") & ")" & "'", 1)
            Else
                Report1.SetFormula("DataCompet= '" & txeCompet(0).Text & "'", 1)
            End If
        Else
            If lstTipoPessoa.SelCount > 0 Then
                Report1.SetFormula("DataCompet= '" & txeCompet(0).Text & " a " & txeCompet(1).Text & " (TP: " & Replace(stTipoPessoa, "'", "") & ")" & "'", 1)
            Else
                Report1.SetFormula("DataCompet= '" & txeCompet(0).Text & " a " & txeCompet(1).Text & "'", 1)
            End If
        End If
        ' The quotation factor is passed unformatted so the report reads it as a number.
        Report1.SetFormula("Cotacao= " & CR77Lib.oLib.CR_DesformatVlr(fValor), 2)
        Report1.SetFormula("FlUnic= " & iFlagUnicFolhas, 3)

        ' The report file depends on the summary layout (opRes 0, opRes 1, otherwise the break
        ' criterion), on rubric versus the other type, and on the subgroup-break checkbox;
        ' CR_f76MontaNomeExterno builds the file name from a base code.
        If opRes(0).Value Then
            If opTpRes(0).Value Then
                If opGrupo(1).Value Then
                    Report1.SetFormula("DenomGrupo= '" & txDenomGrupo.Text & "'", 4)
                End If
                If (chkQbrSbGrp.Value = VBRUN.CheckBoxConstants.vbUnchecked) Then
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrsem", False, 0)
                Else
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrseg", False, 0)
                End If
            Else
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrsie", False, 0)
            End If

        ElseIf opRes(1).Value Then
            If opTpRes(0).Value Then
                If opGrupo(1).Value Then
                    Report1.SetFormula("DenomGrupo= '" & txDenomGrupo.Text & "'", 4)
                End If
                If CR77LibLogin.HSIS.CustomID = "CST0024" Then
                    Report1.SetFormula("ImpNomeFilial= '" & UCase(CRObsoletas.P_sParEmp500) & "'", 5)
                End If
                If (chkQbrSbGrp.Value = VBRUN.CheckBoxConstants.vbUnchecked) Then
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrsfl", False, 0)
                Else
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrsfg", False, 0)
                End If
            Else
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrsif", False, 0)
            End If

        ElseIf opCriQbr(0).Value Then 'Lotação
            If opTpRes(0).Value Then
                If opGrupo(1).Value Then
                    Report1.SetFormula("DenomGrupo= '" & txDenomGrupo.Text & "'", 4)
                End If
                If CR77LibLogin.HSIS.CustomID = "CST0024" Then
                    Report1.SetFormula("ImpNomeFilial= '" & UCase(CRObsoletas.P_sParEmp500) & "'", 5)
                End If
                If chkPaginaNova.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                    Report1.SetFormula("QbrPag= 0", 6)
                Else
                    Report1.SetFormula("QbrPag= 1", 6)
                End If
                If (chkQbrSbGrp.Value = VBRUN.CheckBoxConstants.vbUnchecked) Then
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrslt", False, 0)
                Else
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrslg", False, 0)
                End If
            Else
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrsil", False, 0)
            End If
            If opEstrLot(0).Value = True Then
                Report1.SetFormula("EstrLot= 1", 7)
            Else
                Report1.SetFormula("EstrLot= 2", 7)
                Report1.SetFormula("NroPosLot= " & NroPosLot, 8)
                Report1.SetFormula("NomeEstrLot= '" & txSubDvLot.Text & "'", 9)
            End If

        ElseIf opCriQbr(1).Value Then 'Grupo de GPS
            If opTpRes(0).Value Then
                If opGrupo(1).Value Then
                    Report1.SetFormula("DenomGrupo= '" & txDenomGrupo.Text & "'", 4)
                End If
                If chkPaginaNova.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                    Report1.SetFormula("QbrPag= 0", 6)
                Else
                    Report1.SetFormula("QbrPag= 1", 6)
                End If
                If (chkQbrSbGrp.Value = VBRUN.CheckBoxConstants.vbUnchecked) Then
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrsgr", False, 0)
                Else
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrsgg", False, 0)
                End If
            Else
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrsig", False, 0)
            End If

            ' Masks from the format conversion above are sent only for the GPS-group criterion.
            Report1.SetFormula("maskImpFilial= '" & sMaskCGC & "'", 10)
            Report1.SetFormula("maskImpCEI= '" & sMaskCEI & "'", 11)

        ElseIf opCriQbr(2).Value Then 'Centro de Custo
            ' Unlike the layouts above, the cost-centre and result-centre branches do not test
            ' opTpRes and always pick the rubric-type files.
            If opGrupo(1).Value Then
                Report1.SetFormula("DenomGrupo= '" & txDenomGrupo.Text & "'", 4)
            End If
            If CR77LibLogin.HSIS.CustomID = "CST0024" Then
                Report1.SetFormula("ImpNomeFilial= '" & UCase(CRObsoletas.P_sParEmp500) & "'", 5)
            End If
            If chkPaginaNova.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                Report1.SetFormula("QbrPag= 0", 6)
            Else
                Report1.SetFormula("QbrPag= 1", 6)
            End If
            If (chkQbrSbGrp.Value = VBRUN.CheckBoxConstants.vbUnchecked) Then
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrscc", False, 0)
            Else
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrscg", False, 0)
            End If
            If opEstrCC(0).Value = True Then
                Report1.SetFormula("EstrLot= 1", 7)
            Else
                Report1.SetFormula("EstrLot= 2", 7)
                Report1.SetFormula("NroPosLot= " & NroPosCc, 8)
                Report1.SetFormula("NomeEstrLot= '" & txSubDvCC.Text & "'", 9)
            End If

        Else 'opCriQbr(3).Value "C. Resultado"
            If opGrupo(1).Value Then
                Report1.SetFormula("DenomGrupo= '" & txDenomGrupo.Text & "'", 4)
            End If
            If CR77LibLogin.HSIS.CustomID = "CST0024" Then
                Report1.SetFormula("ImpNomeFilial= '" & UCase(CRObsoletas.P_sParEmp500) & "'", 5)
            End If
            If chkPaginaNova.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                Report1.SetFormula("QbrPag= 0", 6)
            Else
                Report1.SetFormula("QbrPag= 1", 6)
            End If
            If (chkQbrSbGrp.Value = VBRUN.CheckBoxConstants.vbUnchecked) Then
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrscr", False, 0)
            Else
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrsrg", False, 0)
            End If
        End If

        ' fBuscaTabINSS must run first because it loads NroFaixas and PercFx1 to PercFx5, which
        ' are read right after.
        If opTpRes(1).Value = True Then
            fBuscaTabINSS()
            Report1.SetFormula("NroFaixas= " & NroFaixas, 12)
            Report1.SetFormula("PercFx1= " & CR77Lib.oLib.CR_DesformatVlr(PercFx1), 13)
            Report1.SetFormula("PercFx2= " & CR77Lib.oLib.CR_DesformatVlr(PercFx2), 14)

            Report1.SetFormula("PercFx3= " & CR77Lib.oLib.CR_DesformatVlr(PercFx3), 15)
            Report1.SetFormula("PercFx4= " & CR77Lib.oLib.CR_DesformatVlr(PercFx4), 16)
            Report1.SetFormula("PercFx5= " & CR77Lib.oLib.CR_DesformatVlr(PercFx5), 17)
        End If

        ' For the custom installation, slot 18 holds the processing range caption or an empty
        ' formula when no range was given.
        If CR77LibLogin.HSIS.CustomID = "CST0007" Then
            If DtIniRef <> "" Then
                Report1.SetFormula("DataProc= 'Proc.: " & DtIniRef & " a " & DtFimRef & "'", 18)
            Else
                Report1.SetFormula("", 18)
            End If
        End If
        ' DesprezaFilial is sent as 1 or 0 from the checkbox so the report can decide whether to
        ' ignore the branch.
        If ChkDesprezaFilial.Value = VBRUN.CheckBoxConstants.vbChecked Then
            Report1.SetFormula("DesprezaFilial= 1", 19)
        Else
            Report1.SetFormula("DesprezaFilial= 0", 19)
        End If

        ' Each subreport needs its own logon; SubreportToChange selects the one that LogOnServer
        ' applies to.
        For s = 0 To Report1.GetNSubreports() - 1
            ExpRtd = Report1.GetNthSubreportName(s)
            Report1.SubreportToChange = ExpRtd
            Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
        Next s

        ' Action(1) runs the print; on a False result the report's own error code and message are
        ' shown, and s is reused only to hold the return value.
        If Report1.Action(1) = False Then
            s = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

' Reached after a normal print, after a print error, and through Resume after a runtime error.
finaliza_impr:

        ' The reset uses the same competences as the update. If an error happened before they were
        ' computed, they are still 0.
        If F_REM.F_Opcoes.RetencaoGpsCompet Then
            If ((opRes(0).Value) And (opTpRes(0).Value)) Or (opRes(2).Value And opTpRes(0).Value And opCriQbr(1).Value = True) Then
                If optOpc(3).Value = True Then
                    fcfgGPS = CR77Lib.oModObj.CR_f76InicializaValoresGPS("", iCompetGPSInc, iCompetGPSComp)
                Else
                    fcfgGPS = CR77Lib.oModObj.CR_f76InicializaValoresGPS(CR77LibLogin.HSIS.CodEmpresa, iCompetGPSInc, iCompetGPSComp)
                End If
            End If
        End If

        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Trata_Erro:
        ' Shows the runtime error, then continues at finaliza_impr instead of leaving the routine.
        s = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume finaliza_impr
    End Sub

End Class
