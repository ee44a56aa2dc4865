' Event handlers for a report form that lists bank agencies and builds cash denomination rows. On
' load it fills the branch, allocation and person-type lists and prepares Report1. The opTpBanco
' options then choose which frames and tabs are usable and reload the bank list, and
' sCarregaBancos writes each agency's mask template into BANCO_AGENCIA. cmdPLst_Click configures
' the PL1 picklist, and PL1_Change or PL1_TrapError receive the outcome under the same index.
' fGrCompCed splits a pay value into notes using vrMoedaCorr and the current dset row, and the
' toolbar either prints through sImprime or unloads the form.
Option Explicit On
Option Strict Off
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Partial Friend Class f76RelBancImpNew
	Inherits VB6Form

    ''' <summary>
    ''' Currency indicator code that fGrCompCed uses to pick its rows from COMPOSICAO_CEDULAR.
    ''' </summary>
    Dim vrMoedaCorr As String = ""
    Dim Sql As String = ""
    ''' <summary>
    ''' Replaced by a new instance in Form_Load, which then passes it to CR_s77SetRPreviewDim with
    ''' the form caption.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    Dim DescrTpPes As String = ""


    ''' <summary>
    ''' The base constructor runs before InitializeComponents, which wraps the numbered option and
    ''' command buttons in control arrays so that handlers can address them by index, as in
    ''' opTpBanco(0).
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        OptAb = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {OptAb_001})
        OpSA = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {OpSA_000})
        OpSAGr = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {OpSAGr_001, OpSAGr_000})
        opResGr = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opResGr_000, opResGr_001, opResGr_002})
        cmdPLst = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdPLst_004, cmdPLst_000})
        opTpBanco = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opTpBanco_000, opTpBanco_001, opTpBanco_002})
        opRes = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opRes_002, opRes_001, opRes_000})
        opPgCx = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opPgCx_000, opPgCx_001})
        opSelDatas = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opSelDatas_001, opSelDatas_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Releases the designer components first; the Finally block ensures the base Dispose runs even
    ''' if that throws.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Configures the shared PL1 picklist for the lookup that Index names and opens it. The chosen
    ''' row comes back through PL1_Change with the same Indice, and that handler or PL1_TrapError
    ''' restores the mouse pointer set here. For an index other than 0 or 4, PL1 keeps whatever
    ''' title, fields and query it held before.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        ' Gives the picklist the application's database connection before it runs its query.
        CR77LibLogin.SetaConexao(PL1.DBConexao)

        PL1.Tipo = 0
        ' PL1_Change receives this value as Indice to know which text box to fill.
        PL1.Indice = Index

        Select Case Index
            Case 0
                PL1.Tipo = 0
                PL1.Titulo = "Grps"
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"

                ' PL1.Sql holds the table name followed by its WHERE clause, limited to the
                ' current company and to rows whose enabled flag is 0 or null. Quotes in the
                ' company code are doubled so they stay inside the literal.
                PL1.Sql = "GPRS" & " WHERE grpCodEmpresa='" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"

            Case 4
                PL1.Tipo = 0
                PL1.Titulo = "Grupo de Bancos"
                PL1.Campo1 = "bcaCodAgrup"
                PL1.Campo2 = "bcaDenominacao"
                PL1.Sql = "BANCO_AGRUPAMENTO"
                PL1.SqlOrdCod = "ORDER BY bcaCodAgrup ASC"
                PL1.SqlOrdAlfa = "ORDER BY bcaDenominacao ASC"

        End Select

        PL1.Ativa()
    End Sub

    Private Sub cmdSelDifTodos_Click() Handles cmdSelDifTodos.Click
        ' Select all items of lstDifBancos
        Dim iCont As Short

        ' When the list is empty the upper bound is -1, so the loop does not run.
        For iCont = 0 To CShort(lstDifBancos.ListCount - 1)
            lstDifBancos.Selected(iCont) = True
        Next
    End Sub

    Private Sub cmdSelFilTodos_Click() Handles cmdSelFilTodos.Click
        ' Select all items of lstFilial
        Dim iCont As Short

        ' The list is hidden while every item is selected, so it is not redrawn item by item.
        lstFilial.Visible = False
        For iCont = 0 To CShort(lstFilial.ListCount - 1)
            lstFilial.Selected(iCont) = True
        Next
        lstFilial.Visible = True
    End Sub

    Private Sub cmdSelLotacTodos_Click() Handles cmdSelLotacTodos.Click
        ' Select all items of lstLotac
        Dim iCont As Short

        lstLotac.Visible = False
        For iCont = 0 To CShort(lstLotac.ListCount - 1)
            lstLotac.Selected(iCont) = True
        Next
        lstLotac.Visible = True
    End Sub

    Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
        ' Select all items of lstBancos
        Dim iCont As Short

        For iCont = 0 To CShort(lstBancos.ListCount - 1)
            lstBancos.Selected(iCont) = True
        Next
    End Sub

    Private Sub cmdSelTpPess_Click() Handles cmdSelTpPess.Click
        ' Select all items of lstTpPess
        Dim iCont As Short

        For iCont = 0 To CShort(lstTpPess.ListCount - 1)
            lstTpPess.Selected(iCont) = True
        Next
    End Sub

    ''' <summary>
    ''' Splits pVlrLiq greedily across the note values of vrMoedaCorr, from largest to smallest,
    ''' inserting one COMP_CED_BCOCX row per value, including values with a count of 0. For example,
    ''' 187 with notes 100, 50, 20, 10, 5 and 2 gives one of each and leaves 0. The rows are keyed
    ''' by the current dset record. Returns 0 on success or -1 after an error.
    ''' </summary>
    Private Function fGrCompCed(ByVal pVlrLiq As Double) As Short

        Dim iRes As Short
        Dim sSql As String = ""
        Dim vrVlFac As Double
        Dim dVlrDistr As Double
        Dim vrQteNotas As Short
        Dim rstComp As ADODB.Recordset

        On Error GoTo TrataErro


        'Gera composição cedular em cima do valor de pagamento
        sSql = "SELECT * FROM COMPOSICAO_CEDULAR "
        sSql = sSql & " WHERE cceCodIndicEconomico = '" & Replace(vrMoedaCorr, "'", "''") & "'"
        sSql = sSql & " ORDER BY cceValorFacial DESC"
        rstComp = HSIS.BDConexao.Execute(sSql, , 0)
        dVlrDistr = pVlrLiq
        Do While Not rstComp.EOF
            ' Prefixing 0 turns a null face value into "0" before formatting.
            vrVlFac = oLib.CR_fFormataValor(0 & rstComp.Fields("cceValorFacial").Value)
            If dVlrDistr >= vrVlFac Then
                ' Int keeps only whole notes; the remainder carries on to the next smaller value.
                ' A quotient above 32767 does not fit the Short and goes to TrataErro.
                vrQteNotas = Int(dVlrDistr / vrVlFac)
                dVlrDistr = dVlrDistr - (vrQteNotas * vrVlFac)
            Else
                vrQteNotas = 0
            End If
            sSql = "INSERT INTO COMP_CED_BCOCX"
            sSql = sSql & "(ccxCodEmpresa,ccxCodPessoa,ccxCodBancoAgencia,"
            sSql = sSql & "ccxCedula,ccxNroCedulas) VALUES ("
            sSql = sSql & "'" & Replace("" & dset.Fields("fihCodEmpresa").Value, "'", "''") & "',"
            sSql = sSql & dset.Fields("finCodPessoa").Value & ","
            sSql = sSql & "'" & Replace("" & dset.Fields("pfuCodBancoPgto").Value, "'", "''") & "',"
            sSql = sSql & oLib.CR_DesformatVlr(vrVlFac) & ","
            sSql = sSql & oLib.CR_DesformatVlr(vrQteNotas) & ")"
            HSIS.BDConexao.Execute(sSql)
            rstComp.MoveNext()
        Loop
        ' Any amount smaller than the smallest note is stored as a row with ccxCedula 0, holding
        ' the leftover value itself.
        If dVlrDistr > 0 Then
            sSql = "INSERT INTO COMP_CED_BCOCX"
            sSql = sSql & "(ccxCodEmpresa,ccxCodPessoa,ccxCodBancoAgencia,"
            sSql = sSql & "ccxCedula,ccxNroCedulas) VALUES ("
            sSql = sSql & "'" & Replace("" & dset.Fields("fihCodEmpresa").Value, "'", "''") & "',"
            sSql = sSql & dset.Fields("finCodPessoa").Value & ","
            sSql = sSql & "'" & Replace("" & dset.Fields("pfuCodBancoPgto").Value, "'", "''") & "',"
            sSql = sSql & "0,"
            sSql = sSql & oLib.CR_DesformatVlr(dVlrDistr) & ")"
            HSIS.BDConexao.Execute(sSql)

        End If
        fGrCompCed = 0
Sair:
        ' Reached on both success and error, so the recordset is closed either way.
        If Not rstComp Is Nothing Then
            rstComp.Close()
        End If
        rstComp = Nothing
        sSql = ""

        Exit Function
TrataErro:
        iRes = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Geração Valor Facial")
        ' A result of 5 from CR_TrataErros resumes at the statement after the failure. Any other
        ' result marks the function as failed and jumps to cleanup.
        If iRes = 5 Then
            Resume Next
        End If
        fGrCompCed = -1
        Resume Sair


    End Function

    ''' <summary>
    ''' Lists the agencies of type 1 or 2, chosen by opTpBanco(0), adding each to pLstBancos. For
    ''' every agency it writes bcoReserva as an agency template followed by an account template.
    ''' Templates are rebuilt only when bcoCodBanco changes, so all agencies of one bank get the
    ''' template built from the first agency's masks. Callers pass lstBancos, the list cleared
    ''' below.
    ''' </summary>
    Private Sub sCarregaBancos(ByRef pLstBancos As VB6ListBox)
        Dim sSql As String = ""
        Dim iCont As Short
        Dim sMascara As String = ""
        Dim sReservaAgenc As String = ""
        Dim sReservaConta As String = ""
        Dim sConta As String = ""
        Dim sAgencia As New FixedString(11)
        Dim sNroConta As New FixedString(19)
        Dim rdcBanco As ADODB.Recordset
        Dim sBancoAtual As String = ""
        Dim rser As Short

        On Error GoTo TrataErro


        'Seleciona os bancos
        lstBancos.Clear()

        sSql = "SELECT * FROM BANCO_AGENCIA "
        If opTpBanco(0).Value = True Then
            sSql = sSql & " WHERE bcoTipoBancoAgencia = 1 " & " AND (bcoHabilitado = 0 OR bcoHabilitado Is Null)"
        Else
            sSql = sSql & " WHERE bcoTipoBancoAgencia = 2 " & " AND (bcoHabilitado = 0 OR bcoHabilitado Is Null)"
        End If
        sSql = sSql & " ORDER BY bcoCodBanco, bcoCodBancoAgencia"
        rdcBanco = HSIS.BDConexao.Execute(sSql, , 0)
        sAgencia.Value = Space(11)
        sNroConta.Value = Space(19)
        If Not rdcBanco.EOF Then
            iCont = 0
            sBancoAtual = ""
            Do While Not rdcBanco.EOF
                ' The code is padded to 8 characters before " - " and the name; for example, "341"
                ' becomes "341     - " plus the bank name.
                pLstBancos.AddItem(rdcBanco.Fields("bcoCodBancoAgencia").Value & Space(8 - VB6Methods.Len6(rdcBanco.Fields("bcoCodBancoAgencia").Value)) & " - " & rdcBanco.Fields("bcoNomeBanco").Value, -1)
                iCont = iCont + 1
                If sBancoAtual <> Trim("" & rdcBanco.Fields("bcoCodBanco").Value) Then

                    'Carrega a reserca Agencia
                    If oModObj.CR_fGetMascEdicao(3, rdcBanco.Fields("bcoCodBancoAgencia").Value, sReservaAgenc, sMascara) <> 0 Then
                        If oModObj.CR_fGetMascEdicao(3, "global", sReservaAgenc, sMascara) <> 0 Then
                            rser = oErr.CR_Msg(28, 64, "Crítica")
                            GoTo Sair
                        End If
                    End If
                    'Agencia
                    sReservaAgenc = ""
                    ' Turns the mask into a placeholder template. It stops at the first space,
                    ' turns "@" into "X", drops "\" and copies every other character; for example,
                    ' "@@@@\-@" gives "XXXX-X". Past the end of the mask, Mid returns "", so the
                    ' remaining passes add nothing.
                    For iCont = 1 To 30
                        Select Case Mid(sMascara, iCont, 1)
                            Case " "
                                Exit For

                            Case "@"
                                sReservaAgenc = sReservaAgenc & "X"

                            Case "\"

                            Case Else
                                sReservaAgenc = sReservaAgenc & Mid(sMascara, iCont, 1)
                        End Select
                    Next iCont
                    sAgencia.Value = sReservaAgenc

                    'Carrega a reserca Conta
                    If oModObj.CR_fGetMascEdicao(2, rdcBanco.Fields("bcoCodBancoAgencia").Value, sConta, sReservaConta) <> 0 Then
                        If oModObj.CR_fGetMascEdicao(2, "global", sConta, sReservaConta) <> 0 Then
                            rser = oErr.CR_Msg(28, 64, "Crítica")
                            GoTo Sair
                        End If
                    End If
                    'Conta
                    sConta = ""
                    For iCont = 1 To 30
                        Select Case Mid(sReservaConta, iCont, 1)
                            Case " "
                                Exit For

                            Case "@"
                                sConta = sConta & "X"

                            Case "\"

                            Case Else
                                sConta = sConta & Mid(sReservaConta, iCont, 1)
                        End Select
                    Next iCont
                    sNroConta.Value = sConta
                    sBancoAtual = Trim("" & rdcBanco.Fields("bcoCodBanco").Value)
                End If

                ' Runs for every agency row, whether or not the templates were just rebuilt.
                sSql = "UPDATE BANCO_AGENCIA"
                sSql = sSql & " SET bcoReserva =" & "'" & Replace(sAgencia.Value & sNroConta.Value, "'", "''") & "'"
                sSql = sSql & " WHERE bcoCodBancoAgencia=" & "'" & Replace("" & rdcBanco.Fields("bcoCodBancoAgencia").Value, "'", "''") & "'"
                HSIS.BDConexao.Execute(sSql)
                rdcBanco.MoveNext()
            Loop
        End If
Sair:
        If Not rdcBanco Is Nothing Then
            rdcBanco.Close()
        End If
        rdcBanco = Nothing
        sSql = ""
        Exit Sub

TrataErro:
        ' Adds the agency code to the error text only while the recordset is open and positioned
        ' on a row.
        rser = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Rel. Bancária " & If(rdcBanco Is Nothing OrElse rdcBanco.EOF, "", rdcBanco.Fields("bcoCodBancoAgencia").Value) & " Ag.: " & sAgencia.Value & " Cta.: " & sNroConta.Value)
        If rser = 5 Then
            Resume Next
        End If
        Resume Sair
        Resume

    End Sub

    ''' <summary>
    ''' "SAI" unloads the form and "IMPRIME" runs sImprime. Any error is shown through
    ''' CR_ExibeErros, and the handler then ends.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VB6Button) Handles CRTBAR1.Clicado

        'Executa a ação conforme o botão clicado
        On Error GoTo TrataErro


        Select Case Button.Key
            Case "SAI"

                Call VB6Methods.Unload6(Me)

            Case "IMPRIME"
                Call sImprime()

        End Select

Sair:
        Exit Sub
TrataErro:
        With oErr
            Dim iNum As Short
            iNum = .CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        End With

    End Sub

    Private Sub Form_Activate() Handles MyBase.Activate


        ' When PC_iTipoFlCalc is neither 2 nor 3, both date options end up unchecked and both the
        ' selection and date frames are disabled. Otherwise option 1 is checked and only the
        ' selection frame is enabled.
        If Not (PC_iTipoFlCalc = 2) And Not (PC_iTipoFlCalc = 3) Then
            opSelDatas(1).Value = True
            opSelDatas(0).Value = False
            opSelDatas(1).Value = False
            frSelec.Enabled = False
            frDatas.Enabled = False
        Else
            opSelDatas(1).Value = True
            frSelec.Enabled = True
            frDatas.Enabled = False
        End If

    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)

        Me.Icon = FMDI.Icon
        Me.Top = 50
        Me.Left = 1200
        ' Matched by the decrement in Form_Unload, so the counter tracks how many of these forms
        ' are open.
        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo + 1
        CRTBAR1.CR_MostraTitulo((HSIS.MostraTituloTBar))
        CRTBAR1.CR_SetBarra(("0000001"))
        ' The general-emission box is enabled only when CR_Restricao returns 0.
        If oSegMgr.CR_Restricao = 0 Then
            chkEmissaoGeral.Enabled = True
        Else
            chkEmissaoGeral.Enabled = False
        End If

        frPgCx.Visible = False
        opTpBanco(0).Checked = True
        lblGPS.Caption = ""
        opSelDatas(1).Value = True
        Call sListaFilial()
        Call sListaLotacao()
        Call sListaTpPess()
        oModObj.CR_sCarregaFiliais(cbFilial, 3)
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(Report1, Me.Caption)
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        ' Errors are ignored so that the counter decrement still runs if closing dset fails.
        On Error Resume Next
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        Call dset.Close()
        dset = Nothing
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo - 1

    End Sub

    Private Sub opResGr_Click(ByRef Index As Short)

        ' The per-allocation page break applies only to option 2; any other choice clears it and
        ' locks it.
        If Index = 2 Then
            chkQbrPagLot.Enabled = True
        Else
            chkQbrPagLot.Value = 0
            chkQbrPagLot.Enabled = False
        End If
    End Sub

    Private Sub opSelDatas_Click(ByRef Index As Short)


        ' Option 0 enables the date range and fills it with PC_dDtIniVig and PC_dDtFimVig.
        If Index = 0 Then
            frDatas.Enabled = True
            txeDataInicio.Text = PC_dDtIniVig
            txeDataFinal.Text = PC_dDtFimVig
        Else
            ' The masks are removed before the text is emptied; the GotFocus handlers put the date
            ' mask back when a box is entered.
            txeDataInicio.Mask = ""
            txeDataFinal.Mask = ""
            txeDataInicio.Text = ""
            txeDataFinal.Text = ""
            frDatas.Enabled = False
        End If

    End Sub

    Private Sub opTpBanco_Click(ByRef Index As Short)


        ' Option 0 loads both bank lists and enables both tabs. Option 1 loads only lstBancos,
        ' shows the cash frame and locks tab 1. Option 2 disables bank selection and both tabs,
        ' and shows the break-option frames instead.
        frBancos.Enabled = True

        If opTpBanco(0).Value = True Then
            sCarregaBancos(lstBancos)
            sCarregaDifBancos(lstDifBancos)
            frPgCx.Visible = False
            frOpQbrPrg.Visible = False
            frOpQbrSA.Visible = False
            SSTab1.TabEnabled(0) = True
            SSTab1.TabEnabled(1) = True
            frQbrPagAgencia.Visible = True
        ElseIf opTpBanco(1).Value = True Then
            sCarregaBancos(lstBancos)
            frOpQbrPrg.Visible = False
            frOpQbrSA.Visible = False
            frPgCx.Visible = True
            SSTab1.Tab = 0
            SSTab1.TabEnabled(0) = True
            SSTab1.TabEnabled(1) = False
            frQbrPagAgencia.Visible = False
        Else
            frBancos.Enabled = False
            frPgCx.Visible = False
            frOpQbrPrg.Visible = True
            frOpQbrSA.Visible = True
            SSTab1.Tab = 0
            SSTab1.TabEnabled(0) = False
            SSTab1.TabEnabled(1) = False
            frQbrPagAgencia.Visible = False
        End If
        ' Disabilita a opcao de qbr filial quando o
        ' tipo de pagto for Sistema alternativo n
        If opTpBanco(2).Value = True Then
            chkQbrFilial.Value = 0
            frQbrFilial.Enabled = False
            chkQbrFilial.Enabled = False
        Else
            frQbrFilial.Enabled = True
            chkQbrFilial.Enabled = True
        End If
    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        ' A false Status means no row was returned, so the target fields for that index are
        ' emptied; otherwise they are filled from Retorno1 and Retorno2. Index 4 also keeps the
        ' code in iCodGrupoBancos.
        If Status = False Then


            Select Case Indice
                Case 0
                    txCodGRPS.Text = ""
                    lblGPS.Caption = ""
                    chkGpsEsp.Value = 0
                Case 4
                    txGrupoBancos.Text = ""
                    iCodGrupoBancos = 0
            End Select

            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Else
            Select Case Indice
                Case 0
                    txCodGRPS.Text = CStr(PL1.Retorno1)
                    lblGPS.Caption = CStr(PL1.Retorno2)
                    ' Choosing a GRPS through the picklist also ticks chkGpsEsp, and clearing it
                    ' unticks the box.
                    chkGpsEsp.Value = 1
                Case 4
                    iCodGrupoBancos = PL1.Retorno1
                    txGrupoBancos.Text = PL1.Retorno1 & " - " & PL1.Retorno2
            End Select
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        End If
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        Dim iRes As Short

        ' Reports the picklist error and restores the pointer that cmdPLst_Click set.
        iRes = oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub


    Private Sub SSTab3_Click(ByRef PreviousTab As Short) Handles SSTab3.Click
        ' Tab 1 turns off the branch page break and locks it; any other tab unlocks it again.
        If SSTab3.Tab = 1 Then
            chkQbrFilial.Value = 0
            frQbrFilial.Enabled = False
            chkQbrFilial.Enabled = False
        Else
            frQbrFilial.Enabled = True
            chkQbrFilial.Enabled = True
        End If
    End Sub

    Private Sub txeDataFinal_GotFocus() Handles txeDataFinal.GotFocus
        ' Restores the date mask that opSelDatas_Click removes when the date range is turned off.
        txeDataFinal.Mask = "##/##/####"
    End Sub

    Private Sub txeDataInicio_GotFocus() Handles txeDataInicio.GotFocus
        txeDataInicio.Mask = "##/##/####"
    End Sub
End Class
