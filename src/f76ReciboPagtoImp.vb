' Prints payment receipts. The first tab covers the current payroll, and the second covers a range
' of competências and payroll types. Picklist, branch-combo and person-picker events store the
' chosen filter values in form fields. sImprime later reads those fields, together with the option
' buttons, to build record-selection formulas for Report1. On the first tab, sImprime can first
' scan payroll detail rows to collect people whose net pay is zero and exclude them, then either
' previews the report or writes one PDF per GRPS and company pair. Form_Load must start the person
' picker and load the branches and payroll types before printing can work, and Form_Unload
' releases the shared recordset dsettrb.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VBLibrary.VB6StringClass
Imports VBLibrary.VB6ConversionClass
Imports VBLibrary.VBRUN
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6ArrayMethods

Partial Class f76ReciboPagtoImp
    Inherits VB6Form

    ''' <summary>
    ''' Person returned by the person picker. It is -1 after the picker is cancelled and 0 before
    ''' any choice; the second tab rejects both values.
    ''' </summary>
    Private lCodPessoa As Int32
    ''' <summary>
    ''' Branch chosen in cbFilial, or -1 when the combo has no selection. The zero-net query, the
    ''' selection formula and picklist index 0 all use it.
    ''' </summary>
    Private iNroFilial As Int16
    ''' <summary>
    ''' Branch for the second tab's branch and lotação filters, and for picklist index 4.
    ''' </summary>
    Private iNroFilialF As Int16
    ''' <summary>
    ''' Report code chosen through picklist index 1. CR_f76GetNomeExtRel maps it to the report file
    ''' the first tab runs.
    ''' </summary>
    Private semdCodRelat As String = ""
    ''' <summary>
    ''' Lotação code from picklist index 0. In sub-division mode only its first NroPos characters
    ''' are matched.
    ''' </summary>
    Private sLotac As String = ""
    Private sLotacF As String = ""
    ''' <summary>
    ''' Structure parameter from picklist index 5. It is passed to CR_f76LotacaoNroPosicoes to get
    ''' how many leading lotação characters to match, and is reset to 0 when that picklist is
    ''' cancelled.
    ''' </summary>
    Private nroPrm As Int16
    ''' <summary>
    ''' Report manager shared by both tabs; Form_Load replaces it with a fresh instance before first
    ''' use.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Recordset reused by the count query, the detail scan and the GRPS export loop, so each new
    ''' Execute replaces the previous cursor.
    ''' </summary>
    Private dsettrb As ADODB.Recordset
    ''' <summary>
    ''' Comma-separated person codes collected by CRMATR1_Resposta while option 6 is selected, e.g.
    ''' "12,57". They are inserted as typed into an IN [...] clause.
    ''' </summary>
    Private sListaCodPes As String = ""

    ''' <summary>
    ''' Holds "0", "1" or "2" from module option 6/13, read in Form_Load. Any non-zero value shows
    ''' the team filter (option 7).
    ''' </summary>
    Private A_TipoRateioProjeto As String = ""

    Private Sub cbFilial_Click() Handles cbFilial.Click
        ' A ListIndex of -1 means nothing is selected, so -1 is stored rather than reading
        ' ItemData at an invalid index.
        If cbFilial.ListIndex = -1 Then
            iNroFilial = -1
        Else
            iNroFilial = cbFilial.ItemData(cbFilial.ListIndex)
        End If
    End Sub

    ''' <summary>
    ''' Validates the active tab's inputs, builds the filters and runs or exports the report. Both
    ''' the normal end at Sai and the error handler reset the progress bar and restore the cursor.
    ''' </summary>
    Private Sub sImprime()
        Dim iCont As Int16
        Dim sSqlSub As String = ""
        Dim iNrSubRels As Int16
        Dim iSub As Int16
        Dim sSubRel As String = ""
        Dim sSelForm0 As String = ""
        Dim sPasta As String = ""
        Dim sSql As String = ""
        Dim sSql1 As String = ""
        ' Stays 0 unless sub-division mode (opEstrLot(1)) is on. When set, it limits the
        ' startswith prefix and feeds the NroPosLot formula.
        Dim NroPos As Int16


        Dim iCount As Int32
        Dim iAtu As Integer
        Dim iPctProg As Single
        ' Holds where to resume after Limpa1 clears the formulas. The only value pushed is 1,
        ' which leads back to L0.
        Dim oPilha As New Stack(Of Int32)

        Dim tp As String = ""
        Dim exiLiqZERO As Boolean
        Dim lstLiqZ As String = ""
        Dim cps As Integer

        ' Zero-net mode from CR_fGetLiqZeroFolha. 0 skips the scan; 1 excludes anyone whose 999
        ' rubric is zero; any other value excludes them only when all their other P or D rubrics
        ' are zero as well.
        Dim bLiqZero As Int16
        ' Stays True for a person only while none of their non-999 rubrics has a non-zero value.
        Dim Existe_Com_VD As Boolean
        Dim Todos_Zerados As Boolean
        Dim CompetF As Integer
        Dim CompetI As Integer
        Dim TpFols As String = ""
        Dim y As Int16
        Dim Sql_RestLotac As String
        Dim sRestSiglaGrp As String = ""
        Dim sPDFOutPut As String = ""
        Dim sSelForm1 As String = ""

        If SSTab.Tab = 0 Then
            ' Option 6 needs at least one picked person. The checks below require a report model,
            ' plus the code the chosen filter depends on.
            If optOpc(6).Value And sListaCodPes = "" Then
                oErr.CR_Msg(190, 64, "Crítica")
                Exit Sub
            End If
            If txNmRel.Text = "" Then
                oErr.CR_Msg(24, 64, "Crítica")
                cmdPLst(1).SetFocus()
                Exit Sub
            End If
            If optOpc(2).Value AndAlso txLotac.Text = "" Then
                oErr.CR_Msg(24, 64, "Crítica")
                cmdPLst(0).SetFocus()
                Exit Sub
            End If
            If optOpc(5).Value AndAlso txCodGRPS.Text = "" Then
                oErr.CR_Msg(24, 64, "Crítica")
                cmdPLst(3).SetFocus()
                Exit Sub
            End If
            ' Sub-division mode needs a structure entry; its position count is what restricts the
            ' lotação prefix later.
            If opEstrLot(1).Value Then
                If txSubDvLot.Text = "" Then
                    oErr.CR_Msg(449, 64, "Crítica")
                    cmdPLst(5).SetFocus()
                    Exit Sub
                End If
                'OBTÉM NÚMERO DE POSIÇÕES DO PARÂMETRO CORRENTE
                NroPos = oModObj.CR_f76LotacaoNroPosicoes(nroPrm)
            End If

            MousePointer = MousePointerConstants.vbHourglass
            ' Error trapping starts only here, so the validation exits above have no cursor or
            ' progress state to restore.
            On Error GoTo Trata_erro

            ' Single-person (3) and person-list (6) printing skip the zero-net scan. lstLiqZ then
            ' stays empty and no exclusion clause is added.
            If (Not (optOpc(3).Value = True)) And (Not (optOpc(6).Value)) Then
                'Verificação Líquidos Zerados
                bLiqZero = oModObj.CR_fGetLiqZeroFolha(P_EmpTpFolha, PC_sTpFolha)
                If bLiqZero Then
                    ' This FROM/WHERE text is shared by the count query and the detail query. The
                    ' $[..], % and @ markers are left for oSQL.CR_Traduz, and its generated SQL is
                    ' what gets executed.
                    sSql = " FROM ((FICHAFINANC_HEADER H INNER JOIN FICHAFINANC_DETALHE D"
                    sSql = sSql & " ON H.fihCodPessoa=D.finCodPessoa AND H.fihDataCompet=D.finDataCompet"
                    sSql = sSql & "  AND H.fihTipoFolha=D.finTipoFolha AND H.fihTipoFolhaSecund=D.finTipoFolhaSecund"
                    sSql = sSql & "  AND H.fihDtInicVigencia=D.finDtInicVigencia "
                    sSql = sSql & "  AND H.fihCaracFolha=D.finCaracFolha)"
                    sSql = sSql & " INNER JOIN RUBRICA R"
                    sSql = sSql & "  ON D.finCodigoRubrica=R.rubCodigoRubrica)"
                    sSql = sSql & " WHERE "

                    ' With option 4 (all companies) the company condition is dropped, so the WHERE
                    ' begins directly with the rubric test.
                    If Not optOpc(4).Value Then
                        sSql = sSql & "H.fihCodEmpresa =$[" & HSIS.CodEmpresa & "] AND"
                    End If
                    ' Keeps the 999 rubric plus rubrics of type P or D, exactly the rows the
                    ' grouping loop inspects.
                    sSql = sSql & " (D.finCodigoRubrica = %" & 999
                    sSql = sSql & " OR (R.rubTipo = $[P] OR R.rubTipo = $[D]))"

                    ' Calc type 2 filters by competência, secondary type and complement only,
                    ' without the vigência window.
                    If Not PC_iTipoFlCalc = 2 Then
                        sSql = sSql & " AND H.fihTipoFolhaSecund = $[" & PC_sTpFolha
                        sSql = sSql & "] AND H.fihDataCompet = %" & PC_lCompetencia
                        sSql = sSql & " AND H.fihDtInicVigencia = @" & PC_dDtIniVig
                        sSql = sSql & " AND H.fihDtFimVigencia = @" & PC_dDtFimVig
                        sSql = sSql & " AND H.fihCaracFolha = %" & PC_iFolhaComplem
                    Else
                        sSql = sSql & " AND H.fihTipoFolhaSecund = $[" & PC_sTpFolha
                        sSql = sSql & "] AND H.fihDataCompet = %" & PC_lCompetencia
                        sSql = sSql & " AND H.fihCaracFolha = %" & PC_iFolhaComplem
                    End If

                    Sql_RestLotac = CR_GetSqlAplRestricao(HSIS.CodEmpresa, "fihNroFilial", "fihCodLotacao", oModObj.CR_TipoRestricao)

                    ' Branch and lotação filters mirror the first options of the selection formula
                    ' built after L0, so the scan covers the same headers as the report.
                    If optOpc(1).Value Then
                        sSql = sSql & " AND H.fihNroFilial = %" & iNroFilial
                    ElseIf optOpc(2).Value Then
                        sSql = sSql & " AND H.fihNroFilial = %" & iNroFilial
                        If opEstrLot(0).Value Then
                            sSql = sSql & " AND H.fihCodLotacao = $[" & txLotac.Text & "]"
                        End If
                    Else
                        If optOpc(3).Value Then
                            sSql = sSql & " AND H.fihCodPessoa = %" & lCodPessoa
                        End If
                        'Inclui para filtrar por GRPS
                        If optOpc(5).Value And Trim(txCodGRPS.Text) <> "" Then
                            sSql = sSql & " AND H.fihNroFilial = %" & iNroFilial & " AND H.fihCodGRPS = %" & txCodGRPS.Text
                        End If
                    End If

                    ' Ordering by person is required, because the scan groups consecutive rows of
                    ' one person.
                    sSql1 = " ORDER BY H.fihCodPessoa ASC"

                    ' Counting first gives the progress step and stops early, with a message, when
                    ' nothing matches.
                    sSqlSub = "SELECT COUNT(*) AS C "
                    With oSQL
                        If .CR_Traduz(sSqlSub & sSql, False) Then
                            Me.dsettrb = HSIS.BDConexao.Execute(.CR_SQLGerado)
                        Else
                            oErr.CR_ExibeErros(1019, .CR_MsgErro & vbCrLf & .CR_SQLGerado, 16, "Verificação Líquidos Zerados", 0)
                            GoTo Sai
                        End If
                    End With

                    iCount = Me.dsettrb.Fields("c").Value

                    If iCount = 0 Then
                        oErr.CR_ExibeErros(289, "", 16, "Crítica", 1)
                        GoTo Sai
                    End If
                    'inicia a barra de progresso
                    iPctProg = (100 / iCount)
                    iAtu = 0
                    CR_fSetProgresso("Verificação Líquidos Zerados...", 2, "Inicializando... ", "", 0)

                    sSqlSub = "SELECT  D.*"
                    With oSQL
                        If .CR_Traduz(sSqlSub & sSql & sSql1, False) Then
                            Me.dsettrb = HSIS.BDConexao.Execute(.CR_SQLGerado)
                        Else
                            oErr.CR_ExibeErros(1019, .CR_MsgErro & vbCrLf & .CR_SQLGerado, 16, "Verificação Líquidos Zerados", 0)
                            GoTo Sai
                        End If
                    End With
                    Dim lCodPess As Int32

                    lstLiqZ = ""
                    ' Each pass of the outer loop handles one person. The inner loop consumes that
                    ' person's rows and leaves the cursor on the next person's first row.
                    Do While Not Me.dsettrb.EOF
                        lCodPess = Me.dsettrb.Fields("finCodPessoa").Value
                        exiLiqZERO = False
                        Existe_Com_VD = True
                        While lCodPess = Me.dsettrb.Fields("finCodPessoa").Value
                            If Me.dsettrb.Fields("finCodigoRubrica").Value = 999 Then
                                'TEM RUBRICA LIQUIDO COM ZERO
                                If oLib.CR_fFormataValor(Me.dsettrb.Fields("finValorMonetario").Value) = 0 Then
                                    exiLiqZERO = True
                                End If
                            Else
                                'VERIFICA SE PELO MENOS UMA RUBRICA DIFERENTE DE ZERO, SE SIM SERÁ IMPRESSO O COLABORADOR! DO CONTRÁRIO SERÁ EXCLUÍDO NA FORMULA DE SELEÇÃO DO RELATÓRIO!
                                If oLib.CR_fFormataValor(Me.dsettrb.Fields("finValorMonetario").Value) <> 0 Then
                                    Existe_Com_VD = False
                                End If
                            End If
                            iAtu = iAtu + 1
                            CR_fSetProgresso("Verificação Líquidos Zerados...", 1, "Processando...", "", iAtu * iPctProg)
                            Me.dsettrb.MoveNext()
                            ' Leaving at EOF keeps the While test from reading a field at EOF,
                            ' which ADO rejects. The outer Do then ends as well.
                            If Me.dsettrb.EOF Then Exit While
                            DoEvents6()
                        End While

                        ' lstLiqZ grows as "12,57,...". For example, in mode 2 a person with net 0
                        ' and all P/D values 0 is listed, but one with net 0 and a non-zero
                        ' discount is kept.
                        If bLiqZero = 1 Then
                            If exiLiqZERO Then
                                If Trim(lstLiqZ) = "" Then
                                    lstLiqZ = lCodPess
                                Else
                                    lstLiqZ = lstLiqZ & "," & lCodPess
                                End If

                            End If
                        Else
                            If (exiLiqZERO) And (Existe_Com_VD) Then
                                If Trim(lstLiqZ) = "" Then
                                    lstLiqZ = lCodPess
                                Else
                                    lstLiqZ = lstLiqZ & "," & lCodPess
                                End If

                            End If
                        End If
                    Loop
                    CR_sResetProgresso()
                    Me.Refresh()
                    'FIM VERIFICAÇÃO LÍQUIDOS ZERADOS
                End If
            End If

' Retry point. After error 20510 on the first pass, Limpa1 sets iCont to 1 and jumps back here to
' rebuild and rerun the report.
L0:
            CR_s77SetRPreviewDim(Report1, Me.Caption)
            Report1.SubreportToChange = ""
            Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

            sPasta = oModObj.CR_f76GetNomeExtRel("RECPAGTO", semdCodRelat)
            sSelForm0 = ""
            sSelForm1 = ""

            ' sSelForm0 becomes the report selection formula. sSelForm1 receives the same filter
            ' text so it can later be turned into the SQL WHERE for the PDF loop.
            If Not optOpc(4).Value = True Then
                sSelForm0 = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & HSIS.CodEmpresa & "' AND "
            End If

            sSelForm0 = sSelForm0 & "{FICHAFINANC_HEADER.fihDataCompet} =" & PC_lCompetencia
            sSelForm0 = sSelForm0 & " and {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & PC_sTpFolha & "' "
            sSelForm0 = sSelForm0 & " and {FICHAFINANC_HEADER.fihCaracFolha} = " & PC_iFolhaComplem

            ' In sub-division mode, option 2 matches lotações that start with the first NroPos
            ' characters of sLotac. For example, sLotac "010203" with NroPos 4 matches any code
            ' beginning "0102".
            If optOpc(1).Value Then
                sSelForm0 = sSelForm0 & " and {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilial
            ElseIf optOpc(2).Value Then
                sSelForm0 = sSelForm0 & " and {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilial
                If opEstrLot(0).Value Then
                    sSelForm0 = sSelForm0 & " and {FICHAFINANC_HEADER.fihCodLotacao} = '" & txLotac.Text & "'"
                Else
                    sSelForm0 = sSelForm0 & " and {FICHAFINANC_HEADER.fihCodLotacao} startswith '" & Strings.Left(sLotac, NroPos) & "'"
                End If
            ElseIf optOpc(7).Value Then
                sSelForm0 = sSelForm0 & " and {FICHAFINANC_HEADER.fihCodTime} ='" & txTime.Text & "'"

            Else
                ' Options 3, 5 and 6 share this branch, and each adds its own condition only when
                ' it is selected.
                If optOpc(3).Value Then
                    sSelForm0 = sSelForm0 & " and {FICHAFINANC_HEADER.fihCodPessoa} =" & lCodPessoa
                End If
                'Inclui para filtrar por GRPS
                If optOpc(5).Value And Trim(txCodGRPS.Text) <> "" Then
                    sSelForm0 = sSelForm0 & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilial & " and {FICHAFINANC_HEADER.fihCodGRPS} = " & txCodGRPS.Text
                End If
                If optOpc(6).Value Then
                    sSelForm0 = sSelForm0 & " AND {FICHAFINANC_HEADER.fihCodPessoa} in [" & sListaCodPes & "]"
                End If
            End If

            ' The copy is taken before the date clauses because the formula and the SQL need
            ' different date syntax.
            sSelForm1 = sSelForm0

            ' The formula gets Date(year,month,day) built from the vigência start, while the SQL
            ' copy gets the literal CR_FormatData produces for the database class.
            sSelForm0 = sSelForm0 & " and {FICHAFINANC_HEADER.fihDtInicVigencia} >= Date(" & Year(PC_dDtIniVig) & "," & Month(PC_dDtIniVig) & "," & DateAndTime.Day(PC_dDtIniVig) & ") "
            sSelForm1 = sSelForm1 & " and FICHAFINANC_HEADER.fihDtInicVigencia >= " & oLib.CR_FormatData(PC_dDtIniVig, HSIS.BDClasse)

            ' As in the zero-net query, calc type 2 has no upper vigência limit.
            If Not PC_iTipoFlCalc = 2 Then
                sSelForm0 = sSelForm0 & " and {FICHAFINANC_HEADER.fihDtFimVigencia} <= Date(" & Year(PC_dDtFimVig) & "," & Month(PC_dDtFimVig) & "," & DateAndTime.Day(PC_dDtFimVig) & ")"
                sSelForm1 = sSelForm1 & " and FICHAFINANC_HEADER.fihDtFimVigencia <= " & oLib.CR_FormatData(PC_dDtFimVig, HSIS.BDClasse)
            End If

            ' The LOTACAO condition goes into the formula only, since the PDF SQL reads
            ' FICHAFINANC_HEADER alone. When P_EmpLotac is "000", lotações with that company code
            ' or a blank one qualify; otherwise the lotação's company must match the header's.
            If P_EmpLotac = "000" Then
                sSelForm0 = sSelForm0 & " and {LOTACAO.lotCodEmpresa} in ['" & P_EmpLotac & "', ''] "
            Else
                sSelForm0 = sSelForm0 & " and {LOTACAO.lotCodEmpresa} = {FICHAFINANC_HEADER.fihCodEmpresa}"
            End If

            ' The access-restriction clause is appended to both forms; its braces are stripped
            ' later for the SQL copy.
            sRestSiglaGrp = CR_GetSqlRelRestricao(HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", oModObj.CR_TipoRestricao)
            sSelForm0 = sSelForm0 & sRestSiglaGrp
            sSelForm1 = sSelForm1 & sRestSiglaGrp

            ' People found by the zero-net scan are excluded from both the formula and the SQL
            ' copy.
            If bLiqZero <> 0 AndAlso Trim(lstLiqZ) <> "" Then
                sSelForm0 = sSelForm0 & " and Not ({FICHAFINANC_HEADER.fihCodPessoa} IN [" & lstLiqZ & "])"
                sSelForm1 = sSelForm1 & " and Not ({FICHAFINANC_HEADER.fihCodPessoa} IN [" & lstLiqZ & "])"
            End If

            ' In export mode the formula is set per GRPS inside the loop instead.
            If ChkExpPDF.Value = vbUnchecked Then
                Report1.SelectionFormula = sSelForm0
            End If

            ' Formulas 0-17 are set only on the first pass. A retry through Limpa1 runs with
            ' formulas 0-13 blanked and 14-17 kept.
            If iCont = 0 Then
                Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0)
                Report1.SetFormula("I_sCodEmp= '" & HSIS.CodEmpresa & "'", 1)
                Report1.SetFormula("P_EmpLotac= '" & P_EmpLotac & "'", 2)
                Report1.SetFormula("P_EmpCCusto= '" & P_EmpCCusto & "'", 3)
                Report1.SetFormula("P_EmpCargo= '" & P_EmpCargo & "'", 4)
                Report1.SetFormula("P_EmpTabSalar= '" & P_EmpTabSalar & "'", 5)
                Report1.SetFormula("P_EmpPrest= '" & P_EmpPrest & "'", 6)
                Report1.SetFormula("P_EmpPlnContbl= '" & P_EmpPlnContbl & "'", 7)
                Report1.SetFormula("P_EmpRubrica= '" & P_EmpRubrica & "'", 8)
                Report1.SetFormula("P_EmpTpFolha= '" & P_EmpTpFolha & "'", 9)
                Report1.SetFormula("P_EmpHorar= '" & P_EmpHorar & "'", 10)
                Report1.SetFormula("P_EmpBenef= '" & P_EmpBenef & "'", 11)
                Report1.SetFormula("P_EmpEquip= '" & P_EmpEquip & "'", 12)
                Report1.SetFormula("P_EmpExMed= '" & P_EmpExMed & "'", 13)
                Report1.SetFormula("DtCompetAux= '" & PC_lCompetencia & "'", 14)
                Report1.SetFormula("FMens1= '" & Trim(txMens1.Text) & "'", 15)
                Report1.SetFormula("FMens2= '" & Trim(txMens2.Text) & "'", 16)
                Report1.SetFormula("OptOrdem = " & If(optOrdem(0).Value, 0, 1), 17)
            End If

            ' Only installations with this CustomID receive the lotação position count as formula
            ' 18.
            If HSIS.CustomID = "CST0040" Then Report1.SetFormula("NroPosLot= " & NroPos, 18)

            Report1.ReportFileName = sPasta
            ' GetNSubreports()-1 is the last index, so a report with no subreports skips the loop.
            ' Each subreport logs on separately, and SubreportToChange is cleared afterwards so
            ' later settings apply to the main report.
            iNrSubRels = Report1.GetNSubreports() - 1
            For iSub = 0 To iNrSubRels
                sSubRel = Report1.GetNthSubreportName(iSub)
                Report1.SubreportToChange = sSubRel
                Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
            Next iSub
            Report1.SubreportToChange = ""

            If ChkExpPDF.Value = vbChecked Then

                With oCmdDialog
                    .DialogTitle = "Salva arquivo como"
                    .Filter = "(*.pdf)|*.pdf"
                    ' The suggested name reorders the yyyymm competência into mmyyyy. Only the
                    ' folder of the file the user picks is actually used.
                    .FileName = "REC_" & Strings.Right(PC_lCompetencia, 2) & Strings.Left(PC_lCompetencia, 4) & "_Empresa_GPS.pdf"
                    .InitDir = HSIS.DiretorioTemp
                    .CancelError = True
                    .Action = DLG_FILE_SAVE
                    ' Folder part of the chosen file: FileName minus FileTitle, e.g. "dir\x.pdf"
                    ' minus "x.pdf" gives "dir\".
                    sPDFOutPut = Strings.Left(.FileName, Len6(.FileName) - Len6(.FileTitle))
                    If .FileName = "" Then
                        GoTo Sai
                    End If
                End With

                ' Turns the formula copy into SQL by removing field braces and turning [..] lists
                ' into (..).
                sSelForm1 = Replace(sSelForm1, "{", "")
                sSelForm1 = Replace(sSelForm1, "}", "")
                sSelForm1 = Replace(sSelForm1, "[", "(")
                sSelForm1 = Replace(sSelForm1, "]", ")")

                ' Yields one PDF per distinct GRPS and company pair matching the filters.
                sSql = "SELECT distinct fihCodGRPS, fihCodEmpresa from FICHAFINANC_HEADER Where "
                sSql = sSql & sSelForm1 & " Order by fihCodEmpresa, fihCodGRPS"

                Me.dsettrb = HSIS.BDConexao.Execute(sSql)

                Do While Not Me.dsettrb.EOF
                    ' Each pass narrows the full formula to one pair. The file name embeds the
                    ' company, the GRPS padded to four digits (7 becomes 0007) and the GPS name.
                    sSelForm1 = " AND {FICHAFINANC_HEADER.fihCodGRPS} = " & Me.dsettrb.Fields("fihCodGrps").Value
                    sSelForm1 = sSelForm1 & " AND {FICHAFINANC_HEADER.fihCodEmpresa} = '" & Me.dsettrb.Fields("fihCodEmpresa").Value & "'"
                    Report1.SelectionFormula = sSelForm0 & sSelForm1
                    Report1.Destination = CRRelMgr80.crExpDestinationType.crEDTDiskFile
                    Report1.PrintFileName = sPDFOutPut & "REC_" & Strings.Right(PC_lCompetencia, 2) & Strings.Left(PC_lCompetencia, 4) & "_" & Me.dsettrb.Fields("fihCodEmpresa").Value & "_" & Format6(Me.dsettrb.Fields("fihCodGrps").Value, "0000", 0, 0) & "_" & oModObj.CR_fGetNomeGPS(Me.dsettrb.Fields("fihCodEmpresa").Value, Me.dsettrb.Fields("fihCodGrps").Value) & ".pdf"
                    Report1.PrintFormatType = CRRelMgr80.crExpFormatType.crETPdf
                    ' A failed export is reported and the loop continues with the next pair.
                    If Report1.Exporta(False) = False Then
                        oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "sImprime", 0)
                    End If
                    Me.dsettrb.MoveNext()
                Loop
                MsgBox6("Processo de Exportação Concluído", MsgBoxStyle.Information, "AVISO")
            Else

                ' Action(1) runs the report. Error 20510 on the first pass leads to one retry;
                ' every other failure shows its message and ends through Sai.
                If Report1.Action(1) = False Then
                    Select Case Report1.CodErro
                        Case 20504
                            oErr.CR_Msg(218, 16 + 0, "Impressão")
                        Case 20506
                            oErr.CR_Msg(216, 16 + 0, "Impressão")
                        Case 20510
                            If iCont Then
                                oErr.CR_Msg(217, 64, "Impressão")
                            Else
                                oPilha.Push(1)
                                GoTo Limpa1
                            End If
                        Case Else
                            oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
                    End Select
                    GoTo Sai
' Only formulas 0 to 13 are blanked here; the popped value decides where execution resumes.
Limpa1:                         'LIMPAR AS FÓRMULAS DE RELATÓRIO...
                    Dim iFrm As Int16
                    For iFrm = 0 To 13
                        Report1.SetFormula("", iFrm)
                    Next iFrm
                    ' An empty stack leaves no resume target, so error 3 is raised into
                    ' Trata_erro.
                    If oPilha.Count = 0 Then
                        Err.Raise(3)
                    End If
                    Dim itemPilha As Int32 = oPilha.Pop()
                    Select Case itemPilha
                        Case 1
                            iCont = 1
                            GoTo L0
                    End Select
                    Exit Sub
                End If
            End If
        Else
            ' Without the options frame, or with option 2, the second tab prints one person, so a
            ' picked person is required.
            If (Not frOpcoesF.Visible Or optOpcF(2).Value) AndAlso (lCodPessoa = 0 Or lCodPessoa = -1) Then
                oErr.CR_Msg(289, 16, "Crítica")
                Exit Sub
            End If

            If oLib.CR_fValidaCompetencia(txeCompet(0).Text) <> CRLib80.crEnumValCompetencia.crValCompetOk Then

                oErr.CR_Msg(535, 16, "Crítica")
                txeCompet(0).SetFocus()
                Exit Sub
            End If

            If oLib.CR_fValidaCompetencia(txeCompet(1).Text) <> CRLib80.crEnumValCompetencia.crValCompetOk Then
                oErr.CR_Msg(535, 16, "Crítica")
                txeCompet(1).SetFocus()
                Exit Sub
            End If

            ' The masked text yyyy/mm becomes the integer yyyymm, so the range check and the
            ' formula compare competências numerically.
            CompetI = CInt(Val(Mid(txeCompet(0).Text, 1, 4) & Mid(txeCompet(0).Text, 6, 2)))
            CompetF = CInt(Val(Mid(txeCompet(1).Text, 1, 4) & Mid(txeCompet(1).Text, 6, 2)))
            If CompetI > CompetF Then
                oErr.CR_Msg(283, 16, "Crítica")
                txeCompet(1).SetFocus()
                Exit Sub
            End If

            'VERIFICA SE PELO MENOS 1 TIPO DE FOLHA FOI SELECIONADO
            cps = 0
            TpFols = ""

            For y = 0 To lstTpFol.ListCount - 1
                If lstTpFol.Selected(y) Then
                    tp = lstTpFol.List(y)
                    ' List items look like "01.02 - name"; removing the dot gives "0102", and
                    ' TpFols collects "'0102','0301',".
                    tp = Strings.Left(tp, 2) & Mid(tp, 4, 2)
                    cps = cps + 1
                    TpFols = TpFols & "'" & tp & "',"
                End If
            Next y

            If cps = 0 Then
                oErr.CR_Msg(267, 16, "Crítica")
                Exit Sub
            End If

            ' RETIRA A ÚLTIMA VÍRGULA DA STRING DOS TIPOS DE FOLHAS SELECIONADAS
            TpFols = Strings.Left(TpFols, Len6(TpFols) - 1)

            'VERIFICA SE TODOS OS TIPOS DE FOLHAS FORAM SELECIONADOS
            If cps = lstTpFol.ListCount Then
                ' When every type is selected, no type clause is added at all.
                Todos_Zerados = True
            Else
                Todos_Zerados = False
            End If

            MousePointer = MousePointerConstants.vbHourglass

            CR_s77SetRPreviewDim(Report1, Me.Caption)
            Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

            sSelForm0 = ""

            ' The company condition applies only to the branch and lotação options; individual
            ' printing filters by person alone.
            If frOpcoesF.Visible And (optOpcF(0).Value Or optOpcF(1).Value) Then
                sSelForm0 = sSelForm0 & "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & HSIS.CodEmpresa & "' AND"
            End If

            sSelForm0 = sSelForm0 & " {FICHAFINANC_HEADER.fihDataCompet} >= " & CStr(CompetI)
            sSelForm0 = sSelForm0 & " AND {FICHAFINANC_HEADER.fihDataCompet} <= " & CStr(CompetF)

            If Not Todos_Zerados Then
                sSelForm0 = sSelForm0 & " AND {FICHAFINANC_HEADER.fihTipoFolhaSecund} in [" & TpFols & "]"
            End If

            ' A hidden options frame means individual printing only.
            If (Not frOpcoesF.Visible) Or (optOpcF(2).Value) Then
                sSelForm0 = sSelForm0 & " AND {FICHAFINANC_HEADER.fihCodPessoa} = " & lCodPessoa
            ElseIf optOpcF(0).Value Then
                sSelForm0 = sSelForm0 & " and {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilialF
            ElseIf optOpcF(1).Value Then
                sSelForm0 = sSelForm0 & " and {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilialF
                sSelForm0 = sSelForm0 & " and {FICHAFINANC_HEADER.fihCodLotacao} = '" & txLotacF.Text & "'"
            End If

            Report1.SelectionFormula = sSelForm0

            ' Individual printing uses report rrrcgr, and the branch and lotação filters use
            ' rrrcgs.
            If (Not frOpcoesF.Visible) Or optOpcF(2).Value Then
                Report1.ReportFileName = CR_f76MontaNomeExterno("rrrcgr", False, 0)
            Else
                Report1.ReportFileName = CR_f76MontaNomeExterno("rrrcgs", False, 0)
            End If

            If Report1.Action(1) = False Then
                oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
            End If

        End If
' Common exit that resets the progress bar and the cursor after success, cancelled validations
' inside the scan or a failed report.
Sai:
        CR_sResetProgresso()
        Me.Refresh()
        MousePointer = MousePointerConstants.vbDefault
        Exit Sub

' Reports the error, then performs the same cleanup as Sai.
Trata_erro:
        oErr.CR_TrataErros(Err.Number, ErrorToString, vbOKOnly, "Impressão")
        CR_sResetProgresso()
        Me.Refresh()
        MousePointer = MousePointerConstants.vbDefault
        Exit Sub
    End Sub

    Private Sub cbFilialF_Click() Handles cbFilialF.Click
        ' Same convention as cbFilial_Click: -1 stands for no branch selected.
        If cbFilialF.ListIndex = -1 Then
            iNroFilialF = -1
        Else
            iNroFilialF = cbFilial.ItemData(cbFilialF.ListIndex)
        End If
    End Sub

    Private Sub cmdDesmTodos_Click() Handles cmdDesmTodos.Click
        Dim i As Int16

        For i = 0 To lstTpFol.ListCount - 1
            lstTpFol.Selected(i) = False
        Next i
    End Sub

    Private Sub cmdLimpaColab_Click() Handles cmdLimpaColab.Click
        txColabs.Text = "" : sListaCodPes = ""
    End Sub

    ''' <summary>
    ''' Configures the shared picklist PL1 for the button pressed. The choice comes back through
    ''' PL1_Change with the same index.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        MousePointer = MousePointerConstants.vbHourglass
        PL1.DBClasse = HSIS.BDClasse
        PL1.DBConexao = HSIS.BDConexao
        ' Tipo is reset first, so indexes that don't set it, such as 5, run as crPListNenhum.
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPListNenhum
        PL1.Indice = Index
        Select Case Index
            Case 0
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLista
                PL1.Titulo = "Lotação"
                PL1.CodEmpresa = HSIS.CodEmpresa
                ' Lotação picks for the first tab are limited to the branch in iNroFilial, and
                ' index 4 uses the second tab's branch.
                PL1.NroFilial = iNroFilial
                PL1.Restricao = oModObj.CR_TipoRestricao

                PL1.UserGrupo = HSIS.UsrNivel
                PL1.UserID = HSIS.UsrNome
            Case 1
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPListNenhum
                PL1.Titulo = "Recibos de Pagamento"
                PL1.Campo1 = "rldCodDetal"
                PL1.Campo2 = "rldDenominacao"
                ' Only report models registered under the identifier RECPAGTO are offered.
                PL1.Sql = "RELDOC_DETAL WHERE rldCodIdent='RECPAGTO'"
                PL1.SqlOrdCod = "ORDER BY rldCodDetal ASC"
                PL1.SqlOrdAlfa = "ORDER BY rldDenominacao ASC"
            Case 3
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPListNenhum
                PL1.Titulo = "Grps"
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"
                ' Only GRPS of the current company whose habilitado flag is 0 or null are listed.
                PL1.Sql = "GPRS WHERE grpCodEmpresa='" & HSIS.CodEmpresa & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
            Case 4
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLista
                PL1.Titulo = "Lotação"
                PL1.CodEmpresa = HSIS.CodEmpresa
                PL1.NroFilial = iNroFilialF
                PL1.Restricao = oModObj.CR_TipoRestricao

                PL1.UserGrupo = HSIS.UsrNivel
                PL1.UserID = HSIS.UsrNome
            Case 5
                PL1.Titulo = "Estrutura Lotação"
                PL1.Campo1 = "eslLotacaoNroSeql"
                PL1.Campo2 = "eslLotacaoDenominacao"
                PL1.Sql = "ESTRUTURA_LOTACAO"
                PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
                PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"

            Case 2 ' time
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPListNenhum
                PL1.Titulo = "Times"
                PL1.Campo1 = "CodTime"
                PL1.Campo2 = "Denominacao"
                PL1.Sql = " PROJETO_TIME WHERE (Habilitado = 0 OR Habilitado Is Null)"

        End Select
        PL1.Ativa()
    End Sub

    Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
        Dim i As Int16

        For i = 0 To lstTpFol.ListCount - 1
            lstTpFol.Selected(i) = True
        Next i
    End Sub

    Private Sub CRMATR1_Erro(ByVal CodErro As Int32, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
    End Sub

    ''' <summary>
    ''' Handles the person picker's result. List mode accumulates people, while other modes switch
    ''' to individual printing.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

        DoEvents6()

        If Status Then
            With CRMATR1
                lCodPessoa = .CR_oCodPessoa
            End With
            ' In option 6 each pick is appended both to the code list used by the filter and to
            ' the visible registration list.
            If optOpc(6).Value Then
                If sListaCodPes = "" Then
                    sListaCodPes &= lCodPessoa
                Else
                    sListaCodPes &= "," & lCodPessoa
                End If

                If txColabs.Text = "" Then
                    txColabs.AppendText(CRMATR1.CR_oMatricula)
                Else
                    txColabs.AppendText(", " & CRMATR1.CR_oMatricula)
                End If

            Else
                ' A single pick enables and selects individual printing on both tabs.
                optOpc(3).Enabled = True
                optOpc(3).Value = True
                optOpcF(2).Value = True
            End If
        Else
            ' A cancelled pick marks the person as invalid and falls back to option 0 if
            ' individual printing was selected.
            lCodPessoa = -1
            optOpc(3).Enabled = False
            If optOpc(3).Value Then optOpc(0).Value = True
        End If

    End Sub

    ''' <summary>
    ''' Toolbar dispatcher; errors raised while unloading or printing end in the message below.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

        On Error GoTo Trata_Erro

        Select Case Button.Key
            Case "SAI"
                Unload6(Me)

            Case "IMPRIME"
                sImprime()
        End Select
        Exit Sub

Trata_Erro:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Exit Sub

    End Sub

    Private Sub CloseMe()
        Me.Close()
    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        setaHelpContextID(Me)

        Dim sConf As String = ""

        Me.Icon = FMDI.Icon

        ' Without a current payroll type the form cannot print. Closing is deferred through
        ' CloseMe with BeginInvoke so it runs after Load returns.
        If Len6(PC_sTpFolha) = 0 Then
            oErr.CR_Msg(131, 16, "Emissão Recibos de Pagamento")
            Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.CloseMe))
            Exit Sub
        End If

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        ' The all-companies option is offered only when the user has no lotação restriction.
        If oSegMgr.CR_Restricao = CRSegMgr80.crEnumRestLotac.crSegRestNenhuma Then
            optOpc(4).Enabled = True
        Else
            optOpc(4).Enabled = False
        End If

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(Report1, Me.Caption)

        Call oModObj.CR_sCarregaFiliais(cbFilial, 2)
        Call oModObj.CR_sCarregaFiliais(cbFilialF, 2)

        Call sCarregaTpFol(lstTpFol)
        lblLotacao.Caption = ""
        lblGPS.Caption = ""
        lblLotacaoF.Caption = ""

        ' MATRIC settings must be in place before CR_fStartMATRIC starts the picker; if starting
        ' fails, the form closes.
        With MATRIC
            .Cadastro = 0
            .Pessoa = 0
            .Situacao = 0
            .PermiteSelecao = True
            .TituloQuadro = "Emissão Individual"
        End With

        If CR_fStartMATRIC(CRMATR1) Then

            If HSIS.CustomID = "CST0155" Then
                Me.txMens1.Text = "Pagamento valor liquido efetivado no prazo legal através de depósito"
                Me.txMens2.Text = "bancário do colaborador conforme autorização em poder da empresa."
            End If

            ' Module option 6/13 decides whether the team filter and its controls are shown.
            oFAD.CR_fGetOpcaoModulo(6, 13, sConf)

            If Trim(sConf) = "1" Then
                A_TipoRateioProjeto = CStr(1)
            ElseIf Trim(sConf) = "2" Then
                A_TipoRateioProjeto = CStr(2)
            Else
                A_TipoRateioProjeto = CStr(0)
            End If

            If CDbl(A_TipoRateioProjeto) <> 0 Then
                optOpc(7).Enabled = True
                optOpc(7).Visible = True
                Label5.Visible = True
                Label5.Enabled = True
                txTime.Enabled = True
                txTime.Visible = True
                cmdPLst(2).Enabled = True
                cmdPLst(2).Visible = True
                lblTime.Enabled = True
                lblTime.Visible = True
            Else
                optOpc(7).Enabled = False
                optOpc(7).Visible = False
                Me.Height = 9825
                Label5.Visible = False
                Label5.Enabled = False
                txTime.Enabled = False
                txTime.Visible = False
                cmdPLst(2).Enabled = False
                cmdPLst(2).Visible = False
                lblTime.Enabled = False
                lblTime.Visible = False
            End If

            ' The second tab's branch and lotação filters are shown only for this CustomID;
            ' otherwise that tab prints individually.
            If HSIS.CustomID = "CST0004" Then
                Me.frFiltrosF.Visible = True
                Me.frOpcoesF.Visible = True
            Else
                Me.frFiltrosF.Visible = False
                Me.frOpcoesF.Visible = False
            End If

        Else
            Me.Close()

        End If
        Exit Sub

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        ' dsettrb is Nothing if no query ran, so errors from closing it are ignored.
        On Error Resume Next
        Me.dsettrb.Close()
        Me.dsettrb = Nothing
    End Sub

    Private Sub opEstrLot_Click(ByRef Index As Short)
        ' Choosing a structure mode implies the lotação filter.
        optOpc(2).Value = True
    End Sub

    Private Sub optOpc_Click(ByRef Index As Short)
        ' Clears the inputs of filters that are no longer selected; the person list is cleared on
        ' every option change.
        If optOpc(2).Value = False Then
            txLotac.Text = "" : lblLotacao.Caption = "" : txSubDvLot.Text = "" : txTime.Text = "" : lblTime.Caption = ""
        End If
        If optOpc(5).Value = False Then
            txCodGRPS.Text = "" : lblGPS.Caption = "" : txTime.Text = "" : lblTime.Caption = ""
        End If
        txColabs.Text = "" : sListaCodPes = ""
    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        ' A cancelled picklist clears only the field tied to that index.
        If Not Status Then

            Select Case Indice

                Case 0
                    txLotac.Text = "" : sLotac = "" : lblLotacao.Caption = ""
                    'Opções de Filtro
                Case 4
                    txLotacF.Text = "" : sLotacF = "" : lblLotacaoF.Caption = ""

                Case 5
                    ' Cancelling the structure pick returns to exact lotação matching and disables
                    ' sub-division mode.
                    nroPrm = 0 : txSubDvLot.Text = "" : opEstrLot(0).Value = True : opEstrLot(1).Enabled = False

            End Select
            MousePointer = MousePointerConstants.vbDefault
            Exit Sub
        End If

        Select Case Indice
            Case 0
                ' Each successful pick also selects the option that uses the picked value.
                txLotac.Text = PL1.Retorno1 : sLotac = PL1.Retorno1 : lblLotacao.Caption = PL1.Retorno2 : optOpc(2).Value = True

            Case 1
                semdCodRelat = PL1.Retorno1 : txNmRel.Text = PL1.Retorno2

            Case 3
                txCodGRPS.Text = PL1.Retorno1 : lblGPS.Caption = PL1.Retorno2 : optOpc(5).Value = True

                'Opções de Filtros
            Case 4
                txLotacF.Text = PL1.Retorno1 : sLotacF = PL1.Retorno1 : lblLotacaoF.Caption = PL1.Retorno2 : optOpcF(1).Value = True

            Case 5
                ' Retorno1 is converted to the numeric nroPrm implicitly under Option Strict Off.
                nroPrm = PL1.Retorno1 : txSubDvLot.Text = PL1.Retorno2 : opEstrLot(1).Enabled = True : opEstrLot(1).Value = True

            Case 2 ' time
                txTime.Text = PL1.Retorno1 : lblTime.Caption = PL1.Retorno2 : optOpc(7).Value = True

        End Select

        MousePointer = MousePointerConstants.vbDefault
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Fills the payroll-type list from TIPOFOLHA for P_EmpTpFolha and, for one CustomID,
    ''' preselects types stored in a system parameter.
    ''' </summary>
    Private Sub sCarregaTpFol(ByRef pLstTpFol As VBLibrary.VB6ListBox)

        Dim iCont As Short
        Dim sSql As String
        Dim dset As ADODB.Recordset
        Dim iNroTpFol As Short


        Dim ids As Object = Nothing
        Dim sel As String = ""
        Dim aRest As String = ""
        Dim paus() As Object

        On Error GoTo Trata_erro
        sSql = "SELECT tflCodFolha, tflDenominRotina FROM TIPOFOLHA WHERE tflCodEmpresa = '" & P_EmpTpFolha & "'"

        dset = HSIS.BDConexao.Execute(sSql)
        If Not dset.EOF Then
            iNroTpFol = 0
            pLstTpFol.Clear()
            While Not dset.EOF
                ' Items are formatted "00.00 - name", so code 102 shows as "01.02 - ...". sImprime
                ' relies on this layout.
                pLstTpFol.AddItem(Format6(dset.Fields("tflCodFolha").Value, "00\.00", 0, 0) & " - " & dset.Fields("tflDenominRotina").Value, -1)

                iNroTpFol = iNroTpFol + 1
                dset.MoveNext()
            End While
        End If

        If HSIS.CustomID = "CST0041" Then

            sel = "" : aRest = ""

            ' Parameter 1501 holds type codes separated by semicolons.
            oFAD.CR_fGetParametrosSistema(CRLibFAD80.crEnumFAD_TipoGEF.crFADTipoFolha, "", 0, 1501, sel)

            If sel <> "" Then

                ' Entry 0 of paus is never filled and matching starts at 1. For example,
                ' "0101;0203" gives paus(1)="01.01" and paus(2)="02.03", compared with the first
                ' five characters of each item.
                ReDim paus(0)
                ids = 0

                For iCont = 1 To Len6(sel)

                    If Mid(sel, iCont, 1) <> ";" Then
                        aRest = aRest & Mid(sel, iCont, 1)

                    Else
                        ' Une aRest com paus
                        '----------------------------------------
                        ids = ids + 1
                        ReDim Preserve paus(ids)
                        paus(ids) = Format6(aRest, "@@.@@", 0, 0)
                        aRest = ""

                    End If

                Next

                ' The text after the last semicolon has no terminator in the loop, so it is added
                ' here.
                ids = ids + 1
                ReDim Preserve paus(ids)
                paus(ids) = Format6(aRest, "@@.@@", 0, 0)

            End If

            For iCont = 1 To UBound6(paus, 1)
                For ids = 0 To lstTpFol.ListCount - 1
                    If Strings.Left(lstTpFol.List(ids), 5) = paus(iCont) Then lstTpFol.Selected(ids) = True
                Next
            Next

        End If

' Shared exit that releases the recordset on both the normal and the error path.
L0:
        dset = Nothing
        Exit Sub

Trata_erro:
        oErr.CR_TrataErros(Err.Number, ErrorToString, vbOKOnly, "Carga Cód. Folhas")
        ' After the message, execution resumes at L0 so the recordset is still released.
        Resume L0
    End Sub

    Private Sub txeCompet_GotFocus(ByRef Index As Short)

        ' The yyyy/mm mask fixes the layout that sImprime reads with Mid at positions 1-4 and 6-7.
        txeCompet(Index).Mask = "####\/##"

    End Sub

End Class
