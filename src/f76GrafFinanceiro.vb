' Builds data for financial charts from payroll header and detail rows and then opens a report on
' it. Form_Load sets defaults and fills the subgroup and payroll-type lists. Picklist events
' (cmdPLst_Click, then PL1_Change) store the chosen group, lotação, lotação structure or GPS in
' form fields. sImprime checks those choices and reads FICHAFINANC_HEADER rows in an order that
' matches the chosen grouping. It sums detail amounts per subgroup into vtQbr and writes rows
' through oGrfFin whenever the break key changes, using the Ant/Atu field pairs and vtQbr as state
' shared between its steps.
Partial Class f76GrafFinanceiro
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Header recordset: it first holds the row count, then the ordered FICHAFINANC_HEADER rows
    ''' that the break loop in sImprime walks.
    ''' </summary>
    Dim dsetHD As ADODB.Recordset
    ''' <summary>
    ''' Detail recordset, reloaded for each header row in the FimImpResumos step.
    ''' </summary>
    Dim dsetDT As ADODB.Recordset
    ''' <summary>
    ''' Row writer for the chart data; sImprime sets its key and value properties and then calls
    ''' SalvaDireto for each row.
    ''' </summary>
    Dim oGrfFin As New o76GrafFinanceiro
    ''' <summary>
    ''' Lotação-structure choice from picklist index 1; sImprime passes it to
    ''' CR_f76LotacaoNroPosicoes to get the lotação prefix length.
    ''' </summary>
    Dim nroPrm As Short
    ''' <summary>
    ''' Checked payroll types as four-digit codes, filled from index 1; index 0 is not used.
    ''' </summary>
    Dim vtTpFol() As String
    ''' <summary>
    ''' Codes and list texts of the checked subgroups, as parallel arrays from index 1, used for the
    ''' detail filter and for the zero rows in FimImpResEmp.
    ''' </summary>
    Dim vtSubGrupo() As Short
    Dim vtDenSubGrupo() As String
    ''' <summary>
    ''' Break key of the header row being read; it is compared field by field with the matching Ant
    ''' fields to find which level changed.
    ''' </summary>
    Dim iNroFilialAtu As Short
    Dim iCodGpsAtu As Short
    Dim sCodLotacaoAtu As String = ""
    Dim lCompetAtu As Integer
    ''' <summary>
    ''' Break key of the rows summed so far; FimImpRes and FimImpResEmp write under these values,
    ''' and QbrFimImp copies the Atu values into them.
    ''' </summary>
    Dim iNroFilialAnt As Short
    Dim iCodGpsAnt As Short
    Dim sCodLotacaoAnt As String = ""
    Dim lCodPessoaAnt As Integer
    Dim lCompetAnt As Integer
    ''' <summary>
    ''' Per-subgroup sums for the current person and competence, indexed by subgroup code; a slot
    ''' whose SbGrp is 0 counts as empty, so only codes 1 to 5000 are written out.
    ''' </summary>
    Dim vtQbr(5000) As TD_Subgrupos
    ''' <summary>
    ''' Chosen rubric group; it filters both the subgroup list and the detail query.
    ''' </summary>
    Dim iCodGrupo As Short
    ''' <summary>
    ''' Lotação code and GPS code from the picklist, used only when the scope is the specific
    ''' option.
    ''' </summary>
    Dim sLotac As String = ""
    Dim iGps As Short
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' True when module option 6/10 holds anything other than blank or "0"; then only payroll types
    ''' that pass CR_f76VerifPerfilFolha are listed.
    ''' </summary>
    Dim bVincEspFolhaUsr As Boolean
    ''' <summary>
    ''' Raw text of module option 6/31: a single group code preselects that group, and any other
    ''' value is pasted into the group picklist as an IN list.
    ''' </summary>
    Dim sListaGrupos As String = ""


    ''' <summary>
    ''' Refills the checked list with "code - name" entries for every subgroup of iCodGrupo;
    ''' sImprime later cuts the code back out of this text, so the two formats must stay in step.
    ''' </summary>
    Private Sub sCarregaSubGrupo(ByRef pLstSubGrupo As VBLibrary.VB6CheckedListBox)

        On Error GoTo TrataErro

        Dim sSql As String = ""
        Dim RS As ADODB.Recordset

        pLstSubGrupo.Clear()

        sSql = "SELECT * FROM GRUPAMENTO WHERE gsgCodEmpresa = '" & Replace(P_EmpRubrica, "'", "''") & "'"
        sSql = sSql & " AND gsgCodGrupo = " & CStr(iCodGrupo) & " ORDER BY gsgCodSubGrupo"

        RS = HSIS.BDConexao.Execute(sSql)

        If Not RS.EOF Then

            While Not RS.EOF

                pLstSubGrupo.AddItem(RS.Fields("gsgCodSubGrupo").Value & " - " & RS.Fields("gsgDenomGrupamento").Value)

                RS.MoveNext()

            End While

        End If

FechaArquivos:

        RS = Nothing

        Exit Sub

TrataErro:

        Call oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carga Subgrupos")

        Resume FechaArquivos

    End Sub

    ''' <summary>
    ''' Lists payroll types as the code in "00\.00" form plus the name, so code 101 shows as "01.01
    ''' - name"; sImprime rebuilds "0101" from characters 1-2 and 4-5.
    ''' </summary>
    Private Sub sCarregaTpFol(ByRef pLstTpFol As VBLibrary.VB6CheckedListBox)


        On Error GoTo TrataErro

        Dim sSql As String = "SELECT tflCodFolha,tflDenominRotina "
        Dim RS As ADODB.Recordset

        sSql = sSql & " FROM TIPOFOLHA WHERE tflCodEmpresa = '" & Replace(P_EmpTpFolha, "'", "''") & "'"

        sSql = sSql & " ORDER BY tflCodFolha"

        RS = HSIS.BDConexao.Execute(sSql)

        If Not RS.EOF Then

            While Not RS.EOF

                ' With the per-user link on, a type is listed only if CR_f76VerifPerfilFolha
                ' returns True for its code.
                If bVincEspFolhaUsr Then

                    If oModObj.CR_f76VerifPerfilFolha(CStr(RS.Fields("tflCodFolha").Value)) = True Then

                        pLstTpFol.AddItem(VBLibrary.VB6Methods.Format6(RS.Fields("tflCodFolha").Value, "00\.00") & " - " & RS.Fields("tflDenominRotina").Value)

                    End If

                Else

                    pLstTpFol.AddItem(VBLibrary.VB6Methods.Format6(RS.Fields("tflCodFolha").Value, "00\.00") & " - " & RS.Fields("tflDenominRotina").Value)

                End If

                RS.MoveNext()

            End While

        End If

FechaArquivos:

        RS = Nothing

        Exit Sub

TrataErro:

        Call oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carga Cód. Folhas")

        Resume FechaArquivos

    End Sub

    ''' <summary>
    ''' These four buttons check or uncheck all entries of the payroll-type or subgroup list.
    ''' </summary>
    Private Sub cmdDesmTodos_Click() Handles cmdDesmTodos.Click
        For i As Short = 0 To lstTpFol.ListCount - 1
            lstTpFol.Selected(i) = False
        Next i
    End Sub

    Private Sub cmdDesmTodosSG_Click() Handles cmdDesmTodosSG.Click
        For i As Short = 0 To lstSubGrupo.ListCount - 1
            lstSubGrupo.Selected(i) = False
        Next i
    End Sub


    ''' <summary>
    ''' Checks the form, fills the chart table through a label-based control-break loop and opens
    ''' the report. The method keeps its own return stack, iCol. Each step pushes a code and jumps
    ''' to a shared block (FimImpResumos, FimImpRes, FimImpResEmp or QbrFimImp). Every block ends at
    ''' Qbr9000, which pops the code and jumps to the next step. The attribute stops the JIT from
    ''' inlining or optimising the method.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining Or System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)> _
    Private Sub sImprime()

        Dim iCol As New Stack(Of Integer)
        On Error GoTo TrataErro

        Dim iFol As Short
        Dim sTpFol As String = ""
        Dim iSb As Short
        Dim sSbGrp As String = ""
        Dim SQL As String = ""
        Dim SQLDIN As String = ""
        Dim Sel As String = ""
        Dim nModo As Object = Nothing
        Dim lNroReg As Integer
        Dim iTempo As Short
        Dim iNumTpFol As Short = 0
        Dim bTodosTpFol As Boolean
        Dim iNumSGrp As Short
        Dim bTodosSGrp As Boolean
        Dim lCompetIni As Integer
        Dim lCompetFim As Integer
        Dim lQtdCompet As Short
        Dim lCompet As Integer
        Dim iAno As Short
        Dim iMes As Short

        ' Collects the checked payroll types; an entry "01.01 - name" is stored as "0101".
        For iFol = 0 To lstTpFol.ListCount - 1

            If lstTpFol.Selected(iFol) Then

                sTpFol = lstTpFol.List(iFol)

                sTpFol = Strings.Left(sTpFol, 2) & Mid(sTpFol, 4, 2)

                iNumTpFol = iNumTpFol + 1

                ReDim Preserve vtTpFol(iNumTpFol)

                vtTpFol(iNumTpFol) = sTpFol

            End If

        Next iFol

        ' Stops if no type is checked. With every type checked, bTodosTpFol stays False and no
        ' payroll filter is added; a partial choice sets it True, which adds an OR list.
        If iNumTpFol = 0 Then

            oErr.CR_Msg(267, vbOKOnly + vbCritical, "Crítica")

            Exit Sub

        ElseIf iNumTpFol = lstTpFol.ListCount Then

            bTodosTpFol = False

        Else

            bTodosTpFol = True

        End If

        ' A group must have been chosen, since both the subgroups and the details are filtered by
        ' iCodGrupo.
        If Trim(txDenomGrupo.Text) = "" Then

            oErr.CR_Msg(24, vbCritical + vbOKOnly, "Crítica")

            cmdPLst(2).SetFocus()

            Exit Sub

        End If

        iNumSGrp = 0

        ' For "12 - name", InStr finds the dash at 4 and Left(…, 2) keeps "12"; this relies on one
        ' space before the dash.
        For iSb = 0 To lstSubGrupo.ListCount - 1

            If lstSubGrupo.Selected(iSb) Then

                sSbGrp = lstSubGrupo.List(iSb)
                Dim i As Short = InStr(sSbGrp, "-")

                sSbGrp = Strings.Left(sSbGrp, i - 2)

                iNumSGrp = iNumSGrp + 1

                ReDim Preserve vtSubGrupo(iNumSGrp)
                ReDim Preserve vtDenSubGrupo(iNumSGrp)

                vtSubGrupo(iNumSGrp) = Val(sSbGrp)
                vtDenSubGrupo(iNumSGrp) = lstSubGrupo.List(iSb)

            End If

        Next

        ' Same rule as for payroll types: with every subgroup checked, the detail query gets no
        ' subgroup filter.
        If iNumSGrp = 0 Then

            Call VBLibrary.VB6Methods.MsgBox6("Não há Subgrupo selecionado!", MsgBoxStyle.Critical, "Crítica")

            Exit Sub

        ElseIf iNumSGrp = lstSubGrupo.ListCount Then

            bTodosSGrp = False

        Else

            bTodosSGrp = True

        End If

        If Not VBLibrary.VB6Methods.IsDate6(txeDataInicial.FormattedText) Then

            Call oErr.CR_Msg(535, vbCritical + vbOKOnly, "Crítica")

            txeDataInicial.SetFocus()

            Exit Sub

        End If

        If Not VBLibrary.VB6Methods.IsDate6(txeDataFinal.FormattedText) Then

            Call oErr.CR_Msg(535, vbCritical + vbOKOnly, "Crítica")

            txeDataFinal.SetFocus()

            Exit Sub

        End If

        ' Competence is yyyymm taken from the dd/mm/yyyy text (year from characters 7-10, month
        ' from 4-5), so comparing the numbers orders months correctly.
        lCompetIni = Val(Mid(txeDataInicial.FormattedText, 7, 4) & Mid(txeDataInicial.FormattedText, 4, 2))
        lCompetFim = Val(Mid(txeDataFinal.FormattedText, 7, 4) & Mid(txeDataFinal.FormattedText, 4, 2))

        If lCompetIni > lCompetFim Then

            Call oErr.CR_Msg(283, vbCritical + vbOKOnly, "Crítica")

            txeDataFinal.SetFocus()

            Exit Sub

        End If

        ' Counts the months from start to end inclusive, rolling month 13 over to month 1 of the
        ' next year. From month 11 of one year to month 2 of the next gives 4. The body runs at
        ' least once, so equal start and end count as 1.
        lQtdCompet = 0
        lCompet = lCompetIni

        Do

            lQtdCompet = lQtdCompet + 1
            iAno = Val(Strings.Left(CStr(lCompet), 4))
            iMes = Val(Strings.Right(CStr(lCompet), 2))
            iMes = iMes + 1

            If iMes = 13 Then

                iAno = iAno + 1
                iMes = 1

            End If

            lCompet = VBLibrary.VB6Methods.Format6(iAno, "000#") & VBLibrary.VB6Methods.Format6(iMes, "0#")

        Loop Until lCompet > lCompetFim

        If lQtdCompet > 12 Then

            Call VBLibrary.VB6Methods.MsgBox6("O intervalo de seleção de competências abrange um período superior a 12 competências!", MsgBoxStyle.Information, "Crítica")

            Exit Sub

        End If

        ' With structure-based lotação, the lotação criterion and lotação grouping, iTempo is the
        ' prefix length from the chosen structure, which must have been picked; in all other cases
        ' it is 17. The prefix filter and the break key below use this length.
        If opEstrLot(1).Value = True Then

            If opRes(2).Value = True And opCriQbr(0).Value = True Then

                If txSubDvLot.Text = "" Then

                    oErr.CR_Msg(449, vbCritical + vbOKOnly, "Crítica")

                    cmdPLst(1).SetFocus()

                    Exit Sub

                End If

                iTempo = oModObj.CR_f76LotacaoNroPosicoes(nroPrm)

            Else

                iTempo = 17

            End If

        Else

            iTempo = 17

        End If

        ' A specific scope needs a chosen lotação under the lotação criterion, or a chosen GPS
        ' under the GPS criterion.
        If optOpc(2).Value = True And opCriQbr(0).Value = True Then

            If txNomeLotacao.Text = "" Then

                oErr.CR_Msg(24, 64, "Crítica")

                cmdPLst(0).SetFocus()

                Exit Sub

            End If

        End If

        If optOpc(2).Value = True And opCriQbr(1).Value = True Then

            If txCodGRPS.Text = "" Then

                oErr.CR_Msg(24, 64, "Crítica")

                cmdPLst(4).SetFocus()

                Exit Sub

            End If

        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' Exclui(False) runs with the same station, report code and company that the saved rows
        ' and the report selection formula use, before any row is written.
        With oGrfFin

            .NroEstacao = HSIS.NroEstacao
            .CodRelatorio = "GRFFIN"
            .CodEmpresa = HSIS.CodEmpresa

            .Exclui(False)

        End With

        With oProgresso

            .CR_iAtivaGlobal = False
            .CR_iPermiteInterromper = False

            .CR_iTituloJanela = "Gráficos Financeiros"
            .CR_iTituloProcesso = "Processando..."

        End With

        ' WHERE part shared by the count query and the data query, so both see the same rows.
        ' Competence bounds use yyyymm numbers; validity bounds use the raw dates, formatted for
        ' the database class.
        SQL = " FROM"
        SQL = SQL & " FICHAFINANC_HEADER"
        SQL = SQL & " WHERE fihCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        SQL = SQL & " AND fihDataCompet >= " & CStr(lCompetIni)
        SQL = SQL & " AND fihDataCompet <= " & CStr(lCompetFim)
        SQL = SQL & " AND fihDtInicVigencia >= " & oLib.CR_FormatData(txeDataInicial.FormattedText, HSIS.BDClasse)
        SQL = SQL & " AND fihDtFimVigencia <= " & oLib.CR_FormatData(txeDataFinal.FormattedText, HSIS.BDClasse)

        ' Only a partial payroll-type choice adds the bracketed OR list of fihTipoFolhaSecund
        ' values.
        If bTodosTpFol Then

            For iFol = 1 To iNumTpFol
                If iFol = 1 Then
                    SQL = SQL & " AND (fihTipoFolhaSecund = '" & Replace(vtTpFol(iFol), "'", "''") & "'"
                Else
                    SQL = SQL & " OR fihTipoFolhaSecund = '" & Replace(vtTpFol(iFol), "'", "''") & "'"
                End If
            Next

            SQL = SQL & ")"

        End If

        ' Scope option 1 limits rows to the chosen filial. Option 2 also limits them to the chosen
        ' GPS, or to the chosen lotação: the whole code, or its first iTempo characters compared
        ' with the substring function that matches the database class.
        If optOpc(1).Value = True Then
            SQL = SQL & " AND fihNroFilial = " & cbFilial.ItemData(cbFilial.ListIndex)
        ElseIf optOpc(2).Value = True Then
            SQL = SQL & " AND fihNroFilial = " & cbFilial.ItemData(cbFilial.ListIndex)
            If opCriQbr(0).Value = True Then
                If opEstrLot(0).Value = True Then
                    SQL = SQL & " AND fihCodLotacao = '" & Replace(sLotac, "'", "''") & "'"
                Else
                    If HSIS.BDClasse = 0 Then
                        SQL = SQL & " AND mid(fihCodLotacao,1," & CStr(iTempo) & ") = '" & Replace(Strings.Left(sLotac, iTempo), "'", "''") & "'"
                    ElseIf HSIS.BDClasse = 1 Then
                        SQL = SQL & " AND Substr(fihCodLotacao,1," & CStr(iTempo) & ") = '" & Replace(Strings.Left(sLotac, iTempo), "'", "''") & "'"
                    ElseIf HSIS.BDClasse = 2 Then
                        SQL = SQL & " AND Substring(fihCodLotacao,1," & CStr(iTempo) & ") = '" & Replace(Strings.Left(sLotac, iTempo), "'", "''") & "'"
                    ElseIf HSIS.BDClasse = 3 Then
                        SQL = SQL & " AND Substr(fihCodLotacao,1," & CStr(iTempo) & ") = '" & Replace(Strings.Left(sLotac, iTempo), "'", "''") & "'"
                    End If
                End If
            ElseIf opCriQbr(1).Value = True Then
                SQL = SQL & " AND fihCodGRPS = " & CStr(iGps)
            End If
        End If

        SQLDIN = "SELECT Count(fihCodPessoa) as Total"
        SQLDIN = SQLDIN & SQL

        dsetHD = HSIS.BDConexao.Execute(SQLDIN)

        ' With no rows the run ends here. A positive total also guarantees that the first record
        ' read below exists, and that the division that follows is not by zero.
        If dsetHD.Fields("Total").Value = 0 Then

            oErr.CR_Msg(289, vbOKOnly + vbCritical, "Crítica")

            oProgresso.CR_Termina()

            GoTo TerminaSImprime

        End If

        ' Percent per record for the progress bar: 400 rows give 0.25 each, so record 200 shows
        ' 50.
        nModo = 100 / dsetHD.Fields("Total").Value

        SQLDIN = "SELECT * "
        SQLDIN = SQLDIN & SQL

        ' The sort order follows the grouping option so that rows with one break key arrive
        ' together: person then competence, or filial first, or filial plus lotação (or its
        ' prefix) or GPS first. The break loop depends on this order.
        If opRes(0).Value = True Then
            SQLDIN = SQLDIN & " ORDER BY fihCodPessoa, fihDataCompet ASC"
        ElseIf opRes(1).Value = True Then
            SQLDIN = SQLDIN & " ORDER BY fihNroFilial, fihCodPessoa, fihDataCompet ASC"
        ElseIf opRes(2).Value = True Then
            If opCriQbr(0).Value = True Then
                If opEstrLot(1).Value = True Then
                    If HSIS.BDClasse = 0 Then
                        SQLDIN = SQLDIN & " ORDER BY fihNroFilial, Mid(fihCodLotacao, 1, " & CStr(iTempo) & "),  fihCodPessoa, fihDataCompet ASC"
                    ElseIf HSIS.BDClasse = 1 Then
                        SQLDIN = SQLDIN & " ORDER BY fihNroFilial, Substr(fihCodLotacao, 1, " & CStr(iTempo) & "),  fihCodPessoa, fihDataCompet ASC"
                    ElseIf HSIS.BDClasse = 2 Then
                        SQLDIN = SQLDIN & " ORDER BY fihNroFilial, Substring(fihCodLotacao, 1, " & CStr(iTempo) & "),  fihCodPessoa, fihDataCompet ASC"
                    ElseIf HSIS.BDClasse = 3 Then
                        SQLDIN = SQLDIN & " ORDER BY fihNroFilial, Substr(fihCodLotacao, 1, " & CStr(iTempo) & "),  fihCodPessoa, fihDataCompet ASC"
                    End If
                Else
                    SQLDIN = SQLDIN & " ORDER BY fihNroFilial, fihCodLotacao, fihCodPessoa, fihDataCompet ASC"
                End If
            Else
                SQLDIN = SQLDIN & " ORDER BY fihNroFilial, fihCodGRPS, fihCodPessoa, fihDataCompet ASC"
            End If
        End If

        dsetHD = HSIS.BDConexao.Execute(SQLDIN)

        ' The previous-key fields start from the first record so that it is not taken for a break.
        ' Fields outside the chosen grouping stay 0 or the X-filled value in both Ant and Atu, so
        ' they always compare equal.
        lNroReg = 0

        iNroFilialAnt = 0
        iCodGpsAnt = 0
        sCodLotacaoAnt = "XXXXXXXXXXXXXXXXX"

        If opRes(1).Value = True Then
            iNroFilialAnt = dsetHD.Fields("fihNroFilial").Value
        ElseIf opRes(2).Value = True Then
            iNroFilialAnt = dsetHD.Fields("fihNroFilial").Value
            If opCriQbr(0).Value = True Then
                If opEstrLot(1).Value = True Then
                    sCodLotacaoAnt = Strings.Left(dsetHD.Fields("fihCodLotacao").Value, iTempo)
                Else
                    sCodLotacaoAnt = dsetHD.Fields("fihCodLotacao").Value
                End If
            Else
                iCodGpsAnt = dsetHD.Fields("fihCodGrps").Value
            End If
        End If

        lCodPessoaAnt = dsetHD.Fields("fihCodPessoa").Value
        lCompetAnt = dsetHD.Fields("fihDataCompet").Value

        ' TipoRelatorio is 1 for the lotação criterion and 2 for GPS. TipoQuebraRelatorio is 1, 2
        ' or 3 for grouping by person, filial, or lotação/GPS. TipoQuebraLotacao is 1 for whole
        ' lotação codes and 2 for prefixes.
        With oGrfFin

            .NroEstacao = HSIS.NroEstacao
            .CodRelatorio = "GRFFIN"
            .CodEmpresa = HSIS.CodEmpresa

            If opCriQbr(0).Value = True Then
                .TipoRelatorio = 1
            Else
                .TipoRelatorio = 2
            End If

            If opRes(0).Value = True Then
                .TipoQuebraRelatorio = 1
                .TipoQuebraLotacao = 0
            ElseIf opRes(1).Value = True Then
                .TipoQuebraRelatorio = 2
                .TipoQuebraLotacao = 0
            Else
                .TipoQuebraRelatorio = 3
                If opCriQbr(0).Value = True Then
                    If opEstrLot(0).Value = True Then
                        .TipoQuebraLotacao = 1
                    Else
                        .TipoQuebraLotacao = 2
                    End If
                Else
                    .TipoQuebraLotacao = 0
                End If
            End If

        End With

        ' Enters the loop at the EOF check, so the first record is handled like all the others.
        GoTo VerificaEOF

InicioLoop:

        ' Builds the current row's key in the same way the previous key was built above.
        iNroFilialAtu = 0
        iCodGpsAtu = 0
        sCodLotacaoAtu = "XXXXXXXXXXXXXXXXX"

        If opRes(1).Value = True Then
            iNroFilialAtu = dsetHD.Fields("fihNroFilial").Value
        ElseIf opRes(2).Value = True Then
            iNroFilialAtu = dsetHD.Fields("fihNroFilial").Value
            If opCriQbr(0).Value = True Then
                If opEstrLot(1).Value = True Then
                    sCodLotacaoAtu = Strings.Left(dsetHD.Fields("fihCodLotacao").Value, iTempo)
                Else
                    sCodLotacaoAtu = dsetHD.Fields("fihCodLotacao").Value
                End If
            Else
                iCodGpsAtu = dsetHD.Fields("fihCodGrps").Value
            End If
        End If

        ' Finds the highest level that changed: filial, then lotação or GPS, then person, then
        ' competence. If the key and the competence are unchanged, only this row's details are
        ' added (code 1 or 12).
        If iNroFilialAnt = iNroFilialAtu Then

            If opCriQbr(0).Value = True Then

                If sCodLotacaoAnt = sCodLotacaoAtu Then

                    If lCodPessoaAnt = dsetHD.Fields("fihCodPessoa").Value Then

                        If lCompetAnt = dsetHD.Fields("fihDataCompet").Value Then

                            iCol.Push(1)
                            GoTo FimImpResumos

                        Else

                            iCol.Push(2)
                            GoTo FimImpRes

                        End If

                    Else

                        GoTo QbrPes

                    End If

                Else

                    GoTo QbrLot

                End If

            Else

                If iCodGpsAnt = iCodGpsAtu Then

                    If lCodPessoaAnt = dsetHD.Fields("fihCodPessoa").Value Then

                        If lCompetAnt = dsetHD.Fields("fihDataCompet").Value Then

                            iCol.Push(12)
                            GoTo FimImpResumos

                        Else

                            iCol.Push(13)
                            GoTo FimImpRes

                        End If

                    Else

                        GoTo QbrPesGps

                    End If

                Else

                    GoTo QbrTipoQbr

                End If

            End If

        Else

            GoTo QbrEmp

        End If

' Return points for a competence change on the lotação side.
Retorno2:

        iCol.Push(3)
        GoTo QbrFimImp

Retorno3:

        iCol.Push(4)
        GoTo FimImpResumos

' Person change: write the sums, move the key, then load the details (codes 5, 6 and 7).
QbrPes:

        iCol.Push(5)
        GoTo FimImpRes

Retorno5:

        iCol.Push(6)
        GoTo QbrFimImp

Retorno6:

        iCol.Push(7)
        GoTo FimImpResumos

' A lotação change adds FimImpResEmp between the write and the key move, so zero rows for every
' checked subgroup and competence are written under the old filial and lotação (codes 8 to 11).
QbrLot:

        iCol.Push(8)
        GoTo FimImpRes

Retorno8:

        iCol.Push(9)
        GoTo FimImpResEmp

Retorno9:

        iCol.Push(10)
        GoTo QbrFimImp

Retorno10:

        iCol.Push(11)
        GoTo FimImpResumos

' GPS-side version of Retorno2/Retorno3 for a competence change (codes 13 to 15).
Retorno13:

        iCol.Push(14)
        GoTo QbrFimImp

Retorno14:

        iCol.Push(15)
        GoTo FimImpResumos

' Person change under the GPS criterion (codes 16 to 18).
QbrPesGps:

        iCol.Push(16)
        GoTo FimImpRes

Retorno16:

        iCol.Push(17)
        GoTo QbrFimImp

Retorno17:

        iCol.Push(18)
        GoTo FimImpResumos

' GPS change, with the same four steps as a lotação change (codes 19 to 22).
QbrTipoQbr:

        iCol.Push(19)
        GoTo FimImpRes

Retorno19:

        iCol.Push(20)
        GoTo FimImpResEmp

Retorno20:

        iCol.Push(21)
        GoTo QbrFimImp

Retorno21:

        iCol.Push(22)
        GoTo FimImpResumos

' Filial change, reached from either criterion, with the same four steps (codes 23 to 26).
QbrEmp:

        iCol.Push(23)
        GoTo FimImpRes

Retorno23:

        iCol.Push(24)
        GoTo FimImpResEmp

Retorno24:

        iCol.Push(25)
        GoTo QbrFimImp

Retorno25:

        iCol.Push(26)
        GoTo FimImpResumos

' Every break path ends here: the row is counted, progress is updated and the next header is read.
FimImpCab:

        lNroReg = lNroReg + 1

        oProgresso.CR_SetProgresso("Gráficos Financeiros", lNroReg * nModo)

        dsetHD.MoveNext()

VerificaEOF:

        If Not dsetHD.EOF Then GoTo InicioLoop

        ' After the last header, the sums still held in vtQbr and the zero rows for the last block
        ' are written (codes 27 and 28) before the report runs.
        iCol.Push(27)
        GoTo FimImpRes

Retorno27:

        iCol.Push(28)
        GoTo FimImpResEmp

Retorno28:

        oGrfFin.SalvaDireto(9, False)

        oProgresso.CR_Termina()

        Call CR_s77SetRPreviewDim(Report1, Me.Caption)

        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        ' The selection formula picks only rows saved under this station, this company and the
        ' GRFFIN code, the same values set on oGrfFin.
        Sel = "{GRAF_FINANCEIRO.NroEstacao} = " & CStr(HSIS.NroEstacao)
        Sel = Sel & " AND {GRAF_FINANCEIRO.CodEmpresa} = '" & HSIS.CodEmpresa & "'"
        Sel = Sel & " AND {GRAF_FINANCEIRO.CodRelatorio} = 'GRFFIN'"

        Report1.SelectionFormula = Sel

        Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0)
        Report1.SetFormula("Periodo= '" & txeDataInicial.FormattedText & " a " & txeDataFinal.FormattedText & "'", 1)

        ' Both generation options use the group name as the chart title; they differ only in the
        ' report file, rrgrfn or rrgrcp.
        If opGeracao(0).Value = True Then
            Report1.SetFormula("TituloGrafico= '" & Trim(txDenomGrupo.Text) & "'", 2)
            Report1.ReportFileName = CR_f76MontaNomeExterno("rrgrfn", False, 0)
        Else
            Report1.SetFormula("TituloGrafico=  '" & Trim(txDenomGrupo.Text) & "'", 2)
            Report1.ReportFileName = CR_f76MontaNomeExterno("rrgrcp", False, 0)
        End If

        ' If Action(1) returns False, the report's error code and message are shown.
        If Not Report1.Action(1) Then

            iFol = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)

        End If

' Shared exit for success, the empty case and errors: ends the progress display and restores the
' pointer.
TerminaSImprime:

        oProgresso.CR_Termina()

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        Exit Sub

TrataErro:

        iFol = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)

        Resume TerminaSImprime

' Loads the detail rows of the current header (same person, competence, payroll types, start of
' validity and character) joined to the rubric grouping of iCodGrupo, and adds them into vtQbr by
' subgroup. It reads dsetHD's current row, so it must run before MoveNext.
FimImpResumos:

        SQLDIN = "SELECT  * FROM FICHAFINANC_DETALHE, GRUPAMENTO_RUBRICA, GRUPAMENTO"

        SQLDIN = SQLDIN & " WHERE finCodPessoa = " & dsetHD.Fields("fihCodPessoa").Value

        SQLDIN = SQLDIN & " AND finDataCompet = " & dsetHD.Fields("fihDataCompet").Value

        SQLDIN = SQLDIN & " AND finTipoFolha = '" & Replace(dsetHD.Fields("fihTipoFolha").Value & "", "'", "''") & "'"

        SQLDIN = SQLDIN & " AND finTipoFolhaSecund = '" & Replace(dsetHD.Fields("fihTipoFolhaSecund").Value & "", "'", "''") & "'"

        SQLDIN = SQLDIN & " AND finDtInicVigencia = " & oLib.CR_FormatData(dsetHD.Fields("fihDtInicVigencia").Value, HSIS.BDClasse)

        SQLDIN = SQLDIN & " AND finCaracFolha = " & dsetHD.Fields("fihCaracFolha").Value

        SQLDIN = SQLDIN & " AND finCodigoRubrica = grrCodigoRubrica"
        SQLDIN = SQLDIN & " AND grrCodEmpresa = gsgCodEmpresa"
        SQLDIN = SQLDIN & " AND grrCodGrupo = gsgCodGrupo"
        SQLDIN = SQLDIN & " AND grrCodSubGrupo = gsgCodSubGrupo"
        SQLDIN = SQLDIN & " AND grrCodGrupo = " & CStr(iCodGrupo)

        ' Only a partial subgroup choice adds the bracketed OR list of subgroup codes.
        If bTodosSGrp Then

            For iSb = 1 To iNumSGrp

                If iSb = 1 Then

                    SQLDIN = SQLDIN & " AND (grrCodSubGrupo = " & CStr(vtSubGrupo(iSb))

                Else

                    SQLDIN = SQLDIN & " OR grrCodSubGrupo = " & CStr(vtSubGrupo(iSb))

                End If

            Next iSb

            SQLDIN = SQLDIN & ")"

        End If

        SQLDIN = SQLDIN & " ORDER BY grrCodSubGrupo, grrCodigoRubrica"

        dsetDT = HSIS.BDConexao.Execute(SQLDIN)

        While Not dsetDT.EOF

            ' Each detail row sets its slot's code and its "code - name" text; several rubrics of
            ' one subgroup add into the same slot.
            vtQbr(dsetDT.Fields("grrcodsubgrupo").Value).SbGrp = dsetDT.Fields("grrcodsubgrupo").Value

            vtQbr(dsetDT.Fields("grrcodsubgrupo").Value).DenSbGrp = dsetDT.Fields("grrcodsubgrupo").Value & " - " & dsetDT.Fields("gsgDenomGrupamento").Value

            ' Grouping type TC marks a headcount: the value stays 0, and the flag makes FimImpRes
            ' write 1 for this person and competence.
            If UCase(Trim(dsetDT.Fields("gsgCodGrupamento").Value)) = "TC" Then

                vtQbr(dsetDT.Fields("grrcodsubgrupo").Value).Valor = 0

                vtQbr(dsetDT.Fields("grrcodsubgrupo").Value).IdNroColab = 1

            ElseIf UCase(Trim(dsetDT.Fields("gsgCodGrupamento").Value)) = "R" Then

                vtQbr(dsetDT.Fields("grrcodsubgrupo").Value).Valor = vtQbr(dsetDT.Fields("grrcodsubgrupo").Value).Valor + CDbl(VBLibrary.VB6Methods.Format6(((CDbl(oLib.CR_fFormataValor(dsetDT.Fields("finValorReferencia").Value)) * CDbl(oLib.CR_fFormataValor(dsetDT.Fields("grrFatorMultipl").Value))) / CDbl(oLib.CR_fFormataValor(dsetDT.Fields("grrFatorDivisao").Value))), "#,##0.00"))

                vtQbr(dsetDT.Fields("grrcodsubgrupo").Value).IdNroColab = 0

            Else

                vtQbr(dsetDT.Fields("grrcodsubgrupo").Value).Valor = vtQbr(dsetDT.Fields("grrcodsubgrupo").Value).Valor + CDbl(VBLibrary.VB6Methods.Format6(((CDbl(oLib.CR_fFormataValor(dsetDT.Fields("finValorMonetario").Value)) * CDbl(oLib.CR_fFormataValor(dsetDT.Fields("grrFatorMultipl").Value))) / CDbl(oLib.CR_fFormataValor(dsetDT.Fields("grrFatorDivisao").Value))), "#,##0.00"))

                vtQbr(dsetDT.Fields("grrcodsubgrupo").Value).IdNroColab = 0

            End If

            dsetDT.MoveNext()

        End While

        GoTo Qbr9000

' Writes one row per filled slot under the previous key (filial, lotação, GPS, person, competence)
' and clears slots 1 to 5000, so the next key starts from zero. Headcount slots write 1; other
' slots write their sum.
FimImpRes:

        With oGrfFin

            .NroFilial = iNroFilialAnt
            .CodLotacao = sCodLotacaoAnt
            .CodGPS = iCodGpsAnt
            .CodArea = "XXXXXXXXXXXXXXXXX"
            .CodPessoa = lCodPessoaAnt
            .Competencia = lCompetAnt

            For iSb = 1 To 5000

                If vtQbr(iSb).SbGrp <> 0 Then

                    .CodQuebra = vtQbr(iSb).SbGrp
                    .DenomQuebra = Trim(vtQbr(iSb).DenSbGrp)

                    If vtQbr(iSb).IdNroColab = 1 Then

                        .ValorFinanc = 1

                    Else

                        .ValorFinanc = vtQbr(iSb).Valor

                    End If

                    .SalvaDireto(1, False)

                End If

                vtQbr(iSb).SbGrp = 0
                vtQbr(iSb).Valor = 0
                vtQbr(iSb).DenSbGrp = ""
                vtQbr(iSb).IdNroColab = 0

            Next iSb

        End With

        GoTo Qbr9000

' Writes one row with person 0 and value 0 for each checked subgroup and each competence from
' lCompetIni to lCompetFim, under the previous filial, lotação and GPS. Months step as in the
' count loop, so 3 subgroups over 12 competences give 36 rows. The denomination is cut to 50
' characters.
FimImpResEmp:

        With oGrfFin

            .NroFilial = iNroFilialAnt
            .CodLotacao = sCodLotacaoAnt
            .CodGPS = iCodGpsAnt
            .CodArea = "XXXXXXXXXXXXXXXXX"

            For iSb = 1 To iNumSGrp

                lCompet = lCompetIni

                Do

                    .CodPessoa = 0
                    .Competencia = lCompet
                    .CodQuebra = vtSubGrupo(iSb)
                    .DenomQuebra = Strings.Left(Trim(vtDenSubGrupo(iSb)), 50)
                    .ValorFinanc = 0
                    .ValorInteiro = 0

                    .SalvaDireto(1, False)

                    iAno = Val(Strings.Left(CStr(lCompet), 4))
                    iMes = Val(Strings.Right(CStr(lCompet), 2))
                    iMes = iMes + 1

                    If iMes = 13 Then

                        iAno = iAno + 1
                        iMes = 1

                    End If

                    lCompet = VBLibrary.VB6Methods.Format6(iAno, "000#") & VBLibrary.VB6Methods.Format6(iMes, "0#")

                Loop Until lCompet > lCompetFim

            Next iSb

        End With

        GoTo Qbr9000

' Makes the current row's key the previous key, then falls through to Qbr9000.
QbrFimImp:

        iNroFilialAnt = iNroFilialAtu

        sCodLotacaoAnt = sCodLotacaoAtu

        iCodGpsAnt = iCodGpsAtu

        lCodPessoaAnt = dsetHD.Fields("fihCodPessoa").Value

        lCompetAnt = dsetHD.Fields("fihDataCompet").Value

' Pops the return code and jumps to its step. An empty stack raises error 3. Codes 1, 4, 7, 11,
' 12, 15, 18, 22 and 26 lead to FimImpCab.
Qbr9000:

        With iCol

            If .Count = 0 Then
                Err.Raise(3)
            End If

            Select Case .Pop
                Case 1
                    GoTo FimImpCab
                Case 2
                    GoTo Retorno2
                Case 3
                    GoTo Retorno3
                Case 4
                    GoTo FimImpCab
                Case 5
                    GoTo Retorno5
                Case 6
                    GoTo Retorno6
                Case 7
                    GoTo FimImpCab
                Case 8
                    GoTo Retorno8
                Case 9
                    GoTo Retorno9
                Case 10
                    GoTo Retorno10
                Case 11
                    GoTo FimImpCab
                Case 12
                    GoTo FimImpCab
                Case 13
                    GoTo Retorno13
                Case 14
                    GoTo Retorno14
                Case 15
                    GoTo FimImpCab
                Case 16
                    GoTo Retorno16
                Case 17
                    GoTo Retorno17
                Case 18
                    GoTo FimImpCab
                Case 19
                    GoTo Retorno19
                Case 20
                    GoTo Retorno20
                Case 21
                    GoTo Retorno21
                Case 22
                    GoTo FimImpCab
                Case 23
                    GoTo Retorno23
                Case 24
                    GoTo Retorno24
                Case 25
                    GoTo Retorno25
                Case 26
                    GoTo FimImpCab
                Case 27
                    GoTo Retorno27
                Case 28
                    GoTo Retorno28
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Sets up the shared picklist PL1 for the clicked button and opens it; the result arrives in
    ''' PL1_Change with the same index. Index 0 lists enabled lotações, 1 lotação structures, 2
    ''' rubric groups (limited to sListaGrupos when it is set) and 4 GPS codes that are enabled or
    ''' have no flag.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        With PL1
            .DBClasse = HSIS.BDClasse
            CR77LibLogin.SetaConexao(.DBConexao)

            .Indice = Index

            If Index = 0 Then

                .Tipo = 0
                .Titulo = "Lotação"
                .Campo1 = "lotCodLotacao"
                .Campo2 = "lotDenominacao"
                .Sql = "LOTACAO WHERE lotCodEmpresa='" & Replace(P_EmpLotac, "'", "''") & "'" & " AND lotHabilitado=0"
                .SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                .SqlOrdAlfa = "ORDER BY lotDenominacao ASC"

            ElseIf Index = 1 Then

                .Tipo = 0
                .Titulo = "Estrutura Lotação"
                .Campo1 = "eslLotacaoNroSeql"
                .Campo2 = "eslLotacaoDenominacao"
                .Sql = "ESTRUTURA_LOTACAO"
                .SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
                .SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"

            ElseIf Index = 2 Then
                .Tipo = 0
                .Titulo = "Grupos de Rubricas"
                .Campo1 = "grpCodGrupo"
                .Campo2 = "grpDenominacao"

                If Trim(sListaGrupos) = "" Then
                    .Sql = "GRUPO WHERE grpCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "'"
                Else
                    .Sql = "GRUPO WHERE grpCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "' AND grpCodGrupo IN (" & sListaGrupos & ")"
                End If

                .SqlOrdCod = "ORDER BY grpCodGrupo ASC"

            ElseIf Index = 4 Then

                .Tipo = 0
                .Titulo = "Grps"
                .Campo1 = "grpCodGRPS"
                .Campo2 = "grpDenominacao"
                .Sql = "GPRS WHERE grpCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'" & " AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                .SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                .SqlOrdAlfa = "ORDER BY grpDenominacao ASC"

            End If

            .Ativa()

        End With

    End Sub

    Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
        For i As Short = 0 To lstTpFol.ListCount - 1
            lstTpFol.Selected(i) = True
        Next i
    End Sub

    Private Sub cmdSelTodosSG_Click() Handles cmdSelTodosSG.Click
        For i As Short = 0 To lstSubGrupo.ListCount - 1
            lstSubGrupo.Selected(i) = True
        Next i
    End Sub

    ''' <summary>
    ''' Toolbar: SAI closes the form and IMPRIME runs sImprime; errors raised here are ignored.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        On Error Resume Next

        Select Case Button.Key
            Case "SAI"

                Call VBLibrary.VB6Methods.Unload6(Me)

            Case "IMPRIME"

                sImprime()

        End Select

    End Sub

    ''' <summary>
    ''' Connects oGrfFin, reads module options, sets default dates, loads the lists and filiais,
    ''' prepares the report and counts this form in I_ProcGeracaoAtivo.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        Call setaHelpContextID(Me)

        Dim sBuffer As String
        Dim sBuffer1 As String

        sBuffer = ""
        sBuffer1 = ""

        Me.Icon = FMDI.Icon

        CR77LibLogin.SetaConexao(oGrfFin.BDConexao)
        oGrfFin.BDClasse = HSIS.BDClasse
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        Me.Top = 200
        Me.Left = 200

        sBuffer1 = ""

        ' If the option cannot be read, bVincEspFolhaUsr keeps its default of False.
        If oFAD.CR_fGetOpcaoModulo(6, 10, sBuffer1) Then
            If Trim(sBuffer1) = "" Or sBuffer1 = "0" Then
                bVincEspFolhaUsr = False
            Else
                bVincEspFolhaUsr = True
            End If

        End If

        sBuffer1 = ""

        ' The default start is the first day of the month after the current one, one year back.
        ' The default end is the last day of the current month (the first of next month minus a
        ' day). This span holds exactly 12 competences, the most sImprime accepts.
        txeDataInicial.Text = VBLibrary.VB6Methods.Format6("01/" & VBLibrary.VB6Methods.Format6(Month(Today), "0#") & "/" & CStr(Year(Today)), "dd/mm/yyyy")
        txeDataInicial.Text = CStr(VBLibrary.VB6VariantMethods.DateAdd6("m", 1, txeDataInicial.FormattedText))
        txeDataInicial.Text = CStr(VBLibrary.VB6VariantMethods.DateAdd6("yyyy", -1, txeDataInicial.FormattedText))
        txeDataFinal.Text = VBLibrary.VB6Methods.Format6("01/" & VBLibrary.VB6Methods.Format6(Month(Today), "0#") & "/" & CStr(Year(Today)), "dd/mm/yyyy")
        txeDataFinal.Text = CStr(VBLibrary.VB6VariantMethods.DateAdd6("m", 1, txeDataFinal.FormattedText))
        txeDataFinal.Text = CStr(VBLibrary.VB6VariantMethods.DateAdd6("d", -1, txeDataFinal.FormattedText))


        ' A single numeric, non-zero code without commas selects that group at once and loads its
        ' subgroups; any other value is kept only for the group picklist filter.
        If oFAD.CR_fGetOpcaoModulo(6, 31, sBuffer) Then
            sListaGrupos = sBuffer
            If VBLibrary.VB6Methods.IsNumeric6(Trim(sBuffer)) And Trim(sBuffer) <> "0" And InStr(sBuffer, ",") = 0 Then
                iCodGrupo = Val(sBuffer)
                txDenomGrupo.Text = oModObj.CR_fGetNomeGrupo(P_EmpRubrica, iCodGrupo)
                sCarregaSubGrupo(lstSubGrupo)
            End If
        End If

        ' Payroll types are loaded after bVincEspFolhaUsr is set, since the listing depends on it.
        sCarregaTpFol(lstTpFol)

        oModObj.CR_sCarregaFiliais(cbFilial, 2)

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Call CR_s77SetRPreviewDim(Report1, Me.Caption)

        ' Paired with the decrement in Form_Unload.
        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo + 1

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next

        VBLibrary.VB6ArrayMethods.ClearArray6(vtQbr)

        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo - 1

    End Sub

    ''' <summary>
    ''' Switching criterion drops both a chosen lotação and a chosen GPS, then relabels the
    ''' specific-scope and grouping options.
    ''' </summary>
    Private Sub opCriQbr_Click(ByRef Index As Short)

        sLotac = ""
        txNomeLotacao.Text = ""
        iGps = 0
        txCodGRPS.Text = ""

        If Index = 0 Then

            optOpc(2).Caption = "Lotação Específica"
            opRes(2).Caption = "Lotação"

        ElseIf Index = 1 Then

            optOpc(2).Caption = "GPS Específica"
            opRes(2).Caption = "Cód. GPS"

        End If

    End Sub


    ''' <summary>
    ''' Keeps grouping consistent with scope. Scope all allows any grouping. Scope filial disables
    ''' person-only grouping and moves a person choice to filial. Scope specific forces lotação/GPS
    ''' grouping.
    ''' </summary>
    Private Sub optOpc_Click(ByRef Index As Short)
        If optOpc(0).Value Then
            opRes(0).Enabled = True
            opRes(1).Enabled = True
            opRes(2).Enabled = True
        Else
            If optOpc(1).Value Then
                opRes(0).Enabled = False
                opRes(1).Enabled = True
                opRes(2).Enabled = True
                If opRes(0).Value Then
                    opRes(1).Value = True
                End If
            Else
                opRes(0).Enabled = False
                opRes(1).Enabled = False
                opRes(2).Enabled = True
                opRes(2).Value = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Status False clears the field of that picklist; True stores the code (Retorno1) and the text
    ''' (Retorno2). Picking a lotação or GPS also switches the criterion and the scope to specific;
    ''' picking a group reloads the subgroups.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        If Status = False Then

            If Indice = 0 Then

                sLotac = ""
                txNomeLotacao.Text = ""

            ElseIf Indice = 1 Then

                nroPrm = 0
                txSubDvLot.Text = ""

            ElseIf Indice = 2 Then
                txDenomGrupo.Text = ""
                iCodGrupo = 0
                lstSubGrupo.Clear()

            ElseIf Indice = 4 Then

                txCodGRPS.Text = ""
                iGps = 0

            End If

        Else
            If Indice = 0 Then
                opCriQbr(0).Value = True
                optOpc(2).Value = True
                sLotac = PL1.Retorno1
                txNomeLotacao.Text = PL1.Retorno2

            ElseIf Indice = 1 Then
                nroPrm = PL1.Retorno1
                txSubDvLot.Text = PL1.Retorno2

            ElseIf Indice = 2 Then
                iCodGrupo = Val(PL1.Retorno1)
                txDenomGrupo.Text = PL1.Retorno2
                sCarregaSubGrupo(lstSubGrupo)

            ElseIf Indice = 4 Then
                opCriQbr(1).Value = True
                optOpc(2).Value = True
                txCodGRPS.Text = PL1.Retorno2
                iGps = PL1.Retorno1

            End If
        End If

        ' Restores the pointer that cmdPLst_Click set to the hourglass.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Reports picklist errors and also restores the pointer set by cmdPLst_Click.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        Call oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub
End Class
