' Drives a form for requesting and printing unemployment-insurance documents: the user picks a
' filter mode, a report style and codes from picklists, then prints from the toolbar. Form_Load
' sets up the data object, dates, default checkboxes and the individual-registration selector.
' Every picklist button goes through the shared PL1 control, and PL1_Change writes the chosen
' values back into the matching text boxes. The selector's answer decides whether the individual
' option can be used. A shared counter in CR77Lib goes up in Form_Load and down in Form_Unload, so
' each open form is counted once.
Partial Class f76ReqSeguroDesImp
    Inherits VBLibrary.VB6Form

    '**********************************************************************************************
    'PROPRIEDADES PRIVADAS
    '**********************************************************************************************
    ''' <summary>
    ''' These fields live as long as the form instance, so their values carry over from one event
    ''' handler to the next.
    ''' </summary>
    Private oSegDes As oSeguroDesemp
    Private dseti As ADODB.Recordset
    ''' <summary>
    ''' Set by CRMATR1_Resposta to the chosen person's code, or to -1 when the selection is
    ''' cancelled or fails.
    ''' </summary>
    Private lCodPessoa As Integer
    Private cod_ativ As String = "" '01/2003
    Private Sql As String = ""   '21/08/2003
    Private CgcMask As String = ""
    Private CgcFormat As String = ""
    ''' <summary>
    ''' Form_Load replaces this instance with a new one.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These control arrays are filled in InitializeComponents, and the handlers read their
    ''' elements by index.
    ''' </summary>
    Public OpEstilo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public ChkSelCmp As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
    Public opAprRem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    '**********************************************************************************************
    'MÉTODOS
    '**********************************************************************************************
    '**********************************************
    'PROCESSA PICKLIST
    '**********************************************
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Dim strSql As String = ""

        ' The hourglass stays on until PL1_Change or PL1_TrapError puts back the default pointer.
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)

        ' PL1 hands this index back in its Change event, so PL1_Change knows which field to fill.
        PL1.Indice = Index

        ' For an index not listed here, only the connection and Indice are updated before Ativa.
        Select Case Index
            Case 0
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPkLotacao
                PL1.Titulo = "Lotação"

                '27/05/05 - Passagens mais de uma empresa 
                PL1.CodEmpresa = HSIS.CodEmpresa
                PL1.NroFilial = iNroFilial
                '----------------------------------------

                PL1.Restricao = oModObj.CR_TipoRestricao

                PL1.UserGrupo = HSIS.UsrNivel
                PL1.UserID = HSIS.UsrNome

            Case 1
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPkBasica
                PL1.Titulo = "Identificação de Seleção"

                PL1.TituloCol2 = "Cód. Empresa"
                ' DISTINCT goes into the first column, so each selection id appears once even when
                ' many people share it.
                PL1.Campo1 = "DISTINCT rscIdSelecao"
                PL1.Campo2 = "mteCodEmpresa"

                '23/02/2012 - Alteração para não exibir códigos cadastrados na tela de rescisão
                strSql = "SELECAO_RESCISAO, MATRICULA_EXTERNA "
                ' Doubling single quotes keeps the company code inside its SQL string literal.
                strSql &= " WHERE mteCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                strSql &= " AND mteCandidato=0"
                strSql &= " AND mteCodPessoa=rscCodPessoa"
                strSql &= " AND rscCompetRescisao=" & PC_lCompetOrig
                '23/02/2012 - Fim
                PL1.Sql = strSql

                PL1.SqlOrdCod = "ORDER BY rscIdSelecao ASC"

            Case 2
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPkBasica
                PL1.Titulo = "Cadastro de Áreas"
                PL1.Campo1 = "CodArea"
                PL1.Campo2 = "Denominacao"
                PL1.Sql = "CAD_AREA Where CodEmpresa='" & Replace(P_EmpLotac, "'", "''") & "'"
                PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
                PL1.SqlOrdCod = "ORDER BY CodArea ASC"

            Case 9
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPkBasica
                PL1.Titulo = "Grps"
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"
                ' Keeps groups whose grpHabilitado is 0 or null, so any row with a nonzero value
                ' is left out.
                PL1.Sql = "GPRS WHERE grpCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
        End Select

        'UPG391 - AtivaPL '701
        PL1.Ativa()

    End Sub

    '**********************************************
    'SELECAO DE MATRICULADA 1
    '**********************************************
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Dim iRet As Short
        iRet = oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
    End Sub

    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        VBLibrary.VB6Methods.DoEvents6()
        ' On success, the individual option is enabled and selected and the form moves to tab 2.
        If Status Then
            lCodPessoa = CRMATR1.CR_oCodPessoa
            optOpc(2).Enabled = True
            optOpc(2).Value = True
            SSTab1.Tab = 2
        Else
            ' -1 marks that no person is chosen. If the individual option was selected, the form
            ' falls back to option 0 so a disabled option never stays chosen.
            lCodPessoa = -1
            optOpc(2).Enabled = False
            If optOpc(2).Value Then
                optOpc(0).Value = True
            End If
            SSTab1.Tab = 0
        End If
    End Sub

    '**********************************************
    'TOOLBAR
    '**********************************************
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo L1
        ' Keys other than "SAI" and "IMPRIME" do nothing.
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
            Case "IMPRIME"
                sImprime()
        End Select
        Exit Sub
L1:
        Dim Ret As Short
        ' Errors from closing or printing are shown through oErr under the "Operação" caption.
        Ret = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
    End Sub

    '**********************************************
    Private Sub Form_Activate() Handles MyBase.Activate
        ' This runs on every activation, so the form closes with message 131 whenever PC_sTpFolha
        ' is empty.
        If VBLibrary.VB6Methods.Len6(PC_sTpFolha) = 0 Then
            oErr.CR_Msg(131, 16, "Req. de Seg. Desemprego")
            VBLibrary.VB6Methods.Unload6(Me)
        End If
    End Sub

    '**********************************************
    Private Sub Form_Load() Handles MyBase.Load
        Dim Pos1_OraSP As Short
        Dim Pos2_OraSP As Short
        Dim oraVer As String
        Dim NroSP As Short

        CR77Lib.setaHelpContextID(Me)
        oraVer = ""
        Icon = CR77LibView.FMDI.Icon

        Top = 20
        Left = 50

        ' The service-pack number is read from the text between "SP" and the next ")". For
        ' example, "x (SP25)" gives NroSP = 25. With no "SP", NroSP stays 0.
        oraVer = oModObj.CR_f76GetDBVersao()
        Pos1_OraSP = CShort(InStr(oraVer, "SP"))
        NroSP = 0
        If Pos1_OraSP > 0 Then
            Pos2_OraSP = CShort(InStr(Pos1_OraSP, oraVer, ")"))
            NroSP = CShort(Val(Mid(oraVer, Pos1_OraSP + 2, Pos2_OraSP - (Pos1_OraSP + 2))))
        End If

        ' Paired with the decrement in Form_Unload.
        CR77Lib.I_ProcGeracaoAtivo += 1
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        lblGPS.Caption = ""
        lblArea.Caption = ""

        '-------------------------------------
        'oSeguroDesemp...
        oSegDes = New oSeguroDesemp
        ' The data object takes the form's connection and the database type before it is used.
        SetaConexao(oSegDes.BD)
        oSegDes.TipoBanco = HSIS.BDClasse

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        '-------------------------------------

        oModObj.CR_sCarregaFiliais(cbFilial, 2)

        'PREPARA CAIXAS DE DATA
        txeDataInicio.Text = PC_dDtIniVig
        txeDataFinal.Text = PC_dDtFimVig


        'SELECIONA CAMPOS DE SELEÇÃO
        ChkSelCmp(0).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
        ChkSelCmp(1).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
        ChkSelCmp(2).Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        ChkSelCmp(3).Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        ChkSelCmp(4).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked

        ' For this custom id the defaults flip: boxes 2 and 3 are checked and boxes 0, 1 and 4 are
        ' not.
        If HSIS.CustomID = "CST0001" Then
            ChkSelCmp(0).Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            ChkSelCmp(1).Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            ChkSelCmp(2).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
            ChkSelCmp(3).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
            ChkSelCmp(4).Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        End If


        'TRATA SELEÇÃO
        OpEstilo(2).Value = True

        lblLotacao.Caption = ""

        'Low Version to Layout RelatorioAnalitico
        If NroSP < 20 Then
            OpEstilo(4).Visible = False
            frRelatorio.Height = 1470
        End If

        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crFuncionario
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crEhFisica
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crNaoImportaSituacao
            .PermiteSelecao = True
            .TituloQuadro = "Emissão Individual"
        End With

        ' If the selector can't start, the form closes right away.
        If Not (CRLibMatric.CR_fStartMATRIC(CRMATR1)) Then
            VBLibrary.VB6Methods.Unload6(Me)
        End If
    End Sub

    '**********************************************
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        ' Errors are ignored so both cleanup steps still run.
        On Error Resume Next
        dseti = Nothing
        CR77Lib.I_ProcGeracaoAtivo -= 1
    End Sub

    '**********************************************
    ' hab/dehab campos conforme o estilo de relatorio selecionado
    '**********************************************
    Private Sub OpEstilo_Click(ByRef Index As Short)

        ' Index is ignored; the visible boxes follow whichever style is currently selected.
        If OpEstilo(0).Value = True Then
            ChkSelCmp(0).Visible = False 'Identificação de Seleção
            ChkSelCmp(1).Visible = False 'Previsão Rescisão
            ChkSelCmp(2).Visible = False 'Requerimento Declaratório
            ChkSelCmp(3).Visible = False 'Requerimento Impresso
            ChkSelCmp(5).Visible = False 'Periodo de Vigência
        Else
            ChkSelCmp(0).Visible = True
            ChkSelCmp(1).Visible = True
            ChkSelCmp(2).Visible = True
            ' Style 3 hides boxes 3 and 5 and also unchecks them, so a hidden box never stays
            ' checked.
            If OpEstilo(3).Value = True Then
                ChkSelCmp(3).Visible = False
                ChkSelCmp(3).Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                ChkSelCmp(5).Visible = False
                ChkSelCmp(5).Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            Else
                ChkSelCmp(3).Visible = True
                ChkSelCmp(5).Visible = True
            End If
        End If

    End Sub

    '**********************************************
    Private Sub optOpc_Click(ByRef Index As Short)

        ' Every click clears the lotação and area codes and labels and disables both picklists,
        ' then re-enables only what the chosen option allows.
        cmdPLst(0).Enabled = False 'lotação
        cmdPLst(2).Enabled = False 'area
        txLotac.Text = ""
        txArea.Text = ""
        lblLotacao.Caption = ""
        lblArea.Caption = ""
        ' This reads option 1's value rather than Index, so the lotação picklist is enabled
        ' whenever option 1 is selected.
        If optOpc(1).Value Then
            'ID de Seleção
            cmdPLst(0).Enabled = True
        End If

        ' Only option 2 allows the months count; any other option clears and disables it. Option 3
        ' also enables the area picklist.
        If Index = 2 Then
            txQtdeMesUlt36.Enabled = True
            cmdPLst(2).Enabled = False
        Else
            txQtdeMesUlt36.Text = ""
            txQtdeMesUlt36.Enabled = False
            If Index = 3 Then
                cmdPLst(2).Enabled = True
            End If
        End If

    End Sub

    '**********************************************
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        ' Status is not used; the indexes match the ones set in cmdPLst_Click.
        Select Case Indice
            Case 0
                txLotac.Text = PL1.Retorno1
                lblLotacao.Caption = PL1.Retorno2
            Case 1
                txIdProc.Text = PL1.Retorno1
            Case 2
                txArea.Text = PL1.Retorno1
                lblArea.Caption = PL1.Retorno2
            Case 9
                txCodGRPS.Text = PL1.Retorno1
                lblGPS.Caption = PL1.Retorno2
                ' Picking a GRPS code also checks the special-GPS box.
                chkGpsEsp.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
        End Select
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    '**********************************************
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    '**********************************************
    ' coloca mascara data grande
    '**********************************************
    Private Sub txeDataFinal_GotFocus() Handles txeDataFinal.GotFocus
        ' The date mask is put on only when the box gets focus.
        txeDataFinal.Mask = "##/##/####"
    End Sub

    '**********************************************
    Private Sub sOcupaTempo()
        Dim iCont As Short
        Dim STR1 As String = ""
        Dim tTable As ADODB.Recordset

        On Error GoTo L1

        STR1 = "SELECT * FROM BANCO_AGENCIA"
        STR1 = STR1 & " ORDER BY bcoCodBancoAgencia"

        ' Reads every BANCO_AGENCIA row and only counts them; no values are used.
        tTable = HSIS.BDConexao.Execute(STR1, , 0)

        Do While Not tTable.EOF
            iCont += 1

            tTable.MoveNext()
        Loop
L0:
        If tTable IsNot Nothing Then tTable.Close()
        tTable = Nothing
        Exit Sub
L1:
        'Caso o banco não for encontrado, testa o novo nome
        Dim iRet As Short
        iRet = oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Rotina de Varredura")
        ' When the error handler returns 5, execution goes on after the failing statement. Any
        ' other value jumps to L0, which closes the recordset if it exists.
        If iRet = 5 Then
            Resume Next
        End If

        Resume L0
    End Sub

    ''' <summary>
    ''' The constructor builds the controls and the control arrays before any handler can index
    ''' them.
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
        OpEstilo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {OpEstilo_004, OpEstilo_003, OpEstilo_000, OpEstilo_001, OpEstilo_002})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_003, optOpc_002, optOpc_001, optOpc_000})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_002, cmdPLst_009, cmdPLst_001, cmdPLst_000})
        ChkSelCmp = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {ChkSelCmp_005, ChkSelCmp_004, ChkSelCmp_000, ChkSelCmp_003, ChkSelCmp_002, ChkSelCmp_001})
        opAprRem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opAprRem_001, opAprRem_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only on an explicit dispose. The base Dispose always runs
            ' through Finally, even if this step throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
