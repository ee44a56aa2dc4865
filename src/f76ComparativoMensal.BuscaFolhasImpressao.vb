Option Strict Off
Option Explicit On

Imports VBLibrary

Partial Friend Class f76ComparativoMensal

    ''' <summary>
    ''' "Busca Folhas" (joined by AddHandler in New): lists the calculated payrolls of competence 1
    ''' and then of competence 2. Columns: 0 code "0#.0#", 1 name, 2 tick, 3 start and 4 end of
    ''' validity, 5 characteristic and 6 (hidden) the competence of the row.
    ''' </summary>
    Private Sub cmdBuscaFolhas_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' Builds the grid from the two typed competences, running one query per distinct
        ' competence and appending its payrolls after any rows already written, so k carries on
        ' across both passes.
        Dim o As o77ParametroCalculo
        Dim k As Short
        Dim c As Short
        Dim TipoFolha As Short
        Dim lCompet(1) As Integer

        ' Both competences are validated before On Error is set, so a failure here shows message
        ' 535, returns focus to the failing box and leaves the grid as it was.
        If oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet1)) <> 0 Then
            oErr.CR_Msg(535, 16, "Crítica")
            txeCompet1.SetFocus()
            Exit Sub
        End If
        If oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet2)) <> 0 Then
            oErr.CR_Msg(535, 16, "Crítica")
            txeCompet2.SetFocus()
            Exit Sub
        End If
        lCompet(0) = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet1))
        lCompet(1) = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet2))

        On Error GoTo TrataErro
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' Setting Rows to 1 drops every data row, and the grid is then sized to its own height, so
        ' a height of 2350 gives 10 rows: the header plus 9 blank ones.
        With grCot
            .Rows = 1
            .Rows = CInt(.Height / 235)
            .Cols = 7
            ' Column 6 has width 0, so the competence it holds stays hidden but sImprime can still
            ' read it back.
            .set_ColWidth(6, 0)
        End With

        ' Row 0 is the header, so k starts at 1 and always points to the next free row.
        k = 1
        For c = 0 To 1
            ' The same competence twice lists its payrolls once.
            If c = 1 And lCompet(1) = lCompet(0) Then Exit For
            o = New o77ParametroCalculo
            With o
                SetaConexao(.BD)
                .TipoBanco = HSIS.BDClasse
                .CodEmpresa = HSIS.CodEmpresa
                .DataCompetencia = lCompet(c)
                .IntervCompet = 0
                .ValidFolha = 0
                ' MontaSet opens the result set, and Retorno stays 0 while a current record
                ' exists; LeProximo moves to the next one.
                .MontaSet()
                Do While .Retorno = 0
                    If F_REM.F_Opcoes.VincEspFolhaUsr Then
                        ' A payroll the user's profile may not see jumps to pula, which still
                        ' calls LeProximo but does not advance k, so no blank row is left behind.
                        If Not oModObj.CR_f76VerifPerfilFolha(.CodFolha) Then GoTo pula
                    End If
                    grCot.Row = k
                    grCot.Col = 0
                    ' Code 103 formats as "01.03"; sImprime relies on this dot when it rebuilds
                    ' the code.
                    grCot.Text = VB6Methods.Format6(.CodFolha, "0#\.0#", 0, 0)
                    grCot.Col = 1
                    grCot.Text = oModObj.CR_fGetNomeFolha(P_EmpTpFolha, .CodFolha)
                    TipoFolha = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, .CodFolha)
                    grCot.Col = 2
                    grCot.Text = ""
                    ' Loading an empty picture clears the tick, and sImprime treats only cells
                    ' holding picOk.Picture as chosen.
                    grCot.CellPicture = VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
                    grCot.Col = 3
                    grCot.Text = VB6Methods.Format6(.DtInicVigencia, "dd/mm/yyyy", 0, 0)
                    grCot.Col = 4
                    grCot.Text = VB6Methods.Format6(.DtFimVigencia, "dd/mm/yyyy", 0, 0)
                    grCot.Col = 5
                    grCot.Text = CR_fCaracFolhaLit(.CaracFolha, TipoFolha)
                    grCot.Col = 6
                    grCot.Text = CStr(lCompet(c))
                    k = k + 1
                    ' Once k passes the last row, the grid grows to k + 1 rows, so a free row
                    ' always exists for the next payroll.
                    If k > grCot.Rows - 1 Then grCot.Rows = k + 1
pula:
                    .LeProximo()
                Loop
            End With
        Next c

        ' A k still at 1 means no payroll was written for either competence.
        If k = 1 Then
            grCot.Row = 1
            grCot.Col = 1
            grCot.Text = "<tabela vazia>"
        End If
        grCot.Enabled = True

fim:
        o = Nothing
        grCot.Row = 1
        grCot.Col = 0
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        ' If the handler returns 5, the code resumes after the failing statement; any other result
        ' jumps to fim, which resets the cursor and pointer.
        If oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela") = 5 Then Resume Next
        Resume fim
    End Sub

    ''' <summary>
    ''' Prints the comparison of the two competences: the ticked payrolls of each, the chosen
    ''' rubrics (up to 15; none means all) or the rubric group, the scope (company, branch, a
    ''' department or everything), the break, synthetic or analytic, and only the rubrics that
    ''' differ. The report computes the difference and the percentage of variation.
    ''' </summary>
    Private Sub sImprime()
        Dim nInd As Short
        Dim nFolha As Short
        Dim nRub As Short
        Dim nNroPosLot As Short
        Dim iPos As Short
        Dim sFormula As String
        Dim sFolhas As String = ""
        Dim sCodFolha As String
        Dim sCompet1 As String
        Dim sCompet2 As String
        Dim dIni As Object
        Dim nTpFol As Short

        ' The handler is set before validation here, so any runtime error in the checks or the
        ' report is shown and the pointer is reset at L0.
        On Error GoTo L1

        sCompet1 = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet1)
        sCompet2 = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet2)
        If oLib.CR_fValidaCompetencia(sCompet1) <> 0 Then
            oErr.CR_Msg(535, 16, "Crítica")
            txeCompet1.SetFocus()
            Exit Sub
        End If
        If oLib.CR_fValidaCompetencia(sCompet2) <> 0 Then
            oErr.CR_Msg(535, 16, "Crítica")
            txeCompet2.SetFocus()
            Exit Sub
        End If

        ' Payrolls ticked in column 2; each one gives a group of the formula.
        For nInd = 1 To grCot.Rows - 1
            grCot.Row = nInd
            grCot.Col = 2
            If grCot.CellPicture Is picOk.Picture Then
                grCot.Col = 0
                iPos = InStr(grCot.Text, ".")
                If iPos = 0 Then GoTo Proxima
                ' Text "01.03" has its dot at position 3, so Left gives "01" and Right gives "03",
                ' and the code becomes "0103".
                sCodFolha = Strings.Left(grCot.Text, iPos - 1) & Strings.Right(grCot.Text, 2)
                nTpFol = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, Trim(sCodFolha))
                ' Each ticked row opens its own parenthesised group, and groups are joined by OR.
                ' With two rows the result reads "(( ... ) OR ( ... ))"; the outer parenthesis is
                ' closed after the loop.
                sFolhas = sFolhas & If(sFolhas = "", "(", " OR ") & "({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & sCodFolha & "'"
                grCot.Col = 6
                ' A row whose hidden competence is 0 or not numeric gets no competence condition.
                If Val(grCot.Text) > 0 Then sFolhas = sFolhas & " AND {FICHAFINANC_HEADER.fihDataCompet} = " & Val(grCot.Text)
                ' Collective payrolls (type 2) are not told apart by validity.
                If nTpFol <> 2 Then
                    grCot.Col = 3
                    If VB6Methods.IsDate6(grCot.Text) Then
                        dIni = VB6Methods.CDate6(grCot.Text)
                        sFolhas = sFolhas & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(" & Year(dIni) & "," & Month(dIni) & "," & Microsoft.VisualBasic.Day(dIni) & ")"
                    End If
                End If
                grCot.Col = 5
                ' The characteristic literal shown in column 5 is turned back into its number for
                ' the same payroll type, and this closes the row's group.
                sFolhas = sFolhas & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & CR77Lib.CR_fCaracFolhaNum(grCot.Text, nTpFol) & ")"
                nFolha = nFolha + 1
            End If
Proxima:
        Next nInd
        ' With nothing ticked, message 267 appears and nothing is printed; the hourglass is not
        ' yet set at this point.
        If nFolha = 0 Then
            oErr.CR_Msg(267, 16, "Crítica")
            Exit Sub
        End If
        sFolhas = sFolhas & ")"

        ' The group report needs a chosen group, and the branch scope needs a selected branch.
        If opRelat(1).Value And iCodGrupo = 0 Then
            oErr.CR_Msg(24, 16, "Crítica")
            cmdPLst(0).SetFocus()
            Exit Sub
        End If
        If optOpc(1).Value And cbFilial.ListIndex < 0 Then
            oErr.CR_Msg(24, 16, "Crítica")
            cbFilial.SetFocus()
            Exit Sub
        End If
        If opEstrLot(1).Value Then
            If txSubDvLot.Text = "" Then
                oErr.CR_Msg(449, 16, "Crítica")
                cmdPLst(2).SetFocus()
                Exit Sub
            End If
            ' nNroPosLot is only set for the structured department layout; otherwise it stays 0
            ' and the prefix filter below is never used.
            nNroPosLot = oModObj.CR_f76LotacaoNroPosicoes(nroPrm)
        End If

        ' Rubrics: "0012 - Nome" items, at most 15 (none selected means all).
        ReDim vtRubricas(0)
        ' Index 0 of vtRubricas is left unused, and chosen rubrics fill slots 1 to nRub. For
        ' example, "0012 - Nome" gives "0012 ", which Val reads as 12.
        If opRelat(0).Value Then
            For nInd = 0 To lstRubricas.ListCount - 1
                If lstRubricas.Selected(nInd) Then
                    nRub = nRub + 1
                    ReDim Preserve vtRubricas(nRub)
                    vtRubricas(nRub) = CShort(Val(Trim(Strings.Left(lstRubricas.List(nInd), InStr(lstRubricas.List(nInd), "-") - 1))))
                End If
            Next nInd
            ' The limit is checked after every selected item is read, so a 16th selection aborts
            ' the print.
            If nRub > 15 Then
                VB6Methods.MsgBox6("Selecione no máximo 15 rubricas!", MsgBoxStyle.Critical, "Crítica")
                Exit Sub
            End If
        End If

        ' The hourglass is set only after every check has passed, so the earlier exits need no
        ' reset.
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, MyBase.Caption)
        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        ' Both competences go into one IN list, so a single report covers both months.
        sFormula = "{FICHAFINANC_HEADER.fihDataCompet} IN [" & sCompet1 & "," & sCompet2 & "]"
        ' Scope: company, branch, a department (whole code or its subdivision) or all companies.
        If Not optOpc(3).Value Then
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihCodEmpresa} = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        End If
        ' A branch is filtered by the ItemData of the selected combo entry, not by its text.
        If optOpc(1).Value Then
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
        ElseIf optOpc(2).Value And sLotac <> "" Then
            If opRes(3).Value Then
                sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihCodTime} = '" & Replace(sLotac, "'", "''") & "'"
            ElseIf opEstrLot(1).Value And nNroPosLot > 0 Then
                sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihCodLotacao} startswith '" & Replace(Strings.Left(sLotac, nNroPosLot), "'", "''") & "'"
            Else
                sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihCodLotacao} = '" & Replace(sLotac, "'", "''") & "'"
            End If
        End If
        sFormula = sFormula & " AND " & sFolhas
        ' A group report filters by group and ignores any rubric list. With no rubrics chosen, no
        ' rubric filter is added, so all rubrics print.
        If opRelat(1).Value Then
            sFormula = sFormula & " AND {GRUPAMENTO.gsgCodGrupo} = " & iCodGrupo
        ElseIf nRub > 0 Then
            sFormula = sFormula & " AND {FICHAFINANC_DETALHE.finCodigoRubrica} IN ["
            For nInd = 1 To nRub
                sFormula = sFormula & If(nInd > 1, ",", "") & vtRubricas(nInd)
            Next nInd
            sFormula = sFormula & "]"
        End If
        ' The GRPS filter applies only when the box is checked and a code is typed.
        If chkGpsEsp.Value = VBRUN.CheckBoxConstants.vbChecked And Trim(txCodGRPS.Text) <> "" Then
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihCodGRPS} = " & Val(txCodGRPS.Text)
        End If
        ' The restriction clause is appended last, after every other condition.
        sFormula = sFormula & CR77Lib.CR_GetSqlRelRestricao(HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", oModObj.CR_TipoRestricao)
        Report1.SelectionFormula = sFormula

        Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 0)
        Report1.SetFormula("Compet1= " & sCompet1, 1)
        Report1.SetFormula("Compet2= " & sCompet2, 2)
        Report1.SetFormula("Analitico= " & If(opSinteticoAnalitico(1).Value, 1, 0), 3)
        Report1.SetFormula("SoDiferenca= " & If(chkAnaliticoDiferenca.Value = VBRUN.CheckBoxConstants.vbChecked, 1, 0), 4)
        Report1.SetFormula("QuebraCargo= " & If(chkQbrCargo.Value = VBRUN.CheckBoxConstants.vbChecked, 1, 0), 5)
        ' Quebra takes the index of the checked opRes; if several were checked, the highest index
        ' would be written last.
        For nInd = 0 To 3
            If opRes(nInd).Value Then Report1.SetFormula("Quebra= " & nInd, 6)
        Next nInd
        If opEstrLot(1).Value Then
            ' NroPosLot is passed only with the structured layout (EstrLot 2).
            Report1.SetFormula("EstrLot= 2", 7)
            Report1.SetFormula("NroPosLot= " & nNroPosLot, 8)
        Else
            Report1.SetFormula("EstrLot= 1", 7)
        End If
        If opRelat(1).Value Then Report1.SetFormula("Grupo= '" & iCodGrupo & " - " & Replace(Trim(txDenomGrupo.Text), "'", "''") & "'", 9)
        Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrcpmn", False, 0)

        ' A False result from Action shows the report's own error code and message, and L0 still
        ' resets the pointer.
        If Not Report1.Action(1) Then
            oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

L0:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

L1:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume L0
    End Sub

End Class
