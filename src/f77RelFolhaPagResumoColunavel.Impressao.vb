' Builds and runs the columnar payroll summary report from the form's current selections. sImprime
' checks the inputs and copies the one checked payroll sheet from the grid into the form-level
' vFolha array. It turns every list box with a partial selection into clauses of a Crystal
' selection formula and creates a new Report1. It then adds subreports that match the chosen
' grouping option, passes titles and parameters as numbered report formulas, and runs the report.
' Any runtime error goes to one handler, which shows it and restores the mouse pointer.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6ArrayMethods
Imports CR77Lib


Partial Friend Class f77RelFolhaPagResumoColunavel
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Each check exits early with a message and usually moves focus, so Report1 is only created
    ''' once every check passes. The checks are: no company selected, invalid competence, empty
    ''' subdivision text in structure mode, and not exactly one checked sheet. A currency code
    ''' without its date, value, multiplier or divisor also stops the run. One sSql string is then
    ''' used three ways. It becomes the main selection formula first, then has its rubric print
    ''' indicator switched to [4,5,6,7] for the grouping subreports, then is switched back for the
    ''' employee subreports.
    ''' </summary>
    Private Sub sImprime()
        ' Index of the first checked optOrdem button, sent unchanged as the OptOrdem formula. It
        ' stays 0 when no button is checked.
        Dim sOrdem              As Short
        ' Index of the first checked optQbr button. It chooses the grouping subreports and the
        ' title word, and is sent as OptQbr. Index 6 is changed to 7 before it is sent.
        Dim iOptQbr             As Short
        ' Loop index shared by every loop here, over grid rows, list items and vFolha entries.
        Dim i                   As Short
        ' Count of grid rows marked with picOk in column 3. Only a count of exactly 1 lets
        ' printing go on.
        Dim iQtdFolhas          As Short
        ' Parts of a list item split on "-". Part 0 is the leading code and part 1 the second
        ' code. For "001 - 12", part 0 is "001" and part 1 is " 12" before trimming.
        Dim iSplit()            As String
        ' Stays 1 when no currency code is typed. Otherwise it is value × multiplier / divisor.
        ' For example, 5 × 100 / 10 gives 50, which is sent as the Cotacao formula.
        Dim dCotacao            As Double

        ' A new instance is created for each subreport before AddSubRelatorio, so the registered
        ' subreports never share one object.
        Dim oSubRel             As CRRelMgr80.CRSubRelatorio

        ' Holds one "code - name;" chunk per checked sheet, with the name padded or cut to 30
        ' characters so the columns line up in the FolhasSelecionadas formula.
        Dim sFolhasSelecionadas As String
        ' Semicolon-separated currency details: code, name, date, computed rate to two decimals,
        ' then the raw value, multiplier and divisor. It stays empty when no currency code is
        ' given.
        Dim sMoedaAlternativa   As String
        ' Quoted company code for the company half of a company-and-key pair in the filters.
        Dim sVlrCalc            As String
        ' Second key of a pair. It is quoted for lotação and cargo, and unquoted numeric text from
        ' Val for filial and GPS.
        Dim sVlrCalc1           As String
        ' Extra restriction text from CR_GetSqlRelRestricao, appended inside each company's
        ' clause.
        Dim sVlrCalc2           As String
        ' Start of the lotação subdivision range; it is never changed and is sent as
        ' SubDivisaoIni.
        Dim iSd1                As Short
        ' Defaults to 17. In structure mode it becomes the lotação position count, which is both
        ' the SubDivisaoFim formula and the prefix length for "startswith" matching.
        Dim iSd2                As Short
        ' Report title. It starts with a fixed phrase, then gets a grouping word from the Select
        ' Case and, when the sheet has a nonzero characteristic, its literal.
        Dim sTitulo             As String
        ' Subtitle with competence as MM/YYYY, the sheet code and name, and the validity range of
        ' the single selected sheet.
        Dim sTituloSub          As String
        ' Despite its name, it holds the second field name of whichever filter is being built:
        ' filial, lotação, cargo, GPS or time.
        Dim sLotac              As String
        ' The growing selection formula. Every filter adds " AND (...)" to the base rubric clause,
        ' so the clause order does not change the result.
        Dim sSql                As String
        ' First field name of a filter, usually a company code column. For person type it is the
        ' whole IN field.
        Dim sTP                 As String

10000:  On Error GoTo TrataErro
10005:
10010:
10015:
10020:
10025:
10030:
10035:
10040:
10045:
10050:
10055:
10060:
10065:  sFolhasSelecionadas = ""
10070:  sMoedaAlternativa = ""
10075:  sTP = ""
10080:  sLotac = ""
10085:
10090:  sVlrCalc = ""
10095:  sVlrCalc1 = ""
10100:
10105:  sTitulo = ""
10110:  sTituloSub = ""
10115:  sVlrCalc2 = ""
10120:
10125:
10130:  sSql = ""
10135:  iSd1 = 1
10140:  iSd2 = 17
10145:  If lstEmpresa.SelCount < 1 Then
10150:      MsgBox6("Selecione pelo menos uma Empresa", MsgBoxStyle.Critical, "Crítica")
10155:      SSTab1.Tab = 0
10160:      Exit Sub
        End If
10170:  If oLib.CR_fValidaCompetencia(mskCompet.Text) <> CRLib80.crEnumValCompetencia.CRENUMVALCOMPOK Then
10175:      Call oErr.CR_Msg(535, vbCritical, "Crítica")
10180:      SSTab1.Tab = 6
10185:      Call mskCompet.SetFocus()
10190:      Exit Sub
        End If
10200:  If opEstrLot(1).Value Then
10205:      If txSubDvLot.Text = "" Then
10210:          Call oErr.CR_Msg(449, vbCritical, "Crítica")
10215:          Call cmdPLst(1).SetFocus()
10220:          Exit Sub
            End If
10230:      iSd2 = oModObj.CR_f76LotacaoNroPosicoes(iParametroLotacao)
10235:
        End If
10240:  iQtdFolhas = 0
10245:  ReDim vFolha(iQtdFolhas)
10250:  sFolhasSelecionadas = ""
10255:  For i = 1 To grCot.Rows - 1
10260:      With grCot
10265:          grCot.Row = i
10270:          grCot.Col = 3
10275:          If grCot.CellPicture Is picOk.Picture Then
10280:              iQtdFolhas = iQtdFolhas + 1
10285:              ReDim Preserve vFolha(iQtdFolhas)
10290:              grCot.Col = 1
10295:              vFolha(iQtdFolhas).TipoFolhaSecund = Replace(.Text, ".", "")
10300:              sFolhasSelecionadas = sFolhasSelecionadas & .Text & " - "
10305:              grCot.Col = 2
10310:              sFolhasSelecionadas = sFolhasSelecionadas & VB.Left(.Text & Space(30), 30)
10315:              sFolhasSelecionadas = sFolhasSelecionadas & ";"
10320:              grCot.Col = 4
10325:              vFolha(iQtdFolhas).Competencia = Val("" & CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))
10330:              grCot.Col = 4
10335:              vFolha(iQtdFolhas).DtInicVigencia = .Text
10340:              grCot.Col = 5
10345:              vFolha(iQtdFolhas).DtFimVigencia = .Text
10350:              grCot.Col = 6
10355:              vFolha(iQtdFolhas).TipoFolha = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, Trim(vFolha(iQtdFolhas).TipoFolhaSecund))
10360:              vFolha(iQtdFolhas).CaracFolha = CR_fCaracFolhaNum(.Text, vFolha(iQtdFolhas).TipoFolha)
10365:
                End If
10370:
            End With
10375:
        Next i
10380:  If iQtdFolhas = 0 Then
10385:      Call oErr.CR_Msg(267, vbCritical, "Crítica")
10390:      Exit Sub
        End If
10400:  If iQtdFolhas > 1 Then
10405:      Call oErr.CR_Msg(272, vbCritical, "Crítica")
10410:      Exit Sub
        End If
10420:  dCotacao = 1
10425:  If Trim(txCodIndic.Text) <> "" Then
10430:      If Not IsDate6(mskDataCotac.Text) Or Trim(txValorCotac.Text) = "" Or _
                    Trim(txMultiplCotac.Text) = "" Or Trim(txDivisCotac.Text) = "" Then
10435:          Call oErr.CR_Msg(273, vbInformation, "Crítica")
10440:          Call cmdCotacao.SetFocus()
10445:          Exit Sub
            End If
10455:      dCotacao = txValorCotac.Text * txMultiplCotac.Text / txDivisCotac.Text
10460:      sMoedaAlternativa = ""
10465:      sMoedaAlternativa = sMoedaAlternativa & "Moeda: " & txCodIndic.Text & " - " & ";"
10470:      sMoedaAlternativa = sMoedaAlternativa & txNomeIndic.Text & ";"
10475:      sMoedaAlternativa = sMoedaAlternativa & "Data: " & mskDataCotac.Text & ";"
10480:      sMoedaAlternativa = sMoedaAlternativa & "Valor: " & Format6((txValorCotac.Text * txMultiplCotac.Text / txDivisCotac.Text), "#.00", 0, 0) & ";"
10485:      sMoedaAlternativa = sMoedaAlternativa & txValorCotac.Text & ";"
10490:      sMoedaAlternativa = sMoedaAlternativa & txMultiplCotac.Text & ";"
10495:      sMoedaAlternativa = sMoedaAlternativa & txDivisCotac.Text
10500:
        End If
10505:  Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
10510:  Report1 = New CRRelMgr80.CRGerenciadorRelatorios
10515:  Call CR_s77SetRPreviewDim(Report1, Me.Caption)
10520:  Report1.SubreportToChange = ""
10525:  Call Report1.ClearSubRelatorios()
10530:  Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
10535:  sSql = ""
10540:  sSql = sSql & "{RUBRICA.RUBINDIMPRESSAO} in [2,3,6,7]"
10545:  If lstEmpresa.SelCount > 0 And lstEmpresa.SelCount <> lstEmpresa.ListCount Then
10550:      sSql = sSql & " AND {FICHAFINANC_HEADER.fihCodEmpresa} IN "
10555:      sSql = sSql & "["
10560:      For i = 0 To lstEmpresa.ListCount - 1
10565:          If lstEmpresa.Selected(i) Then
10570:              iSplit = Split6(Trim$(lstEmpresa.List(i)), "-", -1, CompareMethod.Binary)
10575:              sSql = sSql & "'" & Trim$(iSplit(0)) & "',"
10580:
                End If
10585:
            Next i
10590:      sSql = VB.Left(sSql, Len6(sSql) - 1)
10595:      sSql = sSql & "]"
10600:
        End If
10605:  If lstFilial.SelCount > 0 And lstFilial.SelCount <> lstFilial.ListCount Then
10610:      sTP = "{FILIAL.filCodEmpresa} = "
10615:      sLotac = "{FILIAL.filNroFilial} = "
10620:      sSql = sSql & " AND "
10625:      sSql = sSql & "("
10630:      For i = 0 To lstFilial.ListCount - 1
10635:          If lstFilial.Selected(i) Then
10640:              iSplit = Split6(Trim$(lstFilial.List(i)), "-", -1, CompareMethod.Binary)
10645:              sVlrCalc = "'" & Trim$(iSplit(0)) & "'"
10650:              sVlrCalc1 = Val(Trim$(iSplit(1)))
10655:              sSql = sSql & "(" & sTP & sVlrCalc & " AND " & sLotac & sVlrCalc1 & ") OR "
10660:
                End If
10665:
            Next i
10670:      sSql = VB.Left(sSql, Len6(sSql) - 4)
10675:      sSql = sSql & ")"
10680:
        End If
10685:  If opEstrLot(0).Value Then
10690:      If lstLotac.SelCount > 0 And lstLotac.SelCount <> lstLotac.ListCount Then
10695:          sTP = "{LOTACAO.lotCodEmpresa} = "
10700:          sLotac = "{LOTACAO.lotCodlotacao} = "
10705:          sSql = sSql & " AND "
10710:          sSql = sSql & "("
10715:          If P_EmpLotac <> "000" Then
10720:              For i = 0 To lstLotac.ListCount - 1
10725:                  If lstLotac.Selected(i) Then
10730:                      iSplit = Split6(Trim$(lstLotac.List(i)), "-", -1, CompareMethod.Binary)
10735:                      sVlrCalc = "'" & Trim$(iSplit(0)) & "'"
10740:                      sVlrCalc1 = "'" & Trim$(iSplit(1)) & "'"
10745:                      sSql = sSql & "(" & sTP & sVlrCalc & " AND " & sLotac & sVlrCalc1 & ") OR "
10750:
                        End If
10755:
                    Next i
10760:
                Else
10765:              sVlrCalc = "'" & P_EmpLotac & "'"
10770:              For i = 0 To lstLotac.ListCount - 1
10775:                  If lstLotac.Selected(i) Then
10780:                      iSplit = Split6(Trim$(lstLotac.List(i)), "-", -1, CompareMethod.Binary)
10785:                      sVlrCalc1 = "'" & Trim$(iSplit(0)) & "'"
10790:                      sSql = sSql & "(" & sTP & sVlrCalc & " AND " & sLotac & sVlrCalc1 & ") OR "
10795:
                        End If
10800:
                    Next i
10805:
                End If
10810:          sSql = VB.Left(sSql, Len6(sSql) - 4)
10815:          sSql = sSql & ")"
10820:
            End If
10825:
        Else
10830:      If lstLotac.SelCount > 0 And lstLotac.SelCount <> lstLotac.ListCount Then
10835:          sTP = "{LOTACAO.lotCodEmpresa} = "
10840:          sLotac = "{LOTACAO.lotCodlotacao}"
10845:          sSql = sSql & " AND "
10850:          sSql = sSql & "("
10855:          If P_EmpLotac <> "000" Then
10860:              For i = 0 To lstLotac.ListCount - 1
10865:                  If lstLotac.Selected(i) Then
10870:                      iSplit = Split6(Trim$(lstLotac.List(i)), "-", -1, CompareMethod.Binary)
10875:                      sVlrCalc = "'" & Trim$(iSplit(0)) & "'"
10880:                      sVlrCalc1 = "'" & VB.Left(Trim$(iSplit(1)), iSd2) & "'"
10885:                      sSql = sSql & "(" & sTP & sVlrCalc & " AND " & sLotac & " startswith " & sVlrCalc1 & ") OR "
10890:
                        End If
10895:
                    Next i
10900:
                Else
10905:              sVlrCalc = "'" & P_EmpLotac & "'"
10910:              For i = 0 To lstLotac.ListCount - 1
10915:                  If lstLotac.Selected(i) Then
10920:                      iSplit = Split6(Trim$(lstLotac.List(i)), "-", -1, CompareMethod.Binary)
10925:                      sVlrCalc1 = "'" & VB.Left(Trim$(iSplit(0)), iSd2) & "'"
10930:                      sSql = sSql & "(" & sTP & sVlrCalc & " AND " & sLotac & " startswith " & sVlrCalc1 & ") OR "
10935:
                        End If
10940:
                    Next i
10945:
                End If
10950:          sSql = VB.Left(sSql, Len6(sSql) - 4)
10955:          sSql = sSql & ")"
10960:
            End If
10965:
        End If
10970:  If lstCargo.SelCount > 0 And lstCargo.SelCount <> lstCargo.ListCount Then
10975:      sTP = "{CES_CARGO.CodEmpresa} = "
10980:      sLotac = "{CES_CARGO.Codcargo} = "
10985:      sSql = sSql & " AND "
10990:      sSql = sSql & "("
10995:      If P_EmpCargo <> "000" Then
11000:          For i = 0 To lstCargo.ListCount - 1
11005:              If lstCargo.Selected(i) Then
11010:                  iSplit = Split6(Trim$(lstCargo.List(i)), "-", -1, CompareMethod.Binary)
11015:                  sVlrCalc = "'" & Trim$(iSplit(0)) & "'"
11020:                  sVlrCalc1 = "'" & Trim$(iSplit(1)) & "'"
11025:                  sSql = sSql & "(" & sTP & sVlrCalc & " AND " & sLotac & sVlrCalc1 & ") OR "
11030:
                    End If
11035:
                Next i
11040:
            Else
11045:          sVlrCalc = "'" & P_EmpCargo & "'"
11050:          For i = 0 To lstCargo.ListCount - 1
11055:              If lstCargo.Selected(i) Then
11060:                  iSplit = Split6(Trim$(lstCargo.List(i)), "-", -1, CompareMethod.Binary)
11065:                  sVlrCalc1 = "'" & Trim$(iSplit(0)) & "'"
11070:                  sSql = sSql & "(" & sTP & sVlrCalc & " AND " & sLotac & sVlrCalc1 & ") OR "
11075:
                    End If
11080:
                Next i
11085:
            End If
11090:      sSql = VB.Left(sSql, Len6(sSql) - 4)
11095:      sSql = sSql & ")"
11100:
        End If
11105:  If lstGPS.SelCount > 0 And lstGPS.SelCount <> lstGPS.ListCount Then
11110:      sTP = "{FICHAFINANC_HEADER.fihCodEmpresa} = "
11115:      sLotac = "{FICHAFINANC_HEADER.fihCodGRPS} = "
11120:      sSql = sSql & " AND "
11125:      sSql = sSql & "("
11130:      For i = 0 To lstGPS.ListCount - 1
11135:          If lstGPS.Selected(i) Then
11140:              iSplit = Split6(Trim$(lstGPS.List(i)), "-", -1, CompareMethod.Binary)
11145:              sVlrCalc = "'" & Trim$(iSplit(0)) & "'"
11150:              sVlrCalc1 = Val(iSplit(1))
11155:              sSql = sSql & "(" & sTP & sVlrCalc & " AND " & sLotac & sVlrCalc1 & ") OR "
11160:
                End If
11165:
            Next i
11170:      sSql = VB.Left(sSql, Len6(sSql) - 4)
11175:      sSql = sSql & ")"
11180:
        End If
11185:  If lstTpPess.SelCount > 0 And lstTpPess.SelCount <> lstTpPess.ListCount Then
11190:      sTP = "{FICHAFINANC_HEADER.fihTipoPessoa}"
11195:      sSql = sSql & " AND " & sTP & " IN "
11200:      sSql = sSql & "["
11205:      For i = 0 To lstTpPess.ListCount - 1
11210:          If lstTpPess.Selected(i) Then
11215:              iSplit = Split6(Trim$(lstTpPess.List(i)), "-", -1, CompareMethod.Binary)
11220:              sSql = sSql & "'" & Trim$(iSplit(0)) & "',"
11225:
                End If
11230:
            Next i
11235:      sSql = VB.Left(sSql, Len6(sSql) - 1)
11240:      sSql = sSql & "]"
11245:
        End If

        ' The time filter matches only the time code, with no company pair. Like the other lists,
        ' it is skipped when nothing or everything is selected, because a full selection means no
        ' restriction.
        If lstTime.SelCount > 0 And lstTime.SelCount <> lstTime.ListCount Then
            ' Only sLotac is set here. sTP keeps the person-type field from the block above but is
            ' not used in this clause.
            sLotac = "{FICHAFINANC_HEADER.fihCodTime} = "

            sSql = sSql & " AND "
            sSql = sSql & "("
            ' Each selected item adds "(field = 'code') OR ". The last " OR " is cut off after the
            ' loop.
            For i = 0 To lstTime.ListCount - 1
                If lstTime.Selected(i) Then
                    ' Only the code before the first "-" is used. Any name text after it is
                    ' ignored.
                    iSplit = Split6(Trim$(lstTime.List(i)), "-", -1, CompareMethod.Binary)
                    ' The time code is compared as a quoted string.
                    sVlrCalc1 = "'" & Trim$(iSplit(0)) & "'"
                    sSql = sSql & "(" & sLotac & sVlrCalc1 & ") OR "
                End If
            Next i

            ' Cuts the four characters of the trailing " OR ". SelCount > 0 guarantees at least
            ' one clause was added, so a real clause is never cut.
            sSql = VB.Left(sSql, Len6(sSql) - 4)
            ' Closes the group opened above. For two selected codes A and B the result is " AND
            ' ((...= 'A') OR (...= 'B'))".
            sSql = sSql & ")"
        End If

11250:  If UBound6(vFolha, 1) > 0 Then
11255:      sSql = sSql & " AND "
11260:      sSql = sSql & "("
11265:      For i = 1 To UBound6(vFolha, 1)
11270:          With vFolha(i)
11275:              sSql = sSql & "("
11280:              sSql = sSql & "{FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & .TipoFolhaSecund & "'"
11285:              sSql = sSql & " AND "
11290:              sSql = sSql & "{FICHAFINANC_HEADER.fihDataCompet} = " & .Competencia
11295:              sSql = sSql & " AND "
11300:              If .TipoFolha <> 2 Then
11305:                  sSql = sSql & "{FICHAFINANC_HEADER.fihDtInicVigencia} =  CDate (" & Year(CDate(.DtInicVigencia)) & "," & Month(CDate(.DtInicVigencia)) & "," & DateAndTime.Day(CDate(.DtInicVigencia)) & ")"
11310:                  sSql = sSql & " AND "
11315:                  sSql = sSql & "{FICHAFINANC_HEADER.fihDtFimVigencia} = CDate (" & Year(CDate(.DtFimVigencia)) & "," & Month(CDate(.DtFimVigencia)) & "," & DateAndTime.Day(CDate(.DtFimVigencia)) & ")"
11320:                  sSql = sSql & " AND "
11325:
                    End If
11330:              sSql = sSql & "{FICHAFINANC_HEADER.fihCaracFolha} = " & CInt(.CaracFolha)
11335:              sSql = sSql & ")"
11340:              sSql = sSql & " OR "
11345:
11350:
                End With
            Next i
11355:      sSql = VB.Left(sSql, Len6(sSql) - 4)
11360:      sSql = sSql & ")"
11365:
        End If
11370:  If lstEmpresa.SelCount > 0 And lstEmpresa.SelCount <> lstEmpresa.ListCount Then
11375:      sSql = sSql & " AND "
11380:      sSql = sSql & "("
11385:      For i = 0 To lstEmpresa.ListCount - 1
11390:          If lstEmpresa.Selected(i) Then
11395:              iSplit = Split6(Trim$(lstEmpresa.List(i)), "-", -1, CompareMethod.Binary)
11400:              sVlrCalc2 = CR_GetSqlRelRestricao(Trim$(iSplit(0)), "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", oSegMgr.CR_TipoRestricao(Trim$(iSplit(0))))
11405:              sSql = sSql & "({FICHAFINANC_HEADER.fihCodEmpresa} = '" & Trim$(iSplit(0)) & "'" & sVlrCalc2 & ")" & " OR "
11410:
                End If
11415:
            Next i
11420:      sSql = VB.Left(sSql, Len6(sSql) - 4)
11425:      sSql = sSql & ")"
11430:
        End If
11435:  Report1.SelectionFormula = sSql
11440:  Report1.ReportFileName = CR_f76MontaNomeExterno("LantaliaFolhaPagamentoColunavel.rpt", True, 0)
11445:  For i = 0 To optQbr.Count - 1
11450:      If optQbr(i).Value Then
11455:          iOptQbr = i
11460:          Exit For
            End If
11470:
        Next i
11475:  For i = 0 To optOrdem.Count - 1
11480:      If optOrdem(i).Value Then
11485:          sOrdem = i
11490:          Exit For
            End If
11500:
        Next i
11505:  sTitulo = "Folha de Pagamento Resumo por "
11510:  sSql = Replace(sSql, "{RUBRICA.RUBINDIMPRESSAO} in [2,3,6,7]", "{RUBRICA.RUBINDIMPRESSAO} in [4,5,6,7]")
11515:  Select Case iOptQbr
            ' Grouping by company. Each grouping case adds three subreports (proventos, descontos,
            ' auxiliary bases), all with the [4,5,6,7] formula. The main report already holds the
            ' earlier [2,3,6,7] formula, because SelectionFormula was set before the Replace.
            Case 1
11520:          oSubRel = New CRRelMgr80.CRSubRelatorio
11525:          oSubRel.SeletionFormula = sSql
11530:          oSubRel.Nome = "SubRelRubricasProventosEmpresa"
11535:          Call Report1.AddSubRelatorio(oSubRel)
11540:          oSubRel = New CRRelMgr80.CRSubRelatorio
11545:          oSubRel.SeletionFormula = sSql
11550:          oSubRel.Nome = "SubRelRubricasDescontosEmpresa"
11555:          Call Report1.AddSubRelatorio(oSubRel)
11560:          oSubRel = New CRRelMgr80.CRSubRelatorio
11565:          oSubRel.SeletionFormula = sSql
11570:          oSubRel.Nome = "SubRelRubricasBasesAuxiliaresEmpresa"
11575:          Call Report1.AddSubRelatorio(oSubRel)
11580:          sTitulo = sTitulo & "Empresa "
            ' Grouping by filial, with the same three subreports named for filial.
            Case 2
11585:          oSubRel = New CRRelMgr80.CRSubRelatorio
11590:          oSubRel.SeletionFormula = sSql
11595:          oSubRel.Nome = "SubRelRubricasProventosFilial"
11600:          Call Report1.AddSubRelatorio(oSubRel)
11605:          oSubRel = New CRRelMgr80.CRSubRelatorio
11610:          oSubRel.SeletionFormula = sSql
11615:          oSubRel.Nome = "SubRelRubricasDescontosFilial"
11620:          Call Report1.AddSubRelatorio(oSubRel)
11625:          oSubRel = New CRRelMgr80.CRSubRelatorio
11630:          oSubRel.SeletionFormula = sSql
11635:          oSubRel.Nome = "SubRelRubricasBasesAuxiliaresFilial"
11640:          Call Report1.AddSubRelatorio(oSubRel)
11645:          sTitulo = sTitulo & "Filial "
            ' Options 3 and 6 use the same lotação subreports and differ only in the title word
            ' and the OptQbr value sent.
            Case 3, 6
11650:          oSubRel = New CRRelMgr80.CRSubRelatorio
11655:          oSubRel.SeletionFormula = sSql
11660:          oSubRel.Nome = "SubRelRubricasProventosLotacao"
11665:          Call Report1.AddSubRelatorio(oSubRel)
11670:          oSubRel = New CRRelMgr80.CRSubRelatorio
11675:          oSubRel.SeletionFormula = sSql
11680:          oSubRel.Nome = "SubRelRubricasDescontosLotacao"
11685:          Call Report1.AddSubRelatorio(oSubRel)
11690:          oSubRel = New CRRelMgr80.CRSubRelatorio
11695:          oSubRel.SeletionFormula = sSql
11700:          oSubRel.Nome = "SubRelRubricasBasesAuxiliaresLotacao"
11705:          Call Report1.AddSubRelatorio(oSubRel)
11710:          If iOptQbr = 3 Then
                    ' Option 3 keeps iOptQbr at 3, so the report receives "OptQbr = 3".
                    sTitulo = sTitulo & "Lotação "
                Else
                    ' Option 6 is sent as 7. A checked button at index 6 gives "OptQbr = 7" while
                    ' still using the lotação subreports.
                    iOptQbr = 7
                    ' Title word for the time-based grouping.
                    sTitulo = sTitulo & "Time "
                End If
            ' Grouping by GPS, with the three GPS-named subreports.
            Case 4
11715:          oSubRel = New CRRelMgr80.CRSubRelatorio
11720:          oSubRel.SeletionFormula = sSql
11725:          oSubRel.Nome = "SubRelRubricasProventosGps"
11730:          Call Report1.AddSubRelatorio(oSubRel)
11735:          oSubRel = New CRRelMgr80.CRSubRelatorio
11740:          oSubRel.SeletionFormula = sSql
11745:          oSubRel.Nome = "SubRelRubricasDescontosGps"
11750:          Call Report1.AddSubRelatorio(oSubRel)
11755:          oSubRel = New CRRelMgr80.CRSubRelatorio
11760:          oSubRel.SeletionFormula = sSql
11765:          oSubRel.Nome = "SubRelRubricasBasesAuxiliaresGps"
11770:          Call Report1.AddSubRelatorio(oSubRel)
11775:          sTitulo = sTitulo & "GPS "
            ' Grouping by cost center. Index 0 or any other value matches no case, so no grouping
            ' subreports are added and no grouping word is added to the title. The employee
            ' subreports below are added in every case.
            Case 5
11780:          oSubRel = New CRRelMgr80.CRSubRelatorio
11785:          oSubRel.SeletionFormula = sSql
11790:          oSubRel.Nome = "SubRelRubricasProventosCentroCusto"
11795:          Call Report1.AddSubRelatorio(oSubRel)
11800:          oSubRel = New CRRelMgr80.CRSubRelatorio
11805:          oSubRel.SeletionFormula = sSql
11810:          oSubRel.Nome = "SubRelRubricasDescontosCentroCusto"
11815:          Call Report1.AddSubRelatorio(oSubRel)
11820:          oSubRel = New CRRelMgr80.CRSubRelatorio
11825:          oSubRel.SeletionFormula = sSql
11830:          oSubRel.Nome = "SubRelRubricasBasesAuxiliaresCentroCusto"
11835:          Call Report1.AddSubRelatorio(oSubRel)
11840:          sTitulo = sTitulo & "Centro de Custo "
11845:
        End Select
11850:  sSql = Replace(sSql, "{RUBRICA.RUBINDIMPRESSAO} in [4,5,6,7]", "{RUBRICA.RUBINDIMPRESSAO} in [2,3,6,7]")
11855:  oSubRel = New CRRelMgr80.CRSubRelatorio
11860:  oSubRel.SeletionFormula = sSql
11865:  oSubRel.Nome = "SubRelRubricasProventosColaborador"
11870:  Call Report1.AddSubRelatorio(oSubRel)
11875:  oSubRel = New CRRelMgr80.CRSubRelatorio
11880:  oSubRel.SeletionFormula = sSql
11885:  oSubRel.Nome = "SubRelRubricasDescontosColaborador"
11890:  Call Report1.AddSubRelatorio(oSubRel)
11895:  oSubRel = New CRRelMgr80.CRSubRelatorio
11900:  oSubRel.SeletionFormula = sSql
11905:  oSubRel.Nome = "SubRelRubricasBasesAuxiliaresColaborador"
11910:  Call Report1.AddSubRelatorio(oSubRel)
11915:  sTitulo = sTitulo & If(vFolha(1).CaracFolha <> 0, CR_fCaracFolhaLit(vFolha(1).CaracFolha, vFolha(1).TipoFolha), "")
11920:  sTituloSub = ""
11925:  sTituloSub = sTituloSub & "Competência: " & VB.Right(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet), 2) & "/" & VB.Left(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet), 4)
11930:  sTituloSub = sTituloSub & " - Folha: " & vFolha(1).TipoFolhaSecund & " - " & oModObj.CR_fGetNomeFolha(P_EmpTpFolha, vFolha(1).TipoFolhaSecund)
11935:  sTituloSub = sTituloSub & " - Vigência: " & vFolha(1).DtInicVigencia & " a " & vFolha(1).DtFimVigencia
11940:  Call Report1.SetFormula("OptTipoRelatorio = 1", 0)
11945:  Call Report1.SetFormula("OptQbr = " & Trim$(Str$(iOptQbr)), 1)
11950:  Call Report1.SetFormula("Titulo = '" & sTitulo & "'", 2)
11955:  Call Report1.SetFormula("TituloSub = '" & sTituloSub & "'", 3)
11960:  Call Report1.SetFormula("FolhasSelecionadas = '" & sFolhasSelecionadas & "'", 4)
11965:  Call Report1.SetFormula("MoedaAlternativa = '" & sMoedaAlternativa & "'", 5)
11970:  Call Report1.SetFormula("SubDivisaoIni = " & iSd1, 6)
11975:  Call Report1.SetFormula("SubDivisaoFim = " & iSd2, 7)
11980:  Call Report1.SetFormula("Cotacao = " & dCotacao, 8)
11985:  Call Report1.SetFormula("OptOrdem = " & sOrdem, 9)
        ' Reads the button directly instead of iOptQbr, so the option-6-to-7 change above does not
        ' affect this flag.
        If optQbr(6).Value Then
            ' Formula slot 10 is always set, to 1 for the time option here.
            Call Report1.SetFormula("I_PacRelTime= 1", 10)
        Else
            ' Set to 0 for every other grouping, so slot 10 never keeps a value from an earlier
            ' run.
            Call Report1.SetFormula("I_PacRelTime= 0", 10)
        End If
11990:  If Report1.Action(1) = False Then
11995:      oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
12000:
        End If
12005:
' Reached after a normal run, after a failed Action, and from the error handler. Either way the
' hourglass set before the report work is cleared. Early validation exits never set the hourglass
' and leave before this point.
NomeiaSaida:
12010:  Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
12015:  Exit Sub

' Shows the error number and description with Erl, which gives the last numbered label reached
' before the error. Then Resume NomeiaSaida clears the error state and restores the pointer.
TrataErro:
12025:  oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sImprime - Linha: " & Erl, 0)
12030:  Resume NomeiaSaida
    End Sub
End Class
