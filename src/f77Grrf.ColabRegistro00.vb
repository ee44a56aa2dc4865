' Builds two things. The first is the list of people for the given competence, limited to the
' checked sheets in grCot and, optionally, to the areas selected in lstArea. The second is the
' fixed-width "00" header line, which is saved through oGrrf. sCarregaColab first checks txeCompet
' and lsDtCompet. It then fills the vt* arrays from the grid and the list, builds one SQL query
' from them and loads the results into the checked list box it receives. fGeraReg00 takes its
' responsible and address data from a branch named by global parameter 77 when one is set, and
' from form-level fields such as tipo_inscr, rua and contato otherwise. It then builds Reg00Tx and
' stores it split into two parts.
Imports ADODB
Imports VBLibrary

Partial Friend Class f77Grrf
    Inherits VBLibrary.VB6Form

#Region "Controls"
#End Region

#Region "Tabela Temporária"
    '- Declaração da tabela temporária
    '- Lotação

    '- Variáveis auxiliares
#End Region

    'Variaveis auxiliares

    Private Sub sCarregaColab(ByRef pLstColab As VBLibrary.VB6CheckedListBox)

        ' Obtem receives the return of the message and error routines; in the handler its value 5
        ' decides whether to continue at the next statement.
        Dim Obtem As Short
        Dim vMsgErr As String = ""

        ' Any runtime error jumps to TrataErro, which either resumes after the failing statement
        ' or goes to the cleanup at Sair.
        On Error GoTo TrataErro

        Dim i As Short
        Dim w As Short

        Dim Achou As Boolean

        Dim prcNro As Short
        Dim ptpFol As Short

        Dim vNr As Short

        Dim PosAux As Short
        Dim ValIni As Short
        Dim ValSal As Short
        Dim oAdoAux As ADODB.Recordset
        Dim iTotLinhas As Short


        ' The text box is only checked for being empty. The range checks read lsDtCompet as four
        ' year digits first and two month digits last.
        If Trim(txeCompet.Text) = "" Then
            Obtem = CR77Lib.oErr.CR_Msg(130, vbCritical, "Crítica")
            SSTab1.Tab = 0
            txeCompet.SetFocus()
            Exit Sub
        Else
            ' Val of a non-numeric prefix is 0, so it fails the 1900..9999 test. The month test
            ' compares two-character strings, so "00" and "13" are rejected and "07" passes.
            If Val(Strings.Left(lsDtCompet, 4)) < 1900 Or Val(Strings.Left(lsDtCompet, 4)) > 9999 Then
                '- Inconsistência: Competência Inválida
                Obtem = CR77Lib.oErr.CR_Msg(130, vbCritical, "Crítica")
                SSTab1.Tab = 0
                txeCompet.SetFocus()
                Exit Sub
            ElseIf Strings.Right(lsDtCompet, 2) < "01" Or Strings.Right(lsDtCompet, 2) > "12" Then
                '- Inconsistência: Mês inválido - Inexistente
                Obtem = CR77Lib.oErr.CR_Msg(21, vbCritical, "Crítica")
                SSTab1.Tab = 0
                txeCompet.SetFocus()
                Exit Sub
            End If
        End If

        '------------------------------------------------------------------------------------------
        ' Carrega Array de Folhas selecionadas
        '------------------------------------------------------------------------------------------
        ReDim vtCodFolha(0)
        ' Every per-sheet array is reset to one slot, so index 0 stays unused and entries start at
        ' 1. vNr counts the chosen items and is also the upper bound after each ReDim Preserve.
        ReDim vtCompetFolha(0)
        ReDim vtDtInicVigencia(0)
        ReDim vtDtFimVigencia(0)
        ReDim vtTpFol(0)
        ReDim vtCaracFolha(0)
        '- Lotação
        ReDim vtCodArea(0)

        ' With no area selected, vtCodArea keeps only element 0. UBound6 of 0 later means no area
        ' filter, and CAD_AREA_LOTACAO is left out of the FROM list.
        vNr = 0
        '-Área de Lotação 
        ReDim Preserve vtCodArea(0 To vNr)

        '-Área de Lotação
        For w = 0 To lstArea.ListCount - 1
            If lstArea.get_Selected(w) Then
                vNr = vNr + 1
                ReDim Preserve vtCodArea(0 To vNr)
                '- Caso seja apenas uma área, coloca-se a área
                ' ao lado do código de lotação
                If Trim(CR77Lib.P_EmpLotac) = "000" Then
                    ' When P_EmpLotac is "000" the area code is the first iMLen characters of the
                    ' item text; otherwise the first five characters are skipped.
                    vtCodArea(vNr) = Trim(Strings.Left(lstArea.get_List(w), iMLen))
                Else
                    vtCodArea(vNr) = Trim(Mid(lstArea.get_List(w), 6, iMLen))
                End If
            End If
        Next w

        ' Row 0 of grCot is not read, so data rows are 1..Rows-1. A row counts as chosen only when
        ' column 2 holds "X".
        iTotLinhas = grCot.Rows - 1

        '-Folhas
        vNr = 0
        For i = 1 To iTotLinhas
            grCot.Row = i
            grCot.Col = 2
            If grCot.Text = "X" Then
                vNr = vNr + 1
                ReDim Preserve vtCodFolha(0 To vNr)
                ReDim Preserve vtCompetFolha(0 To vNr)
                ReDim Preserve vtDtInicVigencia(0 To vNr)
                ReDim Preserve vtDtFimVigencia(0 To vNr)
                ReDim Preserve vtTpFol(0 To vNr)
                ReDim Preserve vtCaracFolha(0 To vNr)

                grCot.Col = 0
                ' The sheet code is the text before the first dot plus the last two characters.
                ' For example, "12.34" gives "12" & "34" = "1234".
                prcNro = InStr(grCot.Text, ".")
                vtCodFolha(vNr) = Strings.Left(grCot.Text, prcNro - 1) & Strings.Right(grCot.Text, 2)

                '* Competência da folha
                grCot.Col = 3
                vtDtInicVigencia(vNr) = grCot.Text
                ' The start date in column 3 also gives a yyyymm number with the month padded to
                ' two digits, so any date in March 2024 becomes 202403.
                vtCompetFolha(vNr) = CInt(Year(CDate(grCot.Text)) & Strings.Right("0" & Month(CDate(grCot.Text)), 2))

                grCot.Col = 4
                vtDtFimVigencia(vNr) = grCot.Text

                '* Tipo da folha
                grCot.Col = 5
                ' The type comes from CR_fGetTipoFolha using the sheet code. The text of column 5
                ' is passed with that type to CR_fCaracFolhaNum to get the numeric characteristic.
                ptpFol = CR77Lib.oModObj.CR_fGetTipoFolha(CR77Lib.P_EmpTpFolha, vtCodFolha(vNr))
                vtTpFol(vNr) = ptpFol

                vtCaracFolha(vNr) = CR77Lib.CR_fCaracFolhaNum(grCot.Text, ptpFol)

            End If
        Next i

        '- Se nenhum tipo de folha foi selecionado
        If vNr = 0 Then
            ' If no row is marked, the method stops after a message and the list box is left as it
            ' was.
            Obtem = CR77Lib.oErr.CR_Msg(267, vbCritical, "Crítica")
            Exit Sub
        End If

        IdInicio = 1

        '------------------------------------------------------------------------------------------
        '- Carrega lista de acordo com a competência, folha(s) e área de lotação (opcional)
        '------------------------------------------------------------------------------------------

        vMsgErr = "SELECT mteNomeExtenso, mteNroMatrExterno, mteCodPessoa, mteNroFilial"
        ' All tables are joined on the person code. Rows must also have tppTipoFisJur = 1,
        ' mteCandidato = 0, a header row for llCompetencia and one of the seven listed
        ' pffFGTSCausaResc codes.
        vMsgErr = vMsgErr & " FROM MATRICULA_EXTERNA, TIPO_PESSOA, PESSOA_PESS, SELECAO_RESCISAO, PESSOA_FIS_FUNC, FICHAFINANC_HEADER"

        If VB6ArrayMethods.UBound6(vtCodArea, 1) > 0 Then
            vMsgErr = vMsgErr & " , CAD_AREA_LOTACAO "
        End If

        ' Single quotes in each string value are doubled with Replace so the value stays within
        ' its SQL literal.
        vMsgErr = vMsgErr & " WHERE mteCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        vMsgErr = vMsgErr & " AND mteCodPessoa = pesCodPessoa"
        vMsgErr = vMsgErr & " AND mteCodPessoa = rscCodPessoa"
        vMsgErr = vMsgErr & " AND mteCodPessoa = fihCodPessoa"
        vMsgErr = vMsgErr & " AND fihDataCompet = " & llCompetencia
        vMsgErr = vMsgErr & " AND fihCodPessoa = rscCodPessoa"
        vMsgErr = vMsgErr & " AND mteCodPessoa = pffCodPessoa"
        vMsgErr = vMsgErr & " AND pesTipoPessoa = tppCodTipoPessoa"
        vMsgErr = vMsgErr & " AND tppTipoFisJur = 1"
        vMsgErr = vMsgErr & " AND mteCandidato = 0"
        vMsgErr = vMsgErr & " AND (pffFGTSCausaResc = 'I1' OR pffFGTSCausaResc = 'I2' OR pffFGTSCausaResc = 'I3'"
        vMsgErr = vMsgErr & " OR pffFGTSCausaResc = 'I4'  OR pffFGTSCausaResc = 'I5' OR pffFGTSCausaResc = 'L' OR pffFGTSCausaResc = 'U1')"


        '- Código da(s) folha(s)

        For w = 1 To VB6ArrayMethods.UBound6(vtCodFolha, 1)
            ' The first selected sheet opens " AND ((" and each later one adds " OR (", so all
            ' sheet conditions form one OR group. Sheets of type 2 match on code and
            ' characteristic only; the others also match exact start and end dates formatted for
            ' HSIS.BDClasse.
            If w = 1 Then
                If vtTpFol(w) <> 2 Then
                    vMsgErr = vMsgErr & " AND ((fihTipoFolhaSecund = '" & Replace(vtCodFolha(w), "'", "''") & "' AND fihDtInicVigencia = " & CR77Lib.oLib.CR_FormatData(vtDtInicVigencia(w), HSIS.BDClasse) & " AND fihDtFimVigencia = " & CR77Lib.oLib.CR_FormatData(vtDtFimVigencia(w), HSIS.BDClasse) & " AND fihCaracFolha = " & vtCaracFolha(w) & ")"
                Else
                    vMsgErr = vMsgErr & " AND ((fihTipoFolhaSecund = '" & Replace(vtCodFolha(w), "'", "''") & "' AND fihCaracFolha = " & vtCaracFolha(w) & ")"
                End If
            Else
                If vtTpFol(w) <> 2 Then
                    vMsgErr = vMsgErr & " OR (fihTipoFolhaSecund = '" & Replace(vtCodFolha(w), "'", "''") & "' AND fihDtInicVigencia = " & CR77Lib.oLib.CR_FormatData(vtDtInicVigencia(w), HSIS.BDClasse) & " AND fihDtFimVigencia = " & CR77Lib.oLib.CR_FormatData(vtDtFimVigencia(w), HSIS.BDClasse) & " AND fihCaracFolha = " & vtCaracFolha(w) & ")"
                Else
                    vMsgErr = vMsgErr & " OR (fihTipoFolhaSecund = '" & Replace(vtCodFolha(w), "'", "''") & "' AND fihCaracFolha = " & vtCaracFolha(w) & ")"
                End If
            End If
        Next w
        ' The closing parenthesis is added only when the group was opened; vNr > 0 is already
        ' guaranteed by the earlier exit.
        If VB6ArrayMethods.UBound6(vtCodFolha, 1) > 0 Then
            vMsgErr = vMsgErr & ") "
        End If

        '- Área de Lotação
        If VB6ArrayMethods.UBound6(vtCodArea, 1) > 0 Then
            ' For company "000", one OR list of CodArea is built under that company. Otherwise
            ' each selected item gives its own company and area, parsed again from the list text
            ' instead of from vtCodArea.
            If CR77Lib.P_EmpLotac = "000" Then
                For w = 1 To VB6ArrayMethods.UBound6(vtCodArea, 1)
                    If w = 1 Then
                        vMsgErr = vMsgErr & " AND CAD_AREA_LOTACAO.CodEmpresa = '" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "'"
                        vMsgErr = vMsgErr & " AND CAD_AREA_LOTACAO.CodLotacao = fihCodLotacao"
                        vMsgErr = vMsgErr & " AND (CAD_AREA_LOTACAO.CodArea = '" & Replace(vtCodArea(w), "'", "''") & "'"
                    Else
                        vMsgErr = vMsgErr & " OR CAD_AREA_LOTACAO.CodArea = '" & Replace(vtCodArea(w), "'", "''") & "'"
                    End If
                Next w
                vMsgErr = vMsgErr & ") "
            Else
                Achou = False
                For w = 0 To lstArea.ListCount - 1
                    If lstArea.get_Selected(w) Then
                        If Not Achou Then
                            Achou = True
                            vMsgErr = vMsgErr & " AND ("
                        Else
                            vMsgErr = vMsgErr & " OR "
                        End If
                        ' The company code is the trimmed text before the first "-" of the item.
                        vMsgErr = vMsgErr & "(CAD_AREA_LOTACAO.CodEmpresa = '" & Replace(Trim(Mid(lstArea.get_List(w), 1, InStr(lstArea.get_List(w), "-") - 1)), "'", "''") & "'"
                        vMsgErr = vMsgErr & " AND CAD_AREA_LOTACAO.CodLotacao = fihCodLotacao"
                        ' PosAux is two past the first "-", and ValIni is two before the next "-"
                        ' searched from PosAux+2. The length is ValIni-PosAux+1. For "01 - 123 -
                        ' Name": the first "-" is at 4, so PosAux is 6; the next is at 10, so
                        ' ValIni is 8; the length is 3 and Mid gives "123".
                        PosAux = InStr(lstArea.get_List(w), "-") + 2
                        ValIni = InStr(PosAux + 2, lstArea.get_List(w), "-", 0) - 2
                        ValSal = ValIni - PosAux
                        ValSal = ValSal + 1
                        vMsgErr = vMsgErr & " AND CAD_AREA_LOTACAO.CodArea = '" & Replace(Trim(Mid(lstArea.get_List(w), InStr(lstArea.get_List(w), "-") + 2, ValSal)), "'", "''") & "')"
                    End If
                Next w
                ' Achou makes sure the outer parenthesis is opened once and closed only if it was
                ' opened.
                If Achou Then
                    vMsgErr = vMsgErr & ") "
                    Achou = False
                End If
            End If
        End If

        'Para visualizar a legenda dos colaboradores que recebem em filiais diferente do "numero" / "matricula"
        vMsgErr = vMsgErr & " ORDER BY mteNroFilial, mteNroMatrExterno ASC"

        ' Rows come back ordered by branch number, then by external number.
        oAdoAux = HSIS.BDConexao.Execute(vMsgErr)

        ' Each item holds number, name and branch, then 200 spaces and the person code
        ' right-aligned in 10 characters at the end of the text.
        pLstColab.Clear()
        Do While Not oAdoAux.EOF
            pLstColab.AddItem(oAdoAux.Fields("mteNroMatrExterno").Value & "  -  " & oAdoAux.Fields("mteNomeExtenso").Value & "  (Filial: " & oAdoAux.Fields("mteNroFilial").Value & ")" & Space(200) & CR77Lib.oLib.CR_fAjustaDireita(oAdoAux.Fields("mteCodPessoa").Value, 10, ""), -1)
            oAdoAux.MoveNext()
        Loop


Sair:
        ' Sair is reached both on normal completion and from the handler, so the recordset is
        ' closed only when it was assigned.
        If Not oAdoAux Is Nothing Then
            oAdoAux.Close()
        End If
        oAdoAux = Nothing

        Exit Sub

TrataErro:
        ' A result of 5 resumes after the failing statement; any other value goes to Sair.
        Obtem = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Colaboradores")
        If Obtem = 5 Then
            Resume Next
        Else
            Resume Sair
        End If

    End Sub
    ''' <summary>
    ''' Returns -1 when the parameter branch does not exist, when saving reports a nonzero Retorno,
    ''' or when the handler falls through. On success nothing is assigned, so the Short default 0 is
    ''' returned.
    ''' </summary>
    Private Function fGeraReg00() As Short
        '****************************************************************************
        '* Header Empresarial - Reg. 00 (Digitação)
        '****************************************************************************

        Dim bMsgErro As Boolean
        Dim iRet As Short
        Dim oAdoReg00 As ADODB.Recordset
        Dim vMsgErr As String
        Dim sCodEmpFil As String = ""
        Dim iNroFil As Short
        Dim tpInscrFil As String = ""
        Dim inscrFil As String = ""
        Dim nomeFil As String = ""
        Dim ruaFil As String = ""
        Dim numeroFil As String = ""
        Dim complemFil As String = ""
        Dim bairroFil As String = ""
        Dim cidadeFil As String = ""
        Dim estadoFil As String = ""
        Dim cepFil As String = ""
        Dim sSql As String = ""

        vMsgErr = ""

        On Error GoTo TrataErro

        ' Every field first gets blanks of its width, or its fixed marker, before the values below
        ' overwrite them.
        With Reg00
            .grr00TpReg.Value = "00"
            .grr00Fill1.Value = Space(51)
            .grr00TpRemessa.Value = Space(1)
            .grr00TpResp.Value = Space(1)
            .grr00NrResp.Value = Space(14)
            .grr00EmpResp.Value = Space(30)
            .grr00Contato.Value = Space(20)
            .grr00Lograd.Value = Space(50)
            .grr00Bairro.Value = Space(20)
            .grr00CdCep.Value = Space(8)
            .grr00Cidade.Value = Space(20)
            .grr00UF.Value = Space(2)
            .grr00Telef.Value = Space(12)
            .grr00EMail.Value = Space(60)
            .grr00DtRecGrrf.Value = Space(8)
            .grr00Fill2.Value = Space(60)
            .grr00FinalLin.Value = "*"
        End With

        ' CR_fGetParamGEF with 77 leaves text in vMsgErr. When that text is not empty it is read
        ' as company-branch; for example, "001-3" gives company "001" and branch 3. bMsgErro then
        ' marks that the branch data is used.
        iRet = CR77Lib.oFAD.CR_fGetParamGEF(0, "", 0, 77, vMsgErr)
        If vMsgErr <> "" Then
            iRet = InStr(vMsgErr, "-")
            sCodEmpFil = Mid(vMsgErr, 1, iRet - 1)
            iNroFil = Val(Mid(vMsgErr, iRet + 1))
            bMsgErro = True

            sSql = "SELECT * FROM FILIAL WHERE filCodEmpresa = '" & Replace(sCodEmpFil, "'", "''") & "'"
            sSql = sSql & " AND filNroFilial = " & iNroFil
            oAdoReg00 = HSIS.BDConexao.Execute(sSql)

            ' An unknown company/branch pair shows a message and returns -1 without building the
            ' record.
            If oAdoReg00.EOF Then
                VB6Methods.MsgBox6("Parâmetros Global 77 inválido! Empresa/Filial inexistente (" & vMsgErr & ")", MsgBoxStyle.Critical, "Crítica")
                oAdoReg00.Close()
                fGeraReg00 = -1
                Exit Function
            End If
            ' The inscription type is "1" when the company type is "1", otherwise "3".
            tpInscrFil = If(CR77Lib.oModObj.CR_fGetTipoEmpresa(sCodEmpFil & "") = "1", "1", "3")
            inscrFil = "" & oAdoReg00.Fields("filCGCCompleto").Value
            nomeFil = "" & oAdoReg00.Fields("filNomeFilial").Value
            ' The street text is the description of the street-type code followed by the street
            ' name.
            ruaFil = CR77Lib.oModObj.CR_fGetCodPteCarac("TPLOGRAD", "" & oAdoReg00.Fields("filCodTipoLogradouro").Value, 0)
            ruaFil = ruaFil & (" " & oAdoReg00.Fields("filEndRua").Value)
            numeroFil = Trim("" & oAdoReg00.Fields("filEndNumero").Value)
            complemFil = Trim("" & oAdoReg00.Fields("filEndComplem").Value)
            bairroFil = Trim("" & oAdoReg00.Fields("filEndBairro").Value)
            cidadeFil = Trim("" & oAdoReg00.Fields("filEndCidade").Value)
            estadoFil = Trim("" & oAdoReg00.Fields("filEndEstado").Value)
            cepFil = Trim("" & oAdoReg00.Fields("filEndCEP").Value)
            oAdoReg00.Close()
        End If

        With Reg00
            .grr00TpReg.Value = "00"
            .grr00Fill1.Value = Space(51)
            .grr00TpRemessa.Value = "2"

            ' With the first opTpProc option chosen, the responsible data come from the parameter
            ' branch if one was found, otherwise from tipo_inscr and the company name. With any
            ' other option, tipoFilial and NomeFilial are used. Both cases except the parameter
            ' branch use inscr_empr_resp.
            If opTpProc.Item(0).Value = True Then
                If bMsgErro Then
                    .grr00TpResp.Value = tpInscrFil & ""
                    ' Padding with 14 zeros and taking the right 14 characters gives a fixed-width
                    ' number; for example, "1234" becomes "00000000001234".
                    .grr00NrResp.Value = Strings.Right("00000000000000" & inscrFil, 14)
                    .grr00EmpResp.Value = fElimMaiEsp(nomeFil & "")
                Else
                    .grr00TpResp.Value = tipo_inscr & ""
                    .grr00NrResp.Value = Strings.Right("00000000000000" & inscr_empr_resp, 14)
                    .grr00EmpResp.Value = fElimMaiEsp(HSIS.NomeEmpresa & "")
                End If
            Else
                .grr00TpResp.Value = tipoFilial & ""
                .grr00NrResp.Value = Strings.Right("00000000000000" & inscr_empr_resp, 14)
                .grr00EmpResp.Value = fElimMaiEsp(NomeFilial & "")
            End If
            .grr00Contato.Value = fElimMaiEsp(contato)
            If bMsgErro Then
                .grr00Lograd.Value = fElimMaiEsp(ruaFil & " " & numeroFil & " " & complemFil)
                .grr00Bairro.Value = fElimMaiEsp(bairroFil & "")
                .grr00CdCep.Value = cepFil & ""
                .grr00Cidade.Value = fElimMaiEsp(cidadeFil & "")
                .grr00UF.Value = estadoFil & ""
            Else
                .grr00Lograd.Value = fElimMaiEsp(rua & " " & numero & " " & complem)
                .grr00Bairro.Value = fElimMaiEsp(bairro & "")
                .grr00CdCep.Value = cep & ""
                .grr00Cidade.Value = fElimMaiEsp(cidade & "")
                .grr00UF.Value = estado & ""
            End If
            .grr00Telef.Value = telefone & ""
            .grr00EMail.Value = endEMail & ""
            ' The receipt date is written as ddmmyyyy. For example, 7 March 2024 gives "07" & "03"
            ' & "2024" = "07032024". dd, mm and aa are class-level variables.
            dd = Strings.Right("0" & DateAndTime.Day(CDate(txeDtRec.FormattedText)), 2)
            mm = Strings.Right("0" & Month(CDate(txeDtRec.FormattedText)), 2)
            aa = Year(CDate(txeDtRec.FormattedText))
            .grr00DtRecGrrf.Value = dd & mm & aa
            .grr00Fill2.Value = Space(60)
            .grr00FinalLin.Value = VB6Methods.String6(1, "*")
        End With

        ' The fields are joined in layout order, so the line's length comes from the stored field
        ' values.
        Reg00Tx = Reg00.grr00TpReg.Value & Reg00.grr00Fill1.Value & Reg00.grr00TpRemessa.Value & Reg00.grr00TpResp.Value
        Reg00Tx = Reg00Tx & Reg00.grr00NrResp.Value & Reg00.grr00EmpResp.Value & Reg00.grr00Contato.Value
        Reg00Tx = Reg00Tx & Reg00.grr00Lograd.Value & Reg00.grr00Bairro.Value & Reg00.grr00CdCep.Value
        Reg00Tx = Reg00Tx & Reg00.grr00Cidade.Value & Reg00.grr00UF.Value & Reg00.grr00Telef.Value
        Reg00Tx = Reg00Tx & Reg00.grr00EMail.Value & Reg00.grr00DtRecGrrf.Value
        Reg00Tx = Reg00Tx & Reg00.grr00Fill2.Value
        Reg00Tx = Reg00Tx & Reg00.grr00FinalLin.Value

        ' The header is stored with zeroed key fields and TpReg "00". The first 250 characters go
        ' to Parte1 and characters 251 to 360 go to Parte2.
        With oGrrf

            .CodEmpresa = sCodEmp & ""
            .TpEmp = 0
            .Inscr = VB6Methods.String6(14, "0")
            .TpTom = 0
            .InscrTom = VB6Methods.String6(14, "0")
            .AgrupReg = 0
            .PisPasep = VB6Methods.String6(11, "0")
            .Admissao = VB6Methods.String6(10, "0")
            .CategTrab = "00"
            .TpReg = "00"
            .NrReg = "0"
            .Parte1 = Strings.Left(Reg00Tx & "", 250)
            .Parte2 = Mid(Reg00Tx & "", 251, 110)
            .Salva()
            ' A nonzero Retorno after Salva is reported through the error routine and returns -1.
            If .Retorno <> 0 Then
                iRet = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Geração grrf - Reg00")
                fGeraReg00 = -1
                Exit Function
            End If
        End With

        Exit Function

TrataErro:

        ' A result of 4 retries the failing statement and 5 continues after it; any other value
        ' releases oAdoReg00 and returns -1.
        iRet = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Geração grrf - Reg00")
        Select Case iRet
            Case 4
                Resume
            Case 5
                Resume Next
        End Select
        CR77Lib.CR_ReleaseObject(oAdoReg00)
        fGeraReg00 = -1

    End Function
End Class
