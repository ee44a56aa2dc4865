''' <summary>
''' Lists the payroll sheets (folhas) for a typed competence in grid grCot and prints a
''' union-contribution report over the rows the user marks. txeCompet_LostFocus stores the
''' competence in two fields, and both cmdBuscaFolhas_Click and sImprime validate them before doing
''' anything else. cmdBuscaFolhas_Click fills the grid, grCot_Click toggles a check picture in
''' column 2, and sImprime reads the marked rows back, builds a selection formula from them and the
''' filter options, and runs Report1. cmdPLst_Click opens PL1 with a setup chosen by index, and
''' PL1_Change writes the pick into the field for that same index. opRel_Click and optOpc_Click
''' enable only the pickers and break options that fit the chosen report and scope.
''' </summary>
Friend Class f76RelSindicalImp

    ''' <summary>
    ''' Competence as text from txeCompet; its first four characters are checked as the year and its
    ''' last two as the month.
    ''' </summary>
    Private lsDtCompet As String = ""
    ''' <summary>
    ''' Competence as a number, passed to the sheet query, the selection formula and the DtCompetAux
    ''' report formula; set to 0 when the box is left empty.
    ''' </summary>
    Private llCompetencia As Integer
    ''' <summary>
    ''' These five arrays are filled by sImprime with one entry per marked grid row, starting at
    ''' index 1; slot 0 is never written.
    ''' </summary>
    Private vtCodFolha() As String
    Private vtDtInicVigencia() As Object
    Private vtDtFimVigencia() As Object
    Private vtTpFol() As Short
    Private vtCaracFolha() As Short
    ''' <summary>
    ''' Union code set by PL1_Change for picker index 0; sImprime filters on it only when opSind(1)
    ''' is chosen.
    ''' </summary>
    Private codSind As String = ""
    ''' <summary>
    ''' Branch number from cbFilial, or -1 when nothing is selected; cmdPLst_Click passes it to the
    ''' lotação tree list.
    ''' </summary>
    Private iNroFilial As Short
    ''' <summary>
    ''' Form_Load replaces this instance with a new one before preparing it for preview.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    Public opQuebra As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optAbrangencia As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opSind As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opRel As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        opQuebra = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opQuebra_001, opQuebra_000})
        optAbrangencia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optAbrangencia_000, optAbrangencia_001})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_009, cmdPLst_010, cmdPLst_000, cmdPLst_008, cmdPLst_007, cmdPLst_006, cmdPLst_005, cmdPLst_004, cmdPLst_003, cmdPLst_002, cmdPLst_001})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_002, optOpc_001, optOpc_000})
        opSind = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opSind_001, opSind_000})
        opRel = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRel_003, opRel_002, opRel_001, opRel_000})
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' The branch number comes from ItemData, not from the position in the list, so the list order
    ''' does not matter.
    ''' </summary>
    Private Sub cbFilial_Click() Handles cbFilial.Click
        If cbFilial.ListIndex = -1 Then
            iNroFilial = -1
        Else
            iNroFilial = cbFilial.ItemData(cbFilial.ListIndex)
        End If

    End Sub

    ''' <summary>
    ''' Reloads grCot with the sheets valid for the competence, one row per sheet, leaving the mark
    ''' column empty for grCot_Click to toggle.
    ''' </summary>
    Private Sub cmdBuscaFolhas_Click() Handles cmdBuscaFolhas.Click
        Dim o As New o77ParametroCalculo
        Dim i As Short
        Dim k As Short
        Dim iRow, iCol As Short
        Dim TipoFolha As Short
        Dim iRes As Short
        Dim sMsgErro As String

        ' The year must be 1900 to 9999 and the month is compared as text, so a month part of "13"
        ' sorts after "12" and raises message 21.
        If Trim(txeCompet.Text) = "" Then
            iRes = oErr.CR_Msg(130, 16, "Crítica")
            txeCompet.SetFocus()
            Exit Sub
        ElseIf (Val(Strings.Left(lsDtCompet, 4)) < 1900) Or (Val(Strings.Left(lsDtCompet, 4)) > 9999) Then
            iRes = oErr.CR_Msg(130, 16, "Crítica")
            txeCompet.SetFocus()
            Exit Sub
        ElseIf (Strings.Right(lsDtCompet, 2) < "01") Or (Strings.Right(lsDtCompet, 2) > "12") Then
            iRes = oErr.CR_Msg(21, 16, "Crítica")
            txeCompet.SetFocus()
            Exit Sub
        End If

        On Error GoTo TrataErro

        With grCot
            ' Setting Rows to 1 first drops every earlier data row and its mark; the row count is
            ' then rebuilt from the control height, so a height of 2350 gives 10 rows, the header
            ' row plus nine data rows.
            .Rows = 1
            .Rows = .Height / 235
        End With
        With o
            SetaConexao(.BD)
            .CodEmpresa = HSIS.CodEmpresa
            .DataCompetencia = llCompetencia
            .ValidFolha = 0
            .MontaSet()
            k = 1
            ' Row k is the next free data row, starting at 1 below the header; the loop runs while
            ' .Retorno stays 0 and advances with LeProximo.
            Do While .Retorno = 0
                If F_REM.F_Opcoes.VincEspFolhaUsr Then
                    ' When the per-user sheet flag is on, sheets failing the profile check are
                    ' skipped through pula, which still calls LeProximo so the same record is not
                    ' read again.
                    If Not oModObj.CR_f76VerifPerfilFolha(.CodFolha) Then
                        GoTo pula
                    End If
                End If
                '*** tratamento para o numero da folha
                grCot.Row = k
                grCot.Col = 0
                grCot.ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom

                ' sImprime rebuilds the sheet code from this text by joining what precedes the dot
                ' with the last two characters, so this format and that parsing must change
                ' together.
                grCot.Text = VBLibrary.VB6Methods.Format6(.CodFolha, "0#\.0#", 0, 0)
                '*** Tratamento para a desc. da Folha
                grCot.Col = 1
                grCot.Text = oModObj.CR_fGetNomeFolha(P_EmpTpFolha, .CodFolha)
                TipoFolha = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, .CodFolha)
                '*** Tratamento para flag Bloqueio
                grCot.Col = 2
                grCot.ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom

                ' Column 2 carries no text; grCot_Click marks a row there with the picOk picture,
                ' and sImprime selects rows by that picture.
                grCot.Text = ""
                '*** Tratamento para data de inic. vigênc. da folha
                grCot.Col = 3
                grCot.ColAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                grCot.Text = VBLibrary.VB6Methods.Format6(.DtInicVigencia, "dd/mm/yyyy", 0, 0)
                '*** Tratamento para data de fim de vigenc.da folha
                grCot.Col = 4
                grCot.ColAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom

                grCot.Text = VBLibrary.VB6Methods.Format6(.DtFimVigencia, "dd/mm/yyyy", 0, 0)
                '*** Tratamento para caracteristica da folha
                grCot.Col = 5
                ' The characteristic is shown as a literal, and sImprime turns it back into a
                ' number with CR_fCaracFolhaNum using the same sheet type.
                grCot.Text = CR_fCaracFolhaLit((.CaracFolha), (TipoFolha))
                k = k + 1
                '**** Tratamento para o controle para não ultrapassar a capacidade 
                '**** Maxima de linhas do grid
                If k > grCot.Rows - 1 Then
                    grCot.Rows = k + 1
                End If
' pula sits before LeProximo so that skipped sheets neither take a row nor stop the loop.
pula:
                .LeProximo()
            Loop
        End With

        ' k is still 1 only when no sheet was added; the placeholder goes in column 1 and column 0
        ' stays empty, so grCot_Click will not mark that row.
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
        Exit Sub

TrataErro:

        iRes = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
        ' A return of 5 from the error handler resumes at the statement after the failing one, so
        ' the loop can carry on; any other answer jumps to fim.
        If iRes = 5 Then
            Resume Next
        End If
        Resume fim

    End Sub

    ''' <summary>
    ''' Checks the competence and the chosen report, gathers the marked sheets into the vt arrays,
    ''' composes Report1's selection formula and parameters, and runs the report; any runtime error
    ''' is shown and the pointer restored at fim.
    ''' </summary>
    Private Sub sImprime()
        Dim sSelecao, sTitRelat As String
        Dim iRet, i, iColCtrl As Short
        Dim iNroFolhas As Short
        Dim rbResultado As Short
        Dim rbBaseCalc As Short
        Dim iTipoFolha As Short
        Dim iNroTitulos As Short = 0
        Dim iCaracFolha As Short
        sSelecao = ""
        sTitRelat = ""
        On Error GoTo TrataErro
        ' Same competence checks as cmdBuscaFolhas_Click, since printing can be started without a
        ' fresh search.
        If Trim(txeCompet.Text) = "" Then
            iRet = oErr.CR_Msg(130, 16, "Crítica")
            txeCompet.SetFocus()
            Exit Sub
        ElseIf (Val(Strings.Left(lsDtCompet, 4)) < 1900) Or (Val(Strings.Left(lsDtCompet, 4)) > 9999) Then
            iRet = oErr.CR_Msg(130, 16, "Crítica")
            txeCompet.SetFocus()
            Exit Sub
        ElseIf (Strings.Right(lsDtCompet, 2) < "01") Or (Strings.Right(lsDtCompet, 2) > "12") Then
            iRet = oErr.CR_Msg(21, 16, "Crítica")
            txeCompet.SetFocus()
            Exit Sub
        End If
        ' Each report option needs a base rubric and a result rubric; the focus goes to the picker
        ' that fills the missing box, matching the indices used in PL1_Change.
        If opRel(0).Value = True Then
            '*** validação 
            If Trim(txRub0.Text) = "" Then
                iRet = oErr.CR_Msg(48, 16, "Crítica")
                cmdPLst(1).SetFocus()
                Exit Sub
            End If
            If Trim(txRub3.Text) = "" Then
                iRet = oErr.CR_Msg(48, 16, "Crítica")
                cmdPLst(4).SetFocus()
                Exit Sub
            End If
            sTitRelat = "Imposto Sindical"
            ' The rubric text is converted to Short on assignment; text that cannot be converted
            ' raises an error that goes to TrataErro.
            rbBaseCalc = txRub0.Text
            rbResultado = txRub3.Text
        End If

        If opRel(1).Value = True Then
            '*** validação 
            If Trim(txRub1.Text) = "" Then
                iRet = oErr.CR_Msg(48, 16, "Crítica")
                cmdPLst(2).SetFocus()
                Exit Sub
            End If
            If Trim(txRub4.Text) = "" Then
                iRet = oErr.CR_Msg(48, 16, "Crítica")
                cmdPLst(5).SetFocus()
                Exit Sub
            End If
            sTitRelat = "Contribuição Confederativa"
            rbBaseCalc = txRub1.Text
            rbResultado = txRub4.Text
        End If

        If opRel(2).Value = True Then
            '*** validação 
            If Trim(txRub2.Text) = "" Then
                iRet = oErr.CR_Msg(48, 16, "Crítica")
                cmdPLst(3).SetFocus()
                Exit Sub
            End If
            If Trim(txRub5.Text) = "" Then
                iRet = oErr.CR_Msg(48, 16, "Crítica")
                cmdPLst(6).SetFocus()
                Exit Sub
            End If
            sTitRelat = "Contribuição Assistencial"
            rbBaseCalc = txRub2.Text
            rbResultado = txRub5.Text
        End If

        ' The free-form option also needs a title typed in txNomeRel, which becomes the TitRelat
        ' formula.
        If opRel(3).Value = True Then
            '*** validação 
            If Trim(txNomeRel.Text) = "" Then
                iRet = oErr.CR_Msg(24, 16, "Crítica")
                txNomeRel.SetFocus()
                Exit Sub
            End If
            If Trim(txRub6.Text) = "" Then
                iRet = oErr.CR_Msg(48, 16, "Crítica")
                cmdPLst(7).SetFocus()
                Exit Sub
            End If
            If Trim(txRub7.Text) = "" Then
                iRet = oErr.CR_Msg(48, 16, "Crítica")
                cmdPLst(8).SetFocus()
                Exit Sub
            End If
            sTitRelat = txNomeRel.Text
            rbBaseCalc = txRub6.Text
            rbResultado = txRub7.Text
        End If
        ' First pass only counts the marked rows so the arrays can be sized before they are
        ' filled.
        iNroFolhas = grCot.Rows - 1
        iNroTitulos = 0
        For i = 1 To iNroFolhas
            grCot.Row = i
            grCot.Col = 2
            If grCot.CellPicture Is picOk.Picture Then
                iNroTitulos = iNroTitulos + 1
            End If
        Next i
        'montar os vetores de linhas selecionadas
        ReDim vtCodFolha(iNroTitulos)
        ' Together with vtCodFolha, these arrays get an upper bound equal to the count and are
        ' used from index 1, so UBound later gives the number of marked sheets.
        ReDim vtDtInicVigencia(iNroTitulos)
        ReDim vtDtFimVigencia(iNroTitulos)
        ReDim vtTpFol(iNroTitulos)
        ReDim vtCaracFolha(iNroTitulos)

        iNroTitulos = 0

        ' Second pass copies each marked row's code, vigência dates, type and characteristic into
        ' the next array slot.
        For iColCtrl = 1 To iNroFolhas
            grCot.Row = iColCtrl
            grCot.Col = 2
            If grCot.CellPicture Is picOk.Picture Then
                iNroTitulos = iNroTitulos + 1
                grCot.Col = 0
                iRet = InStr(grCot.Text, ".")
                ' Removes the dot from the displayed code, so a cell showing 01.05 is stored as
                ' 0105.
                vtCodFolha(iNroTitulos) = Strings.Left(grCot.Text, iRet - 1) & Strings.Right(grCot.Text, 2)
                grCot.Col = 3
                vtDtInicVigencia(iNroTitulos) = grCot.Text
                grCot.Col = 4
                vtDtFimVigencia(iNroTitulos) = grCot.Text

                grCot.Col = 5
                ' The type is looked up again from the rebuilt code, because the grid does not
                ' store it.
                iTipoFolha = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, Trim(vtCodFolha(iNroTitulos)))
                vtTpFol(iNroTitulos) = iTipoFolha
                iCaracFolha = CR_fCaracFolhaNum((grCot.Text), (iTipoFolha))
                vtCaracFolha(iNroTitulos) = iCaracFolha
            End If
        Next iColCtrl

        ' With no row marked, message 267 is shown and nothing is sent to the report.
        If iNroTitulos = 0 Then
            iRet = oErr.CR_Msg(267, 16, "Crítica")
            Exit Sub
        End If
        'montar as variaveis de controle de tela
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' The report logs on with the same data source and user as the rest of the program.
        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
        ' Option 0 leaves out the company filter; every other choice limits the report to the
        ' current company.
        If optAbrangencia(0).Value = False Then
            sSelecao = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & HSIS.CodEmpresa & "'"
        End If
        ' Scope 1 filters by branch and scope 2 by branch and lotação; both read cbFilial's
        ' selected item, and single quotes in the lotação are doubled to keep the formula literal
        ' intact.
        If optOpc(1).Value = True Then
            If Trim(sSelecao) <> "" Then
                sSelecao = sSelecao & " AND "
            End If
            sSelecao = sSelecao & "{FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
        End If
        If optOpc(2).Value = True Then
            If Trim(sSelecao) <> "" Then
                sSelecao = sSelecao & " AND "
            End If
            sSelecao = sSelecao & "{FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex) & " and {FICHAFINANC_HEADER.fihCodLotacao} = '" & Replace(txLotac.Text, "'", "''") & "'"
        End If

        'imprimir fixo por competencia
        If Trim(sSelecao) <> "" Then
            sSelecao = sSelecao & " AND "
        End If
        ' The competence filter is always added, so later clauses can start with AND without
        ' checking for an empty formula.
        sSelecao = sSelecao & " {FICHAFINANC_HEADER.fihDataCompet} = " & llCompetencia
        'crítica para os or's fixos conforme o número de folhas selecionadas na tela
        iNroTitulos = VBLibrary.VB6ArrayMethods.UBound6(vtCodFolha, 1)
        For iColCtrl = 1 To iNroTitulos
            If iColCtrl = 1 Then
                sSelecao = sSelecao & " AND" & " (({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtCodFolha(iColCtrl) & "'"
                ' Vigência start and end dates are matched only for sheets whose type is not 2;
                ' type 2 sheets match on code and characteristic alone.
                If vtTpFol(iColCtrl) <> 2 Then
                    sSelecao = sSelecao & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} = " & _
                                            "Date(" & _
                                            Year(vtDtInicVigencia(iColCtrl)) & "," & _
                                            Month(vtDtInicVigencia(iColCtrl)) & "," & _
                                            DateAndTime.Day(vtDtInicVigencia(iColCtrl)) & ")"
                    sSelecao = sSelecao & " AND {FICHAFINANC_HEADER.fihDtFimVigencia} = " & _
                                            "Date(" & _
                                            Year(vtDtFimVigencia(iColCtrl)) & "," & _
                                            Month(vtDtFimVigencia(iColCtrl)) & "," & _
                                            DateAndTime.Day(vtDtFimVigencia(iColCtrl)) & ")"
                End If
                sSelecao = sSelecao & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & vtCaracFolha(iColCtrl) & ")"
            Else
                sSelecao = sSelecao & " OR ({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtCodFolha(iColCtrl) & "'"
                If vtTpFol(iColCtrl) <> 2 Then
                    sSelecao = sSelecao & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} = " & _
                                            "Date(" & _
                                            Year(vtDtInicVigencia(iColCtrl)) & "," & _
                                            Month(vtDtInicVigencia(iColCtrl)) & "," & _
                                            DateAndTime.Day(vtDtInicVigencia(iColCtrl)) & ")"
                    sSelecao = sSelecao & " AND {FICHAFINANC_HEADER.fihDtFimVigencia} = " & _
                                            "Date(" & _
                                            Year(vtDtFimVigencia(iColCtrl)) & "," & _
                                            Month(vtDtFimVigencia(iColCtrl)) & "," & _
                                            DateAndTime.Day(vtDtFimVigencia(iColCtrl)) & ")"
                End If
                sSelecao = sSelecao & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & vtCaracFolha(iColCtrl) & ")"

            End If
        Next iColCtrl
        ' Closes the outer parenthesis opened by the first group.
        If VBLibrary.VB6ArrayMethods.UBound6(vtCodFolha, 1) > 0 Then
            sSelecao = sSelecao & ")"
        End If

        ' The union filter applies only when the specific-union option is chosen; the code comes
        ' from the picker, not from the name box.
        If opSind(1).Value = True Then
            sSelecao = sSelecao & " AND {FICHAFINANC_HEADER.fihCodSindicato} = '" & Replace(codSind, "'", "''") & "'"
        End If

        '*** GRPS
        If chkGpsEsp.Value = 1 And Trim(txCodGRPS.Text) <> "" Then
            sSelecao = sSelecao & " AND {FICHAFINANC_HEADER.fihCodGRPS} =" & txCodGRPS.Text
        End If
        ' Formulas are set by position 1 to 6; DtCompetAux and TitRelat are quoted strings, while
        ' rbbase and rbresul are numbers.
        Report1.SelectionFormula = sSelecao
        Report1.SetFormula("DtCompetAux= '" & llCompetencia & "'", 1)
        Report1.SetFormula("TitRelat= '" & Replace(sTitRelat, "'", "''") & "'", 2)
        Report1.SetFormula("rbbase= " & rbBaseCalc, 3)
        Report1.SetFormula("rbresul= " & rbResultado, 4)
        If chkGpsEsp.Value = 1 And Trim(txCodGRPS.Text) <> "" Then
            Report1.SetFormula("NomeGPS= '" & "GPS: " & Replace(txCodGRPS.Text & "-" & lblGPS.Caption, "'", "''") & "'", 5)
        End If
        ' The branch name formula is set only for that one custom installation identifier.
        If HSIS.CustomID = "CST0024" Then
            '*** Incluir a Filial do ParEmp
            Report1.SetFormula("ImpNomeFilial= '" & UCase(CRObsoletas.P_sParEmp500) & "'", 6)
        End If


        'Impressão
        If opQuebra(0).Value = True Then
            'Por Filial
            Report1.ReportFileName = CR_f76MontaNomeExterno("rrrlsd", False, 0)
        Else
            'Por lotação
            Report1.ReportFileName = CR_f76MontaNomeExterno("rrrllt", False, 0)
        End If

        ' The report file is picked by the break option, rrrlsd for branch and rrrllt for lotação;
        ' when Action returns False, the report manager's own code and message are shown.
        If Report1.Action(1) = False Then
            iRet = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If
fim:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
' Any runtime error in the method lands here and leaves through fim, which restores the pointer
' set to hourglass before logging on.
TrataErro:
        iRet = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume fim
    End Sub

    ''' <summary>
    ''' Prepares PL1 for the picker at Index; the index is stored in PL1.Indice, and PL1_Change uses
    ''' it to decide which field receives the pick.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Dim sSelString As String = ""

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' Class, connection and single-choice mode are set for every index, so only the
        ' list-specific settings differ below.
        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crTipoPlListSolo
        PL1.Indice = Index
        Select Case Index
            Case 0
                PL1.Titulo = "Sindicatos"
                PL1.Campo1 = "sinCodSindicato"
                PL1.Campo2 = "sinNomeSindicato"
                PL1.Sql = "SINDICATO WHERE (sinHabilitado Is Null or sinHabilitado = 0)"
                PL1.SqlOrdCod = "ORDER BY  sinCodSindicato ASC"
                PL1.SqlOrdAlfa = "ORDER BY sinNomeSindicato ASC"
                ' Opening the union list already selects the specific-union option, before any
                ' pick is returned.
                opSind(1).Value = True
            Case 1, 2, 3, 4, 5, 6, 7, 8
                'rubrica em outras empresas
                PL1.Titulo = "Rubricas"
                PL1.Campo1 = "rubCodigoRubrica"
                PL1.Campo2 = "rubDenominacao"
                ' Indices 1 to 8 all open the same rubric list, filtered by the rubric company and
                ' enabled rubrics.
                sSelString = "RUBRICA WHERE rubCodEmpresa='" & P_EmpRubrica & "'"
                sSelString = sSelString & " AND (rubHabilitada=0 or rubHabilitada is Null)"
                PL1.Sql = sSelString
                PL1.SqlOrdCod = "ORDER BY rubCodigoRubrica ASC"
                PL1.SqlOrdAlfa = "ORDER BY rubDenominacao ASC"

            Case 9
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crTipoPlListSolo
                PL1.Titulo = "Grps"
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"
                PL1.Sql = "GPRS WHERE grpCodEmpresa='" & HSIS.CodEmpresa & "'" & " AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"

            Case 10
                'em outras telas é "Sincronizada"
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crTipoPLTreeList
                PL1.Titulo = "Lotação"

                ' The lotação tree is limited by company, the branch chosen in cbFilial and the
                ' user's restriction, group and name.
                PL1.CodEmpresa = HSIS.CodEmpresa
                PL1.NroFilial = iNroFilial
                PL1.Restricao = oModObj.CR_TipoRestricao
                PL1.UserGrupo = HSIS.UsrNivel
                PL1.UserID = HSIS.UsrNome
        End Select

        ' The pointer set to hourglass above is restored only by PL1_Change or PL1_TrapError.
        PL1.Ativa()

    End Sub

    ''' <summary>
    ''' Errors are ignored here; sImprime handles its own through TrataErro.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        Dim sSelecao As String
        On Error Resume Next
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
            Case "IMPRIME"
                Call sImprime()
        End Select
    End Sub

    ''' <summary>
    ''' Sets up the grid's six columns and headings, the company-scope option, the branch list and
    ''' the report object.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)
        Me.Icon = FMDI.Icon

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        Me.Top = 50
        Me.Left = 200
        lblGPS.Caption = ""

        ' The row count follows the control height in the same way as in cmdBuscaFolhas_Click.
        grCot.Rows = grCot.Height / 235
        grCot.Cols = 6
        grCot.ColWidth(0) = 750
        grCot.ColWidth(1) = 3000
        grCot.ColWidth(2) = 375
        grCot.ColWidth(3) = 1245
        grCot.ColWidth(4) = 1245
        grCot.ColWidth(5) = 895
        grCot.FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grCot.FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grCot.FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grCot.FixedAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grCot.FixedAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grCot.FixedAlignment(5) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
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
        ' The option without a company filter can be enabled only when CR_Restricao is 0.
        If oSegMgr.CR_Restricao = 0 Then
            optAbrangencia(0).Enabled = True
        Else
            optAbrangencia(0).Enabled = False
        End If
        ' Fills cbFilial; its ItemData values are the branch numbers read by cbFilial_Click and
        ' sImprime.
        oModObj.CR_sCarregaFiliais(cbFilial, 2)

        ' The new report object is passed with the form caption to CR_s77SetRPreviewDim before any
        ' printing.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(Report1, Me.Caption)

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    End Sub

    ''' <summary>
    ''' Rows with an empty code column cannot be marked, which covers the spare rows and the
    ''' empty-table placeholder; a marked row is cleared by loading an empty picture.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click
        grCot.Col = 0
        If grCot.Text <> "" Then
            grCot.Col = 2
            If grCot.CellPicture Is picOk.Picture Then
                grCot.CellPicture = VBLibrary.VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
            Else
                grCot.CellPicture = picOk.Picture
            End If
        End If
    End Sub


    Private Sub opRel_Click(ByRef Index As Short)
        Dim i As Short
        ' Pickers 1 to 8 are all disabled here before the chosen pair is enabled.
        For i = 1 To 8
            cmdPLst(i).Enabled = False
        Next i

        ' The enabled pair matches the boxes sImprime requires: pickers 1 and 4 for the first
        ' report, 2 and 5, 3 and 6, then 7 and 8 for the free-form report.
        If opRel(0).Value = True Then
            'Imposto Sindical
            cmdPLst(1).Enabled = True
            cmdPLst(4).Enabled = True
        ElseIf opRel(1).Value = True Then
            'Contribuição Confederativa
            cmdPLst(2).Enabled = True
            cmdPLst(5).Enabled = True
        ElseIf opRel(2).Value = True Then
            'Contribuição Assistencial
            cmdPLst(3).Enabled = True
            cmdPLst(6).Enabled = True
        Else
            cmdPLst(7).Enabled = True
            cmdPLst(8).Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Scopes 0 and 1 turn off the lotação picker, clear the lotação and allow the branch break
    ''' again.
    ''' </summary>
    Private Sub optOpc_Click(ByRef Index As Short)
        If Index = 0 Then
            cmdPLst(10).Enabled = False
            opQuebra(0).Enabled = True
            txLotac.Text = ""
            lblLotacao.Caption = "Lotação"
        End If

        If Index = 1 Then
            cmdPLst(10).Enabled = False
            opQuebra(0).Enabled = True
            txLotac.Text = ""
            lblLotacao.Caption = "Lotação"
        End If

        ' Scope 2 forces the lotação break and locks the branch break, so the report file chosen
        ' in sImprime is always the lotação one.
        If Index = 2 Then
            cmdPLst(10).Enabled = True
            opQuebra(1).Value = True
            opQuebra(0).Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A pick with Status False changes nothing, but the pointer is still restored.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Status Then
            If Indice = 0 Then 'Cadastro de Sindicatos
                ' The code goes to codSind and only the name is shown, so sImprime filters on the
                ' code that was picked.
                codSind = PL1.Retorno1
                txNomeSind.Text = PL1.Retorno2
                'deixar o opsind(1) habilitado
                opSind(1).Enabled = True
            Else
                Select Case Indice
                    '******* opção Imposto Sindical
                    Case 1
                        txRub0.Text = PL1.Retorno1
                    Case 2
                        txRub1.Text = PL1.Retorno1
                    Case 3
                        txRub2.Text = PL1.Retorno1
                    Case 4
                        txRub3.Text = PL1.Retorno1
                    Case 5
                        txRub4.Text = PL1.Retorno1
                    Case 6
                        txRub5.Text = PL1.Retorno1
                    Case 7
                        txRub6.Text = PL1.Retorno1
                    Case 8
                        txRub7.Text = PL1.Retorno1
                    ' Picking a GRPS ticks chkGpsEsp, which sImprime needs before it adds the GRPS
                    ' filter and heading.
                    Case 9
                        txCodGRPS.Text = PL1.Retorno1
                        lblGPS.Caption = PL1.Retorno2
                        'torna habilitada a GRPS especifica
                        chkGpsEsp.Value = 1

                    Case 10
                        txLotac.Text = PL1.Retorno1
                        lblLotacao.Caption = PL1.Retorno2

                End Select
            End If
        End If
        '*** obrigar o controle de retorno do picklist
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Errors raised by the picker are shown with the Picklist context, and the pointer set by
    ''' cmdPLst_Click is restored.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        Dim iRet As Short

        iRet = oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' The mask is applied when the box gains focus, giving four digits, a slash and two digits.
    ''' </summary>
    Private Sub txeCompet_GotFocus() Handles txeCompet.GotFocus
        txeCompet.Mask = "####\/##"
    End Sub

    ''' <summary>
    ''' Both competence fields are refreshed from the same value each time the box loses focus, and
    ''' reset to 0 and empty when it is blank.
    ''' </summary>
    Private Sub txeCompet_LostFocus() Handles txeCompet.LostFocus
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet) <> "" Then
            llCompetencia = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
            lsDtCompet = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
        Else
            llCompetencia = 0
            lsDtCompet = ""
        End If
    End Sub

    ''' <summary>
    ''' Selects the whole text on entry; errors from the selection are ignored.
    ''' </summary>
    Private Sub cbFilial_GotFocus() Handles cbFilial.GotFocus
        On Error Resume Next

        cbFilial.SelStart = 0
        cbFilial.SelLength = VBLibrary.VB6Methods.Len6(cbFilial.Text)
    End Sub

    Private Sub txLotac_GotFocus() Handles txLotac.GotFocus
        On Error Resume Next

        txLotac.SelStart = 0
        txLotac.SelLength = VBLibrary.VB6Methods.Len6(txLotac.Text)

    End Sub

    Private Sub txLotac_KeyPress(ByRef KeyAscii As Short) Handles txLotac.KeyPress

    End Sub
End Class
