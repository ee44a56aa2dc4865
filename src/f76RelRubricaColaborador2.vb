' Provides a report screen that prints payroll rubric totals per collaborator for one competence.
' Form_Load fills the rubric list, branch combo and sheet grid headers. The user marks sheets in
' grCot, selects rubrics and sets scope filters through the shared pick list PL1; cmdPLst_Click
' configures PL1 and PL1_Change writes the chosen codes into the form fields that sImprime later
' reads. sImprime validates the input, copies the marked sheets into parallel arrays and builds a
' report selection formula. It then picks the report file from opRes and opRelat, sets named
' formulas, logs every subreport on and runs the report.
Imports VBLibrary

Partial Friend Class f76RelRubricaColaborador2
	Inherits VB6Form

    ''' <summary>
    ''' Report manager that sImprime configures and runs; Form_Load assigns a new instance and
    ''' Form_Unload releases it.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    ''' <summary>
    ''' vtCodFolha through vtCaracFolha are parallel arrays filled by sImprime, one 1-based slot per
    ''' sheet marked in grCot; slot 0 stays unused.
    ''' </summary>
    Private vtCodFolha() As String
    Private vtDtInicVigencia() As Object
    Private vtDtFimVigencia() As Object
    Private vtTpFol() As Short
    Private vtCaracFolha() As Short
    ''' <summary>
    ''' sLotac keeps the last lotação code picked, while sLotacAcm keeps quoted codes joined by
    ''' commas (for example 'A','B') for use inside an IN [...] clause.
    ''' </summary>
    Private sLotac As String = ""
    Private sLotacAcm As String = ""
    ''' <summary>
    ''' Rubric codes selected in lstRubricas, stored from index 1 upward in selection order.
    ''' </summary>
    Private vtRubricas() As Short
    ''' <summary>
    ''' nroPrm and nroPrmCC receive the structure picks from PL1 (indices 2 and 4) and are reset to
    ''' 0 when those picks are cleared.
    ''' </summary>
    Private nroPrm As Short
    Private nroPrmCC As Short
    ''' <summary>
    ''' Quoted, comma-joined cost center codes, built the same way as sLotacAcm.
    ''' </summary>
    Private sCCustAcm As String = ""

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponents()
        ' The buscar-folhas button is wired here with AddHandler rather than with a Handles
        ' clause.
        AddHandler cmdBuscaFolhas.Click, AddressOf cmdBuscaFolhas_Click
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        opEstrCC = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opEstrCC_000, opEstrCC_001})
        cmdPLst = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdPLst_004, cmdPLst_003, cmdPLst_001, cmdPLst_000, cmdPLst_002})
        optAbrangencia = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optAbrangencia_001, optAbrangencia_000})
        OptOrdem = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {OptOrdem_001, OptOrdem_000})
        opRelat = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opRelat_002, opRelat_001, opRelat_000})
        opEstrLot = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opEstrLot_000, opEstrLot_001})
        opRes = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opRes_002, opRes_001, opRes_000})
        optOpc = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optOpc_000, optOpc_003, optOpc_001, optOpc_002})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Fills the rubric list with lines formatted as a four-digit code, " - " and the name;
    ''' sImprime depends on this format when it reads selected codes back.
    ''' </summary>
    Private Sub sCarregaRubricas(ByRef pLstRubricas As VB6ListBox)

        Const cSQLRUB As String = "SELECT * FROM RUBRICA"

        Dim sSQL As String
        Dim Rst As ADODB.Recordset

        On Error GoTo L1

        ' Clears lstRubricas itself, not the parameter; Form_Load passes lstRubricas, so the list
        ' is emptied before it is refilled.
        lstRubricas.Clear()

        'Carrega código e nome das rubricas...
        sSQL = cSQLRUB & " WHERE rubCodEmpresa = '" & Replace(P_EmpRubrica, "'", "''") & "'"
        ' Rubrics are filtered by the P_EmpRubrica company; the quote inside it is doubled before
        ' it goes into the literal.
        sSQL = sSQL & " ORDER BY rubCodigoRubrica ASC"
        Rst = HSIS.BDConexao.Execute(sSQL)
        If Not Rst.EOF Then
            Do While Not Rst.EOF
                ' Format6 pads the code, so rubric 7 becomes "0007 - " followed by its name.
                pLstRubricas.AddItem(VB6Methods.Format6(Rst.Fields("rubCodigoRubrica").Value, "0000", 0, 0) & " - " & Rst.Fields("rubDenominacao").Value, -1)
                Rst.MoveNext()
                ' Yields to the message loop after each row so the form stays responsive while a
                ' long rubric table loads.
                VB6Methods.DoEvents6()
            Loop
        End If

L0:
        On Error Resume Next
        ' Resume Next lets the recordset close run even when the query failed and Rst was never
        ' assigned.
        If Not Rst Is Nothing Then Rst.Close()
        Rst = Nothing

        Exit Sub

L1:
        ' Shows the error, then jumps back to L0 so the recordset is still closed.
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Carga Rubricas", 0)
        Resume L0

    End Sub

    ''' <summary>
    ''' Validates the screen, builds the selection formula and the named formulas, picks the report
    ''' file and runs Report1; every early exit comes before the hourglass is set.
    ''' </summary>
    Private Sub sImprime()

        On Error GoTo L1

        ' Shrinks the arrays to a single slot so data from an earlier run cannot remain if
        ' validation stops this run.
        ReDim vtCodFolha(0)
        ReDim vtDtInicVigencia(0)
        ReDim vtDtFimVigencia(0)
        ReDim vtTpFol(0)
        ReDim vtCaracFolha(0)

        Dim i As Short
        Dim sCodFolha As String
        Dim sFoliado As String

        Dim sFormula As String
        Dim nNumRegs As Short
        Dim nInd As Short
        Dim nTpFol As Short
        Dim sSubReport As String
        Dim nRepCount As Short
        Dim Ind As Short
        Dim nFolha As Short
        Dim nTemFolha As Short
        Dim sListaRub As String = ""
        Dim nNroPosLot As Short
        Dim nNroPosCC As Short

        Dim sRestricao As String


        ' The competence is required; it feeds both the selection formula and the DtCompetAux
        ' formula.
        If Trim(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)) = "" Then
            Call oErr.CR_Msg(130, 16, "Crítica")
            txeCompet.SetFocus()
            Exit Sub
        End If

        'Valida Competencia Inicial...
        If oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)) = 1 Then
            Call oErr.CR_Msg(535, 16, "Crítica")
            txeCompet.SetFocus()
            Exit Sub
        End If

        ' A subdivided lotação structure needs the structure picked through cmdPLst(2); its
        ' position count, derived from nroPrm, later cuts the lotação prefix.
        If opEstrLot(1).Value = True Then
            If txSubDvLot.Text = "" Then
                Call oErr.CR_Msg(449, 16, "Crítica")
                cmdPLst(2).SetFocus()
                Exit Sub
            End If
            nNroPosLot = oModObj.CR_f76LotacaoNroPosicoes(nroPrm)
        End If

        ' Same rule for cost centers, using cmdPLst(4) and nroPrmCC.
        If opEstrCC(1).Value = True Then
            If txSubDvCC.Text = "" Then
                Call oErr.CR_Msg(449, 16, "Crítica")
                cmdPLst(4).SetFocus()
                Exit Sub
            End If
            nNroPosCC = oModObj.CR_fNroPosCCu(nroPrmCC)
        End If

        'Conta quantas folhas foram selecionadas...
        nNumRegs = grCot.Rows - 1
        nFolha = 0
        For nInd = 1 To nNumRegs
            grCot.Row = nInd
            grCot.Col = 2
            ' A sheet counts as marked only when its column 2 picture is the same object as
            ' picOk.Picture, the one grCot_Click sets.
            If grCot.CellPicture Is picOk.Picture Then
                nFolha = nFolha + 1
            End If
        Next nInd

        ' First pass counts the marked rows; the arrays are sized so that slots 1..nFolha exist.
        ReDim vtCodFolha(nFolha)
        ReDim vtDtInicVigencia(nFolha)
        ReDim vtDtFimVigencia(nFolha)
        ReDim vtTpFol(nFolha)
        ReDim vtCaracFolha(nFolha)

        'Lê as folhas que serão utilizadas no relatório...
        nFolha = 0
        For Ind = 1 To nNumRegs
            grCot.Row = Ind
            grCot.Col = 2
            If grCot.CellPicture Is picOk.Picture Then
                nFolha = nFolha + 1
                grCot.Col = 0
                i = InStr(grCot.Text, ".")
                ' Sheet code is the text before the dot plus the last two characters; for example,
                ' "12.05" gives i = 3 and therefore "12" & "05" = "1205".
                sCodFolha = Strings.Left(grCot.Text, i - 1) & Strings.Right(grCot.Text, 2)
                vtCodFolha(nFolha) = sCodFolha
                grCot.Col = 3
                vtDtInicVigencia(nFolha) = grCot.Text
                grCot.Col = 4
                vtDtFimVigencia(nFolha) = grCot.Text
                grCot.Col = 5
                ' Sheet type comes from the database through the sheet code; vtCaracFolha converts
                ' the column 5 text using that type.
                nTpFol = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, Trim(sCodFolha))
                vtTpFol(nFolha) = nTpFol
                vtCaracFolha(nFolha) = CR77Lib.CR_fCaracFolhaNum(grCot.Text, nTpFol)
            End If
        Next Ind
        ' At least one marked sheet is required.
        If nFolha = 0 Then
            Call oErr.CR_Msg(267, 16, "Crítica")
            Exit Sub
        End If

        ' nTemFolha is 1 only when exactly one sheet is marked and is passed to the report as
        ' FlUnic.
        If nFolha = 1 Then
            nTemFolha = 1
        Else
            nTemFolha = 0
        End If

        'Verifica as rubricas selecionadas...
        ReDim vtRubricas(lstRubricas.ListCount)
        nRepCount = 0
        For Ind = 0 To lstRubricas.ListCount - 1
            If (lstRubricas.Selected(Ind)) Then
                sFoliado = lstRubricas.List(Ind)
                nInd = InStr(sFoliado, "-")
                ' For "0012 - Salário", InStr finds "-" at 6; Left(…, 4) gives "0012" and Val
                ' gives 12.
                sFoliado = Strings.Left(sFoliado, nInd - 2)
                nRepCount = nRepCount + 1
                vtRubricas(nRepCount) = Val(Trim(sFoliado))
            End If
        Next Ind
        ' At least 1 and at most 200 rubrics are accepted.
        If nRepCount = 0 Then
            Call oErr.CR_Msg(361, 16, "Crítica")
            Exit Sub
        ElseIf nRepCount > 200 Then
            VB6Methods.MsgBox6("Selecione no máximo 200 rubricas!", MsgBoxStyle.Critical, "Crítica")
            Exit Sub
        End If

        'Prepara para chamar relatório...
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, MyBase.Caption)
        ' Logs the main report onto the server with the connection data of the current login.
        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        sFormula = ""
        ' When abrangência option 0 is not chosen, records are limited to the logged-in company.
        If optAbrangencia(0).Value = False Then
            sFormula = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & HSIS.CodEmpresa & "'"
        End If
        ' The join condition is always added; " AND " is placed before it only when the company
        ' filter already exists.
        If Trim(sFormula) <> "" Then sFormula = sFormula & " AND "
        sFormula = sFormula & "{EMPRESA_DESCRITOR.DCRCODEMPLOTAC}={LOTACAO.LOTCODEMPRESA}"

        'Abrangencia (Filial, Lotação, Centro de Custo)...
        If optOpc(1).Value = True Then
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
        Else
            If optOpc(2).Value = True Then 'Lotação
                ' Full structure uses the IN list of every picked lotação; with no lotação picked,
                ' no lotação filter is added.
                If opEstrLot(0).Value And Not sLotacAcm = "" Then
                    sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
                    sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihCodLotacao} IN " & "[" & sLotacAcm & "]"
                Else
                    ' Subdivided structure instead matches records whose lotação starts with the
                    ' first nNroPosLot + 1 characters of sLotacAcm, which include its opening
                    ' quote.
                    If opEstrLot(1).Value And Not sLotac = "" Then
                        sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
                        sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihCodLotacao} startswith " & Strings.Left(sLotacAcm, (nNroPosLot + 1)) & "'"
                    End If
                End If
            ElseIf optOpc(3).Value = True Then 'Centro de Custo
                ' Cost center filtering mirrors the lotação branches, using sCCustAcm and
                ' nNroPosCC.
                If opEstrCC(0).Value And Not sCCustAcm = "" Then
                    sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
                    sFormula = sFormula & " AND {MAPA_CUSTO.mapCodCentroCusto} IN " & "[" & sCCustAcm & "]"
                Else
                    If opEstrCC(1).Value And Not txNomeCentroCusto.Text = "" Then
                        sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
                        sFormula = sFormula & " AND {MAPA_CUSTO.mapCodCentroCusto} startswith " & Strings.Left(sCCustAcm, (nNroPosCC + 1)) & "'"
                    End If
                End If
            End If
        End If

        'Competência...
        sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihDataCompet} = " & CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)

        'Folha...
        nNumRegs = VB6ArrayMethods.UBound6(vtCodFolha, 1)
        For nInd = 1 To nNumRegs
            If nInd = 1 Then
                sFormula = sFormula & " AND (({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtCodFolha(nInd) & "'"
                If (vtTpFol(nInd) <> 2) Then
                    ' Validity start and end dates are compared only for sheets whose type is not
                    ' 2; the sheet type and characteristic are compared for every sheet.
                    sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(" & Year(vtDtInicVigencia(nInd)) & "," & Month(vtDtInicVigencia(nInd)) & "," & DateAndTime.Day(vtDtInicVigencia(nInd)) & ")"
                    sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihDtFimVigencia} = Date(" & Year(vtDtFimVigencia(nInd)) & "," & Month(vtDtFimVigencia(nInd)) & "," & DateAndTime.Day(vtDtFimVigencia(nInd)) & ")"
                End If
                sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & vtCaracFolha(nInd) & ")"
            Else
                sFormula = sFormula & " OR ({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtCodFolha(nInd) & "'"
                If (vtTpFol(nInd) <> 2) Then
                    sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(" & Year(vtDtInicVigencia(nInd)) & "," & Month(vtDtInicVigencia(nInd)) & "," & DateAndTime.Day(vtDtInicVigencia(nInd)) & ")"
                    sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihDtFimVigencia} = Date(" & Year(vtDtFimVigencia(nInd)) & "," & Month(vtDtFimVigencia(nInd)) & "," & DateAndTime.Day(vtDtFimVigencia(nInd)) & ")"
                End If
                sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & vtCaracFolha(nInd) & ")"
            End If
        Next nInd
        ' Closes the parenthesis opened by the first group; at least one sheet is present here
        ' because zero sheets exited earlier.
        If VB6ArrayMethods.UBound6(vtCodFolha, 1) > 0 Then
            sFormula = sFormula & ")"
        End If

        'Rubricas selecionadas...
        If Not opRelat(2).Value Then
            For nInd = 1 To nRepCount
                If nInd = 1 Then
                    sFormula = sFormula & " AND {FICHAFINANC_DETALHE.finCodigoRubrica} IN " & "[" & vtRubricas(nInd)
                Else
                    sFormula = sFormula & "," & vtRubricas(nInd)
                End If
            Next nInd
            sFormula = sFormula & "]"
        End If

        'GPS
        If chkGpsEsp.Value = 1 And Trim(txCodGRPS.Text) <> "" Then 'GPS Específica
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihCodGRPS} =" & txCodGRPS.Text
        End If

        'Restrição...
        sRestricao = CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", oModObj.CR_TipoRestricao)
        sFormula = sFormula & sRestricao


        Report1.SelectionFormula = sFormula

        'Monta Fórmula...
        Report1.SetFormula("DtCompetAux= '" & CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet) & "'", 1)

        'Check, caso tenha ao menos 1 registro...
        Report1.SetFormula("FlUnic= " & nTemFolha, 2)

        'Verifica qual relatório da Opção Resumo será considerado...
        If opRes(0).Value Then
            If opRelat(1).Value Then
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrlrf", False, 0)
            ElseIf opRelat(0).Value Then
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrbcf", False, 0)
            Else
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrbaf", False, 0)
            End If
            'GPS Específica...
            If chkGpsEsp.Value = 1 And Trim(txCodGRPS.Text) <> "" Then 'GPS Específica
                Call Report1.SetFormula("NomeGPS= 'GPS: " & Replace(txCodGRPS.Text & "-" & lblGPS.Caption, "'", "''") & "'", 3)
            End If

        ElseIf opRes(1).Value Then
            If optOpc(3).Value = True Then 'Centro de Custo
                If opRelat(1).Value Then
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrcrcc", False, 0)
                ElseIf opRelat(0).Value Then
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrbcc", False, 0)
                Else
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrbac", False, 0)
                End If

                ' EstrLot 1 prints the full code; EstrLot 2 prints the subdivision and also passes
                ' the position count and structure name.
                If opEstrCC(0).Value Then 'Estrut.Lot = 1 imprime codigo completo caso contrário ,subddiv.
                    Call Report1.SetFormula("EstrLot= 1", 3)
                Else
                    Call Report1.SetFormula("EstrLot= 2", 3)
                    Call Report1.SetFormula("NroPosLot= " & nNroPosCC, 4)
                    Call Report1.SetFormula("NomeEstrLot= '" & txSubDvCC.Text & "'", 5)
                End If

                'GPS Específica...
                If chkGpsEsp.Value = 1 And Trim(txCodGRPS.Text) <> "" Then 'GPS Específica
                    Call Report1.SetFormula("NomeGPS= 'GPS: " & Replace(txCodGRPS.Text & "-" & lblGPS.Caption, "'", "''") & "'", 6)
                End If
            Else 'lotação...
                If opRelat(1).Value Then
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrlrb", False, 0)
                ElseIf opRelat(0).Value Then
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrbcl", False, 0)
                Else
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrbal", False, 0)
                End If

                If opEstrLot(0).Value Then 'Estrut.Lot = 1 imprime codigo completo caso contrário ,subddiv.
                    Call Report1.SetFormula("EstrLot= 1", 3)
                Else
                    Call Report1.SetFormula("EstrLot= 2", 3)
                    Call Report1.SetFormula("NroPosLot= " & nNroPosLot, 4)
                    Call Report1.SetFormula("NomeEstrLot= '" & txSubDvLot.Text & "'", 5)
                End If

                'GPS Específica...
                If chkGpsEsp.Value = 1 And Trim(txCodGRPS.Text) <> "" Then 'GPS Específica
                    Call Report1.SetFormula("NomeGPS= 'GPS: " & Replace(txCodGRPS.Text & "-" & lblGPS.Caption, "'", "''") & "'", 6)
                End If
            End If

        ElseIf opRes(2).Value Then
            If opRelat(1).Value Then
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrlre", False, 0)
            ElseIf opRelat(0).Value Then
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrbce", False, 0)
            Else
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrbae", False, 0)
            End If

            'GPS Específica...
            If chkGpsEsp.Value = 1 And Trim(txCodGRPS.Text) <> "" Then 'GPS Específica
                Call Report1.SetFormula("NomeGPS= 'GPS: " & Replace(txCodGRPS.Text & "-" & lblGPS.Caption, "'", "''") & "'", 3)
            End If
        End If

        ' Option 0 sends 'ALFA' ordering and any other choice sends 'NUM'.
        If OptOrdem(0).Value Then  'Ordem de Emissão...
            Call Report1.SetFormula("OrdemEmissao= 'ALFA'", 7)
        Else
            Call Report1.SetFormula("OrdemEmissao= 'NUM'", 7)
        End If

        'Desprezar Filial
        If ChkDesprezaFilial.Value = 1 Then
            Call Report1.SetFormula("DesprezaFilial= 1", 8)
        Else
            Call Report1.SetFormula("DesprezaFilial= 0", 8)
        End If

        'Verifica se relatório de ausentes será considerado...
        If opRelat(2).Value Then
            For nInd = 1 To nRepCount
                If nInd = 1 Then
                    ' Rubric 12 has two digits, so String6 adds "00", giving "0012".
                    sListaRub = VB6Methods.String6(4 - VB6Methods.Len6(CStr(vtRubricas(nInd))), "0") & vtRubricas(nInd)
                Else
                    sListaRub = sListaRub & "," & VB6Methods.String6(4 - VB6Methods.Len6(CStr(vtRubricas(nInd))), "0") & vtRubricas(nInd)
                End If
            Next nInd
            Call Report1.SetFormula("ListaRubricas= '" & sListaRub & "'", 9)
            Call Report1.SetFormula("ControleRubZerada= " & chkControleRubZerada.Value, 10)
        End If

        'Limpa os nomes dos subrelatórios que devem entrar na quantidade de cópias
        'e na ordenação...
        nRepCount = Report1.GetNSubreports
        For Ind = 0 To nRepCount - 1
            sSubReport = Report1.GetNthSubreportName(Ind)
            Report1.SubreportToChange = sSubReport
            Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
        Next

        ' A failed Action(1) shows the report manager's own error code and message.
        If Not Report1.Action(1) Then
            Call oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

' Shared exit that restores the mouse pointer after both success and error.
L0:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

' Any runtime error is shown and then sent through L0 so the hourglass is cleared.
L1:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume L0

    End Sub

    ''' <summary>
    ''' Unselects every rubric; Resume Next ignores any per-item failure.
    ''' </summary>
    Private Sub CmdDesmSit_Click() Handles CmdDesmSit.Click
        Dim zInd As Short
        On Error Resume Next
        For zInd = 0 To lstRubricas.ListCount - 1
            lstRubricas.Selected(zInd) = False
        Next zInd
    End Sub

    ''' <summary>
    ''' Configures PL1 for the picker named by Index and opens it; the hourglass set here is cleared
    ''' in PL1_Change or PL1_TrapError. The index is stored in PL1.Indice so PL1_Change knows which
    ''' field to fill.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickListSimples
        PL1.Indice = Index

        Select Case Index

            Case 0 'GPS
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickListSimples
                PL1.Titulo = "Grps"
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"
                ' The GPS list shows only entries of the current company with grpHabilitado equal
                ' to 0 or null, and the company code has its quotes doubled.
                PL1.Sql = "GPRS " & _
                          "WHERE grpCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'" & _
                          " AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"

            Case 1 'Lotação
                PL1.Titulo = "Lotação"
                PL1.Campo1 = "lotCodLotacao"
                PL1.Campo2 = "lotDenominacao"
                ' Only lotações of P_EmpLotac with lotHabilitado = 0 are listed.
                PL1.Sql = "LOTACAO " & _
                          "WHERE lotCodEmpresa='" & Replace(P_EmpLotac, "'", "''") & "'" & _
                          " AND lotHabilitado=0"
                PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"

            Case 2 'Estrutura Lotação
                PL1.Titulo = "Estrutura Lotação"
                PL1.Campo1 = "eslLotacaoNroSeql"
                PL1.Campo2 = "eslLotacaoDenominacao"
                ' Structure pickers have no company filter.
                PL1.Sql = "ESTRUTURA_LOTACAO"
                PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
                PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"

            Case 3 'Centro de Custo
                PL1.Titulo = "Centro de Custo"
                PL1.Campo1 = "ccuCodCentroCusto"
                PL1.Campo2 = "ccuDenominacao"
                PL1.Sql = "CENTRO_CUSTO " & _
                          "WHERE ccuCodEmpresa='" & Replace(P_EmpCCusto, "'", "''") & "'"
                PL1.SqlOrdCod = "ORDER BY ccuCodCentroCusto ASC"
                PL1.SqlOrdAlfa = "ORDER BY ccuDenominacao ASC"

            Case 4 'Estrutura Centro de Custo
                PL1.Titulo = "Estrutura Centro de Custo"
                PL1.Campo1 = "escCentrCusNroSeql"
                PL1.Campo2 = "escCentrCusDenominacao"
                PL1.Sql = "ESTRUTURA_CENTRO_CUSTO"
                PL1.SqlOrdCod = "ORDER BY escCentrCusNroSeql ASC"
                PL1.SqlOrdAlfa = "ORDER BY escCentrCusDenominacao ASC"

        End Select

        PL1.Ativa()

    End Sub

    ''' <summary>
    ''' Toolbar dispatcher: "SAI" closes the form and "IMPRIME" runs sImprime, which handles its own
    ''' errors.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VB6Button) Handles CRTBAR1.Clicado

        On Error Resume Next

        Select Case Button.Key

            Case "SAI"
                System.Windows.Forms.Application.DoEvents()
                VB6Methods.Unload6(Me)

            Case "IMPRIME"
                System.Windows.Forms.Application.DoEvents()
                sImprime()

        End Select

    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        CR77Lib.setaHelpContextID(Me)

        Me.Top = 0
        Me.Left = 200

        ' Gives the pick list the class and connection of the current login before any picker is
        ' opened.
        PL1.DBClasse = HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)

        CRTBAR1.CR_SetBarra("0000001")

        lblGPS.Caption = ""

        ' The number of grid rows follows from the grid's height, so the empty grid fills its
        ' visible area.
        grCot.Rows = CInt(grCot.Height / 235)
        grCot.Cols = 6
        grCot.ColWidth(0) = 750
        grCot.ColWidth(1) = 3700
        grCot.ColWidth(2) = 375
        grCot.ColWidth(3) = 1245
        grCot.ColWidth(4) = 1245
        grCot.ColWidth(5) = 895

        grCot.FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grCot.FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grCot.FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grCot.FixedAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grCot.FixedAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grCot.FixedAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom

        ' Row 0 receives the headers; column 2 is the mark column that grCot_Click toggles.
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

        ' Loads cbFilial, whose ItemData values sImprime uses as branch numbers.
        oModObj.CR_sCarregaFiliais(cbFilial, 2)

        optOpc(1).Value = True

        ' Abrangência option 0 is available only when the user's restriction is 0.
        If oSegMgr.CR_Restricao = 0 Then
            optAbrangencia(0).Enabled = True
        Else
            optAbrangencia(0).Enabled = False
        End If

        sCarregaRubricas(lstRubricas)

        ' Replaces the report manager created with the field and sets its preview size from the
        ' form caption.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios()
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, MyBase.Caption)

    End Sub

    ''' <summary>
    ''' Releases the report manager when the form closes.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Report1 = Nothing
    End Sub

    ''' <summary>
    ''' Toggles the picOk mark in column 2 of the clicked row; rows with an empty sheet code cannot
    ''' be marked.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click

        On Error Resume Next

        With grCot
            .Col = 0
            If .Text = "" Then Exit Sub
            .Col = 2
            If .CellPicture Is picOk.Picture Then
                .CellPicture = VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
            Else
                .CellPicture = picOk.Picture
            End If
        End With

    End Sub

    ''' <summary>
    ''' Only opRelat(2) enables the zero-rubric control and defaults it to checked; other variants
    ''' disable and uncheck it.
    ''' </summary>
    Private Sub opRelat_Click(ByRef Index As Short)

        If Index = 2 Then
            chkControleRubZerada.Enabled = True
            chkControleRubZerada.Value = VBRUN.CheckBoxConstants.vbChecked
        Else
            chkControleRubZerada.Enabled = False
            chkControleRubZerada.Value = VBRUN.CheckBoxConstants.vbUnchecked
        End If

    End Sub

    ''' <summary>
    ''' The ignore-branch option is enabled only for opRes(1) combined with the cost center scope,
    ''' and is always reset to unchecked.
    ''' </summary>
    Private Sub opRes_Click(ByRef Index As Short)

        If Index = 1 And optOpc(3).Value Then
            ChkDesprezaFilial.Enabled = True
            ChkDesprezaFilial.Value = VBRUN.CheckBoxConstants.vbUnchecked
        Else
            ChkDesprezaFilial.Enabled = False
            ChkDesprezaFilial.Value = VBRUN.CheckBoxConstants.vbUnchecked
        End If


    End Sub

    ''' <summary>
    ''' Keeps opRes consistent with the scope: branch scope forces opRes(0); lotação and cost center
    ''' scopes force opRes(1) and rename its caption, and the cost center scope also disables
    ''' opRes(2).
    ''' </summary>
    Private Sub optOpc_Click(ByRef Index As Short)

        If opRes(1).Value And Index = 3 Then
            ChkDesprezaFilial.Value = VBRUN.CheckBoxConstants.vbUnchecked
            ChkDesprezaFilial.Enabled = True
        Else
            ChkDesprezaFilial.Value = VBRUN.CheckBoxConstants.vbUnchecked
            ChkDesprezaFilial.Enabled = False
        End If


        If Index = 0 Then
            opRes(0).Enabled = True
            opRes(1).Enabled = True
            opRes(2).Enabled = True
        End If
        If Index = 1 Then
            opRes(0).Enabled = True
            opRes(1).Enabled = True
            opRes(2).Enabled = False
            opRes(0).Value = True
        End If

        If Index = 2 Then
            opRes(0).Enabled = False
            opRes(1).Enabled = True
            opRes(1).Value = True
            opRes(2).Enabled = False
            opRes(1).Caption = "Lotação"
        End If

        If Index = 3 Then
            opRes(0).Enabled = False
            opRes(2).Enabled = False
            opRes(1).Caption = "C.Custo"
            opRes(1).Value = True
        End If
    End Sub

    ''' <summary>
    ''' Receives the pick list result for the picker in Indice; Status False clears that field and
    ''' its backing variable.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        If Not Status Then
            If Indice = 0 Then
                txCodGRPS.Text = ""
                lblGPS.Caption = ""
            ElseIf Indice = 1 Then
                sLotacAcm = ""
                sLotac = ""
                txNomeLotacao.Text = ""
            ElseIf Indice = 2 Then
                nroPrm = 0
                txSubDvLot.Text = ""
            ElseIf Indice = 3 Then
                txNomeCentroCusto.Text = ""
                sCCustAcm = ""
            ElseIf Indice = 4 Then
                nroPrmCC = 0
                txSubDvCC.Text = ""
            End If
        Else
            If Indice = 0 Then 'Faixa GRPS

                txCodGRPS.Text = PL1.Retorno1
                lblGPS.Caption = PL1.Retorno2
                chkGpsEsp.Value = VBRUN.CheckBoxConstants.vbChecked
            ElseIf Indice = 1 Then 'Faixa Lotação

                ' With multiple selection checked, each pick is appended to the list, so picking
                ' 01 and then 02 gives '01','02'; otherwise the list restarts with the new pick.
                If chkSelLotac.Value = 1 And Not sLotacAcm = "" Then
                    sLotacAcm = sLotacAcm & ",'" & Trim(PL1.Retorno1) & "'"
                Else
                    sLotacAcm = "'" & Trim(PL1.Retorno1) & "'"
                End If

                sLotac = PL1.Retorno1
                txNomeLotacao.Text = PL1.Retorno2
            ElseIf Indice = 2 Then 'Estrutura da Lotação
                ' nroPrm holds the lotação structure pick. The cost center structure pick is
                ' kept separately in nroPrmCC.
                nroPrm = PL1.Retorno1
                txSubDvLot.Text = PL1.Retorno2
                opEstrLot(1).Enabled = True
                opEstrLot(1).Value = True

            ElseIf Indice = 3 Then 'Faixa C.Custo

                If chkSelCCusto.Value = 1 And Not sCCustAcm = "" Then
                    sCCustAcm = sCCustAcm & ",'" & Trim(PL1.Retorno1) & "'"
                Else
                    sCCustAcm = "'" & Trim(PL1.Retorno1) & "'"
                End If

                ' For cost centers the text box shows the picked code, which sImprime checks
                ' before it builds the structure filter.
                txNomeCentroCusto.Text = PL1.Retorno1

            ElseIf Indice = 4 Then  'Estrutura CCusto
                ' Picking a structure also enables and selects the subdivided-structure option.
                nroPrmCC = PL1.Retorno1
                txSubDvCC.Text = PL1.Retorno2
                opEstrCC(1).Enabled = True
                opEstrCC(1).Value = True
            End If
        End If

        ' Clears the hourglass that cmdPLst_Click set.
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Reports pick list errors and clears the hourglass that cmdPLst_Click set.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        Call oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' An empty competence disables the sheet search and clears the grid; setting Rows to 1 drops
    ''' the data rows before they are recreated empty.
    ''' </summary>
    Private Sub txeCompet_Change() Handles txeCompet.Change
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet) = "" Then
            cmdBuscaFolhas.Enabled = False
            With grCot
                .Rows = 1
                .Rows = CInt(grCot.Height / 230)
            End With
        Else
            cmdBuscaFolhas.Enabled = True
        End If
    End Sub

End Class
