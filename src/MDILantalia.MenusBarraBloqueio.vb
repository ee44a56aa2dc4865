' Routes the MDI form's payroll menu and toolbar commands to the forms that do the work, runs the
' timer that locks and unlocks the module, and tracks which monitor the window is on. Toolbar keys
' are mapped to the menu handlers with fixed indexes, and the handlers check the selected payroll
' before showing a form. Many of them set PC_iTipoFlCalc first, so the form that opens sees the
' intended payroll type. The timer shares I_ModBloqInatRestAcesso and I_TempoAnterior across
' ticks: it locks the module after too much idle time or inside restricted hours, then signs the
' user in again and unlocks.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VBRUN
Imports VBLibrary.VB6Methods

Partial Friend Class MDILantalia
    Inherits VBLibrary.VB6MdiForm

    Dim oSelFol As New oSelecFolhas
    Private ReadOnly oLib As New o77CRLib

    ''' <summary>
    ''' Timer1_Timer sets its interval to 1000 ms both when it locks and when it unlocks, so checks
    ''' run once per second after either event.
    ''' </summary>
    Public WithEvents Timer1 As VBLibrary.VB6Timer
    ''' <summary>
    ''' Timer1_Timer writes "BLOQUEADO" here while the module is locked and "ATIVO" when it is
    ''' unlocked.
    ''' </summary>
    Public WithEvents stBar_Panel3 As System.Windows.Forms.ToolStripStatusLabel

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    ''' <summary>
    ''' Index selects the termination-payroll action. Cases 2, 4, 5, 6, 8, 9 and 12 refuse with
    ''' message 121 unless the current payroll type is 3, then set PC_iTipoFlCalc to 3 before
    ''' acting. Cases 0, 7, 10, 11 and 13 open their form without any check. Indexes with no Case,
    ''' such as 1 or 3, only reset the cursor.
    ''' </summary>
    Private Sub mnuPagOpcRes_Click(ByRef Index As Short)

        On Error GoTo Erro_Cmd
        ' The hourglass is set before the Select, so every early Exit Sub below resets the cursor
        ' itself. Erro_Cmd resets it for runtime errors.
        Me.MousePointer = MousePointerConstants.vbHourglass
        Select Case Index

            ' Opens its form directly, with no payroll selection or type check.
            Case 0

                f76SelRescisaoGuia.Show()

            Case 2

                '^!Selecionar Folha
                If F_REM.F_fFolhaSelec = False Then
                    oErr.CR_Msg(131, 16, "Aviso")
                    Me.MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If

                '<<5.1>>
                If oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha) <> 3 Then
                    oErr.CR_Msg(121, 16, "Folhas de Rescisão")
                    Me.MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If

                '<<6.0.2 - 09/2016>>
                If F_REM.F_Opcoes.VincEspFolhaUsr Then
                    If Not oModObj.CR_f76VerifPerfilFolha(PC_sTpFolha) Then
                        MsgBox6("Usuário sem acesso a este tipo de folha! Contate o administrador do sistema.", MsgBoxStyle.Critical, "Folhas Normais")
                        Me.MousePointer = MousePointerConstants.vbDefault
                        Exit Sub
                    End If
                End If

                '<<7.0.2>>
                If PC_fFolhaFechada Then
                    oErr.CR_Msg(462, 16, "Folhas de Rescisão")
                    Me.MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If

                'A variável de tipo de folha dispara o calculo correto
                PC_iTipoFlCalc = 3

                'Tabela de Rubricas e Calculos da Folha de Rescisão
                F_REM.F_s76DisparaCalculo()

            Case 4

                If oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha) <> 3 Then
                    oErr.CR_Msg(121, 16, "Folhas de Rescisão")
                    Me.MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If

                PC_iTipoFlCalc = 3

                ' Impresso do Termo Padrão / Homologação, Resumo de Rescisão, Rescisão Manual...
                f77TermoRescisaoP2685Imp.Show()

            Case 5

                If oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha) <> 3 Then
                    oErr.CR_Msg(121, 16, "Folhas de Rescisão")
                    Me.MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If

                PC_iTipoFlCalc = 3

                ' Termo de Quitação Anual ou Plena
                f77TermoRescisaoNewImp.Show()

            Case 6

                If oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha) <> 3 Then
                    oErr.CR_Msg(121, 16, "Folhas de Rescisão")
                    Me.MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If

                PC_iTipoFlCalc = 3

                ' Guia de Recolhimento de FGTS e Contribuição Social
                f77GuiaRescFgtsCSImprime.Show()

            ' Opens its form without the type-3 check or a PC_iTipoFlCalc assignment.
            Case 7

                ' Guias de Recolhimento do FGTS Rescisorio
                f77Grrf.Show()

            Case 8

                If oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha) <> 3 Then
                    oErr.CR_Msg(121, 16, "Folhas de Rescisão")
                    Me.MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If

                PC_iTipoFlCalc = 3

                ' Requerimento para Habilitação ao Seguro Desemprego
                f76ReqSeguroDesImp.Show()

            Case 9

                If oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha) <> 3 Then
                    oErr.CR_Msg(121, 16, "Folhas de Rescisão")
                    Me.MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If

                PC_iTipoFlCalc = 3

                ' Memória de Cálculo
                f76MemoriaCalculoImp.Show()

            Case 10

                'Homologação com Certificado Digital
                f77HomologNet.Show()

            Case 11

                ' Cadastro de Solicitações para Rescisão
                f77CadSolicRescisao.Show()
                ' Exibe is called after Show, on the same form instance, with False and 0.
                f77CadSolicRescisao.Exibe(False, 0)

            Case 12

                If oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha) <> 3 Then
                    oErr.CR_Msg(121, 16, "Folhas de Rescisão")
                    Me.MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If

                PC_iTipoFlCalc = 3

                f77GeralRescisao.Show()

            Case 13

                ' Aviso Previo
                f77ImpAvisoPrevio.Show()

        End Select

        Me.MousePointer = MousePointerConstants.vbDefault
        Exit Sub

Erro_Cmd:
        ' Any runtime error in the cases above lands here. It is reported under the "Rescisão"
        ' title and the cursor is restored.
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Rescisão")
        Me.MousePointer = MousePointerConstants.vbDefault '<<5>>

    End Sub

    ''' <summary>
    ''' Every report needs a selected payroll, unlike the termination menu, where only case 2
    ''' checks. Cases 0 and 22 copy the current payroll type into PC_iTipoFlCalc instead of a fixed
    ''' value. Cases 6 and 7 pick a form variant by HSIS.CustomID, and "CST0021" gets the alternate
    ''' form. Indexes with no Case only reset the cursor.
    ''' </summary>
    Private Sub mnuRelatOPc_Click(ByRef Index As Short)

        On Error GoTo Erro_Cmd

        If F_REM.F_fFolhaSelec = False Then
            oErr.CR_Msg(131, 16, "Aviso")
            ' This exit comes before the hourglass is set, so there is no cursor to restore.
            Exit Sub
        End If

        Me.MousePointer = MousePointerConstants.vbHourglass
        ' Every report hides picSelEmp before its form opens.
        Me.picSelEmp.Visible = False

        Select Case Index

            '^R.Resumos
            Case 0

                '^R.4.Resumos (PADRAO)
                PC_iTipoFlCalc = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha)
                f76ResumosImpNew3.Show()

            Case 2

                'R001.10.000.000-000.2.R - Relatório de Retenção do IR
                f76RetencaoIRRFImp.Show()

            Case 3

                '^R.5.Rubricas por Colaborador
                'R001.ZZZ.ZZZ-ZZZ.ZZZ.15 - Impresso com as rubricas de um colaborador
                f76RelRubricaColaborador2.Show()

            Case 4

                '<<6.0.2 - 09/2016>>
                f76RelSindicalImp.Show()

            Case 5

                '<<6.0.2 - 09/2016>>
                '^R.9.Ficha Financeira
                f76FichaFinanceiraImprime.Show()

            Case 6

                'Verifica se Integrador é CST
                Select Case HSIS.CustomID

                    Case "CST0021"
                        f76ResumoFinanceiroNvImp2.Show()

                    Case Else
                        f76ResumoFinanceiroNvImp.Show()

                End Select

            Case 7

                ''^Resumo por Grupo de Rubricas Variabili
                'R003.ZZZ.ZZZ-ERR.ZZZ.1V.R    Resumo por Grupo de Rubricas (Variabilizado)
                Select Case HSIS.CustomID

                    Case "CST0021"
                        f76ResumosGrupoRubricasImp3.Show()

                    Case Else
                        F76ResumosGrupoRubricasImp2.Show()

                End Select
            Case 8

                ''^R.Adicionais
                f76RelAdicionais.Show()

            Case 9

                ' Relatório de Resumo da Folha
                f77FolhaPagResumo.Show()

            Case 10

                '^R.6.Ficha Financ. Simplificada
                f76FichaFinancSimplImprime.Show()

            Case 11

                '^Rubricas Comparativo Mensal
                f76ComparativoMensal.Show()

            Case 12

                ' ALP - Flexibilização
                '^R.21.Horas Extras
                f76HorasExtras.Show()

            Case 13

                ' ALP - Flexibilização
                '^R.26.Banco Horas
                f77BancoHoras.Show()

            Case 15

                ' Ficha FIN Flexivel Normais, Férias e 13o
                'R006.ZZZ.ZKA-ZZZ.ZZZ.1B.R    Ficha Financeira Flexivlel
                f77ExpFichaFinancNewFlex.Show()

            Case 18

                'Grafico financeiro
                f76GrafFinanceiro.Show()

            Case 20

                '^Demonstr.Contábil Individualizada
                'DRE -> Demonst. do Resultado Exercicio
                'DMPL -> Demonst. Mutacao Patrimonio Liquido
                'DFC -> Demonst. Fluxo Caixa
                '(desenv. para cliente que alterou lei contabil normais e rescisorias)
                f77DemonstrContblIndiv.Show()

            Case 22

                'R008.ZZZ.ZKW-ZZZ.ZZZ.3R.R -->Resumo totais sem rubricas folhas (Xls e Dbf)
                PC_iTipoFlCalc = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha)
                f77RelResumosColunavel.Show()

            Case 23

                'Resumo da Folha de Pagamento Rescisstorio colunável
                f77RelFolhaPagResumoColunavel.Show()

            Case 25

                'CST0021-> resumo rach para tesouraria pt 2
                f77DlgRelatEspecial.Show()

        End Select

        Me.MousePointer = MousePointerConstants.vbDefault

        Exit Sub

Erro_Cmd:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Relatórios")
        Me.MousePointer = MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Runs every tick. While the module is unlocked, it returns early unless a lock condition
    ''' holds. Code after the lock block is reached only while the module is locked, either just now
    ''' or on an earlier tick. There it tries an internal login and unlocks if the login returns a
    ''' user.
    ''' </summary>
    Private Sub Timer1_Timer() Handles Timer1.Timer

        Dim siBlqInat As Integer 'Indica tempo corrido de inatividade

        Dim typLastInputInfo As New LASTINPUTINFO
        ' GetLastInputInfo requires cbSize to hold the structure size before the call.
        typLastInputInfo.cbSize = Len6(typLastInputInfo)

        GetLastInputInfo(typLastInputInfo)

        ' Idle time in whole seconds: the milliseconds since the last input, rounded. Example:
        ' GetTickCount 125400 and dwTime 5000 give 120.4, which becomes 120.
        siBlqInat = VB.FormatNumber((GetTickCount() - typLastInputInfo.dwTime) / 1000, 0)

        'Inicio do Controle de sessões
        If Not I_ModBloqInatRestAcesso Then

            ' The idle seconds are capped at Short.MaxValue (32767) when stored. The same cap is
            ' used on unlock.
            I_TempoAnterior = Math.Min(siBlqInat, Short.MaxValue)
            ' The hours check applies only when I_RestricaoHorario is 1 and the user level is not
            ' 0. If CR_f77VerificaRestrHorario returns True, the module locks at once. If it
            ' returns False, the inactivity check below decides.
            If I_RestricaoHorario = 1 And HSIS.UsrNivel <> 0 Then 'Rats - 16/10/2020

                If Not oModObj.CR_f77VerificaRestrHorario(HSIS.UsrNome, I_ProcGeracaoAtivo) Then

                    ''<<5.1>>
                    If I_TempoMaxInatividade > 0 Then

                        ' I_TempoMaxInatividade is compared as minutes. For example, 15 gives 900
                        ' seconds, so 900 or more idle seconds lock the module. A value of 0 or
                        ' less turns the idle lock off.
                        If siBlqInat >= (I_TempoMaxInatividade * 60) Then
                            'Impede acesso ao sistema por inatividade - <<4.0>>
                            oAudit.CR_Registra("Módulo bloqueado por limite do tempo de inatividade")

                        Else
                            Exit Sub
                        End If

                    Else
                        Exit Sub
                    End If

                Else

                    'Impede acesso ao sistema por horário de acesso - <<4.0>>
                    oAudit.CR_Registra("Módulo bloqueado por entrada em horário restrito")

                End If

            Else

                If I_TempoMaxInatividade > 0 Then

                    If siBlqInat >= (I_TempoMaxInatividade * 60) Then
                        'Impede acesso ao sistema por inatividade - <<4.0>>
                        oAudit.CR_Registra("Módulo bloqueado por limite do tempo de inatividade")

                    Else
                        Exit Sub
                    End If

                Else
                    Exit Sub
                End If

            End If

            ' Lock sequence: set the flag so this block is skipped on later ticks, clear the
            ' status, and disable six File menu items. Then hide picSelEmp, disable toolbar button
            ' 1, mark the panel, and disable every other visible form.
            Timer1.Interval = 1000
            I_ModBloqInatRestAcesso = True '<<5.1>>
            sSetStatus(False)

            mnuArqOpc_000.Enabled = False
            mnuArqOpc_002.Enabled = False
            mnuArqOpc_004.Enabled = False
            mnuArqOpc_005.Enabled = False
            mnuArqOpc_006.Enabled = False
            mnuArqOpc_008.Enabled = False

            '<<6.0.2 - 09/2016>>
            Me.picSelEmp.Visible = False

            Toolbar.Buttons(1).Enabled = False
            stBar_Panel3.Text = "BLOQUEADO"
            Dim tfrm As VB6Form
            For Each tfrm In Forms6
                ' The MDI form itself stays enabled, so the timer and this window keep running
                ' while the module is locked.
                If tfrm.Visible = True And tfrm.Name <> Me.Name Then
                    tfrm.Enabled = False
                End If
            Next

        End If
        'Fim do Controle de sessões

        If I_ProcGeracaoAtivo > 0 And siBlqInat >= I_TempoAnterior Then
            Exit Sub
        End If
        Dim objPerfil As CRLgnMgr80.CRPerfil
        ' If the result is Nothing or has an empty CR_UserID, the module stays locked and the
        ' login is tried again on the next tick.
        objPerfil = oLogin.CR_LoginInternoFlexivel(HSIS.UsrNome)

        If (Not (objPerfil Is Nothing)) Then

            If objPerfil.CR_UserID <> "" Then
                HSIS.UsrNivel = objPerfil.CR_UserNivel
                HSIS.UsrNome = objPerfil.CR_UserID
                HSIS.UsrNomeNivel = objPerfil.CR_UserNomeNivel
                HSIS.UsrPrivilegioNivel = objPerfil.CR_UserPrivilegioNivel

                ' The audit user id is stored in upper case.
                oAudit.CR_aUserID = UCase(HSIS.UsrNome)

                sSetStatus(True)

                ' The status is first set to True, then cleared again if F_fVerificaAcesso rejects
                ' the user. The menus are still re-enabled below either way.
                If Not F_REM.F_fVerificaAcesso() Then sSetStatus(False)

                '^R.Restabelece menus
                mnuArqOpc_000.Enabled = True 'Empresa
                mnuArqOpc_002.Enabled = True 'Parametros
                mnuArqOpc_004.Enabled = True '<<5.2.2>>
                mnuArqOpc_005.Enabled = True '<<5.2.2>>
                mnuArqOpc_006.Enabled = True '<<5.2.2>>
                mnuArqOpc_008.Enabled = True '<<5.2.2>>

                stBar_Panel3.Text = "ATIVO"

                Dim tfrm As VB6Form
                ' This re-enables every form whose Enabled is False, not only the forms the lock
                ' disabled.
                For Each tfrm In Forms6
                    If tfrm.Enabled = False Then tfrm.Enabled = True
                Next

                I_ModBloqInatRestAcesso = False '<<5.1>>
                Timer1.Interval = 1000
                ' Resetting the baseline to the current idle seconds makes the next lock measure
                ' from this point.
                I_TempoAnterior = Math.Min(siBlqInat, Short.MaxValue)
                oAudit.CR_Registra("Módulo desbloqueado")

            End If

        End If

    End Sub

    ''' <summary>
    ''' Button.Key selects the action. Most keys reuse a menu handler with a fixed index, so
    ''' changing menu indexes changes these buttons too. sTitulo is set only for "CALC", so errors
    ''' from other keys are reported with an empty title. Keys with no Case do nothing.
    ''' </summary>
    Private Sub toolBar_ButtonClick(ByVal Button As VBLibrary.VB6Button) Handles Toolbar.ButtonClick

        Dim sTitulo As String = ""

        On Error GoTo Erro_Cmd

        Select Case Button.Key

            Case "SAI"
                mnuArqOpc_click(8)

            Case "EMPRESA"
                mnuArqOpc_click(2)

            Case "CALENDARIO"
                Me.MousePointer = MousePointerConstants.vbHourglass
                ' Holds whatever date CR_GetData returns from the calendar.
                I_dArgRet = oCalend.CR_GetData("")
                Me.MousePointer = MousePointerConstants.vbDefault

            Case "CALC"
                Me.MousePointer = MousePointerConstants.vbHourglass
                sTitulo = "Calculadora"
                ' The calculator starts only if CR_f76Executando does not report one already
                ' running, which prevents a second instance.
                If Not CR_f76Executando("Calculadora") Then
                    Shell("calc.exe", AppWinStyle.NormalFocus)
                End If
                Me.MousePointer = MousePointerConstants.vbDefault

            Case "AJUDA"
                mnuAjuOpc_click(0)

            Case "LDR"
                mnuCadOpc_Click(0)

            Case "RUBRICAS"
                mnuCadOpc_Click(1)

            Case "RUBFIXAS"
                mnuCadOpc_Click(2)

            Case "FOLHAS"
                mnuCadOpc_Click(6)

            Case "TABELAS"
                mnuCadOpc_Click(7)

            Case "SELFOLHA"
                mnuPagOpc_Click(0)

            Case "MOVIMENTO"
                mnuMovOpc_Click(2)

            Case "FERIAS"
                mnuPagOpcFer_Click(2)

            Case "RESCISAO"
                mnuPagOpcRes_Click(0)

            ' Repeats the selection, profile and closed-payroll checks of termination case 2. It
            ' does not check for type 3 or set PC_iTipoFlCalc, so the calculation uses whatever
            ' type is already set.
            Case "CALCULO"

                If F_REM.F_fFolhaSelec = False Then
                    oErr.CR_Msg(131, 16, "Aviso")
                    Me.MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If

                If F_REM.F_Opcoes.VincEspFolhaUsr Then
                    If Not oModObj.CR_f76VerifPerfilFolha(PC_sTpFolha) Then
                        MsgBox6("Usuário sem acesso a este tipo de folha! Contate o administrador do sistema.", MsgBoxStyle.Critical, "Folhas Normais")
                        Me.MousePointer = MousePointerConstants.vbDefault
                        Exit Sub
                    End If
                End If

                If PC_fFolhaFechada Then
                    ' Unlike the termination menu, this reports the closed-payroll message under
                    ' the "Aviso" title.
                    oErr.CR_Msg(462, 16, "Aviso")
                    Me.MousePointer = MousePointerConstants.vbDefault
                    Exit Sub
                End If

                F_REM.F_s76DisparaCalculo()

            Case "FICHAFIN"
                mnuPagOpc_Click(8)

            Case "LICPREMIO"
                mnuPagOpcLicP_Click(0)

            Case "GRAVATELA"
                sAbreGravador()

        End Select

        Exit Sub

Erro_Cmd:
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, sTitulo)
        Me.MousePointer = MousePointerConstants.vbDefault

    End Sub

    Private Sub MDILantalia_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged

        ' Moving the window updates FMDINroTela so it tracks the monitor that holds the form's
        ' centre.
        GetPosMonitor()

    End Sub

    Private Sub MDILantalia_Resize() Handles MyBase.Resize

        GetPosMonitor()
        ' A resize also reapplies the background image chosen for HSIS.CustomID.
        CR_s76SetaImgFundo(HSIS.CustomID)

    End Sub

    ''' <summary>
    ''' Sets FMDINroTela to 0 or 1. With two or more screens, it compares the form's horizontal
    ''' centre with the width of screen 0. For example, X 1500 and Width 1000 give a centre of 2000,
    ''' which against a width of 1920 yields 1. With a single screen the result is always 0, and no
    ''' value above 1 is ever set.
    ''' </summary>
    Private Sub GetPosMonitor()

        Dim NroMonitores As Integer = Screen.AllScreens.Count

        If NroMonitores >= 2 Then
            'Sistema trabalha com dois monitores
            If (Me.Location.X + Me.Size.Width \ 2) > Screen.AllScreens(0).Bounds.Width Then
                FMDINroTela = 1 'Monitor**
            Else
                FMDINroTela = 0 'Monitor*
            End If
        Else
            'Sistema trabalha com um só monitor
            FMDINroTela = 0 'Único Monitor
        End If

    End Sub

    ''' <summary>
    ''' These three items each open one form, with no payroll selection or type check, unlike the
    ''' payroll menus above.
    ''' </summary>
    Private Sub mnuConsgLinxOpcLicP_001_Click(sender As Object, e As EventArgs) Handles mnuConsgLinxOpcLicP_001.Click

        f77ConsigaLinxExportaColaborador.Show()

    End Sub

    Private Sub mnuConsgLinxOpcLicP_002_Click(sender As Object, e As EventArgs) Handles mnuConsgLinxOpcLicP_002.Click

        f77ConsigaLinxVisualizarParcelas.Show()

    End Sub

    Private Sub mnuConsgLinxOpcLicP_003_Click(sender As Object, e As EventArgs) Handles mnuConsgLinxOpcLicP_003.Click

        f77ConsigaLinxRelatorio.Show()

    End Sub
End Class
