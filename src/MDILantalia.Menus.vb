' Handles the MDI form's menu clicks. Each handler gets the clicked item's index and uses a Select
' Case to open a child form, start an external program, change the session or start a payroll
' calculation. Indices with no Case do nothing. Shared state held elsewhere (HSIS, F_REM, the PC_
' variables, oModObj, oErr) is read as a precondition, and PC_iTipoFlCalc is set before several
' forms open so that they use that payroll type. Most handlers show the hourglass first and
' restore the default pointer on each exit, including their error handlers. Locking the module
' through the File menu disables the other File items until a re-login succeeds.
Option Strict Off
Option Explicit On

Imports VBLibrary
Imports VBLibrary.VBRUN

Partial Friend Class MDILantalia
	Inherits VBLibrary.VB6MdiForm
    '--------------------------------------------------------------------------------------------
    '****** Variáveis de trabalho ******

    Public WithEvents Toolbar As VB6Toolbar
    Public WithEvents picSelEmp As VB6PictureBox
    Public WithEvents stBar_Panel7 As ToolStripStatusLabel

#Region "Menu de Ajuda (stBar_mnuAju)"
    ''' <summary>
    ''' Errors are ignored here, so a failure opening help or the session form leaves no message.
    ''' </summary>
    Private Sub mnuAjuOpc_click(ByRef Index As Short)

        '*** Erro local ***
        On Error Resume Next

        Select Case Index
            Case 0 'Tópicos
                ' Opens the application's help file through the shared help library.
                CR77LibHHelp.CR_s77ObtemAjuda(VisualBasic6_Support.App6.HelpFile)
            Case 2 'Sobre
                ' The company picture box is hidden before the session form opens modally, because
                ' Show(1) blocks until that form closes.
                picSelEmp.Visible = False
                f77InfoSessao.Show(1)
        End Select
    End Sub 'mnuAjuOpc_click
#End Region

#Region "Menu de Arquivo (stBar_mnuArq)"
    'Trata os Cliques do Menu Arquivo
    Private Sub mnuArqOpc_click(ByRef Index As Short)
        Select Case Index
            Case 0 'Ajuste Sit Emp
                ' The hourglass is reset as soon as Show returns, because a non-modal Show returns
                ' right away.
                MousePointer = MousePointerConstants.vbHourglass
                f77AjusteSituacao.Show()
                MousePointer = MousePointerConstants.vbDefault
                Exit Sub
            Case 2 'Seleciona Empresa
                ' A company can be selected only when no child form is open. The picture box is
                ' shown and the status is switched off until a selection is made.
                If Not ActiveForm Is Nothing Then
                    VB6Methods.MsgBox6("Feche todas as telas para selecionar Empresa!", vbCritical, "Seleção")
                Else
                    picSelEmp.Visible = True
                    sSetStatus(False)
                End If
                Exit Sub
            Case 4 'Troca Senha
                ' The login object's connection is cleared and handed to SetaConexao, and class
                ' and connection string are copied from HSIS, all before the password change is
                ' attempted.
                oLogin.CR_BDConexao = Nothing
                With oLogin
                    CR77LibLogin.SetaConexao(.CR_BDConexao)
                    .CR_BDClasse = HSIS.BDClasse
                    .CR_BDCnxStr = HSIS.BDCnxString
                    ' An audit entry is written only when CR_TrocaSenha reports success.
                    If .CR_TrocaSenha(HSIS.UsrNome) Then
                        CR77Lib.oAudit.CR_Registra("Troca de Senha")
                    End If
                End With
                Exit Sub
            Case 5 'Bloqueia/Desbloqueia Módulo
                ' The Tag holds the lock state. "D" takes the lock branch, which sets it to "B".
                ' Any other value takes the unlock branch, which sets it back to "D".
                If mnuArqOpc_005.Tag = "D" Then 'Bloqueia...
                    ' Locking is refused while any form is open. Otherwise the other File items
                    ' and toolbar button 1 are disabled, the status panel shows BLOQUEADO and
                    ' fModuloBloqueado is set.
                    If Not CR77LibView.FMDI.ActiveForm Is Nothing Then
                        VB6Methods.MsgBox6("Feche todas as telas para bloquear o Módulo!", vbCritical, "Seleção")
                    Else
                        sSetStatus(False)
                        mnuArqOpc_000.Enabled = False
                        mnuArqOpc_002.Enabled = False
                        mnuArqOpc_004.Enabled = False
                        mnuArqOpc_006.Enabled = False
                        mnuArqOpc_005.Enabled = True
                        mnuArqOpc_005.Caption = "&Desbloqueia Módulo..."
                        mnuArqOpc_005.Tag = "B"
                        picSelEmp.Visible = False
                        Toolbar.Buttons(1).Enabled = False
                        stBar_Panel7.Text = "BLOQUEADO"
                        fModuloBloqueado = True
                    End If
                Else 'Desbloqueia...
                    ' Unlocking needs a fresh internal login. A missing profile or an empty
                    ' CR_UserID leaves the module locked and the menus unchanged.
                    Dim xPerf As CRLgnMgr80.CRPerfil = oLogin.CR_LoginInterno(HSIS.UsrNome)
                    If (xPerf Is Nothing) OrElse (xPerf.CR_UserID = "") Then
                        Exit Sub
                    End If
                    ' Status is turned on and then off again if the access check fails. The menus
                    ' are re-enabled and the flag cleared in either case.
                    sSetStatus(True)
                    If Not F_REM.F_fVerificaAcesso() Then
                        sSetStatus(False)
                    End If
                    mnuArqOpc_005.Caption = "&Bloqueia Módulo..."
                    mnuArqOpc_005.Tag = "D"
                    mnuArqOpc_000.Enabled = True
                    mnuArqOpc_002.Enabled = True
                    mnuArqOpc_004.Enabled = True
                    mnuArqOpc_006.Enabled = True
                    fModuloBloqueado = False
                    stBar_Panel7.Text = "ATIVO"
                End If
                Exit Sub
            Case 6 'Exibição do Título do Toolbar
                ' Flips the check mark and stores the new state in HSIS, so the options dialog
                ' later starts from it.
                mnuArqOpc_006.Checked = Not mnuArqOpc_006.Checked 'Toggle
                HSIS.MostraTituloTBar = mnuArqOpc_006.Checked
                Exit Sub
            Case 8 'Sair
                Me.Close()
                Exit Sub
        End Select
    End Sub 'mnuArqOpc_Click
#End Region

#Region "Menu de Atividades (stBar_mnuAtiv)"
    ''' <summary>
    ''' Errors are ignored, so a form that fails to load or display gives no message.
    ''' </summary>
    Private Sub mnuativ_Click(ByRef Index As Short)

        '*** Erro local ***
        On Error Resume Next

        Select Case Index
            Case 0 'Controle de Atividades
                ' Each form is loaded explicitly before Exibe is called on it with the same
                ' arguments.
                VB6Methods.Load6(F77CadAtivCtrl)
                F77CadAtivCtrl.Exibe(False, 0)
            Case 1
                VB6Methods.Load6(F77AtivExecuta)
                F77AtivExecuta.Exibe(False, 0)
        End Select
    End Sub 'mnuAtiv_Click
#End Region

#Region "Menu Cadastro (stBar_mnuCad)"
    'Trata os cliques do menu de Cadastros
    Private Sub mnuCadOpc_Click(ByRef Index As Short)
        '*** Erro local ***
        On Error GoTo EH1

        ' Declared before the Select so the error handler can still build the executable path in
        ' its message.
        Dim sExeApp As String = ""
        Dim sParam As String = ""

        VisualBasic6_Support.Screen6.MousePointer = MousePointerConstants.vbHourglass
        picSelEmp.Visible = False

        Select Case Index
            Case 0 'Gerenciador de Layout de Cartões de Ponto
                ' A non-zero result from the first running check only shows message 1056.
                ' Execution continues to the launch step.
                If CR77LibWAPI.CR_f76Executando("Controle PDR V.8.0") <> 0 Then
                    Dim tErro As CRErro80.CRGerenciadorDeErros
                    tErro = CR77Lib.oErr
                    tErro.CR_ExibeErros(1056, "", vbInformation, "Aviso", 1)
                End If

                ' The external program is started only when this second check, made on a different
                ' window caption, does not stop it.
                If Not CR77LibWAPI.CR_f76Executando("Gerenciador de Regras V.8.0") Then
                    ' Every argument is prefixed with a backslash and separated by a space. For
                    ' example, source DB1, station 3, user U1, level 2 and company 10 give "\DB1
                    ' \3 \U1 \2 \10".
                    sParam = "\" & HConexLoginAtivo.FonteDados & " \" & HConexLoginAtivo.NroEstacao & " \" & HConexLoginAtivo.UserID
                    sParam = sParam & " \" & HConexLoginAtivo.UsrNivel & " \" & HSIS.CodEmpresa
                    sExeApp = "BIN\LDRMgr80.exe"
                    Dim processInExecution As New ProcessStartInfo
                    ' The path is DiretorioRoot followed directly by the relative BIN path, so
                    ' DiretorioRoot must already end with a separator.
                    processInExecution.FileName = HSIS.DiretorioRoot & sExeApp
                    processInExecution.WindowStyle = ProcessWindowStyle.Normal
                    ' With shell execution off, FileName must point to an executable, which is
                    ' started directly with the arguments above.
                    processInExecution.UseShellExecute = False
                    processInExecution.Arguments = sParam
                    Dim obj_Process_F76 As Process
                    obj_Process_F76 = System.Diagnostics.Process.Start(processInExecution)
                    Dim iHandle As Integer = CInt(obj_Process_F76.Handle)
                    ' Disposing the Process object frees only the local handle. The started
                    ' program keeps running.
                    obj_Process_F76.Dispose()
                End If

            Case 1 'Rubricas 
                f76RubricaCadastro.Show()
            Case 2 'Rubricas Fixas
                ' The listed CustomIDs always get the newer fixed-item form. Other installations
                ' choose between the two forms by the CadRubFixasEstrut option.
                Select Case HSIS.CustomID
                    Case "DMS0000", "CST0092", "CST0124"
                        f77RubricasFixasGuiaNew.Show()
                    Case Else
                        If F_REM.F_Opcoes.CadRubFixasEstrut Then
                            f77RubricasFixasGuiaNew.Show()
                        Else
                            f76RubFixGuia.Show()
                        End If
                End Select

            Case 4 'Grupos
                f76Grupos.Show()
            Case 6 'Tipos de Folha
                f76FolhasCadastro.Show()
            Case 7 'Tabelas 
                f76TabFaixas.Show()
            Case 10 'Calendário 
                f77CalendHeader.Show()
        End Select

' Common exit that restores the pointer. The error handler resumes here so the pointer is never
' left as the hourglass.
EH2:
        VisualBasic6_Support.Screen6.MousePointer = MousePointerConstants.vbDefault
        Exit Sub

        '*** Erro tratado local ***
EH1:
        ' Error 53 (file not found) is reported as the external module not responding, with the
        ' full path built from sExeApp.
        If Err.Number = 53 Then
            VB6Methods.MsgBox6("Módulo '" & HSIS.DiretorioRoot & sExeApp & "' não responde!", vbInformation, "Cadastros")
        Else
            CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Cadastros", 0)
        End If
        Resume EH2

    End Sub 'mnuCadOpc_Click

#End Region

#Region "Menu de Customização (stBar_mnuCust)"
    Private Sub mnuCustomOpc_Click(ByRef Index As Short)
        picSelEmp.Visible = False
        ' The customization to run is identified by the Tag of the clicked menu element, together
        ' with the module number.
        CR77Lib.CR_s77ExecutaCustomizacao(HSIS.NroModulo, mnuCustomOpc(Index).Tag)
    End Sub 'mnuCustomOpc_click
#End Region

#Region "Menu de Movimentos (stBar_mnuMov)"
    'Trata os cliques do menu de Movimentos
    Private Sub mnuMovOpc_Click(ByRef Index As Short)

        '*** Erro local ***
        On Error GoTo EH1

        ' Every Movements option needs a selected payroll. The check runs before the hourglass is
        ' set, so no pointer reset is needed on this exit.
        If Not F_REM.F_fFolhaSelec Then
            oErr.CR_Msg(131, vbCritical, "Aviso")
            Exit Sub
        End If

        MousePointer = MousePointerConstants.vbHourglass

        'Verifica Atividades Previstas
        If Index >= 0 And Index <= 3 OrElse Index = 6 Then
            If Not oModObj.CR_f77VerifAtivExecutada(HSIS.CodEmpresa, PC_lCompetencia, 0, 1) Then 'Movimentos
                VB6Methods.MsgBox6("Existem atividades previstas para dias anteriores não realizadas! Verifique.", vbCritical, "Controle de Atividades")
                MousePointer = MousePointerConstants.vbDefault
                Exit Sub
            End If
        End If
        Select Case Index
            Case 0 '1=Cadastro (Importação de Movimentos)
                ' Importing is refused once the selected payroll is closed (message 462).
                If PC_fFolhaFechada Then
                    oErr.CR_Msg(462, vbCritical, "Importação de Movimentos")
                    MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If
                f76MovImportacao.Show()
            Case 1 '2=Cadastro (Movimentos universais)
                ' The payroll type is computed from the company's payroll types and the selected
                ' type code before the form opens, so the form reads the current value.
                PC_iTipoFlCalc = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha)
                f76MovUniversal.Show()
            Case 2
                PC_iTipoFlCalc = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha)
                f76MovSeletivo.Show()
            Case 3
                PC_iTipoFlCalc = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha)
                f76MovLoteAbertura.Show()
            Case 4 '4=Cadastro (Planilha Lançamento)
                f76MovPlanilhaLancam.Show()
            Case 5 '5=Cadastro (Controle de Autônomos)
                f76MovAutonomos.Show()
            Case 6 'Importação de Conv. CEF/PIS
                If PC_fFolhaFechada Then
                    ' The style value 16 is the numeric value of vbCritical, so this message
                    ' matches the other closed-payroll message.
                    oErr.CR_Msg(462, 16, "Import. Mov. Conv. CEF/PIS")
                    MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If
                f76MovPisImporta.Show()
        End Select
        MousePointer = MousePointerConstants.vbDefault
        Exit Sub
        '*** Erro tratado local ***
EH1:
        ' The handler has no Resume. The procedure ends after the error is shown and the pointer
        ' is reset.
        oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Movimentos", 0)
        MousePointer = MousePointerConstants.vbDefault
    End Sub 'mnuMovOpc_click
#End Region

#Region "Menu de Opções (stBar_mnuOpc)"
    ''' <summary>
    ''' Errors are ignored. The options are reloaded after the dialog closes, whatever value it
    ''' returns.
    ''' </summary>
    Private Sub mnuOpcoes_Click() Handles mnuOpcoes.Click

        '*** Erro local ***
        On Error Resume Next

        Dim iRet As Short
        MousePointer = MousePointerConstants.vbHourglass
        With F_REM.oOpcMgr
            ' The dialog starts with the toolbar-title setting currently stored in HSIS.
            .CR_MostraTitulo = HSIS.MostraTituloTBar
            iRet = CShort(.CR_Exibe())
        End With
        'Carrega o objeto Opcoes do Lantalia
        F_REM.F_sCarregaOpcoes()
        MousePointer = MousePointerConstants.vbDefault
    End Sub 'mnuOpcoes_Click
#End Region

#Region "Menu de Pagamento (stBar_mnuPag)"
    'Trata os cliques do menu de Pagamentos
    Private Sub mnuPagOpc_Click(ByRef Index As Short)
        '*** Erro local ***
        On Error GoTo EH1

        VisualBasic6_Support.Screen6.MousePointer = MousePointerConstants.vbHourglass
        picSelEmp.Visible = False

        Select Case Index
            Case 0 'Seleção de Folha
                f76SelFolhaCadastro.Show()
            ' Indices 8 and 9 open the same form. Both need a selected payroll and set the payroll
            ' type first.
            Case 8, 9 'Ficha Financeira
                If Not F_REM.F_fFolhaSelec Then
                    oErr.CR_Msg(131, vbCritical, "Aviso")
                    VisualBasic6_Support.Screen6.MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If
                PC_iTipoFlCalc = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha)
                f76FichaFinanceira.Show()
        End Select

        VisualBasic6_Support.Screen6.MousePointer = MousePointerConstants.vbDefault
        Exit Sub

        '*** Erro local ***
EH1:
        ' ErrorToString with no argument returns the message of the current error, which is passed
        ' on with its number.
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Pagamentos")
        VisualBasic6_Support.Screen6.MousePointer = MousePointerConstants.vbDefault

    End Sub 'mnuPagOpc_Click

#End Region

#Region "Menu de Férias (stBar_mnuPagFer)"
    'Trata os cliques do menu de Férias
    Private Sub mnuPagOpcFer_Click(ByRef Index As Short)
        '*** Erro local ***
        On Error GoTo EH1

        MousePointer = MousePointerConstants.vbHourglass

        Select Case Index
            Case 0 'Parâmetros Programação de Férias
                f76FeriasParametros.Show()
            Case 2 'Programação de Férias
                f76FeriasProgrCadastroNew.Show()
            Case 4 'Calculo de Férias
                ' A vacation calculation runs only after four checks in this order: a payroll is
                ' selected, its type is 2, the user's profile allows it when the VincEspFolhaUsr
                ' option is on, and it is not closed.
                If Not F_REM.F_fFolhaSelec Then
                    oErr.CR_Msg(131, vbCritical, "Aviso")
                    MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If
                If oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha) <> 2 Then
                    oErr.CR_Msg(121, vbCritical, "Folhas de Férias")
                    MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If
                If F_REM.F_Opcoes.VincEspFolhaUsr Then
                    If Not oModObj.CR_f76VerifPerfilFolha(PC_sTpFolha) Then
                        VB6Methods.MsgBox6("Usuário sem acesso a este tipo de folha! Contate o administrador do sistema.", vbCritical, "Folhas Normais")
                        MousePointer = MousePointerConstants.vbDefault
                        Exit Sub
                    End If
                End If
                If PC_fFolhaFechada Then
                    oErr.CR_Msg(462, vbCritical, "Folhas de Férias")
                    MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If
                ' The type is forced to 2 before the calculation starts, so the calculation runs
                ' as a vacation payroll.
                PC_iTipoFlCalc = 2
                F_REM.F_s76DisparaCalculo()
            Case 6 '2=Situação Férias, 
                f76SituacaoFeriasImp.Show()
            Case 7 '2=Relação de Programação de Férias
                f76RelacaoProgFerias.Show()
            Case 8 ' Aviso de Férias
                f76AvisoFerias.Show()
            Case 9 '4=ReciboFerias
                ' These reports check only that the payroll type is 2, not that a payroll is
                ' selected, and then fix PC_iTipoFlCalc at 2.
                If oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha) <> 2 Then
                    oErr.CR_Msg(121, vbCritical, "Folhas de Férias")
                    MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If
                PC_iTipoFlCalc = 2
                f76ReciboFerias.Show()
            Case 10 '6=Memória Calculo Férias
                If oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha) <> 2 Then
                    oErr.CR_Msg(121, vbCritical, "Folhas de Férias")
                    MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If
                PC_iTipoFlCalc = 2
                f76MemoriaCalculoImp.Show()
            Case 11 'Visão Consolidada da Programação de Férias
                f76FeriasProgConsolidada.Show()
            Case 12  'Visão Geral de Férias
                If oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha) <> 2 Then
                    oErr.CR_Msg(121, vbCritical, "Folhas de Férias")
                    MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If
                PC_iTipoFlCalc = 2
                f77GeralFerias.Show()
        End Select

        MousePointer = MousePointerConstants.vbDefault 'Ampulheta OFF
        Exit Sub

        '*** Erro local ***
EH1:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Férias")
        MousePointer = MousePointerConstants.vbDefault
    End Sub 'mnuPagOpcFer_Click

#Region "Controle de Agenda"
    ''' <summary>
    ''' Public entry point that lets other code trigger a payroll menu action by index without a
    ''' click.
    ''' </summary>
    Public Sub PUB_mnuPagOpcFol_Click(ByRef Index As Short)
        mnuPagOpcFol_Click(Index)
    End Sub

    Private Sub mnuPagOpcFol_Click(ByRef Index As Short)
        '*** Erro local ***
        On Error GoTo EH1

        MousePointer = MousePointerConstants.vbHourglass
        Select Case Index
            Case 0 'Cálculo da Folha
                If Not F_REM.F_fFolhaSelec Then
                    oErr.CR_Msg(131, vbCritical, "Aviso")
                    MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If

                ' Passes 4 as the last argument, where the Movements check passes 1.
                If Index = 0 AndAlso Not CR77Lib.oModObj.CR_f77VerifAtivExecutada(CR77LibLogin.HSIS.CodEmpresa, CR77Lib.PC_lCompetencia, 0, 4) Then 'Cálculo de Folha
                    VB6Methods.MsgBox6("Existem atividades previstas para dias anteriores não realizadas! Verifique.", _
                        vbCritical, "Controle de Atividades")
                    MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If

                ' Types 2 and 3 are rejected for a normal calculation. For example, type 3 gives 3
                ' > 1 And 3 < 4, so message 121 is shown. Types 1 and 4 continue.
                PC_iTipoFlCalc = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha)
                If PC_iTipoFlCalc > 1 And PC_iTipoFlCalc < 4 Then
                    oErr.CR_Msg(121, vbCritical, "Folhas Normais")
                    MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If

                If F_REM.F_Opcoes.VincEspFolhaUsr Then
                    If Not oModObj.CR_f76VerifPerfilFolha(PC_sTpFolha) Then
                        VB6Methods.MsgBox6("Usuário sem acesso a este tipo de folha! Contate o administrador do sistema.", vbCritical, "Folhas Normais")
                        MousePointer = MousePointerConstants.vbDefault
                        Exit Sub
                    End If
                End If

                If PC_fFolhaFechada Then
                    oErr.CR_Msg(462, vbCritical, "Folhas Normais")
                    MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If

                ' The calculation starts with PC_iTipoFlCalc as set just above.
                F_REM.F_s76DisparaCalculo()
            Case 2 '2=Recibo Pagamento
                PC_iTipoFlCalc = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha)
                f76ReciboPagtoImp.Show()
            Case 3 '3=Relação Bancária
                PC_iTipoFlCalc = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha)
                f76RelBancImpNew.Show()
            Case 4
                PC_iTipoFlCalc = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha)
                f76ChequePagImp.Show()
            Case 5 '4=Folha de Pagamento
                PC_iTipoFlCalc = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha)
                f76FolhaPagImprime.Show()
            Case 6 '6=Memória de Cálculo
                ' PC_iTipoFlCalc is not set here, so the form uses the value left by an earlier
                ' option.
                f76MemoriaCalculoImp.Show()
            Case 7 '5= Çontrole de Autônomos
                f76RecPagAutonomos.Show()
            Case 8 '6= Solicitação de Adto Décimo
                ' The form is shown and then Exibe is called on it, in that order.
                f77CadSolicAdto13.Show()
                f77CadSolicAdto13.Exibe(False, 0)
        End Select

        MousePointer = MousePointerConstants.vbDefault
        Exit Sub

        '*** Erro local ***
EH1:
        ' Error 364 is not reported. Any other error goes to the shared error handler.
        If Err.Number <> 364 Then 'User Cancel
            oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Folhas de Pagamento")
        End If
        MousePointer = MousePointerConstants.vbDefault
    End Sub 'mnuPagOpcFol_Click
#End Region 'Controle de Agenda

#End Region

#Region "Menu de Pagamento (stBar_mnuPagLicP)"
    'Trata os cliques do menu de Licença Prêmio

    Private Sub mnuPagOpcLicP_Click(ByRef Index As Short)

        '*** Erro local ***
        On Error GoTo EH1

        ' The hourglass is set before any option runs, and the common exit below resets it.
        MousePointer = MousePointerConstants.vbHourglass

        Select Case Index
            Case 0 'Cadastro de Programação de Licença-Prêmio
                f77LicPremioProgrCadastroNew.Show()
            Case 2 '3=Situação de Licença-Prêmio
                f77SituacaoLicPremioImp.Show()
            Case 3 '8=Aviso de Licença-Prêmio
                f77LicPremioAviso.Show()
            Case 4 '4=Pagtos de Licença-Prêmio
            Case 5 '4=Extrato de Licença-Prêmio
            Case 6 '4=Extrato de Licença-Prêmio
            Case 7
            Case 8
        End Select

        MousePointer = MousePointerConstants.vbDefault
        Exit Sub

        '*** Erro local ***
EH1:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Licença Prêmio")
        MousePointer = MousePointerConstants.vbDefault

    End Sub 'mnuPagOpcLicP_Click
#End Region


End Class
