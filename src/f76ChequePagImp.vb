' Generates and prints payroll pay cheques. The print button validates the filters, counts and
' then reads the payroll detail lines whose finCodigoRubrica is 999 and whose value is positive,
' for the payroll set in the PC_ globals. It splits each amount into cheques no larger than the
' split value and stores one CHEQUE_PAGTO row per cheque through fGravaOcorr, then runs the cheque
' report over those rows. fGravaOcorr reads the current row of the shared dsettrb recordset and
' advances the shared vNroSeq and vNroCheque counters, so it is only called while cmdImprime's
' loop has a row positioned. The same Report1 object serves the cheque print, a position test with
' dummy values and a cheque list; each sets its own selection formula and formula slots 0 to 7.
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6FileMethods
Imports VBLibrary.VB6VariantMethods

Partial Friend Class f76ChequePagImp
    Inherits VBLibrary.VB6Form
#Region "Dimensões"
    ''' <summary>
    ''' Person chosen in the CRMATR1 selector, or -1 when the selector reports no person; used only
    ''' when option 3 is on.
    ''' </summary>
    Dim lCodPessoa As Integer
    ''' <summary>
    ''' Branch number taken from cbFilial's ItemData, or -1 with nothing selected; filters the SQL
    ''' for options 1 and 2 and limits the lotação picklist.
    ''' </summary>
    Dim iNroFilial As Short

    ''' <summary>
    ''' Selected bank codes, filled from index 1 up to the number of selected items; cmdImprime
    ''' leaves index 0 empty.
    ''' </summary>
    Dim vtBancos() As Object

    ''' <summary>
    ''' Cheque sequence within one person's amount: cmdImprime resets it to 0 for each row and each
    ''' fGravaOcorr call raises it, so a split amount gets 1, 2, 3 and so on.
    ''' </summary>
    Dim vNroSeq As Short
    ''' <summary>
    ''' Last cheque number written. cmdImprime sets it to the first number minus one and fGravaOcorr
    ''' adds one before each insert, so numbering runs on across people in one run.
    ''' </summary>
    Dim vNroCheque As Integer
    ''' <summary>
    ''' Form-wide SQL text, reused in cmdImprime for the cleanup delete, the shared FROM/WHERE part
    ''' and the per-person delete; blanked on unload.
    ''' </summary>
    Dim Sql As String = ""
    ''' <summary>
    ''' Report code chosen in the picklist (index 1); CR_f76GetNomeExtRel uses it to find the cheque
    ''' report file.
    ''' </summary>
    Dim semdCodRelat As String = ""
    ''' <summary>
    ''' Opened by cmdImprime only when the export dialog returns a name; fGravaOcorr writes its
    ''' lines to it.
    ''' </summary>
    Dim Arquivo As Short      'Variavel de referencia do arquivo
    'Vars para RECORDSET's

    Private dsetchq As ADODB.Recordset
    ''' <summary>
    ''' Holds the COUNT result first, then the main payroll query whose current row fGravaOcorr
    ''' reads; it stays open after a run and Form_Unload closes it.
    ''' </summary>
    Private dsettrb As ADODB.Recordset

    'Relatório
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    ''' <summary>
    ''' Sort choice; opClassif(0) to (3) select the four ORDER BY clauses in cmdImprime.
    ''' </summary>
    Public opClassif As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    ''' <summary>
    ''' Picklist buttons: index 0 opens the lotação picklist and index 1 the report picklist.
    ''' </summary>
    Public cmdPlst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    ''' <summary>
    ''' Scope choice read by cmdImprime and cmdRelChq: 1 filters by branch, 2 by branch and lotação,
    ''' 3 by the selected person; 0 adds no extra filter.
    ''' </summary>
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    ''' <summary>
    ''' Payment date choice: 0 takes each record's own payment date, 1 takes the date typed in
    ''' txeDtPagImp.
    ''' </summary>
    Public opDtImp As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

#End Region

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Runs before InitializeComponents, which builds the control arrays that the handlers
        ' index into.
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        opClassif = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opClassif_003, opClassif_002, opClassif_001, opClassif_000})
        cmdPlst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlst_001, cmdPlst_000})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_003, optOpc_002, optOpc_001, optOpc_000})
        opDtImp = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opDtImp_001, opDtImp_000})
        Me.ObjectIsInitializing = False
    End Sub

#Region "Controles de formulário"

    ''' <summary>
    ''' Keeps iNroFilial in step with the combo, so the SQL filter and the lotação picklist use the
    ''' branch's ItemData rather than its text.
    ''' </summary>
    Private Sub cbFilial_Click() Handles cbFilial.Click
        If cbFilial.ListIndex = -1 Then
            iNroFilial = -1
            Exit Sub
        End If
        iNroFilial = cbFilial.ItemData(cbFilial.ListIndex)
    End Sub

    ''' <summary>
    ''' Clears every bank selection; cmdImprime then refuses to print until at least one bank is
    ''' chosen again.
    ''' </summary>
    Private Sub cmdDesmTodos_Click() Handles cmdDesmTodos.Click
        Dim j As Short
        For j = 0 To lstBancos.ListCount - 1
            lstBancos.Selected(j) = False
        Next
    End Sub

    ''' <summary>
    ''' Validates the form, rebuilds CHEQUE_PAGTO for the current payroll and prints the cheques.
    ''' The steps run in a fixed order: remove old competences, count the matching rows and stop at
    ''' zero, open the optional text file, then for each row delete the person's old cheques and
    ''' write new ones, and finally print. Exits after the hourglass is set go through FIM, which
    ''' resets the progress display, the pointer and the file.
    ''' </summary>
    Private Sub cmdImprime_Click() Handles cmdImprime.Click
        On Error GoTo TrataErro
        Dim i As Short
        Dim NumReg As Short = 0
        Dim Ind6 As String = ""
        Dim j, Min_, iCompetAux, GravaOk As Short
        Dim vCompet As Integer
        Dim SqlSel As String = ""
        Dim Ordem As String = ""
        Dim Relatorio As String = ""
        Dim Resp As Short
        Dim ValorDisp As Double
        Dim TotReg As Integer
        Dim Col As Single
        Dim NumLinha As Integer
        Dim vRegData As Double

        Dim BcoPgto As Object = Nothing
        Dim CodEmp As Object = Nothing
        Dim Selecao As String = ""

        Call CR_s77SetRPreviewDim(Report1, Me.Caption)

        ' Sized to the whole list so any number of selections fits; codes are stored from index 1.
        ReDim vtBancos(lstBancos.ListCount)
        ' Conta os bancos selecionados
        '--------------------------------
        For i = 0 To lstBancos.ListCount - 1
            If lstBancos.Selected(i) Then
                Ind6 = lstBancos.List(i)
                ' List items hold the code padded to eight characters, a hyphen, then the bank
                ' name (see sCarregaBancos); the trimmed text before the hyphen is the code.
                ' Example: '001     -NAME' gives '001'.
                j = InStr(Ind6, "-")
                Ind6 = Strings.Left(Ind6, j - 1)
                NumReg = NumReg + 1
                vtBancos(NumReg) = Trim(Ind6)
            End If
        Next
        If NumReg = 0 Then
            MsgBox6("Não há Banco selecionado !", MsgBoxStyle.Critical, "Crítica")
            Exit Sub
        End If
        ' From here on these two hold the start and end date text; empty means no date filter.
        BcoPgto = ""
        CodEmp = ""

        '----------------------------------------------------------------------------
        ' Critica as data &&&
        '----------------------------------------------------------------------------
        If Trim(CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeDataInicio)) <> "" Then
            If Not IsDate6(Me.txeDataInicio.FormattedText) Then
                oErr.CR_Msg(22, 64, "Crítica")
                Me.txeDataInicio.SetFocus()
                Exit Sub
            Else
                BcoPgto = Me.txeDataInicio.FormattedText
            End If
        End If
        If Trim(CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeDataFinal)) <> "" Then
            If Not IsDate6(Me.txeDataFinal.FormattedText) Then
                oErr.CR_Msg(22, 64, "Crítica")
                Me.txeDataFinal.SetFocus()
                Exit Sub
            Else
                CodEmp = Me.txeDataFinal.FormattedText
            End If
        End If
        ' Both dates must be given together. If only one is a valid date, the input is rejected
        ' and focus goes to the other field. With both, the end may not come before the start,
        ' that is the day difference may not be below zero.
        If IsDate6(BcoPgto) And Not IsDate6(CodEmp) Then
            oErr.CR_Msg(22, 64, "Crítica")
            Me.txeDataFinal.SetFocus()
            Exit Sub
        ElseIf Not IsDate6(BcoPgto) And IsDate6(CodEmp) Then
            oErr.CR_Msg(22, 64, "Crítica")
            Me.txeDataInicio.SetFocus()
            Exit Sub
        ElseIf IsDate6(BcoPgto) And IsDate6(CodEmp) Then
            If DateDiff6("d", BcoPgto, CodEmp, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                oErr.CR_Msg(238, 16, "Crítica")
                Me.txeDataInicio.SetFocus()
                Exit Sub
            End If
        End If

        ' A typed payment date is only needed, and only checked, when option 1 is chosen.
        If Me.opDtImp(1).Value = True Then
            If Not IsDate6(Me.txeDtPagImp.FormattedText) Then
                oErr.CR_Msg(22, 64, "Crítica")
                Me.txeDtPagImp.SetFocus()
                Exit Sub
            End If
        End If

        '----------------------------------------------------------------------------
        ' Critica se Valor de Desdobramento é Numerico &&&
        '----------------------------------------------------------------------------
        If Trim(Me.txVlrDesdbr.Text) = "" Then
            ' An empty split value means no split: any amount up to this value produces a single
            ' cheque in the loop below.
            ValorDisp = 999999999999.99
        ElseIf Val(Trim(Me.txVlrDesdbr.Text)) <= 0 Or Not IsNumeric6(Trim(Me.txVlrDesdbr.Text)) Then
            oErr.CR_Msg(24, 64, "Crítica")
            Me.txVlrDesdbr.SetFocus()
            Exit Sub
        Else
            ValorDisp = Me.txVlrDesdbr.Text
        End If

        '----------------------------------------------------------------------------
        ' Critica se Primeiro Cheque é Numerico &&&
        '----------------------------------------------------------------------------
        If Not IsNumeric6(Trim(Me.txNroPrimChq.Text)) Then
            oErr.CR_Msg(24, 64, "Crítica")
            Me.txNroPrimChq.SetFocus()
            Exit Sub
        Else
            vNroCheque = CType(txNroPrimChq.Text, Integer)
            ' One is taken off because fGravaOcorr adds one before writing; a first number of 500
            ' gives cheques 500, 501 and so on.
            vNroCheque = vNroCheque - 1
        End If

        '----------------------------------------------------------------------------
        ' Critica se Nome do Relatório foi Preenchido &&&
        '----------------------------------------------------------------------------
        If Me.txNmRel.Text = "" Then
            oErr.CR_Msg(24, 64, "Crítica")
            ' The report name is filled by the picklist, so focus goes to the picklist button.
            Me.cmdPlst(1).SetFocus()
            Exit Sub
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Dim Gera_Arquivo As Boolean = False

        ' Works out the competence two months before the current one (PC_lCompetencia read as four
        ' year digits and two month digits), wrapping into the previous year. Examples: 202405
        ' gives 202403, 202402 gives 202312, 202401 gives 202311.
        iCompetAux = Strings.Left(PC_lCompetencia, 4)
        Min_ = Strings.Right(PC_lCompetencia, 2)
        Min_ = Min_ - 2
        If Min_ = 0 Then
            Min_ = 12
            iCompetAux = iCompetAux - 1
        End If
        If Min_ = -1 Then
            Min_ = 11
            iCompetAux = iCompetAux - 1
        End If
        vCompet = iCompetAux & Format6(Min_, "0#", 0, 0)
        ' Removes the company's cheque rows older than that competence; for 202405 the rows from
        ' 202403 onward stay.
        Sql = "Delete from CHEQUE_PAGTO WHERE chqCodEmpresa = " & Chr(39) & HSIS.CodEmpresa & Chr(39)
        Sql = Sql & " AND chqDataCompet < " & vCompet
        HSIS.BDConexao.Execute(Sql)

        ' Shared FROM/WHERE part used by both the count and the main query. The $[ ], % and @
        ' markers are left for oSQL.CR_Traduz, and its generated SQL is what gets executed.
        Sql = " FROM (((FICHAFINANC_HEADER H INNER JOIN FICHAFINANC_DETALHE D"
        Sql = Sql & " ON H.fihCodPessoa=D.finCodPessoa AND H.fihDataCompet=D.finDataCompet"
        Sql = Sql & "  AND H.fihTipoFolha=D.finTipoFolha AND H.fihTipoFolhaSecund=D.finTipoFolhaSecund"
        Sql = Sql & "  AND H.fihDtInicVigencia=D.finDtInicVigencia "
        Sql = Sql & "  AND H.fihCaracFolha=D.finCaracFolha)"
        Sql = Sql & " INNER JOIN PESSOA_FUNC PFU"
        Sql = Sql & " ON H.fihCodPessoa=PFU.pfuCodPessoa)"
        Sql = Sql & " LEFT JOIN PESSOA_FIS_FUNC PFF "
        Sql = Sql & " ON H.fihCodPessoa=PFF.pffCodPessoa@)"
        Sql = Sql & " WHERE H.fihCodEmpresa =$[" & HSIS.CodEmpresa
        ' Only detail lines with rubric code 999 and a value above zero become cheques.
        Sql = Sql & "] AND D.finCodigoRubrica = %" & 999
        Sql = Sql & " AND D.finValorMonetario > %0"

        '----------------------------------------------------------------------------
        ' Trata as Opções
        '----------------------------------------------------------------------------
        If Me.optOpc(1).Value = True Then
            Sql = Sql & " AND H.fihNroFilial = %" & iNroFilial
        End If

        If Me.optOpc(2).Value = True Then
            Sql = Sql & " AND H.fihNroFilial = %" & iNroFilial
            Sql = Sql & " AND H.fihCodLotacao = $[" & Me.txLotac.Text & "]"
        End If

        If Me.optOpc(3).Value = True Then
            Sql = Sql & " AND H.fihCodPessoa = %" & lCodPessoa
        End If

        ' The date range is added only when a start date was typed; the checks above make sure the
        ' end date is then valid too.
        If CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeDataInicio) <> "" Then
            Sql = Sql & " AND H.fihDataPagto BETWEEN @" & BcoPgto
            Sql = Sql & " AND @" & CodEmp
        End If

        ' Builds one parenthesised OR group over the chosen banks; for example, two banks give AND
        ' (code = A OR code = B).
        For j = 1 To NumReg
            If j = 1 Then
                Sql = Sql & " AND (PFU.pfuCodBancoPgto = $[" & vtBancos(j) & "]"
            Else
                Sql = Sql & " OR PFU.pfuCodBancoPgto = $[" & vtBancos(j) & "]"
            End If
        Next

        If NumReg > 0 Then
            Sql = Sql & ")"
        End If
        ' For PC_iTipoFlCalc 2, the validity start and end dates are not part of the match; every
        ' other type also matches on them.
        If PC_iTipoFlCalc <> 2 Then
            Sql = Sql & " AND H.fihTipoFolhaSecund = $[" & PC_sTpFolha
            Sql = Sql & "] AND H.fihDataCompet = %" & PC_lCompetencia
            Sql = Sql & " AND H.fihDtInicVigencia = @" & PC_dDtIniVig
            Sql = Sql & " AND H.fihDtFimVigencia = @" & PC_dDtFimVig
            Sql = Sql & " AND H.fihCaracFolha = %" & PC_iFolhaComplem
        Else
            Sql = Sql & " AND H.fihTipoFolhaSecund = $[" & PC_sTpFolha
            Sql = Sql & "] AND H.fihDataCompet = %" & PC_lCompetencia
            Sql = Sql & " AND H.fihCaracFolha = %" & PC_iFolhaComplem
        End If

        'Order By
        If Me.opClassif(0).Value = True Then
            ' Every sort starts with the branch, so the cheques come out grouped by branch. The
            ' count query below does not use the order.
            Ordem = " ORDER BY H.fihNroFilial, H.fihCodLotacao, H.fihNomeExtenso, H.fihCodPessoa ASC"
        ElseIf Me.opClassif(1).Value = True Then
            Ordem = " ORDER BY H.fihNroFilial, H.fihCodLotacao, H.fihNroMatrExterno ASC"
        ElseIf Me.opClassif(2).Value = True Then
            Ordem = " ORDER BY H.fihNroFilial, H.fihCodLotacao, PFF.pffNroChapeira ASC"
        ElseIf Me.opClassif(3).Value = True Then
            Ordem = " ORDER BY H.fihNroFilial, H.fihNomeExtenso, H.fihCodPessoa ASC"
        End If

        '----------------------------------------------------------------------------
        ' Lê Ficha para Calcular o Numero de Registros
        '----------------------------------------------------------------------------
        SqlSel = "SELECT COUNT(*) AS C "
        ' Counting first means an empty result stops before any file is opened or row deleted, and
        ' it gives the progress bar its total.
        With oSQL
            If Not .CR_Traduz(SqlSel & Sql, False) Then
                oErr.CR_ExibeErros(1019, .CR_MsgErro & vbCrLf & .CR_SQLGerado, 16, "Cheques de Pagamento", 0)
                GoTo FIM
            End If
            dsettrb = HSIS.BDConexao.Execute(.CR_SQLGerado, , 0)
        End With
        TotReg = CType(dsettrb.Fields("c").Value, Integer)
        dsettrb.Close()
        If TotReg = 0 Then
            oErr.CR_ExibeErros(289, "", 16, "Crítica", 1)
            GoTo FIM
        End If
        '--------------------------------
        ' Arquivo de saída
        '--------------------------------
        If HSIS.CustomID = "CST0006" Then
            ' The text export exists only for this CustomID. If the save dialog returns no name,
            ' Gera_Arquivo stays False and no file is opened.
            With oCmdDialog
                .Filter = "(*.txt)|*.txt"
                .CancelError = True
                .InitDir = HSIS.DiretorioTemp
                .FileName = "CH" & PC_lCompetencia & ".txt"
                .Action = 2
                If .FileName <> "" Then
                    Arquivo = FreeFile6(0)
                    FileOpen6(Arquivo, .FileName, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
                    Gera_Arquivo = True
                End If
            End With
        End If

        ' Progress step per record: with 4 records, each one adds 25.
        Col = 100 / TotReg
        NumLinha = 0
        CR_fSetProgresso("Geração Cheques de Pagamento...", 2, "Inicializando... ", "", 0)
        ' The main query adds the sort and the chapeira number; fGravaOcorr writes from its
        ' current row.
        SqlSel = "SELECT  H.*, D.*, PFF.pffNroChapeira"
        With oSQL
            If Not .CR_Traduz(SqlSel & Sql & Ordem, False) Then
                oErr.CR_ExibeErros(1019, .CR_MsgErro & vbCrLf & .CR_SQLGerado, 16, "Cheques de Pagamento", 0)
                GoTo FIM
            End If
            dsettrb = HSIS.BDConexao.Execute(.CR_SQLGerado, , 0)
        End With
        Do While Not (dsettrb.EOF)
            ' Deletes the person's cheques for this payroll before writing new ones, so printing
            ' again replaces them rather than adding more. The match follows the same
            ' PC_iTipoFlCalc split as the main query.
            Sql = "DELETE FROM CHEQUE_PAGTO "
            Sql = Sql & " WHERE chqCodPessoa = " & dsettrb.Fields("fihCodPessoa").Value
            If PC_iTipoFlCalc <> 2 Then
                Sql = Sql & " AND chqTipoFolhaSecund = '" & PC_sTpFolha & "'"
                Sql = Sql & " AND chqDataCompet = " & PC_lCompetencia
                Sql = Sql & " AND chqDtInicVigencia = " & oLib.CR_FormatData(PC_dDtIniVig, HSIS.BDClasse)
                Sql = Sql & " AND chqDtFimVigencia = " & oLib.CR_FormatData(PC_dDtFimVig, HSIS.BDClasse)
                Sql = Sql & " AND chqCaracFolha = " & PC_iFolhaComplem
            Else
                Sql = Sql & " AND chqTipoFolhaSecund = '" & PC_sTpFolha & "'"
                Sql = Sql & " AND chqDataCompet = " & PC_lCompetencia
                Sql = Sql & " AND chqCaracFolha = " & PC_iFolhaComplem
            End If
            HSIS.BDConexao.Execute(Sql)
            DoEvents6()

            ' The sequence restarts for each person.
            vNroSeq = 0
            vRegData = oLib.CR_fFormataValor(dsettrb.Fields("finValorMonetario").Value)

            ' Writes full cheques of ValorDisp while more than that remains, then one cheque for
            ' the rest. Example: 2500 with a split of 1000 gives 1000, 1000 and 500; exactly 2000
            ' gives two cheques of 1000 and never a zero one.
            Do While vRegData > ValorDisp
                GravaOk = fGravaOcorr(ValorDisp)
                ' -1 means fGravaOcorr's handler did not resume; the run stops through FIM, and
                ' the rows already written stay in the table.
                If GravaOk = -1 Then GoTo FIM
                vRegData = vRegData - ValorDisp
                DoEvents6()
            Loop
            GravaOk = fGravaOcorr(vRegData)
            If GravaOk = -1 Then GoTo FIM
            NumLinha = NumLinha + 1
            CR_fSetProgresso("Geração Cheques de Pagamento...", 1, "Processando...", "", NumLinha * Col)
            dsettrb.MoveNext()
            DoEvents6()
        Loop
        CR_sResetProgresso()
        Me.Refresh()

        '---------------------------------------------------------------------------
        'Define Relatorio
        '---------------------------------------------------------------------------
        Relatorio = oModObj.CR_f76GetNomeExtRel("CHQPAGTO", semdCodRelat)

        ' Logs on before setting the formula and the file; the report then reads CHEQUE_PAGTO as
        ' just written.
        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        ' Record selection formula in report syntax, not SQL. It limits the report to CHEQUE_PAGTO
        ' rows for this company and payroll, plus the same scope, date and bank filters used in
        ' the SQL.
        Selecao = "{CHEQUE_PAGTO.chqCodEmpresa} = '" & HSIS.CodEmpresa
        Selecao = Selecao & "' and {LOTACAO.lotCodEmpresa} in ['" & P_EmpLotac & "', '']"
        Selecao = Selecao & " and {CHEQUE_PAGTO.chqDataCompet} =" & PC_lCompetencia
        Selecao = Selecao & " and {CHEQUE_PAGTO.chqTipoFolhaSecund} = '" & PC_sTpFolha & "' "
        Selecao = Selecao & " and  {CHEQUE_PAGTO.chqDtInicVigencia} >= Date("
        Selecao = Selecao & Year(CDate(PC_dDtIniVig)) & ","
        Selecao = Selecao & Month(CDate(PC_dDtIniVig)) & ","
        Selecao = Selecao & DateAndTime.Day(CDate(PC_dDtIniVig)) & ")"
        Selecao = Selecao & " and {CHEQUE_PAGTO.chqCaracFolha} = " & PC_iFolhaComplem

        If Me.optOpc(1).Value = True Then
            ' Here the branch comes from Val of the combo text, not from iNroFilial.
            Selecao = Selecao & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & Val(cbFilial.Text)
        ElseIf Me.optOpc(2).Value = True Then
            Selecao = Selecao & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & Val(cbFilial.Text)
            Selecao = Selecao & " and {FICHAFINANC_HEADER.fihCodLotacao} = '" & Me.txLotac.Text & "'"
        ElseIf Me.optOpc(3).Value = True Then
            ' Option 3 replaces the whole formula instead of appending to it: the new formula has
            ' no company clause but adds the person's code.
            Selecao = "{LOTACAO.lotCodEmpresa} in ['" & P_EmpLotac & "', '']"
            Selecao = Selecao & " and {CHEQUE_PAGTO.chqDataCompet} =" & PC_lCompetencia
            Selecao = Selecao & " and {CHEQUE_PAGTO.chqTipoFolhaSecund} = '" & PC_sTpFolha & "' "
            Selecao = Selecao & " and  {CHEQUE_PAGTO.chqDtInicVigencia} >= Date("
            Selecao = Selecao & Year(CDate(PC_dDtIniVig)) & ","
            Selecao = Selecao & Month(CDate(PC_dDtIniVig)) & ","
            Selecao = Selecao & DateAndTime.Day(CDate(PC_dDtIniVig)) & ")"
            Selecao = Selecao & " and {CHEQUE_PAGTO.chqCaracFolha} = " & PC_iFolhaComplem
            Selecao = Selecao & " AND {CHEQUE_PAGTO.chqCodPessoa} =" & lCodPessoa
        End If
        ' The bound on the end of validity is added only when PC_iTipoFlCalc is not 2, as in the
        ' SQL.
        If PC_iTipoFlCalc <> 2 Then
            Selecao = Selecao & " AND {CHEQUE_PAGTO.chqDtFimVigencia} <= Date("
            Selecao = Selecao & Year(CDate(PC_dDtFimVig)) & ","
            Selecao = Selecao & Month(CDate(PC_dDtFimVig)) & ","
            Selecao = Selecao & DateAndTime.Day(CDate(PC_dDtFimVig)) & ")"
        End If
        If CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeDataInicio) <> "" Then
            ' The typed range is matched against the original payment date, which fGravaOcorr
            ' always takes from the payroll record, even when a typed payment date was chosen.
            Selecao = Selecao & " AND {CHEQUE_PAGTO.chqDataPagtoOrig} in Date("
            Selecao = Selecao & Year(CDate(BcoPgto)) & ","
            Selecao = Selecao & Month(CDate(BcoPgto)) & ","
            Selecao = Selecao & DateAndTime.Day(CDate(BcoPgto)) & ") to  Date("
            Selecao = Selecao & Year(CDate(CodEmp)) & ","
            Selecao = Selecao & Month(CDate(CodEmp)) & ","
            Selecao = Selecao & DateAndTime.Day(CDate(CodEmp)) & ")"
        End If
        For j = 1 To NumReg
            If j = 1 Then
                Selecao = Selecao & " AND ({PESSOA_FUNC.pfuCodBancoPgto} = '" & vtBancos(j) & "'"
            Else
                Selecao = Selecao & " OR {PESSOA_FUNC.pfuCodBancoPgto} = '" & vtBancos(j) & "'"
            End If
        Next
        If NumReg > 0 Then
            Selecao = Selecao & ")"
        End If
        Report1.SelectionFormula = Selecao

        ' Report1 is shared with the position test and the cheque list, which put their own values
        ' in slots 0 to 7. These are blanked for the cheque print.
        Report1.SetFormula("", 0)
        Report1.SetFormula("", 1)
        Report1.SetFormula("", 2)
        Report1.SetFormula("", 3)
        Report1.SetFormula("", 4)
        Report1.SetFormula("", 5)
        Report1.SetFormula("", 6)
        Report1.SetFormula("", 7)

        Report1.ReportFileName = Relatorio
        ' When Action(1) returns False, the library's error code and message are shown; no error
        ' is raised.
        If Not Report1.Action(1) Then
            oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        If Gera_Arquivo Then
            FileClose6(Arquivo)
        End If
        Exit Sub

' Shared exit for an empty count, SQL translation failures and write failures. It resets the
' progress display, the pointer and the export file.
FIM:
        CR_sResetProgresso()
        Me.Refresh()
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        If Gera_Arquivo Then
            FileClose6(Arquivo)
        End If
        Exit Sub

TrataErro:
        ' Each listed print error number gets its own message, and 32755 goes straight to FIM. For
        ' the rest, the handler's answer decides: 5 resumes after the failing line, anything else
        ' ends at FIM.
        Select Case Err().Number
            Case 20504  'Erro no cmdImprime
                Resp = oErr.CR_Msg(218, 64, "Impressão")

            Case 20506 'Erro no cmdImprime
                Resp = oErr.CR_Msg(216, 64, "Impressão")

            Case 20510 'Erro no cmdImprime
                Resp = oErr.CR_Msg(217, 64, "Impressão")

            Case 20515 'Erro no cmdImprime
                Resp = oErr.CR_Msg(219, 64, "Impressão")

            Case 20533 'Erro no cmdImprime
                Resp = oErr.CR_TrataErros(Err().Number, ErrorToString(), 0, "Impressão")

            Case 32755
                Resume FIM

            Case Else
                Resp = oErr.CR_TrataErros(Err().Number, ErrorToString(), 0, "Cheques de Pagamento")
        End Select
        If Resp = 5 Then
            Resume Next
        End If
        Resume FIM
    End Sub

    ''' <summary>
    ''' Asks for confirmation, with the second button as the default, then deletes every
    ''' CHEQUE_PAGTO row of the current company, whatever the competence.
    ''' </summary>
    Private Sub cmdInicArqCheques_Click() Handles cmdInicArqCheques.Click
        Dim Sql As String = ""
        Dim Resp As Short
        Dim Msg As String = ""
        On Error GoTo CR_Trata_Erro

        Msg = "Tem Certeza ? Esta operação provocará a inicialização"
        Msg = Msg & " da tabelas de cheques da empresa corrente! "
        Resp = MsgBox(Msg, vbOKCancel + vbCritical + vbDefaultButton2, "Inicialização")
        If Resp = vbOK Then
            Sql = "Delete from CHEQUE_PAGTO WHERE chqCodEmpresa = " & Chr(39) & HSIS.CodEmpresa & Chr(39)
            HSIS.BDConexao.Execute(Sql)
        End If
        Exit Sub

CR_Trata_Erro:
        Resp = oErr.CR_TrataErros(Err().Number, ErrorToString(), 0, "Cheques de Pagamento")
        ' Handler answer 4 retries the failing line and 5 skips it; any other answer leaves the
        ' sub.
        Select Case Resp
            Case 4
                Resume
            Case 5
                Resume Next
        End Select
    End Sub
    ''' <summary>
    ''' Sets up the shared picklist PL1 for the button index and opens it. The choice comes back in
    ''' PL1_Change with the same index, and the hourglass set here is reset there or in
    ''' PL1_TrapError.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        With PL1
            .DBClasse = HSIS.BDClasse
            Call SetaConexao(.DBConexao)
            .Tipo = CRPLst80.crEnumTipoPickList.crPKCODSC
            .Indice = Index     'obrigatório
            Select Case Index
                Case 0
                    .Tipo = CRPLst80.crEnumTipoPickList.crPKCODSCPFISFunc
                    .Titulo = "Lotação"
                    .CodEmpresa = HSIS.CodEmpresa
                    ' The lotação list is limited to the branch chosen in cbFilial.
                    .NroFilial = iNroFilial
                    .Restricao = oModObj.CR_TipoRestricao
                    .UserGrupo = HSIS.UsrNivel
                    .UserID = HSIS.UsrNome
                Case 1
                    .Tipo = CRPLst80.crEnumTipoPickList.crPKCODSC
                    .Titulo = "Cheques de Pagamento"
                    .Campo1 = "rldCodDetal"
                    .Campo2 = "rldDenominacao"
                    ' Report layouts are the RELDOC_DETAL rows under CHQPAGTO; the code returned
                    ' becomes semdCodRelat.
                    .Sql = "RELDOC_DETAL WHERE rldCodIdent='CHQPAGTO'"
                    .SqlOrdCod = "ORDER BY rldCodDetal ASC"
                    .SqlOrdAlfa = "ORDER BY rldDenominacao ASC"

            End Select
            .Ativa()
        End With
    End Sub
    ''' <summary>
    ''' Prints the cheque list from CHEQUE_PAGTO with the same scope and date filters as the cheque
    ''' print but without regenerating anything, so it shows what the last print run stored. No bank
    ''' group is added here.
    ''' </summary>
    Private Sub cmdRelChq_Click() Handles cmdRelChq.Click
        Dim vDtIni As Object = Nothing
        Dim vDtFin As Object = Nothing
        Dim Selecao As String = ""
        On Error GoTo TrataErro

        Call CR_s77SetRPreviewDim(Report1, Me.Caption)

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        Selecao = "{CHEQUE_PAGTO.chqCodEmpresa} = '" & HSIS.CodEmpresa
        Selecao = Selecao & "' and {TIPOFOLHA.tflCodEmpresa} in ['" & P_EmpTpFolha & "', '']"
        Selecao = Selecao & " and {LOTACAO.lotCodEmpresa} in ['" & P_EmpLotac & "', '']"
        Selecao = Selecao & " and {CHEQUE_PAGTO.chqDataCompet} =" & PC_lCompetencia
        Selecao = Selecao & " and {CHEQUE_PAGTO.chqTipoFolhaSecund} = '" & PC_sTpFolha & "' "
        Selecao = Selecao & " and  {CHEQUE_PAGTO.chqDtInicVigencia} >= Date("
        Selecao = Selecao & Year(CDate(PC_dDtIniVig)) & ","
        Selecao = Selecao & Month(CDate(PC_dDtIniVig)) & ","
        Selecao = Selecao & DateAndTime.Day(CDate(PC_dDtIniVig)) & ")"
        Selecao = Selecao & " and {CHEQUE_PAGTO.chqCaracFolha} = " & PC_iFolhaComplem

        If Me.optOpc(1).Value = True Then
            Selecao = Selecao & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & Val(cbFilial.Text)
        ElseIf Me.optOpc(2).Value = True Then
            Selecao = Selecao & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & Val(cbFilial.Text)
            Selecao = Selecao & " and {FICHAFINANC_HEADER.fihCodLotacao} = '" & Me.txLotac.Text & "'"
        ElseIf Me.optOpc(3).Value = True Then
            Selecao = "{TIPOFOLHA.tflCodEmpresa} in ['" & P_EmpTpFolha & "', '']"
            Selecao = Selecao & " and {LOTACAO.lotCodEmpresa} in ['" & P_EmpLotac & "', '']"
            Selecao = Selecao & " and {CHEQUE_PAGTO.chqDataCompet} =" & PC_lCompetencia
            Selecao = Selecao & " and {CHEQUE_PAGTO.chqTipoFolhaSecund} = '" & PC_sTpFolha & "' "
            Selecao = Selecao & " and  {CHEQUE_PAGTO.chqDtInicVigencia} >= Date("
            Selecao = Selecao & Year(CDate(PC_dDtIniVig)) & ","
            Selecao = Selecao & Month(CDate(PC_dDtIniVig)) & ","
            Selecao = Selecao & DateAndTime.Day(CDate(PC_dDtIniVig)) & ")"
            Selecao = Selecao & " and {CHEQUE_PAGTO.chqCaracFolha} = " & PC_iFolhaComplem
            Selecao = Selecao & " AND {CHEQUE_PAGTO.chqCodPessoa} =" & lCodPessoa
        End If
        If PC_iTipoFlCalc <> 2 Then
            Selecao = Selecao & " AND {CHEQUE_PAGTO.chqDtFimVigencia} <= Date("
            Selecao = Selecao & Year(CDate(PC_dDtFimVig)) & ","
            Selecao = Selecao & Month(CDate(PC_dDtFimVig)) & ","
            Selecao = Selecao & DateAndTime.Day(CDate(PC_dDtFimVig)) & ")"
        End If

        ' The dates are taken from the fields as shown; the range is applied only when a start
        ' date is present.
        If CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeDataInicio) <> "" Then
            vDtIni = Me.txeDataInicio.FormattedText
        End If
        If CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeDataFinal) <> "" Then
            vDtFin = Me.txeDataFinal.FormattedText
        End If

        If CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeDataInicio) <> "" Then
            Selecao = Selecao & " AND {CHEQUE_PAGTO.chqDataPagtoOrig} in Date("
            Selecao = Selecao & Year(CDate(vDtIni)) & ","
            Selecao = Selecao & Month(CDate(vDtIni)) & ","
            Selecao = Selecao & DateAndTime.Day(CDate(vDtIni)) & ") to  Date("
            Selecao = Selecao & Year(CDate(vDtFin)) & ","
            Selecao = Selecao & Month(CDate(vDtFin)) & ","
            Selecao = Selecao & DateAndTime.Day(CDate(vDtFin)) & ")"
        End If

        Report1.SelectionFormula = Selecao

        ' Slots 0 and 1 carry the company name and the competence. Slots 2 to 7 are blanked
        ' because the other buttons fill them in the shared Report1.
        Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0)
        Report1.SetFormula("DtCompetAux= '" & PC_lCompetencia & "'", 1)
        Report1.SetFormula("", 2)
        Report1.SetFormula("", 3)
        Report1.SetFormula("", 4)
        Report1.SetFormula("", 5)
        Report1.SetFormula("", 6)
        Report1.SetFormula("", 7)

        ' The list report file comes from CR_f76MontaNomeExterno, not from the picklist choice.
        Report1.ReportFileName = CR_f76MontaNomeExterno("rrrlch", False, 0)
        If Not Report1.Action(1) Then
            oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

Fim:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        ' Any error shows its message and ends at Fim, which restores the pointer.
        oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Impressão", 0)
        Resume Fim
        Resume
    End Sub
    Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
        Dim j As Short
        For j = 0 To lstBancos.ListCount - 1
            lstBancos.Selected(j) = True
        Next
    End Sub
    Private Sub cmdTelaOK_Click()
        Unload6(Me)
    End Sub

    ''' <summary>
    ''' Prints the chosen cheque layout with fixed dummy text of set widths in slots 0 to 7, using a
    ''' selection on company code '000'.
    ''' </summary>
    Private Sub cmdTestePos_Click() Handles cmdTestePos.Click
        Dim Col As String = ""
        Dim Relatorio As String = ""

        On Error GoTo TrataErro

        Call CR_s77SetRPreviewDim(Report1, Me.Caption)

        ' The layout must be chosen in the picklist first.
        If Me.txNmRel.Text = "" Then
            MsgBox6("Conteúdo inválido!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Aviso")
            Me.cmdPlst(1).SetFocus()
            Exit Sub
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        '-----------------------------------------------------------------------
        ' Define relatório
        '-----------------------------------------------------------------------
        Relatorio = oModObj.CR_f76GetNomeExtRel("CHQPAGTO", semdCodRelat)
        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
        Report1.SelectionFormula = "{CHEQUE_PAGTO.chqCodEmpresa} = '" & "000'"
        Report1.SetFormula("VlrCheque= '999.999.999.999,99'", 0)

        ' A row of 38 asterisks, each followed by two spaces, in the same pattern as the filler in
        ' fGravaOcorr.
        Col = "*  *  *  *  *  *  *  *  *  *  *  *  *  *  *  *  *  *  *  *  "
        Col = Col & "*  *  *  *  *  *  *  *  *  *  *  *  *  *  *  *  *  *  "
        Report1.SetFormula("Linha1= '" & Col & "'", 1)
        Report1.SetFormula("Linha2= '" & Col & "'", 2)
        ' Fixed widths: 40 X characters for the name and 20 for the place.
        Report1.SetFormula("NomeCol= '" & String6(40, "X") & "'", 3)
        Report1.SetFormula("Local= '" & String6(20, "X") & "'", 4)
        Report1.SetFormula("Dia= '" & "99" & "'", 5)
        Report1.SetFormula("MesExt= '" & "XXXXXXXXX" & "'", 6)
        Report1.SetFormula("Ano= '" & "99" & "'", 7)

        Report1.ReportFileName = Relatorio
        If Not Report1.Action(1) Then
            oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        ' Same error mapping as the cheque print, but no resume choice; the pointer is reset
        ' afterwards.
        Select Case Err().Number
            Case 20504  'Erro no cmdTestePos_Click
                oErr.CR_Msg(218, 64, "Impressão")
            Case 20506 'Erro no cmdTestePos_Click
                oErr.CR_Msg(216, 64, "Impressão")
            Case 20510 'Erro no cmdTestePos_Click
                oErr.CR_Msg(217, 64, "Impressão")
            Case 20515 'Erro no cmdTestePos_Click
                oErr.CR_Msg(219, 64, "Impressão")
            Case 20533 'Erro para gerar o arquivo.
                oErr.CR_TrataErros(Err().Number, ErrorToString(), 0, "Impressão")
            Case Else
                oErr.CR_TrataErros(Err().Number, ErrorToString(), 0, "Impressão")
        End Select
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Inserts one CHEQUE_PAGTO row for the current dsettrb record with amount pValor, after
    ''' advancing vNroSeq and vNroCheque. For the export CustomID it also writes a matching line to
    ''' the open file. It returns 0 on success and -1 when the error handler does not choose to
    ''' resume.
    ''' </summary>
    Private Function fGravaOcorr(ByVal pValor As Double) As Short
        Dim Msg As String = ""
        Dim Msg1 As String = ""
        Dim vLinha As String = ""
        Dim Registro As String = ""
        Dim PrintTXT As String = ""

        On Error GoTo Trata_Erro

        ' Both counters are advanced before the row is built, so the first call after cmdImprime's
        ' setup uses the typed first number and sequence 1.
        vNroSeq = vNroSeq + 1
        vNroCheque = vNroCheque + 1

        Registro = "INSERT INTO CHEQUE_PAGTO("
        '------------------------------------------------------------------
        ' Monta Linha com dados do Cheque de Pagamento a serem Gravados &&&
        '------------------------------------------------------------------
        Registro = Registro & " chqCodEmpresa,"
        Registro = Registro & " chqCodPessoa,"
        Registro = Registro & " chqTipoFolha,"
        Registro = Registro & " chqTipoFolhaSecund,"
        Registro = Registro & " chqDataCompet,"
        Registro = Registro & " chqDtInicVigencia,"
        Registro = Registro & " chqDtFimVigencia,"
        Registro = Registro & " chqCaracFolha,"
        Registro = Registro & " chqNroSeq,"
        Registro = Registro & " chqNroCheque,"
        Registro = Registro & " chqValorMonetario,"
        Registro = Registro & " chqDataPagto,"
        Registro = Registro & " chqDataPagtoOrig,"
        Registro = Registro & "chqExtenso)"

        Registro = Registro & " VALUES ("
        Registro = Registro & Chr(39) & HSIS.CodEmpresa & Chr(39) & ","
        Registro = Registro & dsettrb.Fields("fihCodPessoa").Value & ","
        Registro = Registro & Chr(39) & dsettrb.Fields("fihTipoFolha").Value & Chr(39) & ","
        Registro = Registro & Chr(39) & dsettrb.Fields("fihTipoFolhaSecund").Value & Chr(39) & ","
        Registro = Registro & dsettrb.Fields("fihDataCompet").Value & ","

        ' An empty validity date is stored as NULL; otherwise it is formatted for the database
        ' class in HSIS.BDClasse.
        If Trim(dsettrb.Fields("fihDtInicVigencia").Value) = "" Then
            Registro = Registro & "NULL,"
        Else
            Registro = Registro & oLib.CR_FormatDataEdit(dsettrb.Fields("fihDtInicVigencia").Value, HSIS.BDClasse, "") & ","
        End If
        If Trim(dsettrb.Fields("fihDtFimVigencia").Value) = "" Then
            Registro = Registro & "NULL,"
        Else
            Registro = Registro & oLib.CR_FormatDataEdit(dsettrb.Fields("fihDtFimVigencia").Value, HSIS.BDClasse, "") & ","
        End If

        Registro = Registro & dsettrb.Fields("fihCaracFolha").Value & ","
        Registro = Registro & vNroSeq & ","
        Registro = Registro & vNroCheque & ","
        Registro = Registro & oLib.CR_DesformatVlr(pValor) & ","
        ' chqDataPagto follows the date option, while chqDataPagtoOrig below always keeps the
        ' record's own date.
        If Me.opDtImp(0).Value = True Then
            Registro = Registro & oLib.CR_FormatDataEdit(dsettrb.Fields("fihDataPagto").Value, HSIS.BDClasse, "") & ","
        Else
            Registro = Registro & oLib.CR_FormatDataEdit(Me.txeDtPagImp.FormattedText, HSIS.BDClasse, "") & ","
        End If

        If Trim(dsettrb.Fields("fihDataPagto").Value) = "" Then
            Registro = Registro & "NULL,"
        Else
            Registro = Registro & oLib.CR_FormatDataEdit(dsettrb.Fields("fihDataPagto").Value, HSIS.BDClasse, "") & ","
        End If


        'Grava extenso
        Msg = Format6(pValor, "##,##0.00", 0, 0)
        Msg1 = oLib.CR_fExtenso(Msg, "Reais", "Real")
        ' Asterisk filler of 168 characters. Left takes 170 minus the length of the words, so
        ' words of 60 characters get the first 110 characters of filler after a space.
        vLinha = "*  *  *  *  *  *  *  *  *  *  *  *  *  *  *  *  *  *  *  *  "
        vLinha = vLinha & "*  *  *  *  *  *  *  *  *  *  *  *  *  *  *  *  *  *  "
        vLinha = vLinha & "*  *  *  *  *  *  *  *  *  *  *  *  *  *  *  *  *  *  "
        ' The words and the filler pass through CR_fCheckTexto before being quoted into the
        ' statement.
        Registro = Registro & "'" & oLib.CR_fCheckTexto(Msg1 & " " & Strings.Left(vLinha, 170 - Len6(Msg1))) & "')"

        HSIS.BDConexao.Execute(Registro)

        ' Export line, semicolon separated: company, branch, cheque number, three branch lookups,
        ' today's date, the formatted amount, then the secondary payroll type joined by a hyphen
        ' to the name without accents.
        If HSIS.CustomID = "CST0006" Then
            PrintTXT = HSIS.CodEmpresa & ";"
            PrintTXT = PrintTXT & dsettrb.Fields("fihNroFilial").Value & ";"
            PrintTXT = PrintTXT & vNroCheque & ";"
            PrintTXT = PrintTXT & oModObj.CR_fPesqPrFil(dsettrb.Fields("fihNroFilial").Value, 100) & ";" 'Local
            PrintTXT = PrintTXT & oModObj.CR_fPesqPrFil(dsettrb.Fields("fihNroFilial").Value, 101) & ";" 'Banco
            PrintTXT = PrintTXT & oModObj.CR_fPesqPrFil(dsettrb.Fields("fihNroFilial").Value, 102) & ";" 'Praça
            PrintTXT = PrintTXT & Today & ";"  'Dt Impressao
            PrintTXT = PrintTXT & Msg & ";" 'Valor
            PrintTXT = PrintTXT & dsettrb.Fields("fihTipoFolhaSecund").Value & "-" & oLib.CR_fEliminaAcentos(dsettrb.Fields("fihNomeExtenso").Value, True)
            FilePrintLine6(Arquivo, PrintTXT)
        End If
        fGravaOcorr = 0      'Sai com sucesso
FIM:
        Exit Function
        ' ------------------------------------------------------------------------------
        ' Trata erro 
        '-------------------------------------------------------------------------------
Trata_Erro:
        ' Answer 5 resumes after the failing line and the function carries on; any other answer
        ' returns -1, so cmdImprime stops.
        Select Case oErr.CR_TrataErros(Err().Number, ErrorToString(), 0, "Geração cheques de pagamento")
            Case 5
                Resume Next
        End Select
        fGravaOcorr = -1    ' sai com erro
        Resume FIM
    End Function
#End Region

#Region "Objetos"
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        ' Shows errors raised by the person selector.
        oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
    End Sub

    ''' <summary>
    ''' Selecting a person enables and ticks option 3. Losing the selection disables option 3 and
    ''' moves back to option 0 if option 3 was on.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        DoEvents6()
        If Status Then
            With CRMATR1
                lCodPessoa = .CR_oCodPessoa
            End With
            optOpc.Item(3).Enabled = True
            optOpc.Item(3).Value = True
        Else
            lCodPessoa = -1
            optOpc.Item(3).Enabled = False
            If optOpc.Item(3).Value = True Then optOpc.Item(0).Value = True
        End If
    End Sub


    ''' <summary>
    ''' Only the SAI key is handled; other toolbar buttons do nothing here.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo Erro_CRBarr
        Select Case Button.Key
            Case "SAI" 'Retornar
                Unload6(Me)
        End Select
        Exit Sub
Erro_CRBarr:
        oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Operação", 0)
    End Sub
#End Region

#Region "Eventos de form"
    ''' <summary>
    ''' Without a payroll type in PC_sTpFolha the form closes as soon as it is activated.
    ''' </summary>
    Private Sub Form_Activate() Handles MyBase.Activate

        If Len6(PC_sTpFolha) = 0 Then
            oErr.CR_Msg(131, 16, "Emissão da Folha de Pagamento")
            Unload6(Me)
        End If
    End Sub

    ''' <summary>
    ''' Counts itself in I_ProcGeracaoAtivo, which Form_Unload undoes. It fills the branch and bank
    ''' lists and starts the person selector, and it unloads the form if the selector cannot start.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        Me.Top = 45
        Me.Left = 45

        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo + 1
        Call CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        Call CRTBAR1.CR_SetBarra("0000000")

        ' Report1 gets a fresh instance here, replacing the one from the field initialiser.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Call CR_s77SetRPreviewDim(Report1, Me.Caption)

        Call oModObj.CR_sCarregaFiliais(cbFilial, 2)

        Call sCarregaBancos(lstBancos)

        lblLotacao.Caption = ""

        With MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crEmpFunc
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crPessoaFisica
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crTodos
            .PermiteSelecao = False
            .TituloQuadro = "Emissão Individual"
        End With

        If Not CR_fStartMATRIC(CRMATR1) Then
            Unload6(Me)
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        ' Lets unload go on when a recordset was never opened or is already closed.
        On Error Resume Next
        dsettrb.Close()
        dsettrb = Nothing
        dsetchq.Close()
        dsetchq = Nothing
        Sql = ""
        DoEvents6()
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo - 1
    End Sub

#End Region

#Region "Rotinas de Carga"
    ''' <summary>
    ''' Fills the list with enabled banks (bcoHabilitado 0 or null) in code order. Each item is the
    ''' code padded to eight characters, a hyphen and the name; cmdImprime relies on that hyphen to
    ''' recover the code.
    ''' </summary>
    Private Sub sCarregaBancos(ByRef pLstBancos As VBLibrary.VB6ListBox)
        Dim wSql As String = ""
        Dim R As Short
        Dim dsetwork As ADODB.Recordset

        On Error GoTo Trata_Erro


        wSql = "SELECT * FROM BANCO_AGENCIA WHERE (bcoHabilitado = 0 OR bcoHabilitado Is Null)"
        wSql = wSql & " ORDER BY bcoCodBancoAgencia"
        dsetwork = HSIS.BDConexao.Execute(wSql, , 0)

        R = 0
        Do While Not (dsetwork.EOF)
            ' Example: code '001' gets five spaces, giving '001     -NAME'.
            pLstBancos.AddItem(dsetwork.Fields("bcoCodBancoAgencia").Value & Space(8 - Len6(dsetwork.Fields("bcoCodBancoAgencia").Value)) & "-" & dsetwork.Fields("bcoNomeBanco").Value, -1)
            R = R + 1
            dsetwork.MoveNext()
            DoEvents6()
        Loop
FIM:
        CR77Lib.CR_ReleaseObject(dsetwork)
        dsetwork = Nothing
        Exit Sub

Trata_Erro:
        ' Answer 5 resumes after the failing line; anything else releases the recordset and
        ' leaves.
        Select Case oErr.CR_TrataErros(Err().Number, ErrorToString(), 0, "Carga dos Bancos")
            Case 5
                Resume Next
        End Select
        Resume FIM

    End Sub
#End Region

#Region "Demais controles"

    ''' <summary>
    ''' Any option change clears the lotação; only option 2 enables its picklist button.
    ''' </summary>
    Private Sub optOpc_Click(ByRef Index As Short)
        cmdPlst.Item(0).Enabled = False
        Me.txLotac.Text = ""
        Me.lblLotacao.Caption = ""

        If Me.optOpc(2).Value = True Then
            cmdPlst.Item(0).Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Index 0 fills the lotação code and label; index 1 stores the report code in semdCodRelat and
    ''' shows the report's name.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Status = True Then
            Select Case Indice

                Case 0
                    txLotac.Text = PL1.Retorno1
                    lblLotacao.Caption = PL1.Retorno2

                Case 1
                    semdCodRelat = PL1.Retorno1
                    txNmRel.Text = PL1.Retorno2
            End Select
        End If
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub txeDataFinal_GotFocus() Handles txeDataFinal.GotFocus
        ' Applies the date mask when the field gets focus.
        txeDataFinal.Mask = "##/##/####"

    End Sub


    Private Sub txNroPrimChq_LostFocus() Handles txNroPrimChq.LostFocus
        ' Pads the first cheque number to eight digits; for example, 123 becomes 00000123.
        txNroPrimChq.Text = Format6(txNroPrimChq.Text, "00000000", 0, 0)
    End Sub

    Private Sub txVlrDesdbr_LostFocus() Handles txVlrDesdbr.LostFocus
        ' Shows the split value with grouping and two decimals; cmdImprime reads this formatted
        ' text.
        txVlrDesdbr.Text = Format6(txVlrDesdbr.Text, "###,###,##0.00", 0, 0)
    End Sub
#End Region

End Class
