Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6ArrayMethods
Imports VBLibrary.VB6VariantMethods

Partial Friend Class f77TermoRescisaoNewImp
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Builds and prints the termination report for every employee selected on the form. It checks
	''' the inputs, reads edit masks and parameters, then clears this workstation's rows from the
	''' header (oTRH) and detail (oTRD) print tables. For each header it reads the detail rows, sums
	''' them into vtRubGrv slots, then writes earnings rows, a gross total, deduction rows, a
	''' deduction total and the net as page, line and column records. The header then gets its
	''' totals and page count. Last, Report1 is pointed at this workstation's rows, given its
	''' formulas and layout, and printed.
	''' </summary>
	Private Sub sImprime()
		
		' vlProv and vlDesc are the running gross and deduction totals of the rows actually
		' printed for the current employee. Each is set to 0 just before its print loop and
		' rounded to two places as totals are written. vlLiquido takes the net computed from them.
		Dim vlProv As Double
		Dim vlDesc As Double
		Dim vlLiquido As Double
		' vlMaiorRem and vlRemCaged keep the detail values linked as MAIORREM and REMCAGED. Both
		' are reset at the start of each employee, so one employee's value never carries over, and
		' they feed the header's RemFinsResc.
		Dim vlMaiorRem As Double
		Dim vlRemCaged As Double
		
		' paginaAux is the page a fill loop writes to, and it ends each employee as the last page
		' used, which is stored as the header's TotPag.
		Dim paginaAux As Short
		' fComp is True while the current slot is one of the fixed slots of the grouped
		' absent-rubric layout. That decides whether a caption cell is written for an empty slot,
		' and it guards the moved-row path in the deduction column-3 branch.
		Dim fComp As Boolean
		' bGravado is set when a branch has already saved a row around a reserved total cell. The
		' next normal save is then skipped once, and the flag is cleared, so the value is not
		' added to vlDesc a second time.
		Dim bGravado As Boolean
		
		' Cont walks the vtRubGrv slots in the print loops and the line numbers in the fill loops.
		' Cont1 and Cont2 hold the positions of the "aaaaa" and "aaa" tokens in a denomination,
		' and Cont2 also takes message return codes.
		Dim Cont As Short
		Dim Cont1 As Short
		Dim Cont2 As Short
		' iPos indexes the characters of an edit mask, iSub walks the subgroup table, and retorno
		' takes the results of the module option and branch lookups.
		Dim iPos As Short
		Dim iSub As Short
		Dim retorno As Short
		
		' Both dates hold the masked text of the two date fields, as typed, once IsDate6 has
		' accepted it. They go unchanged into the header filter.
		Dim dataIni As Object = Nothing
		Dim DataFim As Object = Nothing
		
		' Each vt* string receives a raw edit mask from CR_fGetMascEdicao, and the matching mask*
		' string is built from it in printable form. The printable masks reach the report as the
		' maskImp* formulas, and the sFmt* strings receive the format output of the same calls.
		Dim maskcpf As String = ""
		Dim vtmaskcpf As String = ""
		Dim sFmtCpf As String = ""
		Dim maskfilial As String = ""
		Dim maskcei As String = ""
		Dim vtmaskfilial As String = ""
		Dim sFmtFilial As String = ""
		Dim sFmtCei As String = ""
		Dim vtmaskcei As String = ""
		Dim maskpis As String = ""
		Dim sFmtPis As String = ""
		Dim vtmaskpis As String = ""
		Dim nome_rel As String = ""
		Dim strWhere As String = ""
		
		Dim linha As Short
		' cont3 and coluna are compared with linha and troca in the final fill. linhaAux and
		' paginaAux hold the line and page from which a fill starts.
		Dim cont3 As Short
		Dim linhaAux As Short
		Dim troca As Short
		Dim coluna As Short
		
		' iParam and iParam7 receive global parameters 10 and 17 as text. They are turned into
		' user-field numbers only when PensaoAlim and PensaoAlimFGTS are looked up.
		Dim iParam As String = ""
		Dim bOk As Boolean
		' CodGrupamento is signed. Its absolute value picks the vtRubGrv slot, and its sign picks
		' adding to or subtracting from that slot.
		Dim CodGrupamento As Integer
		' colRubricaAux is the column counter for earnings rows, 0 to 3. iDataGrupoRubr does the
		' same job for deduction rows, and it also uses 99 as a start marker in the grouped
		' absent-rubric layout.
		Dim colRubricaAux As Short
		Dim iDataGrupoRubr As Short
		' vlVncParc holds the computed end date of the vacation acquisition period, which is
		' printed in the captions of group 66.
		Dim vlVncParc As Object = Nothing
		' iGrupo is the vtRubGrv slot derived from CodGrupamento. The error handler adds it to the
		' message when step 29 fails.
		Dim iGrupo As Short
		Dim iParam7 As String = ""
		' When the previous competence is derived, sFicha holds the month and iFicha holds the
		' year.
		Dim sFicha As Short
		Dim iFicha As Short
		' ErrorProgrum is the step marker the handler prints after "Ln.:". A new step needs its
		' own value so that messages stay distinct.
		Dim ErrorProgrum As Short
		' Cont7 is the grouping code recovered from a slot number when a caption cell is written.
		Dim Cont7 As Integer
		Dim NomeSubGrupo As String = ""
		' aux_avoRefer holds a formatted reference for a caption. Through Option Strict Off it is
		' also read back as a number where it is subtracted from Refer.
		Dim aux_avoRefer As String = ""
		' iLinhasPorPagina is the page-break limit. The official model resets it while rows are
		' written: 9 for page 1 and 4 afterwards for earnings, and 11 for deductions.
		Dim iLinhasPorPagina As Short
		' sParam is reused. It first holds system parameter 85 and then module option 6/21.
		Dim sParam As String = ""
		Dim StrAux As String = ""
		
		' A runtime error anywhere below jumps to L17. The handler shows the step in ErrorProgrum
		' and puts the default pointer back.
		On Error GoTo L17
		
		' ErrorProgrum records the step reached, and the handler prints it. Each step keeps a
		' distinct value so an error message points to one place. Both dates must be valid before
		' anything else is read or deleted.
		ErrorProgrum = 0
		
		'Tratamento das datas de início e final
		If Not IsDate6(txeDataInicio.FormattedText) Then
			' The user sees the message and focus returns to the start date. Nothing has been read
			' or deleted at this point, so exiting leaves the tables as they were.
			Cont2 = CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
			txeDataInicio.SetFocus()
			Exit Sub
		End If
		' Same rule for the final date. It is checked only once the start date has passed.
		If Not IsDate6(txeDataFinal.FormattedText) Then
			Cont2 = CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
			txeDataFinal.SetFocus()
			Exit Sub
		End If
		
		' Steps 1 and 2 check the layout and group options. Each failure still exits before the
		' hourglass is set and before the print tables are cleared.
		ErrorProgrum = 1
		' Option 1 selects a user-named report layout, which CR_f76GetNomeExtRel loads at the end
		' of the method. Option 0 chooses one of the built-in layouts.
		If opTermResc(1).Value Then
			' A chosen report layout (option 1) needs a report name.
			If txNmRel.Text = "" Then
				Cont2 = CR77Lib.oErr.CR_Msg(24, 64, "Crítica")
				' Focus moves to the list button at index 1 of cmdPLst, so the user can pick the
				' missing name there.
				cmdPLst(1).SetFocus()
				Exit Sub
			End If
		End If
		
		'Impressão por Grupo
		If opGrupo(1).Value = True Then
			' Printing by group needs a group denomination.
			If Trim(txDenomGrupo.Text) = "" Then
				' Because of Trim, a denomination made only of blanks also fails this check.
				Cont2 = CR77Lib.oErr.CR_Msg(24, 64, "Crítica")
				cmdPLst(4).SetFocus()
				Exit Sub
			End If
		End If
		
		ErrorProgrum = 2
		StrAux = ""
		' Reads system parameter 85 into sParam. The call's result goes to bOk, and the text that
		' comes back is used as it is.
		bOk = CR77Lib.oFAD.CR_fGetParametrosSistema(0, "", 0, 85, sParam)
		' Trim removes outer blanks before the commas are added, so " 12,345 " becomes ",12,345,"
		' with no spaces at the ends. An empty parameter leaves StrAux empty, and then InStr never
		' finds a code in it, so no rubric is excluded.
		StrAux = Trim(sParam)
		
		' System parameter 85 is a comma list of rubric codes. Each end that lacks a comma gets
		' one, so later searches for ",code," match whole codes only. Example:
		' "12,345" becomes ",12,345,".
		If StrAux <> "" Then
			' The two ends are checked separately, so ",12,345" only gains a trailing comma and
			' "12,345," only a leading one.
			If VB.Left(StrAux, 1) <> "," Then
				StrAux = "," & StrAux
			End If
			If VB.Right(StrAux, 1) <> "," Then
				StrAux = StrAux & ","
			End If
		End If
		
		'obtendo data de início e final
		dataIni = txeDataInicio.FormattedText
		' DataFim takes the final date's masked text in the same way.
		DataFim = txeDataFinal.FormattedText
		
		'recuperar o mês anterior
		iFicha = VB.Left(CR77Lib.PC_lCompetencia, 4)
		' PC_lCompetencia holds the year in its first four characters and the month in its last
		' two. Month 01 rolls back to month 12 of the previous year, and compet_ant always keeps
		' two month digits.
		sFicha = VB.Right(CR77Lib.PC_lCompetencia, 2)
		' Option Strict Off turns the two-character month into a number before the subtraction:
		' "05" becomes 5, and then 4.
		sFicha = sFicha - 1
		If sFicha < 1 Then
			sFicha = 12
			iFicha = iFicha - 1
		End If
		' Format6 with "0#" pads the month to two digits, so month 4 gives "04". compet_ant
		' therefore reads as the year followed by 04, the same year-then-month layout as
		' PC_lCompetencia.
		compet_ant = iFicha & Format6(sFicha, "0#")
		
		' Group option 0 forces wgCodGrupo to 12. With option 1, the variable keeps whatever value
		' it already has.
		If opGrupo(0).Value = True Then
			wgCodGrupo = 12
		End If
		
		' Each mask lookup returns 0 when it succeeds. Any greater value shows that mask's own
		' message and ends the method before the hourglass is set.
		ErrorProgrum = 3
		' The masks are read before the hourglass is set, so these exits need not restore the
		' pointer. Any nonzero return stops the run with a message.
		If CR77Lib.oModObj.CR_fGetMascEdicao(4, "global", sFmtFilial, vtmaskfilial) > 0 Then
			Cont2 = CR77Lib.oErr.CR_Msg(30, 16, "Crítica")
			Exit Sub
		End If
		
		If CR77Lib.oModObj.CR_fGetMascEdicao(5, "global", sFmtCei, vtmaskcei) > 0 Then
			Cont2 = CR77Lib.oErr.CR_Msg(31, 16, "Crítica")
			Exit Sub
		End If
		
		If CR77Lib.oModObj.CR_fGetMascEdicao(14, "global", sFmtPis, vtmaskpis) > 0 Then
			Cont2 = CR77Lib.oErr.CR_Msg(34, 16, "Crítica")
			Exit Sub
		End If
		
		If CR77Lib.oModObj.CR_fGetMascEdicao(6, "global", sFmtCpf, vtmaskcpf) > 0 Then
			Cont2 = CR77Lib.oErr.CR_Msg(30, 64, "Crítica")
			Exit Sub
		End If
		
		' Converts the edit mask for printing. Reading stops at the first space or after 30
		' characters; "@" becomes "X", a backslash is dropped, and everything else is copied.
		' Example: "@@.@@@\-@" gives "XX.XXX-X".
		For iPos = 1 To 30
			' Past the end of the mask, Mid returns an empty string, which Case Else appends as
			' nothing. Masks shorter than 30 characters therefore need no length check.
			Select Case Mid(vtmaskfilial, iPos, 1)
				Case " "
					Exit For
				Case "@"
					maskfilial = maskfilial & "X"
				Case "\"
				Case Else
					maskfilial = maskfilial & Mid(vtmaskfilial, iPos, 1)
			End Select
		Next iPos
		
		' Same conversion for the CEI mask, for example "@@.@@@.@@@@@/@@" gives "XX.XXX.XXXXX/XX".
		' The four loops share no code, so a change to the rule has to be made in each of them.
		For iPos = 1 To 30
			Select Case Mid(vtmaskcei, iPos, 1)
				Case " "
					Exit For
				Case "@"
					maskcei = maskcei & "X"
				Case "\"
				Case Else
					maskcei = maskcei & Mid(vtmaskcei, iPos, 1)
			End Select
		Next iPos
		
		' Same conversion for the PIS mask. A mask that starts with a space gives an empty
		' maskpis, and the maskImpPIS formula then receives an empty string.
		For iPos = 1 To 30
			Select Case Mid(vtmaskpis, iPos, 1)
				Case " "
					Exit For
				Case "@"
					maskpis = maskpis & "X"
				Case "\"
				Case Else
					maskpis = maskpis & Mid(vtmaskpis, iPos, 1)
			End Select
		Next iPos
		
		' Same conversion for the CPF mask, for example "@@@.@@@.@@@\-@@" gives "XXX.XXX.XXX-XX".
		' The backslash is dropped and the hyphen after it is kept.
		For iPos = 1 To 30
			Select Case Mid(vtmaskcpf, iPos, 1)
				Case " "
					Exit For
				Case "@"
					maskcpf = maskcpf & "X"
				Case "\"
				Case Else
					maskcpf = maskcpf & Mid(vtmaskcpf, iPos, 1)
			End Select
		Next iPos
		
		' From here on, every early exit must put the default pointer back, as each one below
		' does.
		MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		'Leitura de opção para a separação das rubricas
		retorno = CR77Lib.oFAD.CR_fGetOpcaoModulo(6, 21, sParam)

        ' Option 6/21 may end in a comma, which is dropped before the value becomes the
        ' TipoContrExp report formula.
        If VB.Right(sParam, 1) = "," Then
            ' Only one trailing comma is removed: "A,B," becomes "A,B", while "A,," becomes "A,".
            sParam = Mid(sParam, 1, Len6(sParam) - 1)
        End If
        ' sTipoContrExp is a form-level field. It is read again only when the TipoContrExp formula
        ' is set, after all employees have been processed.
        sTipoContrExp = sParam

        ' Rows per page before the official model takes over: 50 with formal separation, 12 with
        ' absent rubrics, 25 otherwise. The official model sets its own limit per block: 9 and 4
        ' for earnings, 11 for deductions.
        If chkSepFormal.Value = 1 Then
            iLinhasPorPagina = 50
		ElseIf chkImpRubAusentes.Value = 1 Then 
            iLinhasPorPagina = 12
        Else
            iLinhasPorPagina = 25
        End If

        ErrorProgrum = 4
        ' A value of 0 means grouped rubrics under group TrctNroGrupoRubPreDeter; the subgroups
        ' and their rubric map must both load. A value of 1 loads the original rubrics instead.
        If chkImpRubrOriginais.Value = 0 Then

            ErrorProgrum = 5
            ' A failed subgroup load stops the run before the print tables are touched.
            bOk = fCarregaSubGrupo(F_REM.F_Opcoes.TrctNroGrupoRubPreDeter)
            ErrorProgrum = 6
            ' The pointer is reset here because the hourglass is already showing.
            If Not bOk Then
                MousePointer = VBRUN.MousePointerConstants.vbDefault
                Exit Sub
            End If
            ErrorProgrum = 7
            ' Runs before any detail row is read, because the grouped branch looks rubrics up in
            ' vtRubricaSubGrupo and vtSubGrupoRubr.
            Call sCarregaSubGrupoRubricas(F_REM.F_Opcoes.TrctNroGrupoRubPreDeter)

            ErrorProgrum = 8
        Else
            ErrorProgrum = 9
            ' Original-rubric mode reads denominations from vtSubGrupo by rubric code, so this
            ' load has to come before the detail loop.
            Call sCarregaRubricas()
            ErrorProgrum = 10
        End If

        ' Exclui runs with this workstation's number set, and the report selection filters on the
        ' same trhNroEstacao.
        oTRH.NroEstacao = CR77LibLogin.HSIS.NroEstacao
        ' Exclui runs before the employee loop starts, so the rows it removes are never the ones
        ' this run writes. Each header saved later goes through BuscaChave first.
        oTRH.Exclui()
        oTRD.NroEstacao = CR77LibLogin.HSIS.NroEstacao
        ' Same step for the detail table. Its NroEstacao is set again before the first detail row
        ' is written.
        oTRD.Exclui()

        ErrorProgrum = 11
        ' The parameter stays as text here. It becomes a field number only in the pension lookup,
        ' where Val turns a blank into 0.
        iParam = CR77Lib.oModObj.CR_fGetParamGlobal(10)

        ErrorProgrum = 12
        ' Same for parameter 17, which is used for PensaoAlimFGTS.
        iParam7 = CR77Lib.oModObj.CR_fGetParamGlobal(17)

        '
        'obtendo nro da filial condicionado ao TpPrRem
        '

        ErrorProgrum = 13
        ' A return of -1 stops the run. iNroFilial is then used in the header filter below.
        retorno = fPesqPrRmgFil(iNroFilial)
        ' Any return other than -1 continues, and iNroFilial from this call becomes the branch
        ' filter for options 0, 1 and 3.
        If retorno = -1 Then
            MousePointer = VBRUN.MousePointerConstants.vbDefault
            Exit Sub
        End If

        ErrorProgrum = 14
        With oTRH
            ' The header set is filtered by company, competence, payroll type, validity dates,
            ' complement flag, the two dates from the form and the process id. The selection
            ' options below narrow it further.
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .Competencia = CR77Lib.PC_lCompetencia
            .TpFolha = CR77Lib.PC_sTpFolha

            .DtIniVig = CR77Lib.PC_dDtIniVig
            .DtFimVig = CR77Lib.PC_dDtFimVig

            .FolhaComplem = CR77Lib.PC_iFolhaComplem
            .DataIni = dataIni
            .DataFim = DataFim
            ' IdProc is taken from the text box exactly as typed, without trimming.
            .IdProc = txIdProc.Text

            ' Header selection: all employees, by branch and lotação, by employee, by area, or by
            ' GRPS. Area and GRPS are taken only when their code is not blank.
            If optOpc(0).Value = True Then

                ' Option 0 still filters by branch, using iNroFilial from the lookup above.
                .Opc = 0
                .Filial = iNroFilial

            ElseIf optOpc(1).Value = True Then 'Por Filial

                ' The lotação filter is the text box value, with no test for blank.
                .Opc = 1
                .Filial = iNroFilial
                .Lotac = txLotac.Text
            ElseIf optOpc(2).Value = True Then 'Por Colaborador

                .Opc = 2
                ' lCodPessoa is a form-level field that holds the chosen employee. No branch
                ' filter is set for this option.
                .CodPessoa = lCodPessoa
            ElseIf optOpc(3).Value = True And Trim(sArea) <> "" Then

                ' For area and GRPS, a blank code makes the condition false, and then no Opc value
                ' is assigned here at all.
                .Opc = 3
                .Filial = iNroFilial
                .CodArea = sArea

            ElseIf optOpc(5).Value = True And Trim(txCodGRPS.Text) <> "" Then 'Por GRPS

                ' The GRPS option filters only by its code. No branch is set for it.
                .Opc = 5
                .CodGPS = txCodGRPS.Text
            End If

            ' TipoFlCalc passes the calculation type of the current payroll session.
            .TipoFlCalc = CR77Lib.PC_iTipoFlCalc   'rotinas de cálculo

            ' TotalSet is set before MontaSet. MontaSet builds the set and leaves Retorno, which
            ' is tested just below.
            .TotalSet = True
            .MontaSet()

            ' A nonzero Retorno means nothing was selected. The employee loop below runs while
            ' Retorno is 0.
            If .Retorno Then

                MsgBox6("Nenhum colaborador foi selecionado Header!", MsgBoxStyle.Critical, "Crítica")
                MousePointer = VBRUN.MousePointerConstants.vbDefault
                Exit Sub
            End If
        End With

        ErrorProgrum = 15
        ' Each pass handles one header, that is, one employee. The pass ends with LeProximo, which
        ' moves to the next header and changes Retorno.
        While oTRH.Retorno = 0
            troca = 1
            coluna = 1
            linha = 0
            cont3 = 0
            linhaAux = 0
            ' Reset so that an employee with no MAIORREM or REMCAGED row gets 0 instead of the
            ' previous employee's value.
            vlMaiorRem = 0
            vlRemCaged = 0

            ' The detail set is read for this header's person, with the session's competence,
            ' payroll type, start date and complement flag.
            oTRD.CodPessoa = oTRH.CodPessoa
            oTRD.Competencia = CR77Lib.PC_lCompetencia
            oTRD.TpFolha = CR77Lib.PC_sTpFolha
            oTRD.DtIniVig = CR77Lib.PC_dDtIniVig
            oTRD.FolhaComplem = CR77Lib.PC_iFolhaComplem
            oTRD.TotalSet = True
            ' MontaSet leaves Retorno for the detail set the same way it does for the header set.
            ' Zero means at least one row is available.
            oTRD.MontaSet()

            ' An employee with a header but no detail rows stops the whole run. Rows already saved
            ' for earlier employees stay in the print tables.
            If oTRD.Retorno Then
                ' When this message shows, the headers of earlier employees were already saved, so
                ' a stopped run leaves their rows in the tables.
                MsgBox6("Nenhum colaborador foi selecionado Detalhe!", MsgBoxStyle.Critical, "Crítica")
                MousePointer = VBRUN.MousePointerConstants.vbDefault
                Exit Sub
            End If

            ' vtRubGrv accumulates per slot, so it must be cleared for each employee before the
            ' detail rows are read.
            For Cont = 0 To UBound6(vtRubGrv, 1)
                ' The clear starts at slot 0, while both print loops start at slot 1.
                vtRubGrv(Cont).CodRubrica = 0
                vtRubGrv(Cont).TipoRub = ""
                vtRubGrv(Cont).DenomRub = ""
                vtRubGrv(Cont).Refer = 0
                vtRubGrv(Cont).Valor = 0
                vtRubGrv(Cont).CmpTexto1 = ""
                vtRubGrv(Cont).CmpInt1 = 0
                vtRubGrv(Cont).CmpInt2 = 0
                vtRubGrv(Cont).ReferAux = 0
                vtRubGrv(Cont).ValorAux = 0
                vtRubGrv(Cont).TipoReferencia = ""
                vtRubGrv(Cont).TipoReferenciaAux = ""
            Next Cont

            ErrorProgrum = 16
            ' The TOTPROV and TOTDESC values read here do not reach the header, because vlProv and
            ' vlDesc are reset before each print loop and rebuilt from the printed rows. LIQUIDO
            ' is likewise overwritten when the net is computed. Only MAIORREM and REMCAGED are
            ' used later, for RemFinsResc.
            While oTRD.Retorno = 0
                'Verifica as rubrica de prov, desc. liq e adicionais
                If UCase(oTRD.Vinculacao) = "TOTPROV" Then
                    ' UCase makes the link test ignore case, so "TotProv" matches as well as
                    ' "TOTPROV".
                    vlProv = oTRD.ValorMonetario
                ElseIf UCase(oTRD.Vinculacao) = "TOTDESC" Then
                    vlDesc = oTRD.ValorMonetario
                ElseIf UCase(oTRD.Vinculacao) = "LIQUIDO" Then
                    vlLiquido = oTRD.ValorMonetario
                ElseIf UCase(oTRD.Vinculacao) = "MAIORREM" Then
                    vlMaiorRem = oTRD.ValorMonetario
                ElseIf UCase(oTRD.Vinculacao) = "REMCAGED" Then
                    vlRemCaged = oTRD.ValorMonetario

                End If

                ErrorProgrum = 17
                ' Only earnings (P) and deductions (D) reach vtRubGrv. Rows of any other type
                ' count only through the link tests above.
                If oTRD.Tipo = "P" Or oTRD.Tipo = "D" Then
                    ' A value of 1 stores each rubric under its own code. A value of 0 sums
                    ' rubrics into grouping slots.
                    If chkImpRubrOriginais.Value = 1 Then

                        'Verifica se a rubrica é uma base para outra rubrica ou é uma targeta da rubrica
                        ErrorProgrum = 18
                        ' In original-rubric mode, rubric codes listed in system parameter 85 are
                        ' left out. StrAux is wrapped in commas, so ",12," matches only code 12
                        ' and not 112 or 123.
                        If InStr(StrAux, "," & oTRD.CodigoRubrica & ",") = 0 Then
                            ' In original-rubric mode, vtRubGrv is indexed by the rubric code
                            ' itself. A code above its upper bound raises an error, which the
                            ' handler reports as step 18.
                            With vtRubGrv(oTRD.CodigoRubrica)

                                ErrorProgrum = 19
                                ' CodRubrica holds the real rubric code in this mode, which is why
                                ' the print loops test for code 101 here rather than group codes.
                                .CodRubrica = oTRD.CodigoRubrica
                                .TipoRub = oTRD.Tipo
                                .TipoReferencia = oTRD.TipoReferencia

                                ' This marker sits between 19 and 20, so a failed vtSubGrupo
                                ' lookup is told apart from the plain field copies around it.
                                ErrorProgrum = 191

                                ' Here vtSubGrupo is indexed by rubric code; the grouped branch
                                ' below indexes it by subgroup number.
                                .DenomRub = vtSubGrupo(oTRD.CodigoRubrica).Denom

                                ErrorProgrum = 20
                                ' The slot is overwritten, not added to. A second row with the
                                ' same rubric code replaces Refer and Valor, so the last row read
                                ' wins.
                                .Refer = oTRD.ValorReferencia
                                .Valor = oTRD.ValorMonetario
                            End With
                        End If
                    Else
                        ErrorProgrum = 21
                        ' In grouped mode every rubric must belong to a subgroup. A single
                        ' unmapped rubric stops the whole run, not only this employee.
                        If vtRubricaSubGrupo(oTRD.CodigoRubrica) = 0 Then
                            ' The message names the unmapped rubric, so its mapping can be
                            ' completed before printing again.
                            MsgBox6("A rubrica " & oTRD.CodigoRubrica & " não está vinculada a nenhum subgrupo", MsgBoxStyle.Critical, "Crítica")
                            MousePointer = VBRUN.MousePointerConstants.vbDefault
                            Exit Sub
                        End If

                        ErrorProgrum = 22
                        ' vtSubGrupoRubr is indexed first by subgroup number and then by rubric
                        ' code. Its CodGrupamento says which slot this rubric feeds, and with
                        ' which sign.
                        CodGrupamento = vtSubGrupoRubr(vtRubricaSubGrupo(oTRD.CodigoRubrica), oTRD.CodigoRubrica).CodGrupamento

                        ErrorProgrum = 23
                        ' Abs6 is taken because the sign of CodGrupamento chooses between adding
                        ' and subtracting (see below), not the slot.
                        iGrupo = Abs6(CodGrupamento)

                        ErrorProgrum = 24

                        ' Converts the grouping code into its vtRubGrv slot. The slot order is
                        ' also the print order, because both print loops walk vtRubGrv upward.
                        ' Codes below 100 are multiplied by 100, codes below 1000 by 10, and
                        ' larger codes are kept: 50 becomes 5000, 101 becomes 1010, and 1121 stays
                        ' 1121. The fixed slot lists used when printing (5000 to 7100, and 1000 to
                        ' 1142) depend on this scaling.
                        If iGrupo < 100 Then
                            ' Codes 1 to 99 give slots in steps of 100, and codes 100 to 999 give
                            ' slots in steps of 10. A slot above vtRubGrv's upper bound raises an
                            ' error at the With below, reported as step 26 for negative codes and
                            ' 29 for positive ones.
                            iGrupo = iGrupo * 100
                        ElseIf iGrupo < 1000 Then
                            iGrupo = iGrupo * 10
                        End If

                        ErrorProgrum = 25
                        ' A negative grouping code means the rubric is taken off its group.
                        ' Reference and value are subtracted from the slot, while ReferAux and
                        ' ValorAux keep the positive sum of what was taken off; the captions for
                        ' group 50 later print that sum as "Faltas". Example: a slot at 1,000.00
                        ' with a negative member of 150.00 ends at 850.00, with ValorAux 150.00.
                        If CodGrupamento < 0 Then
                            ErrorProgrum = 26
                            With vtRubGrv(iGrupo)
                                ErrorProgrum = 27
                                ' The slot keeps the grouping code without its sign, so a slot fed
                                ' by negative members still shows its group.
                                .CodRubrica = Abs6(CodGrupamento)
                                ' A negative member sets the name only while the slot has none,
                                ' and it never sets TipoRub. The slot's name and type therefore
                                ' come from a positive member, and a slot fed only by negative
                                ' members is printed by neither value branch, since both select on
                                ' TipoRub "P" or "D".
                                If .DenomRub = "" Then
                                    ' The name comes through two lookups: rubric code to subgroup
                                    ' number in vtRubricaSubGrupo, then subgroup number to
                                    ' denomination in vtSubGrupo.
                                    .DenomRub = vtSubGrupo(vtRubricaSubGrupo(oTRD.CodigoRubrica)).Denom
                                End If
                                ' Format6 rounds each running result to two places, and Option
                                ' Strict Off turns the string back into the field's number.
                                .Refer = Format6(.Refer - oTRD.ValorReferencia, "#,##0.00")
                                .Valor = Format6(.Valor - oTRD.ValorMonetario, "#,##0.00")
                                ' ReferAux and ValorAux only ever grow, so several negative
                                ' members add up. For example, absences of 8 and 16 hours leave
                                ' ReferAux at 24.
                                .ReferAux = .ReferAux + oTRD.ValorReferencia
                                .ValorAux = .ValorAux + oTRD.ValorMonetario
                                ErrorProgrum = 28
                                ' The reference type of the last negative member read is kept. The
                                ' caption code converts ReferAux from hours to days only when this
                                ' type is "HS".
                                .TipoReferenciaAux = oTRD.TipoReferencia

                            End With
                        Else
                            ErrorProgrum = 29
                            With vtRubGrv(iGrupo)
                                ErrorProgrum = 30
                                ' Here too CodRubrica holds the grouping code, which lets the
                                ' print loops test for groups 50 and 63 to 66.
                                .CodRubrica = Abs6(CodGrupamento)
                                .DenomRub = vtSubGrupo(vtRubricaSubGrupo(oTRD.CodigoRubrica)).Denom
                                ' TipoRub and TipoReferencia come from the latest positive member.
                                ' DenomRub is overwritten each time with that member's subgroup
                                ' name.
                                .TipoRub = oTRD.Tipo
                                .TipoReferencia = oTRD.TipoReferencia
                                ' Positive members add up. Rubrics worth 800.00 and 200.00 with
                                ' grouping code 52 leave slot 5200 at 1,000.00.
                                .Refer = .Refer + oTRD.ValorReferencia
                                .Valor = .Valor + oTRD.ValorMonetario

                                ErrorProgrum = 31

                            End With
                        End If
                    End If

                End If
                ' LeProximo must run on every pass, or the loop never ends.
                oTRD.LeProximo()
            End While

            ' Keys shared by every detail row written for this employee.
            oTRD.NroEstacao = CR77LibLogin.HSIS.NroEstacao
            ' The company and station are set before any row is saved, so every Salva below writes
            ' rows under this workstation and this employee.
            oTRD.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            oTRD.CodPessoa = oTRH.CodPessoa

            ' colRubricaAux counts the columns already used in the open row. A row holds up to
            ' three rubric columns. Each column written saves the same page and line record again,
            ' so the record grows one column at a time. Salva(2) is used when BuscaChave finds the
            ' record and Salva(1) otherwise.
            colRubricaAux = 0

            ErrorProgrum = 32
            ' The gross total is rebuilt from the rows actually printed.
            vlProv = 0

            ' Slot 0 is never printed, and slot order is the print order.
            For Cont = 1 To UBound6(vtRubGrv, 1)
                ErrorProgrum = 33
                ' Only slots typed "P" print values here. After the clear, unused slots have
                ' TipoRub "" and fall to the caption branch below.
                If vtRubGrv(Cont).TipoRub = "P" Then

                    ' With grouped rubrics and absent rubrics both on, the slot number fixes the
                    ' column. The value set here is one less than the column because it is
                    ' incremented just below, so slot 5100 always lands in column 2 and slot 5200
                    ' in column 3. Slots outside these lists continue from the previous column.
                    If chkImpRubrOriginais.Value = 0 And chkImpRubAusentes.Value = 1 Then
                        Select Case Cont
                            ' Slots in this list always open a new row in column 1, even when the
                            ' previous row still had free columns.
                            Case 5000, 5300, 5600, 5700, 6000, 6300, 6500, 6800, 7100
                                colRubricaAux = 0
                            Case 5100, 5400, 5800, 6100, 6400, 6600, 6900
                                colRubricaAux = 1
                            Case 5200, 5500, 5900, 6200, 7000
                                colRubricaAux = 2
                        End Select
                    End If

                    ' Every earnings row is saved under the title "1P".
                    oTRD.TituloQuadro = "1P"

                    colRubricaAux = colRubricaAux + 1

                    If colRubricaAux = 1 Then
                        linha = linha + 1
                        If chkModeloOficial.Value = 1 Then
                            If troca = 1 Then
                                iLinhasPorPagina = 9
                            Else
                                iLinhasPorPagina = 4
                            End If
                        End If
                        If linha > iLinhasPorPagina Then
                            linha = 1
                            troca = troca + 1
                        End If
                        oTRD.NroPagina = troca
                        oTRD.NroLinha = linha
                        ' CodRubrica1 gets the slot's code, which is a grouping code in grouped
                        ' mode and a rubric code in original mode.
                        oTRD.CodRubrica1 = vtRubGrv(Cont).CodRubrica
                        If chkImpRubrOriginais.Value = 0 Then
                            ErrorProgrum = 34
                            ' In grouped mode CodRubrica holds the grouping code taken from Abs6
                            ' above. So 50, 63, 64, 65 and 66 here are group codes, and each has
                            ' its own caption wording.
                            If vtRubGrv(Cont).CodRubrica = 50 Then
                                If chkImpRubAusentes.Value = 0 Then
                                    ErrorProgrum = 35
                                    ' When the slot's reference is in days but its subtracted
                                    ' absences were in hours, the hours are added back and then
                                    ' subtracted again converted to days. Example: 30 days less 16
                                    ' hours of absence is stored as 14; at 8 hours a day, adding
                                    ' back gives 30 and subtracting 2 gives 28. aux_avoRefer is a
                                    ' string, read back as a number through Option Strict Off.
                                    If UCase(vtRubGrv(Cont).TipoReferencia) <> "HS" And oTRH.HorasDia <> 0 Then
                                        If UCase(vtRubGrv(Cont).TipoReferenciaAux) = "HS" Then
                                            vtRubGrv(Cont).Refer = vtRubGrv(Cont).Refer + vtRubGrv(Cont).ReferAux
                                            aux_avoRefer = Format6(vtRubGrv(Cont).ReferAux / oTRH.HorasDia, "#,##0.00")
                                            vtRubGrv(Cont).Refer = vtRubGrv(Cont).Refer - aux_avoRefer
                                        End If
                                    End If
                                    ' ValorAux is nonzero only when a negative member contributed.
                                    ' The "Liq. de ... Faltas" wording therefore appears only when
                                    ' absences were actually subtracted from the slot.
                                    If vtRubGrv(Cont).ValorAux Then
                                        ' For example, a ReferAux of 16 hours at 8 hours a day
                                        ' becomes 2.00, and the caption then reports 2.00
                                        ' absences.
                                        If UCase(vtRubGrv(Cont).TipoReferenciaAux) = "HS" And oTRH.HorasDia <> 0 Then
                                            ' Absence hours become days for the caption: 16 hours
                                            ' at 8 hours a day prints as 2.00. The HorasDia test
                                            ' keeps the division off zero.
                                            vtRubGrv(Cont).ReferAux = Format6(vtRubGrv(Cont).ReferAux / oTRH.HorasDia, "#,##0.00")
                                        End If
                                        ' The worked-notice wording is used only when the notice
                                        ' was not indemnified and a valid notice date exists.
                                        ' Every other case is captioned as salary balance.
                                        If oTRH.AvisoIndenizado = 0 And IsDate6(oTRH.DtAvisoPrevio) Then
                                            ' Format6 prints ReferAux with two decimals. When the
                                            ' absences were in days rather than hours, the value
                                            ' is printed as stored.
                                            oTRD.DenRubrica1 = "Saldo Av.Prévio Trab.(Liq. de " & Format6(vtRubGrv(Cont).ReferAux, "#,##0.00") & " Faltas)"
                                        Else
                                            oTRD.DenRubrica1 = "Saldo de Salário (Liq. de " & Format6(vtRubGrv(Cont).ReferAux, "#,##0.00") & " Faltas)"
                                        End If
                                    Else
                                        If oTRH.AvisoIndenizado = 0 And IsDate6(oTRH.DtAvisoPrevio) Then
                                            oTRD.DenRubrica1 = "Saldo Av.Prévio Trab."
                                        Else
                                            oTRD.DenRubrica1 = "Saldo de Salário"
                                        End If
                                    End If

                                    ErrorProgrum = 36
                                Else
                                    ' The absent-rubric layout builds "Saldo de <days>/dias
                                    ' Salário (Líq. de <absences>/faltas acrescidas do DSR)". The
                                    ' literal "xx" or "yy" stays in the text when there are no
                                    ' hours per day, no reference or no absences, so the printed
                                    ' form shows a gap at that point.
                                    oTRD.DenRubrica1 = "Saldo de "
                                    ' aux_avoRefer is cleared first, so the "xx" branch below has
                                    ' nothing in front of its placeholder.
                                    aux_avoRefer = ""
                                    If oTRH.HorasDia <> 0 And vtRubGrv(Cont).Refer <> 0 Then
                                        ' A reference in hours is turned into days for the
                                        ' caption: 80 hours at 8 hours a day gives 10.00.
                                        If UCase(vtRubGrv(Cont).TipoReferencia) = "HS" Then
                                            aux_avoRefer = Format6(vtRubGrv(Cont).Refer / oTRH.HorasDia, "#,##0.00")
                                        Else
                                            ' For a reference in days, hour absences are handled
                                            ' as in the layout without absent rubrics: they are
                                            ' added back, then subtracted again converted to days.
                                            If UCase(vtRubGrv(Cont).TipoReferenciaAux) = "HS" Then
                                                vtRubGrv(Cont).Refer = vtRubGrv(Cont).Refer + vtRubGrv(Cont).ReferAux
                                                aux_avoRefer = Format6(vtRubGrv(Cont).ReferAux / oTRH.HorasDia, "#,##0.00")
                                                vtRubGrv(Cont).Refer = vtRubGrv(Cont).Refer - aux_avoRefer
                                            End If
                                            aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.00")
                                        End If
                                        ' fExtraiValor is applied to the formatted text before it
                                        ' goes into the caption.
                                        aux_avoRefer = fExtraiValor(aux_avoRefer)
                                        oTRD.DenRubrica1 = oTRD.DenRubrica1 & aux_avoRefer & "/dias Salário"
                                    Else
                                        oTRD.DenRubrica1 = oTRD.DenRubrica1 & aux_avoRefer & "xx/dias Salário"
                                    End If
                                    oTRD.DenRubrica1 = oTRD.DenRubrica1 & " (Líq. de "
                                    ' The absences part uses the positive sum kept in ReferAux. It
                                    ' is converted to days only when it was in hours and HorasDia
                                    ' is set.
                                    If vtRubGrv(Cont).ValorAux <> 0 Then
                                        If UCase(vtRubGrv(Cont).TipoReferenciaAux) = "HS" And oTRH.HorasDia <> 0 Then
                                            aux_avoRefer = Format6(vtRubGrv(Cont).ReferAux / oTRH.HorasDia, "#,##0.00")
                                        Else
                                            aux_avoRefer = Format6(vtRubGrv(Cont).ReferAux, "#,##0.00")
                                        End If
                                        aux_avoRefer = fExtraiValor(aux_avoRefer)
                                        oTRD.DenRubrica1 = oTRD.DenRubrica1 & aux_avoRefer & "/faltas"
                                    Else
                                        oTRD.DenRubrica1 = oTRD.DenRubrica1 & "yy/faltas"
                                    End If
                                    oTRD.DenRubrica1 = oTRD.DenRubrica1 & " acrescidas do DSR)"
                                End If

                            ElseIf vtRubGrv(Cont).CodRubrica = 63 Then
                                If chkImpRubAusentes.Value = 0 Then
                                    oTRD.DenRubrica1 = vtRubGrv(Cont).DenomRub
                                Else
                                    oTRD.DenRubrica1 = "13º Salário Proporcional "
                                    ' A zero reference leaves the caption without a count. Any
                                    ' other value is formatted with two decimals, passed through
                                    ' fExtraiValor and followed by "/12 avos", so a reference of 7
                                    ' gives the text of 7.00 before "/12 avos".
                                    If vtRubGrv(Cont).Refer Then
                                        aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.00")
                                        aux_avoRefer = fExtraiValor(aux_avoRefer)
                                        oTRD.DenRubrica1 = oTRD.DenRubrica1 & aux_avoRefer & "/12 avos"
                                    End If
                                End If
                            ElseIf vtRubGrv(Cont).CodRubrica = 64 Then
                                If chkImpRubAusentes.Value = 0 Then
                                    oTRD.DenRubrica1 = vtRubGrv(Cont).DenomRub
                                Else
                                    ' The year of PC_dDtIniVigOrig follows "Exercício" with no
                                    ' space in between, and a space is added after it.
                                    oTRD.DenRubrica1 = "13º Salário Exercício" & Year(CR77Lib.PC_dDtIniVigOrig) & " "
                                    If vtRubGrv(Cont).Refer Then
                                        aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.00")
                                        aux_avoRefer = fExtraiValor(aux_avoRefer)
                                        oTRD.DenRubrica1 = oTRD.DenRubrica1 & aux_avoRefer & "/12 avos"
                                    End If
                                End If
                            ElseIf vtRubGrv(Cont).CodRubrica = 65 Then
                                If chkImpRubAusentes.Value = 0 Then
                                    oTRD.DenRubrica1 = vtRubGrv(Cont).DenomRub
                                Else
                                    oTRD.DenRubrica1 = "Férias Proporcionais "
                                    If vtRubGrv(Cont).Refer Then
                                        ' The count printed comes from the header's
                                        ' AvosFeriasProp, not from the slot's reference. The
                                        ' reference only decides whether a count is shown at all.
                                        aux_avoRefer = Format6(oTRH.AvosFeriasProp, "##0.00")
                                        aux_avoRefer = fExtraiValor(aux_avoRefer)
                                        oTRD.DenRubrica1 = oTRD.DenRubrica1 & aux_avoRefer & "/12 avos"
                                    End If
                                End If
                            ElseIf vtRubGrv(Cont).CodRubrica = 66 Then
                                If chkImpRubAusentes.Value = 0 Then
                                    ' The acquisition period ends one year after its start, minus
                                    ' one day. A period starting on the 10th of a month therefore
                                    ' ends on the 9th of that month a year later.
                                    If oTRH.AvosFeriasVenc <> 0 And IsDate6(oTRH.DtInicPerAquisitivo) Then
                                        ' DateAdd6 first adds a year and then takes off a day.
                                        ' Both dates go into the caption in their default text
                                        ' form.
                                        vlVncParc = DateAdd6("yyyy", 1, oTRH.DtInicPerAquisitivo)
                                        vlVncParc = DateAdd6("d", -1, vlVncParc)
                                        oTRD.DenRubrica1 = "Férias Vencidas (Per. Aqs. " & oTRH.DtInicPerAquisitivo & " a " & vlVncParc & ")"
                                    Else
                                        oTRD.DenRubrica1 = "Férias Vencidas"
                                    End If
                                Else
                                    oTRD.DenRubrica1 = "Férias Vencidas Per. Aqs. "
                                    ' Both a nonzero number of due months and a valid start date
                                    ' are needed; otherwise the literal placeholder below is used.
                                    If oTRH.AvosFeriasVenc <> 0 And IsDate6(oTRH.DtInicPerAquisitivo) Then
                                        vlVncParc = DateAdd6("yyyy", 1, oTRH.DtInicPerAquisitivo)
                                        vlVncParc = DateAdd6("d", -1, vlVncParc)
                                        oTRD.DenRubrica1 = oTRD.DenRubrica1 & oTRH.DtInicPerAquisitivo & " a " & vlVncParc
                                        aux_avoRefer = Format6(oTRH.AvosFeriasVenc, "##0.00")
                                        aux_avoRefer = fExtraiValor(aux_avoRefer)
                                        oTRD.DenRubrica1 = oTRD.DenRubrica1 & aux_avoRefer & "/12 avos"
                                    Else
                                        ' Literal placeholder text is printed when the header has
                                        ' no due-vacation months or no valid period start.
                                        oTRD.DenRubrica1 = oTRD.DenRubrica1 & "dd/mm/AAAA1 a dd-1/mm/AAAAA2 __/12 avos"
                                    End If
                                End If

                            Else
                                ' Token replacement applies only with absent rubrics and a nonzero
                                ' reference. In every other case the denomination is printed as
                                ' stored, tokens included.
                                If chkImpRubAusentes.Value = 1 And vtRubGrv(Cont).Refer <> 0 Then
                                    ' A denomination may carry an "aaa" token, which is replaced
                                    ' by the reference. If "aaaaa" appears anywhere, four decimals
                                    ' are used instead of two. The replacement drops the three
                                    ' token characters plus the one after them, and adds a space
                                    ' after the value. Example: "HE aaa %" with a reference gives
                                    ' "HE ", the value, a space and "%".
                                    Cont1 = InStr(vtRubGrv(Cont).DenomRub, "aaaaa")
                                    Cont2 = InStr(vtRubGrv(Cont).DenomRub, "aaa")
                                    ' Cont2 is 0 when the text has no "aaa", and then the
                                    ' denomination is printed unchanged.
                                    If Cont2 Then
                                        If Cont1 Then
                                            aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.0000")
                                        Else
                                            aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.00")
                                        End If
                                        aux_avoRefer = fExtraiValor(aux_avoRefer)
                                        oTRD.DenRubrica1 = Mid(vtRubGrv(Cont).DenomRub, 1, Cont2 - 1) & aux_avoRefer & " " & Mid(vtRubGrv(Cont).DenomRub, Cont2 + 4)
                                    Else
                                        oTRD.DenRubrica1 = vtRubGrv(Cont).DenomRub
                                    End If
                                Else
                                    oTRD.DenRubrica1 = vtRubGrv(Cont).DenomRub
                                End If

                                If chkModeloOficial.Value = 1 And troca = 2 And linha = 4 Then
                                    oTRD.CodRubrica3 = 9970
                                    oTRD.DenRubrica3 = "TOTAL RESCISÓRIO BRUTO"
                                    oTRD.Referencia3 = 0
                                    vlProv = vlProv + vtRubGrv(Cont).Valor
                                    vlProv = Format6(vlProv, "#,##0.00")
                                    oTRD.Valor3 = vlProv
                                End If
                            End If
                            ErrorProgrum = 37
                        Else
                            ErrorProgrum = 38
                            ' In original-rubric mode, code 101 gets the salary-balance caption,
                            ' chosen by the same notice rule as group 50.
                            If vtRubGrv(Cont).CodRubrica = 101 Then
                                If oTRH.AvisoIndenizado = 0 And IsDate6(oTRH.DtAvisoPrevio) Then
                                    oTRD.DenRubrica1 = "Saldo Av.Prévio Trab."
                                Else
                                    oTRD.DenRubrica1 = "Saldo de Salário"
                                End If
                            Else
                                oTRD.DenRubrica1 = vtRubGrv(Cont).DenomRub
                            End If
                        End If
                        ErrorProgrum = 39
                        ' Columns 2 and 3 are cleared so that a new row does not carry cells from
                        ' the previous one.
                        oTRD.Referencia1 = vtRubGrv(Cont).Refer
                        oTRD.Valor1 = vtRubGrv(Cont).Valor
                        oTRD.CodRubrica2 = 0
                        oTRD.DenRubrica2 = ""
                        oTRD.Referencia2 = 0
                        oTRD.Valor2 = 0
                        ' Outside the reserved cell, each written column adds its value to the
                        ' gross total exactly once.
                        If chkModeloOficial.Value = 1 Then
                            ' A 9970 in column 3 means the gross total cell was filled above, and
                            ' that total already includes this rubric.
                            If Not oTRD.CodRubrica3 = 9970 Then
                                oTRD.CodRubrica3 = 0
                                oTRD.DenRubrica3 = ""
                                oTRD.Referencia3 = 0
                                oTRD.Valor3 = 0
                                vlProv = vlProv + oTRD.Valor1
                                oTRD.ColRubrica = 1
                            Else
                                oTRD.ColRubrica = 21
                            End If
                        Else
                            oTRD.CodRubrica3 = 0
                            oTRD.DenRubrica3 = ""
                            oTRD.Referencia3 = 0
                            oTRD.Valor3 = 0

                            vlProv = vlProv + oTRD.Valor1
                            oTRD.ColRubrica = 1
                        End If
                        ' This is the row's first save. Columns 2 and 3 save the same record again
                        ' as they are filled.
                        If oTRD.BuscaChave Then
                            oTRD.Salva(2)
                        Else
                            oTRD.Salva(1)
                        End If

                    ElseIf colRubricaAux = 2 Then

                        ErrorProgrum = 40
                        ' Column 2 applies the same caption rules as column 1, writing into the
                        ' second set of fields.
                        oTRD.CodRubrica2 = vtRubGrv(Cont).CodRubrica
                        If chkImpRubrOriginais.Value = 0 Then
                            ErrorProgrum = 41
                            If vtRubGrv(Cont).CodRubrica = 50 Then
                                If chkImpRubAusentes.Value = 0 Then
                                    If vtRubGrv(Cont).ValorAux Then
                                        If oTRH.AvisoIndenizado = 0 And IsDate6(oTRH.DtAvisoPrevio) Then
                                            oTRD.DenRubrica2 = "Saldo Av.Prévio Trab.(Liq. de " & Format6(vtRubGrv(Cont).ReferAux, "#,##0.00") & " Faltas)"
                                        Else
                                            oTRD.DenRubrica2 = "Saldo de Salário (Liq. de " & Format6(vtRubGrv(Cont).ReferAux, "#,##0.00") & " Faltas)"
                                        End If
                                    Else
                                        If oTRH.AvisoIndenizado = 0 And IsDate6(oTRH.DtAvisoPrevio) Then
                                            oTRD.DenRubrica2 = "Saldo Av.Prévio Trab."
                                        Else
                                            oTRD.DenRubrica2 = "Saldo de Salário"
                                        End If
                                    End If
                                    ErrorProgrum = 42

                                Else
                                    oTRD.DenRubrica2 = "Saldo de "
                                    aux_avoRefer = ""
                                    If oTRH.HorasDia <> 0 And vtRubGrv(Cont).Refer <> 0 Then
                                        If UCase(vtRubGrv(Cont).TipoReferencia) = "HS" Then
                                            aux_avoRefer = Format6(vtRubGrv(Cont).Refer / oTRH.HorasDia, "#,##0.00")
                                        Else
                                            aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.00")
                                        End If
                                        aux_avoRefer = fExtraiValor(aux_avoRefer)
                                        oTRD.DenRubrica2 = oTRD.DenRubrica2 & aux_avoRefer & "/dias Salário"
                                    Else
                                        oTRD.DenRubrica2 = oTRD.DenRubrica2 & aux_avoRefer & "xx/dias Salário"
                                    End If
                                    oTRD.DenRubrica2 = oTRD.DenRubrica2 & " (Líq. de "
                                    If vtRubGrv(Cont).ValorAux <> 0 Then
                                        If UCase(vtRubGrv(Cont).TipoReferenciaAux) = "HS" And oTRH.HorasDia <> 0 Then
                                            aux_avoRefer = Format6(vtRubGrv(Cont).ReferAux / oTRH.HorasDia, "#,##0.00")
                                        Else
                                            aux_avoRefer = Format6(vtRubGrv(Cont).ReferAux, "#,##0.00")
                                        End If
                                        aux_avoRefer = fExtraiValor(aux_avoRefer)
                                        oTRD.DenRubrica2 = oTRD.DenRubrica2 & aux_avoRefer & "/faltas"
                                    Else
                                        oTRD.DenRubrica2 = oTRD.DenRubrica2 & "yy/faltas"
                                    End If
                                    oTRD.DenRubrica2 = oTRD.DenRubrica2 & " acrescidas do DSR)"
                                End If

                            ElseIf vtRubGrv(Cont).CodRubrica = 63 Then
                                If chkImpRubAusentes.Value = 0 Then
                                    oTRD.DenRubrica2 = vtRubGrv(Cont).DenomRub
                                Else
                                    oTRD.DenRubrica2 = "13º Salário Proporcional "
                                    If vtRubGrv(Cont).Refer Then
                                        aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.00")
                                        aux_avoRefer = fExtraiValor(aux_avoRefer)
                                        oTRD.DenRubrica2 = oTRD.DenRubrica2 & aux_avoRefer & "/12 avos"
                                    End If
                                End If
                            ElseIf vtRubGrv(Cont).CodRubrica = 64 Then
                                If chkImpRubAusentes.Value = 0 Then
                                    oTRD.DenRubrica2 = vtRubGrv(Cont).DenomRub
                                Else
                                    oTRD.DenRubrica2 = "13º Salário Exercício" & Year(CR77Lib.PC_dDtIniVigOrig) & " "
                                    If vtRubGrv(Cont).Refer Then
                                        aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.00")
                                        aux_avoRefer = fExtraiValor(aux_avoRefer)
                                        oTRD.DenRubrica2 = oTRD.DenRubrica2 & aux_avoRefer & "/12 avos"
                                    End If
                                End If
                            ElseIf vtRubGrv(Cont).CodRubrica = 65 Then
                                If chkImpRubAusentes.Value = 0 Then
                                    oTRD.DenRubrica2 = vtRubGrv(Cont).DenomRub
                                Else
                                    oTRD.DenRubrica2 = "Férias Proporcionais "
                                    If vtRubGrv(Cont).Refer Then
                                        aux_avoRefer = Format6(oTRH.AvosFeriasProp, "##0.00")
                                        aux_avoRefer = fExtraiValor(aux_avoRefer)
                                        oTRD.DenRubrica2 = oTRD.DenRubrica2 & aux_avoRefer & "/12 avos"
                                    End If
                                End If
                            ElseIf vtRubGrv(Cont).CodRubrica = 66 Then
                                If chkImpRubAusentes.Value = 0 Then
                                    If oTRH.AvosFeriasVenc <> 0 And IsDate6(oTRH.DtInicPerAquisitivo) Then
                                        vlVncParc = DateAdd6("yyyy", 1, oTRH.DtInicPerAquisitivo)
                                        vlVncParc = DateAdd6("d", -1, vlVncParc)
                                        oTRD.DenRubrica2 = "Férias Vencidas (Per. Aqs. " & oTRH.DtInicPerAquisitivo & " a " & vlVncParc & ")"
                                    Else
                                        oTRD.DenRubrica2 = "Férias Vencidas"
                                    End If
                                Else
                                    oTRD.DenRubrica2 = "Férias Vencidas Per. Aqs. "
                                    If oTRH.AvosFeriasVenc <> 0 And IsDate6(oTRH.DtInicPerAquisitivo) Then
                                        vlVncParc = DateAdd6("yyyy", 1, oTRH.DtInicPerAquisitivo)
                                        vlVncParc = DateAdd6("d", -1, vlVncParc)
                                        oTRD.DenRubrica2 = oTRD.DenRubrica2 & oTRH.DtInicPerAquisitivo & " a " & vlVncParc
                                        aux_avoRefer = Format6(oTRH.AvosFeriasVenc, "##0.00")
                                        aux_avoRefer = fExtraiValor(aux_avoRefer)
                                        oTRD.DenRubrica2 = oTRD.DenRubrica2 & " " & aux_avoRefer & "/12 avos"
                                    Else
                                        oTRD.DenRubrica2 = oTRD.DenRubrica2 & "dd/mm/AAAA1 a dd-1/mm/AAAAA2 __/12 avos"
                                    End If
                                End If

                            Else
                                If chkImpRubAusentes.Value = 1 And vtRubGrv(Cont).Refer <> 0 Then
                                    Cont1 = InStr(vtRubGrv(Cont).DenomRub, "aaaaa")
                                    Cont2 = InStr(vtRubGrv(Cont).DenomRub, "aaa")
                                    If Cont2 Then
                                        If Cont1 Then
                                            aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.0000")
                                        Else
                                            aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.00")
                                        End If
                                        aux_avoRefer = fExtraiValor(aux_avoRefer)
                                        oTRD.DenRubrica2 = Mid(vtRubGrv(Cont).DenomRub, 1, Cont2 - 1) & aux_avoRefer & " " & Mid(vtRubGrv(Cont).DenomRub, Cont2 + 4)
                                    Else
                                        oTRD.DenRubrica2 = vtRubGrv(Cont).DenomRub
                                    End If
                                Else
                                    oTRD.DenRubrica2 = vtRubGrv(Cont).DenomRub
                                End If

                                If chkModeloOficial.Value = 1 And troca = 2 And linha = 4 Then
                                    oTRD.CodRubrica3 = 9970
                                    oTRD.DenRubrica3 = "TOTAL RESCISÓRIO BRUTO"
                                    oTRD.Referencia3 = 0
                                    vlProv = vlProv + vtRubGrv(Cont).Valor
                                    vlProv = Format6(vlProv, "#,##0.00")
                                    oTRD.Valor3 = vlProv
                                End If

                            End If
                            ErrorProgrum = 43
                        Else
                            If vtRubGrv(Cont).CodRubrica = 101 Then
                                If oTRH.AvisoIndenizado = 0 And IsDate6(oTRH.DtAvisoPrevio) Then
                                    oTRD.DenRubrica2 = "Saldo Av.Prévio Trab."
                                Else
                                    oTRD.DenRubrica2 = "Saldo de Salário"
                                End If

                            Else
                                oTRD.DenRubrica2 = vtRubGrv(Cont).DenomRub
                            End If
                        End If
                        ErrorProgrum = 44
                        oTRD.Referencia2 = vtRubGrv(Cont).Refer
                        oTRD.Valor2 = vtRubGrv(Cont).Valor

                        If chkModeloOficial.Value = 1 Then
                            ' When the reserved cell was not filled, column 2's value is added to
                            ' vlProv exactly once, either here or in the branch for layouts
                            ' outside the official model.
                            If Not oTRD.CodRubrica3 = 9970 Then
                                oTRD.CodRubrica3 = 0
                                oTRD.DenRubrica3 = ""
                                oTRD.Referencia3 = 0
                                oTRD.Valor3 = 0
                                vlProv = vlProv + oTRD.Valor2
                                oTRD.ColRubrica = 2
                            Else
                                oTRD.ColRubrica = 22
                            End If
                        Else

                            oTRD.CodRubrica3 = 0
                            oTRD.DenRubrica3 = ""
                            oTRD.Referencia3 = 0
                            oTRD.Valor3 = 0

                            vlProv = vlProv + oTRD.Valor2
                            oTRD.ColRubrica = 2
                        End If


                        If oTRD.BuscaChave Then
                            oTRD.Salva(2)
                        Else
                            oTRD.Salva(1)
                        End If

                        ' Without absent rubrics a row holds only two columns, so the next earning
                        ' starts a new row.
                        If chkImpRubAusentes.Value = 0 Then
                            colRubricaAux = 0
                        End If

                    Else
                        ' Column 3 is reached only in the absent-rubric layout. Otherwise
                        ' colRubricaAux is reset after column 2 and never reaches 3.
                        If chkImpRubAusentes.Value = 1 Then

                            oTRD.CodRubrica3 = vtRubGrv(Cont).CodRubrica
                            If chkImpRubrOriginais.Value = 0 Then
                                If vtRubGrv(Cont).CodRubrica = 50 Then
                                    If chkImpRubAusentes.Value = 0 Then
                                        If vtRubGrv(Cont).ValorAux Then
                                            If oTRH.AvisoIndenizado = 0 And IsDate6(oTRH.DtAvisoPrevio) Then
                                                oTRD.DenRubrica3 = "Saldo Av.Prévio Trab.(Liq. de " & Format6(vtRubGrv(Cont).ReferAux, "#,##0.00") & " Faltas)"
                                            Else
                                                oTRD.DenRubrica3 = "Saldo de Salário (Liq. de " & Format6(vtRubGrv(Cont).ReferAux, "#,##0.00") & " Faltas)"
                                            End If
                                        Else
                                            If oTRH.AvisoIndenizado = 0 And IsDate6(oTRH.DtAvisoPrevio) Then
                                                oTRD.DenRubrica3 = "Saldo Av.Prévio Trab."
                                            Else
                                                oTRD.DenRubrica3 = "Saldo de Salário"
                                            End If
                                        End If
                                    Else
                                        oTRD.DenRubrica2 = "Saldo de "
                                        aux_avoRefer = ""
                                        If oTRH.HorasDia <> 0 And vtRubGrv(Cont).Refer <> 0 Then
                                            If UCase(vtRubGrv(Cont).TipoReferencia) = "HS" Then
                                                aux_avoRefer = Format6(vtRubGrv(Cont).Refer / oTRH.HorasDia, "#,##0.00")
                                            Else
                                                aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.00")
                                            End If
                                            aux_avoRefer = fExtraiValor(aux_avoRefer)
                                            oTRD.DenRubrica3 = oTRD.DenRubrica3 & aux_avoRefer & "/dias Salário"
                                        Else
                                            oTRD.DenRubrica3 = oTRD.DenRubrica3 & aux_avoRefer & "xx/dias Salário"
                                        End If
                                        oTRD.DenRubrica3 = oTRD.DenRubrica3 & " (Líq. de "
                                        If vtRubGrv(Cont).ValorAux <> 0 Then
                                            If UCase(vtRubGrv(Cont).TipoReferenciaAux) = "HS" And oTRH.HorasDia <> 0 Then
                                                aux_avoRefer = Format6(vtRubGrv(Cont).ReferAux / oTRH.HorasDia, "#,##0.00")
                                            Else
                                                aux_avoRefer = Format6(vtRubGrv(Cont).ReferAux, "#,##0.00")
                                            End If
                                            aux_avoRefer = fExtraiValor(aux_avoRefer)
                                            oTRD.DenRubrica3 = oTRD.DenRubrica3 & aux_avoRefer & "/faltas"
                                        Else
                                            oTRD.DenRubrica3 = oTRD.DenRubrica3 & "yy/faltas"
                                        End If
                                        oTRD.DenRubrica3 = oTRD.DenRubrica3 & " acrescidas do DSR)"
                                    End If

                                ElseIf vtRubGrv(Cont).CodRubrica = 63 Then
                                    If chkImpRubAusentes.Value = 0 Then
                                        oTRD.DenRubrica3 = vtRubGrv(Cont).DenomRub
                                    Else
                                        oTRD.DenRubrica3 = "13º Salário Proporcional "
                                        If vtRubGrv(Cont).Refer Then
                                            aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.00")
                                            aux_avoRefer = fExtraiValor(aux_avoRefer)
                                            oTRD.DenRubrica3 = oTRD.DenRubrica3 & aux_avoRefer & "/12 avos"
                                        End If
                                    End If
                                ElseIf vtRubGrv(Cont).CodRubrica = 64 Then
                                    If chkImpRubAusentes.Value = 0 Then
                                        oTRD.DenRubrica3 = vtRubGrv(Cont).DenomRub
                                    Else
                                        oTRD.DenRubrica3 = "13º Salário Exercício" & Year(CR77Lib.PC_dDtIniVigOrig) & " "
                                        If vtRubGrv(Cont).Refer Then
                                            aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.00")
                                            aux_avoRefer = fExtraiValor(aux_avoRefer)
                                            oTRD.DenRubrica3 = oTRD.DenRubrica3 & aux_avoRefer & "/12 avos"
                                        End If
                                    End If
                                ElseIf vtRubGrv(Cont).CodRubrica = 65 Then
                                    If chkImpRubAusentes.Value = 0 Then
                                        oTRD.DenRubrica3 = vtRubGrv(Cont).DenomRub
                                    Else
                                        oTRD.DenRubrica3 = "Férias Proporcionais "
                                        If vtRubGrv(Cont).Refer Then
                                            aux_avoRefer = Format6(oTRH.AvosFeriasProp, "##0.00")
                                            aux_avoRefer = fExtraiValor(aux_avoRefer)
                                            oTRD.DenRubrica3 = oTRD.DenRubrica3 & aux_avoRefer & "/12 avos"
                                        End If
                                    End If

                                ElseIf vtRubGrv(Cont).CodRubrica = 66 Then

                                    If chkImpRubAusentes.Value = 0 Then
                                        If oTRH.AvosFeriasVenc <> 0 And IsDate6(oTRH.DtInicPerAquisitivo) Then
                                            vlVncParc = DateAdd6("yyyy", 1, oTRH.DtInicPerAquisitivo)
                                            vlVncParc = DateAdd6("d", -1, vlVncParc)
                                            oTRD.DenRubrica3 = "Férias Vencidas (Per. Aqs. " & oTRH.DtInicPerAquisitivo & " a " & vlVncParc & ")"
                                        Else
                                            oTRD.DenRubrica3 = "Férias Vencidas"
                                        End If
                                    Else
                                        oTRD.DenRubrica3 = "Férias Vencidas Per. Aqs. "
                                        If oTRH.AvosFeriasVenc <> 0 And IsDate6(oTRH.DtInicPerAquisitivo) Then
                                            vlVncParc = DateAdd6("yyyy", 1, oTRH.DtInicPerAquisitivo)
                                            vlVncParc = DateAdd6("d", -1, vlVncParc)
                                            oTRD.DenRubrica3 = oTRD.DenRubrica3 & oTRH.DtInicPerAquisitivo & " a " & vlVncParc
                                            aux_avoRefer = Format6(oTRH.AvosFeriasVenc, "##0.00")
                                            aux_avoRefer = fExtraiValor(aux_avoRefer)
                                            oTRD.DenRubrica3 = oTRD.DenRubrica3 & aux_avoRefer & "/12 avos"
                                        Else
                                            oTRD.DenRubrica3 = oTRD.DenRubrica3 & "dd/mm/AAAA1 a dd-1/mm/AAAAA2 __/12 avos"
                                        End If
                                    End If
                                Else
                                    If chkImpRubAusentes.Value = 1 And vtRubGrv(Cont).Refer <> 0 Then

                                        Cont1 = InStr(vtRubGrv(Cont).DenomRub, "aaaaa")
                                        Cont2 = InStr(vtRubGrv(Cont).DenomRub, "aaa")
                                        If Cont2 Then
                                            If Cont1 Then
                                                aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.0000")
                                            Else
                                                aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.00")
                                            End If
                                            aux_avoRefer = fExtraiValor(aux_avoRefer)
                                            oTRD.DenRubrica3 = Mid(vtRubGrv(Cont).DenomRub, 1, Cont2 - 1) & aux_avoRefer & " " & Mid(vtRubGrv(Cont).DenomRub, Cont2 + 4)
                                        Else
                                            oTRD.DenRubrica3 = vtRubGrv(Cont).DenomRub
                                        End If
                                    Else
                                        oTRD.DenRubrica3 = vtRubGrv(Cont).DenomRub

                                    End If

                                    If chkModeloOficial.Value = 1 Then
                                        If troca = 2 Then
                                            If linha = 4 Then
                                                MsgBox6("A rubrica " & oTRD.CodRubrica3 & "-" & oTRD.DenRubrica3 & " está ocupando o lugar do Total Rescisório Bruto", MsgBoxStyle.Critical, "Crítica")
                                                MousePointer = VBRUN.MousePointerConstants.vbDefault
                                                Exit Sub
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                If vtRubGrv(Cont).CodRubrica = 101 Then
                                    If oTRH.AvisoIndenizado = 0 And IsDate6(oTRH.DtAvisoPrevio) Then
                                        oTRD.DenRubrica3 = "Saldo Av.Prévio Trab."
                                    Else
                                        oTRD.DenRubrica3 = "Saldo de Salário"
                                    End If
                                Else
                                    oTRD.DenRubrica3 = vtRubGrv(Cont).DenomRub
                                End If
                            End If
                            ' ColRubrica 3 marks the row as written through column 3.
                            oTRD.Referencia3 = vtRubGrv(Cont).Refer
                            oTRD.Valor3 = vtRubGrv(Cont).Valor
                            oTRD.ColRubrica = 3

                            If oTRD.BuscaChave Then
                                oTRD.Salva(2)
                            Else
                                oTRD.Salva(1)
                            End If

                            ' Column 3 closes the row, so the next earning opens a new line.
                            colRubricaAux = 0

                            ' Column 3's value is added to the gross total after the row is saved.
                            vlProv = vlProv + oTRD.Valor3
                        End If
                    End If

                Else
                    ' This branch covers slots not typed "P". In grouped mode with absent rubrics,
                    ' each fixed earnings slot still gets its caption cell, so the form keeps the
                    ' same lines even when the employee has nothing there. The same slot-to-column
                    ' rule as above applies. All other slots write nothing here.
                    If chkImpRubrOriginais.Value = 0 And chkImpRubAusentes.Value = 1 Then
                        fComp = False

                        Select Case Cont
                            Case 5000, 5300, 5600, 5700, 6000, 6300, 6500, 6800, 7100
                                fComp = True
                                colRubricaAux = 0
                            Case 5100, 5400, 5800, 6100, 6400, 6600, 6900
                                fComp = True
                                colRubricaAux = 1
                            Case 5200, 5500, 5900, 6200, 7000
                                fComp = True
                                colRubricaAux = 2
                        End Select

                        If fComp Then
                            ' Slot back to group code: 5100 \ 100 = 51.
                            Cont7 = Cont \ 100

                            ' The first subgroup whose CodGrupamento equals the group code gives
                            ' the name. Val turns the stored code into a number for the
                            ' comparison.
                            For iSub = 1 To UBound6(vtSubGrupo, 1)
                                If Val(vtSubGrupo(iSub).CodGrupamento) = Cont7 Then
                                    NomeSubGrupo = vtSubGrupo(iSub).Denom
                                    Exit For
                                End If
                            Next iSub

                            If Trim(NomeSubGrupo) = "" Then
                                ' When no subgroup matches, the name is fetched from the grouping
                                ' table of the company's rubrics for the same group and the same
                                ' fixed rubric group.
                                NomeSubGrupo = CR77Lib.oModObj.CR_f77GetNomeGrupamento(CR77Lib.P_EmpRubrica, F_REM.F_Opcoes.TrctNroGrupoRubPreDeter, Cont7)
                            End If

                            ' All cells are cleared so that the caption row carries only the
                            ' caption.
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

                            colRubricaAux = colRubricaAux + 1
                            If colRubricaAux = 1 Then
                                linha = linha + 1
                                If chkModeloOficial.Value = 1 Then
                                    If troca = 1 Then
                                        iLinhasPorPagina = 9
                                    Else
                                        iLinhasPorPagina = 4
                                    End If
                                End If
                                If linha > iLinhasPorPagina Then
                                    linha = 1
                                    troca = troca + 1
                                End If
                                oTRD.NroPagina = troca
                                oTRD.NroLinha = linha
                                oTRD.ColRubrica = 1
                                ' The caption cell shows the group code, not a rubric code.
                                oTRD.CodRubrica1 = Cont7
                                If chkImpRubAusentes.Value = 1 Then
                                    ' The caption text comes from fGeraNomeProv, given the slot
                                    ' number.
                                    oTRD.DenRubrica1 = fGeraNomeProv(Cont)
                                Else
                                    oTRD.DenRubrica1 = NomeSubGrupo
                                End If
                                ' Caption cells carry 99991234 in the reference instead of a
                                ' quantity. The deduction captions use the same number.
                                oTRD.Referencia1 = 99991234
                            ElseIf colRubricaAux = 2 Then
                                oTRD.ColRubrica = 2
                                oTRD.CodRubrica2 = Cont7
                                If chkImpRubAusentes.Value = 1 Then
                                    oTRD.DenRubrica2 = fGeraNomeProv(Cont)
                                Else
                                    oTRD.DenRubrica2 = NomeSubGrupo
                                End If
                                oTRD.Referencia2 = 99991234
                                If chkImpRubAusentes.Value = 0 Then
                                    colRubricaAux = 0
                                End If
                            Else
                                If chkImpRubAusentes.Value = 1 Then
                                    oTRD.ColRubrica = 3
                                    oTRD.CodRubrica3 = Cont7
                                    If chkImpRubAusentes.Value = 1 Then
                                        oTRD.DenRubrica3 = fGeraNomeProv(Cont)
                                    Else
                                        oTRD.DenRubrica3 = NomeSubGrupo
                                    End If
                                    oTRD.Referencia3 = 99991234
                                    colRubricaAux = 0
                                End If
                            End If
                            ' Caption cells are saved like value cells, so a later column on the
                            ' same page and line updates the same row.
                            If oTRD.BuscaChave Then
                                oTRD.Salva(2)
                            Else
                                oTRD.Salva(1)
                            End If
                        End If
                    End If
                End If
            Next Cont


            ErrorProgrum = 45

            ' A row left partly filled after the loop is saved once more.
            If colRubricaAux Then
                If oTRD.BuscaChave Then
                    oTRD.Salva(2)
                Else
                    oTRD.Salva(1)
                End If
            End If

            ErrorProgrum = 46

            'verificar se tem linhas sobrando para completar
            If chkModeloOficial.Value = 1 Then
                If troca = 1 Then
                    linhaAux = linha
                    paginaAux = troca

                    ' The fill starts after the last written line, so existing rows are not
                    ' blanked. With 9 rows already written, the loop does nothing.
                    For Cont = linhaAux + 1 To 9
                        oTRD.TituloQuadro = "1P"
                        oTRD.NroPagina = paginaAux
                        oTRD.NroLinha = Cont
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
                    Next Cont
                    ' Page 1 is now full, so page 2 gets its four lines, the last one with the
                    ' gross total.
                    linha = 9
                    troca = troca + 1

                    linhaAux = 0
                    paginaAux = troca

                    For Cont = linhaAux + 1 To 4

                        oTRD.TituloQuadro = "1P"
                        oTRD.NroPagina = paginaAux
                        oTRD.NroLinha = Cont
                        oTRD.CodRubrica1 = 0
                        oTRD.DenRubrica1 = ""
                        oTRD.Referencia1 = 0
                        oTRD.Valor1 = 0
                        oTRD.CodRubrica2 = 0
                        oTRD.DenRubrica2 = ""
                        oTRD.Referencia2 = 0
                        oTRD.Valor2 = 0
                        If Cont = 4 Then
                            oTRD.CodRubrica3 = 9970
                            oTRD.DenRubrica3 = "TOTAL RESCISÓRIO BRUTO"
                            oTRD.Referencia3 = 0
                            vlProv = Format6(vlProv, "#,##0.00")
                            oTRD.Valor3 = vlProv
                        Else
                            oTRD.CodRubrica3 = 0
                            oTRD.DenRubrica3 = ""
                            oTRD.Referencia3 = 0
                            oTRD.Valor3 = 0
                        End If
                        If oTRD.BuscaChave Then
                            oTRD.Salva(2)
                        Else
                            oTRD.Salva(1)
                        End If
                    Next Cont
                    linha = 4
                ElseIf troca = 2 Then
                    linhaAux = linha
                    paginaAux = troca

                    For Cont = linhaAux + 1 To 4
                        oTRD.TituloQuadro = "1P"
                        oTRD.NroPagina = paginaAux
                        oTRD.NroLinha = Cont
                        oTRD.CodRubrica1 = 0
                        oTRD.DenRubrica1 = ""
                        oTRD.Referencia1 = 0
                        oTRD.Valor1 = 0
                        oTRD.CodRubrica2 = 0
                        oTRD.DenRubrica2 = ""
                        oTRD.Referencia2 = 0
                        oTRD.Valor2 = 0
                        If Cont = 4 Then
                            oTRD.CodRubrica3 = 9970
                            oTRD.DenRubrica3 = "TOTAL RESCISÓRIO BRUTO"
                            oTRD.Referencia3 = 0
                            vlProv = Format6(vlProv, "#,##0.00")
                            oTRD.Valor3 = vlProv
                        Else
                            oTRD.CodRubrica3 = 0
                            oTRD.DenRubrica3 = ""
                            oTRD.Referencia3 = 0
                            oTRD.Valor3 = 0
                        End If
                        If oTRD.BuscaChave Then
                            oTRD.Salva(2)
                        Else
                            oTRD.Salva(1)
                        End If
                    Next Cont
                    linha = 4

                End If
            Else
                If chkSepFormal.Value = 1 Then
                    linhaAux = linha
                    paginaAux = troca

                    For Cont = linhaAux + 1 To 26

                        oTRD.TituloQuadro = "1P"
                        oTRD.NroPagina = paginaAux
                        oTRD.NroLinha = Cont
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
                    Next Cont
                    linha = 26
                End If
            End If

            'totalizador do bruto
            If chkModeloOficial.Value = 0 Then
                ' Outside the official model, the gross total is its own "2P" row: code 997 in
                ' column 2, on the next line, with the usual page break.
                oTRD.TituloQuadro = "2P"
                linha = linha + 1
                If linha > iLinhasPorPagina Then
                    linha = 1
                    troca = troca + 1
                End If
                oTRD.NroPagina = troca
                oTRD.NroLinha = linha
                oTRD.CodRubrica1 = 0
                oTRD.DenRubrica1 = ""
                oTRD.Referencia1 = 0
                oTRD.Valor1 = 0
                oTRD.CodRubrica2 = 997
                oTRD.DenRubrica2 = "Total Rescisório Bruto"
                oTRD.Referencia2 = 0
                ' vlProv is rounded to two places before it is written, and it stays rounded,
                ' because the net is computed from it later.
                vlProv = Format6(vlProv, "#,##0.00")
                oTRD.Valor2 = vlProv
                If oTRD.BuscaChave Then
                    oTRD.Salva(2)
                Else
                    oTRD.Salva(1)
                End If
            End If

            ' In grouped mode with absent rubrics, 99 means that no deduction slot has been placed
            ' yet. While it holds, the column-2 and column-3 slots skip the extra new line they
            ' would add after a closed row. The value drops to 0 after the slot check.
            If chkImpRubrOriginais.Value = 0 And chkImpRubAusentes.Value = 1 Then
                iDataGrupoRubr = 99
            Else
                iDataGrupoRubr = 0
            End If

            ErrorProgrum = 47
            ' The deduction total is rebuilt from the rows actually printed.
            vlDesc = 0

            If chkModeloOficial.Value = 0 Then

                If chkSepFormal.Value = 1 Then
                    linha = 100
                End If

            End If

            ' Deductions are written in the same slot order, after the gross total.
            For Cont = 1 To UBound6(vtRubGrv, 1)


                If vtRubGrv(Cont).TipoRub = "D" Then

                    If chkImpRubrOriginais.Value = 0 And chkImpRubAusentes.Value = 1 Then
                        fComp = False
                        Select Case Cont

                            ' Fixed deduction slots and their columns (the value set here plus the
                            ' increment below): 1000, 1030, 1121 and 1142 go to column 1; 1010,
                            ' 1040 and 1122 to column 2; 1020, 1050 and 1141 to column 3.
                            Case 1000, 1030, 1121, 1142
                                iDataGrupoRubr = 0
                                fComp = True
                            Case 1010, 1040, 1122
                                ' A column-2 or column-3 slot arriving right after a row closed
                                ' moves to a new line with all cells cleared, so its row shows the
                                ' earlier columns blank. The row is not saved here; the column
                                ' write below saves it.
                                If iDataGrupoRubr = 0 Then
                                    linha = linha + 1
                                    If chkModeloOficial.Value = 1 Then
                                        iLinhasPorPagina = 11
                                    End If
                                    If linha > iLinhasPorPagina Then
                                        linha = 1
                                        troca = troca + 1
                                    End If
                                    oTRD.NroPagina = troca
                                    oTRD.NroLinha = linha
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

                                End If
                                iDataGrupoRubr = 1
                                fComp = True

                            Case 1020, 1050, 1141
                                If iDataGrupoRubr = 0 Then
                                    linha = linha + 1
                                    If chkModeloOficial.Value = 1 Then
                                        iLinhasPorPagina = 11
                                    End If
                                    If linha > iLinhasPorPagina Then
                                        linha = 1
                                        troca = troca + 1
                                    End If
                                    oTRD.NroPagina = troca
                                    oTRD.NroLinha = linha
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
                                End If

                                iDataGrupoRubr = 2
                                fComp = True

                        End Select

                        ' 99 is only the start marker. A first slot outside the fixed lists begins
                        ' at column 1.
                        If iDataGrupoRubr = 99 Then iDataGrupoRubr = 0
                    End If


                    ' Every deduction row is saved under the title "3D".
                    oTRD.TituloQuadro = "3D"

                    ' iDataGrupoRubr plays the role of colRubricaAux for deductions. After this
                    ' increment it is the column of the current rubric.
                    iDataGrupoRubr = iDataGrupoRubr + 1

                    If iDataGrupoRubr = 1 Then
                        linha = linha + 1
                        If chkModeloOficial.Value = 1 Then
                            iLinhasPorPagina = 11
                        End If

                        If linha > iLinhasPorPagina Then
                            linha = 1
                            troca = troca + 1
                        End If

                        oTRD.NroPagina = troca
                        oTRD.NroLinha = linha

                        oTRD.CodRubrica1 = vtRubGrv(Cont).CodRubrica

                        ' Same token replacement as for earnings, with the reference test repeated
                        ' inside.
                        If chkImpRubAusentes.Value = 1 And vtRubGrv(Cont).Refer <> 0 Then
                            Cont1 = InStr(vtRubGrv(Cont).DenomRub, "aaaaa")
                            Cont2 = InStr(vtRubGrv(Cont).DenomRub, "aaa")
                            If Cont2 <> 0 And vtRubGrv(Cont).Refer <> 0 Then
                                If Cont1 Then
                                    aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.0000")
                                Else
                                    aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.00")
                                End If
                                aux_avoRefer = fExtraiValor(aux_avoRefer)
                                oTRD.DenRubrica1 = Mid(vtRubGrv(Cont).DenomRub, 1, Cont2 - 1) & aux_avoRefer & " " & Mid(vtRubGrv(Cont).DenomRub, Cont2 + 4)
                            Else
                                oTRD.DenRubrica1 = vtRubGrv(Cont).DenomRub
                            End If
                        Else
                            oTRD.DenRubrica1 = vtRubGrv(Cont).DenomRub
                        End If

                        oTRD.Referencia1 = vtRubGrv(Cont).Refer
                        oTRD.Valor1 = vtRubGrv(Cont).Valor
                        oTRD.CodRubrica2 = 0
                        oTRD.DenRubrica2 = ""
                        oTRD.Referencia2 = 0
                        oTRD.Valor2 = 0
                        oTRD.CodRubrica3 = 0
                        oTRD.DenRubrica3 = ""
                        oTRD.Referencia3 = 0
                        oTRD.Valor3 = 0

                        If chkModeloOficial.Value = 1 And troca = 2 And linha = 10 Then
                            oTRD.CodRubrica3 = 9980
                            oTRD.DenRubrica3 = "TOTAL DAS DEDUÇÕES"
                            oTRD.Referencia3 = 0
                            vlDesc = vlDesc + oTRD.Valor1
                            vlDesc = Format6(vlDesc, "#,##0.00")
                            oTRD.Valor3 = vlDesc
                            oTRD.ColRubrica = 21
                        Else
                            oTRD.ColRubrica = 1
                        End If
                        If chkModeloOficial.Value = 1 And troca = 2 And linha = 11 Then
                            oTRD.CodRubrica3 = 9990
                            oTRD.DenRubrica3 = "VALOR RESCISÓRIO LÍQUIDO"
                            oTRD.Referencia3 = 0
                            vlLiquido = CR77Lib.oLib.CR_fTrunca(Format6(vlProv - vlDesc, "##0.000000"), 2)
                            oTRD.Valor3 = vlLiquido
                            oTRD.ColRubrica = 21
                        ElseIf oTRD.ColRubrica <> 21 Then
                            oTRD.ColRubrica = 1
                        End If
                        If oTRD.BuscaChave Then
                            oTRD.Salva(2)
                        Else
                            oTRD.Salva(1)
                        End If

                        ' When the 9980 total was written on this row, it already includes this
                        ' rubric, so the value is not added again.
                        If chkModeloOficial.Value = 1 Then
                            If oTRD.CodRubrica3 <> 9980 Then
                                vlDesc = vlDesc + oTRD.Valor1
                            End If
                        Else
                            vlDesc = vlDesc + oTRD.Valor1
                        End If

                    ElseIf iDataGrupoRubr = 2 Then
                        oTRD.CodRubrica2 = vtRubGrv(Cont).CodRubrica
                        If chkImpRubAusentes.Value = 1 And vtRubGrv(Cont).Refer <> 0 Then
                            Cont1 = InStr(vtRubGrv(Cont).DenomRub, "aaaaa")
                            Cont2 = InStr(vtRubGrv(Cont).DenomRub, "aaa")
                            If Cont2 <> 0 And vtRubGrv(Cont).Refer <> 0 Then
                                If Cont1 Then
                                    aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.0000")
                                Else
                                    aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.00")
                                End If
                                aux_avoRefer = fExtraiValor(aux_avoRefer)
                                oTRD.DenRubrica2 = Mid(vtRubGrv(Cont).DenomRub, 1, Cont2 - 1) & aux_avoRefer & " " & Mid(vtRubGrv(Cont).DenomRub, Cont2 + 4)
                            Else
                                oTRD.DenRubrica2 = vtRubGrv(Cont).DenomRub
                            End If
                        Else
                            oTRD.DenRubrica2 = vtRubGrv(Cont).DenomRub
                        End If
                        oTRD.Referencia2 = vtRubGrv(Cont).Refer
                        oTRD.Valor2 = vtRubGrv(Cont).Valor
                        If chkModeloOficial.Value = 1 And troca = 2 And (linha = 10 Or linha = 11) Then
                            oTRD.ColRubrica = 2
                            If oTRD.BuscaChave Then
                                oTRD.Salva(2)
                            Else
                                oTRD.Salva(1)
                            End If
                            oTRD.CodRubrica3 = 9980
                            oTRD.DenRubrica3 = "TOTAL DAS DEDUÇÕES"
                            oTRD.Referencia3 = 0
                            vlDesc = vlDesc + oTRD.Valor2
                            vlDesc = Format6(vlDesc, "#,##0.00")
                            oTRD.Valor3 = vlDesc
                            oTRD.ColRubrica = 3
                            oTRD.NroLinha = 10
                            If oTRD.BuscaChave Then
                                oTRD.Salva(2)
                            Else
                                oTRD.Salva(1)
                            End If
                            oTRD.NroLinha = linha
                            bGravado = True
                        Else
                            oTRD.ColRubrica = 2
                        End If
                        If chkModeloOficial.Value = 1 And troca = 2 And linha = 11 Then
                            oTRD.CodRubrica3 = 9990
                            oTRD.DenRubrica3 = "VALOR RESCISÓRIO LÍQUIDO"
                            oTRD.Referencia3 = 0
                            vlLiquido = CR77Lib.oLib.CR_fTrunca(Format6(vlProv - vlDesc, "##0.000000"), 2)
                            oTRD.Valor3 = vlLiquido
                            oTRD.ColRubrica = 3
                            If oTRD.BuscaChave Then
                                oTRD.Salva(2)
                            Else
                                oTRD.Salva(1)
                            End If
                            bGravado = True
                        ElseIf oTRD.ColRubrica <> 22 Then
                            oTRD.ColRubrica = 2
                        End If
                        ' bGravado is reset once it has been used, so it skips exactly one save.
                        If Not bGravado Then
                            If oTRD.BuscaChave Then
                                oTRD.Salva(2)
                            Else
                                oTRD.Salva(1)
                            End If
                            vlDesc = vlDesc + oTRD.Valor2
                        Else
                            bGravado = False
                        End If
                        ' Without absent rubrics, a deduction row also holds only two columns.
                        If chkImpRubAusentes.Value = 0 Then
                            iDataGrupoRubr = 0
                        End If
                    Else
                        If chkImpRubAusentes.Value = 1 Then

                            If chkModeloOficial.Value = 1 And troca = 2 And linha = 10 And Not fComp Then
                                iDataGrupoRubr = 1
                                linha = linha + 1
                                oTRD.NroPagina = troca
                                oTRD.NroLinha = linha
                                oTRD.CodRubrica1 = vtRubGrv(Cont).CodRubrica
                                If chkImpRubAusentes.Value = 1 And vtRubGrv(Cont).Refer <> 0 Then
                                    Cont1 = InStr(vtRubGrv(Cont).DenomRub, "aaaaa")
                                    Cont2 = InStr(vtRubGrv(Cont).DenomRub, "aaa")
                                    If Cont2 <> 0 And vtRubGrv(Cont).Refer <> 0 Then
                                        If Cont1 Then
                                            aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.0000")
                                        Else
                                            aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.00")
                                        End If
                                        aux_avoRefer = fExtraiValor(aux_avoRefer)
                                        oTRD.DenRubrica1 = Mid(vtRubGrv(Cont).DenomRub, 1, Cont2 - 1) & aux_avoRefer & " " & Mid(vtRubGrv(Cont).DenomRub, Cont2 + 4)
                                    Else
                                        oTRD.DenRubrica1 = vtRubGrv(Cont).DenomRub
                                    End If
                                Else
                                    oTRD.DenRubrica1 = vtRubGrv(Cont).DenomRub
                                End If
                                oTRD.Referencia1 = vtRubGrv(Cont).Refer
                                oTRD.Valor1 = vtRubGrv(Cont).Valor
                                If chkModeloOficial.Value = 1 And troca = 2 And linha = 11 Then
                                    oTRD.CodRubrica2 = 0
                                    oTRD.DenRubrica2 = ""
                                    oTRD.Referencia2 = 0
                                    oTRD.Valor2 = 0
                                    oTRD.CodRubrica3 = 0
                                    oTRD.DenRubrica3 = ""
                                    oTRD.Referencia3 = 0
                                    oTRD.Valor3 = 0
                                    oTRD.ColRubrica = 21
                                    If oTRD.BuscaChave Then
                                        oTRD.Salva(2)
                                    Else
                                        oTRD.Salva(1)
                                    End If
                                    oTRD.CodRubrica3 = 9980
                                    oTRD.DenRubrica3 = "TOTAL DAS DEDUÇÕES"
                                    oTRD.Referencia3 = 0
                                    vlDesc = vlDesc + oTRD.Valor1
                                    vlDesc = Format6(vlDesc, "#,##0.00")
                                    oTRD.Valor3 = vlDesc
                                    oTRD.ColRubrica = 3
                                    oTRD.CodRubrica2 = 0
                                    oTRD.DenRubrica2 = ""
                                    oTRD.Referencia2 = 0
                                    oTRD.Valor2 = 0
                                    oTRD.NroLinha = 10
                                    If oTRD.BuscaChave Then
                                        oTRD.Salva(2)
                                    Else
                                        oTRD.Salva(1)
                                    End If
                                    bGravado = True
                                    oTRD.NroLinha = linha
                                Else
                                    oTRD.ColRubrica = 1
                                End If
                                If chkModeloOficial.Value = 1 And troca = 2 And linha = 11 Then
                                    oTRD.CodRubrica3 = 9990
                                    oTRD.DenRubrica3 = "VALOR RESCISÓRIO LÍQUIDO"
                                    oTRD.Referencia3 = 0
                                    vlLiquido = CR77Lib.oLib.CR_fTrunca(Format6(vlProv - vlDesc, "##0.000000"), 2)
                                    oTRD.Valor3 = vlLiquido
                                    oTRD.ColRubrica = 3
                                    oTRD.CodRubrica2 = 0
                                    oTRD.DenRubrica2 = ""
                                    oTRD.Referencia2 = 0
                                    oTRD.Valor2 = 0
                                    If oTRD.BuscaChave Then
                                        oTRD.Salva(2)
                                    Else
                                        oTRD.Salva(1)
                                    End If
                                    bGravado = True
                                ElseIf oTRD.ColRubrica <> 21 Then
                                    oTRD.ColRubrica = 2
                                End If
                                oTRD.CodRubrica2 = 0
                                oTRD.DenRubrica2 = ""
                                oTRD.Referencia2 = 0
                                oTRD.Valor2 = 0
                                oTRD.CodRubrica3 = 0
                                oTRD.DenRubrica3 = ""
                                oTRD.Referencia3 = 0
                                oTRD.Valor3 = 0
                            Else
                                ' A fixed-slot rubric that would still land in a reserved total
                                ' cell stops the run with a message naming it.
                                If chkModeloOficial.Value = 1 And troca = 2 And linha = 10 And iDataGrupoRubr = 3 Then
                                    oTRD.CodRubrica3 = vtRubGrv(Cont).CodRubrica
                                    oTRD.DenRubrica3 = vtRubGrv(Cont).DenomRub
                                    MsgBox6("A rubrica " & oTRD.CodRubrica3 & "-" & oTRD.DenRubrica3 & " está ocupando o lugar do Total das Deduções", MsgBoxStyle.Critical, "Crítica")
                                    MousePointer = VBRUN.MousePointerConstants.vbDefault
                                    Exit Sub
                                End If
                                If chkModeloOficial.Value = 1 And troca = 2 And linha = 11 And iDataGrupoRubr = 3 Then
                                    oTRD.CodRubrica3 = vtRubGrv(Cont).CodRubrica
                                    oTRD.DenRubrica3 = vtRubGrv(Cont).DenomRub
                                    MsgBox6("A rubrica " & oTRD.CodRubrica3 & "-" & oTRD.DenRubrica3 & " está ocupando o lugar do Valor Rescisório Líquido", MsgBoxStyle.Critical, "Crítica")
                                    MousePointer = VBRUN.MousePointerConstants.vbDefault
                                    Exit Sub
                                End If
                                oTRD.CodRubrica3 = vtRubGrv(Cont).CodRubrica
                                If chkImpRubAusentes.Value = 1 And vtRubGrv(Cont).Refer <> 0 Then
                                    Cont1 = InStr(vtRubGrv(Cont).DenomRub, "aaaaa")
                                    Cont2 = InStr(vtRubGrv(Cont).DenomRub, "aaa")
                                    If Cont2 <> 0 And vtRubGrv(Cont).Refer <> 0 Then
                                        If Cont1 Then
                                            aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.0000")
                                        Else
                                            aux_avoRefer = Format6(vtRubGrv(Cont).Refer, "#,##0.00")
                                        End If
                                        aux_avoRefer = fExtraiValor(aux_avoRefer)
                                        oTRD.DenRubrica3 = Mid(vtRubGrv(Cont).DenomRub, 1, Cont2 - 1) & aux_avoRefer & " " & Mid(vtRubGrv(Cont).DenomRub, Cont2 + 4)
                                    Else
                                        oTRD.DenRubrica3 = vtRubGrv(Cont).DenomRub
                                    End If
                                Else
                                    oTRD.DenRubrica3 = vtRubGrv(Cont).DenomRub
                                End If
                                oTRD.Referencia3 = vtRubGrv(Cont).Refer
                                oTRD.Valor3 = vtRubGrv(Cont).Valor
                                ' Column 3 closes the deduction row, so the counter goes back to 0
                                ' and the next deduction opens a new line.
                                oTRD.ColRubrica = 3
                                iDataGrupoRubr = 0
                            End If
                            ' If nothing was saved earlier in this pass, the row is saved here and
                            ' column 3's value is added to vlDesc.
                            If Not bGravado Then
                                If oTRD.BuscaChave Then
                                    oTRD.Salva(2)
                                Else
                                    oTRD.Salva(1)
                                End If
                                vlDesc = vlDesc + oTRD.Valor3
                            Else
                                bGravado = False
                            End If
                        End If
                    End If
                Else

                    If chkImpRubrOriginais.Value = 0 And chkImpRubAusentes.Value = 1 Then
                        fComp = False

                        Select Case Cont
                            ' Same slot-to-column rule as for deduction values. Here only a
                            ' caption is written, with no value.
                            Case 1000, 1030, 1121, 1142
                                fComp = True
                                iDataGrupoRubr = 0
                            Case 1010, 1040, 1122
                                fComp = True
                                If iDataGrupoRubr = 0 Then
                                    linha = linha + 1
                                    If chkModeloOficial.Value = 1 Then
                                        iLinhasPorPagina = 11
                                    End If
                                    If linha > iLinhasPorPagina Then
                                        linha = 1
                                        troca = troca + 1
                                    End If
                                    oTRD.NroPagina = troca
                                    oTRD.NroLinha = linha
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
                                End If
                                iDataGrupoRubr = 1

                            Case 1020, 1050, 1141
                                fComp = True
                                If iDataGrupoRubr = 0 Then
                                    linha = linha + 1
                                    If chkModeloOficial.Value = 1 Then
                                        iLinhasPorPagina = 11
                                    End If
                                    If linha > iLinhasPorPagina Then
                                        linha = 1
                                        troca = troca + 1
                                    End If
                                    oTRD.NroPagina = troca
                                    oTRD.NroLinha = linha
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
                                End If
                                iDataGrupoRubr = 2
                        End Select

                        If iDataGrupoRubr = 99 Then iDataGrupoRubr = 0

                        If fComp Then

                            ' Slot back to group code, the reverse of the scaling used when
                            ' filling vtRubGrv. Below 1100 the slot is divided by 10 (1010 becomes
                            ' 101); otherwise it is kept (1121 stays 1121).
                            If Cont < 1100 Then
                                Cont7 = Cont \ 10
                            Else
                                Cont7 = Cont
                            End If

                            ' Same subgroup name search as for the earnings captions.
                            For iSub = 1 To UBound6(vtSubGrupo, 1)
                                If Val(vtSubGrupo(iSub).CodGrupamento) = Cont7 Then
                                    NomeSubGrupo = vtSubGrupo(iSub).Denom
                                    Exit For
                                End If
                            Next iSub

                            If Trim(NomeSubGrupo) = "" Then
                                oTRD.DenRubrica1 = CR77Lib.oModObj.CR_f77GetNomeGrupamento(CR77Lib.P_EmpRubrica, F_REM.F_Opcoes.TrctNroGrupoRubPreDeter, Cont7)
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

                            iDataGrupoRubr = iDataGrupoRubr + 1

                            If iDataGrupoRubr = 1 Then
                                linha = linha + 1

                                If chkModeloOficial.Value = 1 Then
                                    iLinhasPorPagina = 11
                                End If

                                If linha > iLinhasPorPagina Then
                                    linha = 1
                                    troca = troca + 1
                                End If

                                oTRD.NroPagina = troca
                                oTRD.NroLinha = linha

                                oTRD.ColRubrica = 1

                                ' The caption cell carries the group code recovered from the slot.
                                oTRD.CodRubrica1 = Cont7

                                If chkImpRubAusentes.Value = 1 Then
                                    ' The caption text comes from fGeraNomeDesc, given the slot
                                    ' number.
                                    oTRD.DenRubrica1 = fGeraNomeDesc(Cont)
                                Else
                                    oTRD.DenRubrica1 = NomeSubGrupo
                                End If

                                ' Same caption marker as in the earnings block.
                                oTRD.Referencia1 = 99991234

                            ElseIf iDataGrupoRubr = 2 Then

                                oTRD.ColRubrica = 2

                                oTRD.CodRubrica2 = Cont7

                                If chkImpRubAusentes.Value = 1 Then
                                    oTRD.DenRubrica2 = fGeraNomeDesc(Cont)
                                Else
                                    oTRD.DenRubrica2 = NomeSubGrupo
                                End If
                                oTRD.Referencia2 = 99991234

                                If chkImpRubAusentes.Value = 0 Then
                                    iDataGrupoRubr = 0
                                End If

                            Else
                                If chkImpRubAusentes.Value = 1 Then
                                    oTRD.ColRubrica = 3
                                    oTRD.CodRubrica3 = Cont7

                                    If chkImpRubAusentes.Value = 1 Then
                                        oTRD.DenRubrica3 = fGeraNomeDesc(Cont)
                                    Else
                                        oTRD.DenRubrica3 = NomeSubGrupo
                                    End If

                                    oTRD.Referencia3 = 99991234
                                    iDataGrupoRubr = 0
                                End If
                            End If

                            If oTRD.BuscaChave Then
                                oTRD.Salva(2)
                            Else
                                oTRD.Salva(1)
                            End If
                        End If
                    End If
                End If
            Next Cont

            ErrorProgrum = 48
            ' A deduction row left with free columns after the loop is saved once more.
            If iDataGrupoRubr Then

                If oTRD.BuscaChave Then
                    oTRD.Salva(2)
                Else
                    oTRD.Salva(1)
                End If
            End If
            ErrorProgrum = 49

            'verificar se tem linhas sobrando para completar
            If chkModeloOficial.Value = 1 Then

                If linha = 10 Or linha = 11 Then
                    linha = linha - 1
                Else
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
                End If

                linhaAux = linha
                paginaAux = troca

                For Cont = linhaAux + 1 To 11

                    oTRD.TituloQuadro = "3D"
                    oTRD.NroPagina = paginaAux
                    oTRD.NroLinha = Cont

                    ' Before the first fill row, an iDataGrupoRubr of 0 clears column 1 and a
                    ' value of 1 clears column 2.
                    If iDataGrupoRubr = 0 Then
                        oTRD.CodRubrica1 = 0
                        oTRD.DenRubrica1 = ""
                        oTRD.Referencia1 = 0
                        oTRD.Valor1 = 0
                    End If

                    If iDataGrupoRubr = 1 Then
                        oTRD.CodRubrica2 = 0
                        oTRD.DenRubrica2 = ""
                        oTRD.Referencia2 = 0
                        oTRD.Valor2 = 0
                    End If

                    If Cont = 10 Then
                        oTRD.CodRubrica3 = 9980
                        oTRD.DenRubrica3 = "TOTAL DAS DEDUÇÕES"
                        oTRD.Referencia3 = 0
                        vlDesc = Format6(vlDesc, "#,##0.00")
                        oTRD.Valor3 = vlDesc
                        oTRD.ColRubrica = 3
                    ElseIf Cont = 11 Then
                        'totalizador do liquido
                        oTRD.CodRubrica3 = 9990
                        oTRD.DenRubrica3 = "VALOR RESCISÓRIO LÍQUIDO"
                        oTRD.Referencia3 = 0

                        ' Fixing six decimals first means that a double such as 1187.5499999
                        ' reaches CR_fTrunca as 1187.550000.
                        vlLiquido = CR77Lib.oLib.CR_fTrunca(Format6(vlProv - vlDesc, "##0.000000"), 2)
                        oTRD.Valor3 = vlLiquido
                        oTRD.ColRubrica = 3
                    Else
                        oTRD.CodRubrica3 = 0
                        oTRD.DenRubrica3 = ""
                        oTRD.Referencia3 = 0
                        oTRD.Valor3 = 0
                    End If
                    If oTRD.BuscaChave Then
                        oTRD.Salva(2)
                    Else
                        oTRD.Salva(1)
                    End If
                    ' All cells are cleared after each fill row, so only the first fill row can
                    ' carry cells left over from the deduction loop.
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
                Next Cont
                linha = 29
            Else
                If chkSepFormal.Value = 1 Then
                    linhaAux = linha
                    paginaAux = troca

                    For Cont = linhaAux + 1 To 29

                        oTRD.TituloQuadro = "3D"
                        oTRD.NroPagina = paginaAux
                        oTRD.NroLinha = Cont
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
                    Next Cont
                    linha = 29
                End If
            End If

            ' Outside the official model, the deduction total ("4D", code 998) and the net ("5L",
            ' code 999) are separate rows after the deduction block. Each goes on the next line
            ' with the usual page break.
            If chkModeloOficial.Value = 0 Then
                oTRD.TituloQuadro = "4D"
                ' The deduction total goes on the next line, moving to a new page at the limit.
                linha = linha + 1

                If linha > iLinhasPorPagina Then
                    linha = 1
                    troca = troca + 1
                End If
                oTRD.NroPagina = troca
                oTRD.NroLinha = linha
                oTRD.CodRubrica1 = 0
                oTRD.DenRubrica1 = ""
                oTRD.Referencia1 = 0
                oTRD.Valor1 = 0
                oTRD.CodRubrica2 = 998
                oTRD.DenRubrica2 = "Total das Deduções"
                oTRD.Referencia2 = 0
                ' vlDesc is rounded to two places before it is written and before the net is
                ' computed from it.
                vlDesc = Format6(vlDesc, "#,##0.00")
                oTRD.Valor2 = vlDesc
                If oTRD.BuscaChave Then
                    oTRD.Salva(2)
                Else
                    oTRD.Salva(1)
                End If
            End If

            ErrorProgrum = 50
            If chkModeloOficial.Value = 0 Then
                ' The net row follows the deduction total on the next line.
                oTRD.TituloQuadro = "5L"
                linha = linha + 1

                If linha > iLinhasPorPagina Then
                    linha = 1
                    troca = troca + 1
                End If
                oTRD.NroPagina = troca
                oTRD.NroLinha = linha
                oTRD.CodRubrica1 = 0
                oTRD.DenRubrica1 = ""
                oTRD.Referencia1 = 0
                oTRD.Valor1 = 0
                'totalizador do liquido
                oTRD.CodRubrica2 = 999
                oTRD.DenRubrica2 = "Valor Rescisório Líquido"
                oTRD.Referencia2 = 0
                ' Same net rule as the official model: gross minus deductions fixed at six
                ' decimals, then CR_fTrunca with 2.
                vlLiquido = CR77Lib.oLib.CR_fTrunca(Format6(vlProv - vlDesc, "##0.000000"), 2)
                oTRD.Valor2 = vlLiquido

                If oTRD.BuscaChave Then
                    oTRD.Salva(2)
                Else
                    oTRD.Salva(1)
                End If
            End If

            ErrorProgrum = 51
            ' Fills the rest of the last page with blank "6L" rows, except with formal separation.
            ' The rows are saved only outside the official model. cont3 and coluna stay at 0 and 1
            ' in this method, so these two picks come down to the current line and page.
            If chkSepFormal.Value = 0 Then

                If linha > cont3 Then
                    linhaAux = linha
                Else
                    linhaAux = cont3
                End If

                If troca > coluna Then
                    paginaAux = troca
                Else
                    paginaAux = coluna
                End If

                ' On every path paginaAux ends as the last page written. It is stored as the
                ' header's TotPag.
                For Cont = linhaAux + 1 To iLinhasPorPagina

                    oTRD.TituloQuadro = "6L"
                    oTRD.NroPagina = paginaAux
                    oTRD.NroLinha = Cont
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

                    If chkModeloOficial.Value = 0 Then
                        If oTRD.BuscaChave Then
                            oTRD.Salva(2)
                        Else
                            oTRD.Salva(1)
                        End If

                    End If
                Next Cont
            End If


            ErrorProgrum = 52
            ' Options 0 and 1 both take the MAIORREM value, and option 2 takes REMCAGED; these are
            ' set only when a detail row carries that link. Any other choice uses the previous
            ' month's value.
            If opAprRem(0).Value Then
                oTRH.RemFinsResc = vlMaiorRem
            ElseIf opAprRem(1).Value Then 
                oTRH.RemFinsResc = vlMaiorRem
            ElseIf opAprRem(2).Value Then 
                oTRH.RemFinsResc = vlRemCaged
            Else
                ' RemMesAnt is read right after the call, so it is zeroed first to keep the
                ' previous employee's value out. The lookup uses compet_ant, computed at the
                ' start.
                RemMesAnt = 0
                ' The lookup uses this header's person and compet_ant. Its result only sets bOk,
                ' and RemFinsResc takes whatever RemMesAnt holds afterwards, which is 0 if the
                ' call did not change it.
                bOk = fGetVlrGfipFichaMesAnt(oTRH.CodPessoa, compet_ant) <> 0
                oTRH.RemFinsResc = RemMesAnt
            End If

            ErrorProgrum = 53
            ' Global parameter 10 holds the user-field number for PensaoAlim; a blank parameter
            ' becomes 0. The double value wins, then the integer value, and otherwise 0. A missing
            ' field also gives 0.
            If oEstCUs.BuscaValorCmpUsr(oTRH.CodPessoa, CShort(Val(Trim(iParam)))) Then
                ' For example, a field with VcuValorDbl 0 and VcuValorInt 350 gives a PensaoAlim
                ' of 350.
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


            ErrorProgrum = 54
            ' Same rule for PensaoAlimFGTS, with the field number from global parameter 17.
            If oEstCUs.BuscaValorCmpUsr(oTRH.CodPessoa, CShort(Val(Trim(iParam7)))) Then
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

            ErrorProgrum = 55
            ' The header totals are the running sums of the printed rows, and vlLiquido is the
            ' last net computed.
            oTRH.totProv = vlProv
            ' totDesc takes the rounded deduction total.
            oTRH.totDesc = vlDesc
            oTRH.TotLiq = vlLiquido
            ' The five free header values are zeroed for every employee.
            oTRH.Valor1 = 0
            oTRH.Valor2 = 0
            oTRH.Valor3 = 0
            oTRH.Valor4 = 0
            oTRH.Valor5 = 0
            ' TotPag is the last page this employee's rows used.
            oTRH.TotPag = paginaAux

            ' TipoSal is 1 only for the first remuneration option, even though options 0 and 1
            ' take the same value.
            If opAprRem(0).Value Then
                oTRH.TipoSal = 1
            Else
                oTRH.TipoSal = 2
            End If


            ' Updates the header when BuscaChave finds it and inserts it otherwise, before the
            ' next employee is read.
            If oTRH.BuscaChave Then
                ' The header is saved only after all of its detail rows.
                oTRH.Salva(2)
            Else
                oTRH.Salva(1)
            End If

            ' LeProximo has to run on every pass of the outer loop; otherwise the same employee
            ' would be read again without end.
            oTRH.LeProximo()

        End While

        ErrorProgrum = 56
        'Desocupando a tabela TempoRem
        Call sOcupaTempo()

        ' Steps 56 and 57 run once, after every employee has been written.
        ErrorProgrum = 57

        'definição do banco de dados que o relatório vai acessar
        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        ' The start date goes in as Date(year, month, day), built from its parts, so its form does
        ' not depend on date formatting. The station filter matches the rows written above.
        strWhere = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
        ' The competence and the complement flag go into the formula unquoted, as numbers, while
        ' the company and payroll type are quoted as text.
        strWhere = strWhere & " and {FICHAFINANC_HEADER.fihDataCompet} =" & CR77Lib.PC_lCompetencia
        strWhere = strWhere & " and {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & CR77Lib.PC_sTpFolha & "'"
        strWhere = strWhere & " and {FICHAFINANC_HEADER.fihDtInicVigencia} >= Date(" & Year(CR77Lib.PC_dDtIniVig) & "," & Month(CR77Lib.PC_dDtIniVig) & "," & DateAndTime.Day(CR77Lib.PC_dDtIniVig) & ")"
        strWhere = strWhere & " and {FICHAFINANC_HEADER.fihCaracFolha} = " & CR77Lib.PC_iFolhaComplem
        ' The station filter uses the TERMO_RESC_HEADER table, so only rows written under this
        ' workstation are printed.
        strWhere = strWhere & " and {TERMO_RESC_HEADER.trhNroEstacao} = " & CR77LibLogin.HSIS.NroEstacao

        Report1.SelectionFormula = strWhere

        ' The second argument is the formula slot.
        Report1.SetFormula("NomEmpr= '" & Replace(CR77LibLogin.HSIS.NomeEmpresa, "'", "''") & "'", 0)
        ' The converted masks reach the report as text formulas in slots 1 to 4.
        Report1.SetFormula("maskImpPIS= '" & maskpis & "'", 1)
        Report1.SetFormula("maskImpFilial= '" & maskfilial & "'", 2)
        Report1.SetFormula("maskImpCEI= '" & maskcei & "'", 3)
        Report1.SetFormula("maskImpCPF= '" & maskcpf & "'", 4)
        ' cod_ativ is a form-level value set outside this method.
        Report1.SetFormula("CodAtivEcon= '" & cod_ativ & "'", 5)
        ' Single quotes are doubled so that a name with an apostrophe does not end the literal
        ' early.
        Report1.SetFormula("NomePreposto= '" & Replace(txNomePreposto.Text, "'", "''") & "'", 6)
        Report1.SetFormula("RGPreposto= '" & Replace(txRGPreposto.Text, "'", "''") & "'", 7)
        Report1.SetFormula("CargoPreposto= '" & Replace(txCargoPreposto.Text, "'", "''") & "'", 8)
        Report1.SetFormula("P_CstGlb= '" & CR77LibLogin.HSIS.CustomID & "'", 9)

        If chkImpRubrOriginais.Value = 0 Then
            ' RubPreDeter tells the report whether grouped rows (1) or original rubric rows (0)
            ' were written.
            Report1.SetFormula("RubPreDeter= 1", 10)
        Else
            Report1.SetFormula("RubPreDeter= 0", 10)
        End If
        ' sTipoContrExp is the option 6/21 text read earlier, with its trailing comma removed.
        Report1.SetFormula("TipoContrExp= '" & sTipoContrExp & "'", 11)

        ' Option 0 picks a built-in layout from the model and layout options. Otherwise the report
        ' named by the user is used, and the check at the start requires that name.
        If opTermResc(0).Value Then
            ' Among the built-in layouts, the official model takes priority, then formal
            ' separation, then the layout without absent rubrics, and the absent-rubric layout
            ' comes last.
            If chkModeloOficial.Value = 1 Then
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrcrr", False, 0)
            Else
                If chkSepFormal.Value = 1 Then
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrcrq", False, 0)
                ElseIf chkImpRubAusentes.Value = 0 Then
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrcro", False, 0)
                Else
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrcrp", False, 0)
                End If
            End If
        Else
            ' The user-named layout is looked up by the "TERMRESC" key and semdCodRelat.
            nome_rel = CR77Lib.oModObj.CR_f76GetNomeExtRel("TERMRESC", semdCodRelat)
            Report1.ReportFileName = nome_rel
        End If

        'disparando a impressão do relatório
        If Not Report1.Action(1) Then
            ' When Action(1) returns False, the report's own error code and message are shown.
            Cont2 = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

        ' The default pointer comes back only after printing has ended or failed.
        MousePointer = VBRUN.MousePointerConstants.vbDefault

		' Exit Sub keeps normal flow out of the handler below.
		Exit Sub
		
' Handles every failure after the first checks. The listed report errors get fixed messages;
' anything else is shown with ErrorProgrum so the failing step can be traced. Step 29 also shows
' the rubric and the slot, because indexing vtRubGrv by iGrupo can fail there.
L17: 
		' Report errors 20504, 20506, 20510 and 20515 each map to a fixed message. Error 20533
		' goes to the generic handler without the step number.
		Select Case Err.Number
			Case 20504
				Cont2 = CR77Lib.oErr.CR_Msg(218, 64, "Impressão")
			Case 20506
				Cont2 = CR77Lib.oErr.CR_Msg(216, 64, "Impressão")
			Case 20510
				Cont2 = CR77Lib.oErr.CR_Msg(217, 64, "Impressão")
			Case 20515
				Cont2 = CR77Lib.oErr.CR_Msg(219, 64, "Impressão")
			Case 20533
				Cont2 = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Impressão")
			Case Else
				' At step 29 the message also carries the detail row's rubric and the slot held in
				' iGrupo.
				If ErrorProgrum = 29 Then
					Cont2 = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString() & "  Ln.: " & ErrorProgrum & "  Rubr.: " & oTRD.CodigoRubrica & "  Grp.: " & iGrupo, 0, "Impressão")
				Else
					Cont2 = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString() & "  Ln.: " & ErrorProgrum, 0, "Impressão")
				End If
		End Select
		
		' The pointer is reset whether or not the hourglass was already showing.
		MousePointer = VBRUN.MousePointerConstants.vbDefault
		
		Exit Sub
		Resume
		
	End Sub
End Class
