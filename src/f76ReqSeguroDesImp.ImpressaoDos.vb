' Fills a fixed-layout text print file with one form per employee row returned by a single joined
' query, then hands the file to an external batch script. sImpressaoDos opens a per-workstation
' .prn file, reads every row, and writes each field at fixed column offsets built from Space
' padding and blank-line calls. Check boxes and a text box on the form decide which optional
' blocks are printed. The file must be closed before the batch starts, and every exit path closes
' the file.
Option Strict Off
Option Explicit On
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6FileMethods
Partial Friend Class f76ReqSeguroDesImp
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' For each row it writes, in order, registration and location, names, address, document
	''' numbers, employer data, job, dates, salaries and closing fields. When an optional block is
	''' turned off, a blank call with the same total count takes its place, so later fields keep
	''' their vertical position.
	''' </summary>
	Public Sub sImpressaoDos()


        ' On any runtime error, control jumps to Trata_Erro, which releases the recordset, closes
        ' the output file and exits through Trata_Fim.
        On Error GoTo Trata_Erro
        '********************************************************************************
        'Alteraçoes : Fev/2001
        '********************************************************************************
        Dim wLogr As String
        Dim wRetExec As Short
        Dim wRetShell As Object
        Dim wComplem, wCEP, wEstado, wFone As String
        Dim wTelefone, wNomemae, wTipoEmpr, wRazEmpr, wCargo, wSal, wVaz As String
        Dim wComp, wPis, wNum As String
        Dim wCGC, wCodServ, wTextoLinha, wNumero, wServico As String
        Dim wRua As String
        Dim wCtps As String
        Dim wEstCtps As String
        Dim wCpfcpl As String
        Dim wPis1 As String
        Dim wSerieCtps As String
        Dim wCgcPrev As String
        Dim wCalcCgcPrev As String
        Dim wPos As Short
        Dim wNumMes As String
        Dim wRetArquivo As String
        Dim rLiNew As ADODB.Recordset

        'ABRE ARQUIVO PARA A IMPRESSAO
        Arquivo = FreeFile6()
        ' The file name is the temp directory, then "SgD", then the station number formatted
        ' "0000#", then ".prn". For example, station 7 gives "SgD00007.prn", so each workstation
        ' keeps its own file.
        wRetArquivo = CR77LibLogin.HSIS.DiretorioTemp & "SgD" & Format6(CR77LibLogin.HSIS.NroEstacao, "0000#") & ".prn"
        ' Output mode truncates any file left from an earlier run, so the file only ever holds the
        ' current batch of forms.
        FileOpen6(Arquivo, wRetArquivo, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)

        '*************************************************
        'Executa primeira Query ao Banco
        '*************************************************

        Sql = "Select pesNomeExtenso, PESESEndTpLogradouro, pesEndRua,pesEndNumero,pesTelefone,pesEndComplem,"

        Sql += "pesEndCEP,pesEndEstado,pfiNomeMae,empTipoEmpresa,empRazaoSocial,"

        Sql += "filCGCCompleto, filCodTipoLogradouro, filEndRua,filEndNumero,filEndComplem,filEndBairro,filEndCEP,"

        Sql += "filEndCidade,filEndEstado,mteNroMatrExterno,pfuCodLotacao,"

        Sql += "filCEINumero,pfiPisNumeroDigito,pfiCTPSNumero,pfiCTPSSerie,"

        Sql += "pfiCTPSEstado,C.CodCBO,C.Denominacao,pfiGrauInstrucao,pfiCPFNumeroDigito,"

        Sql += "pfuDtInicioContrato,pffDtRescisao,pfiSexo,pfiDataNascim,"

        Sql += "GH.CHSemanal,sdeApMes,sdeApSal,sdePeMes,sdePeSal,sdeUlMes,"

        Sql += "sdeUlSal, sdeSomaUltSal,sdeUl36Meses,sdeul6Meses,pffAvisoIndenizado,filNomeFilial "

        ' The query uses implicit joins that tie every table to the person code in seg_Desempr.
        ' The hours and job tables are filtered by P_EmpHorar and P_EmpCargo, which can differ
        ' from the session company used for seg_Desempr.
        Sql += "FROM matricula_externa, Empresa, CES_CARGO C, Filial, RGL_HORARIO H, RGL_GRUPO_HORARIO GH,"
        Sql += "pessoa_fis_func,pessoa_fisica,pessoa_pess,pessoa_func,seg_Desempr "
        Sql += "WHERE sdeCodPessoa = mteCodPessoa "
        Sql = Sql & "and mteCodEmpresa = empCodEmpresa "
        Sql = Sql & "and mteCodEmpresa = filCodEmpresa "
        Sql = Sql & "and mteNroFilial = filNroFilial "
        Sql = Sql & "and sdeCodPessoa = pesCodPessoa "
        Sql = Sql & "and sdeCodPessoa = pfiCodPessoa "
        Sql = Sql & "and sdeCodPessoa = pfuCodPessoa "
        Sql = Sql & "and sdeCodPessoa = pffCodPessoa "
        Sql = Sql & "and pffCodHorario = H.CodHorario "
        ' Replace doubles each apostrophe so a company code that contains a quote stays inside the
        ' SQL string literal.
        Sql = Sql & "and H.CodEmpresa ='" & Replace(P_EmpHorar, "'", "''") & "'"
        Sql = Sql & "and H.CodEmpresa=GH.CodEmpresa "
        Sql = Sql & "and H.CodGrupo=GH.CodGrupo "
        Sql = Sql & "and pffCodCargo = C.CodCargo "
        Sql = Sql & "and C.CodEmpresa ='" & Replace(P_EmpCargo, "'", "''") & "'"
        Sql = Sql & "and sdeCodEmpresa ='" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
        ' Rows come out in name order, then person code, so the printed forms follow the same
        ' order.
        Sql = Sql & "ORDER BY mteNomeExtenso,mteCodPessoa"

        rLiNew = CR77LibLogin.HSIS.BDConexao.Execute(Sql, , 0)

        ' An empty result skips the loop entirely: the batch still runs, but the file it receives
        ' is empty.
        Do Until rLiNew.EOF

            wRetExec = fImpLinha(Space(10) & "Matricula: " & rLiNew.Fields("mteNroMatrExterno").Value & Space(5) & "Lotacao: " & rLiNew.Fields("pfuCodLotacao").Value, 1)
            wRetExec = fImpLinha("", 7)


            wRetExec = fImpLinha(Space(10) & fEspaceja(CR77Lib.oLib.CR_fEliminaAcentos(rLiNew.Fields("pesNomeExtenso").Value, False)), 1)

            wRetExec = fImpLinha("", 2)

            ' Nullable fields start as spaces of the field's width, so a null value prints as a
            ' blank area instead of raising an error on concatenation.
            wNomemae = Space(40)
            If Not IsDBNull(rLiNew.Fields("pfiNomeMae").Value) Then wNomemae = rLiNew.Fields("pfiNomeMae").Value

            wRetExec = fImpLinha(Space(10) & fEspaceja(CR77Lib.oLib.CR_fEliminaAcentos(wNomemae, False)), 1)
            wRetExec = fImpLinha("", 2)

            wCGC = Space(30)
            wCodServ = Space(10)

            If Not IsDBNull(rLiNew.Fields("pesEndRua").Value) Then wLogr = CR77Lib.oModObj.CR_fGetCodPteCarac("TPLOGRAD", "" & rLiNew.Fields("PESESEndTpLogradouro").Value, 0) & (" " & rLiNew.Fields("pesEndRua").Value)

            If Not IsDBNull(rLiNew.Fields("pesEndNumero").Value) Then wNumero = rLiNew.Fields("pesEndNumero").Value

            wFone = Space(10)

            If Not IsDBNull(rLiNew.Fields("pesTelefone").Value) Then wFone = rLiNew.Fields("pesTelefone").Value

            ' Each loop removes every occurrence of one separator character. For example, "(11)
            ' 5555-1234" becomes "11 55551234" once the brackets and dash are gone.
            Do While InStr(wFone, "(") <> 0
                wPos = InStr(wFone, "(")
                wFone = Mid(wFone, 1, wPos - 1) & Mid(wFone, wPos + 1, Len6(wFone))
            Loop

            Do While InStr(wFone, ")") <> 0
                wPos = InStr(wFone, ")")
                wFone = Mid(wFone, 1, wPos - 1) & Mid(wFone, wPos + 1, Len6(wFone))
            Loop

            Do While InStr(wFone, ".") <> 0
                wPos = InStr(wFone, ".")
                wFone = Mid(wFone, 1, wPos - 1) & Mid(wFone, wPos + 1, Len6(wFone))
            Loop

            Do While InStr(wFone, "-") <> 0
                wPos = InStr(wFone, "-")
                wFone = Mid(wFone, 1, wPos - 1) & Mid(wFone, wPos + 1, Len6(wFone))
            Loop

            Do While InStr(wFone, "/") <> 0
                wPos = InStr(wFone, "/")
                wFone = Mid(wFone, 1, wPos - 1) & Mid(wFone, wPos + 1, Len6(wFone))
            Loop

            Do While InStr(wFone, "\") <> 0
                wPos = InStr(wFone, "\")
                wFone = Mid(wFone, 1, wPos - 1) & Mid(wFone, wPos + 1, Len6(wFone))
            Loop

            ' Val skips blanks and stops at the first non-numeric character, and the Double result
            ' is converted back to a string under Option Strict Off. So "11 55551234" becomes
            ' "1155551234", and leading zeros are dropped ("011" becomes "11").
            wFone = Val(wFone)

            ' An all-blank or null phone becomes Val 0, which is then cleared so that no literal
            ' zero is printed.
            If wFone = "0" Then wFone = ""

            wComplem = Space(16)

            If Not IsDBNull(rLiNew.Fields("pesEndComplem").Value) Then wComplem = rLiNew.Fields("pesEndComplem").Value


            wCEP = Space(8)
            If Not IsDBNull(rLiNew.Fields("pesEndCEP").Value) Then wCEP = rLiNew.Fields("pesEndCEP").Value

            wEstado = Space(2)
            If Not IsDBNull(rLiNew.Fields("pesEndEstado").Value) Then wEstado = rLiNew.Fields("pesEndEstado").Value

            ' Both branches advance the same amount: 1+2+1+2 when checked and 3+3 when unchecked.
            ' Turning the address off therefore does not move the lines below it.
            If ChkSelCmp(1).Value = VBRUN.CheckBoxConstants.vbChecked Then
                wRetExec = fImpLinha(Space(10) & fEspaceja(CR77Lib.oLib.CR_fEliminaAcentos(CR77Lib.oModObj.CR_fGetCodPteCarac("TPLOGRAD", "" & rLiNew.Fields("PESESEndTpLogradouro").Value, 0) & " " & rLiNew.Fields("pesEndRua").Value & " " & rLiNew.Fields("pesEndNumero").Value, False)), 1)
                wRetExec = fImpLinha("", 2)

                ' The complement is padded and then cut to exactly 16 characters. The CEP is split
                ' into its first five and last three characters, so "01310100" prints as "01310"
                ' and "100".
                wRetExec = fImpLinha(Space(10) & fEspaceja(Strings.Left(CR77Lib.oLib.CR_fEliminaAcentos(wComplem, False) & Space(16), 16)) & Space(3) & fEspaceja(Strings.Left(wCEP, 5)) & Space(3) & fEspaceja(Strings.Right(wCEP, 3)) & Space(3) & fEspaceja(wEstado) & Space(3) & fEspaceja(Strings.Left(wFone, 10)), 1)
                wRetExec = fImpLinha("", 2)
            Else
                wRetExec = fImpLinha("", 3)
                wRetExec = fImpLinha("", 3)
            End If

            wPis = Space(11)

            If Not IsDBNull(rLiNew.Fields("pfiPISNumeroDigito").Value) Then wPis = rLiNew.Fields("pfiPISNumeroDigito").Value

            ' The CTPS number is later left-padded with zeros to 7 characters, so "12345" prints
            ' "0012345". A null value stays at seven spaces, because the padded string's last
            ' seven characters are those spaces. The series is handled the same way at width 3.
            wCtps = Space(7)

            If Not IsDBNull(rLiNew.Fields("pfiCTPSNumero").Value) Then wCtps = rLiNew.Fields("pfiCTPSNumero").Value

            wSerieCtps = Space(3)

            If Not IsDBNull(rLiNew.Fields("pfiCTPSSerie").Value) Then wSerieCtps = rLiNew.Fields("pfiCTPSSerie").Value

            wEstCtps = Space(2)

            If Not IsDBNull(rLiNew.Fields("pfiCTPSEstado").Value) Then wEstCtps = rLiNew.Fields("pfiCTPSEstado").Value


            wCpfcpl = Space(11)

            If Not IsDBNull(rLiNew.Fields("pfiCPFNumeroDigito").Value) Then wCpfcpl = rLiNew.Fields("pfiCPFNumeroDigito").Value

            'imprimindo Pis e Ctps

            wRetExec = fImpLinha(Space(10) & fEspaceja(wPis) & Space(7) & fEspaceja(Strings.Right("0000000" & wCtps, 7)) & Space(1) & fEspaceja(Strings.Right("000" & wSerieCtps, 3)) & Space(1) & fEspaceja(wEstCtps) & Space(7) & fEspaceja(wCpfcpl), 1)


            wRetExec = fImpLinha("", 1)


            ' The edit mask is fetched with code 4 when empTipoEmpresa is 1 and with code 5
            ' otherwise. A positive return shows a message, closes the file and recordset, and
            ' leaves without running the print batch, so a partial file stays on disk.
            If rLiNew.Fields("empTipoEmpresa").Value = 1 Then

                If CR77Lib.oModObj.CR_fGetMascEdicao(4, "global", CgcMask, CgcFormat) > 0 Then
                    CR77Lib.oErr.CR_Msg(30, 16, "Crítica")
                    FileClose6(Arquivo)
                    rLiNew.Close()
                    Exit Sub
                End If

                ' CgcFormat is used as the Format6 pattern for the full CGC number. Otherwise it
                ' is used for the CEI number.
                wCalcCgcPrev = Format6(rLiNew.Fields("filCGCCompleto").Value, CgcFormat)
            Else

                If CR77Lib.oModObj.CR_fGetMascEdicao(5, "global", CgcMask, CgcFormat) > 0 Then
                    CR77Lib.oErr.CR_Msg(30, 16, "Crítica")
                    FileClose6(Arquivo)
                    rLiNew.Close()
                    Exit Sub
                End If

                wCalcCgcPrev = Format6(rLiNew.Fields("filCEINumero").Value, CgcFormat)
            End If


            ' Control bytes 15 and 18 (ASCII SI and DC2) bracket the text passed through
            ' fCentraliza. This employer block is printed only when ChkSelCmp(0) is checked.
            If rLiNew.Fields("empTipoEmpresa").Value = 1 Then
                wRetExec = fImpLinha(Space(66) & If(ChkSelCmp(0).Value <> VBRUN.CheckBoxConstants.vbChecked, "", Chr(15) & fCentraliza(wCalcCgcPrev) & Chr(18)), 1)
            Else
                wRetExec = fImpLinha(Space(66) & If(ChkSelCmp(0).Value <> VBRUN.CheckBoxConstants.vbChecked, "", Chr(15) & fCentraliza(wCalcCgcPrev) & Chr(18)), 1)
            End If

            ' "S" in P_sParEmp500, compared in any letter case, selects the branch name. Any other
            ' value selects the company's legal name. The same name is reused in the optional
            ' block further down.
            If UCase(P_sParEmp500) <> "S" Then
                wRazEmpr = rLiNew.Fields("empRazaoSocial").Value
            Else
                wRazEmpr = rLiNew.Fields("filNomeFilial").Value
            End If

            If rLiNew.Fields("empTipoEmpresa").Value = 1 Then
                wRetExec = fImpLinha(Space(10) & Space(10) & rLiNew.Fields("empTipoEmpresa").Value & Space(3) & fEspaceja(rLiNew.Fields("filCGCCompleto").Value) & Space(4) & fEspaceja(cod_ativ) & Space(2) & (If(ChkSelCmp(0).Value <> VBRUN.CheckBoxConstants.vbChecked, "", Chr(15) & fCentraliza(CR77Lib.oLib.CR_fEliminaAcentos(wRazEmpr, False)) & Chr(18))), 1)
            Else
                ' When the type is not 1, the CEI number is prefixed with five zeros and its last
                ' 14 characters are kept. For example, "123456789012" becomes "00123456789012".
                wRetExec = fImpLinha(Space(10) & Space(10) & rLiNew.Fields("empTipoEmpresa").Value & Space(3) & fEspaceja(Strings.Right("00000" & rLiNew.Fields("filCEINumero").Value, 14)) & Space(4) & fEspaceja(cod_ativ) & Space(2) & (If(ChkSelCmp(0).Value <> VBRUN.CheckBoxConstants.vbChecked, "", Chr(15) & fCentraliza(CR77Lib.oLib.CR_fEliminaAcentos(wRazEmpr, False)) & Chr(18))), 1)
            End If


            ' The branch address line joins the street-type text, street, number and complement,
            ' each trimmed, so null columns add nothing but their separating spaces.
            wTextoLinha = CR77Lib.oLib.CR_fEliminaAcentos(CR77Lib.oLib.CR_fCheckTexto(CR77Lib.oModObj.CR_fGetCodPteCarac("TPLOGRAD", "" & rLiNew.Fields("filCodTipoLogradouro").Value, 0) & " " & Trim("" & rLiNew.Fields("filEndRua").Value)), False) & " " & Trim("" & rLiNew.Fields("filEndNumero").Value) & " " & Trim("" & rLiNew.Fields("filEndComplem").Value)

            wRetExec = fImpLinha(If(ChkSelCmp(0).Value <> VBRUN.CheckBoxConstants.vbChecked, "", Space(66) & Chr(15) & fCentraliza(wTextoLinha) & Chr(18)), 1)

            wTextoLinha = CR77Lib.oLib.CR_fEliminaAcentos(CR77Lib.oLib.CR_fCheckTexto(Trim("" & rLiNew.Fields("filEndBairro").Value)), False) & " CEP " & Format6(rLiNew.Fields("filEndCEP").Value, "#####-###")

            wRetExec = fImpLinha(If(ChkSelCmp(0).Value <> VBRUN.CheckBoxConstants.vbChecked, "", Space(66) & Chr(15) & fCentraliza(wTextoLinha) & Chr(18)), 1)


            wCargo = Space(5)
            If Not IsDBNull(rLiNew.Fields("CodCBO").Value) Then wCargo = rLiNew.Fields("CodCBO").Value

            wSal = Space(30)
            If Not IsDBNull(rLiNew.Fields("Denominacao").Value) Then
                wSal = rLiNew.Fields("Denominacao").Value
                If Len6(wSal) > 40 Then
                    wSal = Strings.Left(rLiNew.Fields("Denominacao").Value, 40)
                End If
            End If

            wTextoLinha = CR77Lib.oLib.CR_fEliminaAcentos(CR77Lib.oLib.CR_fCheckTexto(Trim("" & rLiNew.Fields("filEndCidade").Value)), False) & " - " & rLiNew.Fields("filEndEstado").Value

            ' The CBO code prints as its first five characters and then, three spaces later, its
            ' last character. For example, "521110" gives "52111" and "0".
            wRetExec = fImpLinha(Space(10) & (fEspaceja(Strings.Left(wCargo, 5)) & Space(3) & Strings.Right(wCargo, 1) & Space(2) & CR77Lib.oLib.CR_fEliminaAcentos(wSal, False) & Space(42 - Len6(wSal))) & If(ChkSelCmp(0).Value <> VBRUN.CheckBoxConstants.vbChecked, "", Chr(15) & fCentraliza(wTextoLinha) & Chr(18)), 1)


            wRetExec = fImpLinha("", 4)


            ' The education codes 10 to 45 map to 1 to 7, code 50 maps to 8, and codes 55, 60, 65
            ' and 75 all map to 9. Any other value, including null, leaves a single space so the
            ' column width does not change.
            wComp = " "
            Select Case rLiNew.Fields("pfiGrauInstrucao").Value
                Case "10"
                    wComp = "1"
                Case "20"
                    wComp = "2"
                Case "25"
                    wComp = "3"
                Case "30"
                    wComp = "4"
                Case "35"
                    wComp = "5"
                Case "40"
                    wComp = "6"
                Case "45"
                    wComp = "7"
                Case "50"
                    wComp = "8"
                Case "55"
                    wComp = "9"
                Case "60"
                    wComp = "9"
                Case "65"
                    wComp = "9"
                Case "75"
                    wComp = "9"
            End Select

            ' Each date prints as a two-digit day, a two-digit month and the last two digits of
            ' the year. For example, 5 March 2001 gives "05", "03" and "01". A sex value of 0
            ' prints 2, and any other value prints 1. The weekly hours are truncated by Int.
            wRetExec = fImpLinha((Space(9) & fEspaceja(Strings.Right("00" & CStr(DateAndTime.Day(rLiNew.Fields("pfuDtInicioContrato").Value)), 2)) & Space(1) & fEspaceja(Strings.Right("00" & CStr(Month(rLiNew.Fields("pfuDtInicioContrato").Value)), 2)) & Space(1) & fEspaceja(Strings.Right(CStr(Year(rLiNew.Fields("pfuDtInicioContrato").Value)), 2)) & Space(6) & fEspaceja(Strings.Right("00" & CStr(DateAndTime.Day(rLiNew.Fields("pffDtRescisao").Value)), 2)) & Space(1) & fEspaceja(Strings.Right("00" & CStr(Month(rLiNew.Fields("pffDtRescisao").Value)), 2)) & Space(1) & fEspaceja(Strings.Right(CStr(Year(rLiNew.Fields("pffDtRescisao").Value)), 2)) & Space(14) & (If(rLiNew.Fields("pfiSexo").Value <> 0, 1, 2)) & Space(9) & wComp & Space(6) & fEspaceja(Strings.Right("00" & CStr(DateAndTime.Day(rLiNew.Fields("pfiDataNascim").Value)), 2)) & Space(1) & fEspaceja(Strings.Right("00" & CStr(Month(rLiNew.Fields("pfiDataNascim").Value)), 2)) & Space(1) & fEspaceja(Strings.Right(CStr(Year(rLiNew.Fields("pfiDataNascim").Value)), 2)) & Space(5) & fEspaceja(Int(rLiNew.Fields("CHSemanal").Value))), 1)

            wRetExec = fImpLinha("", 2)


            ' Each salary value is split into its first eight and last two characters. This gives
            ' the intended split only when the stored text is ten characters long, for example
            ' "0000123456" prints "00001234" and "56".
            wRetExec = fImpLinha(Space(9) & fEspaceja(rLiNew.Fields("sdeApMes").Value) & Space(2) & fEspaceja(Strings.Left(rLiNew.Fields("sdeApSal").Value, 8)) & Space(1) & fEspaceja(Strings.Right(rLiNew.Fields("sdeApSal").Value, 2)) & Space(5) & fEspaceja(rLiNew.Fields("sdePeMes").Value) & Space(2) & fEspaceja(Strings.Left(rLiNew.Fields("sdePeSal").Value, 8)) & Space(1) & fEspaceja(Strings.Right(rLiNew.Fields("sdePeSal").Value, 2)) & Space(4) & fEspaceja(rLiNew.Fields("sdeUlMes").Value) & Space(2) & fEspaceja(Strings.Left(rLiNew.Fields("sdeUlSal").Value, 8)) & Space(1) & fEspaceja(Strings.Right(rLiNew.Fields("sdeUlSal").Value, 2)) & Space(2), 1)

            wRetExec = fImpLinha("", 2)

            ' A non-blank value typed in txQtdeMesUlt36 replaces the stored month count. The value
            ' is printed only when ChkSelCmp(4) is checked.
            If Trim(txQtdeMesUlt36.Text) = "" Then
                wNumMes = rLiNew.Fields("sdeUl36Meses").Value
            Else
                wNumMes = Trim(txQtdeMesUlt36.Text)
            End If

            ' The sum is first cut to its last ten characters and then split 8 and 2, so a longer
            ' value loses its leftmost characters.
            wRetExec = fImpLinha(Space(9) & fEspaceja(Strings.Left(Strings.Right(rLiNew.Fields("sdeSomaUltSal").Value, 10), 8)) & Space(1) & fEspaceja(Strings.Right(rLiNew.Fields("sdeSomaUltSal").Value, 2)) & Space(59) & (If(ChkSelCmp(4).Value <> VBRUN.CheckBoxConstants.vbChecked, "", fEspaceja(wNumMes))), 1)


            wRetExec = fImpLinha("", 2)

            ' An aviso value of exactly 1 prints 1, and any other value prints 2.
            wRetExec = fImpLinha(Space(10) & Space(18) & fEspaceja(rLiNew.Fields("sdeUl6Meses").Value) & Space(25) & If(rLiNew.Fields("pffAvisoIndenizado").Value = 1, 1, 2), 1)


            ' Checked gives 8+1 and unchecked gives 9. Checked ChkSelCmp(3) gives 4+1 and
            ' unchecked gives 5. The advances match, so the next form starts at the same offset.
            If ChkSelCmp(2).Value = VBRUN.CheckBoxConstants.vbChecked Then
                wRetExec = fImpLinha("", 8)
                wRetExec = fImpLinha(Space(66) & Chr(15) & fCentraliza(CR77Lib.oLib.CR_fEliminaAcentos(wRazEmpr, False)) & Chr(18), 1)
            Else
                wRetExec = fImpLinha("", 9)
            End If

            If ChkSelCmp(3).Value = VBRUN.CheckBoxConstants.vbChecked Then
                wRetExec = fImpLinha("", 4)
                wRetExec = fImpLinha(Space(10) & fEspaceja(wPis) & Space(5) & fEspaceja(Strings.Right("00" & CStr(DateAndTime.Day(rLiNew.Fields("pffDtRescisao").Value)), 2)) & Space(1) & fEspaceja(Strings.Right("00" & CStr(Month(rLiNew.Fields("pffDtRescisao").Value)), 2)) & Space(1) & fEspaceja(Strings.Right(CStr(Year(rLiNew.Fields("pffDtRescisao").Value)), 2)), 1)
            Else
                wRetExec = fImpLinha("", 5)
            End If

            ' This final advance runs after every form and moves output to the start of the next
            ' one.
            wRetExec = fImpLinha("", 23)

            rLiNew.MoveNext()
        Loop
        ' The recordset is closed only after the loop. An early exit or an error closes it through
        ' its own path.
        rLiNew.Close()

        ' The file must be closed before Shell, because the batch reads it as a separate process
        ' and Shell returns without waiting for it.
        FileClose6(Arquivo)

        wRetShell = Shell("imprime.bat """ & wRetArquivo & """", AppWinStyle.NormalFocus)
Trata_Fim:
		Exit Sub
Trata_Erro: 
		' Error 53 is reported as a printer message that shows Printer6.Port. Every other error
		' goes to the shared error routine, tagged "Impressão DOS".
		If Err.Number = 53 Then
			MsgBox6("Impressora não está on line ou não está conectada! Verifique-> " & VisualBasic6_Support.Printer6.Port, MsgBoxStyle.Critical)
		Else
			CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Impressão DOS")
		End If
		' Cleanup runs for every error, so neither the recordset nor the file handle stays open
		' after the method returns.
		CR77Lib.CR_ReleaseObject(rLiNew)
		FileClose6(Arquivo)
		Resume Trata_Fim
	End Sub
	
End Class
