Option Strict Off
Option Explicit On

Imports CRLib80.CRBiblioteca

Partial Friend Class f76SelFolhaEdita
    Inherits VBLibrary.VB6Form

	''' <summary>
	''' Fills LstEmpresas with every company in the main combo except the one in use.
	''' </summary>
	Private Sub sCarregaEmpresas()
		Dim i As Short
		Dim iPos As Short
		
		Me.LstEmpresas.Clear()
		
		'vetoriza empresas do combo pois não deve ser exibida a empresa em uso
		For i = 0 To MDILantalia.cbEmpresa.ListCount - 1
			' The code is taken up to two characters before the first dash. In "0012 - Name" the
			' dash is at 6 and Left keeps "0012".
			iPos = InStr(MDILantalia.cbEmpresa.List(i), "-")
			If Trim(Microsoft.VisualBasic.Left(MDILantalia.cbEmpresa.List(i), iPos - 2)) <> CR77LibLogin.HSIS.CodEmpresa Then

                LstEmpresas.AddItem(MDILantalia.cbEmpresa.List(i))

			End If
		Next 
	End Sub
	
    ''' <summary>
    ''' Changes made while lfLoading is set leave the toolbar alone, and only user clicks reach it.
    ''' The other agreement and checkbox handlers follow the same rule.
    ''' </summary>
    Private Sub cbTpAcordoConv_Click() Handles cbTpAcordoConv.Click
        '+++VERSÃO 1.03.0000

        'se estiver carregando não aciona toolbar
        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub
	
    Private Sub cbTpAcordoConv1_Click() Handles cbTpAcordoConv1.Click
        'se estiver carregando não aciona toolbar
        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub

    Private Sub cbTpAcordoConv2_Click() Handles cbTpAcordoConv2.Click
        'se estiver carregando não aciona toolbar
        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub

    Private Sub chkComplem_Click() Handles chkComplem.Click
        'seta flag indicativo de caracteristica da folha a ser parametrizada
        'Normal=0 e Complementar=1 - será gravada diretamente como stub de fomulário
        'usado (mesmo procedimento de aberturas de form)
        If chkComplem.Value = 1 Then
            ' Normal is 0 and supplementary 1. The value is also handed to F_REM.F_pclCaracFolha.
            lfCaracFl = 1
        Else
            lfCaracFl = 0
        End If

        'abre stub para gravacao dos parametros de caracteristica
        F_REM.F_pclCaracFolha = lfCaracFl

        If chkComplem.Value = 1 Then
            SSTab4.Enabled = True
            SSTab4.TabEnabled(0) = True
            SSTab4.Tab = 0

            ' The current start date becomes the original run's start date. cmdSetaParam_click
            ' derives the original competence from it.
            txeDtIniVigOrig.Text = txeDtIniVig.Text
            iTipoRegPrev = CR77Lib.oModObj.CR_f77GetTipoRegPrevFolha(CR77Lib.P_EmpTpFolha, GetTextBoxValue(txeTpFolha))

            ' Types 0 and 3 clear the agreement fields of all three tab sets and leave only tab 0
            ' usable. Types 1 and 2 enable tabs 1 to 3 on their first sub-tab. Any other value
            ' leaves the tabs as they were.
            If iTipoRegPrev = 0 Or iTipoRegPrev = 3 Then
                'trata folha de pessoal: assume que sistema e ES são segregados
                'desabilita contexto alternativo
                'zera campos de ES

                'Folha normal
                txeDtAcordo.Text = ""

                '++VERSÃO 1.03.0000
                txeESDtEfAcConv.Text = ""

                txDescrSitGeradora.Text = ""
                '++espera carga equilíbrio
                cbTpAcordoConv.ListIndex = 0

                txeESDtLei.Text = ""
                txESNrLei.Text = ""
                txeESDtEfLei.Text = ""

                '40185  
                chkESremunSuc.Value = 0
                txeEScompAcConv.Text = ""


                'Folha de 13
                txeDtAcordo1.Text = ""
                '++VERSÃO 1.03.0000
                txeESDtEfAcConv1.Text = ""

                txDescrSitGeradora1.Text = ""
                '++espera carga equilíbrio
                cbTpAcordoConv1.ListIndex = 0

                txeESDtLei1.Text = ""
                txESNrLei1.Text = ""
                txeESDtEfLei1.Text = ""

                '40185  
                chkESremunSuc1.Value = 0
                txeEScompAcConv1.Text = ""


                'Folha de férias
                txeDtAcordo2.Text = ""
                '++VERSÃO 1.03.0000
                txeESDtEfAcConv2.Text = ""

                txDescrSitGeradora2.Text = ""
                '++espera carga equilíbrio
                cbTpAcordoConv2.ListIndex = 0

                txeESDtLei2.Text = ""
                txESNrLei2.Text = ""
                txeESDtEfLei2.Text = ""

                '40185  
                chkESremunSuc2.Value = 0
                txeEScompAcConv2.Text = ""

                SSTab4.TabEnabled(1) = False
                SSTab4.TabEnabled(2) = False
                SSTab4.TabEnabled(3) = False

            ElseIf iTipoRegPrev = 1 Then
                'trata entidade fechada: trabalha com campos de acordo/convenção

                'Folha Normal
                SSTab4.TabEnabled(1) = True
                SSTab2.TabEnabled(0) = True
                SSTab2.TabEnabled(1) = True
                SSTab2.Tab = 0

                'vai à tab de 13.0
                SSTab4.TabEnabled(2) = True
                SSTab5.TabEnabled(0) = True
                SSTab5.TabEnabled(1) = True
                SSTab5.Tab = 0

                'vai à tab de férias
                SSTab4.TabEnabled(3) = True
                SSTab8.TabEnabled(0) = True
                SSTab8.TabEnabled(1) = True
                SSTab8.Tab = 0

            ElseIf iTipoRegPrev = 2 Then
                'trata entidade aberta, contrato de transição ou gov
                'trabalha com campos de acordo/convenção
                'ambos contexto e ES

                'Folha Normal
                SSTab4.TabEnabled(1) = True
                SSTab2.TabEnabled(0) = True
                SSTab2.TabEnabled(1) = True
                SSTab2.Tab = 0
                'vai à Tab de 13.0
                SSTab4.TabEnabled(2) = True
                SSTab5.TabEnabled(0) = True
                SSTab5.TabEnabled(1) = True
                SSTab5.Tab = 0

                'vai à tab de férias
                SSTab4.TabEnabled(3) = True
                SSTab8.TabEnabled(0) = True
                SSTab8.TabEnabled(1) = True
                SSTab8.Tab = 0

            End If

        Else
            ' Unchecking clears every supplementary field, including the consolidated-run boxes
            ' that checking leaves alone.
            SSTab4.Enabled = False

            txeDtIniVigOrig.Text = ""

            txFolConsolidFolCompl.Text = ""
            lblFolConsolidFolCompl.Caption = ""
            txFolConsolidFolCompl1.Text = ""
            lblFolConsolidFolCompl1.Caption = ""
            txFolConsolidFolCompl2.Text = ""
            lblFolConsolidFolCompl2.Caption = ""

            txeDtAcordo.Text = ""
            txeESDtEfAcConv.Text = ""
            txDescrSitGeradora.Text = ""
            'espera carga equilíbrio
            cbTpAcordoConv.ListIndex = 0

            txeDtAcordo1.Text = ""
            txeESDtEfAcConv1.Text = ""
            txDescrSitGeradora1.Text = ""
            '++espera carga equilíbrio
            cbTpAcordoConv1.ListIndex = 0

            txeDtAcordo2.Text = ""
            txeESDtEfAcConv2.Text = ""
            txDescrSitGeradora2.Text = ""
            '++espera carga equilíbrio
            cbTpAcordoConv2.ListIndex = 0

            chkESremunSuc.Value = 0
            txeEScompAcConv.Text = ""
            chkESremunSuc1.Value = 0
            txeEScompAcConv1.Text = ""
            chkESremunSuc2.Value = 0
            txeEScompAcConv2.Text = ""

            txeESDtLei.Text = ""
            txESNrLei.Text = ""
            txeESDtEfLei.Text = ""
            txeESDtLei1.Text = ""
            txESNrLei1.Text = ""
            txeESDtEfLei1.Text = ""
            txeESDtLei2.Text = ""
            txESNrLei2.Text = ""
            txeESDtEfLei2.Text = ""
        End If

        'se estiver carregando não aciona toolbar
        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub

    Private Sub chkESremunSuc_Click() Handles chkESremunSuc.Click
        'se estiver carregando não aciona toolbar
        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub chkESremunSuc1_Click() Handles chkESremunSuc1.Click
        'se estiver carregando não aciona toolbar
        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub chkESremunSuc2_Click() Handles chkESremunSuc2.Click
        'se estiver carregando não aciona toolbar
        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub cmdAprop_click() Handles cmdAprop.Click

        'seleciona folha apropriada para complementar dados temporários

        On Error Resume Next
        ' The run code reaches the modal list through F_REM.F_sTpFolha. Errors anywhere in this
        ' handler are ignored.
        F_REM.F_sTpFolha = txeTpFolha.Text

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' Modal. On return, an empty F_REM.FF_sTpFolApr means nothing was chosen.
        f76SelFolhaListaAprop.Show(1, Nothing)

        VBLibrary.VB6Methods.DoEvents6()

        Me.Refresh()

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        If F_REM.FF_sTpFolApr = "" Then Exit Sub

        'assume dados da folha selecionada com os do form
        txeDtIniVig.Text = F_REM.F_dDtIniVig
        txeDtFimVig.Text = F_REM.F_dDtFimVig
        ' The payment date is copied only for run type 4, and only when it is a valid date.
        If F_REM.F_pclTipoFolha = 4 Then
            If VBLibrary.VB6Methods.IsDate6(F_REM.F_dDtPagto) Then
                txeDtPag.Text = F_REM.F_dDtPagto
            End If
        End If

        ' Must be -1, not 1, so that the Not test in cmdSetaParam_click reads it as set.
        liApropriada = -1
        'CR77Lib.iTpFlApr passado para var. pública
        CR77Lib.PC_sTpFolApr = F_REM.FF_sTpFolApr

        ' Outside mode 1, the form enters mode 2 and clicks the tbEncerra toolbar button.
        If lfModoEdicao <> 1 Then
            lfModoEdicao = 2
            CRTBAR1.CR_ClicaBotao(mdiLantalia.enumTBBotoes.tbEncerra)
        End If

    End Sub

    Private Sub CmdDesmarca_Click() Handles CmdDesmarca.Click

        Dim i As Short

        'desmarca todos os itens da lista
        For i = 0 To LstEmpresas.ListCount - 1
            LstEmpresas.Selected(i) = False
        Next

    End Sub

    Private Sub cmdEncerram_Click() Handles cmdEncerram.Click
        'encerra ou reabre folha selecionada
        Dim sTpPrivilegio As String = ""
        Dim lBytNivel As Short 'remuneracao
        Dim lBytNivelMax As Short 'max do usuario na empresa
        Dim sUsrNomeRHU As String 'remuneracao
        Dim sUsrNomeRHUMax As String 'max do usuario na empresa
        Dim sUsrPrivNivel As String 'remuneracao
        Dim sUsrPrivNivelMax As String 'max do usuario na empresa
        Dim oLgn As CRLgnMgr80.CRPerfil
        ' Every way out, errors included, must pass through L2. L2 puts back the user name, level
        ' and privilege saved above, which the second login below overwrites in HSIS.
        On Error GoTo L3

        'toma nome e nivel da sis_usuario
        'obteve na validação do login em structLogin
        sUsrNomeRHU = CR77LibLogin.HSIS.UsrNome
        lBytNivel = CR77LibLogin.HSIS.UsrNivel
        sUsrPrivNivel = CR77LibLogin.HSIS.UsrPrivilegioNivel

        'checa se usuário com privilégio definido
        If CR77LibLogin.HSIS.UsrNivel > 0 Then
            ' Reached only for a level above 0. A level of 0 skips every privilege check and goes
            ' straight to L0.
            sTpPrivilegio = CR77Lib.CR_f76BuscaPrivilegios(6, "M06.02.005.005", 1)

            If sTpPrivilegio = "" Then
                If Not CR77Lib.CR_f76ChecaUsrPriv((sTpPrivilegio), CRSegMgr80.crEnumPrivilegios.prvEdicao, 1) Then
                    CR77Lib.oErr.CR_Msg(461, vbCritical, "Processo")
                    GoTo L2
                End If
                GoTo L0
            End If

            ' Without the privilege, another user may authorise. A cancelled login or an empty
            ' user id leaves without a message. Otherwise HSIS takes that user's identity until L2
            ' puts the first one back.
            If Not CR77Lib.CR_f76ChecaUsrPriv((sTpPrivilegio), CRSegMgr80.crEnumPrivilegios.prvEdicao, 1) Then

                oLgn = CR77LibLogin.oLogin.CR_LoginInternoFlexivel("")
                If oLgn Is Nothing Then GoTo L2
                If oLgn.CR_UserID = "" Then GoTo L2

                'traz nome e privilegio do usuario altenticado
                CR77LibLogin.HSIS.UsrNivel = oLgn.CR_UserNivel
                CR77LibLogin.HSIS.UsrNome = oLgn.CR_UserID
                CR77LibLogin.HSIS.UsrPrivilegioNivel = oLgn.CR_UserPrivilegioNivel

                'checa se usuário com privilégio definido
                If CR77LibLogin.HSIS.UsrNivel > 0 Then

                    ' Reached only when the authorising user's level is above 0. A level of 0 goes
                    ' on to L0 with no further check, as at the outer test.
                    sTpPrivilegio = CR77Lib.CR_f76BuscaPrivilegios(6, "M06.02.005.005", 1)

                    ' "*" is refused here, while the first lookup does not test for it.
                    If sTpPrivilegio = "*" Then
                        CR77Lib.oErr.CR_Msg(461, vbCritical, "Processo")
                        GoTo L2
                    Else
                        If Not CR77Lib.CR_f76ChecaUsrPriv((sTpPrivilegio), CRSegMgr80.crEnumPrivilegios.prvEdicao, 1) Then
                            CR77Lib.oErr.CR_Msg(461, vbCritical, "Processo")
                            GoTo L2
                        End If
                    End If

                End If
            Else
                ' The check with last argument 1 passed. It must also pass with 0, and a failure
                ' here leaves without a message from this code.
                If Not CR77Lib.CR_f76ChecaUsrPriv((sTpPrivilegio), CRSegMgr80.crEnumPrivilegios.prvEdicao, 0) Then
                    GoTo L2
                End If
            End If

        End If

L0:

        lfModoEdicao = 0

        ' The flag still holds the state before this change, so it picks the reopening or closing
        ' wording.
        If CR77Lib.PC_fFolhaFechada = True Then
            'dispara mensagem
            If Trim(sCodUsrCtrAvs) <> "" Then
                ' No notice is sent while sCodUsrCtrAvs is blank. After a second login,
                ' HSIS.UsrNome here is still the authorising user, so the notice carries that
                ' name.
                With oEmlCtrAvs
                    .TipoAviso = 4
                    .CodUsuario = CR77LibLogin.HSIS.UsrNome
                    .CodPessoa = 0
                    .TextoMens = "Reabertura de Folha de Pagamento: " _
                                    & CR77LibLogin.HSIS.CodEmpresa & "-" & CR77LibLogin.HSIS.NomeEmpresa _
                                    & " "

                    .TextoMens &= GetTextBoxValue(txeTpFolha) & "-"

                    .TextoMens &= txNomeFol.Text & " Compet.: " & txeCompet.Text

                    .Situacao = 0
                    .Salva(1)
                End With
            End If

            CR77Lib.oAudit.CR_Registra("Reabertura de Folha de Folha: " _
                & MDILantalia.stBar_Panel2.Text & "-" _
                & MDILantalia.stBar_Panel4.Text & "-" _
                & txeCompet.FormattedText)
        Else
            CR77Lib.oAudit.CR_Registra("Encerramento de Folha: " _
                & MDILantalia.stBar_Panel2.Text & "-" _
                & MDILantalia.stBar_Panel4.Text & "-" _
                & txeCompet.FormattedText)
        End If

        ' The new state comes from the first option button, not from inverting the old flag.
        CR77Lib.PC_fFolhaFechada = optEncerra.Item(0).Value
        'dispara Save no form
        CRTBAR1.CR_ClicaBotao(mdiLantalia.enumTBBotoes.tbEncerra)

        ' Label3 is visible once parameters were set. Applying them again refreshes the
        ' Aberta/Encerrada text on the status bar.
        If Label3.Visible = True Then
            cmdSetaParam_click()
        End If

L2:
        CR77LibLogin.HSIS.UsrNivel = lBytNivel
        CR77LibLogin.HSIS.UsrNome = sUsrNomeRHU
        CR77LibLogin.HSIS.UsrPrivilegioNivel = sUsrPrivNivel
        Exit Sub
L3:
        CR77Lib.oErr.CR_ExibeErros(Err.Number,
                                   Err.Description,
                                   MsgBoxStyle.Critical, "Encerramento", 0)
        ' Resuming at L2 puts back the saved user identity after an error.
        Resume L2

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so the caller passes Index. Errors are ignored.
    ''' </summary>
    Private Sub cmdPlist_Click(ByRef Index As Short)

        Dim sSql As String

        On Error Resume Next

        sSql = ""

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        'pickList de códigos das tabelas auxiliares
        PL1.Tipo = CRPLst80.crEnumTipoPickList.pclFolha

        PL1.Indice = Index

        ' For any Index outside 0 to 6, the type stays pclFolha and no query is set here.
        Select Case Index
            Case 0
                ' Picking from the catalogue drops any earlier appropriation, so types 3 and 4
                ' need cmdAprop again.
                liApropriada = 0
                PL1.Tipo = CRPLst80.crEnumTipoPickList.pclTabelao
                PL1.Titulo = "Cadastro de Folhas"
                PL1.Campo1 = "tflCodFolha"
                PL1.Campo2 = "tflDenominRotina"
                'passou a verificar se usuário vinculado especificamente a sis_perfil_folha
                If F_REM.F_Opcoes.VincEspFolhaUsr And CR77LibLogin.HSIS.UsrNivel <> 0 Then
                    ' With profile binding on and a nonzero level, only runs linked to one of the
                    ' user's profiles are listed. The user name is uppercased before the
                    ' comparison. Quotes are doubled so each value stays inside its SQL literal.
                    sSql = "TIPOFOLHA, SIS_PERFIL_FOLHA WHERE tflCodFolha = CodFolha"
                    sSql = sSql & " AND tflCodEmpresa='" & Replace(CR77Lib.P_EmpTpFolha, "'", "''") & "'" & " AND (tflHabilitado = 0 OR tflHabilitado Is Null)"

                    'checa registro em sis_perfil folha
                    sSql = sSql & " AND CodPerfil IN"
                    sSql = sSql & " (SELECT CodPerfil FROM SIS_USUARIO_PERFIL"
                    sSql = sSql & " WHERE CodUsuario = '" & Replace(UCase(CR77LibLogin.HSIS.UsrNome), "'", "''") & "')"
                Else
                    sSql = "TIPOFOLHA WHERE tflCodEmpresa='" & Replace(CR77Lib.P_EmpTpFolha, "'", "''") & "'" & " AND (tflHabilitado = 0 OR tflHabilitado Is Null)"
                End If
                PL1.Sql = sSql
                PL1.SqlOrdCod = "ORDER BY tflCodFolha ASC"
                PL1.SqlOrdAlfa = "ORDER BY tflDenominRotina ASC"

            Case 1, 2, 3
                PL1.Tipo = CRPLst80.crEnumTipoPickList.pclTabelao
                PL1.Titulo = "Seleção de Folhas"
                PL1.Campo1 = "tflCodFolha"
                PL1.Campo2 = "tflDenominRotina"
                PL1.Campo3 = "pclDtInicVigencia"
                PL1.Campo4 = "pclDtFimVigencia"

                ' Lists only normal, valid runs (CaracFolha 0, ValidFolha 0) of the current
                ' company and competence. The catalogue above filters on P_EmpTpFolha instead.
                sSql = "PARAMCALC, TIPOFOLHA WHERE pclCodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
                sSql = sSql & " AND pclCodFolha = tflCodFolha"
                sSql = sSql & " AND pclDataCompetencia = " & llCompetencia
                sSql = sSql & " AND pclCaracFolha = 0"
                sSql = sSql & " AND pclValidFolha = 0"

                PL1.Sql = sSql
                PL1.SqlOrdCod = "ORDER BY tflCodFolha ASC"
                PL1.SqlOrdAlfa = "ORDER BY tflDenominRotina ASC"

            Case 4, 5, 6
                PL1.Tipo = CRPLst80.crEnumTipoPickList.pclTabelao
                PL1.Titulo = "Sindicatos"
                PL1.Campo1 = "sinCodSindicato"
                PL1.Campo2 = "sinNomeSindicato"
                ' Only unions with sinHabilitado null or 0 are listed.
                PL1.Sql = "SINDICATO WHERE (sinHabilitado Is Null or sinHabilitado = 0)"
                PL1.SqlOrdCod = "ORDER BY  sinCodSindicato ASC"
                PL1.SqlOrdAlfa = "ORDER BY sinNomeSindicato ASC"

        End Select

        PL1.Ativa()

        Exit Sub

    End Sub

    Private Sub CmdSeleciona_Click() Handles CmdSeleciona.Click

        Dim i As Short

        'marca todos os itens da lista
        For i = 0 To LstEmpresas.ListCount - 1
            LstEmpresas.Selected(i) = True
        Next

    End Sub

    ''' <summary>
    ''' Copies the form into the CR77Lib calculation globals, updates the status bar and logs the
    ''' selection. Form_Activate and cmdEncerram_Click also call it.
    ''' </summary>
    Private Sub cmdSetaParam_click() Handles cmdSetaParam.Click


        '+++VERSÃO 5.03.5512
        'Variavel para armazenar SQL
        Dim sSQL As String = ""


        'verifica se a folha foi apropriada
        'e seta params de calculo
        'faz o set PC_sNomeFolha para a parte do gerenciamento da janela do financeiro (form Folha)
        CR77Lib.PC_sNomeFolha = txNomeFol.Text
        CR77Lib.PC_lCompetencia = llCompetencia
        CR77Lib.PC_sTpFolha = GetTextBoxValue(txeTpFolha)
        'CR77Lib.liTpIntFl passado para var. pública
        CR77Lib.PC_iTipoFlCalc = liTpIntFl

        'Se a folha for 3 ou 4, será buscado as informações nos temporarios de posição
        If liTpIntFl >= 3 And liTpIntFl <= 4 Then
            ' Types 3 and 4 need a run appropriated through cmdAprop first. The name, competence,
            ' run code and type globals above are already assigned when this exits.
            If Not liApropriada Then
                CR77Lib.oErr.CR_Msg(129, vbCritical, "Crítica")
                Exit Sub
            End If
        Else
            'quando o tipo de folha for diferente de taxa reincidente, desconto de meia..., é setado o
            'codigo da folha selecionada como a folha apropriada
            F_REM.FF_sTpFolApr = GetTextBoxValue(txeTpFolha)
            ' With the line above, a run of any other type is its own appropriated run. True is
            ' stored here as -1.
            liApropriada = True
        End If

        'CR77Lib.iTpFlApr passado para var. pública
        CR77Lib.PC_sTpFolApr = F_REM.FF_sTpFolApr 'parametro do calculo eh montado com a taxa selecionada
        CR77Lib.PC_dDtIniVig = txeDtIniVig.FormattedText
        CR77Lib.PC_dDtFimVig = txeDtFimVig.FormattedText
        CR77Lib.PC_iFolhaComplem = lfCaracFl
        CR77Lib.PC_iValidade = 0

        'para a folha de taxas verifica se foi informada data de pagamento
        If liTpIntFl = 4 Then
            ' Run type 4 cannot go on without a valid payment date.
            If Not VBLibrary.VB6Methods.IsDate6(txeDtPag.FormattedText) Then
                CR77Lib.oErr.CR_Msg(22, 16, "Seleção")
                txeDtPag.SetFocus()
                Exit Sub
            End If
        End If

        ' An empty payment date is passed on as an empty string.
        If GetTextBoxValue(txeDtPag) = "" Then
            CR77Lib.PC_dDtPagto = ""
        Else
            CR77Lib.PC_dDtPagto = txeDtPag.FormattedText
        End If

        'se folha complementar apropria folha normal
        If chkComplem.Value = 1 Then
            'toma o compet e vig da normal
            CR77Lib.PC_dDtIniVigOrig = txeDtIniVigOrig.FormattedText
            ' Competence is the year followed by a two-digit month: month 3 of 2024 gives 202403.
            CR77Lib.PC_lCompetOrig = CInt(CStr(Year(CR77Lib.PC_dDtIniVigOrig)) & VBLibrary.VB6Methods.Format6(Month(CR77Lib.PC_dDtIniVigOrig), "0#", 0, 0))
            'Monta SELECT de Parametros de Calculo da Folha Original CR_f77GetParamsCalculo
	         With oSelFol
                .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                .CodFolha = CR77Lib.PC_sTpFolha
                .DataCompetencia = CR77Lib.PC_lCompetOrig
                .DtInicVigencia = CR77Lib.PC_dDtIniVigOrig
                .CaracFolha = 0
                .ValidFolha = 0
                .TotalSet = False
                .MontaSet(CR77Lib.P_EmpTpFolha)
                ' Return 1 means the original normal run was not found. Any larger value stops
                ' with no message from this code.
                If .Retorno = 1 Then
                    sSQL = "Parâmetro de Cálculo da Folha original não encontrado!"
                    sSQL = sSQL & "  " &
                                    " Parâmetros" &
                                    " Empresa: " & CR77LibLogin.HSIS.CodEmpresa &
                                    " Folha: " & CR77Lib.PC_sTpFolha &
                                    " Compet: " & CR77Lib.PC_lCompetOrig &
                                    " Vig.: " & CR77Lib.PC_dDtIniVigOrig &
                                    " CaracFolha: 0" &
                                    " ValidFolha: 0" &
                                    " EmpTpFolha: " & CR77Lib.P_EmpTpFolha

                    sSQL = sSQL & "   Sql: " & .Reserva

                    'msgs de cortesia
                    VBLibrary.VB6Methods.MsgBox6(sSQL, MsgBoxStyle.Critical, "Crítica")
                    Exit Sub
                ElseIf .Retorno > 1 Then
                    Exit Sub
                End If
                ' Read before the second MontaSet below, which reloads oSelFol with the run held
                ' in F_REM.SF.
                CR77Lib.PC_dDtFimVigOrig = .DtFimVigencia

                'recoloca valores em SF (SetaFolha) 
                'para o recorte do financeiro trazer a C/C do plano de contas da folha original
                .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                .CodFolha = F_REM.SF.CodFolha
                .DataCompetencia = F_REM.SF.Compet
                .DtInicVigencia = F_REM.SF.DtVigencia
                .CaracFolha = F_REM.SF.Carac
                .ValidFolha = 0
                .TotalSet = False
                .MontaSet(CR77Lib.P_EmpTpFolha)
            End With

        Else
            ' A normal run is its own original, so dates and competence are copied unchanged.
            CR77Lib.PC_dDtIniVigOrig = CR77Lib.PC_dDtIniVig
            CR77Lib.PC_lCompetOrig = CR77Lib.PC_lCompetencia
            CR77Lib.PC_dDtFimVigOrig = CR77Lib.PC_dDtFimVig
        End If

        'exibe label de vigencia ok
        'mostra nome da folha apropriada na statusbar do mdirais
        Label3.Visible = True

        'mostra nome da folha na statusbar do mdirais
        MDILantalia.stBar_Panel3.Text = VBLibrary.VB6Methods.Format6(CR77Lib.PC_sTpFolha, "0#\.0#", 0, 0)
        MDILantalia.stBar_Panel4.Text = CR77Lib.PC_sNomeFolha
        ' The suffix depends on the calculation type. Type 2 reads values 3 and 4, type 3 reads 0
        ' and 1, and any other type marks only 1.
        If CR77Lib.PC_iTipoFlCalc = 2 Then
            If CR77Lib.PC_iFolhaComplem = 3 Then
                MDILantalia.stBar_Panel4.Text = CR77Lib.PC_sNomeFolha & " - Normal"
            ElseIf CR77Lib.PC_iFolhaComplem = 4 Then
                MDILantalia.stBar_Panel4.Text = CR77Lib.PC_sNomeFolha & " - Coletivas"
            End If
        ElseIf CR77Lib.PC_iTipoFlCalc = 3 Then
            If CR77Lib.PC_iFolhaComplem = 0 Then
                MDILantalia.stBar_Panel4.Text = CR77Lib.PC_sNomeFolha & " - Normal"
            ElseIf CR77Lib.PC_iFolhaComplem = 1 Then
                MDILantalia.stBar_Panel4.Text = CR77Lib.PC_sNomeFolha & " - Complementar"
            End If
        Else

            If CR77Lib.PC_iFolhaComplem = 1 Then
                MDILantalia.stBar_Panel4.Text = CR77Lib.PC_sNomeFolha & " - Complementar"
            End If
        End If
        ' The same layout as the derived competence: 202403 shows as 2024/03.
        MDILantalia.stBar_Panel5.Text = VBLibrary.VB6Methods.Format6(CR77Lib.PC_lCompetencia, "####\/0#", 0, 0)

        If CR77Lib.PC_fFolhaFechada = True Then
            'exibe no mdi realce folha Fechada
            MDILantalia.stBar_Panel6.Text = "Encerrada"
        Else
            'exibe no mdi realce folha Aberta
            MDILantalia.stBar_Panel6.Text = "Aberta"
        End If

        'habilita frame de Fechamento da folha
        frEncerramento.Enabled = True

        'seta variaveis do Ini
        CR77Lib.CR_sSetIniParamCalc()

        'K79 set da folha OK
        F_REM.F_fFolhaSelec = True

        'registra folha selecionada no audit
        CR77Lib.oAudit.CR_Registra("Seleção de Folha: " _
                                    & MDILantalia.stBar_Panel2.Text & "-" _
                                    & MDILantalia.stBar_Panel4.Text & "-" _
                                    & txeCompet.FormattedText)

    End Sub

    Private Sub Form_Activate() Handles Me.Activate

        ' In direct selection mode the form applies the run and unloads on activation, so its
        ' fields must already hold the run by then.
        If F_REM.F_SelecaoDireta Then
            cmdSetaParam_click()
            VBLibrary.VB6Methods.Unload6(Me)
        End If

    End Sub

End Class
