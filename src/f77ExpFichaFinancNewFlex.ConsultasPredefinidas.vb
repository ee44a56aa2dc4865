' Saves, lists and reloads predefined filter queries for a financial-record export form, all
' through the shared o76InformacaoAlvo object. sGravaConsulta writes a query header and then one
' clause record for each chosen item: clauses 01 to 10 come from the ten filter lists, 40 from the
' chosen fields and 41 from the mode option. sMontaGrid walks the saved headers with MontaSetCons
' and LeProximoCons until Retorno is no longer 0. sMarcaOpcoes reads the clauses back in stored
' order and reselects the matching list items, so it depends on the saving order of clause codes
' and list positions. sCarregaCampos fills a field list, and the fSel functions copy selected
' codes into 1-based arrays kept by the form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Collections.Generic
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6ArrayMethods
Partial Friend Class f77ExpFichaFinancNewFlex
	Inherits VBLibrary.VB6Form
	
	
	''' <summary>
	''' Saves the header first with SalvaCons(iInclusao), then the clause records through
	''' fSalvaClausulaCons. Each clause record takes CodClausula and NroSegmento from properties set
	''' just before the call.
	''' </summary>
	Sub sGravaConsulta()
		
		Dim vTexto() As String
		Dim iConta As Short
		Dim iTipo As Short
		Dim iNivel As Short
		Dim sCodigo As String
		Dim sCodAux As String
		Dim objConsultas As o76InformacaoAlvo
		
		sCodigo = ""
		sCodAux = ""
		
		objConsultas = o76InformacaoAlvo
		
		With objConsultas
			'Grava o cabeçalho da ficha de variaveis financeiras:
			.CodInfAlvo = TxCodigo.Text
			.Denominacao = TxNome.Text
			' sMarcaOpcoes sets the same PropSentenca value of 1 before it reads the clauses back.
			.PropSentenca = 1
			.SalvaCons(iInclusao)

			' The clause code for each pass equals iTipo ("01" to "10"). iConta is reset on each
			' pass, so NroSegmento restarts at 1 for every clause type and counts only the
			' selected items.
			For iTipo = 1 To 10 'Empresa, Situação servidor, Vinculo
				iConta = 0
				If iTipo = 1 Then 'Empresa
					For iNivel = 0 To lstEmpresa.ListCount - 1
						If lstEmpresa.Selected(iNivel) Then
							iConta = iConta + 1
							.CodClausula = "01"
							.NroSegmento = iConta
							' The stored code is the trimmed text before the first "-". For
							' example, "12 - Ativo" is stored as "12".
							vTexto = Split6(VB.Trim(lstEmpresa.List(iNivel)), "-", -1, CompareMethod.Binary)
							sCodigo = VB.Trim(vTexto(0))
							Call .fSalvaClausulaCons((sCodigo))
						End If
					Next 
				ElseIf iTipo = 2 Then 'Situação Funcional
					For iNivel = 0 To LstSit.ListCount - 1
						If LstSit.Selected(iNivel) Then
							iConta = iConta + 1
							.CodClausula = "02"
							.NroSegmento = iConta
							vTexto = Split6(VB.Trim(LstSit.List(iNivel)), "-", -1, CompareMethod.Binary)
							sCodigo = VB.Trim(vTexto(0))
							Call .fSalvaClausulaCons((sCodigo))
						End If
					Next 
				ElseIf iTipo = 3 Then 'Momento da Observação
					For iNivel = 0 To LstMO.ListCount - 1
						If LstMO.Selected(iNivel) Then
							iConta = iConta + 1
							.CodClausula = "03"
							.NroSegmento = iConta
							vTexto = Split6(VB.Trim(LstMO.List(iNivel)), "-", -1, CompareMethod.Binary)
							sCodigo = VB.Trim(vTexto(0))
							Call .fSalvaClausulaCons((sCodigo))
						End If
					Next 
				ElseIf iTipo = 4 Then 'FILIAL
					For iNivel = 0 To lstFilial.ListCount - 1
						If lstFilial.Selected(iNivel) Then
							iConta = iConta + 1
							.CodClausula = "04"
							.NroSegmento = iConta
							vTexto = Split6(VB.Trim(lstFilial.List(iNivel)), "-", -1, CompareMethod.Binary)
							' Filial keeps the first two untrimmed segments joined by "-". For
							' example, "001-0002-Centro" is stored as "001-0002". Items must
							' contain at least one "-" so that vTexto(1) exists.
							sCodigo = vTexto(0)
							sCodAux = vTexto(1)
							Call .fSalvaClausulaCons((sCodigo & "-" & sCodAux))
						End If
					Next 
				ElseIf iTipo = 5 Then 'CARGO
					For iNivel = 0 To lstCargo.ListCount - 1
						If lstCargo.Selected(iNivel) Then
							iConta = iConta + 1
							.CodClausula = "05"
							.NroSegmento = iConta
							vTexto = Split6(VB.Trim(lstCargo.List(iNivel)), "-", -1, CompareMethod.Binary)
							' When P_EmpCargo is not "000", cargo codes are stored as the same
							' two-segment form used for filial. Otherwise only the trimmed first
							' segment is stored. Lotação below follows the same rule with
							' P_EmpLotac.
							If P_EmpCargo <> "000" Then
								sCodigo = vTexto(0)
								sCodAux = vTexto(1)
								Call .fSalvaClausulaCons((sCodigo & "-" & sCodAux))
							Else
								sCodigo = VB.Trim(vTexto(0))
								Call .fSalvaClausulaCons((sCodigo))
							End If
						End If
					Next 
				ElseIf iTipo = 6 Then 'Lotação
					For iNivel = 0 To lstLotac.ListCount - 1
						If lstLotac.Selected(iNivel) Then
							iConta = iConta + 1
							.CodClausula = "06"
							.NroSegmento = iConta
							vTexto = Split6(VB.Trim(lstLotac.List(iNivel)), "-", -1, CompareMethod.Binary)
							If P_EmpLotac <> "000" Then
								sCodigo = vTexto(0)
								sCodAux = vTexto(1)
								Call .fSalvaClausulaCons((sCodigo & "-" & sCodAux))
							Else
								sCodigo = VB.Trim(vTexto(0))
								Call .fSalvaClausulaCons((sCodigo))
							End If
						End If
					Next 
				ElseIf iTipo = 7 Then 'Tipo de Pessoal
					For iNivel = 0 To lstTpPess.ListCount - 1
						If lstTpPess.Selected(iNivel) Then
							iConta = iConta + 1
							.CodClausula = "07"
							.NroSegmento = iConta
							vTexto = Split6(VB.Trim(lstTpPess.List(iNivel)), "-", -1, CompareMethod.Binary)
							sCodigo = vTexto(0)
							Call .fSalvaClausulaCons((sCodigo))
						End If
					Next 
				ElseIf iTipo = 8 Then 'Tipo de Folha
					For iNivel = 0 To lstTpFolha.ListCount - 1
						If lstTpFolha.Selected(iNivel) Then
							iConta = iConta + 1
							.CodClausula = "08"
							.NroSegmento = iConta
							vTexto = Split6(VB.Trim(lstTpFolha.List(iNivel)), "-", -1, CompareMethod.Binary)
							sCodigo = vTexto(0)
							Call .fSalvaClausulaCons((sCodigo))
						End If
					Next 
				ElseIf iTipo = 9 Then 'TIME
					For iNivel = 0 To lstTime.ListCount - 1
						If lstTime.Selected(iNivel) Then
							iConta = iConta + 1
							.CodClausula = "09"
							.NroSegmento = iConta
							vTexto = Split6(VB.Trim(lstTime.List(iNivel)), "-", -1, CompareMethod.Binary)
							sCodigo = vTexto(0)
							Call .fSalvaClausulaCons((sCodigo))
						End If
					Next 
				ElseIf iTipo = 10 Then
					For iNivel = 0 To lstCodReceb.ListCount - 1
						If lstCodReceb.Selected(iNivel) Then
							iConta = iConta + 1
							.CodClausula = "10"
							.NroSegmento = iConta
							vTexto = Split6(VB.Trim(lstCodReceb.List(iNivel)), "-", -1, CompareMethod.Binary)
							sCodigo = vTexto(0)
							Call .fSalvaClausulaCons((sCodigo))
						End If
					Next 
				End If
			Next iTipo
			
			' Clause 40 stores the ItemData of every item in lstCampos(1), selected or not, in
			' list order. sCarregaCampos sets that ItemData to the field's Indice.
			.CodClausula = VB.Val("40")
			iConta = 0
			For iNivel = 0 To lstCampos(1).ListCount - 1
				iConta = iConta + 1
				.NroSegmento = iConta
				sCodigo = CStr(lstCampos.Item(1).ItemData(iNivel))
				.fSalvaClausulaCons(sCodigo)
			Next 
			.NroSegmento = 1
			.CodClausula = VB.Val("41")
			' Stores "0" when OptMod(0) is chosen and "1" otherwise. sMarcaOpcoes maps 0 back to
			' OptMod(0) and anything else to OptMod(1).
			.fSalvaClausulaCons((If(OptMod(0).Value = True, "0", "1")))
		End With
		
		
	End Sub
	
	Sub sMontaGrid()
		
		Dim iConta As Short
		
		With Grid
			.Clear()
			.Cols = 2
			' The starting row count comes from the control height divided by 235. Row 0 holds the
			' column titles.
			.Rows = CInt(CType(Grid, VBLibrary.VB6Control).Height / 235)
			
			.set_ColWidth(0, 1500)
			.set_ColWidth(1, 4500)
			
			.Row = 0
			.Col = 0
			.Text = "Codigo"
			.Col = 1
			.Text = "Descrição"
			
			Call o76InformacaoAlvo.MontaSetCons()
			
			iConta = 0
			Do While o76InformacaoAlvo.Retorno = 0
				iConta = iConta + 1
				
				.Row = iConta
				.Col = 0
				.Text = o76InformacaoAlvo.CodInfAlvo
				.Col = 1
				.Text = o76InformacaoAlvo.Denominacao
				
				' Keeps one spare row beyond the last filled one. For example, with 10 rows,
				' writing row 9 raises Rows to 11.
				If iConta >= Grid.Rows - 1 Then
					Grid.Rows = Grid.Rows + 1
				End If
				
				Call o76InformacaoAlvo.LeProximoCons()
			Loop 
			
		End With
		
	End Sub
	
	''' <summary>
	''' Each pass of the Do loop tries the ten clause types in order. A type consumes the current
	''' record only when its code matches and its text equals the leading part of a list item, and
	''' the cursor advances on every match. Because later items are compared against the next
	''' record, selections are restored only when records arrive in the order sGravaConsulta wrote
	''' them.
	''' </summary>
	Sub sMarcaOpcoes()
		
		Dim iTipo As Short
		Dim iConta As Short
		Dim iNroCampos As Short
		Dim iCodCampos() As Short
		Dim bLoteLimpa As Boolean
		
		Dim iIndMax, iIndDad, iIndicex As Short
		
		bLoteLimpa = False
		With o76InformacaoAlvo
			.CodInfAlvo = TxCodConsulta.Text
			.PropSentenca = 1
			Call .BuscaClausulaCons(0)
			Do While .Retorno = 0
				For iTipo = 1 To 10
					If iTipo = 1 Then 'Empresa
						If Val(.CodClausula) < 40 Then
							For iConta = 0 To lstEmpresa.ListCount - 1
								' Compares against a prefix of the item the same length as the
								' stored text. For example, "001" matches "001 - Matriz".
								If .TextoSegmento = VB.Left(lstEmpresa.List(iConta), Len6(.TextoSegmento)) And Val(.CodClausula) = 1 Then
									lstEmpresa.Selected(iConta) = True
									bLoteLimpa = True
									.LeProximoClausulaCons()
								End If
							Next 
							' Runs after the company selections are applied and before the filial
							' records are matched.
							Call sListaFilial()
						End If
					ElseIf iTipo = 2 Then 'Situação Funcional
						If Val(.CodClausula) < 40 Then
							For iConta = 0 To LstSit.ListCount - 1
								If .TextoSegmento = VB.Left(LstSit.List(iConta), Len6(.TextoSegmento)) And Val(.CodClausula) = 2 Then
									LstSit.Selected(iConta) = True
									.LeProximoClausulaCons()
								End If
							Next 
						End If
					ElseIf iTipo = 3 Then 'Momento da Observação
						If Val(.CodClausula) < 40 Then
							For iConta = 0 To LstMO.ListCount - 1
								If .TextoSegmento = VB.Left(LstMO.List(iConta), Len6(.TextoSegmento)) And Val(.CodClausula) = 3 Then
									LstMO.Selected(iConta) = True
									.LeProximoClausulaCons()
								End If
							Next 
						End If
					ElseIf iTipo = 4 Then 'FILIAL
						If Val(.CodClausula) < 40 Then
							For iConta = 0 To lstFilial.ListCount - 1
								If .TextoSegmento = VB.Left(lstFilial.List(iConta), Len6(.TextoSegmento)) And Val(.CodClausula) = 4 Then
									lstFilial.Selected(iConta) = True
									.LeProximoClausulaCons()
								End If
							Next 
						End If
					ElseIf iTipo = 5 Then 'CARGO
						' Cargo and lotação lists are reloaded only if a company was marked
						' earlier in this pass. bLoteLimpa is cleared in the lotação branch, so
						' each reload happens at most once per company match.
						If bLoteLimpa AndAlso P_EmpCargo <> "000" Then
							Call sListaCargo()
						End If
						If Val(.CodClausula) < 40 Then
							For iConta = 0 To lstCargo.ListCount - 1
								If .TextoSegmento = VB.Left(lstCargo.List(iConta), Len6(.TextoSegmento)) And Val(.CodClausula) = 5 Then
									lstCargo.Selected(iConta) = True
									.LeProximoClausulaCons()
								End If
							Next 
						End If
					ElseIf iTipo = 6 Then 'Lotação
						If bLoteLimpa AndAlso P_EmpLotac <> "000" Then
							Call sListaLotacao()
						End If
						bLoteLimpa = False
						If Val(.CodClausula) < 40 Then
							For iConta = 0 To lstLotac.ListCount - 1
								If .TextoSegmento = VB.Left(lstLotac.List(iConta), Len6(.TextoSegmento)) And Val(.CodClausula) = 6 Then
									lstLotac.Selected(iConta) = True
									.LeProximoClausulaCons()
								End If
							Next 
						End If
					ElseIf iTipo = 7 Then 'Tipo de Pessoal
						If Val(.CodClausula) < 40 Then
							For iConta = 0 To lstTpPess.ListCount - 1
								If .TextoSegmento = VB.Left(lstTpPess.List(iConta), Len6(.TextoSegmento)) And Val(.CodClausula) = 7 Then
									lstTpPess.Selected(iConta) = True
									.LeProximoClausulaCons()
								End If
							Next 
						End If
					ElseIf iTipo = 8 Then 'Tipo de Folha
						If Val(.CodClausula) < 40 Then
							For iConta = 0 To lstTpFolha.ListCount - 1
								If .TextoSegmento = VB.Left(lstTpFolha.List(iConta), Len6(.TextoSegmento)) And Val(.CodClausula) = 8 Then
									lstTpFolha.Selected(iConta) = True
									.LeProximoClausulaCons()
								End If
							Next 
						End If
					ElseIf iTipo = 9 Then
						If Val(.CodClausula) < 40 Then
							For iConta = 0 To lstTime.ListCount - 1
								If .TextoSegmento = VB.Left(lstTime.List(iConta), Len6(.TextoSegmento)) And Val(.CodClausula) = 9 Then
									lstTime.Selected(iConta) = True
									.LeProximoClausulaCons()
								End If
							Next 
						End If
					ElseIf iTipo = 10 Then 
						If Val(.CodClausula) < 40 Then
							For iConta = 0 To lstCodReceb.ListCount - 1
								If .TextoSegmento = VB.Left(lstCodReceb.List(iConta), Len6(.TextoSegmento)) And Val(.CodClausula) = 10 Then
									lstCodReceb.Selected(iConta) = True
									.LeProximoClausulaCons()
								End If
							Next 
						End If
					End If
					' Clause codes 40 and above are handled only at the last type. A code below 40
					' that no list matched during the pass also ends up here and falls into Case
					' Else.
					If iTipo = 10 Then
						Select Case Val(.CodClausula)
							Case 40
								ReDim iCodCampos(0)
								iNroCampos = 0
								For iConta = 0 To lstCampos(0).ListCount - 1
									' After each match, iConta is set to -1 so that Next restarts
									' the scan at index 0 for the next record. Matched items stay
									' in lstCampos(0) until the removal loop below, so the
									' recorded indexes stay valid.
									If Val(.TextoSegmento) = Val(lstCampos.Item(0).ItemData(iConta)) And Val(.CodClausula) = 40 Then
										lstCampos.Item(1).AddItem(lstCampos.Item(0).List(iConta), -1)
										lstCampos.Item(1).ItemData(lstCampos.Item(1).NewIndex) = lstCampos.Item(0).ItemData(iConta)
										iNroCampos = iNroCampos + 1
										ReDim Preserve iCodCampos(iNroCampos)
										iCodCampos(iNroCampos) = iConta
										Call .LeProximoClausulaCons()
										iConta = -1
									End If
								Next 
								' Removes moved items from the highest index down, marking each
								' removed slot with -1, so that earlier removals don't shift
								' indexes still pending. For example, indexes {3, 7, 5} are
								' removed as 7, then 5, then 3.
								For iConta = 1 To UBound6(iCodCampos, 1)
									iIndMax = iCodCampos(iConta)
									iIndicex = iConta
									For iIndDad = 1 To UBound6(iCodCampos, 1)
										If iCodCampos(iIndDad) >= iIndMax Then
											iIndMax = iCodCampos(iIndDad)
											iIndicex = iIndDad
										End If
									Next 
									Call lstCampos.Item(0).RemoveItem(iIndMax)
									iCodCampos(iIndicex) = -1
								Next 
								
								' After the clause 40 records, the current record may already be
								' clause 41. lfLoading is true only while OptMod is set.
								lfLoading = True
								If Val(.CodClausula) = 41 Then
									If Val(.TextoSegmento) = 0 Then
										OptMod(0).Value = True
									Else
										OptMod(1).Value = True
									End If
								End If
								lfLoading = False
								.LeProximoClausulaCons()
								' Exit For leaves the type loop. The Do loop then restarts at type
								' 1 with the next record, while Retorno is still 0.
								Exit For
							Case 41
								lfLoading = True
								If Val(.TextoSegmento) = 0 Then
									OptMod(0).Value = True
								Else
									OptMod(1).Value = True
								End If
								lfLoading = False
								Call .LeProximoClausulaCons()
								Exit For
							Case Else
								' Any other code shows an error message and stops restoring,
								' leaving the selections made so far in place.
								Call MsgBox6("Estrutura de filtros está inconsistente!", MsgBoxStyle.Critical, "Aviso")
								Exit Sub
						End Select
					End If
				Next 
			Loop 
		End With
		
	End Sub



	''' <summary>
	''' Lists each entry of vEstruturaCampos from index 1 that has a column name, skipping fields
	''' 24-25, 27-28, 54-56 and 58 unless their customer or rateio condition holds.
	''' </summary>
	Private Sub sCarregaCampos(ByRef pObj As Object)

		On Error GoTo 4091
		pObj.Clear() 'Zera os Tens
		
		Dim i As Short
		
		For i = 1 To UBound6(vEstruturaCampos, 1)
			If Trim(vEstruturaCampos(i).NomeColuna) <> "" Then
				If (iRateioProjetoAtividade = 0) And (vEstruturaCampos(i).Indice = 24 Or vEstruturaCampos(i).Indice = 25) Then
					'24 = Sigla Projeto Rateio
					'25 = Sigla Atividade Rateio
				ElseIf (HSIS.CustomID <> "CST0027") And (vEstruturaCampos(i).Indice = 27 Or vEstruturaCampos(i).Indice = 28) Then
					'27 = Código Obra 1
					'28 = Código Obra 2
				ElseIf (HSIS.CustomID <> "CST0021") And (vEstruturaCampos(i).Indice = 54 Or vEstruturaCampos(i).Indice = 55 Or vEstruturaCampos(i).Indice = 56) Then
					'54 = Placa Veículo
					'55 = Llc
					'56 = Limite Gasolina
				ElseIf (HSIS.CustomID <> "CST0139") And (vEstruturaCampos(i).Indice = 58) Then
					'58 = Terminal Chamada
				Else
					' Item text is the order number padded to three digits plus the name, so
					' OrdemReal 7 and "Salario" give "007 - Salario". ItemData holds Indice, which
					' clause 40 stores and sMarcaOpcoes compares.
					pObj.AddItem(Format6(vEstruturaCampos(i).OrdemReal, "000", 0, 0) & " - " & vEstruturaCampos(i).NomeColuna)
					pObj.ItemData(pObj.NewIndex) = vEstruturaCampos(i).Indice
				End If
			End If
		Next i
		
7:
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		
		Exit Sub
		
4091: 
		
		' When CR_ExibeErros returns 5, execution resumes at the next statement. Any other result
		' goes to label 7, which restores the mouse pointer and exits.
		Select Case oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Sub: sCarregaCampos", 0)
			Case 5
				Resume Next
		End Select
		
		Resume 7
		
	End Sub
	
	
	''' <summary>
	''' Rebuilds vTpPess with element 0 unused and each selected code from index 1 on. A code is the
	''' trimmed text before the first "-", so "3 - Efetivo" gives "3".
	''' </summary>
	Private Function fSelTpPess()
		
		Dim i, j As Short
		
		j = 0
		
		ReDim Preserve vTpPess(j)
		
		If lstTpPess.SelCount > 0 Then
			For i = 0 To lstTpPess.ListCount - 1
				If lstTpPess.Selected(i) Then
					j = j + 1
					ReDim Preserve vTpPess(j)
					vTpPess(j) = VB.Trim(Mid(lstTpPess.List(i), 1, InStr(lstTpPess.List(i), "-") - 1))
				End If
			Next 
		End If
		
	End Function
	
	''' <summary>
	''' Same pattern as fSelTpPess, filling vLotacao from the selected lotação items.
	''' </summary>
	Private Function fSelLotacao()
		
		Dim i, j As Short
		
		j = 0
		
		ReDim Preserve vLotacao(j)
		
		If lstLotac.SelCount > 0 Then
			For i = 0 To lstLotac.ListCount - 1
				If lstLotac.Selected(i) Then
					j = j + 1
					ReDim Preserve vLotacao(j)
					vLotacao(j) = VB.Trim(Mid(lstLotac.List(i), 1, InStr(lstLotac.List(i), "-") - 1))
				End If
			Next 
		End If
		
	End Function
	
	''' <summary>
	''' Same pattern as fSelTpPess, filling vCargo from the selected cargo items.
	''' </summary>
	Private Function fSelCargo()
		
		Dim i, j As Short
		
		j = 0
		
		ReDim Preserve vCargo(j)
		
		If lstCargo.SelCount > 0 Then
			For i = 0 To lstCargo.ListCount - 1
				If lstCargo.Selected(i) Then
					j = j + 1
					ReDim Preserve vCargo(j)
					vCargo(j) = VB.Trim(Mid(lstCargo.List(i), 1, InStr(lstCargo.List(i), "-") - 1))
				End If
			Next 
		End If
		
	End Function
	
	''' <summary>
	''' Fills vFilial from index 1 with the text before the first "-", without trimming. "001 -
	''' Centro" therefore gives "001" followed by a space.
	''' </summary>
	Private Function fSelFilial()
		
		Dim i, j As Short
		
		j = 0
		
		ReDim Preserve vFilial(j)
		
		If lstFilial.SelCount > 0 Then
			
			For i = 0 To lstFilial.ListCount - 1
				
				If lstFilial.Selected(i) Then
					
					j = j + 1
					ReDim Preserve vFilial(j)
					vFilial(j) = VB.Mid(lstFilial.List(i), 1, InStr(lstFilial.List(i), "-") - 1)
					
				End If
				
			Next 
			
		ElseIf oModObj.CR_TipoRestricao >= 2 Then 
			
			' When nothing is selected and CR_TipoRestricao is 2 or more, every filial in the list
			' is included.
			For i = 0 To lstFilial.ListCount - 1
				
				j = j + 1
				ReDim Preserve vFilial(j)
				vFilial(j) = VB.Mid(lstFilial.List(i), 1, InStr(lstFilial.List(i), "-") - 1)
				
			Next 
			
		End If
		
	End Function
End Class
