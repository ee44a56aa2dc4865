' Form code that lists payroll folhas for a range of competences in grid grCot, clears their marks
' in that grid, toggles export checkboxes and fetches a quotation from a modal dialog.
' cmdBuscaFolhas validates both competence boxes, turns them into yyyymm integers, runs an
' o77ParametroCalculo cursor and writes one grid row per folha. cmdCotacao and f76Cotacao share
' state through F_REM fields: the indicator code and name go in before the dialog opens, and the
' date, value, multiplier and divisor are read back after it closes.
Option Strict Off
Option Explicit On

Imports VBLibrary
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f76ResumosGrupoRubricasImp2
	Inherits VBLibrary.VB6Form
	
	Dim llCompetencia As Integer
	Dim vtCodFolha() As String
	Dim vtCompetencia() As Integer
	Dim vtCodFolhaSec() As String
	Dim vtDtInicVigencia() As Object
	Dim vtDtFimVigencia() As Object
	Dim vtTpFol() As Short
	Dim vtCaracFolha() As Short
	Dim wgCodGrupo As Short
	Dim nroPrm As Short
	Dim nroPrmCC As Short
	
	'TRATAR MASCARA DO CGC
	
	'TRATAR MASCARA DO CEI
	
	'DECLARACAO DOS OBJETOS LOCAIS GLOBAIS
	
	Private components As System.ComponentModel.IContainer
	
#Region "Windows Form Designer generated code "
	Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public OptAb As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public txDataPgto As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
	Public txeCompet As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
	Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	Public opEstrCC As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opCriQbr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opOrdem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opRel As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opRes As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opEstrLot As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
#End Region 
	
	Private Sub chk19Colunas_Click() Handles chk19Colunas.Click
		' Unchecked disables and clears ChkExpTxt, and checking re-enables it while clearing
		' chkExpAbs.
		If chk19Colunas.Value = 0 Then
			ChkExpTxt.Value = 0
			ChkExpTxt.Enabled = False
		Else
			ChkExpTxt.Enabled = True
			chkExpAbs.Value = 0
		End If
	End Sub
	
	Private Sub cmdBuscaFolhas_Click() Handles cmdBuscaFolhas.Click
		Dim oParamCalc As New o77ParametroCalculo
		Dim liErro As Short
		Dim liTpFol As Short
		Dim liIndice As Short
		Dim liCompetencia, lliCompetencia As Integer
		
		' A True result is treated as invalid: message 535 is shown, focus returns to that box and
		' nothing is searched.
		If CR77Lib.oLib.CR_fValidaCompetencia(txeCompet(0).Text) Then
			liErro = CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
			txeCompet(0).SetFocus()
			Exit Sub
		End If
		If CR77Lib.oLib.CR_fValidaCompetencia(txeCompet(1).Text) Then
			liErro = CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
			txeCompet(1).SetFocus()
			Exit Sub
		End If
		' Characters 1-4 and 6-7 are joined and character 5 is skipped, so "2024/03" gives
		' "202403" and then 202403.
		liCompetencia = CInt(Val(Mid(txeCompet(0).Text, 1, 4) & Mid(txeCompet(0).Text, 6, 2)))
		lliCompetencia = CInt(Val(Mid(txeCompet(1).Text, 1, 4) & Mid(txeCompet(1).Text, 6, 2)))
		On Error GoTo erroBusca
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		With grCot
			' Setting Rows to 1 first drops every old data row but keeps the header row. The grid
			' is then resized to as many rows as fit its height at 235 units per row.
			.Rows = 1
			.Rows = CInt(.Height / 235)
		End With
		With oParamCalc
			CR77LibLogin.SetaConexao(.BD)
			.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
			.CompetInicial = liCompetencia
			.CompetFinal = lliCompetencia
			.IntervCompet = 1 'INCLUSIVE
			.ValidFolha = 0
			.MontaSet()
			liIndice = 1
			' The cursor ends when Retorno becomes nonzero, and every pass, skipped or not,
			' reaches LeProximo.
			Do While .Retorno = 0
				' Folhas that fail the profile check jump to proximo without using up a grid row.
				If F_REM.F_Opcoes.VincEspFolhaUsr Then
					If Not CR77Lib.oModObj.CR_f76VerifPerfilFolha(.CodFolha) Then
						GoTo proximo
					End If
				End If
				grCot.Row = liIndice
				grCot.Col = 0
				grCot.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter ' Alinhamento: no centro
				grCot.Text = VB6Methods.Format6(.CodFolha, "0#\.0#", 0, 0)
				grCot.Col = 1
				grCot.Text = CR77Lib.oModObj.CR_fGetNomeFolha(CR77Lib.P_EmpTpFolha, .CodFolha)
				liTpFol = CR77Lib.oModObj.CR_fGetTipoFolha(CR77Lib.P_EmpTpFolha, .CodFolha)
				grCot.Col = 2
				grCot.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter ' Alinhamento: no centro
				' Column 2 starts blank and holds the mark picture that CmdDesTodasFolhas clears.
				grCot.Text = ""
				grCot.Col = 3
				grCot.ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter ' Alinhamento: no centro
				grCot.Text = VB6Methods.Format6(.DataCompetencia, "000#\/0#", 0, 0)
				grCot.Col = 4
				grCot.ColAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter ' Alinhamento: no centro
				grCot.Text = VB6Methods.Format6(.DtInicVigencia, "dd/mm/yyyy", 0, 0)
				grCot.Col = 5
				grCot.ColAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter ' Alinhamento: no centro
				grCot.Text = VB6Methods.Format6(.DtFimVigencia, "dd/mm/yyyy", 0, 0)
				grCot.Col = 6
				grCot.ColAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter ' Alinhamento: no centro
				grCot.Text = CR77Lib.CR_fCaracFolhaLit(.CaracFolha, liTpFol)
				liIndice += 1
				' The grid grows one row at a time when needed. For example, with 10 rows, after
				' row 9 is written liIndice becomes 10, so Rows becomes 11.
				If liIndice > grCot.Rows - 1 Then grCot.Rows = liIndice + 1
proximo: 
				.LeProximo()
			Loop 
		End With
		' An index still at 1 means no folha was written.
		If liIndice = 1 Then
			grCot.Row = 1
			grCot.Col = 1
			grCot.Text = "<tabela vazia>"
		End If
		grCot.Enabled = True
SaidaLeTipFol: 
		
		oParamCalc = Nothing
		grCot.Row = 1
		grCot.Col = 0
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
erroBusca: 
		liErro = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
		' A handler result of 5 resumes after the failing statement; any other result goes to the
		' cleanup, which restores the cursor.
		If liErro = 5 Then
			Resume Next
		End If
		Resume SaidaLeTipFol
	End Sub
	
	Private Sub cmdCotacao_Click() Handles cmdCotacao.Click
		
		F_REM.F_ratCodIndic = txCodIndic.Text
		F_REM.F_ratNomeIndic = txNomeIndic.Text
		
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		' Showing with 1 makes the dialog modal, so the F_REM results below are read only after it
		' closes.
		My.Forms.f76Cotacao.Show(1, Nothing)

		VB6Methods.DoEvents6()
		
		' An empty date from the dialog clears all four quotation boxes.
		If F_REM.F_DataCotacao <> "" Then
			txeDataCotac.Text = VB6Methods.Format6(F_REM.F_DataCotacao, "dd/mm/yyyy", 0, 0)
			txValorCotac.Text = VB6Methods.Format6(F_REM.F_ValorCotacao, "#,###,##0.00", 0, 0)
			txMultiplCotac.Text = VB6Methods.Format6(F_REM.F_MultCotacao, "#,###,##0.00", 0, 0)
			txDivisCotac.Text = VB6Methods.Format6(F_REM.F_DivCotacao, "#,###,##0.00", 0, 0)
		Else
			txeDataCotac.Text = ""
			txValorCotac.Text = ""
			txMultiplCotac.Text = ""
			txDivisCotac.Text = ""
		End If
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	Private Sub CmdDesTodasFolhas_Click() Handles CmdDesTodasFolhas.Click
		Dim liIndice As Short
		' Only rows with a code in column 0 are touched, which skips the blank padding rows.
		' Loading an empty picture removes the mark in column 2.
		For liIndice = 1 To (grCot.Rows - 1)
			grCot.Row = liIndice
			grCot.Col = 0
			If grCot.Text <> "" Then
				grCot.Col = 2
				grCot.CellPicture = VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
			End If
		Next liIndice
	End Sub
End Class
