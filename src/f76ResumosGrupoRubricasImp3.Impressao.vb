' Builds and runs the rubric-group summary report from the form's current selections, all inside
' one routine. It checks the inputs and copies the checked competences from grid grCot into the
' form-level arrays. It then builds a record-selection formula in wWhere, in the {Table.Field}
' syntax, from filters on company, branch, structure, group, competence and payment date, plus the
' user restriction text. Next it fills numbered formula slots on Report1, walking the oGrupam
' subgroup set once for each formula family. It picks the report file from the break criterion and
' either runs the report or exports it to a temp file, which is copied without double quotes to a
' file the user names. Errors go to TratErro, and exit_proc closes any open export files and
' restores the mouse pointer.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VB6SpecialMethods

Partial Friend Class f76ResumosGrupoRubricasImp3
    Inherits VB6Form

    ''' <summary>
    ''' Reads every selection from the form's controls and module-level values, so it takes no
    ''' arguments. Validation failures before the hourglass is set simply return; later failures
    ''' either reset MousePointer themselves or pass through exit_proc.
    ''' </summary>
    Private Sub sImprime()
        ' Any runtime error lands in TratErro, which tells the save-dialog cancel apart from real
        ' failures by its error number.
        On Error GoTo TratErro

        ' Exchange rate sent in the Cotacao formula; it stays 1 unless an indicator code is typed.
        Dim wlCotacao As Double
        Dim lintNroPosLot, lintNroPosCCu As Short
        ' Set to 1 when exactly one competence is checked, else 0. It is sent as FlUnic and
        ' decides whether an empty subtitle is filled in.
        Dim FlagUnica As Short
        ' n is first the mask scan index and later holds the payroll type from CR_fGetTipoFolha. j
        ' first counts the checked rows and later indexes the competence arrays.
        Dim i, j, k, n, nroLinhas As Short
        ' wChave keeps "code - description" of the last checked grid row, which is the only
        ' checked row when FlagUnica is 1. wAux holds the SQL text of the group lookup.
        Dim wAux, wAux2, wAux3, wWhere, wCotac, wChave As String
        Dim rsAux As ADODB.Recordset
        Dim cmdAux As ADODB.Command

        ' Start position and length of the lotação slice. They stay 0 unless the custom-ID slice
        ' branch runs, and they are sent to the report either way.
        Dim WPosIniLot, WQtdePosLot As Short
        ' File numbers for the export copy; 0 means not opened, which exit_proc checks before
        ' closing.
        Dim HandleOrigem As Short
        Dim HandleDestino As Short
        Dim oCmdDialog As VB6CommonDialog

        wAux = ""
        wAux2 = ""
        wAux3 = ""
        wWhere = ""
        wCotac = ""
        wChave = ""

        WPosIniLot = 0
        WQtdePosLot = 0

        '------------------ validação de todos os parâmetros selecionado
        ' - Competencia
        If oLib.CR_fValidaCompetencia(txeCompet(0).Text) <> 0 Then
            ' A nonzero result from CR_fValidaCompetencia rejects the start competence. Focus
            ' returns to that field and nothing else runs.
            Call oErr.CR_Msg(535, 16, "Crítica")
            Me.txeCompet(0).SetFocus()
            Exit Sub
        End If
        ' The end competence is checked the same way; both texts are later joined with " a " into
        ' DtCompetAux.
        If oLib.CR_fValidaCompetencia(txeCompet(1).Text) <> 0 Then
            Call oErr.CR_Msg(535, 16, "Crítica")
            Me.txeCompet(1).SetFocus()
            Exit Sub
        End If

        '-------------------------------------------------------
        ' - Título Grupo de Rubricas está em branco
        If Me.opRel(0).Value Then
            ' The group report (opRel(0)) needs a title because it becomes the Titulo formula.
            ' Focus moves to the list button next to it.
            If Trim(Me.txDenomGrupo.Text) = "" Then
                Call oErr.CR_Msg(24, 16, "Crítica")
                Me.cmdPLst(4).SetFocus()
                Exit Sub
            End If
        End If

        '--- Levantamento posição inicial do Lotação ---
        '
        If Me.opEstrLot(1).Value = True Then
            '- Pedida pela impressão por Lotação e com estrutura de agrupamento por Lotação
            If txSubDvLot.Text = "" Then
                ' The lotação structure option needs a subdivision chosen. lintNroPosLot then sets
                ' the lotação prefix length in the filter and the NroPosLot formula.
                Call oErr.CR_Msg(449, 16, "Crítica")
                Me.cmdPLst(1).SetFocus()
                Exit Sub
            Else
                '*** CST0003 inclusão de uma coluna na estrutura da Lotação ***
                lintNroPosLot = oModObj.CR_f76LotacaoNroPosicoes(nroPrm)
                '*** FIM - 13/02/2001 ***
            End If
        End If
        '
        If Me.opEstrCC(1).Value = True Then
            '- Pedida pela impressão por Lotação e com estrutura de agrupamento por Setor de Alocação
            If txSubDvCC.Text = "" Then
                ' The same rule applies to the cost-center structure. lintNroPosCCu sets how many
                ' characters of txNomeCentroCusto the startswith filter keeps.
                Call oErr.CR_Msg(449, 16, "Crítica")
                cmdPLst(5).SetFocus()
                Exit Sub
            Else
                lintNroPosCCu = oModObj.CR_fNroPosCCu(nroPrmCC)
            End If
        End If
        '-------------------------------------
        ' - Pega máscara do CNPJ
        '
        If oModObj.CR_fGetMascEdicao(4, "global", CgcMask, CgcFormat) > 0 Then
            ' A result above zero from CR_fGetMascEdicao stops the print. CgcFormat is scanned
            ' right below this call.
            Call oErr.CR_Msg(30, 16, "Crítica")
            Exit Sub
        End If
        ' - Pega máscara do CPF
        '
        If oModObj.CR_fGetMascEdicao(5, "global", CeiMask, CeiFormat) > 0 Then
            ' Same check for the CPF/CEI mask, whose format CeiFormat is scanned next.
            Call oErr.CR_Msg(31, 16, "Crítica")
            Exit Sub
        End If
        ' - Formata a mascara do CNPJ do relatório
        '
        For n = 1 To 30
            ' Scans at most 30 characters and stops at the first space. "@" becomes "X", a
            ' backslash is dropped and any other character is copied, so "@@.@@@-@@ " gives
            ' "XX.XXX-XX".
            If Mid(CgcFormat, n, 1) = " " Then
                Exit For
            Else
                If Mid(CgcFormat, n, 1) = "@" Then
                    wAux3 &= "X"
                Else
                    If Mid(CgcFormat, n, 1) = "\" Then
                    Else
                        wAux3 &= Mid(CgcFormat, n, 1)
                    End If
                End If
            End If
        Next n
        ' - Formata a mascara do CPF/CEI do relatório
        '
        For n = 1 To 30
            ' Same scan into wAux2. Only the backslash is skipped, so "@@@\-@ " yields "XXX-X".
            If Mid(CeiFormat, n, 1) = " " Then
                Exit For
            Else
                If Mid(CeiFormat, n, 1) = "@" Then
                    wAux2 &= "X"
                Else
                    If Mid(CeiFormat, n, 1) = "\" Then
                    Else
                        wAux2 &= Mid(CeiFormat, n, 1)
                    End If
                End If
            End If
        Next n
        '-------------------------------------------------------
        '' - competências selecionadas
        nroLinhas = CShort(Me.grCot.Rows - 1)
        ' The first pass only counts rows whose column 2 shows the picOk picture, compared by
        ' reference with Is, so the arrays can be sized once.
        j = 0
        For i = 1 To nroLinhas
            Me.grCot.Row = i
            Me.grCot.Col = 2
            If Me.grCot.CellPicture Is Me.picOk.Picture Then
                j = j + 1
            End If
        Next i
        '- Redim do vetor
        '
        ReDim vtCodFolha(j)
        ' ReDim(j) gives indexes 0 to j. Only 1 to j are filled, which matches the For j = 1 loop
        ' that builds the filter.
        ReDim vtCompetencia(j)
        ReDim vtCodFolhaSec(j)
        ReDim vtDtInicVigencia(j)
        ReDim vtDtFimVigencia(j)
        ReDim vtTpFol(j)
        ReDim vtCaracFolha(j)
        '
        '- leitura das competencias selecionadas e armazenadas em vetores
        j = 0
        ' The second pass walks the same rows in the same order, so j again runs from 1 to the
        ' count taken above.
        For i = 1 To nroLinhas
            Me.grCot.Row = i
            Me.grCot.Col = 2
            If Me.grCot.CellPicture Is Me.picOk.Picture Then
                j = j + 1
                '
                '' - Montar chave e formatá-la para o Select
                Me.grCot.Col = 0
                ' Column 0 holds the folha code with a dot. The key is the part before the dot
                ' plus the last two characters, so "10.02" becomes "1002". Text without a dot
                ' makes k 0, and the Left call then raises an error that TratErro reports.
                k = InStr(grCot.Text, ".")
                '- Armazenar todas as competências
                vtCodFolha(j) = VB.Left(grCot.Text, k - 1) & VB.Right(grCot.Text, 2)
                '
                wChave = grCot.Text
                ' Builds "code - description" from columns 0 and 1; it is used as the default
                ' subtitle.
                Me.grCot.Col = 1 : wChave &= " - " & grCot.Text
                '
                '' - Data de início da vigência da competência
                Me.grCot.Col = 3
                ' Column 3 is split at the slash. The digits before it plus the last two
                ' characters form the numeric competence compared with fihDataCompet, e.g. "07"
                ' and a tail of "15" give CInt("0715") = 715.
                k = InStr(grCot.Text, "/")
                vtCompetencia(j) = CInt(VB.Left(grCot.Text, k - 1) & VB.Right(grCot.Text, 2))
                '
                '' - Data de início da vigência da ficha financeira
                Me.grCot.Col = 4
                ' Columns 4 and 5 are stored as text and only split into Date(year, month, day)
                ' parts when the filter is written.
                vtDtInicVigencia(j) = Me.grCot.Text
                '
                '' - Data de fim da vigência da ficha financeira
                Me.grCot.Col = 5
                vtDtFimVigencia(j) = Me.grCot.Text
                '
                '' - Verificar se era ficha financeira de cálculo
                Me.grCot.Col = 6
                ' Column 6 is selected first because its text, with this payroll type, feeds
                ' CR_fCaracFolhaNum for fihCaracFolha. A type of 2 later drops the validity-date
                ' tests from this competence's filter term.
                n = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, Trim(vtCodFolha(j)))
                vtTpFol(j) = n
                '
                '- Pegar característica da competência
                '
                vtCaracFolha(j) = CR_fCaracFolhaNum(Me.grCot.Text, n)
                '
            End If
        Next i
        '-----------------------------------------------------------------
        '
        If j = 0 Then
            ' With nothing checked no filter can be built, so the routine stops before touching
            ' the report.
            Call oErr.CR_Msg(267, 16, "Crítica")
            Exit Sub
        End If
        '
        If j = 1 Then
            FlagUnica = 1
        Else
            FlagUnica = 0
        End If
        '-----------------------------------------------
        '' - Pegar cotação
        '
        wlCotacao = 1
        '
        If Trim(Me.txCodIndic.Text) <> "" Then
            ' A typed indicator code requires a valid date and all three numbers; otherwise the
            ' routine stops with focus on cmdCotacao.
            If Not VB6Methods.IsDate6(Me.txeDataCotac.Text) Or Trim(Me.txValorCotac.Text) = "" Or Trim(Me.txMultiplCotac.Text) = "" Or Trim(Me.txDivisCotac.Text) = "" Then
                Call oErr.CR_Msg(273, 64, "Crítica")
                Me.cmdCotacao.SetFocus()
                Exit Sub
            Else
                ' Rate = value × multiplier ÷ divisor, e.g. 2.5 × 10 ÷ 4 = 6.25.
                wlCotacao = CDbl(Me.txValorCotac.Text) * CDbl(Me.txMultiplCotac.Text) / CDbl(Me.txDivisCotac.Text)
            End If
        End If
        '-----------------------------------------------------------------
        '
        Call CR77LibRelats.CR_s77SetRPreviewDim(Me.Report1, Me.Caption)
        '
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        ' The hourglass set just above stays until exit_proc or an early-exit branch resets
        ' MousePointer.
        Me.Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        '######################################################################################
        ' 1) Condição do WHERE para os relatórios onde foi  selecionado todas as filiais
        ' 2) Condição do WHERE para os relatórios onde foi  selecionado uma única filial
        ' 3) Condição do WHERE para selecionar a chave das folhas
        '######################################################################################

        ' 1)
        '
        wWhere = ""
        '
        If CR77LibLogin.HSIS.CustomID = "CST0003" And Me.optOpc(3).Value Then
            If cbGrupo.Text = "TODOS" Then
            Else
                ' Finds companies whose parameter with sequence 100 holds the chosen group. The
                ' group text is a bound parameter sized one past its length.
                wAux = "Select parEmpCodEmpresa FROM PARAMETRO_EMPRESA"
                wAux = wAux & " Where parEmpNroSequencial = 100"
                wAux = wAux & " AND parEmpConteudoParam = ?"
                wAux = wAux & " ORDER BY parEmpCodEmpresa ASC"
                cmdAux = New ADODB.Command
                cmdAux.ActiveConnection = CR77LibLogin.HSIS.BDConexao
                cmdAux.CommandText = wAux
                cmdAux.Parameters.Append(cmdAux.CreateParameter("pGrupo", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Len(cbGrupo.Text) + 1, cbGrupo.Text))
                rsAux = cmdAux.Execute()
                ' Codes are quoted and joined with commas, then the last comma is cut and "] AND "
                ' added, e.g. 01 and 02 give In ['01','02'] AND. With no rows, wWhere stays empty.
                If Not rsAux.EOF Then
                    wWhere = "{FICHAFINANC_HEADER.fihCodEmpresa} In ["
                    Do While Not rsAux.EOF
                        wWhere &= "'" & rsAux.Fields("parEmpCodEmpresa").Value & "',"
                        rsAux.MoveNext()
                    Loop
                    wWhere = Mid(wWhere, 1, VB6Methods.Len6(wWhere) - 1) & "] AND "
                End If
                rsAux.Close()
            End If
        Else
            ' Outside that case, every option except optOpc(3) and optOpc(5) filters on the login
            ' company and leaves a trailing AND for the next part.
            If Me.optOpc(3).Value = False AndAlso Me.optOpc(5).Value = False Then
                wWhere = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "' AND"
            End If
        End If

        ' 2)
        '
        If Me.optOpc(1).Value Then
            '
            wWhere = wWhere & " {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
            '
            '- Condição para relatórios onde foi  selecionado itens de faixas
            '
        Else
            ' optOpc(2) joins the selected branch to a second filter chosen by opCriQbr: 0 for
            ' lotação, 2 for cost center, 1 for the fihCodGrps list.
            If Me.optOpc(2).Value Then
                If Me.opCriQbr(0).Value Then
                    ' Lotação structure 0 uses the accumulated list sLotacAcm. An empty list
                    ' becomes fihCodLotacao = '' instead of an empty In [].
                    If Me.opEstrLot(0).Value = True Then
                        wWhere = wWhere & " {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
                        If Trim(sLotacAcm) <> "" Then
                            wWhere = wWhere & " AND {FICHAFINANC_HEADER.fihCodLotacao} IN [" & sLotacAcm & "]"
                        Else
                            wWhere = wWhere & " AND {FICHAFINANC_HEADER.fihCodLotacao} =''"
                        End If
                    Else
                        ' The other structure keeps lotações whose code starts with the first
                        ' lintNroPosLot characters of sLotac. The custom-ID branch compares a
                        ' middle slice instead.
                        wWhere = wWhere & " {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
                        If CR77LibLogin.HSIS.CustomID <> "CST0003" Then
                            wWhere = wWhere & " AND {FICHAFINANC_HEADER.fihCodLotacao} startswith '" & VB.Left(sLotac, lintNroPosLot) & "'"
                        Else
                            ''*** CST0003 POSICAO DA LOTACAO A SER PRINTADA NO RELAT0RIO, PODE CONTER MAIS DE UM DIGITO. EX.: 001-002 ***
                            If Me.chkSubDiv.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                ' The slice test reads WPosIniLot and WQtdePosLot after this call
                                ' for nroPrm. With start 4, length 3 and sLotac "001002003",
                                ' Trim(Mid(...,4,3)) is '002'. With chkSubDiv off, only the branch
                                ' filter remains.
                                Call oModObj.CR_f76LotacaoPosInicQtde(nroPrm, WPosIniLot, WQtdePosLot)
                                wWhere = wWhere & " AND Trim(Mid({FICHAFINANC_HEADER.fihCodLotacao}," & WPosIniLot & "," & WQtdePosLot & "))" & " = '" & Trim(Mid(sLotac, WPosIniLot, WQtdePosLot)) & "'"
                            End If
                            '
                        End If
                    End If
                Else
                    If Me.opCriQbr(2).Value Then
                        ' Cost-center structure 0 matches mapCodCentroCusto against sCCustAcm. The
                        ' other structure keeps codes that start with the first lintNroPosCCu
                        ' characters of txNomeCentroCusto, with quotes doubled.
                        If Me.opEstrCC(0).Value = True Then
                            wWhere = wWhere & " {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
                            wWhere = wWhere & " AND {MAPA_CUSTO.mapCodCentroCusto} IN [" & sCCustAcm & "]"
                        Else
                            wWhere = wWhere & " {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
                            wWhere = wWhere & " AND {MAPA_CUSTO.mapCodCentroCusto} startswith '" & Replace(VB.Left(txNomeCentroCusto.Text, lintNroPosCCu), "'", "''") & "'"
                        End If
                    Else
                        ' opCriQbr(1) matches fihCodGrps against sGPSAcm. If none of the three
                        ' criteria is set, this step adds no branch condition.
                        If Me.opCriQbr(1).Value Then
                            wWhere = wWhere & " {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
                            wWhere = wWhere & " AND {FICHAFINANC_HEADER.fihCodGrps} IN [" & sGPSAcm & "]"
                        End If
                    End If
                End If
            Else
                ' optOpc(4) requires a unit code. The UNIDADE_NEGOCIO_X_LOTACAO condition pairs
                ' P_EmpLotac with the typed code, with quotes doubled.
                If Me.optOpc(4).Value Then
                    '-> Unidade de Negócio
                    '-----------------------------------------------------
                    '- Informar o código da unidade
                    '
                    If Trim(txtCodUnidade.Text) = "" Then
                        Call VB6Methods.MsgBox6("Informe o Código da Unidade de Negócio", MsgBoxStyle.Critical, "Crítica")
                        Me.cmdPLst(7).SetFocus()
                        ' Leaves through exit_proc rather than Exit Sub so that the hourglass set
                        ' earlier is reset.
                        GoTo exit_proc
                    End If
                    wWhere = wWhere _
                                 & " ({UNIDADE_NEGOCIO_X_LOTACAO.CODEMPRESALOTACAOUNIDADE} = '" & P_EmpLotac & "'" _
                                 & " AND {UNIDADE_NEGOCIO_X_LOTACAO.CODUNIDADE} = '" & Replace(txtCodUnidade.Text, "'", "''") & "')"
                Else
                    ' optOpc(5) adds the same unit condition only when a code is typed; otherwise
                    ' this step adds nothing.
                    If Me.optOpc(5).Value Then
                        '-> Unidade de Negócio
                        '-----------------------------------------------------
                        If Trim(txtCodUnidade.Text) <> "" Then
                            wWhere = wWhere _
                            & " ({UNIDADE_NEGOCIO_X_LOTACAO.CODEMPRESALOTACAOUNIDADE} = '" & P_EmpLotac & "'" _
                            & " AND {UNIDADE_NEGOCIO_X_LOTACAO.CODUNIDADE} = '" & Replace(txtCodUnidade.Text, "'", "''") & "')"
                        End If
                    End If
                End If
            End If
        End If
        '
        ' 3)
        '
        If Me.opRel(0).Value Then
            ' optOpc(0) and optOpc(3) reach this point ending in "AND" or empty, so no joiner is
            ' added. Other options end in a condition and need one. For optOpc(5) without a unit
            ' code this leaves a leading " AND ", which is removed near the end.
            If Not Me.optOpc(0).Value And Not Me.optOpc(3).Value Then
                wWhere = wWhere & " AND "
            End If
            ' wgCodGrupo goes in unquoted. The subgroup ceiling follows chk19Colunas: below 12
            ' when unchecked, below 20 when checked.
            wWhere = wWhere & " {GRUPAMENTO_RUBRICA.grrCodGrupo} = " & wgCodGrupo
            If Me.chk19Colunas.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                wWhere = wWhere & " and {GRUPAMENTO_RUBRICA.grrCodSubGrupo} < 12"
            Else
                wWhere = wWhere & " and {GRUPAMENTO_RUBRICA.grrCodSubGrupo} < 20"
            End If
        End If
        '
        If Trim(wWhere) <> "" And UCase(Microsoft.VisualBasic.Right(Trim(wWhere), 3)) = "AND" Then
            ' A filter ending in "AND", e.g. a company-only "...= '01' AND" when no group is
            ' printed, has those three letters cut. One uniform " AND " is then appended before
            ' the competences.
            wWhere = Mid(RTrim(wWhere), 1, VB6Methods.Len6(RTrim(wWhere)) - 3)
        End If
        If Trim(wWhere) <> "" Then
            wWhere = wWhere & " AND "
        End If
        '
        '' - Computar as competências selecionadas
        For j = 1 To VB6ArrayMethods.UBound6(vtCodFolha, 1)

            ' The first term opens two parentheses and later ones start with OR, so two
            ' competences give ((A ...) OR (B ...)). The extra opening parenthesis is closed after
            ' the loop.
            If j = 1 Then
                wWhere = wWhere & " (({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtCodFolha(j) & "'"
                wWhere = wWhere & " AND {FICHAFINANC_HEADER.fihDataCompet} = " & vtCompetencia(j)
                ' Type 2 skips the validity-date equalities. Other types must match both validity
                ' dates, written as Date(year, month, day).
                If vtTpFol(j) <> 2 Then
                    wWhere = wWhere & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(" & Year(vtDtInicVigencia(j)) & "," & Month(vtDtInicVigencia(j)) & "," & DateAndTime.Day(vtDtInicVigencia(j)) & ")"
                    wWhere = wWhere & " AND {FICHAFINANC_HEADER.fihDtFimVigencia} = Date(" & Year(vtDtFimVigencia(j)) & "," & Month(vtDtFimVigencia(j)) & "," & DateAndTime.Day(vtDtFimVigencia(j)) & ")"
                End If
                wWhere = wWhere & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & vtCaracFolha(j) & ")"
            Else
                wWhere = wWhere & " OR ({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtCodFolha(j) & "'"
                wWhere = wWhere & " AND {FICHAFINANC_HEADER.fihDataCompet} = " & vtCompetencia(j)
                If vtTpFol(j) <> 2 Then
                    wWhere = wWhere & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(" & Year(vtDtInicVigencia(j)) & "," & Month(vtDtInicVigencia(j)) & "," & DateAndTime.Day(vtDtInicVigencia(j)) & ")"
                    wWhere = wWhere & " AND {FICHAFINANC_HEADER.fihDtFimVigencia} = Date(" & Year(vtDtFimVigencia(j)) & "," & Month(vtDtFimVigencia(j)) & "," & DateAndTime.Day(vtDtFimVigencia(j)) & ")"
                End If
                wWhere = wWhere & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & vtCaracFolha(j) & ")"
            End If
        Next j
        '
        If VB6ArrayMethods.UBound6(vtCodFolha, 1) > 0 Then
            ' The upper bound is at least 1 here because zero checked rows exit earlier, so the
            ' outer parenthesis is always closed.
            wWhere = wWhere & ")"
        End If
        '
        '' - Computar data de pagamento, caso tenha sido informada
        '' - ex. {FICHAFINANC_HEADER.fihDataPagto} >= date("1998/05/01") &
        ''        {FICHAFINANC_HEADER.fihDataPagto} <= date("1998/05/31")
        '
        If oLib.CR_fIsDate(Me.txDataPgto(0).Text) And oLib.CR_fIsDate(Me.txDataPgto(1).Text) Then
            ' The payment-date range is inclusive and is added only when both fields parse as
            ' dates; one filled field alone is ignored.
            wWhere = wWhere _
            & " AND " _
            & "({FICHAFINANC_HEADER.fihDataPagto} >= Date(" & Year(CDate(Me.txDataPgto(0).Text)) & "," & Month(CDate(Me.txDataPgto(0).Text)) & "," & VB.Day(CDate(Me.txDataPgto(0).Text)) & ")" _
            & " AND " _
            & "{FICHAFINANC_HEADER.fihDataPagto} <= Date(" & Year(CDate(Me.txDataPgto(1).Text)) & "," & Month(CDate(Me.txDataPgto(1).Text)) & "," & VB.Day(CDate(Me.txDataPgto(1).Text)) & "))"
            '
        End If

        ''- Condição do WHERE para considerar as restrições para os grupos de usuários
        ''  cadastrados manualmente por filial e/ou lotação
        wCotac = CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", CR77Lib.oModObj.CR_TipoRestricao)
        ' Appends the user-group restriction text built for the login company on the branch and
        ' lotação fields, as it is returned.
        wWhere = wWhere & wCotac

        ' Drops a leading " AND " left when the earlier parts were empty, e.g. optOpc(5) with no
        ' unit code on a group report.
        If UCase(VB.Left(wWhere, 5)) = " AND " Then wWhere = Microsoft.VisualBasic.Right(wWhere, VB6Methods.Len6(wWhere) - 5)
        Me.Report1.SelectionFormula = wWhere

        '
        ''- Transferir fórmulas para visualização
        '
        Me.Report1.SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 0)
        ' Formulas go into numbered slots. These header values take slots 0 to 3, and the
        ' competence range is the two typed fields joined by " a ".
        Me.Report1.SetFormula("DtCompetAux= '" & txeCompet(0).Text & " a " & txeCompet(1).Text & "'", 1)
        ' The rate is turned into text with CStr and passed through CR_DesformatVlr before it
        ' enters the formula; it is 1 when no indicator is typed.
        Me.Report1.SetFormula("Cotacao= " & CR77Lib.oLib.CR_DesformatVlr(CStr(wlCotacao)), 2)
        Me.Report1.SetFormula("FlUnic= " & FlagUnica, 3)
        ' OptAb(0) sends ImpNom N with AnaSin S; any other choice sends ImpNom S with AnaSin A.
        If Me.OptAb(0).Value Then
            Me.Report1.SetFormula("ImpNom= 'N'", 4)
            Me.Report1.SetFormula("AnaSin= 'S'", 5)
        Else
            Me.Report1.SetFormula("ImpNom= 'S'", 4)
            Me.Report1.SetFormula("AnaSin= 'A'", 5)
        End If
        ' opRes picks the printed levels in slots 6 to 9. 0 sets none (TpRes 0); 1 sets branch
        ' (1); 2 sets branch, lotação and unit (3); 3 sets branch and unit (2). With no opRes set,
        ' these slots are left untouched.
        If Me.opRes(0).Value Then
            Me.Report1.SetFormula("ImpFil= 'N'", 6)
            Me.Report1.SetFormula("ImpLot= 'N'", 7)
            Me.Report1.SetFormula("ImpUN= 'N'", 8)
            Me.Report1.SetFormula("TpRes= 0", 9)
        ElseIf Me.opRes(1).Value Then
            Me.Report1.SetFormula("ImpFil= 'S'", 6)
            Me.Report1.SetFormula("ImpLot= 'N'", 7)
            Me.Report1.SetFormula("ImpUN= 'N'", 8)
            Me.Report1.SetFormula("TpRes= 1", 9)
        ElseIf Me.opRes(2).Value Then
            ' Under opRes(2), ChkDesprezaFilial turns only the branch level off; lotação and unit
            ' stay on.
            If Me.ChkDesprezaFilial.Value = VBRUN.CheckBoxConstants.vbChecked Then
                Me.Report1.SetFormula("ImpFil= 'N'", 6)
            Else
                Me.Report1.SetFormula("ImpFil= 'S'", 6)
            End If
            Me.Report1.SetFormula("ImpLot= 'S'", 7)
            Me.Report1.SetFormula("ImpUN= 'S'", 8)
            Me.Report1.SetFormula("TpRes= 3", 9)
        ElseIf Me.opRes(3).Value Then
            Me.Report1.SetFormula("ImpFil= 'S'", 6)
            Me.Report1.SetFormula("ImpLot= 'N'", 7)
            Me.Report1.SetFormula("ImpUN= 'S'", 8)
            Me.Report1.SetFormula("TpRes= 2", 9)
        End If
        '
        If Me.opRes(2).Value Then
            ' Slots 10 to 12 are filled only for opRes(2), and the empty strings clear slots 10
            ' and 11 in the other cases. EstrLot 1 goes with the list-based filters above; 2 goes
            ' with the prefix filters, whose length goes in slot 11.
            If Me.opCriQbr(0).Value Then
                If Me.opEstrLot(0).Value Then
                    Me.Report1.SetFormula("EstrLot= 1", 10)
                    Me.Report1.SetFormula("", 11)
                Else
                    Me.Report1.SetFormula("EstrLot= 2", 10)
                    Me.Report1.SetFormula("NroPosLot= " & lintNroPosLot, 11)
                End If
            ElseIf Me.opCriQbr(2).Value Then
                If Me.opEstrCC(0).Value Then
                    Me.Report1.SetFormula("EstrLot= 1", 10)
                    Me.Report1.SetFormula("", 11)
                Else
                    Me.Report1.SetFormula("EstrLot= 2", 10)
                    Me.Report1.SetFormula("NroPosLot= " & lintNroPosCCu, 11)
                    ' Only the cost-center prefix case also sends the structure name, in slot 12.
                    Me.Report1.SetFormula("NomeEstrLot= '" & txSubDvCC.Text & "'", 12)
                End If
            Else
                Me.Report1.SetFormula("EstrLot= 1", 10)
                Me.Report1.SetFormula("", 11)
            End If
        Else
            Me.Report1.SetFormula("", 10)
            Me.Report1.SetFormula("", 11)
        End If
        '
        If Me.opOrdem(0).Value Then
            ' Slot 13 takes break order 1 to 4 from opOrdem. With opOrdem(2) and ChkAgrupCPF
            ' checked, the second call overwrites 3 with 5.
            Me.Report1.SetFormula("OrdemQuebra= 1", 13)
        Else
            If Me.opOrdem(1).Value Then
                Me.Report1.SetFormula("OrdemQuebra= 2", 13)
            Else
                If Me.opOrdem(2).Value Then
                    Me.Report1.SetFormula("OrdemQuebra= 3", 13)
                    If Me.ChkAgrupCPF.Value = VBRUN.CheckBoxConstants.vbChecked Then
                        Me.Report1.SetFormula("OrdemQuebra= 5", 13)
                    End If
                Else
                    Me.Report1.SetFormula("OrdemQuebra= 4", 13)
                End If
            End If
        End If
        '
        If Me.ChkDesprezaFilial.Value = VBRUN.CheckBoxConstants.vbChecked Then
            Me.Report1.SetFormula("DesprezaFilial= 1", 14)
        Else
            Me.Report1.SetFormula("DesprezaFilial= 0", 14)
        End If

        ' Consolidado is 1 only for optOpc(5), the same option that skips the login-company
        ' filter.
        Me.Report1.SetFormula("Consolidado = " & If(Me.optOpc(5).Value, "1", "0"), 15)

        '
        ''- Arquivo de impressão
        '
        If Me.opRel(0).Value Then
            ' Titulo, in slot 16, is the trimmed group title checked at the start.
            Me.Report1.SetFormula("Titulo= '" & Trim(Me.txDenomGrupo.Text) & "'", 16)
            ' oGrupam is loaded six times in a row for group wgCodGrupo of P_EmpRubrica. MontaSet
            ' is called again before each pass, and each pass reads with LeProximo until Retorno
            ' is nonzero or a subgroup passes the limit.
            With oGrupam
                .CodEmpresa = P_EmpRubrica
                .CodGrupo = wgCodGrupo
                .TotalSet = True
                .MontaSet()
                '
                If .Retorno <> 0 Then
                    ' An empty set ends the routine here. The pointer is reset by hand because
                    ' this path does not go through exit_proc.
                    Call VB6Methods.MsgBox6("Não há subgrupos cadastrados para o grupo selecionado", MsgBoxStyle.Critical, "Critica")
                    Me.MousePointer = 0
                    Exit Sub
                Else
                    If Me.chk19Colunas.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                        Do While .Retorno = 0
                            ' Headers are named Cabec plus the two-digit subgroup and go in slot
                            ' 100 plus the subgroup, so subgroup 7 gives Cabec07 in slot 107. The
                            ' first subgroup over 11 ends the pass, and later entries are not
                            ' read.
                            If .CodSubGrupo <= 11 Then
                                '-> Cabeçalho de grupamento
                                Me.Report1.SetFormula("Cabec" & VB.Right("00" & CStr(.CodSubGrupo), 2) & "= '" & Trim(.DenomGrupamento) & "'", .CodSubGrupo + 100)
                            Else
                                Exit Do
                            End If
                            .LeProximo()
                        Loop
                    Else
                        Do While .Retorno = 0
                            ' With chk19Colunas checked, the limit is 20 instead of 11.
                            If .CodSubGrupo <= 20 Then
                                '-> Cabeçalho de grupamento
                                Me.Report1.SetFormula("Cabec" & VB.Right("00" & CStr(.CodSubGrupo), 2) & "= '" & Trim(.DenomGrupamento) & "'", .CodSubGrupo + 100)
                            Else
                                Exit Do
                            End If
                            .LeProximo()
                        Loop
                    End If
                End If
                ''- Formula do grupamento pedido em exame
                .CodEmpresa = P_EmpRubrica
                .CodGrupo = wgCodGrupo
                .TotalSet = True
                .MontaSet()
                If .Retorno <> 0 Then
                    Call VB6Methods.MsgBox6("Não há subgrupos cadastrados para o grupo selecionado", MsgBoxStyle.Critical, "Critica")
                    Me.MousePointer = 0
                    Exit Sub
                Else
                    If Me.chk19Colunas.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                        Do While .Retorno = 0
                            ' This pass fills slot 200 plus the subgroup. Only subgroups with a
                            ' nonblank Reserva get a formula.
                            If .CodSubGrupo <= 11 Then
                                '-> Cabeçalho de grupamento
                                If Trim(.Reserva) <> "" Then
                                    ' In the normal layout this break formula, built by
                                    ' fAjustaFormula, is set whatever chkTotal says.
                                    Me.Report1.SetFormula("QbrNroMatriculaOuNomeExtensoSubGrupo" & VB.Right("00" & .CodSubGrupo, 2) & " = " & Me.fAjustaFormula("QbrNroMatriculaOuNomeExtenso", ByVal6(.CodSubGrupo), ByVal6(.Reserva)), .CodSubGrupo + 200)
                                End If
                            Else
                                Exit Do
                            End If
                            .LeProximo()
                        Loop
                    Else
                        Do While .Retorno = 0
                            If .CodSubGrupo <= 20 Then
                                '-> Cabeçalho de grupamento
                                If Trim(.Reserva) <> "" Then
                                    ' In the 19-column layout the slot-200 formula is TNValor plus
                                    ' the subgroup. fMontaFormula builds it, or fMontaFormulaEsp
                                    ' when chkTotal is checked.
                                    If Me.chkTotal.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                                        Me.Report1.SetFormula("TNValor" & VB.Right("00" & CStr(.CodSubGrupo), 2) & "= " & Me.fMontaFormula("TNValor", .CodSubGrupo, .Reserva), .CodSubGrupo + 200)
                                    Else
                                        Me.Report1.SetFormula("TNValor" & VB.Right("00" & CStr(.CodSubGrupo), 2) & "= " & Me.fMontaFormulaEsp("TNValor", .CodSubGrupo, .Reserva), .CodSubGrupo + 200)
                                    End If
                                End If
                                '
                            Else
                                Exit Do
                            End If
                            '
                            .LeProximo()
                        Loop
                    End If
                End If
                ''- Formula para o(s) código(s) de lotação do grupamento pedido em exame
                .CodEmpresa = P_EmpRubrica
                .CodGrupo = wgCodGrupo
                .TotalSet = True
                .MontaSet()
                If .Retorno <> 0 Then
                    Call VB6Methods.MsgBox6("Não há subgrupos cadastrados para o grupo selecionado", MsgBoxStyle.Critical, "Critica")
                    Me.MousePointer = 0
                    Exit Sub
                Else
                    If Me.chk19Colunas.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                        Do While .Retorno = 0
                            If .CodSubGrupo <= 11 Then
                                '-> Cabeçalho de grupamento
                                If Trim(.Reserva) <> "" Then
                                    ' Slot 300 plus the subgroup holds the lotação break formula,
                                    ' set only when chkTotal is checked. The 19-column layout uses
                                    ' TLValor from fMontaFormulaEsp instead.
                                    If Me.chkTotal.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                        Me.Report1.SetFormula("QbrCodLotacaoSubGrupo" & VB.Right("00" & .CodSubGrupo, 2) & " = " & Me.fAjustaFormula("QbrCodLotacao", ByVal6(.CodSubGrupo), ByVal6(.Reserva)), .CodSubGrupo + 300)
                                    End If
                                End If
                            Else
                                Exit Do
                            End If
                            .LeProximo()
                        Loop
                    Else
                        Do While .Retorno = 0
                            If .CodSubGrupo <= 20 Then
                                '-> Cabeçalho de grupamento
                                If Trim(.Reserva) <> "" Then
                                    If Me.chkTotal.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                        Me.Report1.SetFormula("TLValor" & VB.Right("00" & CStr(.CodSubGrupo), 2) & "= " & Me.fMontaFormulaEsp("TLValor", .CodSubGrupo, .Reserva), .CodSubGrupo + 300)
                                    End If
                                End If
                            Else
                                Exit Do
                            End If
                            .LeProximo()
                        Loop
                    End If

                End If
                ''- Formula para o(s) código(s) de unidade de negócio do grupamento pedido em exame
                .CodEmpresa = P_EmpRubrica
                .CodGrupo = wgCodGrupo
                .TotalSet = True
                .MontaSet()
                If .Retorno <> 0 Then
                    Call VB6Methods.MsgBox6("Não há subgrupos cadastrados para o grupo selecionado", MsgBoxStyle.Critical, "Critica")
                    Me.MousePointer = 0
                    Exit Sub
                Else
                    ' The unit pass, in slot 400 plus the subgroup, has no 19-column branch. It
                    ' stops at the first subgroup over 11 and also needs chkTotal checked.
                    Do While .Retorno = 0
                        If .CodSubGrupo <= 11 Then
                            '-> Cabeçalho de grupamento
                            If Trim(.Reserva) <> "" Then
                                If Me.chkTotal.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                    Me.Report1.SetFormula("QbrCodUnidadeNegocioSubGrupo" & VB.Right("00" & .CodSubGrupo, 2) & " = " & Me.fAjustaFormula("QbrCodUnidadeNegocio", ByVal6(.CodSubGrupo), ByVal6(.Reserva)), .CodSubGrupo + 400)
                                End If
                            End If
                        Else
                            Exit Do
                        End If
                        .LeProximo()
                    Loop
                End If
                ''- Formula para o(s) número(s) de filial(is) do grupamento pedido em exame
                .CodEmpresa = P_EmpRubrica
                .CodGrupo = wgCodGrupo
                .TotalSet = True
                .MontaSet()
                If .Retorno <> 0 Then
                    Call VB6Methods.MsgBox6("Não há subgrupos cadastrados para o grupo selecionado", MsgBoxStyle.Critical, "Critica")
                    Me.MousePointer = 0
                    Exit Sub
                Else
                    If Me.chk19Colunas.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                        Do While .Retorno = 0
                            If .CodSubGrupo <= 11 Then
                                '-> Cabeçalho de grupamento
                                If Trim(.Reserva) <> "" Then
                                    ' Branch formulas go in slot 500 plus the subgroup under the
                                    ' same chkTotal rule, as TFValor in the 19-column layout.
                                    If Me.chkTotal.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                        Me.Report1.SetFormula("QbrNroFilialSubGrupo" & VB.Right("00" & .CodSubGrupo, 2) & " = " & Me.fAjustaFormula("QbrNroFilial", ByVal6(.CodSubGrupo), ByVal6(.Reserva)), .CodSubGrupo + 500)
                                    End If
                                End If
                            Else
                                Exit Do
                            End If
                            .LeProximo()
                        Loop
                    Else
                        Do While .Retorno = 0
                            If .CodSubGrupo <= 20 Then
                                '-> Cabeçalho de grupamento
                                If Trim(.Reserva) <> "" Then
                                    If Me.chkTotal.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                        Me.Report1.SetFormula("TFValor" & VB.Right("00" & CStr(.CodSubGrupo), 2) & "= " & Me.fMontaFormulaEsp("TFValor", .CodSubGrupo, .Reserva), .CodSubGrupo + 500)
                                    End If
                                End If
                            Else
                                Exit Do
                            End If
                            .LeProximo()
                        Loop
                    End If

                End If
                ''- Formula para o(s) código(s) de empresa(s) do grupamento pedido em exame
                .CodEmpresa = P_EmpRubrica
                .CodGrupo = wgCodGrupo
                .TotalSet = True
                .MontaSet()
                If .Retorno <> 0 Then
                    Call VB6Methods.MsgBox6("Não há subgrupos cadastrados para o grupo selecionado", MsgBoxStyle.Critical, "Critica")
                    Me.MousePointer = 0
                    Exit Sub
                Else
                    If Me.chk19Colunas.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                        Do While .Retorno = 0
                            If .CodSubGrupo <= 11 Then
                                '-> Cabeçalho de grupamento
                                If Trim(.Reserva) <> "" Then
                                    ' Company formulas go in slot 600 plus the subgroup, as
                                    ' TEValor in the 19-column layout.
                                    If Me.chkTotal.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                        Me.Report1.SetFormula("QbrCodEmpresaSubGrupo" & VB.Right("00" & .CodSubGrupo, 2) & " = " & Me.fAjustaFormula("QbrCodEmpresa", ByVal6(.CodSubGrupo), ByVal6(.Reserva)), .CodSubGrupo + 600)
                                    End If
                                End If
                            Else
                                Exit Do
                            End If
                            .LeProximo()
                        Loop
                    Else
                        Do While .Retorno = 0
                            If .CodSubGrupo <= 20 Then
                                '-> Cabeçalho de grupamento
                                If Trim(.Reserva) <> "" Then
                                    If Me.chkTotal.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                        Me.Report1.SetFormula("TEValor" & VB.Right("00" & CStr(.CodSubGrupo), 2) & "= " & Me.fMontaFormulaEsp("TEValor", .CodSubGrupo, .Reserva), .CodSubGrupo + 600)
                                    End If
                                End If
                            Else
                                Exit Do
                            End If
                            .LeProximo()
                        Loop
                    End If
                End If
            End With

            If FlagUnica = 1 Then    'duas opções para o subtítulo do relatório
                If subTitulo.Text = "" Then
                    ' With one competence and no typed subtitle, the box gets that competence's
                    ' code and description and keeps the text afterwards.
                    subTitulo.Text = wChave
                End If
            End If

            ' Slots from 701 up hold the page and layout options of the group report files.
            Me.Report1.SetFormula("subTitulo= '" & Me.subTitulo.Text & "'", 701)

            ' The break criterion picks the report file: opCriQbr(0) for lotação, 2 for cost
            ' center, 1 for the fihCodGrps list. Each name comes from CR_f76MontaNomeExterno.
            If Me.opCriQbr(0).Value Then
                ' Retorna a posição inicial e final da lotação caso o usuário
                ' também tenha pedido a impressão por nomes
                Me.Report1.SetFormula("P_CstGlb = '" & CR77LibLogin.HSIS.CustomID & "'", 702)
                ' These positions stay 0 unless the custom lotação slice branch ran.
                Me.Report1.SetFormula("PosIniLot = " & CStr(WPosIniLot), 703)
                Me.Report1.SetFormula("QtdePosLot = " & CStr(WQtdePosLot), 704)
                Me.Report1.SetFormula("NPag = " & CStr(Me.chkPagNova.Value), 705)
                ''-Nome do relatório externo
                If Me.chk19Colunas.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                    Me.Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrgrrSch", False, 0)
                Else
                    ' OptExporta is sent only in the 19-column layout, the only layout that can
                    ' export.
                    Me.Report1.SetFormula("OptExporta = " & CStr(Me.ChkExpTxt.Value), 706)
                    Me.Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrgrb", False, 0)
                End If
            ElseIf Me.opCriQbr(2).Value Then
                Me.Report1.SetFormula("QuebraMO = " & CStr(Me.chkMO.Value), 702)
                ''-Nome do relatório externo
                Me.Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrgrc", False, 0)
            ElseIf Me.opCriQbr(1).Value Then
                Me.Report1.SetFormula("NPag = " & CStr(Me.chkPagNova.Value), 702)
                '
                ''-Nome do relatório externo
                Me.Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrggp", False, 0)
            End If
        Else
            ' Outside the group report a single file is used. For this custom ID its slice
            ' positions go in slots 100 to 102, and the page option goes in slot 103 for all IDs.
            If CR77LibLogin.HSIS.CustomID = "CST0003" Then
                '
                Me.Report1.SetFormula("P_CstGlb = '" & CR77LibLogin.HSIS.CustomID & "'", 100)
                Me.Report1.SetFormula("PosIniLot = " & CStr(WPosIniLot), 101)
                Me.Report1.SetFormula("QtdePosLot = " & CStr(WQtdePosLot), 102)
                '
            End If
            Me.Report1.SetFormula("NPag = " & CStr(Me.chkPagNova.Value), 103)
            Me.Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrflrr", False, 0)
        End If

        ' Export happens only in the 19-column layout with ChkExpTxt checked; every other case
        ' runs the report through Action(1).
        If Me.chk19Colunas.Value = VBRUN.CheckBoxConstants.vbChecked And Me.ChkExpTxt.Value = VBRUN.CheckBoxConstants.vbChecked Then
            ' The report is first written to a fixed temp file in the session temp folder, with
            ' PrintFormatType 11.
            Me.Report1.PrintFileName = CR77LibLogin.HSIS.DiretorioTemp & "Tmp_rrrgrb_o.ttx"
            Me.Report1.PrintFormatType = 11
            If Me.Report1.Exporta(False) = False Then
                ' A failed export shows the report's own error code and text, and the routine then
                ' ends normally.
                i = oErr.CR_ExibeErros(Me.Report1.CodErro, Me.Report1.MsgErro, 16, "Exportação", 0)
            Else
                ' Lets pending window messages run before the dialog opens.
                VB6Methods.DoEvents6()
                oCmdDialog = CR77LibConfig.oCmdDialog
                With oCmdDialog
                    .DialogTitle = "Salva arquivo como"
                    .Filter = "(*.txt)|*.txt"
                    .FileName = "rrrgrb_o"
                    .InitDir = CR77LibLogin.HSIS.DiretorioTemp
                    ' With CancelError set, a cancelled dialog raises an error that TratErro
                    ' catches. Action = 2 opens the save dialog.
                    .CancelError = True
                    .Action = 2
                    ' The temp file is copied line by line to the chosen name with every double
                    ' quote removed, and the temp file is then deleted.
                    If .FileName <> "" Then
                        ' The second FreeFile6 call comes after the first file is opened, so the
                        ' two handles differ.
                        HandleOrigem = VB6FileMethods.FreeFile6(0)
                        VB6FileMethods.FileOpen6(HandleOrigem, CR77LibLogin.HSIS.DiretorioTemp & "Tmp_rrrgrb_o.ttx", OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
                        HandleDestino = VB6FileMethods.FreeFile6(0)
                        VB6FileMethods.FileOpen6(HandleDestino, .FileName, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
                        Dim tmp As String
                        Do While Not VB6FileMethods.EOF6(HandleOrigem)
                            tmp = VB6FileMethods.FileLineInput6(HandleOrigem)
                            tmp = Replace(tmp, """", "")
                            VB6FileMethods.FilePrintLine6(HandleDestino, tmp)
                        Loop
                        VB6FileMethods.FileClose6(HandleDestino)
                        VB6FileMethods.FileClose6(HandleOrigem)
                        Kill(CR77LibLogin.HSIS.DiretorioTemp & "Tmp_rrrgrb_o.ttx")
                        oCmdDialog = Nothing
                    End If
                End With
            End If
        Else
            If Me.Report1.Action(1) = False Then
                i = oErr.CR_ExibeErros(Me.Report1.CodErro, Me.Report1.MsgErro, 16, "Impressão", 0)
            End If
        End If

exit_proc:
        ' Closes any export file still open when an error or the unit-code check jumps here.
        If HandleOrigem <> 0 Then VB6FileMethods.FileClose6(HandleOrigem)
        If HandleDestino <> 0 Then VB6FileMethods.FileClose6(HandleDestino)
        Me.MousePointer = 0
        Exit Sub

TratErro:
        ' A dialog cancel only resets the pointer, and the routine ends without a message.
        If Err.Number = 32755 Then '- cancelou no Commondialog
            Me.MousePointer = 0
        Else
            ' Any other error is shown with its number and text and then leaves through exit_proc.
            i = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
            Resume exit_proc
        End If

    End Sub
End Class
