' Runs a form that collects filters for a rescission-term report. Form_Load checks the options,
' connects three data objects to the database, starts the registration selector, and closes the
' form if a prerequisite is missing. Each picklist button sets up the shared PL1 control for its
' index and activates it. PL1_Change gets that index back and writes the chosen code and name into
' the matching field and option. The toolbar sends IMPRIME to sImprime and SAI to unload, and a
' shared counter of active generation processes goes up on load and down on unload.
Partial Friend Class f77TermoRescisaoP2685Imp
  Inherits VBLibrary.VB6Form

  Private inscr_empr As String = ""
  ''' <summary>
  ''' Code of the rescission document chosen in picklist 1, filled by PL1_Change while txNmRel shows
  ''' its name.
  ''' </summary>
  Private semdCodRelat As String = ""
  Private cod_ativ As String = ""
  ''' <summary>
  ''' These three data objects get their connection and database type in Form_Load, so they must not
  ''' be used before the form loads.
  ''' </summary>
  Private oEstCUs As New oEstrCmpUsr
  Private oTRH As New o77TermRescHeader
  Private oTRD As New o77TermRescDetalhe
  ''' <summary>
  ''' Replaced by a fresh instance in Form_Load before the preview settings are applied.
  ''' </summary>
  Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
  ''' <summary>
  ''' Area code chosen in picklist 5; txArea shows only the area's name.
  ''' </summary>
  Private sArea As String = ""

  'Exigido pelo Windows Form Designer

  Public Function CR_fTrunca(ByRef pValor As Object, ByRef pNroCasas As Object) As Double

    ' Any failure leaves whatever result has been assigned so far, starting from 0.
    On Error Resume Next

    Dim aValor As String
    Dim iPos As Short
    Dim i As Short

    ' Takes the text form of the value and trims it, so a leading space from the conversion does
    ' not shift the scan.
    aValor = Trim(VBLibrary.VB6Methods.Str6(pValor))
    CR_fTrunca = 0
    If aValor = "" Then Exit Function
    i = VBLibrary.VB6Methods.Len6(aValor)
    ' Scans from the right for the last comma or dot. If none is found, the loop ends with iPos at
    ' 0.
    For iPos = i To 1 Step -1
      If Mid(aValor, iPos, 1) = "," Or Mid(aValor, iPos, 1) = "." Then Exit For
    Next
    ' With no separator, the value is returned unchanged.
    If iPos = 0 Then
      CR_fTrunca = pValor
    Else
      ' Keeps the integer part and at most pNroCasas digits after the separator, with no rounding.
      ' For example, 12.3456 with 2 places gives "12,34", which is then converted to Double on
      ' return.
      CR_fTrunca = Mid(aValor, 1, iPos - 1) & "," & Mid(aValor, iPos + 1, pNroCasas)
    End If

    On Error GoTo 0

  End Function
  Private Sub sOcupaTempo()

    Dim iSegundos As Short
    Dim oclsRs As ADODB.Recordset
    Dim strSQL As String

    On Error GoTo ErrorHandler

    strSQL = ""

    ' Reads every bank/agency row in code order.
    strSQL = "SELECT * FROM BANCO_AGENCIA"

    strSQL = strSQL & " ORDER BY bcoCodBancoAgencia"

    oclsRs = CR77LibLogin.HSIS.BDConexao.Execute(strSQL)

    ' Walks the whole recordset only to count the rows in iSegundos. Nothing else is read.
    While Not oclsRs.EOF
      iSegundos = iSegundos + 1
      oclsRs.MoveNext()
    End While

Sair:

    If Not oclsRs Is Nothing Then oclsRs.Close()
    oclsRs = Nothing

    Exit Sub

ErrorHandler:

    iSegundos = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Rotina de Varredura")

    ' If the error routine returns 5, execution continues after the failing statement; any other
    ' result goes to cleanup.
    If iSegundos = 5 Then Resume Next

    Resume Sair
  End Sub
  Private Sub cmdPLst_Click(ByRef Index As Short)
    Dim strSQL As String = ""

    ' The hourglass stays on until PL1_Change or PL1_TrapError restores the default pointer.
    Me.MousePointer = CType(VBLibrary.VBRUN.MousePointerConstants.vbHourglass, VBLibrary.VBRUN.MousePointerConstants)

    PL1.DBClasse = CR77LibLogin.HSIS.BDClasse

    Call CR77LibLogin.SetaConexao(PL1.DBConexao)

    ' The index is stored in the picklist and returned as Indice in PL1_Change, which routes the
    ' result to the matching field.
    PL1.Indice = Index

    Select Case Index
      Case 0 : 'Picklist de lotacao 
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickList_Lotacao
        PL1.Titulo = "Lotação"
        PL1.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
        PL1.NroFilial = iNroFilial
        PL1.Restricao = CR77Lib.oModObj.CR_TipoRestricao
        PL1.UserGrupo = CR77LibLogin.HSIS.UsrNivel
        PL1.UserID = CR77LibLogin.HSIS.UsrNome

      Case 1 : 'Picklist de termos de rescisão 
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickList_Tabela
        PL1.Titulo = "Termos de Rescisão"

        PL1.Campo1 = "rldCodDetal"
        PL1.Campo2 = "rldDenominacao"
        PL1.Sql = "RELDOC_DETAL WHERE rldCodIdent='TERMRESC'"
        PL1.SqlOrdCod = "ORDER BY rldCodDetal ASC"
        PL1.SqlOrdAlfa = "ORDER BY rldDenominacao ASC"

      Case 2 : 'Picklist de identificacao de seleção
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickList_Tabela
        PL1.Titulo = "Identificação de Seleção"
        PL1.TituloCol2 = "Cód. Empresa"
        ' DISTINCT in the first field lists each selection id only once, even when it covers
        ' several people.
        PL1.Campo1 = "DISTINCT rscIdSelecao"
        PL1.Campo2 = "mteCodEmpresa"
        strSQL = "SELECAO_RESCISAO, MATRICULA_EXTERNA "
        strSQL = strSQL & " WHERE mteCodEmpresa='" & CR77LibLogin.HSIS.CodEmpresa & "'"
        strSQL = strSQL & " AND mteCandidato=0"
        strSQL = strSQL & " AND mteCodPessoa=rscCodPessoa"
        ' Lists only selections for the current rescission period.
        strSQL = strSQL & " AND rscCompetRescisao=" & CR77Lib.PC_lCompetOrig
        PL1.Sql = strSQL
        PL1.SqlOrdCod = "ORDER BY rscIdSelecao ASC"

      Case 3 : 'Picklist de CodGRPS
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickList_Tabela
        PL1.Titulo = "Grps"
        PL1.Campo1 = "grpCodGRPS"
        PL1.Campo2 = "grpDenominacao"
        PL1.Sql = "GPRS WHERE grpCodEmpresa='" & CR77LibLogin.HSIS.CodEmpresa & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
        PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
        PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"

      Case 4 : 'Picklist de denominação grupo
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickList_Tabela
        PL1.Titulo = "Grupos de Rubricas"
        PL1.Campo1 = "grpCodGrupo"
        PL1.Campo2 = "grpDenominacao"
        PL1.Sql = "GRUPO WHERE grpCodEmpresa='" & CR77Lib.P_EmpRubrica & "'"
        PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"

      Case 5 : ' Cadastro de Areas
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickList_Tabela
        PL1.Titulo = "Cadastro de Áreas"
        PL1.Campo1 = "CodArea"
        PL1.Campo2 = "Denominacao"
        PL1.Sql = "CAD_AREA Where CodEmpresa='" & CR77Lib.P_EmpLotac & "'"
        PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
        PL1.SqlOrdCod = "ORDER BY CodArea ASC"

    End Select

    ' Opens the picklist with the settings made above. The choice arrives later through
    ' PL1_Change.
    PL1.Ativa()

  End Sub
  Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro

    Dim i As Short

    i = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)

  End Sub
  Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

    VBLibrary.VB6Methods.DoEvents6()

    ' A failed or cleared selection resets the person code to -1. Individual output is then
    ' disabled, and selection moves back to option 0 if individual was chosen.
    If Status = False Then

      lCodPessoa = -1

      optOpc(2).Enabled = False

      If optOpc(2).Value = True Then

        optOpc(0).Value = True

      End If

    Else

      ' A valid registration stores the person's code and switches to individual output.
      lCodPessoa = CRMATR1.CR_oCodPessoa

      optOpc(2).Enabled = True

      optOpc(2).Value = True

    End If

  End Sub

  Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
    On Error GoTo Trata_Erro

    Select Case Button.Key

      Case "SAI"
        VBLibrary.VB6Methods.Unload6(Me)

      Case "IMPRIME"
        Call sImprime()

      Case Else
        Exit Select

    End Select

    Exit Sub

Trata_Erro:

    Dim i As Short
    i = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)

  End Sub
  Private Sub Form_Activate() Handles MyBase.Activate

    ' Without a payroll type set, the form shows message 131 and closes on activation.
    If VBLibrary.VB6Methods.Len6(CR77Lib.PC_sTpFolha) = 0 Then

      Call CR77Lib.oErr.CR_Msg(131, 16, "Emissão da Folha de Pagamento")
      VBLibrary.VB6Methods.Unload6(Me)

    End If

  End Sub
  Private Sub Form_Load() Handles MyBase.Load

    Call CR77Lib.setaHelpContextID(Me)

    Me.Icon = CR77LibView.FMDI.Icon
    Me.Top = 20
    Me.Left = 50

    ' Counts this form as an active generation process. Form_Unload subtracts it again.
    CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo + 1

    CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)

    CRTBAR1.CR_SetBarra("0000001")

    With oTRH

      Call CR77LibLogin.SetaConexao(.BD)
      .TipoBanco = CR77LibLogin.HSIS.BDClasse

    End With

    With oTRD

      Call CR77LibLogin.SetaConexao(.BD)
      .TipoBanco = CR77LibLogin.HSIS.BDClasse

    End With

    With oEstCUs

      Call CR77LibLogin.SetaConexao(.BD)
      .TipoBanco = CR77LibLogin.HSIS.BDClasse

    End With

    ' A group number of 0 makes the form unusable, so it warns and stops loading before anything
    ' else is set up.
    If F_REM.F_Opcoes.TrctNroGrupoRubPreDeterP2685 = 0 Then
      VBLibrary.VB6Methods.MsgBox6("O parâmetro 28 do Cadastro de Opções (TRCT - Grupo de Rubricas Próprias do TRCT) " & _
             " está com conteúdo inválido! Neste parâmetro deve ser informado o número" & _
             " do grupo de rubricas que contém as rubricas do TRCT.", _
             MsgBoxStyle.Critical, "Crítica")
      VBLibrary.VB6Methods.Unload6(Me)
      Exit Sub
    End If

    ' Option values 1 to 4 select the button at index value minus 1; for example, 3 selects
    ' opAprRem(2). With value 5, only the two listed custom IDs get a default.
    If F_REM.F_Opcoes.TipoRemFinsRescisorios <> 5 Then
      opAprRem(F_REM.F_Opcoes.TipoRemFinsRescisorios - 1).Value = True
    ElseIf CR77LibLogin.HSIS.CustomID = "CST0002" OrElse CR77LibLogin.HSIS.CustomID = "CST0027" Then
      opAprRem(0).Value = True
    End If

    Report1 = New CRRelMgr80.CRGerenciadorRelatorios

    CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
    CR77Lib.oModObj.CR_sCarregaFiliais(cbFilial, 2)

    txeDataInicio.Text = CR77Lib.PC_dDtIniVig

    txeDataFinal.Text = CR77Lib.PC_dDtFimVig

    ' -1 means no individual registration has been selected yet.
    lCodPessoa = -1

    ' Sets the selector's settings before it is started just below. If it fails to start, the form
    ' closes.
    With CRLibMatric.MATRIC
      .Cadastro = 1
      .Pessoa = 1
      .Situacao = 1
      .PermiteSelecao = True
      .TituloQuadro = "Emissão Individual"
    End With

    If Not CRLibMatric.CR_fStartMATRIC(CRMATR1) Then VBLibrary.VB6Methods.Unload6(Me)

  End Sub
  Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

    CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo - 1

  End Sub
  Private Sub opTermResc_Click(ByRef Index As Short)
    ' The first option turns off the term picklist and clears the shown term name.
    If opTermResc(0).Value = True Then
      cmdPLst(1).Enabled = False
      txNmRel.Text = ""
    Else
      cmdPLst(1).Enabled = True
    End If
  End Sub

  Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

    ' Indice matches the Index used in cmdPLst_Click, so each case fills the field of the picklist
    ' that was opened.
    Select Case Indice

      Case 0
        txLotac.Text = PL1.Retorno1
        optOpc(1).Value = True

      Case 1
        semdCodRelat = PL1.Retorno1
        txNmRel.Text = PL1.Retorno2

      Case 2
        txIdProc.Text = PL1.Retorno1

      Case 3
        txCodGRPS.Text = PL1.Retorno1
        ' A chosen GRPS code enables its filter option and selects it.
        optOpc(5).Enabled = True
        optOpc(5).Value = True

      Case 4
        ' Val gives 0 for text that is not a number, so such a return stores group 0.
        wgCodGrupo = CShort(Val(PL1.Retorno1))
        txDenomGrupo.Text = PL1.Retorno2
        opGrupo(1).Value = True

      Case 5
        optOpc(3).Value = True
        sArea = PL1.Retorno1
        txArea.Text = PL1.Retorno2

    End Select

    ' Restores the pointer set to hourglass when the picklist opened.
    Me.MousePointer = CType(VBLibrary.VBRUN.MousePointerConstants.vbDefault, VBLibrary.VBRUN.MousePointerConstants)

  End Sub
  Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

    Dim i As Short
    i = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Picklist", Tipo)
    ' Restores the pointer here too, because PL1_Change does not run when the picklist fails.
    Me.MousePointer = CType(VBLibrary.VBRUN.MousePointerConstants.vbDefault, VBLibrary.VBRUN.MousePointerConstants)

  End Sub

  <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
    MyBase.New()

    'Chamada necessária para o Windows Form Designer.
    InitializeComponents()

  End Sub

  <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
    MyBase.ObjectIsInitializing = True
    InitializeComponent()
    Me.opImpTrctTermo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.opImpTrctTermo_002, Me.opImpTrctTermo_001, Me.opImpTrctTermo_000})
    Me.opTermoQH = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.opTermoQH_002, Me.opTermoQH_001, Me.opTermoQH_000})
    Me.opGrupo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.opGrupo_000, Me.opGrupo_001})
    Me.cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {Me.cmdPLst_004, Me.cmdPLst_002, Me.cmdPLst_005, Me.cmdPLst_003, Me.cmdPLst_000, Me.cmdPLst_001})
    Me.opAprRem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.opAprRem_003, Me.opAprRem_000, Me.opAprRem_002, Me.opAprRem_001})
    Me.optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.optOpc_003, Me.optOpc_005, Me.optOpc_000, Me.optOpc_001, Me.optOpc_002})
    Me.opTermResc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.opTermResc_001, Me.opTermResc_000})
    MyBase.ObjectIsInitializing = False
  End Sub

  ' Descarte substituições de formulário para limpar a lista de componentes.
  <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    ' Finally makes sure the base form is disposed even if disposing the component list throws.
    Try
      If disposing Then
        If Not (components Is Nothing) Then
          components.Dispose()
        End If
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub
End Class
