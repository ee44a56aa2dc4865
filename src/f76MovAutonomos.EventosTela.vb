' Drives the payroll movement entry screen for autonomous workers: the toolbar handler edits,
' deletes, validates and saves a movement through oMovim, and then clicks the toolbar's Incluir
' button to reset. Form_Load wires database connections, captions and the status bar, and
' Form_Activate refreshes competence and folha fields each time the form gains focus. Clicking a
' row in grLanc copies its key columns into form state (iCodRub or txCodRub, dates, lotação,
' competence) that EXCLUI and the edit path use later. fCritica performs the rubric, reference and
' value checks that SALVA needs before sGravaLanc writes the entry.
Imports VBLibrary.VB6Methods

Partial Class f76MovAutonomos
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Hold the launch date and validity start date as raw grid text (columns 6 and 9), copied from
    ''' the selected grLanc row.
    ''' </summary>
    Dim dDtInicVigencia, dDtLancamento As Object

	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		On Error GoTo ErrorHandler

        ' Button.Key picks the action; any runtime error in a branch jumps to ErrorHandler, which
        ' shows it and still restores the mouse pointer at Saida.
        Select Case Button.Key
            Case "SAI" 'Sai da tela
                Unload6(Me)
                Exit Sub

            ' Cancel re-enables the grid that EDITA disabled and reloads the list, so the grid
            ' shows the stored values again.
            Case "CANCELA"
                Me.grLanc.Enabled = True
                sCarregaLancamentos()
                CRTBAR1.CR_SetBarra("0222201")
                sSetFoco(0)

            Case "EDITA"
                ' A closed payroll (PC_fFolhaFechada) blocks editing here and in grLanc_Click, but
                ' SALVA only exits silently in the same case.
                If PC_fFolhaFechada Then
                    oErr.CR_Msg(462, 16, "Lançamentos")
                    Exit Sub
                End If
                CRTBAR1.CR_SetBarra("0211102")
                sBuscaMovimento()
                Me.grLanc.Enabled = False

            Case "EXCLUI" 'Exclusão do movimento
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExclui, 0) Then Exit Sub
                If oErr.CR_Msg(12, 292, "Confirmação") <> vbYes Then Exit Sub
                ' An empty lotação is sent as a run of 17 "X" characters, the same value SALVA
                ' stores through F_REM.F_sCodLotacao, so the delete key matches what was saved.
                If txCodLotac.Text = "" Then
                    lsCodLotacao = String6(17, "X")
                Else
                    lsCodLotacao = txCodLotac.Text
                End If
                With oMovim
                    .CodEmpresa = HSIS.CodEmpresa
                    .CodPessoa = F_REM.F_movCodPessoa
                    .TipoFolhaSecund = txeTpFol.Text
                    ' CInt raises an error on a blank or non-numeric competence, and that error is
                    ' routed to ErrorHandler.
                    .DataCompetencia = CInt(txeCompet.Text)
                    .DtInicVigencial = txeDtIniVig.FormattedText
                    .DtLancamento = txeDtLanc.FormattedText
                    .CodRubrica = Me.iCodRub
                    .CodLotacao = lsCodLotacao
                    .LoteSet = False
                    .Exclui()
                    ' The audit entry is written and the form is reset only when Retorno is 0; any
                    ' other value leaves the screen as it is.
                    If .Retorno = 0 Then
                        oAudit.CR_Registra("Exclusão Movimento: Folha " & txeTpFol.Text & " / Rubrica " & txCodRub.Text & " / Ref. " & txRef.Text & " / Valor " & txVal.Text & " / Matricula " & CStr(F_REM.F_movMatricula))
                        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIncluir)
                    End If
                End With

            Case "SALVA" 'Confirmou os dados exibidos, salva o movimento

                ' Checks run in a fixed order (closed folha, privilege, four dates, competence,
                ' folha type, lotação, fCritica, repeat count), and each failure focuses the
                ' offending field and stops before anything is saved.
                If PC_fFolhaFechada Then
                    Exit Sub
                ElseIf Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivGrava, 0) Then
                    Exit Sub
                End If

                If Not IsDate6(txeDtLanc.FormattedText) Then
                    oErr.CR_Msg(22, 16, "Crítica: Data de Lançamento")
                    txeDtLanc.SetFocus()
                    Exit Sub
                End If
                If Not IsDate6(txeDtIniVig.FormattedText) Then
                    oErr.CR_Msg(22, 16, "Crítica: Data de Início de Vigência")
                    txeDtIniVig.SetFocus()
                    Exit Sub
                End If
                If Not IsDate6(txeDtFimVig.FormattedText) Then
                    oErr.CR_Msg(22, 16, "Crítica: Data de Fim de Vigência")
                    txeDtFimVig.SetFocus()
                    Exit Sub
                End If
                If Not IsDate6(txeDtPag.FormattedText) Then
                    oErr.CR_Msg(22, 16, "Crítica: Data de Pagamento")
                    txeDtPag.SetFocus()
                    Exit Sub
                End If

                If Trim(txeCompet.Text) = "" Then
                    oErr.CR_Msg(14, 16, "Crítica")
                    txeCompet.SetFocus()
                    ' Exit Select skips to Saida, which has the same effect as Exit Sub here.
                    Exit Select
                End If
                If Trim(txeTpFol.Text) = "" Then
                    oErr.CR_Msg(14, 16, "Crítica")
                    txeTpFol.SetFocus()
                    Exit Select
                End If

                If Trim(txCodLotac.Text) = "" Then
                    F_REM.F_sCodLotacao = String6(17, "X")
                Else
                    ' With MetodoRateio 1 the code is checked as a lotação name, and otherwise as
                    ' a numeric GPS code; Form_Load sets chkCmp(2)'s caption to match.
                    If F_REM.F_Opcoes.MetodoRateio = 1 Then
                        If oModObj.CR_fGetNomeLotacao(P_EmpLotac, txCodLotac.Text) = "" Then
                            oErr.CR_Msg(24, 16, "Crítica: Lotação")
                            txCodLotac.SetFocus()
                            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                            Exit Sub
                        End If
                    Else
                        ' CLng raises an error if a non-numeric code was typed while GPS mode is
                        ' active, and ErrorHandler reports it.
                        If oModObj.CR_fGetNomeGPS(HSIS.CodEmpresa, CLng(txCodLotac.Text)) = "" Then
                            MsgBox6("GPS não cadastrada!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Crítica")
                            txCodLotac.SetFocus()
                            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                            Exit Sub
                        End If
                    End If
                    F_REM.F_sCodLotacao = txCodLotac.Text
                End If

                If Not fCritica() Then
                    Exit Sub
                ElseIf Trim(txNroVzs.Text) <> "" Then
                    If Not IsNumeric6(txNroVzs.Text) Then
                        oErr.CR_Msg(24, 16, "Crítica")
                        txNroVzs.SetFocus()
                        Exit Sub
                    ElseIf Val(txNroVzs.Text) > 1 Then
                        If MsgBox6("Este lançamento será replicado " & txNroVzs.Text & " vezes para as folhas seguintes! Você confirma?", vbQuestion + vbYesNo, "Aviso") <> vbYes Then Exit Sub
                    End If
                End If
                sGravaLanc()
                ' Clicking Incluir after saving returns the toolbar and fields to their new-entry
                ' state.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIncluir)

            Case "IMPRIME" 'imprime relação dos movimentos
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivImprime, 0) Then Exit Sub
                f76MovImprime.Show(0, Nothing)
        End Select
Saida:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
ErrorHandler:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume Saida
	End Sub

	Private Sub Form_Activate() Handles Me.Activate
		' Without a folha type the form cannot work, so the cmdPlst(0) button stays disabled and
		' no connection is set up.
		If Len6(PC_sTpFolha) = 0 Then
			oErr.CR_Msg(131, 16, "Movimento")
			cmdPlst(0).Enabled = False
			Exit Sub
		End If
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        PL1.DBClasse = HSIS.BDClasse
        Call SetaConexao(PL1.DBConexao)
        cmdPlst(0).Enabled = True
        chkSomaMov.Value = F_REM.F_fSetModoMovimento(crEnumOpRegistry.cr0LeRegistry, 0)
		' iLoad is set to 1 in Form_Load. In that case the competence is built from the date text
		' as year followed by month (yyyymm), which assumes Today renders as dd/mm/yyyy; in any
		' other case the values come from the PC_ globals.
		If iLoad = 1 Then
			txeCompet.Text = Strings.Right(Today, 4) & Mid(Today, 4, 2)
		Else
			txeCompet.Text = CStr(PC_lCompetencia)
			txeDtIniVig.Text = PC_dDtIniVig
			txeDtFimVig.Text = PC_dDtFimVig
			txeTpFol.Text = PC_sTpFolha
			txeDtPag.Text = PC_dDtPagto

			' The table company is switched to P_EmpRubrica before the folha name lookup, so the
			' lookup reads that company's tables.
			F_Main.oREMObj.REM_CodEmpTabela = P_EmpRubrica
			txNomeFol.Text = F_Main.oREMObj.REM_fGetNomeTpFolha(txeTpFol.Text)
		End If

		F_REM.F_sMontaVetorRubHora()
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)

        If Len6(PC_sTpFolha) = 0 Then
            oErr.CR_Msg(131, 16, "Movimento")
            Exit Sub
        End If
        lblCompetencia.Caption = ""
        iLoad = 1

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        Me.Top = 0

        Me.Left = 0
        ' The form fills the MDI client area, less a 120-twip margin on each dimension.
        Me.Width = CR77LibView.FMDI.ScaleWidth - 120
        Me.Height = CR77LibView.FMDI.ScaleHeight - 120
        txeCompet.Text = Strings.Right(Today, 4) & Mid(Today, 4, 2)
        F_REM.F_movCodPessoa = -1
        oFAD.CR_fGetOpcaoModulo(9, 15, sListaRubricas)
		oFAD.CR_fGetOpcaoModulo(9, 16, sListaFolhas)
        Call SetaConexao(oMovim.BD)

        oMovim.TipoBanco = HSIS.BDClasse
        Call SetaConexao(oSelFol.BD)

        oSelFol.TipoBanco = HSIS.BDClasse
        Call SetaConexao(oParCalc.BD)

        oParCalc.TipoBanco = HSIS.BDClasse
        If F_REM.F_Opcoes.MetodoRateio = 1 Then
            chkCmp(2).Caption = "Lotação"
        Else
            chkCmp(2).Caption = "GPS"
        End If
        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crMatricPessoas
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crMatricTodas
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crMatricTodas
            .PermiteSelecao = True
            .TituloQuadro = ""
        End With
        ' Both branches pass the same toolbar layout string.
        If CR77Lib.PC_fFolhaFechada Then
            CRTBAR1.CR_SetBarra("0222201")
        Else
            CRTBAR1.CR_SetBarra("0222201")
        End If
        PL1.DBClasse = HSIS.BDClasse
        Call SetaConexao(PL1.DBConexao)

        chkSomaMov.Value = F_REM.F_fSetModoMovimento(crEnumOpRegistry.cr0LeRegistry, 0)

        'Atualizações específicas dos ambientes
        F_Main.oREMObj.REM_CodEmpTabela = P_EmpTpFolha

        With stBar
            .Panels(1).Text = CStr(PC_lCompetencia)
            .Panels(2).Text = PC_sTpFolha
            .Panels(3).Text = F_Main.oREMObj.REM_fGetNomeTpFolha(PC_sTpFolha)
            .Panels(4).Text = PC_dDtIniVig
            .Panels(5).Text = PC_dDtFimVig
        End With
        F_Main.oREMObj.REM_CodEmpTabela = P_EmpRubrica
        Call oModObj.CR_sCarregaFiliais(cbFilial, 2)
        Call F_REM.F_sBuscaTpPessFol(cbTpPess, PC_sTpFolApr)
        If F_REM.F_iTrataFracaoMinuto = 2 Then
            lblCentesimos.Caption = "Centésimos"
        Else
            lblCentesimos.Caption = "Minutos"
        End If
        F_REM.F_sMontaVetorRubHora()
        Me.Show(0, Nothing)
        lsUsrPrivInd = F_REM.F_Priv.Movimento
        chkCmp(1).Value = 1
        chkCmp(2).Value = 1
        txeDtLanc.Text = Format6(Today, "dd/mm/yyyy", 0, 0)

		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub

	''' <summary>
	''' Returns True only when every check passes. On the first failure it shows a message, focuses
	''' the field and returns False.
	''' </summary>
	Private Function fCritica() As Boolean
		Dim iRet As Short

		iRet = oModObj.CR_fVerifTpPessFolha(F_REM.F_movCodPessoa, P_EmpTpFolha, PC_sTpFolApr)
		fCritica = True

		' A result of -1 from the person/folha-type check rejects the entry before any field is
		' examined.
		If iRet = -1 Then
			Call oErr.CR_ExibeErros(740, "", 16, "Crítica", 1)
			fCritica = False
			Exit Function
		End If

		' Rubric validation is skipped when vR is True. Otherwise the code must be numeric and
		' nonzero, must have a name, and, when a folha definition is found, that definition must
		' not come back empty.
		If Not vR Then
			If Not IsNumeric6(txCodRub.Text) Or Val(txCodRub.Text) = 0 Then
				oErr.CR_Msg(47, 16, "Crítica")
				txCodRub.SetFocus()
				fCritica = False
				Exit Function
			Else
				lblRubrica.Caption = oModObj.CR_fGetRubNome(P_EmpRubrica, CShort(txCodRub.Text))
				If lblRubrica.Caption = "" Then
					oErr.CR_Msg(93, 16, "Crítica")
					txCodRub.Text = ""
					fCritica = False
					Exit Function
				Else
					If oFAD.CR_fGetFolhaRubDef(CShort(txCodRub.Text), PC_sTpFolha, I_sArgRet) Then
						If I_sArgRet = "" Then
							oErr.CR_Msg(173, 16, "Folha: " & txeTpFol.Text)
							txCodRub.SetFocus()
							fCritica = False
							Exit Function
						End If
					End If
				End If
			End If
			txRef.SetFocus()
		End If

        ' A blank reference becomes 0. It is then shown with grouping and four decimals, so 1234.5
        ' becomes 1,234.5000 under a point-decimal locale.
        If Trim(txRef.Text) = "" Then txRef.Text = CStr(0)
        If Not IsNumeric6(txRef.Text) Then
            oErr.CR_Msg(168, 16, "Folha: " & txeTpFol.Text)
            txRef.SetFocus()
            fCritica = False
            Exit Function
        End If
        txRef.Text = Format6(Trim(txRef.Text), "#,##0.0000", 0, 0)

        ' A blank value becomes 0, and "Fixed" formats it with two decimals (12 becomes 12.00).
        If Trim(txVal.Text) = "" Then txVal.Text = CStr(0)
		If Not IsNumeric6(txVal.Text) Then
			oErr.CR_Msg(168, 16, "Folha: " & txeTpFol.Text)
			txVal.SetFocus()
			fCritica = False
		Else
			txVal.Text = Format6(Trim(txVal.Text), "Fixed", 0, 0)
		End If

	End Function

	Private Sub Form_Resize() Handles Me.Resize
		' A form made smaller than the grids' offsets would produce negative sizes, so errors from
		' these assignments are ignored and resizing continues.
		On Error Resume Next
		grBases.Width = Me.ScaleWidth - (grBases.Left + 120)
		grLanc.Width = Me.ScaleWidth - (grLanc.Left + 120)
		grLanc.Height = Me.ScaleHeight - (grLanc.Top + 120)
		Line1.X2 = Me.ScaleWidth - 120
		Call sSetGridBases()
		Call sSetGridLancamentos()
	End Sub

	Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
		On Error Resume Next
		oMovim = Nothing
		oParCalc = Nothing
		' Clearing the default instance makes the next use of f76MovAutonomos create a fresh form.
		My.Forms.f76MovAutonomos = Nothing
	End Sub

    Private Sub grLanc_Click() Handles grLanc.Click
        With grLanc
            .Col = 0
            ' An empty first column means no movement row is selected, so the click starts a new
            ' entry instead.
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIncluir)
                Exit Sub
            End If
            If PC_fFolhaFechada Then
                oErr.CR_Msg(462, 16, "Lançamentos")
                Exit Sub
            End If
            ' lfLoading is True only while the grid values are copied and the bases are loaded.
            lfLoading = True
            CRTBAR1.CR_SetBarra("0122202")
            .Col = 1
            ' Column 1 fills iCodRub here, while a double-click puts the same column into
            ' txCodRub.
            iCodRub = CShort(.Text)
            .Col = 6
            dDtLancamento = .Text
            .Col = 7
            txCodLotac.Text = .Text
            .Col = 8
            lDataCompetencia = CInt(.Text)
            .Col = 9
            dDtInicVigencia = .Text

            sCarregaBases()
            lfLoading = False

            .Col = 0
            ' The whole row is reselected from column 0 to the last column, leaving the selection
            ' on the clicked row.
            .ColSel = .Cols - 1
        End With
    End Sub

    Private Sub grLanc_DblClick() Handles grLanc.DblClick
        ' A cell that fails conversion skips only that assignment, and the toolbar still switches
        ' to Alterar.
        On Error Resume Next
        With grLanc
            .Col = 0
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIncluir)
            Else
                lfLoading = True
                .Col = 1
                txCodRub.Text = .Text
                .Col = 6
                dDtLancamento = .Text
                .Col = 7
                txCodLotac.Text = .Text
                .Col = 8
                lDataCompetencia = CInt(.Text)
                .Col = 9
                dDtInicVigencia = .Text

                lfLoading = False
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBAlterar)

                .Col = 0
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    ' Grava no registry a escolha "Substitui lançamento", lida de volta ao abrir o movimento.
    Private Sub chkSomaMov_Click() Handles chkSomaMov.Click
        F_REM.F_fSetModoMovimento(crEnumOpRegistry.cr1GravaRegistry, chkSomaMov.Value)
    End Sub

End Class
