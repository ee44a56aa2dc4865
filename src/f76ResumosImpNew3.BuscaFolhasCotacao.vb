' Handlers of this form fill the grCot grid with the folha records that o77ParametroCalculo walks
' for a competence range, copy a quotation picked in the modal f76Cotacao form into text boxes,
' and clear either the column 2 pictures of grCot or the lstTipoPessoa selections. The quotation
' handoff goes through F_REM fields: the indicator code and name are written before the modal
' opens, and F_DataCotacao and its companions are read after it closes.
Partial Friend Class f76ResumosImpNew3
	Inherits VBLibrary.VB6Form

	Private Sub cmdBuscaFolhas_Click() Handles cmdBuscaFolhas.Click
		Dim dParamCalc As o77ParametroCalculo
		Dim iTpFolha As Short
		Dim sComp1, sComp2 As Integer
		Dim iLinha As Short
		
		
		dParamCalc = New o77ParametroCalculo
		If CR77Lib.oLib.CR_fValidaCompetencia(txeCompet(0).Text) <> 0 Then
			Call CR77Lib.oErr.CR_Msg(535, vbOKOnly + vbCritical, "Crítica")
			txeCompet(0).SetFocus()
			Exit Sub
		ElseIf CR77Lib.oLib.CR_fValidaCompetencia(txeCompet(1).Text) <> 0 Then 
			Call CR77Lib.oErr.CR_Msg(535, vbOKOnly + vbCritical, "Crítica")
			txeCompet(1).SetFocus()
			Exit Sub
		End If
		
		' Characters 1-4 and 6-7 are joined, so a competence such as 2023/05 becomes 202305, the
		' number compared by the range.
		sComp1 = Val(Mid(txeCompet(0).Text, 1, 4) & Mid(txeCompet(0).Text, 6, 2))
		sComp2 = Val(Mid(txeCompet(1).Text, 1, 4) & Mid(txeCompet(1).Text, 6, 2))
		
		' The handler is armed only after validation, so earlier failures are not trapped here.
		On Error GoTo Err_Processa
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		' Setting Rows to 1 drops old data rows but keeps the header. The grid is then sized to
		' its visible height at 235 per row, so a height of 2350 gives 10 rows.
		grCot.Rows = 1
		grCot.Rows = grCot.Height / 235
		With dParamCalc
			Call CR77LibLogin.SetaConexao(.BD)
			.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
			
			.CompetInicial = sComp1
			.CompetFinal = sComp2
			.IntervCompet = 1
			.ValidFolha = 0 'NAO VALIDA FOLHA
			' MontaSet opens the set, and the loop runs while Retorno stays 0. Each pass ends at
			' LeProximo, which skipped folhas also reach.
			Call .MontaSet()
			iLinha = 1
			Do While .Retorno = 0
				' When the option is on, a folha that fails the profile check jumps to PROXIMO
				' without using a grid row.
				If F_REM.F_Opcoes.VincEspFolhaUsr Then
					If Not CR77Lib.oModObj.CR_f76VerifPerfilFolha(.CodFolha) Then GoTo PROXIMO
				End If
				grCot.Row = iLinha
				grCot.Col = 0
				grCot.ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
				' For example, code 1203 shows as 12.03 and code 5 shows as 00.05.
				grCot.Text = VBLibrary.VB6Methods.Format6(.CodFolha, "0#\.0#", 0, 0)
				grCot.Col = 1
				grCot.Text = CR77Lib.oModObj.CR_fGetNomeFolha(CR77Lib.P_EmpTpFolha, .CodFolha)
				iTpFolha = CR77Lib.oModObj.CR_fGetTipoFolha(CR77Lib.P_EmpTpFolha, .CodFolha)
				grCot.Col = 2
				grCot.ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
				grCot.Text = ""
				
				grCot.Col = 3
				grCot.ColAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
				' For example, 202305 shows as 2023/05.
				grCot.Text = VBLibrary.VB6Methods.Format6(.DataCompetencia, "000#\/0#", 0, 0)
				
				grCot.Col = 4
				grCot.ColAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
				grCot.Text = VBLibrary.VB6Methods.Format6(.DtInicVigencia, "dd/mm/yyyy", 0, 0)
				grCot.Col = 5
				grCot.ColAlignment(5) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
				grCot.Text = VBLibrary.VB6Methods.Format6(.DtFimVigencia, "dd/mm/yyyy", 0, 0)
				grCot.Col = 6
				grCot.ColAlignment(6) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
				grCot.Text = CR77Lib.CR_fCaracFolhaLit(.CaracFolha, iTpFolha)
				iLinha = iLinha + 1
				' This adds a row whenever the next index passes the last row, so the grid always
				' has a free row.
				If iLinha > grCot.Rows - 1 Then grCot.Rows = iLinha + 1
PROXIMO: 
				Call .LeProximo()
			Loop 
		End With 
		' If iLinha is still 1, no row was written, so a placeholder is shown instead.
		If iLinha = 1 Then
			grCot.Row = 1
			grCot.Col = 1
			grCot.Text = "<tabela vazia>"
		End If
		grCot.Enabled = True
Process_Exit: 
		dParamCalc = Nothing
		grCot.Row = 1
		grCot.Col = 0
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
Err_Processa: 
		
		'-----------------------------------------------------------
		'função de tratamento de erro local
		iTpFolha = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
		'se objeto Err não deve ser tratado, imprime mensagem do VB
		If iTpFolha = 5 Then
			Resume Next
		End If
		'-----------------------------------------------------------
		Resume Process_Exit
	End Sub
	
	Private Sub cmdCotacao_Click() Handles cmdCotacao.Click
		F_REM.F_ratCodIndic = txCodIndic.Text
		F_REM.F_ratNomeIndic = txNomeIndic.Text
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		My.Forms.f76Cotacao.Show(1, Nothing)
		VBLibrary.VB6Methods.DoEvents6()
		' An empty date means no quotation was chosen, so the four fields are cleared.
		If F_REM.F_DataCotacao <> "" Then
			txeDataCotac.Text = VBLibrary.VB6Methods.Format6(F_REM.F_DataCotacao, "dd/mm/yyyy", 0, 0)
			txValorCotac.Text = VBLibrary.VB6Methods.Format6(F_REM.F_ValorCotacao, "#,###,##0.00", 0, 0)
			txMultiplCotac.Text = VBLibrary.VB6Methods.Format6(F_REM.F_MultCotacao, "#,###,##0.00", 0, 0)
			txDivisCotac.Text = VBLibrary.VB6Methods.Format6(F_REM.F_DivCotacao, "#,###,##0.00", 0, 0)
		Else
			txeDataCotac.Text = ""
			txValorCotac.Text = ""
			txMultiplCotac.Text = ""
			txDivisCotac.Text = ""
		End If
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	Private Sub CmdDesTodasFolhas_Click() Handles CmdDesTodasFolhas.Click
		Dim iLin As Short
		With grCot
			For iLin = 1 To grCot.Rows - 1
				grCot.Row = iLin
				grCot.Col = 0
				' Only rows with a code in column 0 are touched, and LoadPicture6 with no
				' arguments blanks their column 2 picture.
				If grCot.Text <> "" Then
					grCot.Col = 2
					grCot.CellPicture = VBLibrary.VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
				End If
			Next iLin
		End With
	End Sub
	
	Private Sub cmdDesTodos_Click() Handles cmdDesTodos.Click
		Dim i As Short
		With lstTipoPessoa
			For i = 0 To lstTipoPessoa.ListCount - 1
				lstTipoPessoa.Selected(i) = False
			Next i
		End With
	End Sub
	
End Class
