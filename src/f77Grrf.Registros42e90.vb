' Builds fixed-width text lines for record types 42, 10 and 90 and saves each one through oGrrf.
' Each line is built by joining a TD_Grrf* field set in a fixed order. oGrrf receives identifying
' keys plus the line split into Parte1 and Parte2, then Salva is called and Retorno checked.
' Record 42 reads one worker from the current dsetgro row and from the SGrupo69 to SGrupo75
' name/value pairs. A separate query fills RemSem13MesAnt from the previous competence, and
' sMontaCabec labels grid grCot.
Option Strict Off
Option Explicit On
Partial Friend Class f77Grrf
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Builds record 42 for the current dsetgro row. Its length is 360 characters when every field
	''' keeps its width: 53 of identification, 120 for four credit pairs, 90 for three deduction
	''' pairs, 96 filler and 1 end marker. That matches the 250 + 110 split into Parte1 and Parte2.
	''' Returns 0 on success, or -1 when saving fails or the handler gives up.
	''' </summary>
	Private Function fGeraReg42() As Short
		Dim iResp As Short
		
		On Error GoTo ErrorHandler
		' Every field first gets a blank or zero value of its exact width. If the handler answers
		' 5 and a later assignment is skipped, the field still holds its place in the line.
		TD_Grrf42.grr42TpReg.Value = "42"
		TD_Grrf42.grr42TpInscr.Value = Space(1)
		TD_Grrf42.grr42NrInscr.Value = Space(14)
		TD_Grrf42.grr42TpInscrTom.Value = Space(1)
		TD_Grrf42.grr42NrInscrTom.Value = Space(14)
		TD_Grrf42.grr42NrFun.Value = Space(11)
		TD_Grrf42.grr42DtAdm.Value = Space(8)
		TD_Grrf42.grr42CatTrab.Value = Space(2)
		TD_Grrf42.grr42DenCred1.Value = Space(15)
		TD_Grrf42.grr42VlrCred1.Value = VBLibrary.VB6Methods.String6(15, "0")
		TD_Grrf42.grr42DenCred2.Value = Space(15)
		TD_Grrf42.grr42VlrCred2.Value = VBLibrary.VB6Methods.String6(15, "0")
		TD_Grrf42.grr42DenCred3.Value = Space(15)
		TD_Grrf42.grr42VlrCred3.Value = VBLibrary.VB6Methods.String6(15, "0")
		TD_Grrf42.grr42DenCred4.Value = Space(15)
		TD_Grrf42.grr42VlrCred4.Value = VBLibrary.VB6Methods.String6(15, "0")
		TD_Grrf42.grr42DenDed1.Value = Space(15)
		TD_Grrf42.grr42VlrDed1.Value = VBLibrary.VB6Methods.String6(15, "0")
		TD_Grrf42.grr42DenDed2.Value = Space(15)
		TD_Grrf42.grr42VlrDed2.Value = VBLibrary.VB6Methods.String6(15, "0")
		TD_Grrf42.grr42DenDed3.Value = Space(15)
		TD_Grrf42.grr42VlrDed3.Value = VBLibrary.VB6Methods.String6(15, "0")
		TD_Grrf42.grr42Fill2.Value = Space(96)
		TD_Grrf42.grr42FinalLin.Value = "*"
		
		TD_Grrf42.grr42TpReg.Value = "42"
		' Option 0 of opTpProc takes tipo_inscr as the inscription type; any other selection takes
		' tipoFilial.
		If opTpProc(0).Value Then
			TD_Grrf42.grr42TpInscr.Value = tipo_inscr
		Else
			TD_Grrf42.grr42TpInscr.Value = tipoFilial
		End If
		' Keeping the rightmost 14 characters left-pads with zeros: 12345 becomes 00000000012345.
		' A longer value loses its leading characters.
		TD_Grrf42.grr42NrInscr.Value = Strings.Right("00000000000000" & inscr_empr, 14)
		
		' Only recolhimento types 2 and 3 take the tomador inscription from the row; every other
		' type writes 1 zero and 14 zeros.
		If dsetgro.Fields("grpTipoRecolhimento").Value = 2 Or dsetgro.Fields("grpTipoRecolhimento").Value = 3 Then
			TD_Grrf42.grr42TpInscrTom.Value = dsetgro.Fields("grtTpInscrTom").Value
			TD_Grrf42.grr42NrInscrTom.Value = Strings.Right("00000000000000" & dsetgro.Fields("grtInscrTom").Value, 14)
		Else
			TD_Grrf42.grr42TpInscrTom.Value = VBLibrary.VB6Methods.String6(1, "0")
			TD_Grrf42.grr42NrInscrTom.Value = VBLibrary.VB6Methods.String6(14, "0")
		End If
		
		' Each @ is a character placeholder, so a PIS number shorter than 11 characters is
		' right-aligned with leading spaces.
		TD_Grrf42.grr42NrFun.Value = VBLibrary.VB6Methods.Format6(dsetgro.Fields("pfiPISNumeroDigito").Value, "@@@@@@@@@@@", 0, 0)
		' The admission date is written as day, month and four-digit year, 8 characters in all:
		' day 5 gives 05 and month 3 gives 03.
		dd = Strings.Right("0" & Microsoft.VisualBasic.DateAndTime.Day(dsetgro.Fields("pfuDtInicioContrato").Value), 2)
		mm = Strings.Right("0" & Microsoft.VisualBasic.DateAndTime.Month(dsetgro.Fields("pfuDtInicioContrato").Value), 2)
		aa = Year(dsetgro.Fields("pfuDtInicioContrato").Value)
		TD_Grrf42.grr42DtAdm.Value = dd & mm & aa
		TD_Grrf42.grr42CatTrab.Value = CategTrab
		TD_Grrf42.grr42DenCred1.Value = Strings.Left(SGrupo69N, 15)
		' Values become 15 digits with two implied decimals. 1234.5 formats as 0000000001234.50;
		' the left 13 and right 2 characters give 000000000123450, dropping the separator. Names
		' are cut to 15 characters.
		TD_Grrf42.grr42VlrCred1.Value = Strings.Left(VBLibrary.VB6Methods.Format6(SGrupo69V, "0000000000000.00", 0, 0), 13) & Strings.Right(VBLibrary.VB6Methods.Format6(SGrupo69V, "0000000000000.00", 0, 0), 2)
		TD_Grrf42.grr42DenCred2.Value = Strings.Left(SGrupo70N, 15)
		TD_Grrf42.grr42VlrCred2.Value = Strings.Left(VBLibrary.VB6Methods.Format6(SGrupo70V, "0000000000000.00", 0, 0), 13) & Strings.Right(VBLibrary.VB6Methods.Format6(SGrupo70V, "0000000000000.00", 0, 0), 2)
		TD_Grrf42.grr42DenCred3.Value = Strings.Left(SGrupo71N, 15)
		TD_Grrf42.grr42VlrCred3.Value = Strings.Left(VBLibrary.VB6Methods.Format6(SGrupo71V, "0000000000000.00", 0, 0), 13) & Strings.Right(VBLibrary.VB6Methods.Format6(SGrupo71V, "0000000000000.00", 0, 0), 2)
		TD_Grrf42.grr42DenCred4.Value = Strings.Left(SGrupo72N, 15)
		TD_Grrf42.grr42VlrCred4.Value = Strings.Left(VBLibrary.VB6Methods.Format6(SGrupo72V, "0000000000000.00", 0, 0), 13) & Strings.Right(VBLibrary.VB6Methods.Format6(SGrupo72V, "0000000000000.00", 0, 0), 2)
		
		' The three deduction pairs use the same 15 + 15 layout as the credits.
		TD_Grrf42.grr42DenDed1.Value = Strings.Left(SGrupo73N, 15)
		TD_Grrf42.grr42VlrDed1.Value = Strings.Left(VBLibrary.VB6Methods.Format6(SGrupo73V, "0000000000000.00", 0, 0), 13) & Strings.Right(VBLibrary.VB6Methods.Format6(SGrupo73V, "0000000000000.00", 0, 0), 2)
		TD_Grrf42.grr42DenDed2.Value = Strings.Left(SGrupo74N, 15)
		TD_Grrf42.grr42VlrDed2.Value = Strings.Left(VBLibrary.VB6Methods.Format6(SGrupo74V, "0000000000000.00", 0, 0), 13) & Strings.Right(VBLibrary.VB6Methods.Format6(SGrupo74V, "0000000000000.00", 0, 0), 2)
		TD_Grrf42.grr42DenDed3.Value = Strings.Left(SGrupo75N, 15)
		TD_Grrf42.grr42VlrDed3.Value = Strings.Left(VBLibrary.VB6Methods.Format6(SGrupo75V, "0000000000000.00", 0, 0), 13) & Strings.Right(VBLibrary.VB6Methods.Format6(SGrupo75V, "0000000000000.00", 0, 0), 2)
		
		TD_Grrf42.grr42Fill2.Value = Space(96)
		TD_Grrf42.grr42FinalLin.Value = "*"
		
		' The order of concatenation sets each field's position in the line, so it must follow the
		' field widths above.
		Reg42Tx = TD_Grrf42.grr42TpReg.Value & TD_Grrf42.grr42TpInscr.Value & TD_Grrf42.grr42NrInscr.Value
		Reg42Tx = Reg42Tx & TD_Grrf42.grr42TpInscrTom.Value & TD_Grrf42.grr42NrInscrTom.Value & TD_Grrf42.grr42NrFun.Value
		Reg42Tx = Reg42Tx & TD_Grrf42.grr42DtAdm.Value & TD_Grrf42.grr42CatTrab.Value & TD_Grrf42.grr42DenCred1.Value
		Reg42Tx = Reg42Tx & TD_Grrf42.grr42VlrCred1.Value
		Reg42Tx = Reg42Tx & TD_Grrf42.grr42DenCred2.Value & TD_Grrf42.grr42VlrCred2.Value & TD_Grrf42.grr42DenCred3.Value
		Reg42Tx = Reg42Tx & TD_Grrf42.grr42VlrCred3.Value & TD_Grrf42.grr42DenCred4.Value
		Reg42Tx = Reg42Tx & TD_Grrf42.grr42VlrCred4.Value & TD_Grrf42.grr42DenDed1.Value & TD_Grrf42.grr42VlrDed1.Value
		Reg42Tx = Reg42Tx & TD_Grrf42.grr42DenDed2.Value & TD_Grrf42.grr42VlrDed2.Value
		Reg42Tx = Reg42Tx & TD_Grrf42.grr42DenDed3.Value & TD_Grrf42.grr42VlrDed3.Value
		Reg42Tx = Reg42Tx & TD_Grrf42.grr42Fill2.Value & TD_Grrf42.grr42FinalLin.Value
		' Alongside the line, oGrrf gets record keys: company, inscriptions, agrupamento 3, and
		' the PIS, admission and category just built.
		With oGrrf
			.CodEmpresa = sCodEmp
			.TpEmp = TD_Grrf42.grr42TpInscr.Value
			.Inscr = Strings.Right("00000000000000" & inscr_empr, 14)
			If dsetgro.Fields("grpTipoRecolhimento").Value = 2 Or dsetgro.Fields("grpTipoRecolhimento").Value = 3 Then
				.TpTom = dsetgro.Fields("grtTpInscrTom").Value
				.InscrTom = Strings.Right("00000000000000" & dsetgro.Fields("grtInscrTom").Value, 14)
			Else
				.TpTom = 0
				.InscrTom = VBLibrary.VB6Methods.String6(14, "0")
			End If
			.AgrupReg = 3
			.PisPasep = TD_Grrf42.grr42NrFun.Value
			.Admissao = TD_Grrf42.grr42DtAdm.Value
			.CategTrab = TD_Grrf42.grr42CatTrab.Value
			.TpReg = "42"
			.NrReg = "0"
			' Characters 1 to 250 go to Parte1 and up to 110 more, from position 251, go to
			' Parte2.
			.Parte1 = Strings.Left(Reg42Tx, 250)
			.Parte2 = Mid(Reg42Tx, 251, 110)
			.Salva()
			' A true Retorno after Salva is reported and returns -1 directly, without passing
			' through the error handler.
			If .Retorno Then
				iResp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "grrf-Reg42 - Matr: " & dsetgro.Fields("pesMatrExterna").Value)
				fGeraReg42 = -1
				Exit Function
			End If
		End With
		fGeraReg42 = 0
GoBack: 
		Exit Function
		
ErrorHandler: 
		' CR_TrataErros returns the chosen action: 4 retries the failing statement, 5 continues
		' after it. Any other answer returns -1 through GoBack.
		iResp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "grrf-Reg42 - Matr: " & dsetgro.Fields("pesMatrExterna").Value)
		Select Case iResp
			Case 4
				'retorna para linha de atribuição
				Resume 
			Case 5
				Resume Next 'resume linha seguinte
		End Select 'executa linha seguinte
		fGeraReg42 = -1
		Resume GoBack
		
	End Function
	
	''' <summary>
	''' Sums the payroll values of competence pCompAnt for pCodPessoa per grouping subgroup, storing
	''' the subgroup 3 total in RemSem13MesAnt. Returns 0, or -1 on any error.
	''' </summary>
	Private Function fGetVlrGfipFichaMesAnt(ByVal pCodPessoa As Long, ByVal pCompAnt As Integer) As Short
		Dim Sql As String
		Dim rs As ADODB.Recordset
		Dim vValor As Double
		
		On Error GoTo ErrorHandler
		' Reset first so a person with no matching rows ends with 0 instead of the previous
		' person's value.
		RemSem13MesAnt = 0
		
		
		' Database class 4 casts finValorMonetario to double before the arithmetic; other classes
		' use the column as stored.
		If CR77LibLogin.HSIS.BDClasse = 4 Then
			' Each value is scaled by grrFatorMultipl / grrFatorDivisao: 100.00 with factors 1 and
			' 2 adds 50.00 to its subgroup.
			Sql = "SELECT grrCodSubGrupo, sum(Cast(finValorMonetario as double) * grrFatorMultipl / grrFatorDivisao)  AS VLR"
		Else
			Sql = "SELECT grrCodSubGrupo, sum(finValorMonetario * grrFatorMultipl / grrFatorDivisao)  AS VLR"
		End If
		
		Sql = Sql & " FROM FICHAFINANC_HEADER,FICHAFINANC_DETALHE,GRUPAMENTO_RUBRICA"
		Sql = Sql & " WHERE fihCodPessoa=" & pCodPessoa
		Sql = Sql & " AND fihDataCompet=" & pCompAnt
		' Single quotes in sCodEmp are doubled so the code stays inside its string literal.
		Sql = Sql & " AND fihCodEmpresa='" & Replace(sCodEmp, "'", "''") & "'"
		Sql = Sql & " AND fihNroFilial=" & dsetgro.Fields("grtNroFilial").Value
		' Header and detail rows are matched on all six key columns: person, competence, sheet
		' type, secondary type, start of validity and sheet characteristic.
		Sql = Sql & " AND fihCodPessoa=finCodPessoa"
		Sql = Sql & " AND fihDataCompet=finDataCompet"
		Sql = Sql & " AND fihTipoFolha=finTipoFolha"
		Sql = Sql & " AND fihTipoFolhaSecund=finTipoFolhaSecund"
		Sql = Sql & " AND fihDtInicVigencia=finDtInicVigencia"
		Sql = Sql & " AND fihCaracFolha=finCaracFolha"
		Sql = Sql & " AND grrCodGrupo = " & wgCodGrupo
		Sql = Sql & " AND grrCodigoRubrica = finCodigoRubrica"
		' Only subgroups 3 and 4 qualify, so grouping returns at most two rows.
		Sql = Sql & " AND (grrCodSubGrupo = 3 OR grrCOdSubGrupo = 4)"
		Sql = Sql & " GROUP BY grrCodSubGrupo"
		Sql = Sql & " ORDER BY grrCodSubGrupo"
		
		rs = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
		
		While Not rs.EOF
			vValor = 0
			' A NULL sum becomes 0; other sums pass through CR_fFormataValor.
			vValor = If(Not IsDBNull(rs.Fields("Vlr").Value), CR77Lib.oLib.CR_fFormataValor(rs.Fields("Vlr").Value), 0)
			
			If rs.Fields("grrcodsubgrupo").Value = 3 Then
				'remuneração do mês anterior (exceto rubrica 13o.salario= subgrupo 4)
				RemSem13MesAnt = vValor
			End If
			
			rs.MoveNext()
			' Lets the form handle pending messages between rows.
			VBLibrary.VB6Methods.DoEvents6()
		End While
		
		fGetVlrGfipFichaMesAnt = 0
		
GoBack: 
		
		' rs is Nothing when Execute itself failed, so it is closed only if it was opened. The
		' error handler also reaches this cleanup through Resume GoBack.
		If Not rs Is Nothing Then
			rs.Close()
		End If
		
		rs = Nothing
		Exit Function
		
ErrorHandler: 
		Call CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Busca Remuneração Mês Anterior")
		fGetVlrGfipFichaMesAnt = -1
		Resume GoBack
		
	End Function
	
	''' <summary>
	''' Selecting Row 0 and each Col from 0 to 5 points Text and CellAlignment at that header cell,
	''' which is centered at the bottom.
	''' </summary>
	Private Sub sMontaCabec()
		grCot.Row = 0
		grCot.Col = 0
		grCot.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
		grCot.Text = "Folha"
		
		grCot.Col = 1
		grCot.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
		grCot.Text = "Denominação"
		
		grCot.Col = 2
		grCot.Text = "GRRF"
		grCot.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
		
		grCot.Col = 3
		grCot.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
		grCot.Text = "Inic. Vig."
		
		grCot.Col = 4
		grCot.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
		grCot.Text = "Fim Vig."
		
		grCot.Col = 5
		grCot.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
		grCot.Text = "Carac."
		
	End Sub
	
	''' <summary>
	''' Emits record 10 only when GrTp1012 is set; otherwise it returns 0 without saving. It assigns
	''' no TD_Grrf10 field, so it joins whatever those fields hold when called.
	''' </summary>
	Private Function fGeraReg10T() As Short
		Dim iResp As Short
		
		On Error GoTo Erro
		If Not GrTp1012 Then
			fGeraReg10T = 0
			Exit Function
		End If
		
		Reg10Tx = TD_Grrf10.grr10TpReg.Value & TD_Grrf10.grr10TpInscr.Value & TD_Grrf10.grr10NrInscr.Value
		Reg10Tx = Reg10Tx & TD_Grrf10.grr10Fill1.Value & TD_Grrf10.grr10NoEmp.Value & TD_Grrf10.grr10Lograd.Value
		Reg10Tx = Reg10Tx & TD_Grrf10.grr10Bairro.Value & TD_Grrf10.grr10CdCep.Value & TD_Grrf10.grr10Cidade.Value
		Reg10Tx = Reg10Tx & TD_Grrf10.grr10UF.Value & TD_Grrf10.grr10Telef.Value
		Reg10Tx = Reg10Tx & TD_Grrf10.grr10AtvEc.Value
		Reg10Tx = Reg10Tx & TD_Grrf10.grr10Simples.Value
		Reg10Tx = Reg10Tx & TD_Grrf10.grr10FPAS.Value
		Reg10Tx = Reg10Tx & TD_Grrf10.grr10Fill2.Value & TD_Grrf10.grr10FinalLin.Value
		' Record 10 is stored with agrupamento 0 and zero-filled worker keys: PIS 11 zeros,
		' admission 10 zeros, category 00.
		With oGrrf
			.CodEmpresa = sCodEmp
			.TpEmp = TD_Grrf10.grr10TpInscr.Value
			.Inscr = Strings.Right("00000000000000" & inscr_empr, 14)
			.TpTom = 0
			.InscrTom = VBLibrary.VB6Methods.String6(14, "0")
			.AgrupReg = 0
			.PisPasep = VBLibrary.VB6Methods.String6(11, "0")
			.Admissao = VBLibrary.VB6Methods.String6(10, "0")
			.CategTrab = "00"
			.TpReg = "10"
			.NrReg = "0"
			.Parte1 = Strings.Left(Reg10Tx, 250)
			.Parte2 = Mid(Reg10Tx, 251, 110)
			.Salva()
			If .Retorno Then
				iResp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "grrf-Reg10T - Inscr: " & inscr_empr)
				fGeraReg10T = -1
				Exit Function
			End If
		End With
		fGeraReg10T = 0
		Exit Function
		
Erro: 
		' Answers 4 and 5 resume as in the other handlers; any other answer leaves -1 as the
		' result.
		iResp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "grrf-Reg10T - Inscr: " & inscr_empr)
		Select Case iResp
			Case 4
				'retorna para linha de atribuição
				Resume 
			Case 5
				Resume Next 'resume linha seguinte
		End Select 'executa linha seguinte
		fGeraReg10T = -1
		
	End Function
	
	''' <summary>
	''' Builds the constant record 90: type 90, 51 nines, 306 spaces and the * marker, 360
	''' characters in all.
	''' </summary>
	Private Function fGeraReg90() As Short
		Dim iResp As Short
		
		On Error GoTo ErrorHandler
		TD_Grrf90.grr90TpReg.Value = "90"
		TD_Grrf90.grr90MarcaFin.Value = VBLibrary.VB6Methods.String6(51, "9")
		TD_Grrf90.grr90Fill2.Value = Space(306)
		TD_Grrf90.grr90FinalLin.Value = "*"
		
		Reg90Tx = TD_Grrf90.grr90TpReg.Value & TD_Grrf90.grr90MarcaFin.Value & TD_Grrf90.grr90Fill2.Value
		Reg90Tx = Reg90Tx & TD_Grrf90.grr90FinalLin.Value
		With oGrrf
			.CodEmpresa = sCodEmp
			' Record 90 is saved with inscription type 9 and every inscription and worker key
			' zero-filled.
			.TpEmp = 9
			.Inscr = VBLibrary.VB6Methods.String6(14, "0")
			.TpTom = 0
			.InscrTom = VBLibrary.VB6Methods.String6(14, "0")
			.AgrupReg = 0
			.PisPasep = VBLibrary.VB6Methods.String6(11, "0")
			.Admissao = VBLibrary.VB6Methods.String6(10, "0")
			.CategTrab = "00"
			.TpReg = "90"
			.NrReg = "0"
			.Parte1 = Strings.Left(Reg90Tx, 250)
			.Parte2 = Mid(Reg90Tx, 251, 110)
			.Salva()
			If .Retorno Then
				iResp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Geração grrf - Reg90")
				fGeraReg90 = -1
				Exit Function
			End If
		End With
		fGeraReg90 = 0
		Exit Function
		
ErrorHandler: 
		iResp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Geração grrf - Reg90")
		Select Case iResp
			Case 4
				'retorna para linha de atribuição
				Resume 
			Case 5
				Resume Next 'resume linha seguinte
		End Select 'executa linha seguinte
		fGeraReg90 = -1
		
	End Function
End Class
