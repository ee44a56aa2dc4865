' Builds the data for a termination term report and then prints it. Validation of the form comes
' first, then the editing masks and the rubric subgroup tables are loaded, and this workstation's
' earlier rows in oTRH and oTRD are deleted. For each person that oTRH.MontaSet selects, the
' calculated entries read through oTRD are added into the vtRubGrv slots by their grouping code.
' Those slots are then written back through oTRD as three-column rows in the 1P, 2P, 3D, 4D and 5L
' blocks, numbered by page and line, and a header row with totals is saved. Report1 is then given
' a selection formula filtered on this workstation's number and runs one or both report files.
' iErrRubr records the step reached so the handler at L9 can report it.
Imports VB = Microsoft.VisualBasic

Imports VBLibrary

Imports CRLibFAD80
Imports CRLib80
Imports CRCalUnv80
Imports CRProg80
Imports CRCadPes80
Imports CRSegMgr80
Imports CRPDR80
Imports CRRelMgr80
Imports CRLgnMgr80
Imports CRDater80
Imports CREmpMgr80
Imports CRPLst80
Imports CRRegMgr80
Imports CRSelMat80
Imports CRResMgr80
Imports CRCldar80
Imports CRHstSal80
Imports CRAudit80

Partial Friend Class f77TermoRescisaoP2685Imp
	Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Every validation failure shows a message and returns early. Once the hourglass is set, every
    ''' early return puts MousePointer back to 0.
    ''' </summary>
    Private Sub sImprime()
        Dim vDtIni As Object
        Dim vDtFim As Object
        Dim sMascAuxFil As String
        Dim sMascFil As String
        Dim sMascAuxCEI As String
        Dim sMascCEI As String
        Dim sMascAuxPIS As String
        Dim sMascPIS As String
        Dim sMascAuxCPF As String
        Dim sMascCPF As String
        Dim sCPF As String
        Dim sCEI As String
        Dim sFil As String
        Dim sPIS As String
        Dim dValProv As Double
        Dim dValDesc As Double
        Dim dValLiq As Double
        Dim dValMaiorRem_Renamed As Double
        Dim dValRemCagE_Renamed As Double
        Dim iCodErro As Short
        Dim iIndP As Short
        Dim iIndD As Short
        Dim iCodRubr As Integer
        Dim iIndRub As Short
        Dim IndiceMat1_Renamed As Short
        Dim sOKCalc As Boolean
        Dim iAnoCalc As Short
        Dim iMesCalc As Short
        Dim vCalc As Object
        Dim iResultCod As Short
        Dim aux As String
        Dim aux2 As String
        Dim iAntLin As Short
        Dim iQtdeLin As Short
        Dim wgNumLin As Short
        Dim iNroLin As Short
        Dim lAjustePreDetP2685 As Double
        Dim iLinAuxa As Short
        Dim iLinAuxb As Short
        Dim iLinAuxc As Short
        Dim iLinOriginal As Short
        Dim iPagOriginal As Short
        Dim iLinO As Short
        Dim sPensaoAlim As String
        Dim sPensaoFGTS As String
        Dim iPagBrito As Short
        Dim sFuncForm As Boolean
        Dim iL As Short
        Dim sDescr As String
        Dim iTam As Short
        Dim iNumRub As Integer
        Dim dAuxDia As Double
        Dim iDias As Short
        Dim Dif As Short
        Dim sSqlAux As String
        Dim SglOrg1 As String
        Dim iErrRubr As Short

        ' Any runtime error from here on goes to L9. The handler there reads iErrRubr to tell
        ' which step failed.
        On Error GoTo L9

        ' iErrRubr is a progress marker, not a count. It is reassigned before each risky step, and
        ' only the handler at L9 reads it.
        iErrRubr = 0
        ' Both period dates must pass IsDate6 before anything is loaded or deleted. Focus goes
        ' back to the field that failed.
        If IsDate6(txeDataInicio.FormattedText) = False Then
            iCodErro = oErr.CR_Msg(22, 64, "Crítica")
            txeDataInicio.SetFocus()
            Exit Sub
        ElseIf IsDate6(txeDataFinal.FormattedText) = False Then
            iCodErro = oErr.CR_Msg(22, 64, "Crítica")
            txeDataFinal.SetFocus()
            Exit Sub
        End If
        iErrRubr = 1
        ' With the second term option, a report name must already be chosen. Focus goes to the
        ' list button that fills txNmRel.
        If opTermResc(1).Value Then
            If txNmRel.Text = "" Then
                iCodErro = oErr.CR_Msg(24, 64, "Crítica")
                cmdPLst(1).SetFocus()
                Exit Sub
            End If
        End If
        ' With the second grouping option, a group description is required, checked after
        ' trimming.
        If opGrupo(1).Value Then
            If Trim(txDenomGrupo.Text) = "" Then
                iCodErro = oErr.CR_Msg(24, 64, "Crítica")
                cmdPLst(4).SetFocus()
                Exit Sub
            End If
        End If
        iErrRubr = 2
        vDtIni = txeDataInicio.FormattedText
        vDtFim = txeDataFinal.FormattedText
        ' PC_lCompetencia is read as year digits followed by a two-digit month, and the month
        ' before it is worked out. For example, 202401 gives year 2024 and month 1, which wraps to
        ' month 12 of 2023, so compet_ant becomes 202312. The "0#" format pads month 3 to "03".
        iAnoCalc = CShort(VB.Left(CStr(PC_lCompetencia), 4))
        iMesCalc = CShort(VB.Right(CStr(PC_lCompetencia), 2))
        iMesCalc = iMesCalc - 1
        If iMesCalc < 1 Then
            iMesCalc = 12
            iAnoCalc = iAnoCalc - 1
        End If
        compet_ant = CInt(CStr(iAnoCalc) & Format6(iMesCalc, "0#"))

        ' The first grouping option fixes wgCodGrupo at 12. Otherwise it keeps whatever value it
        ' already held.
        If opGrupo(0).Value Then
            wgCodGrupo = 12
        End If

        iErrRubr = 3
        ' The four masks are fetched in order: branch, CEI, PIS and CPF. The first nonzero result
        ' shows its own message and stops. The hourglass is not set yet, so nothing needs
        ' restoring.
        If oModObj.CR_fGetMascEdicao(4, "global", sMascAuxFil, sMascFil) > 0 Then
            iCodErro = oErr.CR_Msg(30, 16, "Crítica")
            Exit Sub
        ElseIf oModObj.CR_fGetMascEdicao(5, "global", sMascAuxCEI, sMascCEI) > 0 Then
            iCodErro = oErr.CR_Msg(31, 16, "Crítica")
            Exit Sub
        ElseIf oModObj.CR_fGetMascEdicao(14, "global", sMascAuxPIS, sMascPIS) > 0 Then
            iCodErro = oErr.CR_Msg(34, 16, "Crítica")
            Exit Sub
        ElseIf oModObj.CR_fGetMascEdicao(6, "global", sMascAuxCPF, sMascCPF) > 0 Then
            iCodErro = oErr.CR_Msg(30, 64, "Crítica")
            Exit Sub
        End If
        ' Turns the branch edit mask into a print template. It reads up to 30 characters and stops
        ' at the first space. Each "@" becomes "X", backslashes are dropped and every other
        ' character is copied. For example, the mask "@@.@@@\-@" gives "XX.XXX-X". Past the end of
        ' the mask, Mid returns an empty string, so a short mask just stops adding characters.
        iNroLin = 1
        Do While iNroLin <= 30
            Select Case Mid(sMascFil, iNroLin, 1)
                Case " "
                    Exit Do
                Case "@"
                    sFil = sFil & "X"
                Case "\"
                Case Else
                    sFil = sFil & Mid(sMascFil, iNroLin, 1)
            End Select
            iNroLin = iNroLin + 1
        Loop

        ' Same conversion for the CEI mask.
        iNroLin = 1
        Do While iNroLin <= 30
            Select Case Mid(sMascCEI, iNroLin, 1)
                Case " "
                    Exit Do
                Case "@"
                    sCEI = sCEI & "X"
                Case "\"
                Case Else
                    sCEI = sCEI & Mid(sMascCEI, iNroLin, 1)
            End Select
            iNroLin = iNroLin + 1
        Loop

        ' Same conversion for the PIS mask.
        iNroLin = 1
        Do While iNroLin <= 30
            Select Case Mid(sMascPIS, iNroLin, 1)
                Case " "
                    Exit Do
                Case "@"
                    sPIS = sPIS & "X"
                Case "\"
                Case Else
                    sPIS = sPIS & Mid(sMascPIS, iNroLin, 1)
            End Select
            iNroLin = iNroLin + 1
        Loop

        ' Same conversion for the CPF mask.
        iNroLin = 1
        Do While iNroLin <= 30
            Select Case Mid(sMascCPF, iNroLin, 1)
                Case " "
                    Exit Do
                Case "@"
                    sCPF = sCPF & "X"
                Case "\"
                Case Else
                    sCPF = sCPF & Mid(sMascCPF, iNroLin, 1)
            End Select
            iNroLin = iNroLin + 1
        Loop

        ' Hourglass pointer from here on. Every exit path below resets it to 0.
        MousePointer = 11
        ' Lines per page. When a new line would go past 19, the line counter restarts at 1 on the
        ' next page.
        wgNumLin = 19
        iErrRubr = 4

        iErrRubr = 5

        ' Loads the subgroups of the rubric group set in the options. A False result stops here,
        ' and fCarregaSubGrupo is left to show any message. The detail loop below looks rubrics up
        ' in vtRubricaSubGrupo and vtSubGrupoRubr, so this load has to come first.
        sOKCalc = fCarregaSubGrupo(F_REM.F_Opcoes.TrctNroGrupoRubPreDeterP2685)
        iErrRubr = 6

        If Not sOKCalc Then
            MousePointer = 0
            Exit Sub
        Else
            iErrRubr = 7
            'carrega as rubricas dos subgrupos
            sCarregaSubGrupoRubricas(F_REM.F_Opcoes.TrctNroGrupoRubPreDeterP2685)
        End If

        iErrRubr = 8
        ' Both row sets are keyed by workstation number and emptied before the rebuild. The report
        ' later filters on trhNroEstacao, so only rows from this run are printed.
        oTRH.NroEstacao = HSIS.NroEstacao
        oTRH.Exclui()

        oTRD.NroEstacao = HSIS.NroEstacao
        oTRD.Exclui()

        iErrRubr = 11
        ' Global parameters 10 and 17 hold the user-field identifiers. These are later passed to
        ' oEstCUs.BuscaValorCmpUsr to read each person's alimony values.
        sPensaoAlim = oModObj.CR_fGetParamGlobal(10)
        iErrRubr = 12
        sPensaoFGTS = oModObj.CR_fGetParamGlobal(17)

        iErrRubr = 13
        ' A result of -1 stops the run. iNroFilial is also used below as the branch filter of the
        ' header selection.
        iCodErro = fPesqPrRmgFil(iNroFilial)
        If iCodErro = -1 Then
            MousePointer = 0
            Exit Sub
        End If

        iErrRubr = 14
        'armazena as variaveis do header
        With oTRH
            ' The header query is keyed on the current payroll competence, sheet type, validity
            ' dates and complementary flag, plus the period typed on the form.
            .CodEmpresa = HSIS.CodEmpresa
            .Competencia = PC_lCompetencia
            .TpFolha = PC_sTpFolha
            .DtIniVig = PC_dDtIniVig
            .DtFimVig = PC_dDtFimVig
            .FolhaComplem = PC_iFolhaComplem
            .DataIni = vDtIni
            .DataFim = vDtFim
            .IdProc = txIdProc.Text

            ' optOpc picks the scope: 0 is a branch, 1 is a branch plus txLotac, 2 is one person,
            ' 3 is a branch area and 5 is a GPS code. Options 3 and 5 need their field filled in.
            ' If the field is blank, no branch matches and Opc is not set here. A non-numeric GPS
            ' code makes CShort raise an error, which is handled at L9.
            If optOpc(0).Value Then
                .Opc = 0
                .Filial = iNroFilial
            ElseIf optOpc(1).Value Then
                .Opc = 1
                .Filial = iNroFilial
                .Lotac = txLotac.Text
            ElseIf optOpc(2).Value Then
                .Opc = 2
                .CodPessoa = lCodPessoa
            ElseIf optOpc(3).Value And Trim(sArea) <> "" Then
                .Opc = 3
                .Filial = iNroFilial
                .CodArea = sArea
            ElseIf optOpc(5).Value And Trim(txCodGRPS.Text) <> "" Then
                .Opc = 5
                .CodGPS = CShort(txCodGRPS.Text)
            End If

            .TipoFlCalc = PC_iTipoFlCalc
            ' With TotalSet on, MontaSet opens the selection. A nonzero Retorno means no one
            ' matched, and the run stops before any row is written.
            .TotalSet = True
            .MontaSet()
            If .Retorno <> 0 Then
                MsgBox6("Nenhum colaborador foi selecionado Header!", MsgBoxStyle.Critical, "Crítica")
                MousePointer = 0
                Exit Sub
            End If
        End With

        iErrRubr = 15
        ' One pass per selected person. LeProximo at the end of the pass moves on, and a nonzero
        ' Retorno ends the loop.
        Do While oTRH.Retorno = 0

            ' montando os dados do detalhe
            iPagOriginal = 1
            iLinOriginal = 0
            iLinO = 0

            With oTRD
                ' Reads this person's calculated entries using the same competence keys as the
                ' header. If a person has no entries, the whole run stops, not just this person.
                .CodPessoa = oTRH.CodPessoa
                .Competencia = PC_lCompetencia
                .TpFolha = PC_sTpFolha
                .DtIniVig = PC_dDtIniVig
                .FolhaComplem = PC_iFolhaComplem
                .TotalSet = True
                .MontaSet()
                If .Retorno <> 0 Then
                    MsgBox6("Nenhum colaborador foi selecionado Detalhe!", MsgBoxStyle.Critical, "Crítica")
                    MousePointer = 0
                    Exit Sub
                End If
            End With

            ' Every accumulation slot, including slot 0, is cleared so amounts from the previous
            ' person do not carry over.
            For iIndRub = 0 To UBound6(vtRubGrv, 1)
                With vtRubGrv(iIndRub)
                    .CodRubrica = 0
                    .TipoRub = ""
                    .DenomRub = ""
                    .Refer = 0
                    .Valor = 0
                    .CmpTexto1 = ""
                    .CmpInt1 = 0
                    .CmpInt2 = 0
                    .ReferAux = 0
                    .ValorAux = 0
                    .TipoReferencia = ""
                    .TipoReferenciaAux = ""
                End With
            Next iIndRub

            iErrRubr = 16
            ' These two values feed RemFinsResc after the detail rows are written. They are reset
            ' per person so a person without them gets 0.
            dValMaiorRem_Renamed = 0
            dValRemCagE_Renamed = 0
            Do While oTRD.Retorno = 0

                ' Entries with these link codes carry totals rather than rubrics. MAIORREM and
                ' REMCAGED are the ones later used for the header remuneration.
                If UCase(oTRD.Vinculacao) = "TOTPROV" Then
                    dValProv = oTRD.ValorMonetario
                ElseIf UCase(oTRD.Vinculacao) = "TOTDESC" Then
                    dValDesc = oTRD.ValorMonetario
                ElseIf UCase(oTRD.Vinculacao) = "LIQUIDO" Then
                    dValLiq = oTRD.ValorMonetario
                ElseIf UCase(oTRD.Vinculacao) = "MAIORREM" Then
                    dValMaiorRem_Renamed = oTRD.ValorMonetario
                ElseIf UCase(oTRD.Vinculacao) = "REMCAGED" Then
                    dValRemCagE_Renamed = oTRD.ValorMonetario
                End If

                iErrRubr = 17
                'Se for provento ou desconto
                If oTRD.Tipo = "P" Or oTRD.Tipo = "D" Then

                    iErrRubr = 21
                    'Desconsidera se nao estiver vinculada a alguma rubrica de subgrupo
                    If vtRubricaSubGrupo(oTRD.CodigoRubrica) = 0 Then
                        ' A rubric that belongs to no subgroup stops the whole run, unless its
                        ' link code is COBERTURA. Those entries are skipped silently.
                        If UCase(oTRD.Vinculacao) <> "COBERTURA" Then
                            MsgBox6("A rubrica " & oTRD.CodigoRubrica & " não está vinculada a nenhum subgrupo", MsgBoxStyle.Critical, "Crítica")
                            MousePointer = 0
                            Exit Sub
                        Else
                            ' incluído otrd.vinculacao para nao mostar no termo as rubricas de sal.fam
                            GoTo ProximoDet
                        End If
                    End If
                    ' A subgroup whose grouping code is "9999" is left out of the term.
                    If vtSubGrupoRubr(vtRubricaSubGrupo(oTRD.CodigoRubrica), oTRD.CodigoRubrica).CodGrupamento = "9999" Then
                        GoTo ProximoDet
                    End If

                    iErrRubr = 22
                    ' The grouping code must be numeric. It may be negative, which means the
                    ' amount is subtracted below.
                    If Not IsNumeric6(vtSubGrupoRubr(vtRubricaSubGrupo(oTRD.CodigoRubrica), oTRD.CodigoRubrica).CodGrupamento) Then
                        MsgBox6("O código de agrupamento do subgrupo " & vtRubricaSubGrupo(oTRD.CodigoRubrica) & " é inválido" & " (" & vtSubGrupoRubr(vtRubricaSubGrupo(oTRD.CodigoRubrica), oTRD.CodigoRubrica).CodGrupamento & ")", MsgBoxStyle.Critical, "Crítica")
                        MousePointer = 0
                        Exit Sub
                    End If
                    ' The grouping code picks the accumulation slot in vtRubGrv. Several rubrics
                    ' with the same code add into one slot.
                    iCodRubr = CInt(vtSubGrupoRubr(vtRubricaSubGrupo(oTRD.CodigoRubrica), oTRD.CodigoRubrica).CodGrupamento)
                    iErrRubr = 23
                    ' Scales the code into a slot index: codes below 100 are multiplied by 100,
                    ' codes below 1000 by 10, and larger ones are kept. For example, 50 becomes
                    ' 5000, 641 becomes 6410 and 1141 stays 1141. A negative code such as -63 goes
                    ' to slot 6300. The printing loops reverse this to get the code back.
                    IndiceMat1_Renamed = Abs6(iCodRubr)
                    iErrRubr = 24
                    If IndiceMat1_Renamed < 100 Then
                        IndiceMat1_Renamed = IndiceMat1_Renamed * 100
                    ElseIf IndiceMat1_Renamed < 1000 Then
                        IndiceMat1_Renamed = IndiceMat1_Renamed * 10
                    End If
                    iErrRubr = 25
                    ' A negative code subtracts the entry's reference and amount from the slot. It
                    ' also adds them to ReferAux and ValorAux, which the "Saldo de Salário" text
                    ' later uses as absences. The name is set only if the slot has none yet.
                    ' TipoRub is not set here, so a slot fed only by negative codes is printed
                    ' neither as a provento nor as a desconto.
                    If iCodRubr < 0 Then
                        iErrRubr = 26
                        With vtRubGrv(IndiceMat1_Renamed)
                            iErrRubr = 27
                            .CodRubrica = Abs6(iCodRubr)
                            If .DenomRub = "" Then
                                .DenomRub = vtSubGrupo(vtRubricaSubGrupo(oTRD.CodigoRubrica)).Denom
                            End If
                            ' Each running value goes through Format6 with two decimals, so the
                            ' slot keeps amounts rounded to cents.
                            .Refer = Format6(.Refer - oTRD.ValorReferencia, "#,##0.00")
                            .Valor = Format6(.Valor - oTRD.ValorMonetario, "#,##0.00")
                            .ReferAux = .ReferAux + oTRD.ValorReferencia
                            .ValorAux = .ValorAux + oTRD.ValorMonetario
                            iErrRubr = 28
                            .TipoReferenciaAux = oTRD.TipoReferencia
                        End With
                    Else
                        iErrRubr = 29
                        ' A positive code adds into the slot. The slot's name, type and reference
                        ' type come from the latest entry, so with mixed entries the last one read
                        ' wins.
                        With vtRubGrv(IndiceMat1_Renamed)
                            iErrRubr = 30
                            .CodRubrica = Abs6(iCodRubr)
                            .DenomRub = vtSubGrupo(vtRubricaSubGrupo(oTRD.CodigoRubrica)).Denom
                            .TipoRub = oTRD.Tipo
                            .TipoReferencia = oTRD.TipoReferencia
                            .Refer = .Refer + oTRD.ValorReferencia
                            .Valor = .Valor + oTRD.ValorMonetario
                            iErrRubr = 31
                        End With
                    End If
                End If
' Skipped entries jump here, so the reader still moves to the next entry.
ProximoDet:
                oTRD.LeProximo()
            Loop
            '  fim do loop do detalhe

            With oTRD
                ' From here oTRD is used to write rows. Station, company and person form part of
                ' each row's key, together with the page and line set before every save.
                .NroEstacao = HSIS.NroEstacao
                .CodEmpresa = HSIS.CodEmpresa
                .CodPessoa = oTRH.CodPessoa
            End With

            ' iIndP is the column, 1 to 3, within the current provento row. It goes back to 0
            ' after column 3, so the next provento starts a new line.
            iIndP = 0
            iErrRubr = 32
            dValProv = 0
            ' Slots are visited in ascending index order, so a smaller grouping code prints
            ' earlier. Slot 0 is never printed.
            For iIndRub = 1 To UBound6(vtRubGrv, 1)
                iErrRubr = 33
                If vtRubGrv(iIndRub).TipoRub = "P" Then
                    oTRD.TituloQuadro = "1P"
                    aux2 = ""
                    ' Grouping code 50 gets a built text with a day count. When the reference type
                    ' is HS, hours are divided by HorasDia, so 80 hours at 8 hours a day gives 10.
                    ' Otherwise, if the absences were in hours, the absences are added back and
                    ' then taken off again as days. For example, 30 days minus 16 absence hours
                    ' gives a Refer of 14. Adding back 16 gives 30, and 16/8 = 2 days gives 28
                    ' days. fExtraiValor then turns the formatted number into the text that is
                    ' printed.
                    If vtRubGrv(iIndRub).CodRubrica = 50 Then
                        '"Saldo de Salário"
                        aux2 = "Saldo de Sal" & ChrW(225) & "rio "
                        sDescr = ""
                        If oTRH.HorasDia <> 0 And vtRubGrv(iIndRub).Refer <> 0 Then
                            If UCase(vtRubGrv(iIndRub).TipoReferencia) = "HS" Then
                                sDescr = Format6(vtRubGrv(iIndRub).Refer / oTRH.HorasDia, "#,##0.00")
                            Else
                                If UCase(vtRubGrv(iIndRub).TipoReferenciaAux) = "HS" Then
                                    vtRubGrv(iIndRub).Refer = vtRubGrv(iIndRub).Refer + vtRubGrv(iIndRub).ReferAux
                                    sDescr = Format6(vtRubGrv(iIndRub).ReferAux / oTRH.HorasDia, "#,##0.00")
                                    vtRubGrv(iIndRub).Refer = vtRubGrv(iIndRub).Refer - sDescr
                                End If
                                sDescr = Format6(vtRubGrv(iIndRub).Refer, "#,##0.00")
                            End If
                            sDescr = fExtraiValor(sDescr)
                            aux2 = aux2 & sDescr & "/dias"
                        Else
                            ' With no hours per day or no reference, a blank line for the days is
                            ' printed. sDescr is still empty at this point.
                            aux2 = aux2 & sDescr & "___/dias"
                        End If
                        aux2 = aux2 & "   (líquido de "
                        ' The absences part uses what negative codes put into ReferAux and
                        ' ValorAux. Hours are converted to days only when HorasDia is nonzero.
                        If vtRubGrv(iIndRub).ValorAux <> 0 Then
                            If UCase(vtRubGrv(iIndRub).TipoReferenciaAux) = "HS" And oTRH.HorasDia <> 0 Then
                                sDescr = Format6(vtRubGrv(iIndRub).ReferAux / oTRH.HorasDia, "#,##0.00")
                            Else
                                sDescr = Format6(vtRubGrv(iIndRub).ReferAux, "#,##0.00")
                            End If
                            sDescr = fExtraiValor(sDescr)
                            aux2 = aux2 & sDescr & "/faltas"
                        Else
                            aux2 = aux2 & "___/faltas"
                        End If
                        aux2 = aux2 & " e DSR)"

                    ElseIf vtRubGrv(iIndRub).CodRubrica = 63 Then
                        '"13o Salário Proporcional "
                        aux2 = "13º Salário Proporcional "
                        ' The count of twelfths is shown only when the slot has a reference.
                        If vtRubGrv(iIndRub).Refer <> 0 Then
                            sDescr = Format6(vtRubGrv(iIndRub).Refer, "#,##0.00")
                            sDescr = fExtraiValor(sDescr)
                            aux2 = aux2 & sDescr & "/12 avos"
                        End If

                    ElseIf vtRubGrv(iIndRub).CodRubrica = 641 Then
                        '"13o Salário Exercício "
                        aux2 = "13º Salário Exercício   " & Year(CDate(PC_dDtIniVigOrig)) & " "
                        ' The year is taken from PC_dDtIniVigOrig. The twelfths are added only
                        ' when there is a reference.
                        If vtRubGrv(iIndRub).Refer <> 0 Then
                            sDescr = Format6(vtRubGrv(iIndRub).Refer, "#,##0.00")
                            sDescr = fExtraiValor(sDescr)
                            aux2 = aux2 & sDescr & "/12 avos"
                        End If

                    ElseIf vtRubGrv(iIndRub).CodRubrica = 65 Then

                        '"Férias Proporcionais "
                        aux2 = "Férias Proporcionais "
                        ' Names containing "aaa" take the slot's own reference. Otherwise the
                        ' twelfths come from the header's AvosFeriasProp.
                        If vtRubGrv(iIndRub).Refer <> 0 Then
                            If InStr(vtRubGrv(iIndRub).DenomRub, "aaa") > 0 Then
                                sDescr = Format6(vtRubGrv(iIndRub).Refer, "##0.00")
                            Else
                                sDescr = Format6(oTRH.AvosFeriasProp, "##0.00")
                            End If
                            sDescr = fExtraiValor(sDescr)
                            aux2 = aux2 & sDescr & "/12 avos"
                        End If
                    ElseIf vtRubGrv(iIndRub).CodRubrica = 661 Then
                        '"Férias Vencidas "
                        aux2 = "Férias Venc. Per. Aquis. "
                        ' Grouping code 661 prints an acquisition period starting at
                        ' DtInicPerAquisitivo. It needs nonzero AvosFeriasVenc and a valid start
                        ' date; otherwise a blank date range is printed.
                        If oTRH.AvosFeriasVenc <> 0 And IsDate6(oTRH.DtInicPerAquisitivo) Then
                            ' With a reference of up to 30, the period ends one year later, minus
                            ' one day. For example, 01/03/2022 gives 28/02/2023. When
                            ' CR_f77VerifSuspContr returns 1, CR_f77DeterFimPerAqs may supply a
                            ' different end date in aux, and that date is used as it comes.
                            If vtRubGrv(iIndRub).Refer <= 30 Then
                                vCalc = DateAdd6("yyyy", 1, oTRH.DtInicPerAquisitivo)
                                iResultCod = oModObj.CR_f77VerifSuspContr(oTRH.CodPessoa, CStr(oTRH.DtInicPerAquisitivo), CStr(vCalc))
                                If iResultCod = 1 Then
                                    vCalc = DateAdd6("d", -1, vCalc)
                                    iCodErro = oModObj.CR_f77DeterFimPerAqs(oTRH.CodPessoa, CStr(oTRH.DtInicPerAquisitivo), CStr(vCalc), aux)
                                    If aux <> "" Then
                                        vCalc = aux
                                        aux2 = aux2 & (oTRH.DtInicPerAquisitivo & " a " & vCalc)
                                    Else
                                        vCalc = DateAdd6("d", -1, vCalc)
                                        aux2 = aux2 & (oTRH.DtInicPerAquisitivo & " a " & vCalc)
                                    End If
                                Else
                                    vCalc = DateAdd6("d", -1, vCalc)
                                    aux2 = aux2 & (oTRH.DtInicPerAquisitivo & " a " & vCalc)
                                End If
                            Else
                                ' With more than 30, each 30 counts as one year, rounded up. A
                                ' reference of 45 gives 1.5, so 2 years. A reference of 60 gives
                                ' exactly 2 years. The end date is the start plus those years,
                                ' minus one day.
                                dAuxDia = vtRubGrv(iIndRub).Refer / 30
                                iDias = Fix(vtRubGrv(iIndRub).Refer / 30)
                                If dAuxDia > iDias Then
                                    vCalc = DateAdd6("yyyy", 1 + iDias, oTRH.DtInicPerAquisitivo)
                                Else
                                    vCalc = DateAdd6("yyyy", iDias, oTRH.DtInicPerAquisitivo)
                                End If
                                vCalc = DateAdd6("d", -1, vCalc)
                                aux2 = aux2 & (oTRH.DtInicPerAquisitivo & " a " & vCalc)
                            End If
                        Else
                            aux2 = aux2 & "___/___/____ a ___/___/____"
                        End If

                    ElseIf Not vtRubGrv(iIndRub).Refer = 0 Then
                        ' In a subgroup name, "aaa" marks where the reference value goes, and
                        ' "aaaaa" asks for four decimals. The name is spliced as the text before
                        ' the marker, the value, a space, then the text from four characters after
                        ' the marker. For example, "Adicional aaa %" with reference 40 becomes
                        ' "Adicional " + value + " " + "%".
                        iTam = InStr(vtRubGrv(iIndRub).DenomRub, "aaaaa")
                        iL = InStr(vtRubGrv(iIndRub).DenomRub, "aaa")
                        If iL <> 0 Then
                            If iTam <> 0 Then
                                sDescr = Format6(vtRubGrv(iIndRub).Refer, "#,##0.0000")
                            Else
                                sDescr = Format6(vtRubGrv(iIndRub).Refer, "#,##0.00")
                            End If
                            sDescr = fExtraiValor(sDescr)
                            aux2 = Mid(vtRubGrv(iIndRub).DenomRub, 1, iL - 1) & sDescr & " " & Mid(vtRubGrv(iIndRub).DenomRub, iL + 4)
                        Else
                            aux2 = vtRubGrv(iIndRub).DenomRub
                        End If
                    Else
                        aux2 = vtRubGrv(iIndRub).DenomRub
                    End If


                    iIndP = iIndP + 1
                    ' The first column opens a new line and may roll over to a new page. Lines are
                    ' stored times 100, leaving room for the filler rows later numbered just
                    ' before a block line. Columns 2 and 3 reuse the same page and line, so
                    ' BuscaChave finds that row again.
                    If iIndP = 1 Then
                        iLinOriginal = iLinOriginal + 1
                        If iLinOriginal > wgNumLin Then
                            iLinOriginal = 1
                            iPagOriginal = iPagOriginal + 1
                        End If
                        oTRD.NroPagina = iPagOriginal
                        oTRD.NroLinha = iLinOriginal * 100
                        oTRD.CodRubrica1 = vtRubGrv(iIndRub).CodRubrica
                        iErrRubr = 34
                        oTRD.DenRubrica1 = aux2
                        oTRD.Referencia1 = vtRubGrv(iIndRub).Refer
                        oTRD.Valor1 = vtRubGrv(iIndRub).Valor
                        oTRD.CodRubrica2 = 0
                        oTRD.DenRubrica2 = ""
                        oTRD.Referencia2 = 0
                        oTRD.Valor2 = 0
                        oTRD.CodRubrica3 = 0
                        oTRD.DenRubrica3 = ""
                        oTRD.Referencia3 = 0
                        oTRD.Valor3 = 0
                        ' The gross total adds the values actually placed on rows, not the TOTPROV
                        ' entry.
                        dValProv = dValProv + oTRD.Valor1
                        oTRD.ColRubrica = 1
                        ' When BuscaChave finds the current key, the row is saved with Salva(2);
                        ' when it does not, with Salva(1). Every row write below follows this
                        ' pattern.
                        If oTRD.BuscaChave Then
                            oTRD.Salva(2)
                        Else
                            oTRD.Salva(1)
                        End If
                    ElseIf iIndP = 2 Then
                        iErrRubr = 40
                        oTRD.CodRubrica2 = vtRubGrv(iIndRub).CodRubrica
                        iErrRubr = 44
                        oTRD.DenRubrica2 = aux2
                        oTRD.Referencia2 = vtRubGrv(iIndRub).Refer
                        oTRD.Valor2 = vtRubGrv(iIndRub).Valor
                        oTRD.CodRubrica3 = 0
                        oTRD.DenRubrica3 = ""
                        oTRD.Referencia3 = 0
                        oTRD.Valor3 = 0
                        dValProv = dValProv + oTRD.Valor2
                        oTRD.ColRubrica = 2
                        If oTRD.BuscaChave Then
                            oTRD.Salva(2)
                        Else
                            oTRD.Salva(1)
                        End If
                    Else
                        oTRD.CodRubrica3 = vtRubGrv(iIndRub).CodRubrica
                        oTRD.DenRubrica3 = aux2
                        oTRD.Referencia3 = vtRubGrv(iIndRub).Refer
                        oTRD.Valor3 = vtRubGrv(iIndRub).Valor
                        oTRD.ColRubrica = 3
                        If oTRD.BuscaChave Then
                            oTRD.Salva(2)
                        Else
                            oTRD.Salva(1)
                        End If
                        iIndP = 0
                        dValProv = dValProv + oTRD.Valor3
                    End If
                Else
                    'Gravar no arquivo texto caso as variaveis de provento estejam zeradas
                    sFuncForm = False
                    ' Slots that are not proventos still get a placeholder cell when their index
                    ' is one of the fixed slots listed here. The placeholder carries the reference
                    ' 99991234 and a name from fGeraNomeProv, so these slots take up space on the
                    ' form even when empty.
                    Select Case iIndRub
                        Case 5000, 5300, 5610, 5900, 6300, 6610, 7000
                            sFuncForm = True
                        Case 5100, 5400, 5700, 6000, 6410, 6800, 7100
                            sFuncForm = True
                        Case 5200, 5500, 5800, 6200, 6500, 6900
                            sFuncForm = True
                    End Select
                    aux2 = ""
                    If sFuncForm Then
                        'numero total de memo-campos
                        If iIndRub Mod 100 = 0 Then
                            iNumRub = iIndRub \ 100
                        Else
                            iNumRub = iIndRub \ 10
                        End If

                        ' All three columns' fields are cleared before the placeholder is put in
                        ' its column. The whole row is then saved with those fields.
                        oTRD.CodRubrica1 = 0
                        oTRD.DenRubrica1 = ""
                        oTRD.Referencia1 = 0
                        oTRD.Valor1 = 0
                        oTRD.CodRubrica2 = 0
                        oTRD.DenRubrica2 = ""
                        oTRD.Referencia2 = 0
                        oTRD.Valor2 = 0
                        oTRD.CodRubrica3 = 0
                        oTRD.DenRubrica3 = ""
                        oTRD.Referencia3 = 0
                        oTRD.Valor3 = 0
                        oTRD.TituloQuadro = "1P"
                        iIndP = iIndP + 1
                        If iIndP = 1 Then
                            iLinOriginal = iLinOriginal + 1
                            If iLinOriginal > wgNumLin Then
                                iLinOriginal = 1
                                iPagOriginal = iPagOriginal + 1
                            End If
                            oTRD.NroPagina = iPagOriginal
                            oTRD.NroLinha = iLinOriginal * 100
                            oTRD.ColRubrica = 1
                            oTRD.CodRubrica1 = iNumRub
                            oTRD.DenRubrica1 = fGeraNomeProv(iIndRub)
                            oTRD.Referencia1 = 99991234
                        ElseIf iIndP = 2 Then
                            oTRD.ColRubrica = 2
                            oTRD.CodRubrica2 = iNumRub
                            oTRD.DenRubrica2 = fGeraNomeProv(iIndRub)
                            oTRD.Referencia2 = 99991234
                        Else
                            oTRD.ColRubrica = 3
                            oTRD.CodRubrica3 = iNumRub
                            oTRD.DenRubrica3 = fGeraNomeProv(iIndRub)
                            oTRD.Referencia3 = 99991234
                            iIndP = 0
                        End If
                        If oTRD.BuscaChave Then
                            oTRD.Salva(2)
                        Else
                            oTRD.Salva(1)
                        End If
                    End If
                End If 'If vtRubGrv(iIndRub).TipoRub = "P" Then
                '*** finaliza a montagem dos proventos
            Next iIndRub

            iErrRubr = 45
            ' If the last provento row has fewer than three columns, it is saved once more with
            ' its current fields.
            If iIndP <> 0 Then
                If oTRD.BuscaChave Then
                    oTRD.Salva(2)
                Else
                    oTRD.Salva(1)
                End If
            End If

            iErrRubr = 46
            ' The gross total goes on its own new line, in column 3, with code 997. iLinAuxb keeps
            ' that line's page and iLinAuxa keeps its line times 100. The adjustment and the
            ' filler rows below are placed from them.
            oTRD.TituloQuadro = "2P"
            iLinOriginal = iLinOriginal + 1
            If iLinOriginal > wgNumLin Then
                iLinOriginal = 1
                iPagOriginal = iPagOriginal + 1
            End If
            oTRD.NroPagina = iPagOriginal
            oTRD.NroLinha = iLinOriginal * 100

            'TUDO ISSO PARA ABAIXO GRAVAR O AJUSTE NA MESMA PAGINA E NA MESMA LINHA DO 2P
            iLinAuxb = iPagOriginal
            iLinAuxa = iLinOriginal * 100

            oTRD.CodRubrica1 = 0
            oTRD.DenRubrica1 = ""
            oTRD.Referencia1 = 0
            oTRD.Valor1 = 0
            oTRD.CodRubrica2 = 0
            oTRD.DenRubrica2 = ""
            oTRD.Referencia2 = 0
            oTRD.Valor2 = 0
            oTRD.CodRubrica3 = 997
            oTRD.DenRubrica3 = "TOTAL BRUTO"
            oTRD.Referencia3 = 0
            ' Rounds to two decimals before the total is written and later stored in the header.
            dValProv = Format6(dValProv, "#,##0.00")
            oTRD.Valor3 = dValProv
            If oTRD.BuscaChave Then
                oTRD.Salva(2)
            Else
                oTRD.Salva(1)
            End If
            iIndD = 0
            iErrRubr = 47

            ' Deductions use the same three-column layout under 3D, with the same "aaa" reference
            ' splicing as the generic provento names.
            dValDesc = 0
            For iIndRub = 1 To UBound6(vtRubGrv, 1)
                If vtRubGrv(iIndRub).TipoRub = "D" Then
                    oTRD.TituloQuadro = "3D"
                    iIndD = iIndD + 1
                    If iIndD = 1 Then
                        iLinOriginal = iLinOriginal + 1
                        If iLinOriginal > wgNumLin Then
                            iLinOriginal = 1
                            iPagOriginal = iPagOriginal + 1
                        End If
                        oTRD.NroPagina = iPagOriginal
                        oTRD.NroLinha = iLinOriginal * 100
                        oTRD.CodRubrica1 = vtRubGrv(iIndRub).CodRubrica
                        If vtRubGrv(iIndRub).Refer <> 0 Then
                            iTam = InStr(vtRubGrv(iIndRub).DenomRub, "aaaaa")
                            iL = InStr(vtRubGrv(iIndRub).DenomRub, "aaa")
                            If iL <> 0 And vtRubGrv(iIndRub).Refer <> 0 Then
                                If iTam <> 0 Then
                                    sDescr = Format6(vtRubGrv(iIndRub).Refer, "#,##0.0000")
                                Else
                                    sDescr = Format6(vtRubGrv(iIndRub).Refer, "#,##0.00")
                                End If
                                sDescr = fExtraiValor(sDescr)
                                oTRD.DenRubrica1 = Mid(vtRubGrv(iIndRub).DenomRub, 1, iL - 1) & sDescr & " " & Mid(vtRubGrv(iIndRub).DenomRub, iL + 4)
                            Else
                                oTRD.DenRubrica1 = vtRubGrv(iIndRub).DenomRub
                            End If
                        Else
                            oTRD.DenRubrica1 = vtRubGrv(iIndRub).DenomRub
                        End If
                        oTRD.Referencia1 = vtRubGrv(iIndRub).Refer
                        oTRD.Valor1 = vtRubGrv(iIndRub).Valor
                        oTRD.CodRubrica2 = 0
                        oTRD.DenRubrica2 = ""
                        oTRD.Referencia2 = 0
                        oTRD.Valor2 = 0
                        oTRD.CodRubrica3 = 0
                        oTRD.DenRubrica3 = ""
                        oTRD.Referencia3 = 0
                        oTRD.Valor3 = 0
                        oTRD.ColRubrica = 1
                        If oTRD.BuscaChave Then
                            oTRD.Salva(2)
                        Else
                            oTRD.Salva(1)
                        End If
                        dValDesc = dValDesc + oTRD.Valor1
                    ElseIf iIndD = 2 Then
                        oTRD.CodRubrica2 = vtRubGrv(iIndRub).CodRubrica
                        If vtRubGrv(iIndRub).Refer <> 0 Then
                            iTam = InStr(vtRubGrv(iIndRub).DenomRub, "aaaaa")
                            iL = InStr(vtRubGrv(iIndRub).DenomRub, "aaa")
                            If iL <> 0 And vtRubGrv(iIndRub).Refer <> 0 Then
                                If iTam <> 0 Then
                                    sDescr = Format6(vtRubGrv(iIndRub).Refer, "#,##0.0000")
                                Else
                                    sDescr = Format6(vtRubGrv(iIndRub).Refer, "#,##0.00")
                                End If
                                sDescr = fExtraiValor(sDescr)
                                oTRD.DenRubrica2 = Mid(vtRubGrv(iIndRub).DenomRub, 1, iL - 1) & sDescr & " " & Mid(vtRubGrv(iIndRub).DenomRub, iL + 4)
                            Else
                                oTRD.DenRubrica2 = vtRubGrv(iIndRub).DenomRub
                            End If
                        Else
                            oTRD.DenRubrica2 = vtRubGrv(iIndRub).DenomRub
                        End If
                        oTRD.Referencia2 = vtRubGrv(iIndRub).Refer
                        oTRD.Valor2 = vtRubGrv(iIndRub).Valor
                        oTRD.ColRubrica = 2
                        If oTRD.BuscaChave Then
                            oTRD.Salva(2)
                        Else
                            oTRD.Salva(1)
                        End If
                        dValDesc = dValDesc + oTRD.Valor2
                    Else
                        oTRD.CodRubrica3 = vtRubGrv(iIndRub).CodRubrica
                        If vtRubGrv(iIndRub).Refer <> 0 Then
                            iTam = InStr(vtRubGrv(iIndRub).DenomRub, "aaaaa")
                            iL = InStr(vtRubGrv(iIndRub).DenomRub, "aaa")
                            If iL <> 0 And vtRubGrv(iIndRub).Refer <> 0 Then
                                If iTam <> 0 Then
                                    sDescr = Format6(vtRubGrv(iIndRub).Refer, "#,##0.0000")
                                Else
                                    sDescr = Format6(vtRubGrv(iIndRub).Refer, "#,##0.00")
                                End If
                                sDescr = fExtraiValor(sDescr)
                                oTRD.DenRubrica3 = Mid(vtRubGrv(iIndRub).DenomRub, 1, iL - 1) & sDescr & " " & Mid(vtRubGrv(iIndRub).DenomRub, iL + 4)
                            Else
                                oTRD.DenRubrica3 = vtRubGrv(iIndRub).DenomRub
                            End If
                        Else
                            oTRD.DenRubrica3 = vtRubGrv(iIndRub).DenomRub
                        End If
                        oTRD.Referencia3 = vtRubGrv(iIndRub).Refer
                        oTRD.Valor3 = vtRubGrv(iIndRub).Valor
                        oTRD.ColRubrica = 3
                        iIndD = 0
                        If oTRD.BuscaChave Then
                            oTRD.Salva(2)
                        Else
                            oTRD.Salva(1)
                        End If
                        dValDesc = dValDesc + oTRD.Valor3
                    End If
                Else
                    'Gravar no arquivo texto caso as variaveis de desconto estejam zeradas
                    sFuncForm = False
                    ' Fixed desconto slots that received no deduction still get a placeholder
                    ' cell. Slots below 1100 are divided by 10, so 1020 gives 102. Slots from 1100
                    ' up keep their index, so 1141 stays 1141.
                    Select Case iIndRub
                        Case 1000, 1030, 1141
                            sFuncForm = True
                        Case 1010, 1121, 1142
                            sFuncForm = True
                        Case 1020, 1122
                            sFuncForm = True
                    End Select
                    If sFuncForm Then
                        'numero total de memo-campos
                        If iIndRub < 1100 Then
                            iNumRub = iIndRub \ 10
                        Else
                            iNumRub = iIndRub
                        End If
                        oTRD.CodRubrica1 = 0
                        oTRD.DenRubrica1 = ""
                        oTRD.Referencia1 = 0
                        oTRD.Valor1 = 0
                        oTRD.CodRubrica2 = 0
                        oTRD.DenRubrica2 = ""
                        oTRD.Referencia2 = 0
                        oTRD.Valor2 = 0
                        oTRD.CodRubrica3 = 0
                        oTRD.DenRubrica3 = ""
                        oTRD.Referencia3 = 0
                        oTRD.Valor3 = 0
                        oTRD.TituloQuadro = "3D"
                        iIndD = iIndD + 1
                        If iIndD = 1 Then
                            iLinOriginal = iLinOriginal + 1
                            If iLinOriginal > wgNumLin Then
                                iLinOriginal = 1
                                iPagOriginal = iPagOriginal + 1
                            End If
                            oTRD.NroPagina = iPagOriginal
                            oTRD.NroLinha = iLinOriginal * 100
                            oTRD.ColRubrica = 1
                            oTRD.CodRubrica1 = iNumRub
                            oTRD.DenRubrica1 = fGeraNomeDesc(iIndRub)
                            oTRD.Referencia1 = 99991234
                        ElseIf iIndD = 2 Then
                            oTRD.ColRubrica = 2
                            oTRD.CodRubrica2 = iNumRub
                            oTRD.DenRubrica2 = fGeraNomeDesc(iIndRub)
                            oTRD.Referencia2 = 99991234
                        Else
                            oTRD.ColRubrica = 3
                            oTRD.CodRubrica3 = iNumRub
                            oTRD.DenRubrica3 = fGeraNomeDesc(iIndRub)
                            oTRD.Referencia3 = 99991234
                            iIndD = 0
                        End If
                        If oTRD.BuscaChave Then
                            oTRD.Salva(2)
                        Else
                            oTRD.Salva(1)
                        End If
                    End If
                End If 'If vtRubGrv(iIndRub).TipoRub = "D" Then
                '*** finaliza a montagem dos descontos

            Next iIndRub

            iErrRubr = 48
            ' If the last desconto row has fewer than three columns, it is saved once more.
            If iIndD <> 0 Then
                If oTRD.BuscaChave Then
                    oTRD.Salva(2)
                Else
                    oTRD.Salva(1)
                End If
            End If

            iErrRubr = 49
            ' The deductions total goes on a new line with code 998. iLinAuxc keeps that line
            ' times 100 for the filler rows.
            oTRD.TituloQuadro = "4D"
            iLinOriginal = iLinOriginal + 1
            If iLinOriginal > wgNumLin Then
                iLinOriginal = 1
                iPagOriginal = iPagOriginal + 1
            End If
            oTRD.NroPagina = iPagOriginal
            oTRD.NroLinha = iLinOriginal * 100
            iLinAuxc = iLinOriginal * 100

            oTRD.CodRubrica1 = 0
            oTRD.DenRubrica1 = ""
            oTRD.Referencia1 = 0
            oTRD.Valor1 = 0
            oTRD.CodRubrica2 = 0
            oTRD.DenRubrica2 = ""
            oTRD.Referencia2 = 0
            oTRD.Valor2 = 0
            oTRD.CodRubrica3 = 998
            oTRD.DenRubrica3 = "TOTAL DEDUÇÕES"
            oTRD.Referencia3 = 0
            dValDesc = Format6(dValDesc, "#,##0.00")
            oTRD.Valor3 = dValDesc
            If oTRD.BuscaChave Then
                oTRD.Salva(2)
            Else
                oTRD.Salva(1)
            End If
            iErrRubr = 50
            ' The net total line has code 999.
            oTRD.TituloQuadro = "5L"
            iLinOriginal = iLinOriginal + 1
            If iLinOriginal > wgNumLin Then
                iLinOriginal = 1
                iPagOriginal = iPagOriginal + 1
            End If
            oTRD.NroPagina = iPagOriginal
            oTRD.NroLinha = iLinOriginal * 100
            oTRD.CodRubrica1 = 0
            oTRD.DenRubrica1 = ""
            oTRD.Referencia1 = 0
            oTRD.Valor1 = 0
            oTRD.CodRubrica2 = 0
            oTRD.DenRubrica2 = ""
            oTRD.Referencia2 = 0
            oTRD.Valor2 = 0
            oTRD.CodRubrica3 = 999
            oTRD.DenRubrica3 = "VALOR LÍQUIDO"
            oTRD.Referencia3 = 0
            ' Net is gross minus deductions, truncated to two decimals. A negative net is kept as
            ' the adjustment and printed as 0. For example, 1000.00 minus 1200.50 gives -200.50,
            ' so the net is 0 and the adjustment is -200.50.
            dValLiq = oLib.CR_fTrunca(Format6(dValProv - dValDesc, "##0.000000"), 2)
            If dValLiq < 0 Then
                lAjustePreDetP2685 = dValLiq
                dValLiq = 0
            Else
                lAjustePreDetP2685 = 0
            End If
            oTRD.Valor3 = dValLiq
            If oTRD.BuscaChave Then
                oTRD.Salva(2)
            Else
                oTRD.Salva(1)
            End If
            iErrRubr = 51

            ' Goes back to the gross total row saved earlier, at page iLinAuxb and line iLinAuxa.
            ' Column 2 there gets the balance adjustment with code 99. It is written even when the
            ' adjustment is 0.
            oTRD.TituloQuadro = "2P"
            oTRD.ColRubrica = 2
            oTRD.NroPagina = iLinAuxb
            oTRD.NroLinha = iLinAuxa
            oTRD.CodRubrica2 = 99
            oTRD.DenRubrica2 = "Ajuste do saldo devedor"
            oTRD.Referencia2 = 0
            oTRD.Valor2 = lAjustePreDetP2685
            oTRD.ColRubrica = 2
            If oTRD.BuscaChave Then
                oTRD.Salva(2)
            Else
                oTRD.Salva(1)
            End If


            ' When the last line used is above wgNumLin, the lines left over are filled with blank
            ' rows on the last page. If one line is left, it becomes a blank 3D row. If the gross
            ' total sits on an earlier page, all leftover lines are 3D. Otherwise they are split:
            ' with 7 left, 3 become 3D rows and 4 become 1P rows.
            iLinO = iLinOriginal
            iPagBrito = iPagOriginal
            If iLinO < wgNumLin Then
                Dif = wgNumLin - iLinO
                If Dif = 1 Then
                    iAntLin = 0
                    iQtdeLin = 1
                ElseIf iLinAuxb <> iPagBrito Then
                    iAntLin = 0
                    iQtdeLin = Dif
                Else
                    iQtdeLin = Int(Dif / 2)
                    iAntLin = Dif - iQtdeLin
                End If

                For iIndRub = 1 To iAntLin
                    oTRD.TituloQuadro = "1P"
                    oTRD.NroPagina = iPagBrito
                    oTRD.NroLinha = iLinAuxa - 100 + iIndRub
                    oTRD.CodRubrica1 = 0
                    oTRD.DenRubrica1 = ""
                    oTRD.Referencia1 = 0
                    oTRD.Valor1 = 0
                    oTRD.CodRubrica2 = 0
                    oTRD.DenRubrica2 = ""
                    oTRD.Referencia2 = 0
                    oTRD.Valor2 = 0
                    oTRD.CodRubrica3 = 0
                    oTRD.DenRubrica3 = ""
                    oTRD.Referencia3 = 0
                    oTRD.Valor3 = 0
                    If oTRD.BuscaChave Then
                        oTRD.Salva(2)
                    Else
                        oTRD.Salva(1)
                    End If
                Next

                ' Blank 3D rows are numbered just below the deductions total line in the same way,
                ' so they sort right before it.
                For iIndRub = 1 To iQtdeLin
                    oTRD.TituloQuadro = "3D"
                    oTRD.NroPagina = iPagBrito
                    oTRD.NroLinha = iLinAuxc - 100 + iIndRub
                    oTRD.CodRubrica1 = 0
                    oTRD.DenRubrica1 = ""
                    oTRD.Referencia1 = 0
                    oTRD.Valor1 = 0
                    oTRD.CodRubrica2 = 0
                    oTRD.DenRubrica2 = ""
                    oTRD.Referencia2 = 0
                    oTRD.Valor2 = 0
                    oTRD.CodRubrica3 = 0
                    oTRD.DenRubrica3 = ""
                    oTRD.Referencia3 = 0
                    oTRD.Valor3 = 0
                    If oTRD.BuscaChave Then
                        oTRD.Salva(2)
                    Else
                        oTRD.Salva(1)
                    End If
                Next
            End If

            iErrRubr = 52
            ' The first two options both use the highest remuneration, and the third uses the
            ' REMCAGED value. Otherwise fGetVlrGfipFichaMesAnt is asked for the previous
            ' competence, and RemMesAnt is read afterwards. RemMesAnt is reset to 0 first, so a
            ' person without a value does not inherit the previous person's.
            If opAprRem(0).Value Then
                oTRH.RemFinsResc = dValMaiorRem_Renamed
            ElseIf opAprRem(1).Value Then
                oTRH.RemFinsResc = dValMaiorRem_Renamed
            ElseIf opAprRem(2).Value Then
                oTRH.RemFinsResc = dValRemCagE_Renamed
            Else
                RemMesAnt = 0
                sOKCalc = (fGetVlrGfipFichaMesAnt(oTRH.CodPessoa, compet_ant) <> 0)
                oTRH.RemFinsResc = RemMesAnt
            End If

            iErrRubr = 53
            ' The alimony value comes from the person's user field. A double value is used first,
            ' then an integer value, and 0 when neither is set or the field is not found.
            If oEstCUs.BuscaValorCmpUsr(oTRH.CodPessoa, Val(Trim(sPensaoAlim))) Then
                If oEstCUs.VcuValorDbl <> 0 Then
                    oTRH.PensaoAlim = oEstCUs.VcuValorDbl
                ElseIf oEstCUs.VcuValorInt <> 0 Then
                    oTRH.PensaoAlim = oEstCUs.VcuValorInt
                Else
                    oTRH.PensaoAlim = 0
                End If
            Else
                oTRH.PensaoAlim = 0
            End If

            iErrRubr = 54
            ' Same lookup for the FGTS alimony field.
            If oEstCUs.BuscaValorCmpUsr(oTRH.CodPessoa, Val(Trim(sPensaoFGTS))) Then
                If oEstCUs.VcuValorDbl <> 0 Then
                    oTRH.PensaoAlimFGTS = oEstCUs.VcuValorDbl
                ElseIf oEstCUs.VcuValorInt <> 0 Then
                    oTRH.PensaoAlimFGTS = oEstCUs.VcuValorInt
                Else
                    oTRH.PensaoAlimFGTS = 0
                End If
            Else
                oTRH.PensaoAlimFGTS = 0
            End If

            iErrRubr = 55
            ' The header gets the totals worked out from the printed rows. TotPag is the last page
            ' number reached for this person.
            oTRH.totProv = dValProv
            oTRH.totDesc = dValDesc
            oTRH.TotLiq = dValLiq
            oTRH.Valor1 = 0
            oTRH.Valor2 = 0
            oTRH.Valor3 = 0
            oTRH.Valor4 = 0
            oTRH.Valor5 = 0
            oTRH.TotPag = iPagBrito
            ' TipoSal is 1 only for the first remuneration option; every other option stores 2.
            If opAprRem(0).Value Then
                oTRH.TipoSal = 1
            Else
                oTRH.TipoSal = 2
            End If
            If oTRH.BuscaChave Then
                oTRH.Salva(2)
            Else
                oTRH.Salva(1)
            End If
            ' Moves the header selection on to the next person, ending the outer loop when none
            ' remain.
            oTRH.LeProximo()

        Loop

        iErrRubr = 56
        sOcupaTempo()

        iErrRubr = 57
        ' Report1 connects with the same data source and credentials as the application's
        ' registered connection.
        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        'uma maneira de clausula where que eu inventei acredito que de certo
        sSqlAux = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & HSIS.CodEmpresa & "'"
        sSqlAux = sSqlAux & " and {FICHAFINANC_HEADER.fihDataCompet} =" & PC_lCompetencia
        sSqlAux = sSqlAux & " and {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & PC_sTpFolha & "'"
        sSqlAux = sSqlAux & " and {FICHAFINANC_HEADER.fihDtInicVigencia} >= "
        ' The start of validity is split into year, month and day and passed as a Date(y,m,d)
        ' literal, so the comparison does not depend on date formats.
        sSqlAux = sSqlAux & "Date(" & Year(CDate(PC_dDtIniVig)) & "," & Month(CDate(PC_dDtIniVig)) & "," & DateAndTime.Day(CDate(PC_dDtIniVig)) & ")"
        sSqlAux = sSqlAux & " and {FICHAFINANC_HEADER.fihCaracFolha} = " & PC_iFolhaComplem
        sSqlAux = sSqlAux & " and {TERMO_RESC_HEADER.trhNroEstacao} = " & HSIS.NroEstacao
        Report1.SelectionFormula = sSqlAux

        ' Formula slots are set by position, 0 to 10. Single quotes in free text are doubled so
        ' the text cannot end the quoted string literal early.
        Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 0)
        Report1.SetFormula("maskImpPIS= '" & sPIS & "'", 1)
        Report1.SetFormula("maskImpFilial= '" & sFil & "'", 2)
        Report1.SetFormula("maskImpCEI= '" & sCEI & "'", 3)
        Report1.SetFormula("maskImpCPF= '" & sCPF & "'", 4)
        Report1.SetFormula("CodAtivEcon= '" & cod_ativ & "'", 5)
        Report1.SetFormula("NomePreposto= '" & Replace(txNomePreposto.Text, "'", "''") & "'", 6)
        Report1.SetFormula("RGPreposto= '" & Replace(txRGPreposto.Text, "'", "''") & "'", 7)
        Report1.SetFormula("CargoPreposto= '" & Replace(txCargoPreposto.Text, "'", "''") & "'", 8)
        Report1.SetFormula("P_CstGlb= '" & HSIS.CustomID & "'", 9)

        Report1.SetFormula("RubPreDeter= 1", 10)

        ' opImpTrctTermo picks the output. The first option prints the term and then the "rrteqh"
        ' report, the second prints only the term, and any other choice prints only "rrteqh".
        If opImpTrctTermo(0).Value Then

            ' The first term option uses the fixed "rrrcrt" name. The other uses the report picked
            ' earlier, looked up by semdCodRelat; its name was required to be filled at the start.
            If opTermResc(0).Value Then
                Report1.ReportFileName = CR_f76MontaNomeExterno("rrrcrt", False, 0)
            Else
                SglOrg1 = oModObj.CR_f76GetNomeExtRel("TERMRESC", semdCodRelat)
                Report1.ReportFileName = SglOrg1
            End If

            ' A failed print shows Report1's error but does not stop the second report.
            If Not Report1.Action(1) Then
                iCodErro = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
            End If

            ' Before switching to the second report file, the logon, selection formula and every
            ' formula slot are set again, and slot 11 adds the term type.
            Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

            Report1.SelectionFormula = sSqlAux

            Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 0)
            Report1.SetFormula("maskImpPIS= '" & sPIS & "'", 1)
            Report1.SetFormula("maskImpFilial= '" & sFil & "'", 2)
            Report1.SetFormula("maskImpCEI= '" & sCEI & "'", 3)
            Report1.SetFormula("maskImpCPF= '" & sCPF & "'", 4)
            Report1.SetFormula("CodAtivEcon= '" & cod_ativ & "'", 5)
            Report1.SetFormula("NomePreposto= '" & Replace(txNomePreposto.Text, "'", "''") & "'", 6)
            Report1.SetFormula("RGPreposto= '" & Replace(txRGPreposto.Text, "'", "''") & "'", 7)
            Report1.SetFormula("CargoPreposto= '" & Replace(txCargoPreposto.Text, "'", "''") & "'", 8)
            Report1.SetFormula("P_CstGlb= '" & HSIS.CustomID & "'", 9)

            Report1.SetFormula("RubPreDeter= 1", 10)

            ' TipoTermo is 0, 1 or 2 according to which of the opTermoQH options is selected.
            If opTermoQH(0).Value Then
                Report1.SetFormula("TipoTermo= 0", 11)
            ElseIf opTermoQH(1).Value Then
                Report1.SetFormula("TipoTermo= 1", 11)
            Else
                Report1.SetFormula("TipoTermo= 2", 11)
            End If

            Report1.ReportFileName = CR_f76MontaNomeExterno("rrteqh", False, 0)
            If Not Report1.Action(2) Then
                iCodErro = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
            End If
        ElseIf opImpTrctTermo(1).Value Then

            If opTermResc(0).Value Then
                Report1.ReportFileName = CR_f76MontaNomeExterno("rrrcrt", False, 0)
            Else
                SglOrg1 = oModObj.CR_f76GetNomeExtRel("TERMRESC", semdCodRelat)
                Report1.ReportFileName = SglOrg1
            End If

            If Not Report1.Action(1) Then
                iCodErro = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
            End If
        Else
            ' Only the "rrteqh" report is printed here, with its TipoTermo formula.
            If opTermoQH(0).Value Then
                Report1.SetFormula("TipoTermo= 0", 11)
            ElseIf opTermoQH(1).Value Then
                Report1.SetFormula("TipoTermo= 1", 11)
            Else
                Report1.SetFormula("TipoTermo= 2", 11)
            End If
            Report1.ReportFileName = CR_f76MontaNomeExterno("rrteqh", False, 0)
            If Not Report1.Action(1) Then
                iCodErro = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
            End If
        End If

        MousePointer = 0
        Exit Sub
L9:
        ' The listed print error numbers each map to a fixed message. Any other error is reported
        ' with the iErrRubr step. At step 29, the failing rubric and its slot index are added,
        ' since that step indexes vtRubGrv with the scaled grouping code.
        Select Case Err.Number
            Case 20504
                iCodErro = oErr.CR_Msg(218, 64, "Impressão")
            Case 20506
                iCodErro = oErr.CR_Msg(216, 64, "Impressão")
            Case 20510
                iCodErro = oErr.CR_Msg(217, 64, "Impressão")
            Case 20515
                iCodErro = oErr.CR_Msg(219, 64, "Impressão")
            Case 20533
                iCodErro = oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Impressão")
            Case Else
                If iErrRubr = 29 Then
                    iCodErro = oErr.CR_TrataErros(Err.Number, ErrorToString & "  Ln.: " & iErrRubr & "  Rubr.: " & oTRD.CodigoRubrica & "  Grp.: " & IndiceMat1_Renamed, 0, "Impressão")
                Else
                    iCodErro = oErr.CR_TrataErros(Err.Number, ErrorToString & "  Ln.: " & iErrRubr, 0, "Impressão")
                End If
        End Select

        ' The pointer is reset after the error message, and the sub ends without resuming.
        MousePointer = 0
        Exit Sub
        Resume
    End Sub

End Class
