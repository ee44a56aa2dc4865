' Validates the print options on the form, copies the payroll rows ticked in grCot into parallel
' form-level arrays, and builds one record-selection formula for Report1. That formula combines
' company, branch, breakdown, payroll, date, person-type and access-restriction conditions. The
' method then picks the report file and subreports from the opRes, opCriQbr, opTpRes and
' chkQbrSbGrp options, fills the numbered report formulas, logs every subreport on to the data
' source and runs the report. When GPS retention by competence is enabled, GPS values are updated
' before the report is prepared and reinitialised afterwards at L0. Both the normal path and the
' error handler reach L0.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBRUN = VBLibrary.VBRUN

Partial Friend Class f76ResumosImpNew3
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Each validation failure shows a message, moves focus to the control at fault and leaves
    ''' before the hourglass is set or Report1 is changed. Report configuration therefore starts
    ''' only after every check has passed.
    ''' </summary>
    Private Sub sImprime()

        ' i, n and z are loop counters, and n is also reused to hold the InStr position of
        ' separators inside grid cells. R only receives the result of the error display calls.
        Dim i, R, n, z As Short
        Dim nj As Short

        Dim w_rel As String
        Dim P_Filtro As String
        Dim FiltroRestricao As String
        Dim wMaskImpFil As String = ""
        Dim wMaskImpCEI As String = ""
        Dim wQtdeMarcada As Short
        Dim wContLoop2 As Short
        Dim wTipoFolha As Short
        Dim wValorCot As Double
        Dim wFlUnic As Short
        ' These are Object so they can hold formatted date text or an empty string. When the
        ' custom date block does not run they stay Nothing, which VB compares equal to an empty
        ' string, so no ATS-date condition is built from them.
        Dim wDataInicio As Object
        Dim wDataFinal As Object
        Dim wTipoPessoa As String = ""
        Dim SubRelName As String
        Dim wLogOnServer As Boolean
        Dim w_nro_posicoes As Short
        Dim w_nro_posicoes_cc As Short
        Dim strUsaDoisFolhas As String = ""
        Dim strRelatP304 As String = ""

        ' These record which kinds of payroll were ticked: iZero becomes 1 when any ticked payroll
        ' has type 5, and iUm becomes 1 when any has another type. Together they decide which
        ' competence values are sent to the GPS update.
        Dim iZero As Short = 0
        Dim iUm As Short = 0

        ' lStrCompet and lStrAno2 hold the start and end competences as yyyymm integers, and
        ' lStr13Sal holds the start year followed by 13. The first two are kept after printing for
        ' the GPS reinitialisation at L0.
        Dim lStrAno2 As Integer
        Dim lStrCompet As Integer
        Dim lStr13Sal As Integer
        Dim lDoisFol As Boolean

        ' From here on, any runtime error jumps to L1. L1 shows the error and resumes at L0, so
        ' the GPS reinitialisation and the cursor reset still run.
        On Error GoTo L1

        ' A True result from CR_fValidaCompetencia rejects the start competence and stops
        ' printing. The end competence gets the same check next.
        If oLib.CR_fValidaCompetencia(Me.txeCompet(0).Text) Then
            oErr.CR_Msg(535, 16, "Crítica")
            Me.txeCompet(0).SetFocus()
            Exit Sub
        End If
        If oLib.CR_fValidaCompetencia(Me.txeCompet(1).Text) Then
            oErr.CR_Msg(535, 16, "Crítica")
            Me.txeCompet(1).SetFocus()
            Exit Sub
        End If

        ' Choosing the subdivided lotação structure requires a subdivision name. The position
        ' count fetched here later cuts sLotac to a prefix for the startswith filter and is sent
        ' as NroPosLot.
        If Me.opEstrLot(1).Value Then
            If Me.txSubDvLot.Text = "" Then
                oErr.CR_Msg(449, 16, "Crítica")
                Me.cmdPLst(1).SetFocus()
                Exit Sub
            Else
                w_nro_posicoes = oModObj.CR_f76LotacaoNroPosicoes(nroPrm)
            End If
        End If

        ' The cost-centre structure follows the same rule. w_nro_posicoes_cc later trims the typed
        ' cost-centre text for its startswith filter and feeds NroPosLot in the cost-centre
        ' branch.
        If Me.opEstrCC(1).Value = True Then
            If txSubDvCC.Text = "" Then
                oErr.CR_Msg(449, 16, "Crítica")
                Me.cmdPLst(5).SetFocus()
                Exit Sub
            Else
                w_nro_posicoes_cc = oModObj.CR_fNroPosCCu(nroPrmCC)
            End If
        End If

        ' A group name is required only when the detailed summary type and the group option are
        ' both chosen. In that case the group code replaces the rubric print-indicator condition
        ' in the filter.
        If Me.opTpRes(0).Value AndAlso Me.opGrupo(1).Value Then
            If VB.Trim(Me.txDenomGrupo.Text) = "" Then
                oErr.CR_Msg(24, 16, "Crítica")
                Me.cmdPLst(6).SetFocus()
                Exit Sub
            End If
        End If

        'pel 171292
        If oModObj.CR_fGetMascEdicao(4, "global", CgcMask, CgcFormat) > 0 Then
            ' Any positive return from the edit-mask lookup aborts printing. The mask loops below
            ' read CgcFormat, which was passed to this call, and CeiFormat, which is passed to the
            ' next one.
            oErr.CR_Msg(30, 16, "Crítica")
            Exit Sub
        End If

        'pel 171292
        If oModObj.CR_fGetMascEdicao(5, "global", CeiMask, CeiFormat) > 0 Then
            oErr.CR_Msg(31, 16, "Crítica")
            Exit Sub
        End If

        ' Converts the edit format into a print mask. Each "@" becomes "X", each backslash is
        ' dropped while the character after it is kept, and other characters are copied. Scanning
        ' stops at the first space or after 30 characters. Example: "@@.@@@\/@@@@" becomes
        ' "XX.XXX/XXXX", which is later sent as maskImpFilial.
        For n = 1 To 30
            If Mid(CgcFormat, n, 1) = " " Then Exit For

            If Mid(CgcFormat, n, 1) = "@" Then
                wMaskImpFil = wMaskImpFil & "X"
            Else
                If Mid(CgcFormat, n, 1) <> "\" Then

                    wMaskImpFil = wMaskImpFil & Mid(CgcFormat, n, 1)
                End If
            End If
        Next n

        ' The same conversion is applied to the CEI format, producing wMaskImpCEI for the
        ' maskImpCEI formula. Both masks are sent to the report only in the GPS breakdown branch.
        For n = 1 To 30
            If Mid(CeiFormat, n, 1) = " " Then Exit For

            If Mid(CeiFormat, n, 1) = "@" Then
                wMaskImpCEI = wMaskImpCEI & "X"
            Else
                If Mid(CeiFormat, n, 1) <> "\" Then
                    wMaskImpCEI = wMaskImpCEI & Mid(CeiFormat, n, 1)
                End If
            End If
        Next n

        ' Data rows run from 1 to Rows-1, so row 0 is never examined. A row counts as ticked when
        ' its column-2 cell picture is the same object as picOk.Picture; "Is" compares references,
        ' not image contents.
        nj = Me.grCot.Rows - 1

        wQtdeMarcada = 0
        For n = 1 To nj
            Me.grCot.Row = n
            Me.grCot.Col = 2

            If Me.grCot.CellPicture Is Me.picOk.Picture Then
                wQtdeMarcada = wQtdeMarcada + 1
            End If
        Next n

        ' Every array is sized to the ticked count, and filling starts at index 1, so element 0
        ' stays unused. UBound later equals the number of ticked payrolls. With nothing ticked the
        ' arrays hold only element 0 and the method exits further down.
        ReDim vtCodFolha(wQtdeMarcada)
        ReDim vtCompetencia(wQtdeMarcada)
        ReDim vtDtInicVigencia(wQtdeMarcada)
        ReDim vtDtFimVigencia(wQtdeMarcada)
        ReDim vtTpFol(wQtdeMarcada)
        ReDim vtCaracFolha(wQtdeMarcada)

        ' The counter is reset and reused as a 1-based write index during a second pass over the
        ' same rows. This keeps all six arrays aligned position by position.
        wQtdeMarcada = 0

        For i = 1 To nj
            Me.grCot.Row = i
            Me.grCot.Col = 2

            If Me.grCot.CellPicture Is Me.picOk.Picture Then
                wQtdeMarcada = wQtdeMarcada + 1
                Me.grCot.Col = 0
                ' The payroll code is the text before the first dot joined to the last two
                ' characters; for example "12.03" becomes "1203". The cell needs a dot: without
                ' one, Left receives a negative length and the error path is taken.
                n = InStr(Me.grCot.Text, ".")
                vtCodFolha(wQtdeMarcada) = VB.Left(Me.grCot.Text, n - 1) & VB.Right(Me.grCot.Text, 2)
                Me.grCot.Col = 3
                ' The competence is the text before the slash joined to its last two characters;
                ' for example "2011/05" gives "201105". This value is written unquoted into the
                ' fihDataCompet comparison.
                n = InStr(Me.grCot.Text, "/")
                vtCompetencia(wQtdeMarcada) = VB.Left(Me.grCot.Text, n - 1) & VB.Right(Me.grCot.Text, 2)
                Me.grCot.Col = 4
                vtDtInicVigencia(wQtdeMarcada) = Me.grCot.Text
                Me.grCot.Col = 5
                vtDtFimVigencia(wQtdeMarcada) = Me.grCot.Text
                ' Column 6 is made current before the type lookup so that CR_fCaracFolhaNum reads
                ' that column's text along with the type just found.
                Me.grCot.Col = 6
                wTipoFolha = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, (VB.Trim(vtCodFolha(wQtdeMarcada))))
                vtTpFol(wQtdeMarcada) = wTipoFolha
                If wTipoFolha = 5 Then ' 5 - 13º salário
                    iZero = 1
                Else
                    iUm = 1
                End If
                vtCaracFolha(wQtdeMarcada) = CR_fCaracFolhaNum(Me.grCot.Text, wTipoFolha)

            End If

        Next i

        ' Printing stops when no payroll is ticked. FlUnic tells the report whether exactly one
        ' payroll was chosen (1) or several (0).
        If wQtdeMarcada = 0 Then
            oErr.CR_Msg(267, 16, "Crítica")
            Exit Sub
        ElseIf wQtdeMarcada = 1 Then
            wFlUnic = 1
        Else
            wFlUnic = 0
        End If

        ' A default factor of 1 leaves amounts unchanged when no index code is given.
        wValorCot = 1.0#

        ' With an index code entered, the date, value, multiplier and divisor must all be filled.
        ' The factor is value × multiplier ÷ divisor, so 2.5 × 10 ÷ 5 gives 5, and it reaches the
        ' report as the Cotacao formula.
        If VB.Trim(txCodIndic.Text) <> "" Then  'Prg 027630 - C2000007031

            If Not VBLibrary.VB6Methods.IsDate6(Me.txeDataCotac.Text) Or VB.Trim(Me.txValorCotac.Text) = "" _
                Or VB.Trim(Me.txMultiplCotac.Text) = "" Or VB.Trim(Me.txDivisCotac.Text) = "" Then

                oErr.CR_Msg(273, 64, "Crítica")
                cmdCotacao.SetFocus()
                Exit Sub
            Else
                wValorCot = (CDbl(txValorCotac.Text) * CDbl(txMultiplCotac.Text)) / CDbl(txDivisCotac.Text)
            End If

        End If

        'PRG:035989
        If CR77LibLogin.HSIS.CustomID = "CST0007" Then
            ' Only for this CustomID is the ATS processing period checked. Each filled date must
            ' parse, both dates or neither must be given, and a negative day difference from start
            ' to end is rejected.
            If VB.Trim(Me.txeDataInicio.Text) <> "" Then
                If Not VBLibrary.VB6Methods.IsDate6(VB.Trim(txeDataInicio.FormattedText)) Then
                    oErr.CR_Msg(22, 64, "Crítica")
                    Me.txeDataInicio.SetFocus()
                    Exit Sub
                End If
            End If
            If VB.Trim(Me.txeDataFinal.Text) <> "" Then
                If Not VBLibrary.VB6Methods.IsDate6(VB.Trim(txeDataFinal.FormattedText)) Then
                    oErr.CR_Msg(22, 64, "Crítica")
                    Me.txeDataFinal.SetFocus()
                    Exit Sub
                End If
            End If

            If VB.Trim(Me.txeDataInicio.Text) <> "" And VB.Trim(Me.txeDataFinal.Text) = "" Then
                oErr.CR_Msg(22, 64, "Crítica")
                Me.txeDataFinal.SetFocus()
                Exit Sub
            End If

            If VB.Trim(Me.txeDataInicio.Text) = "" And VB.Trim(Me.txeDataFinal.Text) <> "" Then
                oErr.CR_Msg(22, 64, "Crítica")
                Me.txeDataInicio.SetFocus()
                Exit Sub
            End If

            If VB.Trim(Me.txeDataInicio.Text) <> "" Then
                If VBLibrary.VB6VariantMethods.DateDiff6("d", Me.txeDataInicio.FormattedText, Me.txeDataFinal.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                    oErr.CR_Msg(238, 16, "Crítica")
                    Me.txeDataInicio.SetFocus()
                    Exit Sub
                End If
            End If

            ' The formatted texts are kept for the fihDataInicioATS range and for the DataProc
            ' heading. Empty strings mean no period was given.
            If VB.Trim(Me.txeDataInicio.Text) <> "" Then
                wDataInicio = Me.txeDataInicio.FormattedText
                wDataFinal = Me.txeDataFinal.FormattedText
            Else
                wDataInicio = ""
                wDataFinal = ""
            End If
        End If

        ' Payment dates follow the same rules: each filled date must be valid, both or neither
        ' must be given, and the start may not come after the end. The range condition is added
        ' later only when both dates parse.
        If VB.Trim(Me.txDataPgto(0).Text) <> "" Then
            If Not VBLibrary.VB6Methods.IsDate6(VB.Trim(txDataPgto(0).FormattedText)) Then
                oErr.CR_Msg(22, 64, "Crítica")
                Me.txDataPgto(0).SetFocus()
                Exit Sub
            End If
        End If

        If VB.Trim(Me.txDataPgto(1).Text) <> "" Then
            If Not VBLibrary.VB6Methods.IsDate6(VB.Trim(txDataPgto(1).FormattedText)) Then
                oErr.CR_Msg(22, 64, "Crítica")
                Me.txDataPgto(1).SetFocus()
                Exit Sub
            End If
        End If

        If VB.Trim(Me.txDataPgto(0).Text) <> "" And VB.Trim(Me.txDataPgto(1).Text) = "" Then
            oErr.CR_Msg(22, 64, "Crítica")
            Me.txDataPgto(1).SetFocus()
            Exit Sub
        End If

        If VB.Trim(Me.txDataPgto(0).Text) = "" And VB.Trim(Me.txDataPgto(1).Text) <> "" Then
            oErr.CR_Msg(22, 64, "Crítica")
            Me.txDataPgto(0).SetFocus()
            Exit Sub
        End If

        If VB.Trim(Me.txDataPgto(0).Text) <> "" Then
            If VBLibrary.VB6VariantMethods.DateDiff6("d", Me.txDataPgto(0).FormattedText, Me.txDataPgto(1).FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                oErr.CR_Msg(238, 16, "Crítica")
                Me.txDataPgto(0).SetFocus()
                Exit Sub
            End If
        End If

        ' GPS values are recomputed before printing only in two cases: opRes(0) with opTpRes(0),
        ' or opRes(2) with opTpRes(0) and opCriQbr(1). Characters 1–4 and 6–7 of each competence
        ' form the number, so "2011/03" and "2011/05" give 201103 and 201105. Both are 0 when no
        ' payroll of another type than 5 was ticked.
        If F_REM.F_Opcoes.RetencaoGpsCompet Then
            If (Me.opRes(0).Value And Me.opTpRes(0).Value) Or _
                (Me.opRes(2).Value And Me.opTpRes(0).Value And Me.opCriQbr(1).Value) Then
                If iUm = 1 Then
                    lStrCompet = CInt(Val(VB.Mid(Me.txeCompet(0).Text, 1, 4) & VB.Mid(Me.txeCompet(0).Text, 6, 2)))
                    lStrAno2 = CInt(Val(VB.Mid(Me.txeCompet(1).Text, 1, 4) & VB.Mid(Me.txeCompet(1).Text, 6, 2)))
                Else
                    lStrCompet = 0
                    lStrAno2 = 0
                End If

                ' When any type-5 payroll is ticked, this value is the start year followed by 13,
                ' so 2011 gives 201113. Otherwise it is 0.
                If iZero = 1 Then
                    lStr13Sal = CInt(Val(VB.Mid(Me.txeCompet(0).Text, 1, 4) & "13"))
                Else
                    lStr13Sal = 0
                End If

                ' optOpc(3) passes an empty company code, the same choice that later drops the
                ' company condition from the filter. A False return exits before L0, so the
                ' reinitialisation is skipped along with the report.
                If Me.optOpc(3).Value Then
                    If Not oModObj.CR_f76AtualizaValoresGPS("", lStrCompet, lStrAno2, lStr13Sal) Then
                        Exit Sub
                    End If
                Else
                    If Not oModObj.CR_f76AtualizaValoresGPS(CR77LibLogin.HSIS.CodEmpresa, lStrCompet, lStrAno2, lStr13Sal) Then
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' Report configuration starts here. The default cursor is restored at the end of the L0
        ' block.
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' SubreportToChange is emptied so that the LogOnServer call below applies to the main
        ' report. The earlier subreport list is cleared before new subreports are attached further
        ' down.
        Call CR_s77SetRPreviewDim(Me.Report1, Me.Caption)
        Me.Report1.SubreportToChange = ""
        Me.Report1.ClearSubRelatorios()

        Me.Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        ' The filter starts with the company condition unless optOpc(3) is chosen. It then limits
        ' payroll types and rubrics to the parameter company or to a blank company code, so rows
        ' shared under an empty code also match.
        P_Filtro = ""
        If Not Me.optOpc(3).Value Then
            P_Filtro = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "'" & " AND "
        End If

        P_Filtro = P_Filtro & "{TIPOFOLHA.tflCodEmpresa} in ['" & P_EmpTpFolha & "', '']"

        ' For the detailed type without a group, rubrics are limited to print indicators 4 to 7.
        ' With a group they are limited to the group code in wgCodGrupo, which is inserted
        ' unquoted.
        If Me.opTpRes(0).Value Then 'prm 3051 06
            P_Filtro = P_Filtro & " and {RUBRICA.rubCodEmpresa} in ['" & P_EmpRubrica & "', '']"
            If Me.opGrupo(0).Value Then
                P_Filtro = P_Filtro & " and {RUBRICA.RUBINDIMPRESSAO} in [4,5,6,7]"
            Else
                P_Filtro = P_Filtro & " and {GRUPAMENTO_RUBRICA.grrCodGrupo} = " & wgCodGrupo
            End If
        Else
            P_Filtro = P_Filtro & " and {GRUPAMENTO_RUBRICA.grrCodEmpresa} in ['" & P_EmpRubrica & "', '']"
        End If

        'Prg 014312 - c...2000004858
        If Me.optOpc(1).Value Then
            ' The branch number comes from the ItemData of the selected combo entry, not from its
            ' text. Under optOpc(2), each breakdown also fixes the branch and adds one more
            ' condition: a lotação list or prefix, a GPS list, a cost-centre list or prefix, a
            ' result centre, or a GPS code.
            P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & Me.cbFilial.get_ItemData(cbFilial.ListIndex)  'pel 28049 2000004858
        Else
            If Me.optOpc(2).Value Then
                If Me.opCriQbr(0).Value Then
                    If Me.opEstrLot(0).Value Then
                        'pel 28049 2000004858
                        P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & Me.cbFilial.get_ItemData(cbFilial.ListIndex)
                        P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihCodLotacao} IN [" & sLotacAcm & "]"
                    Else
                        P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & Me.cbFilial.get_ItemData(cbFilial.ListIndex)
                        ' The subdivided structure compares only the first w_nro_posicoes
                        ' characters of sLotac. With 4 positions, "01020304" becomes startswith
                        ' '0102'.
                        P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihCodLotacao} startswith " & VB.Chr(39) & VB.Left(sLotac, w_nro_posicoes) & VB.Chr(39)
                    End If
                Else
                    If Me.opCriQbr(1).Value Then
                        'pel 28049 2000004858
                        P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & Me.cbFilial.get_ItemData(cbFilial.ListIndex)
                        P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihCodGrps} IN [" & sGPSAcm & "]"
                    Else
                        If Me.opCriQbr(2).Value Then
                            'Prg 011641 - C...2000001456
                            If Me.opEstrCC(0).Value Then
                                P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & Me.cbFilial.get_ItemData(cbFilial.ListIndex)
                                P_Filtro = P_Filtro & " AND {MAPA_CUSTO.mapCodCentroCusto} IN [" & sCCustAcm & "]"
                            Else
                                P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & Me.cbFilial.get_ItemData(cbFilial.ListIndex)
                                ' Each single quote in the typed text is doubled before it is
                                ' placed inside the quoted literal. This way a name with an
                                ' apostrophe does not end the string early.
                                P_Filtro = P_Filtro & " AND {MAPA_CUSTO.mapCodCentroCusto} startswith " & VB.Chr(39) & Replace(VB.Left(Me.txNomeCentroCusto.Text, w_nro_posicoes_cc), "'", "''") & VB.Chr(39)
                            End If
                        Else
                            If Me.opCriQbr(3).Value Then
                                P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & Me.cbFilial.get_ItemData(cbFilial.ListIndex)
                                P_Filtro = P_Filtro & " AND {CENTRO_RESULTADO.crsCodCentroResultado} IN ['" & Replace(Me.txNomeCentroCusto.Text, "'", "''") & "']"
                            Else
                                If Me.opCriQbr(4).Value Then 'ATS/Resultados Separados/Grupamento
                                    P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & Me.cbFilial.get_ItemData(cbFilial.ListIndex)
                                    P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihCodGrps} IN ['" & Replace(Me.txNomeCentroCusto.Text, "'", "''") & "']"
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        'prm 3051 05 - inicio
        For wContLoop2 = 1 To VBLibrary.VB6ArrayMethods.UBound6(vtCodFolha, 1)
            ' Each ticked payroll becomes one parenthesised group of conditions. The first group
            ' also opens an outer parenthesis after AND, and later groups join with OR. Two
            ' payrolls give " AND ((A) OR (B))", which keeps the ORs inside the AND chain.
            If wContLoop2 = 1 Then
                P_Filtro = P_Filtro & " AND (({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtCodFolha(wContLoop2) & "'"
                P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihDataCompet} = " & vtCompetencia(wContLoop2)
                ' Payrolls of type 2 are matched without validity dates; all other types must also
                ' match the start and end of validity. Dates are written as Date(year,month,day),
                ' so the filter text does not depend on regional date format.
                If vtTpFol(wContLoop2) <> 2 Then
                    'Prg 011671 - C...2000001271
                    P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} = " & "Date(" & VB.Year(CDate(vtDtInicVigencia(wContLoop2))) & "," & VB.Month(CDate(vtDtInicVigencia(wContLoop2))) & "," & VB.Day(CDate(vtDtInicVigencia(wContLoop2))) & ")"
                    P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihDtFimVigencia} = " & "Date(" & VB.Year(CDate(vtDtFimVigencia(wContLoop2))) & "," & VB.Month(CDate(vtDtFimVigencia(wContLoop2))) & "," & VB.Day(CDate(vtDtFimVigencia(wContLoop2))) & ")"
                End If
                P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & vtCaracFolha(wContLoop2) & ")"
            Else
                P_Filtro = P_Filtro & " OR ({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtCodFolha(wContLoop2) & "'"
                P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihDataCompet} = " & vtCompetencia(wContLoop2)
                If vtTpFol(wContLoop2) <> 2 Then
                    'Prg 011671 - C...2000001271
                    P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} = " & "Date(" & VB.Year(CDate(vtDtInicVigencia(wContLoop2))) & "," & VB.Month(CDate(vtDtInicVigencia(wContLoop2))) & "," & VB.Day(CDate(vtDtInicVigencia(wContLoop2))) & ")"
                    P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihDtFimVigencia} = " & "Date(" & VB.Year(CDate(vtDtFimVigencia(wContLoop2))) & "," & VB.Month(CDate(vtDtFimVigencia(wContLoop2))) & "," & VB.Day(CDate(vtDtFimVigencia(wContLoop2))) & ")"
                End If
                P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & vtCaracFolha(wContLoop2) & ")"
            End If
        Next wContLoop2

        ' The outer parenthesis is closed only when at least one group was written, which keeps
        ' the brackets balanced.
        If VBLibrary.VB6ArrayMethods.UBound6(vtCodFolha, 1) > 0 Then
            P_Filtro = P_Filtro & ")"
        End If
        'prm 3051 05 - final

        'Prg 011671 - C...2000001271
        If wDataInicio <> "" Then
            ' The ATS start date is matched with the inclusive "in Date(...) to Date(...)" range
            ' form. This runs only when the custom period was filled.
            P_Filtro = P_Filtro & " AND {FICHAFINANC_HEADER.fihDataInicioATS} in " & "Date(" & VB.Year(CDate(wDataInicio)) & "," & VB.Month(CDate(wDataInicio)) & "," & VB.Day(CDate(wDataInicio)) & ") to  " & "Date(" & VB.Year(CDate(wDataFinal)) & "," & VB.Month(CDate(wDataFinal)) & "," & VB.Day(CDate(wDataFinal)) & ")"

        End If

        'prm 85224 - TipoPessoa
        If Me.lstTipoPessoa.SelCount > 0 Then
            ' Each selected entry contributes its first two characters in quotes followed by ", ",
            ' and the last two characters are then cut off. Picking "01 ..." and "03 ..." gives
            ' "'01', '03'". The condition is left out when every entry is selected, since it would
            ' exclude nothing.
            For n = 0 To lstTipoPessoa.ListCount - 1
                If Me.lstTipoPessoa.Selected(n) Then
                    wTipoPessoa = wTipoPessoa & "'" & VB.Left(Me.lstTipoPessoa.List(n), 2) & "', "
                End If
            Next n
            wTipoPessoa = VB.Left(wTipoPessoa, VBLibrary.VB6Methods.Len6(wTipoPessoa) - 2)

            If Me.lstTipoPessoa.SelCount <> Me.lstTipoPessoa.ListCount Then
                P_Filtro = P_Filtro & " AND "
                P_Filtro = P_Filtro & "{FICHAFINANC_HEADER.fihTipoPessoa} IN [" & wTipoPessoa & "]"
            End If
        End If

        ' The user's access-restriction text is built for the branch and lotação fields and
        ' appended as returned, with no connector added here.
        FiltroRestricao = CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", oModObj.CR_TipoRestricao)
        P_Filtro = P_Filtro & FiltroRestricao

        'prm 16234 006
        If (oLib.CR_fIsDate(Me.txDataPgto(0).FormattedText) And oLib.CR_fIsDate(Me.txDataPgto(1).FormattedText)) Then
            ' The payment range is inclusive at both ends, and the pair of comparisons is wrapped
            ' in its own parentheses.
            P_Filtro = P_Filtro & " AND (" & "{FICHAFINANC_HEADER.fihDataPagto}" & " >= " & "Date(" & VB.Year(CDate(Me.txDataPgto(0).FormattedText)) & "," & VB.Month(CDate(Me.txDataPgto(0).FormattedText)) & "," & VB.Day(CDate(Me.txDataPgto(0).FormattedText)) & ")"
            P_Filtro = P_Filtro & " AND " & "{FICHAFINANC_HEADER.fihDataPagto}" & " <= " & "Date(" & VB.Year(CDate(Me.txDataPgto(1).FormattedText)) & "," & VB.Month(CDate(Me.txDataPgto(1).FormattedText)) & "," & VB.Day(CDate(Me.txDataPgto(1).FormattedText)) & "))"
        End If

        ' The finished filter drives the main report, and every subreport attached below receives
        ' the same text.
        Me.Report1.SelectionFormula = P_Filtro
        ' The second argument of SetFormula is a fixed slot number. Each formula name keeps the
        ' same slot everywhere, from 0 for the company name up to 20. Slots that a branch does not
        ' need are not assigned in that branch.
        Me.Report1.SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 0)
        'prm 85224 - TipoPessoa
        If txeCompet(0).Text = txeCompet(1).Text Then
            ' The heading shows one competence when start equals end, and "start a end" otherwise.
            ' Selected person types are appended with their quotes removed, for example "2011/05
            ' (TP: 01, 03)".
            If Me.lstTipoPessoa.SelCount > 0 Then
                Me.Report1.SetFormula("DataCompet= '" & Me.txeCompet(0).Text & " (TP: " & Replace(wTipoPessoa, "'", "") & ")'", 1)
            Else
                Me.Report1.SetFormula("DataCompet= '" & Me.txeCompet(0).Text & "'", 1)
            End If
        Else
            If Me.lstTipoPessoa.SelCount > 0 Then
                Me.Report1.SetFormula("DataCompet= '" & Me.txeCompet(0).Text & " a " & Me.txeCompet(1).Text & " (TP: " & Replace(wTipoPessoa, "'", "") & ")'", 1)
            Else
                Me.Report1.SetFormula("DataCompet= '" & Me.txeCompet(0).Text & " a " & Me.txeCompet(1).Text & "'", 1)
            End If
        End If

        ' The conversion factor passes through CR_DesformatVlr before it goes into the formula
        ' text.
        Me.Report1.SetFormula("Cotacao= " & oLib.CR_DesformatVlr(wValorCot), 2)
        Me.Report1.SetFormula("FlUnic= " & wFlUnic, 3)

        'Prg 013144 c...2000003155
        If Me.opRes(0).Value Then
            ' The report file is chosen by opRes first, then by the breakdown, then by opTpRes(0)
            ' and chkQbrSbGrp. The short code passed to CR_f76MontaNomeExterno becomes
            ' ReportFileName. Without opTpRes(0), no subreports are attached.
            If Me.opTpRes(0).Value Then
                If Me.opGrupo(1).Value Then
                    Me.Report1.SetFormula("DenomGrupo= '" & Me.txDenomGrupo.Text & "'", 4)
                End If

                If (Me.chkQbrSbGrp.Value = 0) Then
                    Me.Report1.ReportFileName = CR_f76MontaNomeExterno("rrrsem")
                    ' Each branch block declares its own sr and sr2. Every subreport gets its name
                    ' and the same selection formula before being attached.
                    Dim sr As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                    sr.SeletionFormula = P_Filtro
                    sr.Nome = "SitColabE"
                    Me.Report1.AddSubRelatorio(sr)
                Else
                    Me.Report1.ReportFileName = CR_f76MontaNomeExterno("rrrseg")
                    Dim sr As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                    sr.SeletionFormula = P_Filtro
                    sr.Nome = "SitColabE"
                    Me.Report1.AddSubRelatorio(sr)
                End If
            Else
                Me.Report1.ReportFileName = CR_f76MontaNomeExterno("rrrsie")
            End If
        Else
            If Me.opRes(1).Value Then
                If Me.opTpRes(0).Value Then
                    If Me.opGrupo(1).Value Then
                        Me.Report1.SetFormula("DenomGrupo= '" & Me.txDenomGrupo.Text & "'", 4)
                    End If

                    'prm 40396
                    If CR77LibLogin.HSIS.CustomID = "CST0024" Then
                        ' For this CustomID the report also receives P_sParEmp500 in upper case as
                        ' ImpNomeFilial. The same assignment is repeated in each breakdown that
                        ' prints per branch.
                        Me.Report1.SetFormula("ImpNomeFilial= '" & UCase(P_sParEmp500) & "'", 5)
                    End If

                    If (Me.chkQbrSbGrp.Value = 0) Then
                        Me.Report1.ReportFileName = CR_f76MontaNomeExterno("rrrsfl")
                        Dim sr As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                        sr.SeletionFormula = P_Filtro
                        sr.Nome = "SitColabF"
                        Me.Report1.AddSubRelatorio(sr)
                        Dim sr2 As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                        sr2.SeletionFormula = P_Filtro
                        sr2.Nome = "SitColabE"
                        Me.Report1.AddSubRelatorio(sr2)
                    Else
                        Me.Report1.ReportFileName = CR_f76MontaNomeExterno("rrrsfg")
                        Dim sr As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                        sr.SeletionFormula = P_Filtro
                        sr.Nome = "SitColabF"
                        Me.Report1.AddSubRelatorio(sr)
                        Dim sr2 As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                        sr2.SeletionFormula = P_Filtro
                        sr2.Nome = "SitColabE"
                        Me.Report1.AddSubRelatorio(sr2)
                    End If
                Else
                    Me.Report1.ReportFileName = CR_f76MontaNomeExterno("rrrsif")
                End If
            Else
                If Me.opCriQbr(0).Value Then
                    If Me.opTpRes(0).Value Then
                        If Me.opGrupo(1).Value Then
                            Me.Report1.SetFormula("DenomGrupo= '" & Me.txDenomGrupo.Text & "'", 4)
                        End If

                        If CR77LibLogin.HSIS.CustomID = "CST0024" Then
                            Me.Report1.SetFormula("ImpNomeFilial= '" & UCase(P_sParEmp500) & "'", 5)
                        End If

                        '*--- Com ou sem quebra de pagina conforme opção do usuário ---*
                        If (Me.chkPaginaNova.Value = 0) Then
                            ' chkPaginaNova maps 0 or 1 directly into QbrPag in slot 6. Each
                            ' breakdown branch repeats this assignment.
                            Report1.SetFormula("QbrPag= 0", 6)
                        Else
                            Report1.SetFormula("QbrPag= 1", 6)
                        End If

                        If (Me.chkQbrSbGrp.Value = 0) Then
                            'prg 007991 inicio - relatório expandido CST0187
                            If CR77LibLogin.HSIS.CustomID <> "CST0187" Then
                                w_rel = CR_f76MontaNomeExterno("rrrslt")
                            Else
                                w_rel = CR_f76MontaNomeExterno("rrrsll")
                            End If
                            Me.Report1.ReportFileName = w_rel
                            ' lDoisFol starts as True, so subreports are attached unless the
                            ' CustomID case below turns it off.
                            lDoisFol = True

                            Select Case CR77LibLogin.HSIS.CustomID
                                Case "CST0021" 'prm 8530 013 - Foi necessário acrescentar esse EndSelect.
                                    lDoisFol = False
                                    ' For this CustomID, two parameters are read. If either one is
                                    ' non-blank and appears, ignoring case, inside the report file
                                    ' name, lDoisFol becomes False and no subreport is attached.
                                    ' Blank parameters leave it True. The second parameter is
                                    ' checked only when the first left lDoisFol True.
                                    wLogOnServer = oFAD.CR_fGetParamGEF(1, CR77LibLogin.HSIS.CodEmpresa, 0, 31, strUsaDoisFolhas)
                                    wLogOnServer = oFAD.CR_fGetParamGEF(0, "", 0, 5, strRelatP304)

                                    If VB.Trim(strUsaDoisFolhas) <> "" Then
                                        If InStr(1, UCase(w_rel), UCase(strUsaDoisFolhas)) = 0 Then
                                            lDoisFol = True
                                        Else
                                            lDoisFol = False
                                        End If
                                    Else
                                        lDoisFol = True
                                    End If

                                    If lDoisFol = True Then
                                        If VB.Trim(strRelatP304) <> "" Then
                                            If InStr(1, UCase(w_rel), UCase(strRelatP304)) = 0 Then
                                                lDoisFol = True
                                            Else
                                                lDoisFol = False
                                            End If
                                        Else
                                            lDoisFol = True
                                        End If
                                    End If
                            End Select

                            'prg 007991 - fim
                            If CR77LibLogin.HSIS.CustomID <> "CST0187" Then
                                Dim sr As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                sr.SeletionFormula = P_Filtro

                                sr.Nome = "SitColabL"
                                ' The subreport objects are always created, but each is attached
                                ' only while lDoisFol holds.
                                If lDoisFol Then
                                    Me.Report1.AddSubRelatorio(sr)
                                End If
                                Dim sr2 As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                sr2.SeletionFormula = P_Filtro
                                sr2.Nome = "SitColabE"
                                If lDoisFol Then
                                    Me.Report1.AddSubRelatorio(sr2)
                                End If
                            Else
                                Dim sr As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                sr.SeletionFormula = P_Filtro
                                sr.Nome = "Filial"
                                If lDoisFol Then
                                    Me.Report1.AddSubRelatorio(sr)
                                End If
                                Dim sr2 As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                sr2.SeletionFormula = P_Filtro
                                sr2.Nome = "Empresa"
                                If lDoisFol Then
                                    Me.Report1.AddSubRelatorio(sr2)
                                End If
                                Dim sr3 As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                sr3.SeletionFormula = P_Filtro
                                sr3.Nome = "SitColabL"
                                If lDoisFol Then
                                    Me.Report1.AddSubRelatorio(sr3)
                                End If
                                Dim sr4 As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                sr4.SeletionFormula = P_Filtro
                                sr4.Nome = "SitColabE"
                                If lDoisFol Then
                                    Me.Report1.AddSubRelatorio(sr4)
                                End If
                            End If
                        Else
                            Me.Report1.ReportFileName = CR_f76MontaNomeExterno("rrrslg")

                            Dim sr As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                            sr.SeletionFormula = P_Filtro
                            sr.Nome = "SitColabL"
                            Me.Report1.AddSubRelatorio(sr)
                            Dim sr2 As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                            sr2.SeletionFormula = P_Filtro
                            sr2.Nome = "SitColabE"
                            Me.Report1.AddSubRelatorio(sr2)
                        End If
                    Else
                        Me.Report1.ReportFileName = CR_f76MontaNomeExterno("rrrsil")
                    End If

                    If Me.opEstrLot(0).Value Then
                        ' For the lotação structure, EstrLot is 1 for the flat layout. For the
                        ' subdivided layout it is 2, and the position count and subdivision name
                        ' are also sent so the report can group by prefix.
                        Me.Report1.SetFormula("EstrLot= 1", 7)
                    Else
                        Me.Report1.SetFormula("EstrLot= 2", 7)
                        Me.Report1.SetFormula("NroPosLot= " & w_nro_posicoes, 8)
                        Me.Report1.SetFormula("NomeEstrLot= '" & Me.txSubDvLot.Text & "'", 9)
                    End If
                Else
                    If Me.opCriQbr(1).Value Then
                        If Me.opTpRes(0).Value Then
                            If Me.opGrupo(1).Value Then
                                Me.Report1.SetFormula("DenomGrupo= '" & Me.txDenomGrupo.Text & "'", 4)
                            End If

                            '*--- Com ou sem quebra de pagina conforme opção do usuário ---*
                            If (Me.chkPaginaNova.Value = 0) Then
                                Report1.SetFormula("QbrPag= 0", 6)
                            Else
                                Report1.SetFormula("QbrPag= 1", 6)
                            End If

                            'Prg 013144 c...2000003155
                            If (Me.chkQbrSbGrp.Value = 0) Then
                                ' The GPS breakdown attaches "SitColabG" and "SitColabE" in both
                                ' variants; only the report file changes with chkQbrSbGrp.
                                Me.Report1.ReportFileName = CR_f76MontaNomeExterno("rrrsgr")
                                Dim sr As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                sr.SeletionFormula = P_Filtro
                                sr.Nome = "SitColabG"
                                Me.Report1.AddSubRelatorio(sr)
                                Dim sr2 As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                sr2.SeletionFormula = P_Filtro
                                sr2.Nome = "SitColabE"
                                Me.Report1.AddSubRelatorio(sr2)
                            Else
                                Me.Report1.ReportFileName = CR_f76MontaNomeExterno("rrrsgg")
                                Dim sr As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                sr.SeletionFormula = P_Filtro
                                sr.Nome = "SitColabG"
                                Me.Report1.AddSubRelatorio(sr)
                                Dim sr2 As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                sr2.SeletionFormula = P_Filtro
                                sr2.Nome = "SitColabE"
                                Me.Report1.AddSubRelatorio(sr2)
                            End If
                        Else
                            Me.Report1.ReportFileName = CR_f76MontaNomeExterno("rrrsig")
                        End If

                        ' Only the GPS breakdown sends the filial and CEI print masks built at the
                        ' start of the method.
                        Me.Report1.SetFormula("maskImpFilial= '" & wMaskImpFil & "'", 10)
                        Me.Report1.SetFormula("maskImpCEI= '" & wMaskImpCEI & "'", 11)
                    Else
                        'Prg 011641 - C...2000001456
                        If Me.opCriQbr(2).Value Then
                            ' Unlike the other breakdowns, this cost-centre branch does not test
                            ' opTpRes(0). Its subreports and formulas are therefore set for either
                            ' summary type.
                            If Me.opGrupo(1).Value Then
                                Me.Report1.SetFormula("DenomGrupo= '" & Me.txDenomGrupo.Text & "'", 4)
                            End If

                            'prm 40396
                            If CR77LibLogin.HSIS.CustomID = "CST0024" Then
                                Me.Report1.SetFormula("ImpNomeFilial= '" & UCase(P_sParEmp500) & "'", 5)
                            End If

                            '*--- Com ou sem quebra de pagina conforme opção do usuário ---*
                            If (Me.chkPaginaNova.Value = 0) Then
                                Report1.SetFormula("QbrPag= 0", 6)
                            Else
                                Report1.SetFormula("QbrPag= 1", 6)
                            End If

                            'Prg 013144 c...2000003155
                            If (Me.chkQbrSbGrp.Value = 0) Then
                                Me.Report1.ReportFileName = CR_f76MontaNomeExterno("rrrscc")
                                Dim sr As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                sr.SeletionFormula = P_Filtro
                                sr.Nome = "SitColabL"
                                Me.Report1.AddSubRelatorio(sr)
                                Dim sr2 As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                sr2.SeletionFormula = P_Filtro
                                sr2.Nome = "SitColabE"
                                Me.Report1.AddSubRelatorio(sr2)
                            Else
                                Me.Report1.ReportFileName = CR_f76MontaNomeExterno("rrrscg")
                                Dim sr As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                sr.SeletionFormula = P_Filtro
                                sr.Nome = "SitColabL"
                                Me.Report1.AddSubRelatorio(sr)
                                Dim sr2 As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                sr2.SeletionFormula = P_Filtro
                                sr2.Nome = "SitColabE"
                                Me.Report1.AddSubRelatorio(sr2)
                            End If

                            If Me.opEstrCC(0).Value Then
                                ' The cost-centre structure reuses the EstrLot, NroPosLot and
                                ' NomeEstrLot slots, filled with the cost-centre position count
                                ' and subdivision name.
                                Me.Report1.SetFormula("EstrLot= 1", 7)
                            Else
                                Me.Report1.SetFormula("EstrLot= 2", 7)
                                Me.Report1.SetFormula("NroPosLot= " & w_nro_posicoes_cc, 8)
                                Me.Report1.SetFormula("NomeEstrLot= '" & Me.txSubDvCC.Text & "'", 9)
                            End If
                        Else
                            If Me.opCriQbr(3).Value Then
                                If Me.opGrupo(1).Value Then
                                    Me.Report1.SetFormula("DenomGrupo= '" & Me.txDenomGrupo.Text & "'", 4)
                                End If

                                If CR77LibLogin.HSIS.CustomID = "CST0024" Then
                                    Me.Report1.SetFormula("ImpNomeFilial= '" & UCase(P_sParEmp500) & "'", 5)
                                End If

                                If (Me.chkPaginaNova.Value = 0) Then
                                    Report1.SetFormula("QbrPag= 0", 6)
                                Else
                                    Report1.SetFormula("QbrPag= 1", 6)
                                End If

                                'Prg 013144 c...2000003155
                                If (Me.chkQbrSbGrp.Value = 0) Then
                                    ' The result-centre breakdown sets no structure formulas. It
                                    ' only chooses between two report files and attaches
                                    ' "SitColabL" and "SitColabE".
                                    Me.Report1.ReportFileName = CR_f76MontaNomeExterno("rrrscr")
                                    Dim sr As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                    sr.SeletionFormula = P_Filtro
                                    sr.Nome = "SitColabL"
                                    Me.Report1.AddSubRelatorio(sr)
                                    Dim sr2 As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                    sr2.SeletionFormula = P_Filtro
                                    sr2.Nome = "SitColabE"
                                    Me.Report1.AddSubRelatorio(sr2)
                                Else
                                    Me.Report1.ReportFileName = CR_f76MontaNomeExterno("rrrsrg")
                                    Dim sr As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                    sr.SeletionFormula = P_Filtro
                                    sr.Nome = "SitColabL"
                                    Me.Report1.AddSubRelatorio(sr)
                                    Dim sr2 As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                    sr2.SeletionFormula = P_Filtro
                                    sr2.Nome = "SitColabE"
                                    Me.Report1.AddSubRelatorio(sr2)
                                End If
                            Else
                                If Me.opTpRes(0).Value Then
                                    ' The remaining case, which includes opCriQbr(4), uses its own
                                    ' report files with the same layout as the lotação branch.
                                    If Me.opGrupo(1).Value Then
                                        Me.Report1.SetFormula("DenomGrupo= '" & Me.txDenomGrupo.Text & "'", 4)
                                    End If

                                    'prm 40396
                                    If CR77LibLogin.HSIS.CustomID = "CST0024" Then
                                        Me.Report1.SetFormula("ImpNomeFilial= '" & UCase(P_sParEmp500) & "'", 5)
                                    End If

                                    'prg 011641
                                    '*--- Com ou sem quebra de pagina conforme opção do usuário ---*
                                    If (Me.chkPaginaNova.Value = 0) Then
                                        Report1.SetFormula("QbrPag= 0", 6)
                                    Else
                                        Report1.SetFormula("QbrPag= 1", 6)
                                    End If

                                    'Prg 013144 c...2000003155
                                    If (Me.chkQbrSbGrp.Value = 0) Then
                                        '#3.35
                                        w_rel = CR_f76MontaNomeExterno("rrrstm")
                                        Me.Report1.ReportFileName = w_rel
                                        lDoisFol = True

                                        'Prg 008530 inicio
                                        Select Case CR77LibLogin.HSIS.CustomID
                                            Case "CST0999" 'prm 8530 013 - o relatorio foi unificado nesse relatório. Dessa forma, pode desabilitar essa rotina
                                                'Se estiver imprimindo na primeira folha (por ordem alfabetica), {@Dois_Folderes} é False
                                                lDoisFol = False

                                                'Se estiver parametrizado para usar a Folder 2
                                                'Então altera o lDoisFol para TRUE (imprime a folder 2)
                                                wLogOnServer = oFAD.CR_fGetParamGEF(1, CR77LibLogin.HSIS.CodEmpresa, 0, 31, strUsaDoisFolhas)
                                                wLogOnServer = oFAD.CR_fGetParamGEF(0, "", 0, 5, strRelatP304)

                                                ' This runs the same two-parameter check as in the
                                                ' CST0021 case: a non-blank parameter found inside
                                                ' w_rel suppresses both subreports.
                                                If VB.Trim(strUsaDoisFolhas) <> "" Then
                                                    If InStr(1, UCase(w_rel), UCase(strUsaDoisFolhas)) = 0 Then
                                                        lDoisFol = True
                                                    Else
                                                        lDoisFol = False
                                                    End If
                                                Else
                                                    lDoisFol = True
                                                End If

                                                If lDoisFol = True Then
                                                    If VB.Trim(strRelatP304) <> "" Then
                                                        If InStr(1, UCase(w_rel), UCase(strRelatP304)) = 0 Then
                                                            lDoisFol = True
                                                        Else
                                                            lDoisFol = False
                                                        End If
                                                    Else
                                                        lDoisFol = True
                                                    End If
                                                End If
                                        End Select
                                        'prg 008530 - fim

                                        Dim sr As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                        sr.SeletionFormula = P_Filtro
                                        sr.Nome = "SitColabL"
                                        'prg 011641
                                        If lDoisFol = True Then
                                            Me.Report1.AddSubRelatorio(sr)
                                        End If
                                        Dim sr2 As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                        sr2.SeletionFormula = P_Filtro
                                        sr2.Nome = "SitColabE"
                                        'prg 011641
                                        If lDoisFol = True Then
                                            Me.Report1.AddSubRelatorio(sr2)
                                        End If
                                    Else
                                        Me.Report1.ReportFileName = CR_f76MontaNomeExterno("rrrstg")
                                        Dim sr As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                        sr.SeletionFormula = P_Filtro
                                        sr.Nome = "SitColabL"
                                        Me.Report1.AddSubRelatorio(sr)
                                        Dim sr2 As CRRelMgr80.CRSubRelatorio = New CRRelMgr80.CRSubRelatorio
                                        sr2.SeletionFormula = P_Filtro
                                        sr2.Nome = "SitColabE"
                                        Me.Report1.AddSubRelatorio(sr2)
                                    End If
                                Else
                                    Me.Report1.ReportFileName = CR_f76MontaNomeExterno("rrrsti")
                                End If

                                ' The lotação structure formulas are set in this final branch too,
                                ' whichever of its report files was chosen.
                                If Me.opEstrLot(0).Value Then
                                    Me.Report1.SetFormula("EstrLot= 1", 7)
                                Else
                                    Me.Report1.SetFormula("EstrLot= 2", 7)
                                    Me.Report1.SetFormula("NroPosLot= " & w_nro_posicoes, 8)
                                    Me.Report1.SetFormula("NomeEstrLot= '" & Me.txSubDvLot.Text & "'", 9)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        'PEL PRM: 684 ID# 0002136
        If Me.opTpRes(1).Value Then
            ' For opTpRes(1), fBuscaTabINSS is called first, then the bracket count and five
            ' percentages are written to slots 12 to 17, the percentages through CR_DesformatVlr.
            Call fBuscaTabINSS()
            Me.Report1.SetFormula("NroFaixas= " & NroFaixas, 12)
            Me.Report1.SetFormula("PercFx1= " & oLib.CR_DesformatVlr(PercFx1), 13)
            Me.Report1.SetFormula("PercFx2= " & oLib.CR_DesformatVlr(PercFx2), 14)
            Me.Report1.SetFormula("PercFx3= " & oLib.CR_DesformatVlr(PercFx3), 15)
            Me.Report1.SetFormula("PercFx4= " & oLib.CR_DesformatVlr(PercFx4), 16)
            Me.Report1.SetFormula("PercFx5= " & oLib.CR_DesformatVlr(PercFx5), 17)
        End If

        'PRG:035989
        If CR77LibLogin.HSIS.CustomID = "CST0007" Then
            ' For this CustomID, slot 18 receives the processing-period heading when a period was
            ' given, and an empty formula text otherwise.
            If wDataInicio <> "" Then
                Me.Report1.SetFormula("DataProc= 'Proc.: " & wDataInicio & " a " & wDataFinal & "'", 18)
            Else
                Me.Report1.SetFormula("", 18)
            End If
        End If

        If Me.ChkDesprezaFilial.Value = 1 Then
            ' DesprezaFilial and I_PacRelTime are set on every run. They are 1 or 0, taken from
            ' the checkbox and from whether opCriQbr(4) is chosen.
            Me.Report1.SetFormula("DesprezaFilial= 1", 19)
        Else
            Me.Report1.SetFormula("DesprezaFilial= 0", 19)
        End If

        'ATS/Resultados Separados/Grupamento
        If Me.opCriQbr(4).Value = False Then
            Me.Report1.SetFormula("I_PacRelTime= 0", 20)
        Else
            Me.Report1.SetFormula("I_PacRelTime= 1", 20)
        End If

        ' Every attached subreport needs its own logon. SubreportToChange selects each one by name
        ' before LogOnServer, so this loop must come after all subreports are attached.
        For z = 0 To Me.Report1.GetNSubreports() - 1
            SubRelName = Me.Report1.GetNthSubreportName(z)
            Me.Report1.SubreportToChange = SubRelName

            Me.Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
        Next z

        ' Action(1) runs the report. On failure, its error code and message are shown, and
        ' execution still continues to L0.
        If Not Me.Report1.Action(1) Then
            R = oErr.CR_ExibeErros(Me.Report1.CodErro, Me.Report1.MsgErro, 16, "Impressão")
        End If

' L0 is reached after printing and through Resume from L1. The GPS values are reinitialised for
' the same option combinations that triggered the update, using the competences saved earlier; the
' 13th value is not passed here.
L0:
        'prm 85224 - 10/2011 - fim
        'prm 65011 - inicio

        'PRM 29024
        If F_REM.F_Opcoes.RetencaoGpsCompet Then
            If (Me.opRes(0).Value And Me.opTpRes(0).Value) Then
                If Me.optOpc(3).Value Then
                    wLogOnServer = oModObj.CR_f76InicializaValoresGPS("", lStrCompet, lStrAno2)
                Else
                    wLogOnServer = oModObj.CR_f76InicializaValoresGPS(CR77LibLogin.HSIS.CodEmpresa, lStrCompet, lStrAno2)
                End If
            Else
                If (Me.opRes(2).Value And Me.opTpRes(0).Value And Me.opCriQbr(1).Value) Then
                    If Me.optOpc(3).Value Then
                        wLogOnServer = oModObj.CR_f76InicializaValoresGPS("", lStrCompet, lStrAno2)
                    Else
                        wLogOnServer = oModObj.CR_f76InicializaValoresGPS(CR77LibLogin.HSIS.CodEmpresa, lStrCompet, lStrAno2)
                    End If
                End If
            End If
        End If
        'prm 65011 - final
        'prm 85224 - inicio

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        ' This exit keeps the handler below from running on the normal path.
        Exit Sub
L1:
        ' The runtime error is shown, then Resume L0 clears the error state and continues with the
        ' GPS reinitialisation and cursor reset.
        R = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume L0
        'prm 85224 - fim

    End Sub
End Class
