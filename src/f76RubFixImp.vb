' Form that prints the Fixed Rubrics report. Clicking the toolbar's IMPRIME button calls sImprime,
' which logs on to the report server, builds a selection formula from whichever option button is
' chosen, and runs the report. Option 0 covers every rubric of the company. Option 1 covers only
' the rubric code typed in f76RubFixGuia. Form_Load disables option 1 when that code is not
' numeric.
Imports CRCldar80.Calendario
Imports Lantalia.ControleEvento
Imports CRToolBar80.Toolbar

Partial Class f76RubFixImp

  Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
  ''' <summary>
  ''' Built in InitializeComponents from optOpc_000 and optOpc_001, so index 0 is the all-rubrics
  ''' choice and index 1 is the single-rubric choice.
  ''' </summary>
  Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

  ' Imprime relatório de Rubricas Fixas
  Private Sub sImprime()
    On Error GoTo Trata_Erro

    Dim vSelectFormula As String = ""

    Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

    Me.Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

    ' CRIA A FORMULA DO SELECT
    If optOpc(0).Value Then
      ' A three-space code or a null accepts rubrics with no lotação or cargo company, so those
      ' rubrics are not dropped by the join.
      vSelectFormula = "{RUBRICA_FIXA.rfxCodEmpresa} = '" & P_EmpRubrica & "' and " & "({LOTACAO.lotCodEmpresa} in ['   ', '" & P_EmpLotac & "'] OR IsNull({LOTACAO.lotCodEmpresa})) AND " & "({CES_CARGO.CodEmpresa} in ['   ', '" & P_EmpCargo & "'] OR IsNull({CES_CARGO.CodEmpresa}))"
      vSelectFormula = vSelectFormula & " AND {RUBRICA_FIXA.rfxCriCodEmpresa} IN ['000', '" & HSIS.CodEmpresa & "']"
    Else
      ' Val drops trailing text and gives 0 for non-numeric text, so a code of "015" enters the
      ' formula unquoted as 15.
      vSelectFormula = "{RUBRICA_FIXA.rfxCodEmpresa} = '" & P_EmpRubrica & "' and " & "{RUBRICA_FIXA.rfxCodigoRubrica} = " & Val(f76RubFixGuia.txCodRub.Text) & " and " & "({LOTACAO.lotCodEmpresa} in ['   ', '" & P_EmpLotac & "'] OR IsNull({LOTACAO.lotCodEmpresa})) and " & "({CES_CARGO.CodEmpresa} in ['   ', '" & P_EmpCargo & "'] OR IsNull({CES_CARGO.CodEmpresa}))"
      vSelectFormula = vSelectFormula & " AND {RUBRICA_FIXA.rfxCriCodEmpresa} IN ['000', '" & HSIS.CodEmpresa & "']"
    End If

    Me.Report1.SelectionFormula = vSelectFormula
    Me.Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 1)
    Me.Report1.ReportFileName = CR_f76MontaNomeExterno("rrrbfx", False, 0)

    ' Action(1) reports failure through its return value, so the manager's own error code and
    ' message are shown here instead of going through Trata_Erro.
    If Not (Me.Report1.Action(1)) Then oErr.CR_ExibeErros(Me.Report1.CodErro, Me.Report1.MsgErro, 16, "Impressão", 0)

Sai:
    Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    Exit Sub

Trata_Erro:
    oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
    ' Resuming at Sai clears the error and still restores the cursor.
    Resume Sai

  End Sub

  Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
    On Error GoTo Trata_Erro

    Select Case Button.Key

      Case "SAI"
        VBLibrary.VB6Methods.Unload6(Me)

      Case "IMPRIME"
        ' Escolheu uma opção de imprimir
        sImprime()
    End Select

Sai:
    Exit Sub

Trata_Erro:
    oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
    GoTo Sai

  End Sub

  Private Sub Form_Load() Handles MyBase.Load
    Call setaHelpContextID(Me)
    Call CR_s76CenterForm(Me)

    Call CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
    Call CRTBAR1.CR_SetBarra("0000001")

    ' Creates a new report manager before its preview dimensions are set.
    Report1 = New CRRelMgr80.CRGerenciadorRelatorios
    Call CR_s77SetRPreviewDim(Me.Report1, "Rubricas Fixas")

    ' Se a Rubrica Corrente não estiver preenchida, desabilita a 2o. opção
    If Not VBLibrary.VB6Methods.IsNumeric6(f76RubFixGuia.txCodRub.Text) Then
      ' Without a numeric rubric code the single-rubric formula has nothing to filter on, so
      ' option 0 is forced instead.
      optOpc(1).Value = False
      optOpc(1).Enabled = False
      optOpc(0).Value = True
    End If

  End Sub

  Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    On Error Resume Next

  End Sub

  <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponents()

  End Sub

  <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
    Me.ObjectIsInitializing = True
    InitializeComponent()
    Me.optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_000, optOpc_001})
    Me.ObjectIsInitializing = False
  End Sub

End Class
