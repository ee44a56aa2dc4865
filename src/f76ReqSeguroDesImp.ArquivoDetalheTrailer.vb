' Builds the fixed-layout text lines of an export file: a detail record of type "01" from the
' current row of a recordset, and a trailer record of type "99" carrying a count. Both functions
' fill the numbered fields of a layout object (LayoutR01 or LayoutR99), then join the field values
' in order into one string. On a runtime error, both pass the error to oErr.CR_ExibeErros. If it
' returns 5, execution resumes after the failing statement; otherwise the function returns "".
Imports CR.CrCfgMgr80.Module_Public
Imports CR.CrCnxMgr80.Module_Public
Imports CR.CrErro80.Module_Public
Imports CR.CrLib80
Imports CR.CrRegmgr80.Module_Public
Imports CR.CrRelMgr80.Module_Public
Imports CR.CRResMgr80.Module_Public
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6SpecialMethods

Partial Class f76ReqSeguroDesImp
	Inherits VBLibrary.VB6Form

	''' <summary>
	''' Reads only the current row of pRs and never moves it.
	''' </summary>
	Private Function f01Detalhe(ByRef pRs As ADODB.Recordset) As Object

		On Error GoTo L1

		Dim l02Opcao As Short
		Dim l03Linha As String
		Dim lPesTelefone As Object
		Dim l01Pref As Short
		Dim lpfiGrauInstrucao As String
		Dim lpesEndNumero As String

		l03Linha = ""
		lpesEndNumero = ""

		' A null phone starts as 11 spaces, which Val turns into 0 and the check below turns into
		' "", so both phone fields come out empty.
		lPesTelefone = Space(11)

		If Not IsDbNull(pRs.Fields("pesTelefone").Value) Then
			lPesTelefone = pRs.Fields("pesTelefone").Value
		End If

		' Each of these loops splices out every occurrence of one punctuation character. For
		' example, "(11) 9876-5432" becomes "11 98765432".
		Do Until InStr(lPesTelefone, "(") = 0
			l01Pref = InStr(lPesTelefone, "(")
			lPesTelefone = Mid(lPesTelefone, 1, l01Pref - 1) & Mid(lPesTelefone, l01Pref + 1, Len6(lPesTelefone))
		Loop

		Do Until InStr(lPesTelefone, ")") = 0
			l01Pref = InStr(lPesTelefone, ")")
			lPesTelefone = Mid(lPesTelefone, 1, l01Pref - 1) & Mid(lPesTelefone, l01Pref + 1, Len6(lPesTelefone))
		Loop

		Do Until InStr(lPesTelefone, ".") = 0
			l01Pref = InStr(lPesTelefone, ".")
			lPesTelefone = Mid(lPesTelefone, 1, l01Pref - 1) & Mid(lPesTelefone, l01Pref + 1, Len6(lPesTelefone))
		Loop

		Do Until InStr(lPesTelefone, "-") = 0
			l01Pref = InStr(lPesTelefone, "-")
			lPesTelefone = Mid(lPesTelefone, 1, l01Pref - 1) & Mid(lPesTelefone, l01Pref + 1, Len6(lPesTelefone))
		Loop

		Do Until InStr(lPesTelefone, "/") = 0
			l01Pref = InStr(lPesTelefone, "/")
			lPesTelefone = Mid(lPesTelefone, 1, l01Pref - 1) & Mid(lPesTelefone, l01Pref + 1, Len6(lPesTelefone))
		Loop

		Do Until InStr(lPesTelefone, "\") = 0
			l01Pref = InStr(lPesTelefone, "\")
			lPesTelefone = Mid(lPesTelefone, 1, l01Pref - 1) & Mid(lPesTelefone, l01Pref + 1, Len6(lPesTelefone))
		Loop

		' Val skips blanks and stops at the first other non-digit, so "11 98765432" gives
		' 1198765432. A leading zero is lost.
		lPesTelefone = Val(lPesTelefone)

		' A zero result, from a blank or unparseable phone, is sent as empty rather than "0".
		If lPesTelefone = "0" Then
			lPesTelefone = ""
		End If

		' A null or unlisted code leaves a single space. Codes "55" and "60" both give "09".
		lpfiGrauInstrucao = " "
		Select Case pRs.Fields("pfiGrauInstrucao").Value
			Case Is = "10"
				lpfiGrauInstrucao = "01" 'NAO ESTUDO
			Case Is = "20"
				lpfiGrauInstrucao = "02" 'PRIM INCOMPL
			Case Is = "25"
				lpfiGrauInstrucao = "03" 'PRIM COMPLET
			Case Is = "30"
				lpfiGrauInstrucao = "04" 'SECUND INCOMP
			Case Is = "35"
				lpfiGrauInstrucao = "05" 'SECUND COMPL
			Case Is = "40"
				lpfiGrauInstrucao = "06" 'SUPERIOR INCOMP
			Case Is = "45"
				lpfiGrauInstrucao = "07" 'SUPERIOR COMPL
			Case Is = "50"
				lpfiGrauInstrucao = "08" 'MEST/ESPEC
			Case Is = "55"
				lpfiGrauInstrucao = "09" 'MESTRADO
			Case Is = "60"
				lpfiGrauInstrucao = "09" 'MESTRADO
			Case Is = "65"
				lpfiGrauInstrucao = "10" 'DOUTORADO
			Case Is = "75"
				lpfiGrauInstrucao = "11" 'PHD
		End Select

		' The complement is appended only when it is neither null nor empty. For example, number
		' "120" with complement "APTO 3" gives "120 - APTO 3".
		lpesEndNumero = "" & pRs.Fields("pesEndNumero").Value
		If Not IsDbNull(pRs.Fields("pesEndComplem").Value) Then
			If pRs.Fields("pesEndComplem").Value <> "" Then
				lpesEndNumero = lpesEndNumero & " - " & Trim(pRs.Fields("pesEndComplem").Value)
			End If
		End If

		' Only C012, C013 and C022 to C024 are zero-padded and cut to a fixed width here. For
		' example, a CTPS number of "1234" becomes "00001234", and a longer value keeps only its
		' rightmost digits.
		LayoutR01.C001.Value = "01"
		LayoutR01.C002.Value = "" & pRs.Fields("pfiCPFNumeroDigito").Value
		LayoutR01.C003.Value = "" & pRs.Fields("pesNomeExtenso").Value
		LayoutR01.C004.Value = "" & oModObj.CR_fGetCodPteCarac("TPLOGRAD", ByVal6(pRs.Fields("pesESEndTpLogradouro").Value), 0) & " " & pRs.Fields("pesEndRua").Value
		LayoutR01.C005.Value = "" & lpesEndNumero
		LayoutR01.C006.Value = "" & pRs.Fields("pesEndCEP").Value
		LayoutR01.C007.Value = "" & pRs.Fields("pesEndEstado").Value
		' The first two digits are the area code and the remaining digits the number: 11987654321 gives
		' "11" and "987654321".
		LayoutR01.C008.Value = "" & Strings.Left(lPesTelefone, 2)
		LayoutR01.C009.Value = "" & Strings.Mid(lPesTelefone, 3)
		LayoutR01.C010.Value = "" & pRs.Fields("pfiNomeMae").Value
		LayoutR01.C011.Value = "" & pRs.Fields("pfiPisNumeroDigito").Value
		LayoutR01.C012.Value = Strings.Right("00000000" & Trim(pRs.Fields("pfiCTPSNumero").Value), 8)
		LayoutR01.C013.Value = Strings.Right("00000" & Trim(pRs.Fields("pfiCTPSSerie").Value), 5)
		LayoutR01.C014.Value = "" & pRs.Fields("pfiCTPSEstado").Value
		LayoutR01.C015.Value = "" & pRs.Fields("CodCBO").Value
		LayoutR01.C016.Value = Format6(pRs.Fields("pfuDtInicioContrato").Value, "ddmmyyyy", 0, 0) & ""
		LayoutR01.C017.Value = Format6(pRs.Fields("pffDtRescisao").Value, "ddmmyyyy", 0, 0) & ""
		' A sex value of 0 gives "2" and any other value gives "1".
		LayoutR01.C018.Value = If(pRs.Fields("pfiSexo").Value = 0, "2", "1")
		LayoutR01.C019.Value = "" & lpfiGrauInstrucao
		LayoutR01.C020.Value = Format6(pRs.Fields("pfiDataNascim").Value, "ddmmyyyy", 0, 0) & ""
		LayoutR01.C021.Value = "" & pRs.Fields("CHSemanal").Value
		LayoutR01.C022.Value = Strings.Right("0000000000" & Trim(pRs.Fields("sdeApSal").Value), 10)
		LayoutR01.C023.Value = Strings.Right("0000000000" & Trim(pRs.Fields("sdePeSal").Value), 10)
		LayoutR01.C024.Value = Strings.Right("0000000000" & Trim(pRs.Fields("sdeUlSal").Value), 10)
		LayoutR01.C025.Value = "" & pRs.Fields("sdeUl36Meses").Value
		LayoutR01.C026.Value = "" & pRs.Fields("sdeul6Meses").Value
		' An indemnified-notice value of exactly 1 gives "1" and anything else gives "2".
		LayoutR01.C027.Value = If(pRs.Fields("pffAvisoIndenizado").Value <> 1, 2, 1) & ""
		LayoutR01.C028.Value = "" & "000"
		LayoutR01.C029.Value = "" & "0000"
		LayoutR01.C030.Value = "" & "0"
		LayoutR01.C031.Value = "" & ""


		' The join order fixes the field order on the line. A new field must be set above and
		' added to this chain.
		l03Linha = ""
		l03Linha = l03Linha & LayoutR01.C001.Value & LayoutR01.C002.Value & LayoutR01.C003.Value & LayoutR01.C004.Value & LayoutR01.C005.Value & LayoutR01.C006.Value & LayoutR01.C007.Value & LayoutR01.C008.Value & LayoutR01.C009.Value & LayoutR01.C010.Value & LayoutR01.C011.Value
		l03Linha = l03Linha & LayoutR01.C012.Value & LayoutR01.C013.Value & LayoutR01.C014.Value & LayoutR01.C015.Value & LayoutR01.C016.Value & LayoutR01.C017.Value & LayoutR01.C018.Value & LayoutR01.C019.Value & LayoutR01.C020.Value & LayoutR01.C021.Value & LayoutR01.C022.Value
		l03Linha = l03Linha & LayoutR01.C023.Value & LayoutR01.C024.Value & LayoutR01.C025.Value & LayoutR01.C026.Value & LayoutR01.C027.Value & LayoutR01.C028.Value & LayoutR01.C029.Value & LayoutR01.C030.Value & LayoutR01.C031.Value

		f01Detalhe = l03Linha

		Exit Function

L0:
		Exit Function

L1:
		' Error handler for the detail record.
		l02Opcao = oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "f01Detalhes - Linha: " & Erl(), 0)
		If l02Opcao = 5 Then
			Resume Next
		End If

		f01Detalhe = ""
		Resume L0

	End Function

	''' <summary>
	''' Builds the trailer from the "99" type, the count and 293 spaces. That totals 300 characters
	''' while the count fits in five digits.
	''' </summary>
	Private Function f99Trailer(ByRef vContador As Integer) As Object

		On Error GoTo L1

		Dim l02Opcao As Short
		Dim l03Linha As String

		l03Linha = ""

		LayoutR99.C001.Value = "99"
		' The count is left-padded to five digits, so 42 becomes "00042". A count of 123456 keeps
		' only "23456".
		LayoutR99.C002.Value = Strings.Right("00000" & vContador, 5)
		LayoutR99.C003.Value = Space(293)

		l03Linha = ""
		l03Linha = l03Linha & LayoutR99.C001.Value & LayoutR99.C002.Value & LayoutR99.C003.Value

		f99Trailer = l03Linha

		Exit Function

L0:
		Exit Function

L1:
		' Error handler for the trailer.
		l02Opcao = oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "f99Trailer - Linha: " & Erl(), 0)
		If l02Opcao = 5 Then
			Resume Next
		End If

		f99Trailer = ""
		Resume L0

	End Function

End Class
