' Builds a fixed-column text file for a pre-printed form, one block per row, and then hands the
' file to a batch script for printing. A single query joins the registration, person, employee,
' company, branch, position, schedule and seg_Desempr data for the logged-in company. Each row
' becomes padded lines that are written through fImpLinha. The ChkSelCmp check boxes decide which
' optional blocks get real text; when a block is off, blank calls take its place. Any runtime
' error goes to TrataErro, which reports it and resumes at FimImpressao, where the file is closed
' and the recordset released.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6FileMethods

Partial Friend Class f76ReqSeguroDesImp
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Writes the whole file in one pass and starts printing only after the loop has finished. The
	''' form-level Arquivo, Sql, cod_ativ, P_EmpHorar, P_EmpCargo and P_sParEmp500 must already be
	''' set before this runs.
	''' </summary>
	Sub sImpressaoDosNovo()
		Dim sEndereco As String
		Dim sComplemento As String
		Dim sCEP As String
		Dim sEstado As String
		Dim iPos As Short
		Dim sFone As String
		Dim sCodCBO As String
		Dim sTitCargo As String
		Dim sGrau As String
		Dim sNomeMae As String
		Dim sEstadoNat As String
		Dim Variavel As String
		Dim sNumero As String
		Dim sPIS As String
		Dim sNumCTPS As String
		Dim sSerieCTPS As String
		Dim sEstCTPS As String
		Dim sCPF As String
		Dim sCgc As String
		Dim s1_CNPJ As String
		Dim razao_soc As String
		Dim sRazao As Object
		Dim sMedia36Meses As String
		Dim sFirma As String
		Dim sArquivo As String
		Dim iErro As Short
		Dim RsLin As ADODB.Recordset
		
		
		On Error GoTo TrataErro
		
		'Rotina abre arquivo para impressão
		
		sCodCBO = ""
		sTitCargo = ""
		
		' Arquivo is a form-level field, so the file number is reachable by the cleanup label and
		' the error path as well.
		Arquivo = CShort(FreeFile6(0))
		' The name includes the workstation number formatted with "0000#", so station 7 writes
		' SgD00007.prn in its temp folder. Output mode truncates any file left by a previous run.
		sArquivo = CR77LibLogin.HSIS.DiretorioTemp & "SgD" & Format6(CR77LibLogin.HSIS.NroEstacao, "0000#", 0, 0) & ".prn"
		FileOpen6(Arquivo, sArquivo, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
		
		' Every literal value is escaped by doubling single quotes. Rows are sorted by name and
		' then by person code, so the printed blocks come out alphabetically.
		Sql = "Select pesNomeExtenso, PESESEndTpLogradouro, pesEndRua,pesEndNumero,pesTelefone,pesEndComplem,"
		Sql = Sql & "pesEndCEP,pesEndEstado,pfiNomeMae,empTipoEmpresa,empRazaoSocial,"
		Sql = Sql & "filCGCCompleto, filCodTipoLogradouro, filEndRua,filEndNumero,filEndComplem,filEndBairro,filEndCEP,"
		Sql = Sql & "filEndCidade,filEndEstado,mteNroMatrExterno,pfuCodLotacao,"
		Sql = Sql & "filCEINumero,pfiPisNumeroDigito,pfiCTPSNumero,pfiCTPSSerie,"
		Sql = Sql & "pfiCTPSEstado,C.CodCBO,C.Denominacao,pfiGrauInstrucao,pfiCPFNumeroDigito,"
		Sql = Sql & "pfuDtInicioContrato,pffDtRescisao,pfiSexo,pfiDataNascim,"
		Sql = Sql & "GH.CHSemanal,sdeApMes,sdeApSal,sdePeMes,sdePeSal,sdeUlMes,"
		Sql = Sql & "sdeUlSal, sdeSomaUltSal,sdeUl36Meses,sdeul6Meses,pffAvisoIndenizado,filNomeFilial "
		Sql = Sql & "FROM matricula_externa, Empresa, CES_CARGO C, Filial, RGL_HORARIO H, RGL_GRUPO_HORARIO GH,"
		Sql = Sql & "pessoa_fis_func,pessoa_fisica,pessoa_pess,pessoa_func,seg_Desempr "
		Sql = Sql & "WHERE sdeCodPessoa = mteCodPessoa "
		Sql = Sql & "and mteCodEmpresa = empCodEmpresa "
		Sql = Sql & "and mteCodEmpresa = filCodEmpresa "
		Sql = Sql & "and mteNroFilial = filNroFilial "
		Sql = Sql & "and sdeCodPessoa = pesCodPessoa "
		Sql = Sql & "and sdeCodPessoa = pfiCodPessoa "
		Sql = Sql & "and sdeCodPessoa = pfuCodPessoa "
		Sql = Sql & "and sdeCodPessoa = pffCodPessoa "
		Sql = Sql & "and pffCodHorario = H.CodHorario "
		Sql = Sql & "and H.CodEmpresa ='" & Replace(P_EmpHorar, "'", "''") & "'"
		Sql = Sql & "and H.CodEmpresa=GH.CodEmpresa "
		Sql = Sql & "and H.CodGrupo=GH.CodGrupo "
		Sql = Sql & "and pffCodCargo = C.CodCargo "
		Sql = Sql & "and C.CodEmpresa ='" & Replace(P_EmpCargo, "'", "''") & "'"
		Sql = Sql & "and sdeCodEmpresa ='" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
		Sql = Sql & "ORDER BY mteNomeExtenso,mteCodPessoa"
		
		RsLin = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
		
		Do While Not RsLin.EOF
			'Dados de admissão
			
			iErro = fImpLinha(Space(5) & "Matricula: " & RsLin.Fields("mteNroMatrExterno").Value & Space(5) & "Lotacao: " & RsLin.Fields("pfuCodLotacao").Value, 1)
			iErro = fImpLinha("", 6)
			iErro = fImpLinha(Space(5) & fEspaceja(oLib.CR_fEliminaAcentos(VB.Left(RsLin.Fields("pesNomeExtenso").Value, 38), False)), 1)
			iErro = fImpLinha("", 2)
			
			' A null mother's name becomes 38 spaces, which keeps the line the same width as when
			' a name is present.
			sNomeMae = Space(38)
			If Not IsDBNull(RsLin.Fields("pfiNomeMae").Value) Then
				sNomeMae = VB.Left(RsLin.Fields("pfiNomeMae").Value, 38)
			End If
			iErro = fImpLinha(Space(5) & fEspaceja(oLib.CR_fEliminaAcentos(sNomeMae, False)), 1)
			iErro = fImpLinha("", 2)
			
			sEstadoNat = Space(30)
			
			Variavel = Space(10)
			
			If Not IsDBNull(RsLin.Fields("pesEndRua").Value) Then
				Variavel = oModObj.CR_fGetCodPteCarac("TPLOGRAD", "" & RsLin.Fields("PESESEndTpLogradouro").Value, 0) & " " & RsLin.Fields("pesEndRua").Value
			End If
			
			If Not IsDBNull(RsLin.Fields("pesEndNumero").Value) Then
				sNumero = RsLin.Fields("pesEndNumero").Value
			End If
			
			sFone = Space(10)
			If Not IsDBNull(RsLin.Fields("pesTelefone").Value) Then
				sFone = RsLin.Fields("pesTelefone").Value
			End If
			
			' The six loops strip parentheses, dots, hyphens and slashes. Val then turns the
			' digits into a number, so "(11) 3456-7890" becomes 1134567890. Leading zeros are
			' lost, and a null phone (10 spaces) yields 0, which the next step blanks.
			Do While InStr(sFone, "(") <> 0
				iPos = InStr(sFone, "(")
				sFone = Mid(sFone, 1, iPos - 1) & Mid(sFone, iPos + 1, Len6(sFone))
			Loop 
			
			Do While InStr(sFone, ")") <> 0
				iPos = InStr(sFone, ")")
				sFone = Mid(sFone, 1, iPos - 1) & Mid(sFone, iPos + 1, Len6(sFone))
			Loop 
			
			Do While InStr(sFone, ".") <> 0
				iPos = InStr(sFone, ".")
				sFone = Mid(sFone, 1, iPos - 1) & Mid(sFone, iPos + 1, Len6(sFone))
			Loop 
			
			Do While InStr(sFone, "-") <> 0
				iPos = InStr(sFone, "-")
				sFone = Mid(sFone, 1, iPos - 1) & Mid(sFone, iPos + 1, Len6(sFone))
			Loop 
			
			Do While InStr(sFone, "/") <> 0
				iPos = InStr(sFone, "/")
				sFone = Mid(sFone, 1, iPos - 1) & Mid(sFone, iPos + 1, Len6(sFone))
			Loop 
			
			Do While InStr(sFone, "\") <> 0
				iPos = InStr(sFone, "\")
				sFone = Mid(sFone, 1, iPos - 1) & Mid(sFone, iPos + 1, Len6(sFone))
			Loop 
			
			sFone = CStr(Val(sFone))
			
			If sFone = "0" Then sFone = ""
			
			sComplemento = Space(16)
			If Not IsDBNull(RsLin.Fields("pesEndComplem").Value) Then
				sComplemento = RsLin.Fields("pesEndComplem").Value
			End If
			
			sCEP = Space(8)
			If Not IsDBNull(RsLin.Fields("pesEndCEP").Value) Then
				sCEP = RsLin.Fields("pesEndCEP").Value
			End If
			sEstado = Space(2)
			If Not IsDBNull(RsLin.Fields("pesEndEstado").Value) Then
				sEstado = RsLin.Fields("pesEndEstado").Value
			End If
			
			If ChkSelCmp(1).Value = 1 Then
				' The street line is cut to 38 characters after the type, street and number are
				' joined. It is printed only when option 1 is checked.
				Variavel = Space(5) & fEspaceja(oLib.CR_fEliminaAcentos(VB.Left(oModObj.CR_fGetCodPteCarac("TPLOGRAD", "" & RsLin.Fields("PESESEndTpLogradouro").Value, 0) & " " & RsLin.Fields("pesEndRua").Value & " " & RsLin.Fields("pesEndNumero").Value, 38), False))
				iErro = fImpLinha(Variavel, 1)
				iErro = fImpLinha("", 2)
				
				Variavel = Space(5)
				' Appending 14 spaces before taking Left 14 pads short complements and truncates
				' long ones. A postal code "01310100" is printed as "01310" and "100" in separate
				' columns.
				Variavel = Variavel & fEspaceja(VB.Left(oLib.CR_fEliminaAcentos(sComplemento, False) & Space(14), 14)) & Space(3)
				Variavel = Variavel & fEspaceja(VB.Left(sCEP, 5)) & Space(3)
				Variavel = Variavel & fEspaceja(VB.Right(sCEP, 3)) & Space(3)
				Variavel = Variavel & fEspaceja(sEstado) & Space(3)
				Variavel = Variavel & fEspaceja(VB.Left(sFone, 10))
				iErro = fImpLinha(Variavel, 1)
				iErro = fImpLinha("", 2)
			Else
				' With option 1 off, two empty calls stand in for the two address lines.
				iErro = fImpLinha("", 3)
				iErro = fImpLinha("", 3)
			End If
			
			sPIS = Space(11)
			If Not IsDBNull(RsLin.Fields("pfiPISNumeroDigito").Value) Then
				sPIS = RsLin.Fields("pfiPISNumeroDigito").Value
			End If
			sNumCTPS = Space(7)
			If Not IsDBNull(RsLin.Fields("pfiCTPSNumero").Value) Then
				sNumCTPS = RsLin.Fields("pfiCTPSNumero").Value
			End If
			sSerieCTPS = Space(3)
			If Not IsDBNull(RsLin.Fields("pfiCTPSSerie").Value) Then
				sSerieCTPS = RsLin.Fields("pfiCTPSSerie").Value
			End If
			sEstCTPS = Space(2)
			If Not IsDBNull(RsLin.Fields("pfiCTPSEstado").Value) Then
				sEstCTPS = RsLin.Fields("pfiCTPSEstado").Value
			End If
			sCPF = Space(11)
			If Not IsDBNull(RsLin.Fields("pfiCPFNumeroDigito").Value) Then
				sCPF = RsLin.Fields("pfiCPFNumeroDigito").Value
			End If
			
			Variavel = Space(5)
			Variavel = Variavel & fEspaceja(sPIS) & Space(5)
			' The CTPS number and series are right-aligned with zeros, so "1234" becomes "0001234"
			' and "12" becomes "012". A null number stays as 7 spaces, because Right 7 keeps only
			' the padding.
			Variavel = Variavel & fEspaceja(VB.Right("0000000" & sNumCTPS, 7)) & Space(1)
			Variavel = Variavel & fEspaceja(VB.Right("000" & sSerieCTPS, 3)) & Space(1)
			Variavel = Variavel & fEspaceja(sEstCTPS) & Space(5)
			Variavel = Variavel & fEspaceja(sCPF)
			iErro = fImpLinha(Variavel, 1)
			iErro = fImpLinha("", 1)
			
			' Type 1 companies use edit mask 4 on filCGCCompleto; other types use mask 5 on
			' filCEINumero. If the mask lookup fails, message 30 is shown and the run jumps to
			' cleanup, so the batch script is never started.
			If RsLin.Fields("empTipoEmpresa").Value = 1 Then
				If oModObj.CR_fGetMascEdicao(4, "global", CgcMask, CgcFormat) > 0 Then
					oErr.CR_Msg(30, 16, "Crítica")
					GoTo FimImpressao
				End If
				sCgc = Format6(RsLin.Fields("filCGCCompleto").Value, CgcFormat, 0, 0)
			Else
				If oModObj.CR_fGetMascEdicao(5, "global", CgcMask, CgcFormat) > 0 Then
					oErr.CR_Msg(30, 16, "Crítica")
					GoTo FimImpressao
				End If
				sCgc = Format6(RsLin.Fields("filCEINumero").Value, CgcFormat, 0, 0)
			End If
			
			If RsLin.Fields("empTipoEmpresa").Value = 1 Then
				' The identifier sits after 60 spaces and is wrapped in ASCII 15 and 18, which on
				' many dot-matrix printers switch condensed print on and off. It is printed only
				' when option 0 is checked.
				s1_CNPJ = Space(60)
				If ChkSelCmp(0).Value = 1 Then
					s1_CNPJ = s1_CNPJ & Chr(15) & fCentraliza(sCgc) & Chr(18)
				End If
				iErro = fImpLinha(s1_CNPJ, 1)
			Else
				s1_CNPJ = Space(60)
				If ChkSelCmp(0).Value = 1 Then
					s1_CNPJ = s1_CNPJ & Chr(15) & fCentraliza(sCgc) & Chr(18)
				End If
				iErro = fImpLinha(s1_CNPJ, 1)
			End If
			
			' A parameter value of "S", in either case, prints the branch name in place of the
			' company's corporate name. This choice is used again for the signature line.
			If UCase(P_sParEmp500) <> "S" Then
				razao_soc = RsLin.Fields("empRazaoSocial").Value
			Else
				razao_soc = RsLin.Fields("filNomeFilial").Value
			End If
			
			If RsLin.Fields("empTipoEmpresa").Value = 1 Then
				' sRazao holds the company type digit, the raw identifier and cod_ativ at fixed
				' offsets. The name is appended only with option 0.
				sRazao = Space(5) & Space(8) & RsLin.Fields("empTipoEmpresa").Value & Space(4)
				sRazao = sRazao & fEspaceja(RsLin.Fields("filCGCCompleto").Value) & Space(4)
				sRazao = sRazao & fEspaceja(cod_ativ) & Space(2)
				s1_CNPJ = ""
				If ChkSelCmp(0).Value = 1 Then
					s1_CNPJ = Chr(15) & fCentraliza(oLib.CR_fEliminaAcentos(razao_soc, False)) & Chr(18)
				End If
				iErro = fImpLinha(sRazao & s1_CNPJ, 1)
			Else
				sRazao = Space(5) & Space(8) & RsLin.Fields("empTipoEmpresa").Value & Space(4)
				' Right 14 of "00000" plus the value pads with zeros, so "123456789012" becomes
				' "00123456789012".
				sRazao = sRazao & fEspaceja(VB.Right("00000" & RsLin.Fields("filCEINumero").Value, 14)) & Space(4)
				sRazao = sRazao & fEspaceja(cod_ativ) & Space(2)
				s1_CNPJ = ""
				If ChkSelCmp(0).Value = 1 Then
					s1_CNPJ = Chr(15) & fCentraliza(oLib.CR_fEliminaAcentos(razao_soc, False)) & Chr(18)
				End If
				iErro = fImpLinha(sRazao & s1_CNPJ, 1)
			End If
			
			' Prefixing "" makes null branch columns join as empty text before trimming.
			sEndereco = oLib.CR_fEliminaAcentos(oLib.CR_fCheckTexto(oModObj.CR_fGetCodPteCarac("TPLOGRAD", "" & RsLin.Fields("filCodTipoLogradouro").Value, 0) & " " & Trim("" & RsLin.Fields("filEndRua").Value)), False)
			sEndereco = sEndereco & " " & Trim("" & RsLin.Fields("filEndNumero").Value) & " " & Trim("" & RsLin.Fields("filEndComplem").Value)
			If ChkSelCmp(0).Value = 1 Then
				iErro = fImpLinha(Space(61) & Chr(15) & fCentraliza(sEndereco) & Chr(18), 1)
			Else
				iErro = fImpLinha("", 1)
			End If
			
			sEndereco = oLib.CR_fEliminaAcentos(oLib.CR_fCheckTexto(Trim("" & RsLin.Fields("filEndBairro").Value)), False)
			sEndereco = sEndereco & " CEP " & Format6(RsLin.Fields("filEndCEP").Value, "#####-###", 0, 0)
			If ChkSelCmp(0).Value = 1 Then
				iErro = fImpLinha(Space(61) & Chr(15) & fCentraliza(sEndereco) & Chr(18), 1)
			Else
				iErro = fImpLinha("", 1)
			End If
			
			' The CBO code is split into its first five characters and its last one, so "123456"
			' prints as "12345 - 6". A null code keeps 6 spaces.
			sCodCBO = Space(6)
			If Not IsDBNull(RsLin.Fields("CodCBO").Value) Then
				sCodCBO = RsLin.Fields("CodCBO").Value
			End If
			
			sTitCargo = Space(30)
			If Not IsDBNull(RsLin.Fields("Denominacao").Value) Then
				sTitCargo = RsLin.Fields("Denominacao").Value
				If Len6(sTitCargo) > 38 Then
					sTitCargo = VB.Left(RsLin.Fields("Denominacao").Value, 38)
				End If
			End If
			
			sEndereco = oLib.CR_fEliminaAcentos(oLib.CR_fCheckTexto(Trim(RsLin.Fields("filEndCidade").Value)), False) & " - " & RsLin.Fields("filEndEstado").Value
			Variavel = Space(5)
			Variavel = Variavel & fEspaceja(VB.Left(sCodCBO, 5)) & " - "
			Variavel = Variavel & VB.Right(sCodCBO, 1) & Space(2)
			' The title is padded out to 41 columns. For example, "ANALISTA" (8 characters) is
			' followed by 33 spaces, and a null title (30 spaces) gets 11 more.
			Variavel = Variavel & oLib.CR_fEliminaAcentos(sTitCargo, False) & Space(41 - Len6(sTitCargo))
			If ChkSelCmp(0).Value = 1 Then
				Variavel = Variavel & Chr(15) & fCentraliza(sEndereco) & Chr(18)
			Else
				Variavel = Variavel & ""
			End If
			iErro = fImpLinha(Variavel, 1)
			iErro = fImpLinha("", 5)
			
			'---GRAU DE INSTRUÇÃO
			sGrau = " "
			' Codes 55, 60, 65 and 75 all map to 9. Any other code leaves a single space, so the
			' column width does not change.
			Select Case RsLin.Fields("pfiGrauInstrucao").Value
				Case "10"
					sGrau = "1"
				Case "20"
					sGrau = "2"
				Case "25"
					sGrau = "3"
				Case "30"
					sGrau = "4"
				Case "35"
					sGrau = "5"
				Case "40"
					sGrau = "6"
				Case "45"
					sGrau = "7"
				Case "50"
					sGrau = "8"
				Case "55"
					sGrau = "9"
				Case "60"
					sGrau = "9"
				Case "65"
					sGrau = "9"
				Case "75"
					sGrau = "9"
			End Select
			
			'Dados de rescisão
			Variavel = Space(5)
			' Each date is printed as two-digit day, month and year, so day 5 prints "05". Only
			' the last two digits of the year are kept.
			Variavel = Variavel & fEspaceja(VB.Right("00" & DateAndTime.Day(RsLin.Fields("pfuDtInicioContrato").Value), 2)) & Space(1)
			Variavel = Variavel & fEspaceja(VB.Right("00" & Month(RsLin.Fields("pfuDtInicioContrato").Value), 2)) & Space(1)
			Variavel = Variavel & fEspaceja(VB.Right(Year(RsLin.Fields("pfuDtInicioContrato").Value), 2)) & Space(4)
			Variavel = Variavel & fEspaceja(VB.Right("00" & DateAndTime.Day(RsLin.Fields("pffDtRescisao").Value), 2)) & Space(1)
			Variavel = Variavel & fEspaceja(VB.Right("00" & Month(RsLin.Fields("pffDtRescisao").Value), 2)) & Space(1)
			Variavel = Variavel & fEspaceja(VB.Right(Year(RsLin.Fields("pffDtRescisao").Value), 2)) & Space(12)
			' Any nonzero sex value prints 1; zero prints 2.
			Variavel = Variavel & If(RsLin.Fields("pfiSexo").Value <> 0, 1, 2) & Space(11)
			Variavel = Variavel & sGrau & Space(4)
			Variavel = Variavel & fEspaceja(VB.Right("00" & DateAndTime.Day(RsLin.Fields("pfiDataNascim").Value), 2)) & Space(1)
			Variavel = Variavel & fEspaceja(VB.Right("00" & Month(RsLin.Fields("pfiDataNascim").Value), 2)) & Space(1)
			Variavel = Variavel & fEspaceja(VB.Right(Year(RsLin.Fields("pfiDataNascim").Value), 2)) & Space(4)
			' Int truncates the weekly hours, so 44.5 prints as 44.
			Variavel = Variavel & fEspaceja(Int(RsLin.Fields("CHSemanal").Value))
			iErro = fImpLinha(Variavel, 1)
			iErro = fImpLinha("", 2)
			
			Variavel = Space(5)
			' The salary columns expect text whose last two characters are cents. For example,
			' "0000150000" splits into "00001500" and "00".
			Variavel = Variavel & fEspaceja(RsLin.Fields("sdeApMes").Value) & Space(2)
			Variavel = Variavel & fEspaceja(VB.Left(RsLin.Fields("sdeApSal").Value, 8)) & Space(1)
			Variavel = Variavel & fEspaceja(VB.Right(RsLin.Fields("sdeApSal").Value, 2)) & Space(1)
			Variavel = Variavel & fEspaceja(RsLin.Fields("sdePeMes").Value) & Space(2)
			Variavel = Variavel & fEspaceja(VB.Left(RsLin.Fields("sdePeSal").Value, 8)) & Space(1)
			Variavel = Variavel & fEspaceja(VB.Right(RsLin.Fields("sdePeSal").Value, 2)) & Space(2)
			Variavel = Variavel & fEspaceja(RsLin.Fields("sdeUlMes").Value) & Space(2)
			Variavel = Variavel & fEspaceja(VB.Left(RsLin.Fields("sdeUlSal").Value, 8)) & Space(1)
			Variavel = Variavel & fEspaceja(VB.Right(RsLin.Fields("sdeUlSal").Value, 2)) & Space(2)
			iErro = fImpLinha(Variavel, 1)
			iErro = fImpLinha("", 2)
			
			' A non-blank text box overrides the stored count for the last 36 months.
			If Trim(txQtdeMesUlt36.Text) = "" Then
				sMedia36Meses = RsLin.Fields("sdeUl36Meses").Value
			Else
				sMedia36Meses = Trim(txQtdeMesUlt36.Text)
			End If
			
			Variavel = Space(5)
			' Right 10 and then Left 8 take the integer part of the last ten characters of the
			' sum, and Right 2 takes the cents.
			Variavel = Variavel & fEspaceja(VB.Left(VB.Right(RsLin.Fields("sdeSomaUltSal").Value, 10), 8)) & Space(1)
			Variavel = Variavel & fEspaceja(VB.Right(RsLin.Fields("sdeSomaUltSal").Value, 2)) & Space(53)
			' The 36-month count is printed only when option 4 is checked.
			Variavel = Variavel & If(ChkSelCmp(4).Value = 1, fEspaceja(sMedia36Meses), "")
			iErro = fImpLinha(Variavel, 1)
			iErro = fImpLinha("", 2)
			
			Variavel = Space(5)
			Variavel = Variavel & Space(20)
			Variavel = Variavel & fEspaceja(RsLin.Fields("sdeUl6Meses").Value)
			Variavel = Variavel & Space(18)
			' A value of 1 prints 1; any other value prints 2.
			Variavel = Variavel & If(RsLin.Fields("pffAvisoIndenizado").Value = 1, 1, 2)
			iErro = fImpLinha(Variavel, 1)
			
			' Both branches pass counts that add up to 9 (8+1 versus 9), so the following block
			' starts at the same offset whether or not the firm name is printed.
			If ChkSelCmp(2).Value = 1 Then
				iErro = fImpLinha("", 8)
				sFirma = New String(" ", 58) & Chr(15) & fCentraliza(oLib.CR_fEliminaAcentos(razao_soc, False)) & Chr(18)
				iErro = fImpLinha(sFirma, 1)
			Else
				iErro = fImpLinha("", 9)
			End If
			
			' Here too both branches total 4 (3+1 versus 4). The PIS and dismissal date are
			' printed only with option 3.
			If ChkSelCmp(3).Value = 1 Then
				iErro = fImpLinha("", 3)
				Variavel = Space(5)
				Variavel = Variavel & fEspaceja(sPIS) & Space(5)
				Variavel = Variavel & fEspaceja(VB.Right("00" & DateAndTime.Day(RsLin.Fields("pffDtRescisao").Value), 2)) & Space(1)
				Variavel = Variavel & fEspaceja(VB.Right("00" & Month(RsLin.Fields("pffDtRescisao").Value), 2)) & Space(1)
				Variavel = Variavel & fEspaceja(VB.Right(Year(RsLin.Fields("pffDtRescisao").Value), 2))
				iErro = fImpLinha(Variavel, 1)
			Else
				iErro = fImpLinha("", 4)
			End If
			
			' This call separates one row's block from the next.
			iErro = fImpLinha(" ", 18)
			
			RsLin.MoveNext()
		Loop 
		
		' The file is closed before Shell so the batch script reads the complete content. Shell
		' returns without waiting for the script, and style 1 opens a normal focused window.
		FileClose6(Arquivo)
		
		'-----------------------------------------------------------------------------------
		'Processo de impressão do Dos
		'----------------------------------------------------------------------------------
		Shell("imprime.bat """ & sArquivo & """", 1)
' The normal path, a failed mask lookup and the error handler all end here. That makes it the
' single point where the file handle and recordset are released.
FimImpressao: 
		FileClose6(Arquivo)
		CR77Lib.CR_ReleaseObject(RsLin)
		Exit Sub
		
TrataErro: 
		' Error 53 is shown as a printer message that names the configured port. All other errors
		' go to the shared handler.
		If Err.Number = 53 Then
			MsgBox6("Impressora não está on line ou não está conectada! Verifique-> " & VisualBasic6_Support.Printer6.Port, MsgBoxStyle.Critical, Nothing)
		Else
			oErr.CR_TrataErros((Err.Number), ErrorToString(), 0, "Impressão DOS")
		End If
		' Resume clears the error state before cleanup runs.
		Resume FimImpressao
	End Sub
End Class
