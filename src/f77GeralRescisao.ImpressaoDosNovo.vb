' Writes one fixed-layout page per person of the logged-in company into a text file and hands that
' file to a batch script for printing. A single joined query gathers each person's personal data,
' work-card and tax numbers, employer and branch data, job code, contract and termination dates,
' weekly hours and salary figures. The loop walks the rows in query order, pads or replaces
' missing fields so each column stays put, and emits each line through fImpLinha. The order of the
' fImpLinha calls and their numeric arguments fixes where every field lands on the form, so moving
' or removing one shifts everything printed after it. The ChkSelCmp checkboxes and the months text
' box choose which optional blocks are printed.
Imports VBLibrary

Partial Friend Class f77GeralRescisao
    Inherits VB6Form
    Sub sImpressaoDosNovo()
        ' Any runtime error jumps to L1, which closes the file and, if it was opened, the
        ' recordset before leaving.
        On Error GoTo L1
        Dim sEnd As String = ""
        Dim sEndComplem As String = ""
        Dim sEndCEP As String = ""
        Dim sEndEstado As String = ""
        Dim sEndTelefone As String = ""
        Dim sNomeMae As String = ""
        Dim sPis As String = ""
        ' Reused both as the InStr position in the phone clean-up loops and as the discarded
        ' return value of fImpLinha.
        Dim s As Short
        Dim sCtpsNumero As String = ""
        Dim sCtpsSerie As String = ""
        Dim sCtpsEstado As String = ""
        Dim sAux As String = ""
        Dim sDenominacao As String = ""
        Dim sGrauInstrucao As String = ""
        Dim sCGC As String = ""
        Dim sCpfNumero As String = ""
        Dim sRazaoSocial As String = ""
        Dim sAvUlt36Meses As String = ""
        Dim sNomeArq As String = ""
        Dim sEndPeriodista As String
        Dim sEndLote As String
        Dim RSSQL As ADODB.Recordset
        ' Arquivo is a class-level file number; it is opened here and closed on every exit path,
        ' and the fImpLinha calls all run while it is open.
        Arquivo = VB6FileMethods.FreeFile6(0)
        ' The file name carries the station number formatted "0000#", so station 7 writes
        ' SgD00007.prn in the temp directory; each station has its own file, which Output mode
        ' truncates on every run.
        sNomeArq = CR77LibLogin.HSIS.DiretorioTemp & "SgD" & VB6Methods.Format6(CR77LibLogin.HSIS.NroEstacao, "0000#", 0, 0) & ".prn"
        VB6FileMethods.FileOpen6(Arquivo, sNomeArq,
            OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        ' Tables are joined in the WHERE clause on the person code; a person missing from any
        ' joined table, or lacking a schedule or job under the configured companies, produces no
        ' page.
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
        ' Company codes are embedded as literals with each single quote doubled so the value
        ' cannot end the SQL string early.
        Sql = Sql & "and H.CodEmpresa ='" & Replace(CR77Lib.P_EmpHorar, "'", "''") & "'"
        Sql = Sql & "and H.CodEmpresa=GH.CodEmpresa "
        Sql = Sql & "and H.CodGrupo=GH.CodGrupo "
        Sql = Sql & "and pffCodCargo = C.CodCargo "
        Sql = Sql & "and C.CodEmpresa ='" & Replace(CR77Lib.P_EmpCargo, "'", "''") & "'"
        Sql = Sql & "and sdeCodEmpresa ='" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
        ' Pages come out ordered by full name, with the person code breaking ties between equal
        ' names.
        Sql = Sql & "ORDER BY mteNomeExtenso,mteCodPessoa"
        RSSQL = CR77LibLogin.HSIS.BDConexao.Execute(Sql, , 0)
        ' One full page is written per row; an empty result leaves an empty file, which is still
        ' sent to the printer.
        Do While Not RSSQL.EOF
            s = fImpLinha(Space(5) & "Matricula: " & RSSQL.Fields("mteNroMatrExterno").Value & Space(5) & "Lotacao: " & RSSQL.Fields("pfuCodLotacao").Value, 1)
            s = fImpLinha("", 6)
            ' The name is cut to 38 characters before accents are removed and the text is spaced
            ' for the form.
            s = fImpLinha(Space(5) & fEspaceja(CR77Lib.oLib.CR_fEliminaAcentos(Strings.Left(RSSQL.Fields("pesNomeExtenso").Value, 38), False)), 1)
            s = fImpLinha("", 2)
            sNomeMae = Space(38)
            ' A missing mother's name becomes 38 spaces, so the printed line keeps the same width
            ' as a filled one.
            If Not IsDBNull(RSSQL.Fields("pfiNomeMae").Value) Then sNomeMae = Strings.Left(RSSQL.Fields("pfiNomeMae").Value, 38)
            s = fImpLinha(Space(5) & fEspaceja(CR77Lib.oLib.CR_fEliminaAcentos(sNomeMae, False)), 1)
            s = fImpLinha("", 2)
            sEndPeriodista = Space(30)
            sEndLote = Space(10)
            If Not IsDBNull(RSSQL.Fields("pesEndRua").Value) Then
                sEndPeriodista = CR77Lib.oModObj.CR_fGetCodPteCarac("TPLOGRAD", "" & RSSQL.Fields("PESESEndTpLogradouro").Value, 0) & " " & RSSQL.Fields("pesEndRua").Value
            End If
            If Not IsDBNull(RSSQL.Fields("pesEndNumero").Value) Then
                sEndLote = RSSQL.Fields("pesEndNumero").Value
            End If
            sEndTelefone = Space(10)
            If Not IsDBNull(RSSQL.Fields("pesTelefone").Value) Then
                sEndTelefone = RSSQL.Fields("pesTelefone").Value
            End If
            ' These six loops delete every "(", ")", ".", "-", "/" and "\" one at a time, so "(11)
            ' 3456-7890" becomes "11 34567890".
            Do While InStr(sEndTelefone, "(") <> 0
                s = InStr(sEndTelefone, "(")
                sEndTelefone = Mid(sEndTelefone, 1, s - 1) & Mid(sEndTelefone, s + 1, VB6Methods.Len6(sEndTelefone))
            Loop
            Do While InStr(sEndTelefone, ")") <> 0
                s = InStr(sEndTelefone, ")")
                sEndTelefone = Mid(sEndTelefone, 1, s - 1) & Mid(sEndTelefone, s + 1, VB6Methods.Len6(sEndTelefone))
            Loop
            Do While InStr(sEndTelefone, ".") <> 0
                s = InStr(sEndTelefone, ".")
                sEndTelefone = Mid(sEndTelefone, 1, s - 1) & Mid(sEndTelefone, s + 1, VB6Methods.Len6(sEndTelefone))
            Loop
            Do While InStr(sEndTelefone, "-") <> 0
                s = InStr(sEndTelefone, "-")
                sEndTelefone = Mid(sEndTelefone, 1, s - 1) & Mid(sEndTelefone, s + 1, VB6Methods.Len6(sEndTelefone))
            Loop
            Do While InStr(sEndTelefone, "/") <> 0
                s = InStr(sEndTelefone, "/")
                sEndTelefone = Mid(sEndTelefone, 1, s - 1) & Mid(sEndTelefone, s + 1, VB6Methods.Len6(sEndTelefone))
            Loop
            Do While InStr(sEndTelefone, "\") <> 0
                s = InStr(sEndTelefone, "\")
                sEndTelefone = Mid(sEndTelefone, 1, s - 1) & Mid(sEndTelefone, s + 1, VB6Methods.Len6(sEndTelefone))
            Loop
            ' Val ignores the remaining blanks and stops at the first other non-digit, so "11
            ' 34567890" becomes 1134567890, then the string "1134567890".
            sEndTelefone = Val(sEndTelefone)
            If sEndTelefone = "0" Then sEndTelefone = ""
            If Not IsDBNull(RSSQL.Fields("pesEndComplem").Value) Then
                sEndComplem = RSSQL.Fields("pesEndComplem").Value
            Else
                sEndComplem = Space(16)
            End If
            If Not IsDBNull(RSSQL.Fields("pesEndCEP").Value) Then
                sEndCEP = RSSQL.Fields("pesEndCEP").Value
            Else
                sEndCEP = Space(8)
            End If
            If Not IsDBNull(RSSQL.Fields("pesEndEstado").Value) Then
                sEndEstado = RSSQL.Fields("pesEndEstado").Value
            Else
                sEndEstado = Space(2)
            End If
            ' When the address box is unchecked, two blank calls take the place of the two address
            ' lines; the arguments total 6 in both branches (1+2+1+2 and 3+3), keeping later lines
            ' in place.
            If ChkSelCmp(1).Value = VBRUN.CheckBoxConstants.vbChecked Then
                s = fImpLinha(Space(5) & fEspaceja(CR77Lib.oLib.CR_fEliminaAcentos(Strings.Left(CR77Lib.oModObj.CR_fGetCodPteCarac("TPLOGRAD", "" & RSSQL.Fields("PESESEndTpLogradouro").Value, 0) & " " & RSSQL.Fields("pesEndRua").Value & " " & RSSQL.Fields("pesEndNumero").Value, 38), False)), 1)
                s = fImpLinha("", 2)
                s = fImpLinha(Space(5) & fEspaceja(Strings.Left(CR77Lib.oLib.CR_fEliminaAcentos(sEndComplem, False) & Space(14), 14)) & Space(3) & fEspaceja(Strings.Left(sEndCEP, 5)) & Space(3) & fEspaceja(Strings.Right(sEndCEP, 3)) & Space(3) & fEspaceja(sEndEstado) & Space(3) & fEspaceja(Strings.Left(sEndTelefone, 10)), 1)
                s = fImpLinha("", 2)
            Else
                s = fImpLinha("", 3)
                s = fImpLinha("", 3)
            End If
            ' Each missing document field is replaced by spaces of its printed width: 11 for PIS
            ' and CPF, 7, 3 and 2 for the work-card number, series and state.
            If Not IsDBNull(RSSQL.Fields("pfiPISNumeroDigito").Value) Then
                sPis = RSSQL.Fields("pfiPISNumeroDigito").Value
            Else
                sPis = Space(11)
            End If
            If Not IsDBNull(RSSQL.Fields("pfiCTPSNumero").Value) Then
                sCtpsNumero = RSSQL.Fields("pfiCTPSNumero").Value
            Else
                sCtpsNumero = Space(7)
            End If
            If Not IsDBNull(RSSQL.Fields("pfiCTPSSerie").Value) Then
                sCtpsSerie = RSSQL.Fields("pfiCTPSSerie").Value
            Else
                sCtpsSerie = Space(3)
            End If
            If Not IsDBNull(RSSQL.Fields("pfiCTPSEstado").Value) Then
                sCtpsEstado = RSSQL.Fields("pfiCTPSEstado").Value
            Else
                sCtpsEstado = Space(2)
            End If
            If Not IsDBNull(RSSQL.Fields("pfiCPFNumeroDigito").Value) Then
                sCpfNumero = RSSQL.Fields("pfiCPFNumeroDigito").Value
            Else
                sCpfNumero = Space(11)
            End If
            ' Work-card number and series are zero-padded on the left: "12345" prints as "0012345"
            ' and "12" as "012". A blank default stays blank, since Right("0000000" & 7 spaces, 7)
            ' is the 7 spaces.
            s = fImpLinha(Space(5) & fEspaceja(sPis) & Space(5) & fEspaceja(Strings.Right("0000000" & sCtpsNumero, 7)) & Space(1) & fEspaceja(Strings.Right("000" & sCtpsSerie, 3)) & Space(1) & fEspaceja(sCtpsEstado) & Space(5) & fEspaceja(sCpfNumero), 1)
            s = fImpLinha("", 1)
            ' Company type 1 prints the branch tax number with edit mask 4; any other type prints
            ' the CEI number with mask 5.
            If RSSQL.Fields("empTipoEmpresa").Value = 1 Then
                ' A positive result from the mask lookup shows a message, closes the file and
                ' recordset, and leaves without printing the partial file.
                If CR77Lib.oModObj.CR_fGetMascEdicao(4, "global", CgcMask, CgcFormat) > 0 Then
                    CR77Lib.oErr.CR_Msg(30, 16, "Crítica")
                    VB6FileMethods.FileClose6(Arquivo)
                    RSSQL.Close()
                    Exit Sub
                End If
                sCGC = VB6Methods.Format6(RSSQL.Fields("filCGCCompleto").Value, CgcFormat, 0, 0)
            Else
                If CR77Lib.oModObj.CR_fGetMascEdicao(5, "global", CgcMask, CgcFormat) > 0 Then
                    CR77Lib.oErr.CR_Msg(30, 16, "Crítica")
                    VB6FileMethods.FileClose6(Arquivo)
                    RSSQL.Close()
                    Exit Sub
                End If
                sCGC = VB6Methods.Format6(RSSQL.Fields("filCEINumero").Value, CgcFormat, 0, 0)
            End If
            If RSSQL.Fields("empTipoEmpresa").Value = 1 Then
                ' The branch number, bracketed by control characters 15 (SI) and 18 (DC2), is
                ' printed in the right-hand block only when ChkSelCmp(0) is checked; otherwise the
                ' line holds only the 60 spaces.
                s = fImpLinha(Space(60) & If(Me.ChkSelCmp(0).Value <> VBRUN.CheckBoxConstants.vbChecked, "", Chr(15) & fCentraliza(sCGC) & Chr(18)), 1)
            Else
                s = fImpLinha(Space(60) & If(Me.ChkSelCmp(0).Value <> VBRUN.CheckBoxConstants.vbChecked, "", Chr(15) & fCentraliza(sCGC) & Chr(18)), 1)
            End If
            ' Parameter P_sParEmp500 set to "S" (any case) prints the branch name instead of the
            ' company's legal name, here and in the signature block below.
            sRazaoSocial = If(UCase(CRObsoletas.P_sParEmp500) = "S", RSSQL.Fields("filNomeFilial").Value, RSSQL.Fields("empRazaoSocial").Value)
            If RSSQL.Fields("empTipoEmpresa").Value = 1 Then
                s = fImpLinha(Space(5) & Space(8) & RSSQL.Fields("empTipoEmpresa").Value & Space(4) & fEspaceja(RSSQL.Fields("filCGCCompleto").Value) & Space(4) & fEspaceja(cod_ativ) & Space(2) & If(Me.ChkSelCmp(0).Value <> VBRUN.CheckBoxConstants.vbChecked, "", Chr(15) & fCentraliza(CR77Lib.oLib.CR_fEliminaAcentos(sRazaoSocial, False)) & Chr(18)), 1)
            Else
                ' The CEI is prefixed with five zeros and the last 14 characters kept:
                ' "123456789012" becomes "00123456789012".
                s = fImpLinha(Space(5) & Space(8) & RSSQL.Fields("empTipoEmpresa").Value & Space(4) & fEspaceja(Strings.Right("00000" & RSSQL.Fields("filCEINumero").Value, 14)) & Space(4) & fEspaceja(cod_ativ) & Space(2) & If(Me.ChkSelCmp(0).Value <> VBRUN.CheckBoxConstants.vbChecked, "", Chr(15) & fCentraliza(CR77Lib.oLib.CR_fEliminaAcentos(sRazaoSocial, False)) & Chr(18)), 1)
            End If
            ' The branch address is built as street type, street, number and complement, and
            ' printed in the right-hand block only when ChkSelCmp(0) is checked.
            sEnd = CR77Lib.oLib.CR_fEliminaAcentos(CR77Lib.oLib.CR_fCheckTexto(CR77Lib.oModObj.CR_fGetCodPteCarac("TPLOGRAD", "" & RSSQL.Fields("filCodTipoLogradouro").Value, 0) & " " & Trim("" & RSSQL.Fields("filEndRua").Value)), False) & " " & Trim("" & RSSQL.Fields("filEndNumero").Value) & " " & Trim("" & RSSQL.Fields("filEndComplem").Value)
            s = fImpLinha(If(Me.ChkSelCmp(0).Value <> VBRUN.CheckBoxConstants.vbChecked, "", Space(61) & Chr(15) & fCentraliza(sEnd) & Chr(18)), 1)
            ' The branch CEP is formatted with a hyphen after its fifth digit and appended to the
            ' district.
            sEnd = CR77Lib.oLib.CR_fEliminaAcentos(CR77Lib.oLib.CR_fCheckTexto(Trim("" & RSSQL.Fields("filEndBairro").Value)), False) & " " & "CEP " & VB6Methods.Format6(RSSQL.Fields("filEndCEP").Value, "#####-###", 0, 0)
            s = fImpLinha(If(Me.ChkSelCmp(0).Value <> VBRUN.CheckBoxConstants.vbChecked, "", Space(61) & Chr(15) & fCentraliza(sEnd) & Chr(18)), 1)
            ' The job code is printed as its first five characters, " - ", then its last
            ' character: "252105" prints as "25210 - 5". Six spaces stand in when it is missing.
            sAux = Space(6)
            If Not IsDBNull(RSSQL.Fields("CodCBO").Value) Then
                sAux = RSSQL.Fields("CodCBO").Value
            End If
            ' A missing job title becomes 30 spaces; a longer one is cut to 38 characters.
            sDenominacao = Space(30)
            If Not IsDBNull(RSSQL.Fields("Denominacao").Value) Then
                sDenominacao = RSSQL.Fields("Denominacao").Value
                If VB6Methods.Len6(sDenominacao) > 38 Then
                    sDenominacao = Strings.Left(RSSQL.Fields("Denominacao").Value, 38)
                End If
            End If
            sEnd = CR77Lib.oLib.CR_fEliminaAcentos(CR77Lib.oLib.CR_fCheckTexto(Trim("" & RSSQL.Fields("filEndCidade").Value)), False) & " - " & RSSQL.Fields("filEndEstado").Value
            ' Space(41 - length) pads the title so the city block starts at the same column; a
            ' 38-character title gets 3 spaces and the blank default gets 11.
            s = fImpLinha(Space(5) & fEspaceja(Strings.Left(sAux, 5)) & " - " & Strings.Right(sAux, 1) & Space(2) & CR77Lib.oLib.CR_fEliminaAcentos(sDenominacao, False) & Space(41 - VB6Methods.Len6(sDenominacao)) & If(Me.ChkSelCmp(0).Value <> VBRUN.CheckBoxConstants.vbChecked, "", Chr(15) & fCentraliza(sEnd) & Chr(18)), 1)
            s = fImpLinha("", 5)
            sGrauInstrucao = " "
            ' Schooling codes 10 to 50 map to digits 1 to 8; 55, 60, 65 and 75 all map to 9; any
            ' other value leaves a single space.
            Select Case RSSQL.Fields("pfiGrauInstrucao").Value
                Case "10"
                    sGrauInstrucao = "1"
                Case "20"
                    sGrauInstrucao = "2"
                Case "25"
                    sGrauInstrucao = "3"
                Case "30"
                    sGrauInstrucao = "4"
                Case "35"
                    sGrauInstrucao = "5"
                Case "40"
                    sGrauInstrucao = "6"
                Case "45"
                    sGrauInstrucao = "7"
                Case "50"
                    sGrauInstrucao = "8"
                Case "55"
                    sGrauInstrucao = "9"
                Case "60"
                    sGrauInstrucao = "9"
                Case "65"
                    sGrauInstrucao = "9"
                Case "75"
                    sGrauInstrucao = "9"
            End Select
            ' Each date prints as two-digit day, month and the last two digits of the year. Sex 0
            ' prints 2 and any other value 1, and weekly hours are truncated to a whole number by
            ' Int.
            s = fImpLinha(Space(5) & fEspaceja(Strings.Right("00" & DateAndTime.Day(RSSQL.Fields("pfuDtInicioContrato").Value), 2)) & Space(1) & fEspaceja(Strings.Right("00" & Month(RSSQL.Fields("pfuDtInicioContrato").Value), 2)) & Space(1) & fEspaceja(Strings.Right(Year(RSSQL.Fields("pfuDtInicioContrato").Value), 2)) & Space(4) & fEspaceja(Strings.Right("00" & DateAndTime.Day(RSSQL.Fields("pffDtRescisao").Value), 2)) & Space(1) & fEspaceja(Strings.Right("00" & Month(RSSQL.Fields("pffDtRescisao").Value), 2)) & Space(1) & fEspaceja(Strings.Right(Year(RSSQL.Fields("pffDtRescisao").Value), 2)) & Space(12) & If(RSSQL.Fields("pfiSexo").Value = 0, 2, 1) & Space(11) & sGrauInstrucao & Space(4) & fEspaceja(Strings.Right("00" & DateAndTime.Day(RSSQL.Fields("pfiDataNascim").Value), 2)) & Space(1) & fEspaceja(Strings.Right("00" & Month(RSSQL.Fields("pfiDataNascim").Value), 2)) & Space(1) & fEspaceja(Strings.Right(Year(RSSQL.Fields("pfiDataNascim").Value), 2)) & Space(4) & fEspaceja(Int(RSSQL.Fields("CHSemanal").Value)), 1)
            s = fImpLinha("", 2)
            ' Each salary value is split into its first 8 and last 2 characters, printed with a
            ' space between them.
            s = fImpLinha(Space(5) & fEspaceja(RSSQL.Fields("sdeApMes").Value) & Space(2) & fEspaceja(Strings.Left(RSSQL.Fields("sdeApSal").Value, 8)) & Space(1) & fEspaceja(Strings.Right(RSSQL.Fields("sdeApSal").Value, 2)) & Space(1) & fEspaceja(RSSQL.Fields("sdePeMes").Value) & Space(2) & fEspaceja(Strings.Left(RSSQL.Fields("sdePeSal").Value, 8)) & Space(1) & fEspaceja(Strings.Right(RSSQL.Fields("sdePeSal").Value, 2)) & Space(2) & fEspaceja(RSSQL.Fields("sdeUlMes").Value) & Space(2) & fEspaceja(Strings.Left(RSSQL.Fields("sdeUlSal").Value, 8)) & Space(1) & fEspaceja(Strings.Right(RSSQL.Fields("sdeUlSal").Value, 2)) & Space(2), 1)
            s = fImpLinha("", 2)
            ' A value typed in the months box overrides the stored 36-month figure for every page
            ' of this run.
            If Trim(Me.txQtdeMesUlt36.Text) = "" Then
                sAvUlt36Meses = RSSQL.Fields("sdeUl36Meses").Value
            Else
                sAvUlt36Meses = Trim(Me.txQtdeMesUlt36.Text)
            End If
            ' The salary sum keeps its last 10 characters, split into 8 and 2: "0000123456" prints
            ' as "00001234" and "56". The 36-month figure appears only when ChkSelCmp(4) is
            ' checked.
            s = fImpLinha(Space(5) & fEspaceja(Strings.Left(Strings.Right(RSSQL.Fields("sdeSomaUltSal").Value, 10), 8)) & Space(1) & fEspaceja(Strings.Right(RSSQL.Fields("sdeSomaUltSal").Value, 2)) & Space(53) & If(ChkSelCmp(4).Value = VBRUN.CheckBoxConstants.vbChecked, fEspaceja(sAvUlt36Meses), ""), 1)
            s = fImpLinha("", 2)
            ' Indemnified notice stored as 1 prints 1; any other value prints 2.
            s = fImpLinha(Space(5) & Space(20) & fEspaceja(RSSQL.Fields("sdeUl6Meses").Value) & Space(18) & If(RSSQL.Fields("pffAvisoIndenizado").Value = 1, 1, 2), 1)
            ' The blank-line arguments in both branches add up to the same total (8 + 1 = 9), so
            ' the blocks below stay in the same place whether or not the company name is printed.
            If ChkSelCmp(2).Value = VBRUN.CheckBoxConstants.vbChecked Then
                s = fImpLinha("", 8)
                s = fImpLinha(Space(58) & Chr(15) & fCentraliza(CR77Lib.oLib.CR_fEliminaAcentos(sRazaoSocial, False)) & Chr(18), 1)
            Else
                s = fImpLinha("", 9)
            End If
            ' Same balance as above: 3 + 1 when the PIS and termination date are printed, 4 when
            ' they are not.
            If ChkSelCmp(3).Value = VBRUN.CheckBoxConstants.vbChecked Then
                s = fImpLinha("", 3)
                s = fImpLinha(Space(5) & fEspaceja(sPis) & Space(5) & fEspaceja(Strings.Right("00" & DateAndTime.Day(RSSQL.Fields("pffDtRescisao").Value), 2)) & Space(1) & fEspaceja(Strings.Right("00" & Month(RSSQL.Fields("pffDtRescisao").Value), 2)) & Space(1) & fEspaceja(Strings.Right(Year(RSSQL.Fields("pffDtRescisao").Value), 2)), 1)
            Else
                s = fImpLinha("", 4)
            End If
            ' Closes each person's page before moving to the next row.
            s = fImpLinha(" ", 18)
            RSSQL.MoveNext()
        Loop
        ' The file is closed before the script runs, so all written lines are in it when
        ' imprime.bat reads it.
        VB6FileMethods.FileClose6(Arquivo)
        ' The file name is wrapped in quotes so a temp directory containing spaces reaches the
        ' script as one argument.
        Shell("imprime.bat """ & sNomeArq & """", AppWinStyle.NormalFocus)
L0: Exit Sub
' Error 53 is reported as an offline or disconnected printer, showing the printer port; every
' other error goes to the shared error handler.
L1: If Err.Number <> 53 Then
            CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Impressão DOS")
        Else
            VB6Methods.MsgBox6("Impressora não está on line ou não está conectada! Verifique-> " & VisualBasic6_Support.Printer6.Port, vbOKOnly + vbCritical, Nothing)
        End If
        ' Cleanup runs for every trapped error; the Nothing check covers errors raised before the
        ' query returned a recordset.
        VB6FileMethods.FileClose6(Arquivo)
        If Not RSSQL Is Nothing Then RSSQL.Close()
        Resume L0
    End Sub

End Class
