' Sets up the parameter form for printed summaries and lists the payroll sheets available for a
' range of competence months. fBuscaTabINSS loads the INSS contribution bands into the form-level
' NroFaixas and PercFx1 to PercFx5 fields. It uses the newest table that starts on or before
' vtDtInicVigencia(1), so that array must be filled before it is called. cmdBuscaFolhas_Click
' checks both competence fields, turns them into YYYYMM numbers, and walks an o77ParametroCalculo
' cursor. Each sheet it finds becomes one row of the grCot grid.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports VBLibrary.VBRUN
Imports VBLibrary.MSFlexGridLib
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f76ResumosImpNew2
	Inherits VBLibrary.VB6Form
	
	'---------------------------------------------------------------------------------------
	' Form    : f76ResumosImpNew2
	' DateTime: 14/02/2007 17:07
	' Purpose : Parametrizacao dos resumos impressos
	' OBS. :   valorNum das Agregacoes: 1 Pessoa = '1'    2 CC = '2' 3 Lotacao = '3'   4 Processo = '4'
	'---------------------------------------------------------------------------------------
	
	
	Dim llCompetencia As Integer
	
	Dim vtCodFolha() As String ' codigos e descricao de todas as folhas com competencia
	Dim vtCompetencia() As Integer
	''' <summary>
	''' fBuscaTabINSS uses element 1 of vtDtInicVigencia as the cutoff date for choosing the INSS
	''' table.
	''' </summary>
	Dim vtDtInicVigencia() As Object
	Dim vtDtFimVigencia() As Object
	Dim vtTpFol() As Short ' tipo.
	Dim vtCaracFolha() As Short ' caracteristica da folha
	
	Dim nroPrm, nroPrmCC As Short
	
	''' <summary>
	''' NroFaixas counts every band of the chosen table, but only the first five tbfValorSoma values
	''' are kept in PercFx1 to PercFx5.
	''' </summary>
	Private NroFaixas As Short
	Private PercFx1 As Single
	Private PercFx2 As Single
	Private PercFx3 As Single
	Private PercFx4 As Single
	Private PercFx5 As Single
	
	Dim wgCodGrupo As Short
	
	Private components As System.ComponentModel.IContainer
	
	Public txDataPgto As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
	Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	Public txeCompet As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
	Public opGrupo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opEstrCC As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opTpRes As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opCriQbr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opRes As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opEstrLot As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
		
	'-----------------------------------------------------------------------------
	' Funcao    : fBuscaTabINSS
	' Objetivo  : Achar a tabela inss para comparar os valores das moedas
	' Retorno   : Inteiro
	' Parametros: Nenhum
	'-----------------------------------------------------------------------------
	Function fBuscaTabINSS() As Short
		On Error GoTo ErrorHandler
		Dim vsSQL As String = ""
		Dim vSQLTmp As Object = Nothing
		Dim vRegTrab As ADODB.Recordset
		Dim vCmdSQL As ADODB.Command
		Dim viErro As Short
		Dim vsCodEmpTmp As String = ""
		
		' These are reset first so that an empty result or an error leaves zero bands rather than
		' values from an earlier call.
		NroFaixas = 0
		PercFx1 = 0
		PercFx2 = 0
		PercFx3 = 0
		PercFx4 = 0
		PercFx5 = 0
		
		vsCodEmpTmp = CR77LibLogin.HSIS.CodEmpresa
		
		' The loop runs at most twice: first for the logged-in company, then for company "000" if
		' the first query returns no rows.
		Do 
			vsSQL = "SELECT * FROM TABELA_FAIXA  "
			vsSQL = vsSQL & " WHERE tbfCodEmpresa=? "
			vsSQL = vsSQL & " AND tbfCodTabela='INSS'"
			vsSQL = vsSQL & " AND tbfDtInicVigencia<=" & CR77Lib.oLib.CR_FormatData(vtDtInicVigencia(1), CR77LibLogin.HSIS.BDClasse)
			' Sorting dates descending puts the latest applicable table first, and sorting band
			' numbers ascending makes band 1 land in PercFx1.
			vsSQL = vsSQL & " ORDER BY tbfDtInicVigencia DESC, tbfNroFaixa ASC"
			
			vCmdSQL = New ADODB.Command
			vCmdSQL.ActiveConnection = CR77LibLogin.HSIS.BDConexao
			vCmdSQL.CommandText = vsSQL
			' Math.Max keeps the parameter size at least 1 even when the company code is empty.
			vCmdSQL.Parameters.Append(vCmdSQL.CreateParameter("CodEmpresa", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(vsCodEmpTmp)), vsCodEmpTmp & ""))
			vRegTrab = vCmdSQL.Execute()
			
			If Not vRegTrab.EOF Then
				
				' The first row's start date marks the chosen table. Rows from older tables are
				' read but skipped until EOF.
				vSQLTmp = vRegTrab.Fields("tbfDtInicVigencia").Value
				
				Do While Not vRegTrab.EOF
					If vRegTrab.Fields("tbfDtInicVigencia").Value = vSQLTmp Then
						NroFaixas = NroFaixas + 1
						' For example, a four-band table sets PercFx1 to PercFx4 and leaves
						' PercFx5 at 0. A sixth band raises NroFaixas to 6 but stores nothing.
						Select Case NroFaixas
							Case 1
								PercFx1 = CR77Lib.oLib.CR_fFormataValor(vRegTrab.Fields("tbfValorSoma").Value)
								
							Case 2
								PercFx2 = CR77Lib.oLib.CR_fFormataValor(vRegTrab.Fields("tbfValorSoma").Value)
								
							Case 3
								PercFx3 = CR77Lib.oLib.CR_fFormataValor(vRegTrab.Fields("tbfValorSoma").Value)
								
							Case 4
								PercFx4 = CR77Lib.oLib.CR_fFormataValor(vRegTrab.Fields("tbfValorSoma").Value)
								
							Case 5
								PercFx5 = CR77Lib.oLib.CR_fFormataValor(vRegTrab.Fields("tbfValorSoma").Value)
						End Select
					End If
					vRegTrab.MoveNext()
				Loop 
				
				Exit Do
				
			Else
				
				' After the switch, vsCodEmpTmp no longer equals the login company, so a second
				' empty result exits. If the login company is already "000", no retry happens.
				If vsCodEmpTmp = CR77LibLogin.HSIS.CodEmpresa And vsCodEmpTmp <> "000" Then
					' The empty recordset is released here because the next pass assigns a new
					' one.
					Call CR77Lib.CR_ReleaseObject(vRegTrab)
					vsCodEmpTmp = "000"
				Else
					Exit Do
				End If
				
			End If
		Loop 
		
LeaveFunction: 
		Call CR77Lib.CR_ReleaseObject(vRegTrab)
		
		Exit Function
		
ErrorHandler: 
		' With a result of 5, CR_TrataErros resumes at the statement after the failure. Any other
		' result releases the recordset and leaves.
		I_MaqRTErro = -1
		viErro = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Busca Tab INSS")
		If viErro = 5 Then
			Resume Next
		Else
			Resume LeaveFunction
		End If
	End Function
	
	
	Private Sub cmdBuscaFolhas_Click() Handles cmdBuscaFolhas.Click
		Dim voParamCalc As Lantalia.o77ParametroCalculo = New Lantalia.o77ParametroCalculo
		Dim viRetCompet As Short
		Dim vlCompInicial, vlCompFinal As Integer
		Dim i As Short
		Dim vsTpFol As Short
		
		Dim viErro As Short
		'-----------------------------------------------------------------------
		'nao aceita valor vazio para o campo
		If CR77Lib.oLib.CR_fValidaCompetencia(txeCompet(0).Text) <> CRLib80.crEnumValCompetencia.crValCompetCorreta Then
			viErro = CR77Lib.oErr.CR_Msg(535, vbOKOnly + vbCritical, "Crítica")
			txeCompet(0).SetFocus()
			Exit Sub
		ElseIf CR77Lib.oLib.CR_fValidaCompetencia(txeCompet(1).Text) <> CRLib80.crEnumValCompetencia.crValCompetCorreta Then 
			viErro = CR77Lib.oErr.CR_Msg(535, vbOKOnly + vbCritical, "Crítica")
			txeCompet(1).SetFocus()
			Exit Sub
		End If
		' Characters 1-4 and 6-7 of the text are joined, so "2007/02" becomes 200702.
		vlCompInicial = VB.Val(Mid(txeCompet(0).Text, 1, 4) & Mid(txeCompet(0).Text, 6, 2))
		vlCompFinal = VB.Val(Mid(txeCompet(1).Text, 1, 4) & Mid(txeCompet(1).Text, 6, 2))
		
		On Error GoTo Obtem_Folhas_ERR
		Me.MousePointer = MousePointerConstants.vbHourglass
		
		With grCot
			' Setting Rows to 1 clears the old data but keeps the header. The grid then gets one
			' row per 235 units of height, so a height of 2350 gives 10 rows.
			.Rows = 1
			.Rows = (.Height / 235)
		End With
		
		With voParamCalc
			.BD = CR77LibLogin.HSIS.BDConexao ' cDadBas.BDConexao
			.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
			.CompetInicial = vlCompInicial
			.CompetFinal = vlCompFinal
			.IntervCompet = 1
			.ValidFolha = 0 '1=Validar pela lotacao...
			' MontaSet opens the cursor. Retorno stays 0 while a current sheet is available, and
			' LeProximo moves to the next one.
			.MontaSet()
		End With
		
		i = 1
		Do While voParamCalc.Retorno = 0
			' When this option is on, sheets that fail the profile check jump straight to
			' Prox_Folha and use no grid row.
			If F_Opcoes.VincEspFolhaUsr = True Then
				If CR77Lib.oModObj.CR_f76VerifPerfilFolha(voParamCalc.CodFolha) = False Then
					GoTo Prox_Folha
				End If
			End If
			
			grCot.Row = i
			
			grCot.Col = 0
			grCot.ColAlignment(0) = AlignmentSettings.flexAlignCenterCenter
			grCot.Text = VBLibrary.VB6Methods.Format6(voParamCalc.CodFolha, "0#\.0#", 0, 0)
			
			grCot.Col = 1
			grCot.Text = CR77Lib.oModObj.CR_fGetNomeFolha(CR77Lib.P_EmpTpFolha, voParamCalc.CodFolha)
			
			vsTpFol = CR77Lib.oModObj.CR_fGetTipoFolha(CR77Lib.P_EmpTpFolha, voParamCalc.CodFolha)
			
			grCot.Col = 2
			grCot.ColAlignment(2) = AlignmentSettings.flexAlignCenterCenter
			' Column 2 is left blank for every listed sheet.
			grCot.Text = ""
			
			grCot.Col = 3
			grCot.ColAlignment(3) = AlignmentSettings.flexAlignCenterCenter
			grCot.Text = VBLibrary.VB6Methods.Format6(voParamCalc.DataCompetencia, "000#\/0#", 0, 0)
			
			grCot.Col = 4
			grCot.ColAlignment(4) = AlignmentSettings.flexAlignCenterCenter
			grCot.Text = VBLibrary.VB6Methods.Format6(voParamCalc.DtInicVigencia, "dd/mm/yyyy", 0, 0)
			
			grCot.Col = 5
			grCot.ColAlignment(5) = AlignmentSettings.flexAlignCenterCenter
			grCot.Text = VBLibrary.VB6Methods.Format6(voParamCalc.DtFimVigencia, "dd/mm/yyyy", 0, 0)
			
			grCot.Col = 6
			grCot.ColAlignment(6) = AlignmentSettings.flexAlignCenterCenter
			grCot.Text = CR77Lib.CR_fCaracFolhaLit(voParamCalc.CaracFolha, vsTpFol)
			
			i = i + 1
			' The grid grows one row at a time, so the next sheet always has a row to write into.
			If i > grCot.Rows - 1 Then grCot.Rows = i + 1
			
Prox_Folha: 
			Call voParamCalc.LeProximo()
		Loop 
		
		' If i is still 1, no sheet was written, so the first data row shows the empty-table
		' marker.
		If i = 1 Then
			grCot.Row = 1
			grCot.Col = 1
			grCot.Text = "<tabela vazia>"
		End If

		grCot.Enabled = True
		
Obtem_Folhas_OK: 
		' This point is also reached after an error that is not resumed at the next statement. The
		' pointer is still restored below.
		voParamCalc = Nothing
		
		grCot.Row = 1
		grCot.Col = 0
		
Obtem_Folhas_FIM: 
		Me.MousePointer = MousePointerConstants.vbDefault
		
		Exit Sub
		
Obtem_Folhas_ERR: 
		viErro = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
		If viErro = 5 Then Resume Next
		
		Resume Obtem_Folhas_OK
	End Sub
End Class
