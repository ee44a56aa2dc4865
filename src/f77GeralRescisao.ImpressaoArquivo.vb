Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6FileMethods
Imports VBLibrary.VB6SpecialMethods

Partial Friend Class f77GeralRescisao
    Inherits VBLibrary.VB6Form
	
	'Sql
	
	'Numero do Arquivo
	
	''' <summary>
	''' Centres text on a 38-character line by left-padding only, e.g. "ABC" gives (38 - 3) / 2 =
	''' 17.5, cut to 17 spaces. Text of 38 characters or more gets no padding and is cut to 44.
	''' pCenter is ByRef, so the caller's variable is trimmed as well.
	''' </summary>
	Private Function fCentraliza(ByRef pCenter As Object) As String
		'Função para centralizacao
		
		Dim vCenter As Object
		
		pCenter = VB.Trim(pCenter)
		vCenter = (38 - Len6(pCenter)) / 2
		vCenter = Int(vCenter)
		If vCenter > 0 Then
			'UPGRADE_WARNING: Couldn't resolve default property of object pCenter. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			fCentraliza = Space(vCenter) & pCenter
		Else
			'UPGRADE_WARNING: Couldn't resolve default property of object pCenter. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			fCentraliza = VB.Left(pCenter, 44)
		End If
		
	End Function
	
	''' <summary>
	''' Puts one space between characters, with none after the last, e.g. "ABC" becomes "A B C". An
	''' empty string returns "".
	''' </summary>
	Private Function fEspaceja(ByRef ptexto As String) As String
		
		Dim J As Object
		fEspaceja = ""
		For J = 1 To Len6(ptexto)
			'UPGRADE_WARNING: Couldn't resolve default property of object J. Click for more: 'ms-help://MS.VSCC.v90/ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If J <> Len6(ptexto) Then
				'UPGRADE_WARNING: Couldn't resolve default property of object J. Click for more: 'ms-help://MS.VSCC.v90/ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				fEspaceja = fEspaceja & Mid(ptexto, CInt(J), 1) & " "
			Else
				fEspaceja = fEspaceja & Mid(ptexto, CInt(J), 1)
			End If
		Next J
		
	End Function
	
	''' <summary>
	''' Writes ptexto pQuantas times to the class-level file number Arquivo. A count of zero or less
	''' writes nothing. No value is returned.
	''' </summary>
	Private Function fImpLinha(ByVal ptexto As Object, ByVal pQuantas As Short)
		
		Dim J As Short
		
		For J = 1 To pQuantas
			FilePrintLine6(Arquivo, ptexto)
		Next J
		
	End Function
	
	
	''' <summary>
	''' Writes the whole file in a fixed order: one header built from the first record, one detail
	''' line per record, then a trailer carrying the record count.
	''' </summary>
	Public Sub sImpressaoArquivo()
		
		On Error GoTo L1
		
        Dim sLinha As String = ""
		Dim PRr As ADODB.Recordset
		
        Dim sNome As String = ""
		Dim Arquivo As Short
		
		Sql = "Select pesNomeExtenso, PESESEndTpLogradouro, pesEndRua,pesEndNumero,pesTelefone,pesEndComplem,pfiCPFNumeroDigito, "
		Sql = Sql & "pesEndCEP,pesEndEstado,pfiNomeMae,empTipoEmpresa,empRazaoSocial,"
		Sql = Sql & "filCGCCompleto, filCodTipoLogradouro, filEndRua,filEndNumero,filEndComplem,filEndBairro,filEndCEP,"
		Sql = Sql & "filEndCidade,filEndEstado,mteNroMatrExterno,pfuCodLotacao,"
		Sql = Sql & "filCEINumero,pfiPisNumeroDigito,pfiCTPSNumero,pfiCTPSSerie,"
		Sql = Sql & "pfiCTPSEstado,C.CodCBO,C.Denominacao,pfiGrauInstrucao,pfiCPFNumeroDigito,"
		Sql = Sql & "pfuDtInicioContrato,pffDtRescisao,pfiSexo,pfiDataNascim,"
		Sql = Sql & "GH.CHSemanal,sdeApMes,sdeApSal,sdePeMes,sdePeSal,sdeUlMes, pesESEndTpLogradouro, "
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
		Sql = Sql & "and H.CodEmpresa ='" & Replace("" & P_EmpHorar, "'", "''") & "'"
		Sql = Sql & "and H.CodEmpresa=GH.CodEmpresa "
		Sql = Sql & "and H.CodGrupo=GH.CodGrupo "
		Sql = Sql & "and pffCodCargo = C.CodCargo "
		Sql = Sql & "and C.CodEmpresa ='" & Replace("" & P_EmpCargo, "'", "''") & "'"
		Sql = Sql & "and sdeCodEmpresa ='" & Replace("" & HSIS.CodEmpresa, "'", "''") & "'"
		Sql = Sql & "ORDER BY mteNomeExtenso,mteCodPessoa"
		
		'Abre Cursor de Trabalho
		PRr = HSIS.BDConexao.Execute(Sql)
		
        'UPGRADE_WARNING: Commonly used members which are not supported Imprime/Grava disponível. Clique para obter mais detalhes. 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="D9B808A5-4BCC-4440-BD45-788E20D35C4F"'
		With oCmdDialog
			
			.DialogTitle = "Salva Arquivo MTE"
			.InitDir = HSIS.DiretorioTemp
			' The name is built from the company code and the first four characters of the branch
			' combo text, e.g. company "01" and branch "0001 Matriz" give "SegDes_01_0001.SD".
			.FileName = "SegDes_" & HSIS.CodEmpresa & "_" & VB.Left(Me.cbFilial.Text, 4) & ".SD"
			' With CancelError set, cancelling the dialog raises an error and jumps to L1, so the
			' empty-name check below does not catch a cancel.
			.CancelError = True
			.Action = 2
			DoEvents6()
            Me.Refresh()
			sNome = .FileName
			
		End With
		
        If sNome = "" Then
            GoTo L0
        End If
		
		Arquivo = FreeFile6(0)
        ' Output mode replaces any existing file of that name.
        FileOpen6(Arquivo, sNome, OpenMode.Output)
		
		' The header is read while the recordset is still on its first row, so branch data comes
		' from the first employee. With no rows, reading fields at EOF raises an error in
		' f00Header and no header is written.
		sLinha = f00Header(PRr)
        If sLinha <> "" Then
            FilePrintLine6(Arquivo, sLinha)
        End If
		
		Dim iQtdeReg As Integer
		iQtdeReg = 0
		
		Do While Not PRr.EOF
			' Counts every record read, including those whose detail line came back empty and was
			' not written.
			iQtdeReg = iQtdeReg + 1
			sLinha = f01Detalhe(PRr)
            If sLinha <> "" Then
                FilePrintLine6(Arquivo, sLinha)
            End If
			' Without MoveNext the loop never reaches EOF.
			PRr.MoveNext()
		Loop 
		
		sLinha = f99Trailer(iQtdeReg)
        If sLinha <> "" Then
            FilePrint6(Arquivo, sLinha)
        End If
		
        FileClose6(Arquivo)
		
L0: 
		On Error Resume Next
		If Arquivo <> 0 Then FileClose6(Arquivo)
		If Not PRr Is Nothing Then PRr.Close()
		Exit Sub
L1: 
        ' Error 53 gets the printer message, and every other error goes to CR_TrataErros. Both
        ' then leave through L0.
        If Err.Number <> 53 Then
            oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Impressão DOS")
        Else
			'UPGRADE_WARNING: vbmessagebox object was changed to MsgBoxStyle. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="5924FE06-F0D8-4F66-AFFC-ABFB77225F6C"'
            MsgBox6("Impressora não está on line ou não está conectada! Verifique-> " & VisualBasic6_Support.Printer6.Port, MsgBoxStyle.Critical)
        End If
		Resume L0
	End Sub
	
	Private Function f00Header(ByRef pRs As ADODB.Recordset)
		
		On Error GoTo L1
		
        Dim sLinha As String = ""
		Dim iRes As Short
		
		LayoutR00.C001.Value = "00"
		' Type "1" takes filCGCCompleto as stored. Any other type takes the CEI, left-padded to
		' 14, e.g. a 12-digit CEI becomes "00" plus the 12 digits.
		LayoutR00.C002.Value = oModObj.CR_fGetTipoEmpresa(HSIS.CodEmpresa)
		If LayoutR00.C002.Value = "1" Then
			'UPGRADE_WARNING: Couldn't resolve default property of object pRs(filCGCCompleto).Value. Click for more: 'ms-help://MS.VSCC.v90/ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			LayoutR00.C003.Value = "" & pRs.Fields("filCGCCompleto").Value
		Else
			'UPGRADE_WARNING: Couldn't resolve default property of object pRs(filCEINumero).Value. Click for more: 'ms-help://MS.VSCC.v90/ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			LayoutR00.C003.Value = VB.Right("0000000" & pRs.Fields("filCEINumero").Value, 14)
		End If
		LayoutR00.C004.Value = "001"
        ' If C002 is one character and C003 is 14, the header is 2 + 1 + 14 + 3 + 280 = 300
        ' characters.
        LayoutR00.C005.Value = Space(280)
		
		sLinha = ""
		sLinha = sLinha & LayoutR00.C001.Value & LayoutR00.C002.Value & LayoutR00.C003.Value & LayoutR00.C004.Value & LayoutR00.C005.Value
		
        f00Header = sLinha
		
L0: 
		Exit Function
L1: 
		iRes = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "f00Header - Linha: " & Erl(), 0)
		' A return of 5 resumes at the next statement. Any other return gives an empty header,
		' which the caller does not write.
		If iRes = 5 Then
			Resume Next
		End If
        f00Header = ""
		Resume L0
	End Function
	
	Private Function f01Detalhe(ByRef pRs As ADODB.Recordset)
		
		On Error GoTo L1
		
        Dim SLinha As String = ""
		Dim iRes As Short
		
		Dim Telefone As Object
		Dim pos As Short
		
		Dim vGrauInst As String
		Dim Endereco As String
		
		' A Null phone stays blank, which Val later turns into 0 and then into "".
		Telefone = Space(10)
		If Not IsDBNull(pRs.Fields("pesTelefone").Value) Then
			Telefone = pRs.Fields("pesTelefone").Value
		End If
		
		' Each loop removes every occurrence of one separator, so "(11) 3456-7890" becomes "11
		' 34567890".
		Do While InStr(Telefone, "(") <> 0
			pos = InStr(Telefone, "(")
			Telefone = Mid(Telefone, 1, pos - 1) & Mid(Telefone, pos + 1, Len6(Telefone))
		Loop 
		
		Do While InStr(Telefone, ")") <> 0
			pos = InStr(Telefone, ")")
			Telefone = Mid(Telefone, 1, pos - 1) & Mid(Telefone, pos + 1, Len6(Telefone))
		Loop 
		
		Do While InStr(Telefone, ".") <> 0
			pos = InStr(Telefone, ".")
			Telefone = Mid(Telefone, 1, pos - 1) & Mid(Telefone, pos + 1, Len6(Telefone))
		Loop 
		
		Do While InStr(Telefone, "-") <> 0
			pos = InStr(Telefone, "-")
			Telefone = Mid(Telefone, 1, pos - 1) & Mid(Telefone, pos + 1, Len6(Telefone))
		Loop 
		
		Do While InStr(Telefone, "/") <> 0
			pos = InStr(Telefone, "/")
			Telefone = Mid(Telefone, 1, pos - 1) & Mid(Telefone, pos + 1, Len6(Telefone))
		Loop 
		
		Do While InStr(Telefone, "\") <> 0
			pos = InStr(Telefone, "\")
			Telefone = Mid(Telefone, 1, pos - 1) & Mid(Telefone, pos + 1, Len6(Telefone))
		Loop 
		
		' Val skips spaces and stops at the first other non-numeric character, so "11 34567890"
		' gives 1134567890. Leading zeros are lost.
		Telefone = Val(Telefone)
		' An empty or non-numeric phone becomes "" here, so C008 and C009 come out empty.
		If Telefone = "0" Then
			Telefone = ""
		End If
		
		' Codes 55 and 60 both map to "09". Any code not listed leaves a single space, one
		' character shorter than the two-digit codes.
		vGrauInst = " "
		Select Case pRs.Fields("pfiGrauInstrucao").Value
			Case "10"
				vGrauInst = "01"
			Case "20"
				vGrauInst = "02"
			Case "25"
				vGrauInst = "03"
			Case "30"
				vGrauInst = "04"
			Case "35"
				vGrauInst = "05"
			Case "40"
				vGrauInst = "06"
			Case "45"
				vGrauInst = "07"
			Case "50"
				vGrauInst = "08"
			Case "55"
				vGrauInst = "09"
			Case "60"
				vGrauInst = "09"
			Case "65"
				vGrauInst = "10"
			Case "75"
				vGrauInst = "11"
		End Select
		Endereco = ""
		
		'UPGRADE_WARNING: Couldn't resolve default property of object pRs(pesEndNumero).Value. Click for more: 'ms-help://MS.VSCC.v90/ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		Endereco = "" & pRs.Fields("pesEndNumero").Value
		' A complement is appended after " - ", e.g. "123" and "Apto 4" give "123 - Apto 4". A
		' complement of only spaces passes the check and leaves a trailing " - ".
		If Not IsDBNull(pRs.Fields("pesEndComplem").Value) Then
			'UPGRADE_WARNING: Couldn't resolve default property of object pRs(pesEndComplem).Value. Click for more: 'ms-help://MS.VSCC.v90/ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If pRs.Fields("pesEndComplem").Value <> "" Then
				Endereco = Endereco & " - " & Trim(pRs.Fields("pesEndComplem").Value)
			End If
		End If
		
		LayoutR01.C001.Value = "01"
		'UPGRADE_WARNING: Couldn't resolve default property of object pRs(pfiCPFNumeroDigito).Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		LayoutR01.C002.Value = "" & pRs.Fields("pfiCPFNumeroDigito").Value
		'UPGRADE_WARNING: Couldn't resolve default property of object pRs(pesNomeExtenso).Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		LayoutR01.C003.Value = "" & pRs.Fields("pesNomeExtenso").Value
		'UPGRADE_WARNING: Couldn't resolve default property of object pRs(pesESEndTpLogradouro).Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        LayoutR01.C004.Value = "" & oModObj.CR_fGetCodPteCarac("TPLOGRAD", CStr(ByVal6(pRs.Fields("pesESEndTpLogradouro").Value)), 0) & " " & pRs.Fields("pesEndRua").Value
		LayoutR01.C005.Value = Endereco & ""
		'UPGRADE_WARNING: Couldn't resolve default property of object pRs(pesEndCEP).Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		LayoutR01.C006.Value = "" & pRs.Fields("pesEndCEP").Value
		'UPGRADE_WARNING: Couldn't resolve default property of object pRs(pesEndEstado).Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		LayoutR01.C007.Value = "" & pRs.Fields("pesEndEstado").Value
		' For a 10-digit number these split into area code and an 8-digit number. For shorter
		' numbers the two parts overlap, e.g. 34567890 gives "34" and "34567890".
		LayoutR01.C008.Value = VB.Left(Telefone, 2) & ""
		LayoutR01.C009.Value = VB.Right(Telefone, 8) & ""
		'UPGRADE_WARNING: Couldn't resolve default property of object pRs(pfiNomeMae).Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		LayoutR01.C010.Value = "" & pRs.Fields("pfiNomeMae").Value
		'UPGRADE_WARNING: Couldn't resolve default property of object pRs(pfiPisNumeroDigito).Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		LayoutR01.C011.Value = "" & pRs.Fields("pfiPisNumeroDigito").Value
		'UPGRADE_WARNING: Couldn't resolve default property of object pRs(pfiCTPSNumero).Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		LayoutR01.C012.Value = VB.Right("00000000" & VB.Trim("" & pRs.Fields("pfiCTPSNumero").Value), 8)
		'UPGRADE_WARNING: Couldn't resolve default property of object pRs(pfiCTPSSerie).Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		LayoutR01.C013.Value = "" & pRs.Fields("pfiCTPSSerie").Value
		'UPGRADE_WARNING: Couldn't resolve default property of object pRs(pfiCTPSEstado).Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		LayoutR01.C014.Value = "" & pRs.Fields("pfiCTPSEstado").Value
		'UPGRADE_WARNING: Couldn't resolve default property of object pRs(CodCBO).Value. Click for more: 'ms-help://MS.VSCC.v90/ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		LayoutR01.C015.Value = "" & pRs.Fields("CodCBO").Value
		'UPGRADE_WARNING: Format has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="9B7D5ADD-D8FE-4819-A36C-6DEDAF088CC7"'
		LayoutR01.C016.Value = Format6(pRs.Fields("pfuDtInicioContrato").Value, "ddmmyyyy") & ""
		'UPGRADE_WARNING: Format has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="9B7D5ADD-D8FE-4819-A36C-6DEDAF088CC7"'
		LayoutR01.C017.Value = Format6(pRs.Fields("pffDtRescisao").Value, "ddmmyyyy") & ""
        ' Sex 0 is written as "2" and any other value as "1".
        LayoutR01.C018.Value = If(pRs.Fields("pfiSexo").Value = 0, "2", "1") & ""
		LayoutR01.C019.Value = vGrauInst & ""
        'UPGRADE_WARNING: Format has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="9B7D5ADD-D8FE-4819-A36C-6DEDAF088CC7"'
		LayoutR01.C020.Value = Format6(pRs.Fields("pfiDataNascim").Value, "ddmmyyyy") & ""
		'UPGRADE_WARNING: Couldn't resolve default property of object pRs(CHSemanal).Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		LayoutR01.C021.Value = "" & pRs.Fields("CHSemanal").Value
		' Salaries are left-padded with zeros to 10 characters. A longer value keeps only its last
		' 10 characters, and any separator in the stored text is kept.
		LayoutR01.C022.Value = VB.Right("0000000000" & VB.Trim("" & pRs.Fields("sdeApSal").Value), 10)
		LayoutR01.C023.Value = VB.Right("0000000000" & VB.Trim("" & pRs.Fields("sdePeSal").Value), 10)
		LayoutR01.C024.Value = VB.Right("0000000000" & VB.Trim("" & pRs.Fields("sdeUlSal").Value), 10)
		'UPGRADE_WARNING: Couldn't resolve default property of object pRs(sdeUl36Meses).Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		LayoutR01.C025.Value = "" & pRs.Fields("sdeUl36Meses").Value
		'UPGRADE_WARNING: Couldn't resolve default property of object pRs(sdeul6Meses).Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        LayoutR01.C026.Value = "" & pRs.Fields("sdeul6Meses").Value
        'UPGRADE_WARNING: Couldn't resolve default property of object pRs(pffAvisoIndenizado).Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		LayoutR01.C027.Value = If(pRs.Fields("pffAvisoIndenizado").Value <> 1, 2, 1) & ""
        LayoutR01.C028.Value = "000"
        LayoutR01.C029.Value = "0000"
        LayoutR01.C030.Value = "0"
        LayoutR01.C031.Value = ""
		
		sLinha = ""
		sLinha = sLinha & LayoutR01.C001.Value & LayoutR01.C002.Value & LayoutR01.C003.Value & LayoutR01.C004.Value & LayoutR01.C005.Value & LayoutR01.C006.Value & LayoutR01.C007.Value & LayoutR01.C008.Value & LayoutR01.C009.Value & LayoutR01.C010.Value & LayoutR01.C011.Value
		sLinha = sLinha & LayoutR01.C012.Value & LayoutR01.C013.Value & LayoutR01.C014.Value & LayoutR01.C015.Value & LayoutR01.C016.Value & LayoutR01.C017.Value & LayoutR01.C018.Value & LayoutR01.C019.Value & LayoutR01.C020.Value & LayoutR01.C021.Value & LayoutR01.C022.Value
		sLinha = sLinha & LayoutR01.C023.Value & LayoutR01.C024.Value & LayoutR01.C025.Value & LayoutR01.C026.Value & LayoutR01.C027.Value & LayoutR01.C028.Value & LayoutR01.C029.Value & LayoutR01.C030.Value & LayoutR01.C031.Value
		
        f01Detalhe = sLinha
		
L0: 
		Exit Function
L1: 
		' A return of 5 resumes at the next statement. Otherwise the line comes back empty and is
		' skipped, but it is still counted for the trailer.
		iRes = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "f01Detalhes - Linha: " & Erl(), 0)
		If iRes = 5 Then
			Resume Next
		End If
        f01Detalhe = ""
		Resume L0
	End Function
	
End Class
