Option Strict Off
Option Explicit On

Imports VBLibrary

Partial Module B_FiltrosDemIndiv
	
	''' <summary>
	''' Builds one SQL filter fragment for the pFiltros entry whose Dados equals pIdxDad, reading
	''' the user's choices from the form's lstDados list boxes. When pFolha &gt; 0, columns come
	''' from the FICHAFINANC tables; otherwise they come from MATRICULA_EXTERNA and the person
	''' tables. Only the fragment for the entry with Index 1 opens with WHERE, and every other
	''' fragment starts with " AND ".
	''' </summary>
	Function fMontaFiltroNovo(ByRef pFrm As Object, ByRef pFiltros() As TEstruturaFiltros, ByRef pIdxDad As Short, ByRef pFolha As Short) As String
		On Error GoTo L1
		Dim indDad, indFld, j, k As Short
		Dim pDad As Boolean
		Dim lEmp, vFil, vLot, vCar, vIdx, vVin, lTab, vPnl As String
		Dim vBnc As String
		Dim vRug As String
		Dim vSQL As String
		
		lEmp = "" : vFil = "" : vLot = "" : vCar = "" : vIdx = "" : vVin = "" : lTab = "" : vPnl = ""
		vBnc = ""
		vRug = ""
		
		vSQL = ""
		
		' Scans entries 1 to UBound, so entry 0 is never matched. k takes the matched entry's
		' Index and then selects both pFiltros(k) and the list box lstDados(k). If nothing
		' matches, k stays 0 and pDad stays False.
		indDad = VB6ArrayMethods.UBound6(pFiltros, 1)
		For indFld = 1 To indDad
			If pFiltros(indFld).Dados = pIdxDad Then
				k = pFiltros(indFld).Index
				pDad = True
				Exit For
			End If
		Next 
		
		' With no match, k is 0 here, so pFiltros(0) decides whether the WHERE clause is opened.
		If pFiltros(k).Index = 1 Then
			If pFolha > 0 Then
				vSQL = vSQL & " WHERE "
				' The competence value is inserted unquoted, exactly as GetTextBoxValue returns
				' it, while apostrophes in the plan code are doubled so it fits inside a quoted
				' literal.
				vSQL = vSQL & "FICHAFINANC_HEADER.fihDataCompet = " & oModObj.GetTextBoxValue(pFrm.mskCompetencia)
				vSQL = vSQL & " AND CONTA_ESTRUTURA.cstCodPlanoContas = '" & Replace(pFrm.txtCodGrupo(2).Text, "'", "''") & "'"
			Else
				vSQL = vSQL & " WHERE "
				vSQL = vSQL & "MATRICULA_EXTERNA.mteCodPessoa > 0"
				' vFiltros is a separate array from pFiltros. When its first entry is hidden, the
				' company restriction comes from HSIS.CodEmpresa instead of a list selection.
				If vFiltros(1).Visivel = False Then
					vSQL = vSQL & " AND MATRICULA_EXTERNA.mteCodEmpresa = '" & HSIS.CodEmpresa & "'"
				End If
			End If
		End If
		
		' Case 10 with pFolha still runs when no entry has Dados 10, so the rubric restriction is
		' applied anyway with k = 0.
		If pIdxDad = 10 And pDad = False And pFolha > 0 Then pDad = True
		
		' Leaves without assigning the function result, so any WHERE text built above is not
		' returned.
		If Not pDad Then Exit Function
		
		Select Case pIdxDad
			Case 1
				If pFiltros(k).Visivel Then
					' Each list filter applies only when some but not all items are selected. With
					' none selected, or with all 5 of 5 selected, no restriction is added.
					If (pFrm.lstDados(k).SelCount > 0) And (pFrm.lstDados(k).SelCount <> pFrm.lstDados(k).ListCount) Then
						vSQL = vSQL & " AND "
						If pFolha > 0 Then
							vSQL = vSQL & "FICHAFINANC_HEADER.fihCodEmpresa IN "
						Else
							vSQL = vSQL & "MATRICULA_EXTERNA.mteCodEmpresa IN "
						End If
						vSQL = vSQL & "("
						For indFld = 0 To pFrm.lstDados(k).ListCount - 1
							If pFrm.lstDados(k).Selected(indFld) = True Then
								' Items are read as "code - description", and the text before the
								' first hyphen is trimmed and quoted. For example, "001 - Matriz"
								' adds '001',. An item without a hyphen gives Mid a length of -1,
								' which raises an error handled at L1.
								lEmp = lEmp & "'" & Trim(Mid(pFrm.lstDados(k).List(indFld), 1, InStr(1, pFrm.lstDados(k).List(indFld), "-", CompareMethod.Binary) - 1)) & "',"
							End If
						Next 
						' Removes the trailing comma. SelCount > 0 guarantees at least one value
						' was appended.
						lEmp = Left(lEmp, VB6Methods.Len6(lEmp) - 1)
						vSQL = vSQL & lEmp
						vSQL = vSQL & ")"
					End If
				End If
				
			Case 2
				If pFiltros(k).Visivel Then
					If (pFrm.lstDados(k).SelCount > 0) And (pFrm.lstDados(k).SelCount <> pFrm.lstDados(k).ListCount) Then
						vSQL = vSQL & " AND "
						vSQL = vSQL & "("
						For indFld = 0 To pFrm.lstDados(k).ListCount - 1
							If pFrm.lstDados(k).Selected(indFld) = True Then
								lEmp = "'"
								lEmp = lEmp & Trim(Mid(pFrm.lstDados(k).List(indFld), 1, InStr(1, pFrm.lstDados(k).List(indFld), "-", CompareMethod.Binary) - 1)) & "'"
								' The branch number is taken from up to 4 characters after the
								' hyphen, then converted with Val. For example, "001 - 0002
								' Centro" gives "0002 Centro", then "0002", then 2, which is
								' inserted unquoted.
								vFil = Val(Left(Trim(Mid(pFrm.lstDados(k).List(indFld), InStr(1, pFrm.lstDados(k).List(indFld), "-", CompareMethod.Binary) + 1, VB6Methods.Len6(pFrm.lstDados(k).List(indFld)))), 4))
								If pFolha > 0 Then
									vSQL = vSQL & "(FICHAFINANC_HEADER.fihCodEmpresa = " & lEmp & " AND FICHAFINANC_HEADER.fihNroFilial = " & vFil & ")"
								Else
									vSQL = vSQL & "(MATRICULA_EXTERNA.mteCodEmpresa = " & lEmp & " AND MATRICULA_EXTERNA.mteNroFilial = " & vFil & ")"
								End If
								' Every selected pair is followed by " OR ", and the Left after
								' the loop cuts exactly those 4 trailing characters.
								vSQL = vSQL & " OR "
							End If
						Next 
						vSQL = Left(vSQL, VB6Methods.Len6(vSQL) - 4)
						vSQL = vSQL & ")"
					End If
				End If
				
			Case 3
				If pFiltros(k).Visivel Then
					If (pFrm.lstDados(k).SelCount > 0) And (pFrm.lstDados(k).SelCount <> pFrm.lstDados(k).ListCount) Then
						vSQL = vSQL & " AND "
						' When P_EmpLotac is not "000", each lotação is paired with its company,
						' using up to 17 characters after the hyphen. Otherwise only the codes are
						' matched, taking the item's first 17 characters.
						If P_EmpLotac <> "000" Then 
							vSQL = vSQL & "("
							For indFld = 0 To pFrm.lstDados(k).ListCount - 1
								If pFrm.lstDados(k).Selected(indFld) = True Then
									lEmp = "'"
									vLot = "'"
									lEmp = lEmp & Trim(Mid(pFrm.lstDados(k).List(indFld), 1, InStr(1, pFrm.lstDados(k).List(indFld), "-", CompareMethod.Binary) - 1)) & "'"
									vLot = vLot & Trim(Mid(pFrm.lstDados(k).List(indFld), InStr(1, pFrm.lstDados(k).List(indFld), "-", CompareMethod.Binary) + 1, 17)) & "'"
									If pFolha > 0 Then 
										vSQL = vSQL & "(FICHAFINANC_HEADER.fihCodEmpresa = " & lEmp & " AND FICHAFINANC_HEADER.fihCodLotacao = " & vLot & ")"
									Else
										vSQL = vSQL & "(EMPRESA_DESCRITOR.dcrCodEmpLotac = " & lEmp & " AND PESSOA_FUNC.pfuCodLotacao = " & vLot & ")"
									End If
									vSQL = vSQL & " OR "
								End If
							Next 
							vSQL = Left(vSQL, VB6Methods.Len6(vSQL) - 4)
						Else
							If pFolha > 0 Then 
								vSQL = vSQL & "FICHAFINANC_HEADER.fihCodLotacao IN "
							Else
								vSQL = vSQL & "PESSOA_FUNC.pfuCodLotacao IN "
							End If
							vSQL = vSQL & "("
							For indFld = 0 To pFrm.lstDados(k).ListCount - 1
								If pFrm.lstDados(k).Selected(indFld) = True Then
									vLot = vLot & "'"
									vLot = vLot & Trim(Mid(pFrm.lstDados(k).List(indFld), 1, 17)) & "',"
								End If
							Next 
							vLot = Left(vLot, VB6Methods.Len6(vLot) - 1)
							vSQL = vSQL & vLot
						End If
						' This closing parenthesis serves both the OR group and the IN list opened
						' in the branches above.
						vSQL = vSQL & ")"
					End If
				End If
				
			Case 4
				If pFiltros(k).Visivel Then
					If (pFrm.lstDados(k).SelCount > 0) And (pFrm.lstDados(k).SelCount <> pFrm.lstDados(k).ListCount) Then
						vSQL = vSQL & " AND "
						' Follows the same paired-versus-plain choice as case 3, but driven by
						' P_EmpCargo and using 8-character cargo codes.
						If P_EmpCargo <> "000" Then 
							vSQL = vSQL & "("
							For indFld = 0 To pFrm.lstDados(k).ListCount - 1
								If pFrm.lstDados(k).Selected(indFld) = True Then
									lEmp = "'"
									vCar = "'"
									lEmp = lEmp & Trim(Mid(pFrm.lstDados(k).List(indFld), 1, InStr(1, pFrm.lstDados(k).List(indFld), "-", CompareMethod.Binary) - 1)) & "'"
									' The offset of +2 skips the hyphen and the character after
									' it, so "001 - 00001234" yields '00001234'.
									vCar = vCar & Trim(Mid(pFrm.lstDados(k).List(indFld), InStr(1, pFrm.lstDados(k).List(indFld), "-", CompareMethod.Binary) + 2, 8)) & "'"
									If pFolha > 0 Then 
										vSQL = vSQL & "(FICHAFINANC_HEADER.fihCodEmpresa = " & lEmp & " AND FICHAFINANC_HEADER.fihCodCargo = " & vCar & ")"
									Else
										vSQL = vSQL & "(EMPRESA_DESCRITOR.dcrCodEmpCargo = " & lEmp & " AND PESSOA_FIS_FUNC.pffCodCargo = " & vCar & ")"
									End If
									vSQL = vSQL & " OR "
								End If
							Next 
							vSQL = Left(vSQL, VB6Methods.Len6(vSQL) - 4)
						Else
							If pFolha > 0 Then 
								vSQL = vSQL & "FICHAFINANC_HEADER.fihCodCargo IN "
							Else
								vSQL = vSQL & "PESSOA_FIS_FUNC.pffCodCargo IN "
							End If
							vSQL = vSQL & "("
							For indFld = 0 To pFrm.lstDados(k).ListCount - 1
								If pFrm.lstDados(k).Selected(indFld) = True Then
									vCar = vCar & "'"
									vCar = vCar & Trim(Mid(pFrm.lstDados(k).List(indFld), 1, 8)) & "',"
								End If
							Next 
							vCar = Left(vCar, VB6Methods.Len6(vCar) - 1)
							vSQL = vSQL & vCar
						End If
						vSQL = vSQL & ")"
					End If
				End If
				
			Case 5
				If pFiltros(k).Visivel Then
					If (pFrm.lstDados(k).SelCount > 0) And (pFrm.lstDados(k).SelCount <> pFrm.lstDados(k).ListCount) Then
						' Finds the entry whose Dados is 1 to check whether the company filter is
						' shown. If none exists, j stays 0 and pFiltros(0) is tested.
						For indFld = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
							If pFiltros(indFld).Dados = 1 Then
								j = pFiltros(indFld).Index
								Exit For
							End If
						Next 
						' With the company filter hidden, only the GRPS numbers go into an IN
						' list. With it shown, each GRPS is tied to its own company.
						If pFiltros(j).Visivel = False Then 
							vSQL = vSQL & " AND "
							If pFolha > 0 Then 
								vSQL = vSQL & "FICHAFINANC_HEADER.fihCodGRPS IN "
							Else
								vSQL = vSQL & "PESSOA_FUNC.pfuCodGRPS IN "
							End If
							vSQL = vSQL & "("
							For indFld = 0 To pFrm.lstDados(k).ListCount - 1
								If pFrm.lstDados(k).Selected(indFld) = True Then
									' Uses the same parse as the branch number: at most 4
									' characters after the hyphen, converted with Val and left
									' unquoted.
									vIdx = vIdx & Val(Left(Trim(Mid(pFrm.lstDados(k).List(indFld), InStr(1, pFrm.lstDados(k).List(indFld), "-", CompareMethod.Binary) + 1, VB6Methods.Len6(pFrm.lstDados(k).List(indFld)))), 4)) & ","
								End If
							Next 
							vIdx = Left(vIdx, VB6Methods.Len6(vIdx) - 1)
							vSQL = vSQL & vIdx
							vSQL = vSQL & ")"
						Else
							vSQL = vSQL & " AND "
							vSQL = vSQL & "("
							For indFld = 0 To pFrm.lstDados(k).ListCount - 1
								If pFrm.lstDados(k).Selected(indFld) = True Then
									lEmp = "'"
									lEmp = lEmp & Trim(Mid(pFrm.lstDados(k).List(indFld), 1, InStr(1, pFrm.lstDados(k).List(indFld), "-", CompareMethod.Binary) - 1)) & "'"
									vIdx = Val(Left(Trim(Mid(pFrm.lstDados(k).List(indFld), InStr(1, pFrm.lstDados(k).List(indFld), "-", CompareMethod.Binary) + 1, VB6Methods.Len6(pFrm.lstDados(k).List(indFld)))), 4))
									If pFolha > 0 Then 
										vSQL = vSQL & "(FICHAFINANC_HEADER.fihCodEmpresa = " & lEmp & " AND FICHAFINANC_HEADER.fihCodGRPS = " & vIdx & ")"
									Else
										vSQL = vSQL & "(MATRICULA_EXTERNA.mteCodEmpresa = " & lEmp & " AND PESSOA_FUNC.pfuCodGRPS = " & vIdx & ")"
									End If
									vSQL = vSQL & " OR "
								End If
							Next 
							vSQL = Left(vSQL, VB6Methods.Len6(vSQL) - 4)
							vSQL = vSQL & ")"
						End If
					End If
				End If
				
			Case 6
				If pFiltros(k).Visivel Then
					If (pFrm.lstDados(k).SelCount > 0) And (pFrm.lstDados(k).SelCount <> pFrm.lstDados(k).ListCount) Then
						vSQL = vSQL & " AND "
						If pFolha > 0 Then 
							vSQL = vSQL & "FICHAFINANC_HEADER.fihTipoPessoa IN "
						Else
							vSQL = vSQL & "PESSOA_PESS.pesTipoPessoa IN "
						End If
						vSQL = vSQL & "("
						For indFld = 0 To pFrm.lstDados(k).ListCount - 1
							If pFrm.lstDados(k).Selected(indFld) = True Then
								vVin = vVin & "'"
								' The type code is the trimmed first two characters of the item,
								' quoted.
								vVin = vVin & Trim(Left(pFrm.lstDados(k).List(indFld), 2)) & "',"
							End If
						Next 
						vVin = Left(vVin, VB6Methods.Len6(vVin) - 1)
						vSQL = vSQL & vVin
						vSQL = vSQL & ")"
					End If
				End If
				
			Case 7
				' In the payroll mode this filter contributes nothing.
				If pFolha > 0 Then Exit Select
				If pFiltros(k).Visivel Then
					' Always reads lstDados(8) instead of lstDados(k), so the choices must be in
					' that list box.
					If (pFrm.lstDados(8).SelCount > 0) And (pFrm.lstDados(8).SelCount <> pFrm.lstDados(8).ListCount) Then
						vSQL = vSQL & " AND "
						vSQL = vSQL & "MATRICULA_EXTERNA.mteUltSituacao IN "
						vSQL = vSQL & "("
						For indFld = 0 To pFrm.lstDados(8).ListCount - 1
							If pFrm.lstDados(8).Selected(indFld) = True Then
								' Code 1 also matches a blank situation. Val strips leading zeros,
								' so selecting "01 ..." adds ' ','1'.
								If Val(Trim(Left(pFrm.lstDados(8).List(indFld), 2))) = 1 Then
									lTab = lTab & "' ',"
								End If
								lTab = lTab & "'" & Val(Trim(Left(pFrm.lstDados(8).List(indFld), 2))) & "',"
							End If
						Next 
						lTab = Left(lTab, VB6Methods.Len6(lTab) - 1)
						vSQL = vSQL & lTab
						vSQL = vSQL & ")"
					End If
				End If
				
			Case 8
				If pFiltros(k).Visivel Then
					If (pFrm.lstDados(k).SelCount > 0) And (pFrm.lstDados(k).SelCount <> pFrm.lstDados(k).ListCount) Then
						vSQL = vSQL & " AND "
						' Has no payroll variant; the PESSOA_FUNC column is used whatever the
						' value of pFolha.
						vSQL = vSQL & "PESSOA_FUNC.pfuCodBancoPgto IN "
						vSQL = vSQL & "("
						For indFld = 0 To pFrm.lstDados(k).ListCount - 1
							If pFrm.lstDados(k).Selected(indFld) = True Then
								vBnc = vBnc & "'"
								vBnc = vBnc & Trim(Mid(pFrm.lstDados(k).List(indFld), 1, InStr(1, pFrm.lstDados(k).List(indFld), "-", CompareMethod.Binary) - 1)) & "',"
							End If
						Next 
						vBnc = Left(vBnc, VB6Methods.Len6(vBnc) - 1)
						vSQL = vSQL & vBnc
						vSQL = vSQL & ")"
					End If
				End If
				
			Case 9
				' Built from the vFolha entries 1 to UBound instead of the form. Each entry
				' becomes one parenthesised AND group, and the groups are joined with OR.
				If pFolha > 0 Then
					If VB6ArrayMethods.UBound6(vFolha, 1) > 0 Then
						vSQL = vSQL & " AND "
						vSQL = vSQL & "("
						For indFld = 1 To VB6ArrayMethods.UBound6(vFolha, 1)
							With vFolha(indFld)
								' Entries that are not Rescisao also match the start and end dates
								' of validity, formatted by CR_FormatData for HSIS.BDClasse.
								' Rescisao entries match only company, secondary type and
								' CaracFolha.
								If .TipoFolha <> TTPFolha.Rescisao Then
									vSQL = vSQL & "("
									vSQL = vSQL & "FICHAFINANC_HEADER.fihCodEmpresa = '" & .CodEmpresa & "'"
									vSQL = vSQL & " AND "
									vSQL = vSQL & "FICHAFINANC_HEADER.fihTipoFolhaSecund = '" & .TipoFolhaSecund & "'"
									vSQL = vSQL & " AND "
									vSQL = vSQL & "FICHAFINANC_HEADER.fihDtInicVigencia = " & oLib.CR_FormatData(.DtInicVigencia, HSIS.BDClasse)
									vSQL = vSQL & " AND "
									vSQL = vSQL & "FICHAFINANC_HEADER.fihDtFimVigencia = " & oLib.CR_FormatData(.DtFimVigencia, HSIS.BDClasse)
									vSQL = vSQL & " AND "
									vSQL = vSQL & "FICHAFINANC_HEADER.fihCaracFolha = " & .CaracFolha
									vSQL = vSQL & ")"
								Else
									vSQL = vSQL & "("
									vSQL = vSQL & "FICHAFINANC_HEADER.fihCodEmpresa = '" & .CodEmpresa & "'"
									vSQL = vSQL & " AND "
									vSQL = vSQL & "FICHAFINANC_HEADER.fihTipoFolhaSecund = '" & .TipoFolhaSecund & "'"
									vSQL = vSQL & " AND "
									vSQL = vSQL & "FICHAFINANC_HEADER.fihCaracFolha = " & .CaracFolha
									vSQL = vSQL & ")"
								End If
								vSQL = vSQL & " OR "
							End With 
						Next 
						vSQL = Left(vSQL, VB6Methods.Len6(vSQL) - 4)
						vSQL = vSQL & ")"
					End If
				End If
				
			Case 10
				If pFolha > 0 Then
					If pFiltros(k).Visivel Then
						' When vFiltros(10).Grupo is set, one rubric group code from
						' txtCodGrupo(1) replaces the list. Val turns empty or non-numeric text
						' into 0.
						If vFiltros(10).Grupo Then 
							vSQL = vSQL & " AND "
							vSQL = vSQL & "GRUPAMENTO_RUBRICA.grrCodGrupo = " & Val("" & pFrm.txtCodGrupo(1).Text)
						Else
							If (pFrm.lstDados(k).SelCount > 0) And (pFrm.lstDados(k).SelCount <> pFrm.lstDados(k).ListCount) Then
								vSQL = vSQL & " AND "
								vSQL = vSQL & "FICHAFINANC_DETALHE.finCodigoRubrica IN "
								vSQL = vSQL & "("
								For indFld = 0 To pFrm.lstDados(k).ListCount - 1
									If pFrm.lstDados(k).Selected(indFld) = True Then
										' Rubric codes come from each item's ItemData, not from
										' its visible text.
										vRug = vRug & Val(pFrm.lstDados(k).ItemData(indFld)) & ","
									End If
								Next 
								vRug = Left(vRug, VB6Methods.Len6(vRug) - 1)
								vSQL = vSQL & vRug
								vSQL = vSQL & ")"
							End If
						End If
					Else
						' With the filter hidden, the rubric code is fetched into vRug by
						' CR_fGetParamGEF. Val(vRug) gives 0 when nothing numeric is returned.
						pDad = oFAD.CR_fGetParamGEF(0, "", 0, 2000, vRug)
						vSQL = vSQL & " AND "
						vSQL = vSQL & "FICHAFINANC_DETALHE.finCodigoRubrica = " & Val(vRug)
					End If
				End If
				
			Case 11
				If pFiltros(k).Visivel Then
					If (pFrm.lstDados(k).SelCount > 0) And (pFrm.lstDados(k).SelCount <> pFrm.lstDados(k).ListCount) Then
						vSQL = vSQL & " AND "
						If pFolha > 0 Then
							vSQL = vSQL & "FICHAFINANC_HEADER.fihCodPessoa IN "
						Else
							vSQL = vSQL & "MATRICULA_EXTERNA.mteCodPessoa IN "
						End If
						vSQL = vSQL & "("
						For indFld = 0 To pFrm.lstDados(k).ListCount - 1
							If pFrm.lstDados(k).Selected(indFld) = True Then
								' Person codes likewise come from ItemData, unquoted.
								vPnl = vPnl & Val(pFrm.lstDados(k).ItemData(indFld)) & ","
							End If
						Next 
						vPnl = Left(vPnl, VB6Methods.Len6(vPnl) - 1)
						vSQL = vSQL & vPnl
						vSQL = vSQL & ")"
					End If
				End If
				
				' Checked regardless of list selection: when the filter is enabled and checkbox
				' ChkHabilitado(k) is unchecked, rows with situation '3' are excluded.
				If vFiltros(pIdxDad).Habilitado And pFrm.ChkHabilitado(k).value = 0 Then
					vSQL = vSQL & " AND "
					vSQL = vSQL & "MATRICULA_EXTERNA.mteUltSituacao <> '3'"
				End If
		End Select
		
		fMontaFiltroNovo = vSQL
L0: 
		Exit Function
L1: 
		' If CR_TrataErros returns 5, execution resumes after the failing statement and building
		' continues. Any other result returns "" through L0.
		If oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Func: fMontaFiltroNovo") = 5 Then Resume Next
		fMontaFiltroNovo = ""
		Resume L0
		Resume 
	End Function
End Module
