' Prints a report filtered by person types picked in lstTpPes, by an optional branch and by an
' optional lotação. Form_Load fills the type list and the branch combo and selects option 1.
' cbFilial_Click keeps iNroFilial in step with the combo, and the picklist PL1 fills sLotac
' through PL1_Change. sImprime reads iNroFilial, sLotac and the list's selected items, builds a
' selection formula for Report1 and runs it.
Imports ADODB
Imports CRRelMgr80
Imports VBLibrary

Partial Friend Class f76MovPlanilhaLancam
	Inherits VB6Form

    ''' <summary>
    ''' Code of the lotação returned by PL1; empty means none chosen. Option 2 cannot print while it
    ''' is empty, and optOpc_Click and a failed access check in PL1_Change reset it to empty.
    ''' </summary>
    Dim sLotac As String = ""
    ' --------------------------------------------------------------------------------
    ' Variáveis Locais
    ' --------------------------------------------------------------------------------
    Dim iNroFilial As Short
    ''' <summary>
    ''' Codes of the selected person types, stored from index 1 upward by sImprime, so index 0 is
    ''' never filled.
    ''' </summary>
    Dim vtTpPess() As String
	
    Dim Report1 As CRGerenciadorRelatorios = New CRGerenciadorRelatorios

    Public optOpc As VB6ControlArray(Of VB6OptionButton)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        optOpc = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optOpc_002, optOpc_001, optOpc_000})
        Me.ObjectIsInitializing = False
    End Sub

    Private Sub sCarregaTpPess(ByRef pCbTpPess As VB6ListBox, ByRef pModo As Short)
        ' -------------------------------------------------------------------------------
        ' *** CarregaTpPess()
        ' -------------------------------------------------------------------------------
        ' Carrega Tipo de Pessoa em uma combo box
        ' -------------------------------------------------------------------------------
        ' Parametros Formais
        ' pCbTpPess = Combo Box que será carregada
        ' pModo = se contém Todos. (Valores possíveis: vazio ou 0 ou 1)
        '         Se for 0 a primeira ocorrencia será 'TODOS'
        ' -------------------------------------------------------------------------------
        ' Versao     Data       Observacao
        ' 7.00.00  06/01/2002   Alteração do componente que carrega a combo
        '         - Antes o componente da combo visual era carregado
        '           com ocorrências do BD Visual.
        '         - Agora os dados são obtidos purinarymente do BD RH
        ' -------------------------------------------------------------------------------

        Dim vSql As String
        Dim rsRHTpPess As Recordset
        Dim iCtr As Short
        Dim iPos As Short


        vSql = ""

        ' Errors are ignored, so a failed Execute leaves rsRHTpPess as Nothing, and the check
        ' below ends the load quietly.
        On Error Resume Next
        Select Case pModo
            Case 0, 1
                vSql = "SELECT * FROM TIPO_PESSOA WHERE tppTipoFisJur = 1"
            Case 2, 3
                vSql = "SELECT * FROM " & "TIPO_PESSOA"
            Case 4, 5
                vSql = "SELECT * FROM TIPO_PESSOA WHERE tppTipoFisJur = 1 and tppPesFisCadastro = 1"

        End Select

        rsRHTpPess = HSIS.BDConexao.Execute(vSql)
        If rsRHTpPess Is Nothing Then Exit Sub
        If Not rsRHTpPess.EOF Then
            If (pModo = 1) Or (pModo = 3) Or (pModo = 5) Then
                pCbTpPess.AddItem("TODOS")
            End If
            iCtr = 0
            iPos = 0
            While Not rsRHTpPess.EOF
                If Trim(rsRHTpPess.Fields("tppCodTipoPessoa").Value) = PC_sTipoPessoa Then iPos = iCtr
                ' Items read "code-denomination", and sImprime takes the text before the first
                ' hyphen back as the code.
                pCbTpPess.AddItem(rsRHTpPess.Fields("tppCodTipoPessoa").Value & "-" & rsRHTpPess.Fields("tppDenominacao").Value)
                iCtr = iCtr + 1
                rsRHTpPess.MoveNext()
            End While
            ' If no row matches PC_sTipoPessoa, iPos stays 0 and the first item is selected.
            pCbTpPess.ListIndex = iPos
        End If
        If rsRHTpPess IsNot Nothing Then rsRHTpPess.Close()
        rsRHTpPess = Nothing

    End Sub

    Private Sub cbFilial_Click() Handles cbFilial.Click
        If cbFilial.ListIndex = -1 Then
            iNroFilial = -1
        Else
            iNroFilial = cbFilial.ItemData(cbFilial.ListIndex)
        End If
    End Sub

    Private Sub cmdDesmTodos_Click() Handles cmdDesmTodos.Click
        Dim I As Short

        For I = 0 To lstTpPes.ListCount - 1
            lstTpPes.Selected(I) = False
        Next I

    End Sub

    Private Sub sImprime()
        ' -------------------------------------------------------------------------------
        ' Versao      Data       Observacao
        ' 7.00.00   06/01/2002   Alteração do componente que carrega a combo
        '           - Antes o componente da combo visual era carregado
        '             com ocorrências do BD Visual.
        '           - Agora os dados são obtidos purinarymente do BD RH
        ' 8.00.10   05/06/2002   Amarração da Impressão de relacao de movimento
        '                        com as configuraçoes da impressao de lancamentoS
        '                        Movimento / Movimentos / Configura Impressão / Lancamentos
        '           05/06/2002   Acesso ao NRO FILIAL
        ' -------------------------------------------------------------------------------

        Dim vTp As String
        Dim I As Short
        Dim J As Short
        Dim vTZ As Short

        'niciador com os formais do form
        Dim sSql As String
        Dim iFilial As String

        sSql = ""
        iFilial = ""

        On Error GoTo Form_Error
        ' Restricting by lotação needs one chosen first, so focus goes back to the picklist
        ' button.
        If optOpc(2).Value And sLotac = "" Then
            Call oErr.CR_Msg(450, 16, "Crítica")
            cmdPlist.SetFocus()
            Exit Sub
        End If

        vTZ = 0
        ' Sized to ListCount so that selecting every item still fits from index 1. For example,
        ' with "01-A" and "02-B" selected, vTZ ends at 2, vtTpPess(1) is "01" and vtTpPess(2) is
        ' "02".
        ReDim vtTpPess(lstTpPes.ListCount)
        For I = 0 To lstTpPes.ListCount - 1
            If lstTpPes.Selected(I) Then
                vTp = lstTpPes.List(I)
                J = InStr(vTp, "-")
                ' An item with no hyphen makes J zero, and Left with length -1 raises an error
                ' that Form_Error handles.
                vTp = Strings.Left(vTp, J - 1)
                vTZ = vTZ + 1
                vtTpPess(vTZ) = vTp
            End If
        Next I


        ' With no type selected, only a message is shown and no report is run.
        If vTZ = 0 Then
            Call oErr.CR_Msg(264, 16, "Crítica")
            Exit Sub
        End If

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        'monta formula de selecao
        'inclui a empresa no processo de formula de selecao
        sSql = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & HSIS.CodEmpresa & "' and " & "{MATRICULA_EXTERNA.mteCandidato} = 0  " & "and {LOTACAO.lotCodEmpresa} in ['" & P_EmpLotac & "', '']"

        ' Option 1 adds the branch and option 2 adds the branch and lotação. Option 0 keeps only
        ' the company clauses. With branch 3 and lotação "A1", option 2 appends " and
        ' {MATRICULA_EXTERNA.mteNroFilial} = 3 and {PESSOA_FUNC.pfuCodLotacao} = 'A1'".
        If optOpc(1).Value Then
            sSql = sSql & " and {MATRICULA_EXTERNA.mteNroFilial} = " & CStr(iNroFilial)
        ElseIf optOpc(2).Value Then
            sSql = sSql & " and {MATRICULA_EXTERNA.mteNroFilial} = " & CStr(iNroFilial) & " and {PESSOA_FUNC.pfuCodLotacao} = '" & sLotac & "'"
        End If

        ' Builds one in-list from the saved codes. Codes "01" and "02" give " AND
        ' {PESSOA_PESS.pesTipoPessoa} in ['01', '02'", and the bracket is closed below.
        For I = 1 To vTZ
            If I = 1 Then
                sSql = sSql & " AND {PESSOA_PESS.pesTipoPessoa} in ['" & vtTpPess(I) & "'"
            Else
                sSql = sSql & ", '" & vtTpPess(I) & "'"
            End If
        Next

        ' Always true here, because vTZ = 0 already left the method above.
        If vTZ > 0 Then
            sSql = sSql & "]"
        End If

        ' The restriction text for the user's access type is appended exactly as returned.
        iFilial = CR_GetSqlRelRestricao(HSIS.CodEmpresa, "{MATRICULA_EXTERNA.mteNroFilial}", "{PESSOA_FUNC.pfuCodLotacao}", oModObj.CR_TipoRestricao)
        sSql = sSql & iFilial

        Report1.SelectionFormula = sSql
        Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'")
        Report1.ReportFileName = CR_f76MontaNomeExterno("rrpllc", False)

        ' A false return from Action(1) means the report failed, and the report's own code and
        ' message are shown.
        If Not Report1.Action(1) Then
            Call oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão")
        End If

Form_Exit:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

' Any runtime error in the method lands here and then resumes at Form_Exit, so the mouse pointer
' is always reset.
Form_Error:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão")
        Resume Form_Exit

    End Sub

    ''' <summary>
    ''' Sets up PL1 to list lotações, using I_iNroFilial rather than this form's iNroFilial. The
    ''' choice arrives in PL1_Change, which restores the pointer set here, or PL1_TrapError does so
    ''' on error.
    ''' </summary>
    Private Sub cmdPlist_Click() Handles cmdPlist.Click

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        'DB Access (adSQL Server)
        PL1.DBClasse = HSIS.BDClasse
        Call SetaConexao(PL1.DBConexao)

        PL1.Tipo = CType(3, CRPLst80.crEnumTipoPickList)
        PL1.Titulo = "Lotação"
        PL1.CodEmpresa = HSIS.CodEmpresa
        PL1.NroFilial = I_iNroFilial
        PL1.Restricao = oModObj.CR_TipoRestricao
        PL1.UserGrupo = HSIS.UsrNivel
        PL1.UserID = HSIS.UsrNome

        PL1.Ativa()

    End Sub

    Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
        Dim I As Short

        For I = 0 To lstTpPes.ListCount - 1
            lstTpPes.Selected(I) = True
        Next I
    End Sub

    Private Sub cmdTelaOK_Click()
        VB6Methods.Unload6(Me)
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error Resume Next
        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
            Case "IMPRIME" ' Impressão
                Call sImprime()
        End Select
    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        Call setaHelpContextID(Me)

        Me.Top = 150
        Me.Left = 2000

        CRTBAR1.CR_MostraTitulo((HSIS.MostraTituloTBar))
        CRTBAR1.CR_SetBarra("0000001") ' Versao com toolbar padrao da CR

        ' MOD_ND Alterado em 06/02/2004
        sCarregaTpPess(lstTpPes, 2)
        ' iNroFilial keeps its default until cbFilial_Click fires.
        Call oModObj.CR_sCarregaFiliais(cbFilial, 2)

        Report1 = New CRGerenciadorRelatorios
        Call CR_s77SetRPreviewDim(Report1, Me.Caption)

        ' Starts in option 1, which restricts by branch.
        optOpc(1).Value = True

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        'Esvazia a variável vetor dinâmica
        On Error Resume Next
        VB6ArrayMethods.Erase6(vtTpPess)
    End Sub

    ''' <summary>
    ''' Any option change discards the chosen lotação. The picklist button is enabled only while
    ''' option 2 is set.
    ''' </summary>
    Private Sub optOpc_Click(ByRef Index As Short)
        cmdPlist.Enabled = False
        txNomeLotacao.Text = ""
        sLotac = ""

        If optOpc(2).Value Then cmdPlist.Enabled = True

    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        If Status = True Then
            sLotac = CStr(PL1.Retorno1)
            txNomeLotacao.Text = CStr(PL1.Retorno2)
            ' The access check takes the branch from Val(cbFilial.Text), the leading number of the
            ' combo's text, not from iNroFilial. When access is denied, the selection is undone.
            If CR_GetAcessoLotacao(HSIS.CodEmpresa, Val(cbFilial.Text), sLotac, oModObj.CR_TipoRestricao) = False Then
                Call oErr.CR_Msg(559, 16, "Crítica")
                sLotac = ""
                txNomeLotacao.Text = ""
                Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
                Exit Sub
            End If
            optOpc(2).Enabled = True
        Else
            sLotac = ""
            txNomeLotacao.Text = ""
        End If

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Picklist errors are shown and the pointer set by cmdPlist_Click is restored.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        Call oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub
End Class
