' Builds per-person hour-bank totals for one competence month and prints them as a report.
' Form_Load prepares the grid and a default rubric group, and cmdBuscaFolhas_Click fills the grid
' with the payrolls for the typed competence. The user marks payrolls with grCot_Click and picks
' the group or lotação structure through PL1, with cmdPLst_Click and PL1_Change. The toolbar's
' IMPRIME key runs sImprime, which turns the marked rows into a SQL filter and sums each person's
' rubric values by subgroup. It stores one o76BancoHoras record per person, then runs Report1 over
' the stored data.
Imports VBLibrary
Imports ADODB

Partial Class f76BancoHoras
    Inherits VB6Form

    ''' <summary>
    ''' Recordset shared by sImprime: it holds the count query first, then the detail query, and the
    ''' cleanup at L1 closes it.
    ''' </summary>
    Dim dsettrb As Recordset

    ''' <summary>
    ''' Rubric group code used in the query filter; set from the module option in Form_Load or from
    ''' picklist 0 in PL1_Change.
    ''' </summary>
    Dim vrCodGrupo As Short

    Dim k As Short
    Dim n As Short
    Dim Sql As String = ""
    Dim Linha As String = ""
    Dim Sqln As String = ""
    ''' <summary>
    ''' Lotação structure number returned by picklist 1; sImprime passes it to CR_fNroPosLot when
    ''' the subdivision is checked.
    ''' </summary>
    Dim nroPrm As Short
    ''' <summary>
    ''' Number of leading characters of the lotação code kept for each person.
    ''' </summary>
    Dim nroPoslot As Short
    Dim quebra As String = ""

    ''' <summary>
    ''' Competence as text, assigned only in cmdBuscaFolhas_Click, so sImprime validates and queries
    ''' the value read at the last fetch, not the current mask text.
    ''' </summary>
    Dim lsDtCompet As String = ""
    Dim llCompetencia As Integer

    ''' <summary>
    ''' Parallel arrays describing the marked payrolls, filled from index 1 by sImprime; index 0 is
    ''' left unused.
    ''' </summary>
    Dim vtCodFolha() As String
    Dim vtDtInicVigencia() As Object
    Dim vtDtFimVigencia() As Object
    Dim vtTpFol() As Short
    Dim vtCaracFolha() As Short

    Dim IPrBar As Boolean
    Dim iNroFilial As Short
    Dim sCodLotacao As String = ""
    Dim lCodPessoa As Integer
    Dim sCodCargo As String = ""
    Dim sTpPessoa As String = ""

    ''' <summary>
    ''' Persistence object for the hour-bank rows; its connection is set once in Form_Load.
    ''' </summary>
    Dim o76BcoHr As New o76BancoHoras

    Private SubDivisao As Short
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    ''' <summary>
    ''' Validates the inputs, collects the marked grid rows, totals each person's subgroup values,
    ''' saves them, then opens the report.
    ''' </summary>
    Private Sub sImprime()
        Dim vBase As Object
        Dim i As Short

        Dim TotalRegs, Contador As Object
        Dim TotalSub1, TotalSub2, TotalSub3, TotalSub4, Formata As Double
        Dim QuadEmp As String = ""
        On Error GoTo L2

        ' The checks read the first four characters as the year and the last two as the month; any
        ' failure refocuses the mask and aborts.
        If Trim(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)) = "" Then
            Call CR77Lib.oErr.CR_Msg(130, 16, "Crítica")
            mskCompet.SetFocus()
            Exit Sub
        Else
            If Val(Strings.Left(lsDtCompet, 4)) < 1900 Or Val(Strings.Left(lsDtCompet, 4)) > 9999 Then
                Call CR77Lib.oErr.CR_Msg(130, 16, "Crítica")
                mskCompet.SetFocus()
                Exit Sub
            End If
            If Strings.Right(lsDtCompet, 2) < "01" Or Strings.Right(lsDtCompet, 2) > "12" Then
                Call CR77Lib.oErr.CR_Msg(21, 16, "Crítica")
                mskCompet.SetFocus()
                Exit Sub
            End If
        End If
        ' A checked subdivision needs a lotação structure chosen through picklist 1.
        If chkSubDivisao.Value = 1 Then
            If txSubDvLot.Text = "" Then
                Call CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
                cmdPLst(1).SetFocus()
                Exit Sub
            End If
        End If

        ' Row 0 is the fixed header, so data rows run from 1 to Rows - 1. A first pass counts the
        ' marked rows so the arrays can be sized before a second pass fills them.
        k = grCot.Rows - 1
        n = 0
        For i = 1 To k
            grCot.Row = i
            grCot.Col = 2
            ' A row counts as marked only when its column 2 picture is the very picOk picture
            ' object that grCot_Click assigns.
            If grCot.CellPicture Is picOk.Picture Then
                n = n + 1
            End If
        Next
        ' ReDim to n gives indices 0 to n, and the second pass fills 1 to n.
        ReDim vtCodFolha(n)
        ReDim vtDtInicVigencia(n)
        ReDim vtDtFimVigencia(n)
        ReDim vtTpFol(n)
        ReDim vtCaracFolha(n)
        n = 0
        For j As Integer = 1 To k
            grCot.Row = j
            grCot.Col = 2
            If grCot.CellPicture Is picOk.Picture Then
                n = n + 1

                grCot.Col = 0
                ' Removes the dot from the displayed code; for example, cell text "01.02" has the
                ' dot at position 3, giving "01" & "02" = "0102".
                i = InStr(grCot.Text, ".")
                vtCodFolha(n) = Strings.Left(grCot.Text, i - 1) & Strings.Right(grCot.Text, 2)

                grCot.Col = 3
                vtDtInicVigencia(n) = grCot.Text

                grCot.Col = 4
                vtDtFimVigencia(n) = grCot.Text

                grCot.Col = 5
                ' The payroll type comes from the code, and the characteristic literal in column 5
                ' is converted back to a number using that type.
                vBase = CR77Lib.oModObj.CR_fGetTipoFolha(CR77Lib.P_EmpTpFolha, Trim(vtCodFolha(n)))
                vtTpFol(n) = vBase
                vtCaracFolha(n) = CR77Lib.CR_fCaracFolhaNum(grCot.Text, vBase)
            End If
        Next

        ' The marked-row check runs only after both passes, so an empty selection still resizes
        ' the arrays before the message.
        If n = 0 Then Call CR77Lib.oErr.CR_Msg(267, 16, "Crítica") : Exit Sub

        If Trim(txDenomGrupo.Text) = "" Then Call CR77Lib.oErr.CR_Msg(24, 16, "Crítica") : cmdPLst(0).SetFocus() : Exit Sub

        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' The lotação prefix keeps 17 characters, except with structure option 2 plus a
        ' subdivision, where its length comes from the chosen structure.
        If opEstrLot(2).Value Then
            If chkSubDivisao.Value = 1 Then
                nroPoslot = CR77Lib.oModObj.CR_fNroPosLot(nroPrm)
            Else
                nroPoslot = 17
            End If
        Else
            nroPoslot = 17
        End If

        With CR77Lib.oProgresso
            .CR_iAtivaGlobal = False 'Coloca a caixa de mensagem ao invés da barra de progresso
            .CR_iPermiteInterromper = False
            .CR_iTituloJanela = "Banco de Horas"
            .CR_iTituloProcesso = "Processando..."
        End With

        ' FROM and WHERE text shared by the count query and the detail query, so the progress
        ' percentage matches the rows read.
        Sqln = " FROM"
        Sqln += " FICHAFINANC_HEADER, FICHAFINANC_DETALHE, GRUPAMENTO_RUBRICA"
        Sqln += " Where"
        Sqln += " fihCodPessoa = finCodPessoa"
        Sqln += " AND fihTipoFolha = finTipoFolha"
        Sqln += " AND fihTipoFolhaSecund = finTipoFolhaSecund"
        Sqln += " AND fihDataCompet = finDataCompet"
        Sqln += " AND fihDtInicVigencia = finDtInicVigencia"
        Sqln += " AND fihCaracFolha = finCaracFolha"
        Sqln += " AND finCodigoRubrica = grrCodigoRubrica"
        ' With the first coverage option unset, only the logged-in company's rows are read;
        ' otherwise all companies are read.
        If optAbrangencia(0).Value = False Then
            Sqln += " AND fihCodEmpresa = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
        End If
        Sqln += " AND fihDataCompet = " & lsDtCompet
        Sqln += " AND grrCodGrupo = " & vrCodGrupo
        Sqln += " AND grrCodSubGrupo In (1,2,3,4)"
        ' Each marked payroll becomes one parenthesised term. The first opens "AND ((" and the
        ' rest add "OR (...)", giving AND ((A) OR (B)) for two payrolls. Type 2 payrolls match
        ' only code and characteristic, without the validity dates.
        For i = 1 To VB6ArrayMethods.UBound6(vtCodFolha, 1)
            If i = 1 Then
                If vtTpFol(i) <> 2 Then
                    Sqln += " AND ((fihTipoFolhaSecund = '" & vtCodFolha(i) & "'"
                    Sqln += " AND fihDtInicVigencia = " & CR77Lib.oLib.CR_FormatData(vtDtInicVigencia(i), CR77LibLogin.HSIS.BDClasse)
                    Sqln += " AND fihDtFimVigencia = " & CR77Lib.oLib.CR_FormatData(vtDtFimVigencia(i), CR77LibLogin.HSIS.BDClasse)
                    Sqln += " AND fihCaracFolha = " & vtCaracFolha(i) & ")"
                Else
                    Sqln += " AND ((fihTipoFolhaSecund = '" & vtCodFolha(i) & "'"
                    Sqln += " AND fihCaracFolha = " & vtCaracFolha(i) & ")"
                End If
            Else
                If vtTpFol(i) <> 2 Then
                    Sqln += " OR (fihTipoFolhaSecund  = '" & vtCodFolha(i) & "'"
                    Sqln += " AND fihDtInicVigencia = " & CR77Lib.oLib.CR_FormatData(vtDtInicVigencia(i), CR77LibLogin.HSIS.BDClasse)
                    Sqln += " AND fihDtFimVigencia = " & CR77Lib.oLib.CR_FormatData(vtDtFimVigencia(i), CR77LibLogin.HSIS.BDClasse)
                    Sqln += " AND fihCaracFolha = " & vtCaracFolha(i) & ")"
                Else
                    Sqln += " OR (fihTipoFolhaSecund = '" & vtCodFolha(i) & "'"
                    Sqln += " AND fihCaracFolha = " & vtCaracFolha(i) & ")"
                End If
            End If
        Next
        ' Closes the outer parenthesis opened by the first term.
        If VB6ArrayMethods.UBound6(vtCodFolha, 1) > 0 Then
            Sqln += ")"
        End If

        Sql = "SELECT Count(finCodPessoa) as Total"
        Sql += Sqln
        dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql, , 0)

        ' An empty result shows message 289 and goes straight to cleanup, so no rows are saved and
        ' no report is run.
        If dsettrb.Fields("Total").Value = 0 Then
            CR77Lib.oErr.CR_Msg(289, 16, "Crítica")
            CR77Lib.oProgresso.CR_Termina()

            GoTo L1
        End If

        ' Percentage per row; for example, 400 rows give 0.25, so row 200 reports 50.
        TotalRegs = 100 / dsettrb.Fields("Total").Value

        Sql = "Select fihNroFilial, fihCodLotacao, fihCodEmpresa, grrCodSubGrupo, finValorMonetario, fihCodPessoa,"
        Sql += " fihCodCargo, fihTipoPessoa, grrFatorDivisao,"
        Sql += " finValorReferencia, grrFatorMultipl, grrFatorDivisao"
        Sql += Sqln
        ' The ordering puts each company's rows together, so Exclui runs once per company. Rows of
        ' one person in the same company, branch and lotação also arrive consecutively for the
        ' inner loop.
        Sql += " ORDER BY fihCodEmpresa, fihNroFilial, fihCodLotacao, fihCodPessoa ASC"
        dsettrb.Close()
        dsettrb = Nothing

        dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql, , 0)
        Contador = 0
        QuadEmp = ""
        Do While Not dsettrb.EOF
            TotalSub1 = 0
            TotalSub2 = 0
            TotalSub3 = 0
            TotalSub4 = 0
            ' On each new company, Exclui is called for it before that company's first Salva.
            If QuadEmp <> dsettrb.Fields("fihCodEmpresa").Value Then
                o76BcoHr.CodEmpresa = dsettrb.Fields("fihCodEmpresa").Value
                o76BcoHr.Exclui()
                QuadEmp = dsettrb.Fields("fihCodEmpresa").Value
            End If
            ' Person attributes are taken from the first row of the person's block.
            lCodPessoa = dsettrb.Fields("fihCodPessoa").Value
            sCodLotacao = Mid(Trim(dsettrb.Fields("fihCodLotacao").Value), 1, nroPoslot)
            iNroFilial = dsettrb.Fields("fihNroFilial").Value
            sCodCargo = dsettrb.Fields("fihCodCargo").Value
            sTpPessoa = dsettrb.Fields("fihTipoPessoa").Value
            ' Consumes consecutive rows of the same person. The EOF test after MoveNext is needed
            ' because reading Fields at EOF raises an error in ADO.
            Do While lCodPessoa = dsettrb.Fields("fihCodPessoa").Value
                Contador += 1
                IPrBar = CR77Lib.oProgresso.CR_SetProgresso("Banco de Horas", CShort(Contador * TotalRegs))

                ' Subgroups 1 to 3 add reference × multiplier ÷ divisor, rounded to four decimals;
                ' for example, 10 × 1.5 ÷ 60 adds 0.25. Subgroup 4 uses the monetary value, or the
                ' reference value for one specific CustomID, and rounds to two decimals.
                Select Case dsettrb.Fields("grrcodsubgrupo").Value
                    Case 1
                        Formata = (CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("finValorReferencia").Value) * CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("grrFatorMultipl").Value)) / CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("grrFatorDivisao").Value)
                        TotalSub1 = TotalSub1 + VB6Methods.Format6(Formata, "##########,##0.0000", 0, 0)
                    Case 2
                        Formata = (CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("finValorReferencia").Value) * CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("grrFatorMultipl").Value)) / CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("grrFatorDivisao").Value)
                        TotalSub2 = TotalSub2 + VB6Methods.Format6(Formata, "##########,##0.0000", 0, 0)
                    Case 3
                        Formata = (CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("finValorReferencia").Value) * CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("grrFatorMultipl").Value)) / CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("grrFatorDivisao").Value)
                        TotalSub3 = TotalSub3 + VB6Methods.Format6(Formata, "##########,##0.0000", 0, 0)
                    Case 4
                        If CR77LibLogin.HSIS.CustomID = "CST0084" Then
                            Formata = (CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("finValorReferencia").Value) * CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("grrFatorMultipl").Value)) / CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("grrFatorDivisao").Value)
                        Else
                            Formata = (CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("finValorMonetario").Value) * CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("grrFatorMultipl").Value)) / CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("grrFatorDivisao").Value)
                        End If
                        TotalSub4 = TotalSub4 + VB6Methods.Format6(Formata, "##########,##0.00", 0, 0)
                End Select
                dsettrb.MoveNext()
                If dsettrb.EOF Then Exit Do
            Loop

            ' One record per person block, holding the four subgroup totals at four decimals.
            With o76BcoHr
                .CodEmpresa = QuadEmp
                .DataCompet = CInt(lsDtCompet)
                .CodPessoa = lCodPessoa
                .NroFilial = iNroFilial
                .CodLotacao = sCodLotacao
                .CodCargo = sCodCargo
                .TipoPessoa = sTpPessoa
                .NroMatrExterno = 0

                .TotalSub1 = VB6Methods.Format6(TotalSub1, "##0.0000", 0, 0)
                .TotalSub2 = VB6Methods.Format6(TotalSub2, "##0.0000", 0, 0)
                .TotalSub3 = VB6Methods.Format6(TotalSub3, "##0.0000", 0, 0)
                .TotalSub4 = VB6Methods.Format6(TotalSub4, "##0.0000", 0, 0)

                .Salva(1)
                ' A Retorno of 2 from Salva stops the whole run at L1, skipping the remaining
                ' people and the report.
                If .Retorno = 2 Then
                    CR77Lib.oProgresso.CR_Termina()
                    GoTo L1
                End If
            End With

        Loop

        CR77Lib.oProgresso.CR_Termina()
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Banco de Horas")
        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
        ' Applies the same company restriction to the report as the query used.
        If optAbrangencia(0).Value = False Then
            Report1.SelectionFormula = "{BANCO_HORAS.crbCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
        End If
        Report1.SetFormula("Competencia='" & mskCompet.Text & "'", 1)
        ' Formulas 2 to 4 follow the lotação structure option. Only option 2 takes grouping and
        ' new-page settings from the check boxes; the other options fix them at 0.
        If opEstrLot(0).Value Then
            Report1.SetFormula("Quebra = 0", 2)
            Report1.SetFormula("AgrupLotac = 0", 3)
            Report1.SetFormula("PaginaNova = 0", 4)
        ElseIf opEstrLot(1).Value Then
            Report1.SetFormula("Quebra = 1", 2)
            Report1.SetFormula("AgrupLotac = 0", 3)
            Report1.SetFormula("PaginaNova = 0", 4)
        ElseIf opEstrLot(2).Value Then
            Report1.SetFormula("Quebra = 2", 2)

            If chkAgrupLotac.Value = 1 Then
                Report1.SetFormula("AgrupLotac = 1", 3)
            Else
                Report1.SetFormula("AgrupLotac = 0", 3)
            End If

            If chkPaginaNova.Value = 1 Then
                Report1.SetFormula("PaginaNova = 1", 4)
            Else
                Report1.SetFormula("PaginaNova = 0", 4)
            End If
        End If

        Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrbchr", False, 0)

        ' A failed report run shows the report's own error code and message.
        If Not Report1.Action(1) Then
            CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical, "Impressão", vbOKOnly)
        End If
' Common exit reached normally, after an empty count, after a Salva abort and from the error
' handler; it releases the recordset and restores the cursor.
L1:
        If Not dsettrb Is Nothing Then
            dsettrb.Close()
        End If
        dsettrb = Nothing
        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

' Shows the error, closes the progress display and resumes at L1 so cleanup still runs.
L2:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Impressão", vbOKOnly)
        CR77Lib.oProgresso.CR_Termina()
        Resume L1
        Resume
    End Sub

    ''' <summary>
    ''' Validates the competence, stores it for sImprime, and lists the company's payrolls for that
    ''' month in the grid, one row each.
    ''' </summary>
    Private Sub cmdBuscaFolhas_Click() Handles cmdBuscaFolhas.Click
        On Error GoTo L2

        Dim oFl As New o77ParametroCalculo
        Dim mResult As Short
        Dim I As Short

        If Trim(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)) = "" Then
            VB6Methods.MsgBox6("Conteúdo Inválido !", vbCritical, "Crítica")
            mskCompet.SetFocus()
            Exit Sub
        Else
            lsDtCompet = CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)
            ' The same mask value is kept both as text and as an integer; the integer drives the
            ' parameter lookup.
            llCompetencia = CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)
        End If
        '
        If Val(Strings.Left(lsDtCompet, 4)) < 1900 Or Val(Strings.Left(lsDtCompet, 4)) > 9999 Then
            mResult = CR77Lib.oErr.CR_Msg(130, 16, "Crítica")
            mskCompet.SetFocus()
            Exit Sub
        End If

        If Strings.Right(lsDtCompet, 2) < "01" Or Strings.Right(lsDtCompet, 2) > "12" Then
            mResult = CR77Lib.oErr.CR_Msg(21, 16, "Crítica")
            mskCompet.SetFocus()
            Exit Sub
        End If

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' Setting Rows to 1 discards all data rows, and the grid is then regrown to the number of
        ' rows that fit its height.
        With grCot
            .Rows = 1
            .Rows = .Height / 235
        End With

        With oFl
            CR77LibLogin.SetaConexao(.BD)
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .DataCompetencia = llCompetencia
            .ValidFolha = 0
            .MontaSet()

            I = 1
            ' Reads payroll records until Retorno leaves 0, and LeProximo advances each time.
            Do While .Retorno = 0
                ' Payrolls outside the user's profile are skipped through L0, which still advances
                ' to the next record.
                If F_REM.F_Opcoes.VincEspFolhaUsr Then
                    If Not CR77Lib.oModObj.CR_f76VerifPerfilFolha(.CodFolha) Then
                        GoTo L0
                    End If
                End If

                grCot.Row = I
                grCot.Col = 0
                grCot.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                grCot.Text = VB6Methods.Format6(.CodFolha, "0#\.0#", 0, 0)

                grCot.Col = 1
                grCot.Text = CR77Lib.oModObj.CR_fGetNomeFolha(CR77Lib.P_EmpTpFolha, .CodFolha)

                Dim TpSecFolha As Short
                TpSecFolha = CR77Lib.oModObj.CR_fGetTipoFolha(CR77Lib.P_EmpTpFolha, .CodFolha)

                grCot.Col = 2
                grCot.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                ' Column 2 starts empty, so every fetched payroll begins unmarked.
                grCot.Text = ""

                grCot.Col = 3
                grCot.ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                grCot.Text = VB6Methods.Format6(.DtInicVigencia, "dd/mm/yyyy", 0, 0)

                grCot.Col = 4
                grCot.ColAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                grCot.Text = VB6Methods.Format6(.DtFimVigencia, "dd/mm/yyyy", 0, 0)

                grCot.Col = 5
                grCot.Text = CR77Lib.CR_fCaracFolhaLit(.CaracFolha, TpSecFolha)

                I = I + 1
                ' Grows the grid whenever the next free row would pass the last one.
                If I > grCot.Rows - 1 Then grCot.Rows = I + 1

L0:
                .LeProximo()
            Loop
        End With
        If I = 1 Then
            grCot.Row = 1
            grCot.Col = 1
            grCot.Text = "<tabela vazia>"
        End If
        grCot.Enabled = True
L1:
        oFl = Nothing
        grCot.Row = 1
        grCot.Col = 0
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
' A CR_TrataErros result of 5 retries with the next statement; any other result goes to cleanup.
L2:
        mResult = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Busca Folhas")
        If mResult = 5 Then Resume Next
        Resume L1
    End Sub


    ''' <summary>
    ''' Configures picklist PL1 for the given index and opens it. The choice arrives in PL1_Change
    ''' with the same index, which restores the cursor set here.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Dim sCodEmpresa As Object
        sCodEmpresa = CR77LibLogin.HSIS.CodEmpresa

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)
        PL1.Tipo = 0
        PL1.Indice = Index
        Select Case Index
            Case 0
                PL1.Titulo = "Grupos de Rubricas"
                PL1.Campo1 = "grpCodGrupo"
                PL1.Campo2 = "grpDenominacao"
                PL1.Sql = "GRUPO"
                PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"
            Case 1
                PL1.Titulo = "Estrutura Lotação"
                PL1.Campo1 = "eslLotacaoNroSeql"
                PL1.Campo2 = "eslLotacaoDenominacao"
                PL1.Sql = "ESTRUTURA_LOTACAO"
                PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
                PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"
            Case 2
                PL1.Titulo = "Tabelas"
                PL1.Campo1 = "tabCodTabela"
                PL1.Campo2 = "tabDenominacao"
                ' The table list is restricted to the logged-in company.
                Sql = "TABELA_HEADER WHERE tabCodEmpresa='" & sCodEmpresa & "'"
                PL1.Sql = Sql
                PL1.SqlOrdCod = "ORDER BY tabCodTabela ASC"
        End Select
        PL1.Ativa()
    End Sub

    ''' <summary>
    ''' SAI closes the form and IMPRIME runs the totals and the report.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error Resume Next

        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)

            Case "IMPRIME"
                Call sImprime()
        End Select
    End Sub


    ''' <summary>
    ''' Prepares the persistence connection, the toolbar, the six grid columns and their headers,
    ''' the default options and the default rubric group.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)

        Dim sTipoTrab As String
        sTipoTrab = ""

        Me.Icon = CR77LibView.FMDI.Icon

        With o76BcoHr
            CR77LibLogin.SetaConexao(.BDConexao)
            .BDClasse = CR77LibLogin.HSIS.BDClasse
        End With
        Me.CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        Me.CRTBAR1.CR_SetBarra("0000001")
        Me.Top = 50
        Me.Left = 50

        grCot.Rows = grCot.Height / 235
        grCot.Cols = 6

        grCot.ColWidth(0) = 750
        grCot.ColWidth(1) = 4350
        grCot.ColWidth(2) = 375
        grCot.ColWidth(3) = 1245
        grCot.ColWidth(4) = 1245
        grCot.ColWidth(5) = 895

        grCot.FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
        grCot.FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
        grCot.FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
        grCot.FixedAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
        grCot.FixedAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
        grCot.FixedAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom

        grCot.Row = 0
        grCot.Col = 0
        grCot.Text = "Folha"
        grCot.Col = 1
        grCot.Text = "Denominação"
        grCot.Col = 2
        grCot.Text = "?"
        grCot.Col = 3
        grCot.Text = "Inic. Vig."
        grCot.Col = 4
        grCot.Text = "Fim Vig."
        grCot.Col = 5
        grCot.Text = "Carac."

        opEstrLot(0).Value = True
        cmdPLst(1).Enabled = False

        ' The all-companies coverage option is enabled only when the user has no restriction.
        If CR77Lib.oSegMgr.CR_Restricao = 0 Then
            optAbrangencia(0).Enabled = True
        Else
            optAbrangencia(0).Enabled = False
        End If

        ' Module option 6/24 supplies a default rubric group; a value of "0" leaves the group
        ' unset.
        CR77Lib.oFAD.CR_fGetOpcaoModulo(6, 24, sTipoTrab)

        If Trim(sTipoTrab) <> "0" Then
            vrCodGrupo = Val(sTipoTrab)
            txDenomGrupo.Text = CR77Lib.oModObj.CR_fGetNomeGrupo(CR77Lib.P_EmpRubrica, Val(sTipoTrab))
        End If
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Banco de Horas")
        ' This counter is raised here and lowered again in Form_Unload.
        CR77Lib.I_ProcGeracaoAtivo += 1
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        CR77Lib.I_ProcGeracaoAtivo -= 1
    End Sub

    ''' <summary>
    ''' Toggles the mark in column 2 of the clicked row. Rows with an empty column 0 cannot be
    ''' marked, including the empty-table placeholder row.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click
        grCot.Col = 0
        If grCot.Text <> "" Then
            grCot.Col = 2
            If grCot.CellPicture Is picOk.Picture Then
                grCot.CellPicture = VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
            Else
                grCot.CellPicture = picOk.Picture
            End If
        End If
    End Sub

    Private Sub mskCompet_GotFocus() Handles mskCompet.GotFocus
        ' The mask groups four digits and two digits, matching the year and month slices used by
        ' the validations.
        mskCompet.Mask = "####\/##"
    End Sub

    ''' <summary>
    ''' A cancelled lotação pick clears the structure and unchecks the subdivision. A successful
    ''' pick stores the code and name by index, and the subdivision is checked automatically for
    ''' index 1.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Not Status Then 'cancelou PickList
            If Indice = 1 Then
                nroPrm = 0
                txSubDvLot.Text = ""
                chkSubDivisao.Value = 0
            End If
        Else
            Select Case Indice
                Case 0 'grupo de rubricas
                    vrCodGrupo = CShort(PL1.Retorno1)
                    txDenomGrupo.Text = PL1.Retorno2
                Case 1 'estrutura lotação
                    nroPrm = CShort(PL1.Retorno1)
                    txSubDvLot.Text = PL1.Retorno2
                    chkSubDivisao.Value = 1
                Case 2
                    Dim llAnoContabil As Object
                    llAnoContabil = PL1.Retorno1
            End Select
        End If
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, vbCritical, "Picklist")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Only option 2 enables the lotação picklist and the grouping and new-page boxes, with
    ''' new-page checked by default. Other options clear and disable them, and BDClasse above 2
    ''' keeps the subdivision off.
    ''' </summary>
    Private Sub opEstrLot_Click(ByRef Index As Short)
        If Index <> 2 Then
            cmdPLst(1).Enabled = False
            txSubDvLot.Text = ""
            chkSubDivisao.Value = 0
            chkAgrupLotac.Value = 0
            chkPaginaNova.Value = 0
            chkSubDivisao.Enabled = False
            chkAgrupLotac.Enabled = False
            chkPaginaNova.Enabled = False
        Else
            cmdPLst(1).Enabled = True
            cmdPLst(1).SetFocus()
            If CR77LibLogin.HSIS.BDClasse > 2 Then
                chkSubDivisao.Value = 0
                chkSubDivisao.Enabled = False
            Else
                chkSubDivisao.Enabled = True
            End If
            chkAgrupLotac.Enabled = True
            chkPaginaNova.Enabled = True
            chkPaginaNova.Value = 1
        End If
    End Sub

End Class
