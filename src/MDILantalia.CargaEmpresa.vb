Option Strict Off
Option Explicit On

Imports VBLibrary
Imports VBLibrary.VB6Methods

Partial Friend Class MDILantalia
    Inherits VB6MdiForm

    Private Sub sSetStatus(ByVal pModo As Boolean)

        Dim n As Short

        ' Any missing menu or toolbar index is skipped silently here, so the remaining items
        ' are still set.
        On Error Resume Next  'Para o caso de não haver a coluna

        mnuArqOpc_000.Enabled = pModo
        mnuArqOpc_004.Enabled = pModo
        mnuArqOpc_005.Enabled = pModo
        mnuArqOpc_006.Enabled = pModo
        mnuArqOpc_008.Enabled = pModo

        mnuCadastros.Enabled = pModo
        mnuPagto.Enabled = pModo
        mnuPagOpcFer_007.Enabled = pModo
        mnuOpcoes.Enabled = pModo
        mnuRelat.Enabled = pModo
        mnuCustom.Enabled = pModo

        For n = 1 To Toolbar.Buttons.Count
            Toolbar.Buttons.Item(n).Enabled = pModo
        Next n

        ' This must come after the loop. Otherwise, when pModo is False, the loop would also
        ' lock the unlock item and toolbar button 1, leaving the user no way out.
        mnuArqOpc_008.Enabled = True 'Sempre permite desbloquear módulo
        Toolbar.Buttons.Item(1).Enabled = True

    End Sub

    Private Sub cbEmpresa_Click() Handles cbEmpresa.Click

        Dim n As Short
        Dim sMsg As String

        ' The status bar is cleared first so that any early exit below leaves no sheet data
        ' from the previously selected company.
        LimpaBarraStatus()

        cbEmpresa.ListIndex = cbEmpresa.SelectedIndex

        ' The item text must contain "-". Without it InStr returns 0, Left gets -1 and raises
        ' an error, and this handler has no error trap. The code is everything before the
        ' first "-" and the name is everything after it, both trimmed, so "0012 - Matriz"
        ' gives "0012" and "Matriz". A name may contain "-", but a code may not.
        HSIS.CodEmpresa = Trim(Strings.Left(cbEmpresa.Text, InStr(cbEmpresa.Text, "-") - 1))
        HSIS.NomeEmpresa = Trim(Mid(cbEmpresa.Text, InStr(cbEmpresa.Text, "-") + 1))
        stBar_Panel2.Text = HSIS.CodEmpresa & "-" & HSIS.NomeEmpresa
        ' The login connection gets the company before CR_f77IniciaEmpresa validates it.
        HConexLoginAtivo.CodEmpresa = HSIS.CodEmpresa

        'Se a empresa Clicada, não estiver autorizada dentro do login, não segue adiante

        If Not CR_f77IniciaEmpresa() Then 'Usa apenas as variáveis dentro da o77CRLib
            Exit Sub
        End If

        ' The last chosen company is saved per user under the version key. The returned code
        ' is not checked.
        With CR77Lib.oRegistry
            .CR_HKEY = CRRegMgr80.crEnumTipoHKEY.crHKEY_CURRENT_USER
            .CR_PermanentKey = "SOFTWARE"
            .CR_SubKey = "Mitadex\" & HSIS.VERSAO
            n = .CR_GravaValor("UltimaSelecao", "Empresa", HSIS.CodEmpresa)
        End With

        'Repassa valores para manter compatibilidade na CR77Lib/o77CR77Lib que os módulos de CALC77/CR77 usam.

        With CR77Lib.oModObj
            .CR_NroWSAtual = HSIS.NroEstacao
            .CR_CodEmpresa = HSIS.CodEmpresa
            .CR_TipoRestricao = CR77Lib.oSegMgr.CR_TipoRestricao(HSIS.CodEmpresa)
        End With

        CR77Lib.oAudit.CR_aCodEmpresa = HSIS.CodEmpresa

        ' The value is reset whenever it is not loaded, so the result for the previous company
        ' never carries over.
        If HSIS.CustomID = "CST0024" Then
            If Not CR77Lib.oFAD.CR_fGetParametrosSistema(CRLibFAD80.crEnumFAD_TipoGEF.GEF_TPGEF_EMPRESA, HSIS.CodEmpresa, 0, 500, P_sParEmp500) Then
                P_sParEmp500 = ""
            End If
        Else
            P_sParEmp500 = ""
        End If

        'Pesquisa se já há uma Folha como Selecionada

        F_fFolhaSelec = CR_sGetIniParamCalc()

        If F_fFolhaSelec Then

            ' A sheet code such as 0102 is shown as "01.02".
            stBar_Panel3.Text = Format6(CR77Lib.PC_sTpFolha, "0#\.0#")
            stBar_Panel4.Text = CR77Lib.PC_sNomeFolha

            ' Only type 2 with complement 3 or 4, type 3 with 0 or 1, or another type with 1
            ' adds a suffix. All other combinations show the bare sheet name.
            Select Case CR77Lib.PC_iTipoFlCalc

                Case 2 'Coletiva
                    Select Case CR77Lib.PC_iFolhaComplem
                        Case 3
                            stBar_Panel4.Text = CR77Lib.PC_sNomeFolha & " - Normal"
                        Case 4
                            stBar_Panel4.Text = CR77Lib.PC_sNomeFolha & " - Coletivas"
                    End Select

                Case 3 'ProLabore
                    Select Case CR77Lib.PC_iFolhaComplem
                        Case 0
                            stBar_Panel4.Text = CR77Lib.PC_sNomeFolha & " - Normal"
                        Case 1
                            stBar_Panel4.Text = CR77Lib.PC_sNomeFolha & " - Complementar"
                    End Select

                Case Else 'Folha de Pagamento
                    If CR77Lib.PC_iFolhaComplem = 1 Then
                        stBar_Panel4.Text = CR77Lib.PC_sNomeFolha & " - Complementar"
                    End If

            End Select


            If IsDate6(CR77Lib.PC_dDtIniVig) Then 'Se está vazio é porque a Competencia não está cadastrada e por consequencia também não funciona.
                With oSelFol
                    SetaConexao(.BD) 'conexão com o Banco de Dados
                    .TipoBanco = HSIS.BDClasse    'Oracle ou SQLServer ou Access
                    .CodEmpresa = HSIS.CodEmpresa
                    .CodFolha = CR77Lib.PC_sTpFolha
                    .DataCompetencia = CR77Lib.PC_lCompetencia
                    .DtInicVigencia = CR77Lib.PC_dDtIniVig
                    .CaracFolha = CR77Lib.PC_iFolhaComplem
                    .ValidFolha = 0     'Valida Ambas as folhas Coletivas e Pro-labore, conforme for passado na propriedade acima (CaracFolha)
                    .TotalSet = False
                    .MontaSet(P_EmpTpFolha)
                    ' The closed flag is updated only when Retorno is 0. Any other result
                    ' keeps the value from the previous selection.
                    If .Retorno = 0 Then CR77Lib.PC_fFolhaFechada = .FolhaFechada
                    .FechaSet()
                End With
            End If

            ' A competence of 202403 is shown as "2024/03".
            stBar_Panel5.Text = Format6(CR77Lib.PC_lCompetencia, "####\/0#")
            stBar_Panel6.Text = If(CR77Lib.PC_fFolhaFechada, "Encerrada", "Aberta")

            If CR77Lib.PC_iFolhaComplem = 1 Then
                'Pesquisa Dt. Comp. Original
                If Not IsDate6(CR77Lib.PC_dDtIniVigOrig) Then 'Como a Data de Início da Complementar está vazia, não prossegue.
                    ' Exiting here skips sSetStatus, the alerts and hiding picSelEmp. The
                    ' menus keep their previous state and the selection panel stays open.
                    Call LimpaBarraStatus()
                    Exit Sub
                End If
                ' This builds yyyymm from the original start date, so a date in March 2024
                ' gives "202403".
                CR77Lib.PC_lCompetOrig = CStr(Year(CDate(CR77Lib.PC_dDtIniVigOrig))) & Format6(Month(CDate(CR77Lib.PC_dDtIniVigOrig)), "0#")
                With oSelFol
                    SetaConexao(.BD)  'conexão com o Banco de Dados
                    .TipoBanco = HSIS.BDClasse    'Oracle ou SQLServer ou Access
                    .CodEmpresa = HSIS.CodEmpresa
                    .CodFolha = CR77Lib.PC_sTpFolha
                    .DataCompetencia = CR77Lib.PC_lCompetOrig
                    .DtInicVigencia = CR77Lib.PC_dDtIniVigOrig
                    .CaracFolha = 0 'Pega a folha Normal
                    .ValidFolha = 0 'Valida Ambas as folhas Coletivas e Pro-labore, conforme for passado na propriedade acima (CaracFolha)
                    .TotalSet = False
                    .MontaSet(P_EmpTpFolha)
                    If oSelFol.Retorno = 1 Then
                        n = CR77Lib.oErr.CR_Msg(456, 16, "Exibição da Tela")
                        Call LimpaBarraStatus()
                        Exit Sub
                    ElseIf oSelFol.Retorno > 1 Then
                        Call LimpaBarraStatus()
                        Exit Sub
                    End If
                    CR77Lib.PC_dDtFimVigOrig = oSelFol.DtFimVigencia
                    oSelFol.FechaSet()
                End With
            Else
                ' For a normal sheet, the original period equals the current one, so the later
                ' code can always read the *Orig fields.
                CR77Lib.PC_dDtIniVigOrig = CR77Lib.PC_dDtIniVig
                CR77Lib.PC_lCompetOrig = CR77Lib.PC_lCompetencia
                CR77Lib.PC_dDtFimVigOrig = CR77Lib.PC_dDtFimVig
            End If

        End If

        ' Everything is enabled first and then locked when access is denied. sSetStatus(False)
        ' still leaves the unlock item and button 1 usable.
        Call sSetStatus(True)

        If Not F_fVerificaAcesso() Then
            Call sSetStatus(False)

        End If

        ' The calendar menu is hidden when its table is absent from the database.
        If Not CR77Lib.f77ExisteColunaTabela("FIN_CALEND_HEADER", "*") Then mnuCadOpc_010.Visible = False

        '*** Controle de vencimentos de férias ***
        If HSIS.UsrNivel = 0 Then   'Supervisor
            'Checa se há Férias vencendo e pergunta se deseja verificar a lista
            n = CR77Lib.oModObj.CR_fVerifVctoFerias(HSIS.CodEmpresa, F_Opcoes.DiasMensFerias, F_Opcoes.TpPessoaMensFerias, F_Opcoes.TpSituacaoMensFerias, 1)
            ' Mode 1 only checks and returns 1 when second-period vacations fall due within
            ' the configured days. Mode 2 shows the list. The e-mail is sent whether or not
            ' the user chose to view the list.
            If n = 1 Then
                CR77Lib.oAudit.CR_Registra("Aviso - Vencimento de férias próximo")
                sMsg = "Há férias vencendo o segundo período dentro de " & F_Opcoes.DiasMensFerias & " dias! "
                DiasPrazoFerias = F_Opcoes.DiasMensFerias
                ' DefaultButton2 makes "No" the default answer.
                If MsgBox6(sMsg & "Você deseja verificar a lista agora? A lista poderá ser verificada mais tarde através da rotina de controle de vencimentos.", _
                           MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Aviso") = vbYes Then

                    n = CR77Lib.oModObj.CR_fVerifVctoFerias(HSIS.CodEmpresa, F_Opcoes.DiasMensFerias, F_Opcoes.TpPessoaMensFerias, F_Opcoes.TpSituacaoMensFerias, 2)
                End If

                DoEvents6()
                CR77Email.CR_s77EnviaEmail(Me, 0, 0, 4, False, "", "")

            End If

            'Checa se há solicitações de rescisão pendentes
            If CR77Lib.oModObj.CR_f77ExisteColunaTabela("REM_SOLICITACAO_RESCISAO", "*") Then
                n = CR77Lib.oModObj.CR_fVerifSolicitacaoRescisoes(HSIS.CodEmpresa, 1)
                If n = 1 Then
                    If n = 1 Then
                        sMsg = "Existem solicitações de rescisão!" & vbCrLf
                        MsgBox6(sMsg, MsgBoxStyle.Critical, "Aviso")
                    End If
                End If
            End If

            'Checa se há solicitações de 13o para adiantar
            If CR77Lib.oModObj.CR_f77ExisteColunaTabela("REM_SOLICITACAO_ADTO13", "*") Then
                n = CR77Lib.oModObj.CR_fVerifSolicitacaoAdto13s(HSIS.CodEmpresa, 1)
                If n = 1 Then
                    If n = 1 Then
                        sMsg = "Existem solicitações de adiantamento 13º salário!" & vbCrLf
                        MsgBox6(sMsg, MsgBoxStyle.Critical, "Aviso")
                    End If
                End If
            End If

            'Checa se há alterações salariais a serem entregues
            If CR77Lib.oModObj.CR_f77ExisteColunaTabela("SOLIC_ALTERACAO_SALARIO", "*") Then
                n = CR77Lib.oModObj.CR_fVerifSolicitacaoAltSalarial(1)
                If n = 1 Then
                    If n = 1 Then
                        sMsg = "Existem solicitações de alteração salarial!" & vbCrLf
                        MsgBox6(sMsg, MsgBoxStyle.Critical, "Aviso")
                    End If
                End If
            End If
        Else
            ' VB's And and Or do not short-circuit, so both privilege checks run even when
            ' FerProgr is blank.
            If Trim(F_Priv.FerProgr) <> "" And _
               (CR77Lib.CR_f76ChecaUsrPriv(F_Priv.FerProgr, CRSegMgr80.crEnumPrivilegios.prvSup, 1) Or CR77Lib.CR_f76ChecaUsrPriv(F_Priv.FerProgr, CRSegMgr80.crEnumPrivilegios.prvNor, 1)) Then
                'Checa se há Férias vencendo e pergunta se deseja verificar a lista
                n = CR77Lib.oModObj.CR_fVerifVctoFerias(HSIS.CodEmpresa, F_Opcoes.DiasMensFerias, F_Opcoes.TpPessoaMensFerias, F_Opcoes.TpSituacaoMensFerias, 1)
                If n = 1 Then
                    CR77Lib.oAudit.CR_Registra("Aviso - Vencimento de férias próximo")
                    sMsg = "Há férias vencendo o segundo período dentro de " & F_Opcoes.DiasMensFerias & " dias! "
                    DiasPrazoFerias = F_Opcoes.DiasMensFerias
                    If MsgBox6(sMsg & "Você deseja verificar a lista agora? A lista poderá ser verificada mais tarde através da rotina de controle de vencimentos.", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Aviso") = vbYes Then
                        n = CR77Lib.oModObj.CR_fVerifVctoFerias(HSIS.CodEmpresa, F_Opcoes.DiasMensFerias, F_Opcoes.TpPessoaMensFerias, F_Opcoes.TpSituacaoMensFerias, 2)
                    End If
                    DoEvents6()
                    CR77Email.CR_s77EnviaEmail(Me, 0, 0, 4, False, "", "")
                End If
            End If

            'Checa se há solicitações de rescisão pendentes
            If CR77Lib.oModObj.CR_f77ExisteColunaTabela("REM_SOLICITACAO_RESCISAO", "*") Then
                If Trim(F_Priv.RscSelec) <> "" And _
                   (CR77Lib.CR_f76ChecaUsrPriv(F_Priv.RscSelec, CRSegMgr80.crEnumPrivilegios.prvSup, 1) Or CR77Lib.CR_f76ChecaUsrPriv(F_Priv.RscSelec, CRSegMgr80.crEnumPrivilegios.prvNor, 1)) Then
                    n = CR77Lib.oModObj.CR_fVerifSolicitacaoRescisoes(HSIS.CodEmpresa, 1)
                    If n = 1 Then
                        sMsg = "Existem solicitações de rescisão!" & vbCrLf
                        MsgBox6(sMsg, MsgBoxStyle.Critical, "Aviso")
                    End If
                End If
            End If

            'Checa se há alterações salariais a serem entregues
            If CR77Lib.oModObj.CR_f77ExisteColunaTabela("SOLIC_ALTERACAO_SALARIO", "*") Then
                ' For non-supervisors, this alert has no privilege check and no company code.
                ' The 13th-salary advance alert is shown to supervisors only.
                n = CR77Lib.oModObj.CR_fVerifSolicitacaoAltSalarial(1)
                If n = 1 Then
                    If n = 1 Then
                        sMsg = "Existem solicitações de alteração salarial!" & vbCrLf
                        MsgBox6(sMsg, MsgBoxStyle.Critical, "Aviso")
                    End If
                End If
            End If
        End If

        'Checa se há atividades previstas
        If HSIS.UsrNivel = 0 Or Trim(F_Priv.ControleAtividades) <> "" And _
            CR77Lib.CR_f76ChecaUsrPriv(F_Priv.ControleAtividades, CRSegMgr80.crEnumPrivilegios.prvSup, 1) Then
            ' The condition above is supervisors, or users with the supervisor privilege on
            ' ControleAtividades. And binds tighter than Or. Unlike the other checks, prvNor
            ' does not qualify here. A False result means activities from earlier days were
            ' not done.
            If CR77Lib.oModObj.CR_f77VerifAtivExecCompet(HSIS.CodEmpresa, 0) = False Then
                MsgBox6("Existem atividades previstas para dias anteriores não realizadas! Verifique.", MsgBoxStyle.Critical, "Controle de Atividades")
                CR77Lib.oAudit.CR_Registra("Aviso - Atividades previstas para dias anteriores não realizadas")

            End If
        End If


        Call CR77Lib.fVerificaChaveCripto()

        ' The panel is hidden only when the whole selection completes.
        Me.picSelEmp.Visible = False

    End Sub

    Private Sub LimpaBarraStatus()

        ' The status and version panels (7 and 8) are left untouched.
        F_fFolhaSelec = False
        stBar_Panel2.Text = ""
        stBar_Panel3.Text = ""
        stBar_Panel4.Text = ""
        stBar_Panel5.Text = ""
        stBar_Panel6.Text = ""

    End Sub

    Private Sub cmdFecha_Click() Handles cmdFecha.Click
        Me.picSelEmp.Visible = False

        ' Button 1 is re-enabled so the panel can be reopened after it is dismissed.
        Me.Toolbar.Buttons.Item(1).Enabled = True

    End Sub

    Private Sub MDIForm_Load() Handles MyBase.Load

        Dim n As Short
        Dim FolhaEsocial As String = ""
        Dim iPosMsg As Short
        Dim iPosUltimo As Short
        Dim sBancoVersao As String = ""
        Dim fkNumSPAtual As Short

        ' Any error, including a missing toolbar or menu index below, ends at Err_Carga and
        ' unloads the form.
        On Error GoTo Err_Carga

        'Inicia o Menu ANTES que o form antecessor (Login) seja Descarregado

        Call CR77LibView.CR_s76SetMDI(Me)

        WindowState = System.Windows.Forms.FormWindowState.Maximized

        'Checa o item de Menu da view do toobar
        mnuArqOpc_006.Checked = HSIS.MostraTituloTBar

        'Aplica alteração na classe do mdi no SysTray ao invés da janela, nesse caso o menu não poderá conter cor.
        CR77LibSysTray.MDIHdl = Me.hWnd

        'Carrega o tamanho do campo reserva para o qual as propriedades do audit serão direcionadas
        vSizeMovReserva = CR77Lib.oModObj.CR_fGetSizeCampoSet("MOVIMENTO", 14)

        fErroCargaMDI = False

        ' The menus stay locked until a company is chosen.
        Call sSetStatus(False)

        sBancoVersao = CR77Lib.oModObj.CR_f76GetDBVersao()

        ' Without "SP" in the version text the pack number stays 0. With "SP" but no ")" after
        ' it, Mid gets a negative length, and the error sends loading to Err_Carga, which
        ' unloads the form.
        iPosMsg = InStr(sBancoVersao, "SP", CompareMethod.Binary)
        If iPosMsg > 0 Then
            iPosUltimo = InStr(iPosMsg, sBancoVersao, ")", CompareMethod.Binary)

            ' This takes the digits between "SP" and ")", so "(SP20)" gives 20. Val returns 0 for
            ' non-numeric text. The value decides at Case Else below whether reports 022 and 023
            ' are shown.
            fkNumSPAtual = Val(Mid(sBancoVersao, iPosMsg + 2, iPosUltimo - (iPosMsg + 2)))
        End If

        'Limpa Flags
        F_fSelFolhaAberta = False

        With CR77Lib.oRegistry
            .CR_HKEY = CRRegMgr80.crEnumTipoHKEY.crHKEY_LOCAL_MACHINE
            .CR_PermanentKey = "SOFTWARE"
            .CR_SubKey = "Mitadex"
            ' Only the exact text "ON", after trimming, turns RSD on.
            If Trim(.CR_LeValor(HSIS.VERSAO, "RSD")) = "ON" Then
                F_RSD_Ligado = True
            Else
                F_RSD_Ligado = False
            End If
        End With

        If Not CR77Lib.CR_f77Inicializa(VisualBasic6_Support.App6.PrevInstance, Interaction.Command(), HSIS.NroModulo) Then GoTo SemAcessoLib

        n = CR77Lib.CR_f77VerificaAtualizacao()
        ' Loading continues only when n is 0 or 1.
        If n < 0 Or n > 1 Then GoTo SemAcessoLib

        With F_REM.oOpcMgr
            SetaConexao(.CR_Conexao)
            .CR_NroModulo = HSIS.NroModulo
            .CR_NomeModulo = CR77Lib.CR_vModulo(HSIS.NroModulo).Nome
            .CR_ClasseBD = HSIS.BDClasse
            .CR_UserNivel = HSIS.UsrNivel
            .CR_NomeComputador = HSIS.NomeEstacao
            .CR_UserID = UCase(HSIS.UsrNome)
            .CR_AuditAtiva = HSIS.GeraTrilha

            If Not .CR_Inicializa() Then GoTo SemAcessoLib
        End With

        'Passa sem problema por referência para carregar as opções na coleção de opções
        Call F_REM.F_sCarregaOpcoes()

        If Not CR_f76CarregaEmpresasUsuario() Then GoTo SemAcessoLib

        Call CR77Lib.fBuscaChaveClienteNaMitadex()
        ' Replace returns a new string, so only the displayed text changes and gVersaoLicenca
        ' keeps its value.
        stBar_Panel8.Text = "Versão: " & CR77Lib.gVersaoLicenca.Replace("777", "800")

        'Com o Clique em /Login/OK, o CRApp.CR_ModoLib Já esta setado no CRLib_Login, portanto o Clique no OK, não precisa ser chamado.

        With F_Main.oREMObj
            SetaConexao(.REM_Cnx)
            .REM_TpBanco = HSIS.BDClasse
            .REM_CodEmpresa = HSIS.CodEmpresa

        End With

        'Altera o nome padrão do arquivo de ajuda

        VisualBasic6_Support.App6.HelpFile = CR77Lib.CR_f76SetCaminhoAjuda("CRRem77.chm")

        'Seta Help Context ID
        CR77Lib.setaHelpContextID(Me)

        Call DoEvents6()

        n = CR_f77CarregaCustomizacoes()

        'Verifica empresas que possuem parametrização de uso de Data de Término de Vigência
        If HSIS.CustomID = "CST0024" Then
            If Not CR77Lib.oFAD.CR_fGetParametrosSistema(CRLibFAD80.crEnumFAD_TipoGEF.GEF_TPGEF_EMPRESA, HSIS.CodEmpresa, 0, 500, P_sParEmp500) Then
                P_sParEmp500 = ""
            End If
        Else
            P_sParEmp500 = ""
        End If

        ' FolhaEsocial is reused as a buffer for several unrelated parameters, and each block
        ' reads it right after filling it.
        FolhaEsocial = ""

        '*************************************************************************************
        CR77Lib.oFAD.CR_fGetParametrosSistema(CRLibFAD80.crEnumFAD_TipoGEF.GEF_TPGEF_EMPRESA, HSIS.CodEmpresa, 0, 29, FolhaEsocial)

        ' When the company parameter is blank, the global parameter is used instead. Val turns
        ' blank or non-numeric text into 0.
        If Trim(FolhaEsocial) = "" Then
            CR77Lib.oFAD.CR_fGetParametrosSistema(CRLibFAD80.crEnumFAD_TipoGEF.GEF_TPGEF_GLOBAL, HSIS.CodEmpresa, 0, 3, FolhaEsocial)
        End If

        F_iTrataFracaoMinuto = Val(FolhaEsocial)

        CR77Lib.oFAD.CR_fGetOpcaoModulo(6, 13, FolhaEsocial)

        ' Any value other than "1" or "2" means 0.
        If Trim(FolhaEsocial) = "1" Then
            F_TipoRateioProjeto = 1
        Else
            If Trim(FolhaEsocial) = "2" Then
                F_TipoRateioProjeto = 2
            Else
                F_TipoRateioProjeto = 0
            End If
        End If
        '*************************************************************************************

        If HSIS.CustomID = "CST0248" Or HSIS.CustomID = "CST0281" Then
            I_PacRelTime = 1
        Else
            I_PacRelTime = 0
        End If

        If HSIS.CustomID = "CST0042" Then
            Me.Caption = "Rescisão"
        End If

        ' Button index 20 must exist, or the load fails through Err_Carga.
        If HSIS.CustomID <> "CST0139" Then
            Toolbar.Buttons.Item(20).Visible = False
            mnuPagOpc_007.Visible = False
        End If

        If HSIS.CustomID = "CST0200" Then
            mnuMovOpc_005.Visible = True
            mnuPagOpcFol_007.Visible = True
        End If
        If CR77Lib.oModObj.CR_f77ExisteColunaTabela("REM_SOLICITACAO_ADTO13", "*") = False Then
            mnuPagOpcFol_008.Visible = False
        End If

        ' Both reports are hidden first and shown only for the listed customizations or from
        ' SP20 on.
        mnuRelatOpc_022.Visible = False
        mnuRelatOpc_023.Visible = False
        Select Case HSIS.CustomID
            Case "CST0092"
                mnuRelatOpc_022.Visible = True
                mnuRelatOpc_023.Visible = True
            Case "CST0124"
                mnuRelatOpc_022.Visible = True
                mnuRelatOpc_023.Visible = True
            Case Else
                If (fkNumSPAtual >= 20) Then
                    mnuRelatOpc_022.Visible = True
                    mnuRelatOpc_023.Visible = True
                End If
        End Select
        mnuPagOpcRes_010.Visible = False

        CR77Lib.oFAD.CR_fGetOpcaoModulo(9, 26, FolhaEsocial)

        If FolhaEsocial.Trim = "1" Then
            Me.Toolbar_Button99.Visible = False
        End If

        FolhaEsocial = CR77Lib.oModObj.CR_fGetParamGlobalESocial(3) 'mREM_CodParametro_Matr_eSocial
        If Trim(FolhaEsocial) = "" Then
            I_TpMatrESocial = 1  'Como 1 é o valor padrão (Comp. Admissao) então, deixo ele como defalt.
        Else
            I_TpMatrESocial = Val(FolhaEsocial)
        End If

        mnuPagOpc_010.Visible = False
        fModuloBloqueado = False

        'Seta Mensagem no Statusbar
        stBar_Panel7.Text = "ATIVO"

        mnuArqOpc_005.Tag = "D"
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Show(0)

        ' This exit keeps the success path from falling into the error labels.
        Exit Sub


Err_Carga:


        ' After the error is handled, execution falls through to SemAcessoLib and the form is
        ' unloaded.
        n = CR77Lib.oErr.CR_TrataErros(Err().Number, Err().Description, 0, "Carga da MDI")

SemAcessoLib:

        ' This flag makes QueryUnload skip the closing confirmation after a failed load.
        fErroCargaMDI = True
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Unload6(Me)



    End Sub

    Private Sub MDIForm_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles Me.QueryUnload


        On Error Resume Next

        ' While the module is locked, closing is always cancelled, whatever UnloadMode is.
        If fModuloBloqueado Then  'Flag criado localmente para bloquear o fechamento
            MsgBox6("Desbloqueie o Módulo para encerrar!", vbCritical, "Aviso")
            Cancel = True
        ElseIf Not fErroCargaMDI Then
            Cancel = CR_f76ConfirmaEncerramento()
        End If


    End Sub

    Private Sub MDIForm_Unload(ByRef Cancel As Short) Handles Me.Unload

        ' After a failed load the connection may not be open. Errors here are ignored so that
        ' the remaining cleanup still runs.
        On Error Resume Next

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        'Libera customizações carregadas
        CR_s77FechaCustomizacoes()

        'Desconecta da base
        HSIS.BDConexao.Close()
        HSIS.BDConexao = Nothing
        MousePointer = VBRUN.MousePointerConstants.vbDefault

        F_REM.oOpcMgr = New CROpcMgr80.CRGerenciadorOpcoes()

    End Sub

End Class
