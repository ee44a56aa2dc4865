' Collects the criteria for a financial summary report, checks them, and runs the report through
' Report1. The report is filtered either by a year range or by a competence range of up to 12
' months. Form_Load fills the branch combo and the payroll-type list; sCarregaTpFol also sizes
' vtTpFol to match that list. The option-button handlers keep dependent options consistent. The
' picklist PL1 is opened by cmdPLst_Click. PL1_Change and CRMATR1_Resposta store the chosen codes
' in form fields, which sImprime later writes into the report's selection formula and its numbered
' formulas before calling Report1.Action.
Option Explicit On

Imports VBLibrary
Imports VB = Microsoft.VisualBasic

Friend Class f76ResumoFinanceiroNvImp
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Holds the four-digit codes of the selected payroll types in slots 1 onward; slot 0 is never
    ''' filled. sCarregaTpFol gives it one slot per list item, so sImprime can store every selected
    ''' item.
    ''' </summary>
    Private vtTpFol() As Object
    ''' <summary>
    ''' Code of the lotação or time picked last through PL1, replaced on each pick and cleared when
    ''' the pick is cancelled.
    ''' </summary>
    Dim sLotac As String = ""
    ''' <summary>
    ''' Comma-separated list of quoted lotação or time codes (for example "'001','002'"), pasted
    ''' directly into an IN [...] clause of the selection formula.
    ''' </summary>
    Dim sLotacAcm As String = ""
    ''' <summary>
    ''' Rubric group code used in the group filter; sImprime forces it to 10 when opGrupo(0) is
    ''' selected, otherwise it comes from the picklist.
    ''' </summary>
    Dim wgCodGrupo As Short
    ''' <summary>
    ''' Form_Load replaces this instance with a new one, so every print uses the manager created at
    ''' load time.
    ''' </summary>
    Dim Report1 As CRRelMgr80.CRGerenciadorRelatorios = New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Person code returned by the matriculation selector; set to -1 when the selection fails, and
    ''' sImprime only filters by person when it is greater than zero.
    ''' </summary>
    Dim lCodPessoa As Integer
    ''' <summary>
    ''' GPS code picked last; it appears only in the NomeGPS report formula, while sGPSAcm drives
    ''' the filter.
    ''' </summary>
    Dim iCodGPRS As Short
    ''' <summary>
    ''' Unquoted comma-separated GPS codes (for example "3,7") for the fihCodGrps IN [...] clause.
    ''' </summary>
    Dim sGPSAcm As String = ""

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        txDataPgto = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {txDataPgto_000, txDataPgto_001})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_001, cmdPLst_004, cmdPLst_000})
        opCriQbr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opCriQbr_000, opCriQbr_001, opCriQbr_002})
        OptAb = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {OptAb_000, OptAb_001})
        opCritImpr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opCritImpr_002, opCritImpr_001, opCritImpr_000})
        opResBase = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opResBase_001, opResBase_000})
        opOrdem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opOrdem_000, opOrdem_001})
        opGrupo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opGrupo_000, opGrupo_001})
        opRes = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRes_000, opRes_001, opRes_002})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_003, optOpc_000, optOpc_001, optOpc_002})
        opSelPeriodo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opSelPeriodo_001, opSelPeriodo_000})
        txeCompet = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {txeCompet_000, txeCompet_001})
        opFolPg = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opFolPg_000, opFolPg_001})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Builds the column caption for one competence: a Portuguese month abbreviation, a slash, then
    ''' the year with at least two digits. For example, (2023, 3) gives "Mar/2023"; a month outside
    ''' 1-12 gives an empty string.
    ''' </summary>
    Private Function fDesComp(ByVal pCpAno As Short, ByVal pCpMes As Short) As String
        On Error Resume Next

        fDesComp = ""

        Select Case pCpMes
            Case 1
                fDesComp = "Jan/" & VB6Methods.Format6(pCpAno, "0#", 0, 0)
            Case 2
                fDesComp = "Fev/" & VB6Methods.Format6(pCpAno, "0#", 0, 0)
            Case 3
                fDesComp = "Mar/" & VB6Methods.Format6(pCpAno, "0#", 0, 0)
            Case 4
                fDesComp = "Abr/" & VB6Methods.Format6(pCpAno, "0#", 0, 0)
            Case 5
                fDesComp = "Mai/" & VB6Methods.Format6(pCpAno, "0#", 0, 0)
            Case 6
                fDesComp = "Jun/" & VB6Methods.Format6(pCpAno, "0#", 0, 0)
            Case 7
                fDesComp = "Jul/" & VB6Methods.Format6(pCpAno, "0#", 0, 0)
            Case 8
                fDesComp = "Ago/" & VB6Methods.Format6(pCpAno, "0#", 0, 0)
            Case 9
                fDesComp = "Set/" & VB6Methods.Format6(pCpAno, "0#", 0, 0)
            Case 10
                fDesComp = "Out/" & VB6Methods.Format6(pCpAno, "0#", 0, 0)
            Case 11
                fDesComp = "Nov/" & VB6Methods.Format6(pCpAno, "0#", 0, 0)
            Case 12
                fDesComp = "Dez/" & VB6Methods.Format6(pCpAno, "0#", 0, 0)
        End Select

    End Function

    ''' <summary>
    ''' Fills the list with "code - name" rows from TIPOFOLHA for company P_EmpTpFolha. The code is
    ''' formatted "00\.00", so 101 appears as "01.01". When user-linked payroll types are enabled,
    ''' only types that pass the profile check are listed. vtTpFol grows with every added row, which
    ''' keeps its size matching the list.
    ''' </summary>
    Private Sub sCarregaTpFol(ByRef pLstTpFol As VBLibrary.VB6ListBox)
        On Error GoTo DbErro
        Dim wsSql As String
        Dim wrRegTpFol As ADODB.Recordset
        Dim iLstCount As Short

        wsSql = "SELECT tflCodFolha,tflDenominRotina "
        ' Single quotes are doubled so the company code stays a valid SQL string literal.
        wsSql = wsSql & " FROM TIPOFOLHA WHERE tflCodEmpresa = '" & Replace(P_EmpTpFolha, "'", "''") & "'"

        wrRegTpFol = HSIS.BDConexao.Execute(wsSql, , 0)

        If Not wrRegTpFol.EOF Then
            iLstCount = 0
            Do While Not wrRegTpFol.EOF
                If F_REM.F_Opcoes.VincEspFolhaUsr Then
                    If oModObj.CR_f76VerifPerfilFolha(wrRegTpFol.Fields("tflCodFolha").Value) Then
                        pLstTpFol.AddItem(VB6Methods.Format6(wrRegTpFol.Fields("tflCodFolha").Value, "00\.00", 0, 0) & " - " & wrRegTpFol.Fields("tflDenominRotina").Value, -1)
                        iLstCount = iLstCount + 1
                        ' ReDim Preserve to iLstCount leaves index 0 unused, so vtTpFol always has
                        ' one slot for every list item, matching the 1-based filling in sImprime.
                        ReDim Preserve vtTpFol(iLstCount)
                    End If
                Else
                    pLstTpFol.AddItem(VB6Methods.Format6(wrRegTpFol.Fields("tflCodFolha").Value, "00\.00", 0, 0) & " - " & wrRegTpFol.Fields("tflDenominRotina").Value, -1)
                    iLstCount = iLstCount + 1
                    ReDim Preserve vtTpFol(iLstCount)
                End If
                wrRegTpFol.MoveNext()
            Loop

        End If

ProcExit:
        wrRegTpFol = Nothing

        Exit Sub

' Any database error is reported and execution then resumes at ProcExit, so the recordset
' reference is still released.
DbErro:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carga Cód. Folhas")
        Resume ProcExit

    End Sub

    Private Sub cmdDesmTodos_Click() Handles cmdDesmTodos.Click
        Dim iX As Short
        For iX = 0 To lstTpFol.ListCount - 1
            lstTpFol.Selected(iX) = False
        Next
    End Sub

    ''' <summary>
    ''' Validates the criteria in order, stopping at the first failure and focusing the offending
    ''' control. It then sets the hourglass, logs on, builds the selection formula, and sets the
    ''' numbered formulas and report file for the chosen mode before running the report. X, Y, Z, T
    ''' and W are reused: X is the competence count; Y is first a year and later the number of
    ''' selected payroll types; W is a YYYYMM integer.
    ''' </summary>
    Private Sub sImprime()
        Dim wCompInicial, wCompFinal As Integer
        Dim X, Y, Z, T As Short
        Dim W As Integer
        Dim iX As Short
        Dim wgFDespesa As String = ""
        Dim wgOrdenacao As Short
        Dim sSelForm As String = ""

        On Error GoTo ErroPrev
        ' opSelPeriodo(0) means filtering by a range of whole years; the other option means a
        ' range of YYYY/MM competences.
        If opSelPeriodo.Item(0).Value Then
            ' A year that is filled in must be numeric, must not be "0", and must have at least
            ' four characters.
            If Trim(txAnoInicial.Text) <> "" AndAlso (Not VB6Methods.IsNumeric6(txAnoInicial.Text) Or Trim(txAnoInicial.Text) = "0" Or VB6Methods.Len6(txAnoInicial.Text) < 4) Then
                oErr.CR_Msg(24, 64, "Crítica")
                txAnoInicial.SetFocus()
                Exit Sub
            End If
            If Trim(txAnoInicial.Text) <> "" Then
                ' An empty final year defaults to the initial year, so a single year can be
                ' requested.
                If Trim(txAnoFinal.Text) = "" Then
                    txAnoFinal.Text = txAnoInicial.Text
                End If
            End If
            If Trim(txAnoFinal.Text) <> "" AndAlso (Not VB6Methods.IsNumeric6(txAnoFinal.Text) Or Trim(txAnoFinal.Text) = "0" Or VB6Methods.Len6(txAnoFinal.Text) < 4) Then
                oErr.CR_Msg(24, 64, "Crítica")
                txAnoFinal.SetFocus()
                Exit Sub
            End If
            If Trim(txAnoFinal.Text) <> "" Then
                ' A final year without an initial year is rejected.
                If Trim(txAnoInicial.Text) = "" Then
                    oErr.CR_Msg(24, 64, "Crítica")
                    txAnoInicial.SetFocus()
                    Exit Sub
                End If
            End If
            ' Val turns an empty box into 0, so two empty years pass this check and no year filter
            ' is added later.
            If Val(txAnoFinal.Text) < Val(txAnoInicial.Text) Then
                oErr.CR_Msg(238, 16, "Crítica")
                txAnoFinal.SetFocus()
                Exit Sub
            End If
        Else
            ' A True result from CR_fValidaCompetencia is treated as an invalid competence.
            If oLib.CR_fValidaCompetencia(txeCompet.Item(0).Text) Then
                oErr.CR_Msg(535, 16, "Crítica")
                txeCompet.Item(0).SetFocus()
                Exit Sub
            End If

            If oLib.CR_fValidaCompetencia(txeCompet.Item(1).Text) Then
                oErr.CR_Msg(535, 16, "Crítica")
                txeCompet.Item(1).SetFocus()
                Exit Sub
            End If

            ' The masked text "YYYY/MM" becomes the integer YYYYMM by joining characters 1-4 and
            ' 6-7; for example, "2023/11" gives 202311.
            wCompInicial = Val(Mid(txeCompet.Item(0).Text, 1, 4) & Mid(txeCompet.Item(0).Text, 6, 2))
            wCompFinal = Val(Mid(txeCompet.Item(1).Text, 1, 4) & Mid(txeCompet.Item(1).Text, 6, 2))
            If wCompInicial > wCompFinal Then
                oErr.CR_Msg(283, 16, "Crítica")
                txeCompet.Item(1).SetFocus()
                Exit Sub
            End If

            ' Counts the months from start to end, inclusive. For 202311 to 202402, W steps
            ' 202312, 202401, 202402, 202403 and stops with X = 4. Because the loop runs at least
            ' once, equal bounds give X = 1.
            X = 0
            W = wCompInicial
            'Calcula o número de pagamentos
            Do
                X = X + 1
                Y = Val(VB.Left(CStr(W), 4))
                Z = Val(VB.Right(CStr(W), 2))
                Z = Z + 1
                If Z = 13 Then
                    Y = Y + 1
                    Z = 1
                End If
                ' The year is padded to four digits and the month to two, so the joined string
                ' converts back into a valid YYYYMM integer.
                W = VB6Methods.Format6(Y, "000#", 0, 0) & VB6Methods.Format6(Z, "0#", 0, 0)
            Loop Until W > wCompFinal
            ' At most 12 months are allowed, because the competence report takes captions in
            ' formula slots 11-22, codes in slots 23-34, and the break criterion in slot 35.
            If X > 12 Then
                VB6Methods.MsgBox6("O intervalo de seleção de competências abrange um período superior a 12 competências!", MsgBoxStyle.Information, "Crítica")
                Exit Sub
            End If
        End If

        Y = 0
        For iX = 0 To lstTpFol.ListCount - 1
            If lstTpFol.Selected(iX) Then
                wgFDespesa = lstTpFol.List(iX)
                ' List text such as "01.01 - Name" becomes "0101": its first two characters plus
                ' characters 4-5.
                wgFDespesa = VB.Left(wgFDespesa, 2) & VB.Mid(wgFDespesa, 4, 2)
                Y = Y + 1
                vtTpFol(Y) = wgFDespesa
            End If
        Next iX
        ' With no selection the print is refused. When every type is selected, wgOrdenacao is 0
        ' and no payroll-type filter is added; a partial selection sets -1 and adds an OR clause.
        If Y = 0 Then
            oErr.CR_Msg(267, 16, "Crítica")
            Exit Sub
        ElseIf Y = lstTpFol.ListCount Then
            wgOrdenacao = 0
        Else
            wgOrdenacao = -1
        End If

        ' A specific rubric group needs a group chosen through picklist index 4 first.
        If opGrupo.Item(1).Value AndAlso Trim(txDenomGrupo.Text) = "" Then
            oErr.CR_Msg(24, 16, "Crítica")
            cmdPLst(4).SetFocus()
            Exit Sub
        End If
        If Trim(txDataPgto.Item(0).Text) <> "" AndAlso Not VB6Methods.IsDate6(Trim(txDataPgto.Item(0).FormattedText)) Then
            oErr.CR_Msg(22, 64, "Crítica")
            txDataPgto.Item(0).SetFocus()
            Exit Sub
        End If
        If Trim(txDataPgto.Item(1).Text) <> "" AndAlso Not VB6Methods.IsDate6(Trim(txDataPgto.Item(1).FormattedText)) Then
            oErr.CR_Msg(22, 64, "Crítica")
            txDataPgto.Item(1).SetFocus()
            Exit Sub
        End If

        ' Payment dates must be given as a pair; a single date is rejected.
        If Trim(txDataPgto.Item(0).Text) <> "" And Trim(txDataPgto.Item(1).Text) = "" Then
            oErr.CR_Msg(22, 64, "Crítica")
            txDataPgto.Item(1).SetFocus()
            Exit Sub
        End If

        If Trim(txDataPgto.Item(0).Text) = "" And Trim(txDataPgto.Item(1).Text) <> "" Then
            oErr.CR_Msg(22, 64, "Crítica")
            txDataPgto.Item(0).SetFocus()
            Exit Sub
        End If

        If Trim(txDataPgto.Item(0).Text) <> "" Then
            ' A negative day difference means the start date falls after the end date.
            If VB6VariantMethods.DateDiff6("d", txDataPgto.Item(0).FormattedText, txDataPgto.Item(1).FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                oErr.CR_Msg(238, 16, "Crítica")
                txDataPgto.Item(0).SetFocus()
                Exit Sub
            End If
        End If

        ' opGrupo(0) selects the fixed rubric group 10; otherwise the group picked through PL1
        ' stays in wgCodGrupo.
        If opGrupo.item(0).Value Then wgCodGrupo = 10

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        'Function para conectar ao BD do SQL Server, será utilizada para todos os relatórios

        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        sSelForm = ""

        'Função que monta a String de Empresa para cada relatório
        If optOpc.Item(3).Value = False Then sSelForm = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & HSIS.CodEmpresa & "' AND "
        ' Keeps rows with no lotação, or rows whose lotação belongs to the company named by the
        ' descriptor.
        sSelForm = sSelForm & "(IsNull({LOTACAO.lotCodEmpresa}) OR {EMPRESA_DESCRITOR.DCRCODEMPLOTAC}={LOTACAO.LOTCODEMPRESA})"

        ' optOpc(1) restricts to the selected branch. optOpc(2) also restricts to the codes
        ' accumulated for the active break criterion; an empty list falls back to 0 so the IN
        ' clause is never empty.
        If optOpc.Item(1).Value Then
            sSelForm = sSelForm & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
        ElseIf optOpc.Item(2).Value Then
            If opCriQbr.Item(0).Value Then
                sSelForm = sSelForm & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
                sSelForm = sSelForm & " AND {FICHAFINANC_HEADER.fihCodLotacao} IN [" & If(Trim(sLotacAcm) <> "", sLotacAcm, "'0'") & "]"
            ElseIf opCriQbr.Item(1).Value Then
                sSelForm = sSelForm & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
                sSelForm = sSelForm & (" AND {FICHAFINANC_HEADER.fihCodGrps} IN [" & If(Trim(sGPSAcm) <> "", sGPSAcm, 0) & "]")
            ElseIf opCriQbr.Item(2).Value Then
                sSelForm = sSelForm & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
                sSelForm = sSelForm & " AND {FICHAFINANC_HEADER.fihCodTime} IN [" & If(Trim(sLotacAcm) <> "", sLotacAcm, "'0'") & "]"
            End If
        End If

        If opSelPeriodo.Item(0).Value Then
            If txAnoInicial.Text <> "" Then
                ' Whole years become competence bounds; for example, 2022 to 2023 gives >= 202201
                ' and <= 202312.
                sSelForm = sSelForm & " AND {FICHAFINANC_HEADER.fihDataCompet} >= " & Val(txAnoInicial.Text) & "01"
            End If
            If txAnoFinal.Text <> "" Then
                sSelForm = sSelForm & " AND {FICHAFINANC_HEADER.fihDataCompet} <= " & Val(txAnoFinal.Text) & "12"
            End If
        Else
            sSelForm = sSelForm & " AND {FICHAFINANC_HEADER.fihDataCompet} >= " & wCompInicial
            sSelForm = sSelForm & " AND {FICHAFINANC_HEADER.fihDataCompet} <= " & wCompFinal
        End If
        ' Builds a parenthesised chain of OR tests on the secondary payroll type for slots 1 to Y
        ' of vtTpFol.
        If wgOrdenacao = -1 Then
            For iX = 1 To Y
                If iX = 1 Then
                    'Function que monta a String de Tipo de Folha para cada Relatório
                    'Para contemplar folhas secundárias no resumo
                    sSelForm = sSelForm & " AND ({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtTpFol(iX) & "'"
                Else
                    'Para contemplar folhas secundárias no resumo
                    sSelForm = sSelForm & " OR {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtTpFol(iX) & "'"
                End If
            Next
            sSelForm = sSelForm & ")"
        End If

        ' The base-group option and the default case filter by rubric group, while the two print
        ' criteria filter by fixed RUBINDIMPRESSAO sets.
        If opResBase.Item(0).Value Then
            sSelForm = sSelForm & " AND {GRUPAMENTO_RUBRICA.grrCodGrupo} = " & wgCodGrupo
        ElseIf opCritImpr.Item(0).Value Then
            sSelForm = sSelForm & " and {RUBRICA.RUBINDIMPRESSAO} in [4,5,6,7]"
        ElseIf opCritImpr.Item(1).Value Then
            sSelForm = sSelForm & " and {RUBRICA.RUBINDIMPRESSAO} in [2,3,6,7]"
        Else
            sSelForm = sSelForm & " and {GRUPAMENTO_RUBRICA.grrCodGrupo} = " & wgCodGrupo
        End If

        If OptAb.Item(1).Value Then
            ' A cancelled person selection leaves lCodPessoa at -1, so no person filter is added.
            If lCodPessoa > 0 Then
                sSelForm = sSelForm & " AND {FICHAFINANC_HEADER.fihCodPessoa} = " & lCodPessoa
            End If
        End If

        ' Each payment date is split into Date(year, month, day) so the report compares an
        ' inclusive date range.
        If oLib.CR_fIsDate(txDataPgto.item(0).FormattedText) And oLib.CR_fIsDate(txDataPgto.item(1).FormattedText) Then
            sSelForm = sSelForm & " AND ({FICHAFINANC_HEADER.fihDataPagto} >= Date(" & VB.Year(CDate(txDataPgto.item(0).FormattedText)) & "," & VB.Month(CDate(txDataPgto.item(0).FormattedText)) & "," & VB.Day(CDate(txDataPgto.item(0).FormattedText)) & ")"
            sSelForm = sSelForm & " AND {FICHAFINANC_HEADER.fihDataPagto} <= Date(" & VB.Year(CDate(txDataPgto.item(1).FormattedText)) & "," & VB.Month(CDate(txDataPgto.item(1).FormattedText)) & "," & VB.Day(CDate(txDataPgto.item(1).FormattedText)) & "))"
        End If

        Report1.SelectionFormula = sSelForm


        ' Year mode selects report rrrfgl or rrrfpl according to opFolPg and fills slots 2-7.
        ' Competence mode fills slots 2-10 plus one caption and one code per month, then selects
        ' rrrfcp or rrrfcr according to opResBase.
        If opSelPeriodo.Item(0).Value Then
            If opFolPg.Item(0).Value Then
                'Opções de impressão dos relatórios do resumo financeiro
                If opRes.Item(0).Value Then
                    'Variáveis alimentadas para o tipo de resumo financeiro
                    Report1.SetFormula("TpRes= 1", 2)
                ElseIf opRes.Item(1).Value Then
                    Report1.SetFormula("TpRes= 2", 2)
                Else
                    Report1.SetFormula("TpRes= 3", 2)
                End If

                If chkPaginaNova.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                    'Variavel de quebra de Pagina por Lotação
                    Report1.SetFormula("QbrPag= 0", 3)
                Else
                    Report1.SetFormula("QbrPag= 1", 3)
                End If

                ' The GPS caption shows the code and the picked name; quotes in the name are
                ' doubled to keep the formula string valid.
                If Trim(txCodGRPS.Text) <> "" Then
                    'Nome do GPS
                    Report1.SetFormula("NomeGPS= 'GPS: " & iCodGPRS & "-" & Replace(txCodGRPS.Text, "'", "''") & "'", 4)
                End If

                If chkExibRef.Value = VBRUN.CheckBoxConstants.vbChecked Then
                    'Variavel para Exibição de Referência
                    Report1.SetFormula("ExibRef= 1", 5)
                Else
                    Report1.SetFormula("ExibRef= 0", 5)
                End If

                If chkExibVlr.Value = VBRUN.CheckBoxConstants.vbChecked Then
                    'Variavel para Exibição de Valores
                    Report1.SetFormula("ExibVlr= 1", 6)
                Else
                    Report1.SetFormula("ExibVlr= 0", 6)
                End If

                'Critério de quebra: lotação (0), GPS (1) ou Time (2)
                If opCriQbr.Item(0).Value Then
                    'Quebra por Lotação?
                    Report1.SetFormula("opCriQbr= 0", 7)
                ElseIf opCriQbr.item(1).Value Then
                    'Quebra por grps?
                    Report1.SetFormula("opCriQbr= 1", 7)
                Else
                    'Quebra por Time?
                    Report1.SetFormula("opCriQbr= 2", 7)
                End If

                Report1.ReportFileName = CR_f76MontaNomeExterno("rrrfgl", False, 0)

            ElseIf opFolPg.Item(1).Value Then
                If opRes.Item(0).Value Then
                    'Variáveis alimentadas para o tipo de resumo financeiro
                    Report1.SetFormula("TpRes= 1", 2)
                ElseIf opRes.Item(1).Value Then
                    Report1.SetFormula("TpRes= 2", 2)
                Else
                    Report1.SetFormula("TpRes= 3", 2)
                End If

                If chkPaginaNova.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                    'Variavel de quebra de Pagina por Lotação
                    Report1.SetFormula("QbrPag= 0", 3)
                Else
                    Report1.SetFormula("QbrPag= 1", 3)
                End If

                If Trim(txCodGRPS.Text) <> "" Then
                    'Nome do GPS
                    Report1.SetFormula("NomeGPS= 'GPS: " & iCodGPRS & "-" & Replace(txCodGRPS.Text, "'", "''") & "'", 4)
                End If

                If chkExibRef.Value = VBRUN.CheckBoxConstants.vbChecked Then
                    'Variavel para Exibição de Referência
                    Report1.SetFormula("ExibRef= 1", 5)
                Else
                    Report1.SetFormula("ExibRef= 0", 5)
                End If

                If chkExibVlr.Value = VBRUN.CheckBoxConstants.vbChecked Then
                    'Variavel para Exibição de Valores
                    Report1.SetFormula("ExibVlr= 1", 6)
                Else
                    Report1.SetFormula("ExibVlr= 0", 6)
                End If

                'Critério de quebra: lotação (0), GPS (1) ou Time (2)
                If opCriQbr.Item(0).Value Then
                    'Quebra por Lotação?
                    Report1.SetFormula("opCriQbr= 0", 7)
                ElseIf opCriQbr.item(1).Value Then
                    'Quebra por grps?
                    Report1.SetFormula("opCriQbr= 1", 7)
                Else
                    'Quebra por Time?
                    Report1.SetFormula("opCriQbr= 2", 7)
                End If

                Report1.ReportFileName = CR_f76MontaNomeExterno("rrrfpl", False, 0)
            End If
        Else
            'Opções de impressão dos relatórios do resumo financeiro
            If opRes.Item(0).Value Then
                'Variáveis alimentadas para o tipo de resumo financeiro
                Report1.SetFormula("TpRes= 1", 2)
            ElseIf opRes.item(1).Value Then
                Report1.SetFormula("TpRes= 2", 2)
            Else
                Report1.SetFormula("TpRes= 3", 2)
            End If

            'Imprime Nominal - "S" ou "N"
            If OptAb.item(0).Value Then
                Report1.SetFormula("ImpNom= 'N'", 3)
            Else
                Report1.SetFormula("ImpNom= 'S'", 3)
            End If

            'Campo de Ordem:
            If opOrdem.Item(0).Value Then
                '1- Ordem Alfabetica, conforme impressão da rotina.
                Report1.SetFormula("OrdemQuebra= 1", 4)
            Else
                '2- Ordem numérica (código do participante)
                Report1.SetFormula("OrdemQuebra= 2", 4)
            End If

            'Quebra de Página por Lotação - Sim (1) ou Não (0)
            If chkPaginaNova.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                Report1.SetFormula("QbrPag= 0", 5)
            Else
                Report1.SetFormula("QbrPag= 1", 5)
            End If

            'Número de pagamentos listados
            Report1.SetFormula("NrCompet= " & X, 6)

            'Nome do GPS
            If Trim(txCodGRPS.Text) <> "" Then
                Report1.SetFormula("NomeGPS= 'GPS: " & iCodGPRS & "-" & Replace(txCodGRPS.Text, "'", "''") & "'", 7)
            End If
            'Variavel para Exibição de Referência
            If chkExibRef.Value = VBRUN.CheckBoxConstants.vbChecked Then
                Report1.SetFormula("ExibRef= 1", 8)
            Else
                Report1.SetFormula("ExibRef= 0", 8)
            End If
            If chkExibVlr.Value = VBRUN.CheckBoxConstants.vbChecked Then
                'Variavel para Exibição de Valores
                Report1.SetFormula("ExibVlr= 1", 9)
            Else
                Report1.SetFormula("ExibVlr= 0", 9)
            End If
            If chkPaginaNovaCol.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                Report1.SetFormula("QbrPagCol= 0", 10)
            Else
                Report1.SetFormula("QbrPagCol= 1", 10)
            End If
            'Descrição das competências, fórmulas a partir da 11
            W = wCompInicial
            Z = 0
            Do
                Z = Z + 1
                Y = Val(VB.Left(CStr(W), 4))
                T = Val(VB.Right(CStr(W), 2))
                Report1.SetFormula("Cp" & Z & "= '" & fDesComp(Y, T) & "'", Z + 10)
                T = T + 1
                If T = 13 Then
                    Y = Y + 1
                    T = 1
                End If
                W = VB6Methods.Format6(Y, "000#", 0, 0) & VB6Methods.Format6(T, "0#", 0, 0)
            Loop Until W > wCompFinal
            'Código das competências, fórmulas a partir da 23
            W = wCompInicial
            Z = 0
            Do
                Z = Z + 1
                Y = Val(VB.Left(CStr(W), 4))
                T = Val(VB.Right(CStr(W), 2))
                Report1.SetFormula("Comp" & Z & "= " & W, Z + 22)
                T = T + 1
                If T = 13 Then
                    Y = Y + 1
                    T = 1
                End If
                W = VB6Methods.Format6(Y, "000#", 0, 0) & VB6Methods.Format6(T, "0#", 0, 0)
            Loop Until W > wCompFinal

            'Critério de quebra: lotação (0), GPS (1) ou Time (2)
            If opCriQbr.item(0).Value Then
                'Quebra por Lotação?
                Report1.SetFormula("opCriQbr= 0", 35)
            ElseIf opCriQbr.item(1).Value Then
                'Quebra por grps?
                Report1.SetFormula("opCriQbr= 1", 35)
            Else
                'Quebra por Time?
                Report1.SetFormula("opCriQbr= 2", 35)
            End If

            'Define qual relatório será impresso
            If opResBase.item(0).Value Then
                Report1.ReportFileName = CR_f76MontaNomeExterno("rrrfcp", False, 0)
            Else
                Report1.ReportFileName = CR_f76MontaNomeExterno("rrrfcr", False, 0)
            End If
        End If
        ' A False result from Action(1) is shown using the report manager's own error code and
        ' message.
        If Not Report1.Action(1) Then
            X = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If
ProcExit:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

' Runtime errors from the report phase land here; ProcExit always restores the mouse pointer.
' Validation failures exit before the hourglass is set.
ErroPrev:
        X = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume ProcExit
    End Sub

    ''' <summary>
    ''' Configures PL1 for the requested lookup and opens it. Index is passed as Indice so
    ''' PL1_Change knows which fields to update. 0 is lotação or times, 1 is GPS, and 4 is rubric
    ''' group. The hourglass set here is reset by PL1_Change or PL1_TrapError.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        'passando valores para o PL1
        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLCategoria
        PL1.Indice = Index

        Select Case Index
            Case 0
                ' Lotação is offered only when the break is by lotação; any other break criterion
                ' makes button 0 list times instead.
                If opCriQbr.item(0).Value Then
                    PL1.Titulo = "Lotação"
                    'para Filial Específica
                    PL1.Campo1 = "lotCodLotacao"
                    PL1.Campo2 = "lotDenominacao"
                    PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & Replace(P_EmpLotac, "'", "''") & "' AND lotHabilitado=0"
                    PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                    PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
                Else
                    PL1.Titulo = "Times"
                    'para Filial Específica
                    PL1.Campo1 = "CodTime"
                    PL1.Campo2 = "Denominacao"
                    PL1.Sql = " PROJETO_TIME WHERE (Habilitado = 0 OR Habilitado Is Null)"
                    PL1.SqlOrdCod = "ORDER BY CodTime ASC"
                    PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"

                End If
            Case 1
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLCategoria
                PL1.Titulo = "Grps"
                'para GPS Específica
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"
                ' GPS codes come from the current company, while lotação and rubric groups use
                ' P_EmpLotac and P_EmpRubrica.
                PL1.Sql = "GPRS WHERE grpCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
            Case 4
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLCategoria
                PL1.Titulo = "Grupos de Rubricas"
                'para Grupo de Rubricas
                PL1.Campo1 = "grpCodGrupo"
                PL1.Campo2 = "grpDenominacao"
                PL1.Sql = "GRUPO WHERE grpCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "'"
                PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"
        End Select

        PL1.Ativa()

    End Sub

    Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
        Dim iX As Short
        For iX = 0 To lstTpFol.ListCount - 1
            lstTpFol.Selected(iX) = True
        Next
    End Sub

    Private Sub cmdTelaOK_Click()
        VB6Methods.Unload6(Me)
    End Sub

    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Dim X As Short

        X = oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
    End Sub

    ''' <summary>
    ''' On success it keeps the selected person code; on failure it sets -1 so that sImprime skips
    ''' the person filter.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        VB6Methods.DoEvents6()
        If Status = True Then
            With CRMATR1
                Me.lCodPessoa = .CR_oCodPessoa
            End With
        Else
            Me.lCodPessoa = -1
        End If
    End Sub

    ''' <summary>
    ''' Errors raised while closing or printing from the toolbar are ignored here because of On
    ''' Error Resume Next.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error Resume Next

        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
            Case "IMPRIME"
                sImprime()
        End Select

    End Sub

    ''' <summary>
    ''' Fills the branch combo and payroll types, recreates Report1, and configures the
    ''' matriculation selector. It also enables unrestricted scope only for users without
    ''' restriction and shows the time break only when allowed. It finishes with competence mode
    ''' selected.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Dim sResMaxAnual As String
        Dim iAuxFolhaReal As Short
        Dim bStart As Boolean

        setaHelpContextID(Me)

        Me.Icon = FMDI.Icon

        Me.Top = 0
        Me.Left = 50

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)

        CRTBAR1.CR_SetBarra("0000001")
        Call oModObj.CR_sCarregaFiliais(Me.cbFilial, 2)
        Call sCarregaTpFol(Me.lstTpFol)

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios

        With MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crSelMatAmbos
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crSelMatPessoaFisica
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crSelMatTodas
            .PermiteSelecao = True
            .TituloQuadro = "Emissão Individual para Opção Relatório Analítico (Conforme Opção de Emissão)"
        End With

        bStart = CR_fStartMATRIC(CRMATR1)

        If oSegMgr.CR_Restricao = 0 Then
            optOpc.Item(3).Enabled = True
        Else
            optOpc.Item(3).Enabled = False
        End If

        oFAD.CR_fGetOpcaoModulo(6, 13, sResMaxAnual)

        ' Module option 6/13 with value "1" or "2" enables the time break option; any other value
        ' hides it.
        If Trim(sResMaxAnual) = "1" Then
            iAuxFolhaReal = 1
        ElseIf Trim(sResMaxAnual) = "2" Then
            iAuxFolhaReal = 2
        Else
            iAuxFolhaReal = 0
        End If

        ' The time break option is shown only when I_PacRelTime is nonzero and the module option
        ' enables it.
        If I_PacRelTime = 0 Or iAuxFolhaReal = 0 Then
            opCriQbr.Item(2).Visible = False
        Else
            opCriQbr.Item(2).Visible = True
        End If
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        opSelPeriodo.Item(1).Value = True

    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

    End Sub
    ''' <summary>
    ''' Relabels the scope, summary-type and page-break captions to match the break criterion
    ''' chosen.
    ''' </summary>
    Private Sub opCriQbr_Click(ByRef Index As Short)

        Select Case Index

            Case 0
                'por Lotação
                optOpc.Item(2).Caption = "Lotação Específica"
                opRes.Item(2).Caption = "Lotação"
                chkPaginaNova.Caption = "Quebra Página por Lotação"
                Me.lblLotacao.Text = "Lotação"

            Case 1
                'por GPS
                optOpc.Item(2).Caption = "GPS Específica"
                opRes.Item(2).Caption = "GPS"
                chkPaginaNova.Caption = "Quebra Página por GPS"

            Case 2
                optOpc.Item(2).Caption = "Time Específico"
                opRes.Item(2).Caption = "Time"
                chkPaginaNova.Caption = "Quebra Página por Time"
                Me.lblLotacao.Text = "Time"

        End Select

    End Sub

    ''' <summary>
    ''' Page break per group is available only for the third summary type, and is checked by default
    ''' when that type is chosen.
    ''' </summary>
    Private Sub opRes_Click(ByRef Index As Short)
        If Index = 2 Then
            Me.chkPaginaNova.Enabled = True
            Me.chkPaginaNova.Value = VBRUN.CheckBoxConstants.vbChecked
        Else
            Me.chkPaginaNova.Value = VBRUN.CheckBoxConstants.vbUnchecked
            Me.chkPaginaNova.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The base-group summary locks the print-criterion frame on option 2, so sImprime falls
    ''' through to the group filter.
    ''' </summary>
    Private Sub opResBase_Click(ByRef Index As Short)

        If Index = 0 Then
            opCritImpr.Item(2).Value = True
            frCritImpr.Enabled = False
        Else
            frCritImpr.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Year mode enables opFolPg(0), forces OptAb(0) and the base-group option, and locks both
    ''' frames. Competence mode forces opFolPg(1) and enables person selection; it ends with
    ''' opCritImpr(0) and opResBase(1) selected and the print-criterion frame locked.
    ''' </summary>
    Private Sub opSelPeriodo_Click(ByRef Index As Short)

        On Error Resume Next

        If Index = 0 Then
            opFolPg.Item(0).Enabled = True
            OptAb.Item(1).Enabled = False
            OptAb.Item(0).Value = True
            opResBase.Item(0).Value = True

            frResBase.Enabled = False

            opCritImpr.Item(2).Value = True
            frCritImpr.Enabled = False

        Else
            opFolPg.Item(1).Value = True
            opFolPg.Item(0).Enabled = False
            OptAb.Item(1).Enabled = True

            frResBase.Enabled = True
            opResBase.Item(0).Value = True

            opCritImpr.Item(0).Value = True
            frCritImpr.Enabled = False
            opResBase.Item(1).Value = True

        End If
    End Sub

    ''' <summary>
    ''' OptAb(0), sent to the report as ImpNom = 'N', clears and disables the ordering and column
    ''' page-break options. The other choice enables them, with alphabetical order and column break
    ''' selected.
    ''' </summary>
    Private Sub OptAb_Click(ByRef Index As Short)
        If OptAb.item(0).Value = True Then
            opOrdem.Item(0).Value = False
            opOrdem.Item(1).Value = False
            opOrdem.Item(0).Enabled = False
            opOrdem.Item(1).Enabled = False
            chkPaginaNovaCol.Value = VBRUN.CheckBoxConstants.vbUnchecked
            chkPaginaNovaCol.Enabled = False
        Else
            opOrdem.Item(0).Enabled = True
            opOrdem.Item(1).Enabled = True
            opOrdem.Item(0).Value = True
            chkPaginaNovaCol.Enabled = True
            chkPaginaNovaCol.Value = VBRUN.CheckBoxConstants.vbChecked
        End If
    End Sub

    ''' <summary>
    ''' Limits summary types by scope. A branch scope disables type 0 and moves a type-0 selection
    ''' to type 1. A specific scope allows only type 2 and selects it.
    ''' </summary>
    Private Sub optOpc_Click(ByRef Index As Short)
        If Index = 0 Or Index = 3 Then
            Me.opRes.item(0).Enabled = True
            Me.opRes.item(1).Enabled = True
            Me.opRes.item(2).Enabled = True
        End If
        If Index = 1 Then
            Me.opRes.item(0).Enabled = False
            Me.opRes.item(1).Enabled = True
            Me.opRes.item(2).Enabled = True
            If opRes.item(0).Value = True Then
                Me.opRes.item(1).Value = True
            End If
        End If
        If Index = 2 Then
            Me.opRes.item(0).Enabled = False
            Me.opRes.item(1).Enabled = False
            Me.opRes.item(2).Enabled = True
            Me.opRes.item(2).Value = True
        End If
    End Sub

    ''' <summary>
    ''' A cancelled pick clears the stored values for that lookup. A confirmed pick appends to the
    ''' accumulated list only when the multi-select box is checked and the list already has codes;
    ''' otherwise it replaces the list. For example, picking 001 and then 002 with the box checked
    ''' gives "'001','002'". Lotação/time and GPS picks also select optOpc(2), so the specific
    ''' filter applies.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Not Status Then
            If Indice = 0 Then 'Lotação
                sLotac = ""
                txNomeLotacao.Text = ""
                sLotacAcm = ""
            ElseIf Indice = 1 Then
                Me.txCodGRPS.Text = ""
                Me.iCodGPRS = 0
                sGPSAcm = ""
            ElseIf Indice = 4 Then
                Me.wgCodGrupo = 0
                Me.txDenomGrupo.Text = ""
            End If
        Else
            If Indice = 0 Then 'Lotação
                If chkSelLotac.Value = VBRUN.CheckBoxConstants.vbChecked And sLotacAcm <> "" Then
                    sLotacAcm &= ",'" & Trim(PL1.Retorno1) & "'"
                Else
                    sLotacAcm = "'" & Trim(PL1.Retorno1) & "'"
                End If
                sLotac = PL1.Retorno1
                txNomeLotacao.Text = PL1.Retorno2
                optOpc.item(2).Value = True
            ElseIf Indice = 1 Then
                Me.txCodGRPS.Text = PL1.Retorno2
                Me.iCodGPRS = PL1.Retorno1
                If chkSelGPS.Value = VBRUN.CheckBoxConstants.vbChecked And sGPSAcm <> "" Then
                    sGPSAcm &= "," & Trim(PL1.Retorno1)
                Else
                    sGPSAcm = Trim(PL1.Retorno1)
                End If
                optOpc.item(2).Value = True
            ElseIf Indice = 4 Then
                Me.wgCodGrupo = Val(PL1.Retorno1)
                Me.txDenomGrupo.Text = PL1.Retorno2
                Me.opGrupo.item(1).Value = True
            End If
        End If
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Accepts only digits 0-9 (ASCII 48-57) and backspace (8); any other key is discarded by
    ''' setting KeyAscii to 0.
    ''' </summary>
    Private Sub txAnoFinal_KeyPress(ByRef KeyAscii As Short) Handles txAnoFinal.KeyPress

        If KeyAscii < 48 Or KeyAscii > 57 Then
            If KeyAscii <> 8 Then
                KeyAscii = 0
            End If
        End If

    End Sub

    Private Sub txAnoInicial_KeyPress(ByRef KeyAscii As Short) Handles txAnoInicial.KeyPress
        If KeyAscii < 48 Or KeyAscii > 57 Then
            If KeyAscii <> 8 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' The mask makes the text read as "YYYY/MM", which sImprime relies on when it slices
    ''' characters 1-4 and 6-7.
    ''' </summary>
    Private Sub txeCompet_GotFocus(ByRef Index As Short)
        txeCompet.Item(Index).Mask = "####\/##"
    End Sub

End Class
