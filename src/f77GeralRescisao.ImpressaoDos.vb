' Builds a fixed-column text file for printing, with one block per rescission record, and then
' passes that file to imprime.bat. sImpressaoDos runs one joined query for the logged-in company
' and walks the rows in name order. For each row it pads or defaults every field, then writes each
' row through fImpLinha. A True result from fImpLinha ends the loop early, but the file is still
' closed and printed. The ChkSelCmp check boxes and txQtdeMesUlt36 on the form decide which
' optional parts are filled in. Errors and mask failures go to L0, which closes the file and
' releases the recordset without printing.
Option Strict Off
Option Explicit On
Imports ADODB
Imports System.Drawing.Printing
Partial Friend Class f77GeralRescisao
	Inherits VBLibrary.VB6Form
	
	
	Sub sImpressaoDos()
		
		' Any runtime error goes to L1. It reports the error and resumes at L0, so the output file
		' and the recordset are released on every failure path.
		On Error GoTo L1
		
		Dim sNrEnd As String
		Dim sTelefone As String
		Dim nPosPto As Short
		Dim sCompleEnd As String
		Dim sCep As String
		Dim sEstado As String
		Dim sPis As String
		Dim sCTPSNumero As String
		Dim sCTPSSerie As String
		Dim sCTPSEstado As String
		Dim sCPF As String
		
		Dim sGrInstr As String
		Dim sEndereco As String
		Dim sUltSal36m As String
		Dim sMae As String
		Dim lRua As String
		Dim lInscricao As String
		Dim lCBO As String
		Dim lCargo As String
		Dim sRazaoSocialEmpresa As String
		Dim RSDocto As Recordset
		Dim bArqAberto As Boolean
		
		' Arquivo is a shared form-level file number, so fImpLinha writes to this handle without
		' it being passed in.
		Arquivo = FreeFile6(0)
		
		Dim sNomeArq As String
		' The file name includes the station number formatted as "0000#", so station 7 writes
		' SgD00007.prn in the temp directory and different stations use different files.
		sNomeArq = CR77LibLogin.HSIS.DiretorioTemp & "SgD" & Format6(CR77LibLogin.HSIS.NroEstacao, "0000#") & ".prn"
		FileOpen6(Arquivo, sNomeArq, OpenMode.Output)
		' This flag tells the cleanup at L0 whether the file still needs closing. It prevents a
		' second close after the normal close further down.
		bArqAberto = True
		
		
		'Select com os dados da Rescisao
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
		' Every company code placed in the query has its single quotes doubled, so a value such as
		' O'X becomes O''X inside the SQL literal.
		Sql = Sql & "and H.CodEmpresa ='" & Replace(P_EmpHorar, "'", "''") & "'"
		Sql = Sql & "and H.CodEmpresa=GH.CodEmpresa "
		Sql = Sql & "and H.CodGrupo=GH.CodGrupo "
		Sql = Sql & "and pffCodCargo = C.CodCargo "
		Sql = Sql & "and C.CodEmpresa ='" & Replace(P_EmpCargo, "'", "''") & "'"
		Sql = Sql & "and sdeCodEmpresa ='" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
		' Rows come sorted by employee name and then person code, which sets the order of the
		' blocks in the file.
		Sql = Sql & "ORDER BY mteNomeExtenso,mteCodPessoa"

        RSDocto = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
		Do While Not RSDocto.EOF
			
			' Each fImpLinha call returns True to stop the output. Exit Do then skips the
			' remaining rows but still reaches the close and the print at the end.
			If fImpLinha(Space(10) & "Matricula: " & RSDocto.Fields("mteNroMatrExterno").Value & Space(5) & "Lotacao: " & RSDocto.Fields("pfuCodLotacao").Value, 1) Then Exit Do
			If fImpLinha("", 7) Then Exit Do
			If fImpLinha(Space(10) & fEspaceja(oLib.CR_fEliminaAcentos(RSDocto.Fields("pesNomeExtenso").Value, False)), 1) Then Exit Do
			If fImpLinha("", 2) Then Exit Do
			
			' Null columns are replaced by blanks of a fixed width, so the later rows keep their
			' columns. For example, a missing mother's name becomes 40 spaces.
			sMae = Space(40)
			If Not IsDBNull(RSDocto.Fields("pfiNomeMae").Value) Then
				sMae = RSDocto.Fields("pfiNomeMae").Value
			End If
			If fImpLinha(Space(10) & fEspaceja(oLib.CR_fEliminaAcentos(sMae, False)), 1) Then Exit Do
			If fImpLinha("", 2) Then Exit Do
			
			lRua = Space(30)
			sNrEnd = Space(10)
			If Not IsDBNull(RSDocto.Fields("pesEndRua").Value) Then
				lRua = CR77Lib.oModObj.CR_fGetCodPteCarac("TPLOGRAD", "" & RSDocto.Fields("PESESEndTpLogradouro").Value) & " " & RSDocto.Fields("pesEndRua").Value
			End If
			If Not IsDBNull(RSDocto.Fields("pesEndNumero").Value) Then
				sNrEnd = RSDocto.Fields("pesEndNumero").Value
			End If
			
			sTelefone = Space(10)
			If Not IsDBNull(RSDocto.Fields("pesTelefone").Value) Then
				sTelefone = RSDocto.Fields("pesTelefone").Value
			End If
			
			' These loops remove every bracket, dot, dash and slash, one at a time. For example,
			' "(11) 3333-4444" becomes "11 33334444".
			Do While InStr(sTelefone, "(")
				nPosPto = InStr(sTelefone, "(")
				sTelefone = Mid(sTelefone, 1, nPosPto - 1) & Mid(sTelefone, nPosPto + 1, Len6(sTelefone))
			Loop 
			Do While InStr(sTelefone, ")")
				nPosPto = InStr(sTelefone, ")")
				sTelefone = Mid(sTelefone, 1, nPosPto - 1) & Mid(sTelefone, nPosPto + 1, Len6(sTelefone))
			Loop 
			Do While InStr(sTelefone, ".")
				nPosPto = InStr(sTelefone, ".")
				sTelefone = Mid(sTelefone, 1, nPosPto - 1) & Mid(sTelefone, nPosPto + 1, Len6(sTelefone))
			Loop 
			Do While InStr(sTelefone, "-")
				nPosPto = InStr(sTelefone, "-")
				sTelefone = Mid(sTelefone, 1, nPosPto - 1) & Mid(sTelefone, nPosPto + 1, Len6(sTelefone))
			Loop 
			Do While InStr(sTelefone, "/")
				nPosPto = InStr(sTelefone, "/")
				sTelefone = Mid(sTelefone, 1, nPosPto - 1) & Mid(sTelefone, nPosPto + 1, Len6(sTelefone))
			Loop 
			Do While InStr(sTelefone, "\")
				nPosPto = InStr(sTelefone, "\")
				sTelefone = Mid(sTelefone, 1, nPosPto - 1) & Mid(sTelefone, nPosPto + 1, Len6(sTelefone))
			Loop 
			' Val ignores the embedded space and stops at the first non-digit, so "11 33334444"
			' becomes 1133334444. Any leading zero is lost. A blank or non-numeric phone gives 0,
			' which is turned into an empty string.
			sTelefone = Val(sTelefone)
			If sTelefone = "0" Then
				sTelefone = ""
			End If
			
			
			sCompleEnd = Space(16)
			If Not IsDBNull(RSDocto.Fields("pesEndComplem").Value) Then
				sCompleEnd = RSDocto.Fields("pesEndComplem").Value
			End If
			
			sCep = Space(8)
			If Not IsDBNull(RSDocto.Fields("pesEndCEP").Value) Then
				sCep = RSDocto.Fields("pesEndCEP").Value
			End If
			
			sEstado = Space(2)
			If Not IsDBNull(RSDocto.Fields("pesEndEstado").Value) Then
				sEstado = RSDocto.Fields("pesEndEstado").Value
			End If
			
			' ChkSelCmp(1) turns on the employee address rows. When it is unchecked, empty
			' fImpLinha calls take their place, so the sequence of calls goes on without the
			' address text.
			If ChkSelCmp(1).Value = System.Windows.Forms.CheckState.Checked Then
                If fImpLinha(Space(10) & fEspaceja(oLib.CR_fEliminaAcentos(CR77Lib.oModObj.CR_fGetCodPteCarac("TPLOGRAD", "" & RSDocto.Fields("PESESEndTpLogradouro").Value) & " " & RSDocto.Fields("pesEndRua").Value & " " & RSDocto.Fields("pesEndNumero").Value, False)), 1) Then Exit Do
                If fImpLinha("", 2) Then Exit Do
                ' The complement is cut or padded to 16 characters. The CEP is split into its
                ' first five and last three characters, and the phone number is limited to 10
                ' characters.
                If fImpLinha(Space(10) & fEspaceja(Strings.Left(oLib.CR_fEliminaAcentos(sCompleEnd, False) & Space(16), 16)) & Space(3) & fEspaceja(Strings.Left(sCep, 5)) & Space(3) & fEspaceja(Strings.Right(sCep, 3)) & Space(3) & fEspaceja(sEstado) & Space(3) & fEspaceja(Strings.Left(sTelefone, 10)), 1) Then Exit Do
                If fImpLinha("", 2) Then Exit Do
            Else
                If fImpLinha("", 3) Then Exit Do
                If fImpLinha("", 3) Then Exit Do
            End If
			
			sPis = Space(11)
			If Not IsDBNull(RSDocto.Fields("pfiPISNumeroDigito").Value) Then
				sPis = RSDocto.Fields("pfiPISNumeroDigito").Value
			End If
			
			
			sCTPSNumero = Space(7)
			If Not IsDBNull(RSDocto.Fields("pfiCTPSNumero").Value) Then
				sCTPSNumero = RSDocto.Fields("pfiCTPSNumero").Value
			End If
			
			sCTPSSerie = Space(3)
			If Not IsDBNull(RSDocto.Fields("pfiCTPSSerie").Value) Then
				sCTPSSerie = RSDocto.Fields("pfiCTPSSerie").Value
			End If
			
			sCTPSEstado = Space(2)
			If Not IsDBNull(RSDocto.Fields("pfiCTPSEstado").Value) Then
				sCTPSEstado = RSDocto.Fields("pfiCTPSEstado").Value
			End If
			
			sCPF = Space(11)
			If Not IsDBNull(RSDocto.Fields("pfiCPFNumeroDigito").Value) Then
				sCPF = RSDocto.Fields("pfiCPFNumeroDigito").Value
			End If
			
			' CTPS number and series are left-padded with zeros. For example, number 12345 prints
			' as 0012345 and series 12 as 012. A null value stays as its blank default, because
			' Right keeps only the trailing spaces.
			If fImpLinha(Space(10) & fEspaceja(sPis) & Space(7) & fEspaceja(Strings.Right("0000000" & sCTPSNumero, 7)) & Space(1) & fEspaceja(Strings.Right("000" & sCTPSSerie, 3)) & Space(1) & fEspaceja(sCTPSEstado) & Space(7) & fEspaceja(sCPF), 1) Then Exit Do
			If fImpLinha("", 1) Then Exit Do
			
			' empTipoEmpresa 1 formats the branch CGC with mask 4. Any other type formats the CEI
			' number with mask 5. A nonzero return from CR_fGetMascEdicao shows message 30 and
			' skips all printing through L0.
			If RSDocto.Fields("empTipoEmpresa").Value = 1 Then
				If oModObj.CR_fGetMascEdicao(4, "global", CgcMask, CgcFormat) > 0 Then
					oErr.CR_Msg(30, vbCritical, "Crítica")
					GoTo L0
				End If
				lInscricao = Format6(RSDocto.Fields("filCGCCompleto").Value, CgcFormat)
			Else
				If oModObj.CR_fGetMascEdicao(5, "global", CgcMask, CgcFormat) > 0 Then
					oErr.CR_Msg(30, vbCritical, "Crítica")
					GoTo L0
				End If
				lInscricao = Format6(RSDocto.Fields("filCEINumero").Value, CgcFormat)
			End If
			
			If RSDocto.Fields("empTipoEmpresa").Value = 1 Then
				' Text wrapped in Chr(15) and Chr(18) is sent with the control codes that turn
				' condensed print on and off on ESC/P-compatible printers. It starts at column 66
				' and appears only when ChkSelCmp(0) is checked.
				If fImpLinha(Space(66) & If(ChkSelCmp(0).Value = System.Windows.Forms.CheckState.Checked, Chr(15) & fCentraliza(lInscricao) & Chr(18), ""), 1) Then Exit Do
			Else
				If fImpLinha(Space(66) & If(ChkSelCmp(0).Value = System.Windows.Forms.CheckState.Checked, Chr(15) & fCentraliza(lInscricao) & Chr(18), ""), 1) Then Exit Do
			End If
			
			' When parameter P_sParEmp500 is "S" (in any case), the branch name replaces the
			' company's legal name everywhere it is printed below.
			sRazaoSocialEmpresa = If(UCase(P_sParEmp500) = "S", RSDocto.Fields("filNomeFilial").Value, RSDocto.Fields("empRazaoSocial").Value)
			
			If RSDocto.Fields("empTipoEmpresa").Value = 1 Then
				If fImpLinha(Space(10) & Space(10) & RSDocto.Fields("empTipoEmpresa").Value & Space(3) & fEspaceja(RSDocto.Fields("filCGCCompleto").Value) & Space(4) & fEspaceja(cod_ativ) & Space(2) & If(ChkSelCmp(0).Value = System.Windows.Forms.CheckState.Checked, Chr(15) & fCentraliza(oLib.CR_fEliminaAcentos(sRazaoSocialEmpresa, False)) & Chr(18), ""), 1) Then Exit Do
			Else
				' The CEI is prefixed with five zeros and then cut to the last 14 characters. For
				' example, a 12-digit CEI gains two leading zeros.
				If fImpLinha(Space(10) & Space(10) & RSDocto.Fields("empTipoEmpresa").Value & Space(3) & fEspaceja(Strings.Right("00000" & RSDocto.Fields("filCEINumero").Value, 14)) & Space(4) & fEspaceja(cod_ativ) & Space(2) & If(ChkSelCmp(0).Value = System.Windows.Forms.CheckState.Checked, Chr(15) & fCentraliza(oLib.CR_fEliminaAcentos(sRazaoSocialEmpresa, False)) & Chr(18), ""), 1) Then Exit Do
			End If
			
            ' The branch street line joins the looked-up street-type text, the street, the number
            ' and the complement. The trims and the "" prefixes keep null columns from breaking
            ' the concatenation.
            sEndereco = oLib.CR_fEliminaAcentos(oLib.CR_fCheckTexto(oModObj.CR_fGetCodPteCarac("TPLOGRAD", "" & RSDocto.Fields("filCodTipoLogradouro").Value) & " " & Trim("" & RSDocto.Fields("filEndRua").Value)), False) & " " & Trim("" & RSDocto.Fields("filEndNumero").Value) & " " & Trim("" & RSDocto.Fields("filEndComplem").Value)
            If fImpLinha(If(ChkSelCmp(0).Value = System.Windows.Forms.CheckState.Checked, Space(66) & Chr(15) & fCentraliza(sEndereco) & Chr(18), ""), 1) Then Exit Do
            sEndereco = oLib.CR_fEliminaAcentos(oLib.CR_fCheckTexto(Trim("" & RSDocto.Fields("filEndBairro").Value)), False) & " CEP " & Format6(RSDocto.Fields("filEndCEP").Value, "#####-###")
            If fImpLinha(If(ChkSelCmp(0).Value = System.Windows.Forms.CheckState.Checked, Space(66) & Chr(15) & fCentraliza(sEndereco) & Chr(18), ""), 1) Then Exit Do
			
			lCBO = Space(5)
			If Not IsDBNull(RSDocto.Fields("CodCBO").Value) Then
				lCBO = RSDocto.Fields("CodCBO").Value
			End If
			
			lCargo = Space(30)
			If Not IsDBNull(RSDocto.Fields("Denominacao").Value) Then
				lCargo = RSDocto.Fields("Denominacao").Value
				' The job title is capped at 40 characters, so the padding of 42 minus its length
				' below never goes negative. At the cap it leaves two spaces. With the 30-space
				' default for a null title it leaves 12.
				If Len6(lCargo) > 40 Then
					lCargo = Strings.Left(RSDocto.Fields("Denominacao").Value, 40)
				End If
			End If
			'UPGRADE_WARNING: Concatenação de item Nulo tem comportamento diferente no Visual Basic 6.0 no qual é tratado como uma cadeia de caracteres vazia. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
            sEndereco = oLib.CR_fEliminaAcentos(oLib.CR_fCheckTexto(Trim("" & RSDocto.Fields("filEndCidade").Value)), False) & " - " & RSDocto.Fields("filEndEstado").Value
			
            ' The CBO is printed as its first five characters and then its last character. For
            ' example, 123456 prints as 12345 and 6. The condensed city and state are added after
            ' it when ChkSelCmp(0) is checked.
            If fImpLinha(Space(10) & fEspaceja(Strings.Left(lCBO, 5)) & Space(3) & Strings.Right(lCBO, 1) & Space(2) & oLib.CR_fEliminaAcentos(lCargo, False) & Space(42 - Len6(lCargo)) & If(ChkSelCmp(0).Value = System.Windows.Forms.CheckState.Checked, Chr(15) & fCentraliza(sEndereco) & Chr(18), ""), 1) Then Exit Do
			
			If fImpLinha("", 4) Then Exit Do
			sGrInstr = " "
			' Education codes 10 through 50 map in order to 1 through 8. Codes 55, 60, 65 and 75
			' all map to 9. Any other value, including null, leaves a single blank.
			Select Case RSDocto.Fields("pfiGrauInstrucao").Value
				Case "10"
					sGrInstr = "1"
				Case "20"
					sGrInstr = "2"
				Case "25"
					sGrInstr = "3"
				Case "30"
					sGrInstr = "4"
				Case "35"
					sGrInstr = "5"
				Case "40"
					sGrInstr = "6"
				Case "45"
					sGrInstr = "7"
				Case "50"
					sGrInstr = "8"
				Case "55"
					sGrInstr = "9"
				Case "60"
					sGrInstr = "9"
				Case "65"
					sGrInstr = "9"
				Case "75"
					sGrInstr = "9"
			End Select
			
			' Each date prints as two-digit day, month and year. For example, 5 March 2021 gives
			' 05 03 21. Sex 0 prints as 2 and any other value as 1. Weekly hours are truncated to
			' a whole number.
			If fImpLinha(Space(9) & fEspaceja(Strings.Right("00" & DateAndTime.Day(RSDocto.Fields("pfuDtInicioContrato").Value), 2)) & _
			  Space(1) & fEspaceja(Strings.Right("00" & Month(RSDocto.Fields("pfuDtInicioContrato").Value), 2)) & _
			  Space(1) & fEspaceja(Strings.Right(Year(RSDocto.Fields("pfuDtInicioContrato").Value), 2)) & _
			  Space(6) & fEspaceja(Strings.Right("00" & DateAndTime.Day(RSDocto.Fields("pffDtRescisao").Value), 2)) & _
			  Space(1) & fEspaceja(Strings.Right("00" & Month(RSDocto.Fields("pffDtRescisao").Value), 2)) & _
			  Space(1) & fEspaceja(Strings.Right(Year(RSDocto.Fields("pffDtRescisao").Value), 2)) & _
			  Space(14) & If(RSDocto.Fields("pfiSexo").Value = 0, 2, 1) & _
			  Space(9) & sGrInstr & Space(6) & fEspaceja(Strings.Right("00" & DateAndTime.Day(RSDocto.Fields("pfiDataNascim").Value), 2)) & _
			  Space(1) & fEspaceja(Strings.Right("00" & Month(RSDocto.Fields("pfiDataNascim").Value), 2)) & _
			  Space(1) & fEspaceja(Strings.Right(Year(RSDocto.Fields("pfiDataNascim").Value), 2)) & _
			  Space(5) & fEspaceja(Int(RSDocto.Fields("CHSemanal").Value)), 1) Then Exit Do
			If fImpLinha("", 2) Then Exit Do
			
			' Each salary value is split into its first eight characters and its last two. For
			' example, a ten-character value 0000123456 prints as 00001234 and 56.
			If fImpLinha(Space(9) & fEspaceja(RSDocto.Fields("sdeApMes").Value) & Space(2) & fEspaceja(Strings.Left(RSDocto.Fields("sdeApSal").Value, 8)) & Space(1) & fEspaceja(Strings.Right(RSDocto.Fields("sdeApSal").Value, 2)) & Space(5) & fEspaceja(RSDocto.Fields("sdePeMes").Value) & Space(2) & fEspaceja(Strings.Left(RSDocto.Fields("sdePeSal").Value, 8)) & Space(1) & fEspaceja(Strings.Right(RSDocto.Fields("sdePeSal").Value, 2)) & Space(4) & fEspaceja(RSDocto.Fields("sdeUlMes").Value) & Space(2) & fEspaceja(Strings.Left(RSDocto.Fields("sdeUlSal").Value, 8)) & Space(1) & fEspaceja(Strings.Right(RSDocto.Fields("sdeUlSal").Value, 2)) & Space(2), 1) Then Exit Do
			If fImpLinha("", 2) Then Exit Do
			' A count typed in txQtdeMesUlt36 overrides the stored 36-month value. It is printed
			' only when ChkSelCmp(4) is checked.
			If Trim(txQtdeMesUlt36.Text) = "" Then
				sUltSal36m = RSDocto.Fields("sdeUl36Meses").Value
			Else
				sUltSal36m = Trim(txQtdeMesUlt36.Text)
			End If
			' The sum is cut to its last ten characters and then split into eight and two, the
			' same way as the individual salaries.
			If fImpLinha(Space(9) & fEspaceja(Strings.Left(Strings.Right(RSDocto.Fields("sdeSomaUltSal").Value, 10), 8)) & Space(1) & fEspaceja(Strings.Right(RSDocto.Fields("sdeSomaUltSal").Value, 2)) & Space(59) & If(ChkSelCmp(4).Value = System.Windows.Forms.CheckState.Checked, fEspaceja(sUltSal36m), ""), 1) Then Exit Do
			If fImpLinha("", 2) Then Exit Do
			' Indemnified notice 1 prints as 1. Any other value prints as 2.
			If fImpLinha(Space(10) & Space(18) & fEspaceja(RSDocto.Fields("sdeUl6Meses").Value) & Space(25) & If(RSDocto.Fields("pffAvisoIndenizado").Value = 1, 1, 2), 1) Then Exit Do
			
			' ChkSelCmp(2) prints the condensed company name after the blank rows. Otherwise a
			' single empty call is made instead.
			If ChkSelCmp(2).Value = System.Windows.Forms.CheckState.Checked Then
				If fImpLinha("", 8) Then Exit Do
				If fImpLinha(Space(66) & Chr(15) & fCentraliza(oLib.CR_fEliminaAcentos(sRazaoSocialEmpresa, False)) & Chr(18), 1) Then Exit Do
			Else
				If fImpLinha("", 9) Then Exit Do
			End If
			
			' ChkSelCmp(3) repeats the PIS together with the rescission date in two-digit day,
			' month and year form.
			If ChkSelCmp(3).Value = System.Windows.Forms.CheckState.Checked Then
				If fImpLinha("", 4) Then Exit Do
				If fImpLinha(Space(10) & fEspaceja(sPis) & Space(5) & fEspaceja(Strings.Right("00" & DateAndTime.Day(RSDocto.Fields("pffDtRescisao").Value), 2)) & Space(1) & fEspaceja(Strings.Right("00" & Month(RSDocto.Fields("pffDtRescisao").Value), 2)) & Space(1) & fEspaceja(Strings.Right(Year(RSDocto.Fields("pffDtRescisao").Value), 2)), 1) Then Exit Do
			Else
				If fImpLinha("", 5) Then Exit Do
			End If
			
			' This empty call ends each record's block before the next row is read.
			If fImpLinha("", 23) Then Exit Do
			
next_record: 
            RSDocto.MoveNext()
		Loop 
		
		' The flag is cleared before closing, so the cleanup at L0 does not close the file a
		' second time.
		bArqAberto = False
		FileClose6(Arquivo)
		
		' The batch file runs only after the file is closed, so it receives the complete output.
		' The name is quoted so that paths with spaces still work.
		Shell("imprime.bat """ & sNomeArq & """", AppWinStyle.NormalFocus)
		
L0: 
		' This runs on every exit path: after normal printing, after a mask failure, and after an
		' error resumes here.
		If bArqAberto Then bArqAberto = False : FileClose6(Arquivo)
		CR77Lib.CR_ReleaseObject(RSDocto)
		Exit Sub
		
L1: 
		' Error 53 is reported as a printer that is offline or not connected, naming the printer
		' port. Every other error goes to the shared handler.
		If Err().Number <> 53 Then
			oErr.CR_TrataErros(Err().Number, ErrorToString, 0, "Impressão DOS")
		Else
            MsgBox6("Impressora não está on line ou não está conectada! Verifique-> " & VisualBasic6_Support.Printer6.Port, MsgBoxStyle.Critical, Nothing)
		End If
		Resume L0
		
	End Sub
End Class
