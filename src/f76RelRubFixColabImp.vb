' Runs a fixed-rubric-per-employee report: the user picks a rubric and optionally a lotação from a
' shared pick list, sets scope, break, order and export options, and sImprime turns them into a
' report selection formula plus numbered formula values before running the report. Form_Load must
' run first, since it hands the pick list its database class and connection and creates and titles
' Report1. PL1_Change is where pick-list results come back; it fills txtCodRubFix, Label3 and
' sCodLotacao, and sImprime later reads all three. The click handlers keep the option groups
' consistent with each other, so that an invalid scope and break combination cannot be chosen.
Option Strict Off
Option Explicit On

Partial Friend Class f76RelRubFixColabImp
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Replaced in Form_Load and released in Form_Unload; sImprime reconfigures it on every print,
    ''' so no settings carry over between runs except those it overwrites.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Holds the chosen lotação code already wrapped in quotes, e.g. a pick of 12 is stored as
    ''' '12'. sImprime then appends it as-is to the formula.
    ''' </summary>
    Dim sCodLotacao As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        chkOpcGera = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {chkOpcGera_000, chkOpcGera_001})
        optValor = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optValor_000, optValor_001})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_000, cmdPLst_001})
        chkOpcaoRel = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {chkOpcaoRel_001, chkOpcaoRel_000})
        optAbrangencia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optAbrangencia_000, optAbrangencia_001})
        OptOrdem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {OptOrdem_001, OptOrdem_000})
        optQbr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optQbr_000, optQbr_002, optQbr_001})
        optEmissao = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optEmissao_000, optEmissao_001, optEmissao_002})
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Only index 0 (export) reacts. Checking it clears and disables chkOpcaoRel(1) and forces
    ''' company scope and company break. Unchecking changes nothing, and chkOpcaoRel(1) is
    ''' re-enabled only in optQbr_Click case 2.
    ''' </summary>
    Private Sub chkOpcaoRel_Click(ByRef Index As Short)

        Select Case Index
            Case 0
                If chkOpcaoRel(0).Value = System.Windows.Forms.CheckState.Checked Then
                    chkOpcaoRel(1).Value = System.Windows.Forms.CheckState.Unchecked
                    chkOpcaoRel(1).Enabled = False
                    optEmissao(0).Value = True
                    optQbr(0).Value = True
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Index is stored in PL1.Indice so PL1_Change receives it back as Indice and knows which
    ''' fields to fill. The hourglass set here is reset in PL1_Change or PL1_TrapError.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Dim sSQL As String = ""

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLPistoleiro
        PL1.Indice = Index

        Select Case Index
            Case 0 ' Rubrica Fixa
                ' Only the FROM/WHERE part is built here; the pick list adds the Campo1/Campo2
                ' columns and one of the two ORDER BY clauses. The join matches both rubric code
                ' and company.
                sSQL = "RUBRICA_FIXA INNER JOIN RUBRICA ON "
                sSQL &= "RUBRICA_FIXA.rfxCodigoRubrica = Rubrica.rubCodigoRubrica"
                sSQL &= " AND "
                sSQL &= "RUBRICA_FIXA.rfxCodEmpresa = Rubrica.rubcodempresa"
                sSQL &= " WHERE "
                sSQL &= "RUBRICA_FIXA.rfxCodEmpresa = '" & CR77Lib.P_EmpRubrica & "'"

                PL1.Titulo = "RUBRICA_FIXA"
                ' DISTINCT collapses repeated RUBRICA_FIXA rows for the same rubric code into a
                ' single pick-list entry.
                PL1.Campo1 = "DISTINCT rfxCodigoRubrica"
                PL1.Campo2 = "rubDenominacao"
                PL1.Sql = sSQL
                PL1.SqlOrdCod = "ORDER BY rfxCodigoRubrica ASC"
                PL1.SqlOrdAlfa = "ORDER BY rubDenominacao ASC"
            Case 1  'Lotação
                PL1.Titulo = "Lotação"
                PL1.Campo1 = "lotCodLotacao"
                PL1.Campo2 = "lotDenominacao"
                ' Lists only lotações of the lotação company whose lotHabilitado is 0.
                PL1.Sql = "LOTACAO WHERE lotCodEmpresa = '" & CR77Lib.P_EmpLotac & "' AND lotHabilitado=0"

                PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
        End Select
        PL1.Ativa()

    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        ' Errors raised while unloading or printing from the toolbar are ignored here; sImprime
        ' has its own handler.
        On Error Resume Next

        'Select Case
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)

            Case "IMPRIME"
                sImprime()

        End Select

    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        Dim lError As Integer

        ' Retorna o numero que vai ser incluido no registro do browser no HelpContextId
        ' e seta a propriedade HelpContextId no form
        lError = CR77Lib.setaHelpContextID(Me)

        'Pega o icone do MDI
        Me.Icon = CType(CR77LibView.FMDI, VBLibrary.VB6Form).Icon

        CR77LibView.CR_s76CenterForm(Me)

        ' The pick list must have its database class and connection before any cmdPLst click opens
        ' it.
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)

        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        CR77Lib.oModObj.CR_sCarregaFiliais(cbFilial, 2)

        optEmissao(0).Value = True

        optQbr(0).Value = True

        Label3.Caption = ""

        'Parametriza o Relatório
        ' ------------------------
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        'Verifica abrangencia
        If CR77Lib.oSegMgr.CR_Restricao = 0 Then
            optAbrangencia(0).Enabled = True
        Else
            optAbrangencia(0).Enabled = False
        End If

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        On Error Resume Next

        Report1 = Nothing

    End Sub

    ''' <summary>
    ''' Scope limits the break options. Filial disables the company break and selects the branch
    ''' break. Lotação leaves only the lotação break, selected.
    ''' </summary>
    Private Sub optEmissao_Click(ByRef Index As Short)

        Select Case Index

            Case 0   'Empresa
                optQbr(0).Enabled = True
                optQbr(1).Enabled = True
                optQbr(2).Enabled = True
            Case 1   'Filial Específica
                optQbr(0).Enabled = False
                optQbr(1).Enabled = True
                optQbr(1).Value = True
                optQbr(2).Enabled = True
            Case 2   'Lotação Específica
                optQbr(0).Enabled = False
                optQbr(1).Enabled = False
                optQbr(2).Enabled = True
                optQbr(2).Value = True
        End Select

    End Sub

    ''' <summary>
    ''' chkOpcaoRel(1) is only usable with the lotação break (index 2) and export unchecked; any
    ''' other break clears it so its value cannot reach the report.
    ''' </summary>
    Private Sub optQbr_Click(ByRef Index As Short)

        Select Case Index

            Case 0
                chkOpcaoRel(1).Value = System.Windows.Forms.CheckState.Unchecked
                chkOpcaoRel(1).Enabled = False

            Case 1
                chkOpcaoRel(1).Value = System.Windows.Forms.CheckState.Unchecked
                chkOpcaoRel(1).Enabled = False

            Case 2
                chkOpcaoRel(1).Enabled = True
                If chkOpcaoRel(0).Value = System.Windows.Forms.CheckState.Checked Then
                    chkOpcaoRel(1).Enabled = False
                End If

        End Select
    End Sub

    ''' <summary>
    ''' When Status is false nothing is copied and only the cursor is restored. Picking a lotação
    ''' also enables and selects the Lotação scope.
    ''' </summary>
    Private Sub PL1_Change(Indice As Short, Status As Boolean) Handles PL1.Change

        If Status Then

            Select Case Indice
                Case 0
                    txtCodRubFix.Text = PL1.Retorno1
                    Label3.Caption = PL1.Retorno2
                Case 1
                    sCodLotacao = "'" & PL1.Retorno1 & "'"
                    txNomeLotacao.Text = PL1.Retorno2
                    optEmissao(2).Enabled = True
                    optEmissao(2).Value = True
            End Select

        End If

        Me.MousePointer = System.Windows.Forms.MouseButtons.None

    End Sub

    Private Sub PL1_TrapError(Tipo As Short, CodErro As Integer, Descricao As String, OndeOcorreu As String) Handles PL1.TrapError

        Dim lErrNo As Integer

        ' The pick-list error goes to the shared error handler with a "Picklist" label; afterwards
        ' the cursor is restored the same way as after a normal pick.
        lErrNo = CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")

        Me.MousePointer = System.Windows.Forms.MouseButtons.None

    End Sub

    ''' <summary>
    ''' Validates the rubric code, builds the selection formula from the scope and filter options,
    ''' sets formulas 0 to 6, chooses the export destination, then runs the report. Every path ends
    ''' at Teste_Saida.
    ''' </summary>
    Private Sub sImprime()

        Dim xTitulo01 As String

        Dim xCodChave As String
        Dim xWhere As String

        Dim sWhere As String

        On Error GoTo Erro_Imprime_Click

        Dim Idx, choice As Short

        xCodChave = ""
        xTitulo01 = ""
        xWhere = ""

        'Cursor em Espera
        ' ----------------
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        'Verifica se informou o cod de rubrica
        ' -------------------------------------
        If Val(txtCodRubFix.Text) = 0 Then
            Call CR77Lib.oErr.CR_Msg(48, 16, "Crítica")
            GoTo Teste_Saida
        End If

        'Carrega Nome do Relatorio
        ' ------------------------
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        'Loga no servidor
        ' ---------------
        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        ' The rubric code is inserted unquoted, e.g. 105 gives "{RUBRICA_FIXA.rfxCodigoRubrica} =
        ' 105".
        xWhere = "{RUBRICA_FIXA.rfxCodigoRubrica} = " & txtCodRubFix.Text

        If optAbrangencia(0).Value = False Then
            xWhere = xWhere & " AND {RUBRICA_FIXA.rfxCriCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
        End If

        ' choice becomes the index of the first checked scope option; it stays 0 when none is
        ' checked, so no branch or lotação filter is added.
        Dim qtdEmissao = optEmissao.Count - 1
        For Idx = 0 To qtdEmissao
            If optEmissao(Idx).Value Then
                choice = Idx
                Exit For
            End If
        Next

        Select Case choice
            Case 1 ' Filial
                ' Filters on the ItemData of the branch selected in cbFilial, unquoted.
                xWhere = xWhere & " AND {RUBRICA_FIXA.rfxCriNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
            Case 2 ' Lotacao
                xWhere = xWhere & " AND {PESSOA_FUNC.pfuCodLotacao} = " & sCodLotacao
        End Select

        'Demitidos
        If chkOpcGera(0).Value = System.Windows.Forms.CheckState.Checked Then
            xWhere = xWhere & " AND {MATRICULA_EXTERNA.mteUltSituacao}<>" & "'3'"
        End If

        'Rubricas Pendentes
        If chkOpcGera(1).Value = System.Windows.Forms.CheckState.Checked Then
            ' Keeps only rows whose rfxNroVezes differs from rfxContDesc.
            xWhere = xWhere & " AND {RUBRICA_FIXA.rfxNroVezes} <> " &
                    "{RUBRICA_FIXA.rfxContDesc}"
        End If

        ' The restriction text is appended with no connector added here, so it is used exactly as
        ' returned.
        sWhere = CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa,
                                               "{RUBRICA_FIXA.rfxCriNroFilial}",
                                               "{PESSOA_FUNC.pfuCodLotacao}",
                                               CR77Lib.oModObj.CR_TipoRestricao)
        xWhere = xWhere & sWhere

        Report1.SelectionFormula = xWhere

        xTitulo01 = "Relatório de Rubrica Fixa por Colaborador"
        ' Each formula has its own index 0 to 6, and each index is set once per print.
        Report1.SetFormula("Titulo01 = '" & xTitulo01 & "'", 0)
        Report1.SetFormula("Titulo02 = '" & txtCodRubFix.Text & " - " & Label3.Caption & "'", 1)

        'Tipo de Quebra
        '----------------
        Dim qtdQbr = optQbr.Count - 1
        For Idx = 0 To qtdQbr
            If optQbr(Idx).Value Then
                choice = Idx
                Exit For
            End If
        Next
        Select Case choice
            Case 0 'Empresa
                Report1.SetFormula("OptQbr = 0", 2)
            Case 1  ' Filial
                Report1.SetFormula("OptQbr = 1", 2)
            Case 2 ' Lotação
                Report1.SetFormula("OptQbr = 2", 2)
        End Select

        'Ordem de listagem
        '------------------------------------
        If OptOrdem(0).Value = True Then
            Report1.SetFormula("OptOrdem = 0", 3)
        Else
            Report1.SetFormula("OptOrdem = 1", 3)
        End If

        ' The CheckState value is written as a number: Unchecked gives 0 and Checked gives 1, e.g.
        ' "NovPagLotacao = 1".
        Report1.SetFormula("NovPagLotacao = " & chkOpcaoRel(1).Value, 4)

        Report1.SetFormula("OptExportar = " & chkOpcaoRel(0).Value, 5)

        'Valor de rubrica
        '------------------------------------
        If optValor(0).Value = True Then
            Report1.SetFormula("OptValor = 0", 6)
        Else
            Report1.SetFormula("OptValor = 1", 6)
        End If

        'Opção de Exportação
        '-------------------
        If chkOpcaoRel(0).Value = System.Windows.Forms.CheckState.Checked Then
            ' Export sends output to rrrfxc_o.txt in the temp directory. Without export the
            ' destination is left as already configured.
            Report1.Destination = CRRelMgr80.crExpDestinationType.crExpDestinationFile
            Report1.PrintFileName = CR77LibLogin.HSIS.DiretorioTemp & "rrrfxc_o.txt"

            Report1.PrintFileType = 2
        End If

        'Especifica o nome do arquivo
        ' ----------------------------
        Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrfxc_o.rpt", True, 0)

        'Executa o Relatório
        ' -------------------
        If (Report1.Action(1) = False) Then
            Dim op As Short = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

' This is the common exit for a failed check, a finished run and the error handler, so the cursor
' is always reset.
Teste_Saida:

        Me.MousePointer = System.Windows.Forms.MouseButtons.None

        Exit Sub

Erro_Imprime_Click:

        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)

        ' Resume clears the error and jumps to the common exit so the cursor is restored.
        Resume Teste_Saida

    End Sub

End Class
