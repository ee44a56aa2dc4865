' Works out how many vacation days an employee may program for an acquisition period and prepares
' the form for it. fBuscaDados looks up the registration and loads the person's dates. It then
' picks which sub-period option (index 0 to 2) stays usable, sets the period dates (adjusted for
' contract suspension) and fills the day totals from fAvalDireito minus days already used or
' advanced. fAvalDireito starts from DireitoPadrao and lowers it through an absence table, or
' replaces it with a reduced-schedule table. cmdProxPeriodo_Click moves the form one year forward,
' and cmdVerifica_Click enables the second tab only when the preset check returns 1. fBuscaDados
' sets liJornada, lnQHSemanal and IdSuspContrato before it calls fAvalDireito, which reads them.
Option Strict Off
Option Explicit On
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods
Partial Friend Class f77FeriasProgrEdita
	Inherits VBLibrary.VB6Form

	''' <summary>
	''' Refuses to advance when F_fPessoaTemProgrEspecif returns False for the current start date.
	''' Otherwise, after a Yes confirmation, it shifts the form to the following acquisition period
	''' and reselects the sub-period option.
	''' </summary>
	Private Sub cmdProxPeriodo_Click() Handles cmdProxPeriodo.Click
        Dim NextPer As Short
        Dim Antec As Double
		'Verifica se pode programar para a próxima data aquisitiva que ocorre
		If F_REM.F_fPessoaTemProgrEspecif(F_REM.F_prfCodPessoa, Me.txDtIniAqs.Text) = False Then
            CR77Lib.oErr.CR_Msg(176, 16, "Programação de Férias")
			Exit Sub
		Else
            If MsgBox6("Você selecionou programar períodos aquisitivos futuros! Você confirma?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Alerta") = MsgBoxResult.Yes Then
				'Calcula a Próxima Data Aquisitiva
                Me.txDtIniAqs.Text = DateAdd6("d", 1, Me.txDtFimAqs.Text)
                ' The start is now the day after the old end, and the end is built as that start
                ' plus one year minus one day, so consecutive periods neither overlap nor leave a
                ' gap.
                Me.txDtFimAqs.Text = DateAdd6("yyyy", 1, Me.txDtIniAqs.Text)
                Me.txDtFimAqs.Text = DateAdd6("d", -1, Me.txDtFimAqs.Text)
				' F_prfDtIniAqs is kept in step with the text box before the lookup and reload
				' below.
				F_REM.F_prfDtIniAqs = Me.txDtIniAqs.Text
                ProxPeriodo = True

                ' Antec is passed as the third argument and tested afterwards; when it is 0 the
                ' returned number is discarded and the first option is forced.
                NextPer = F_REM.F_fPessoaUltProgr(CR77Lib.PP.lCodPess, CR77Lib.PP.dtIniAqs, Antec)
                'Tratar o Retorno do Antecipado
                If Antec = 0 Then
                    NextPer = 0
                End If
                'Próximo Período 1o., 2o., 3o...
                If NextPer = 0 Then
                    ' The returned number picks index 0, 1 or 2: that option is checked and the
                    ' other two disabled, while any other value leaves the options untouched.
                    Me.optPer.Item(0).Value = True
                    Me.optPer.Item(1).Enabled = False
                    Me.optPer.Item(2).Enabled = False
                ElseIf NextPer = 1 Then
                    Me.optPer.Item(0).Enabled = False
                    Me.optPer.Item(1).Value = True
                    Me.optPer.Item(2).Enabled = False
                ElseIf NextPer = 2 Then
                    Me.optPer.Item(0).Enabled = False
                    Me.optPer.Item(1).Enabled = False
                    Me.optPer.Item(2).Value = True
                End If

                ' A nonzero result from fBuscaDadosProxPeriodo triggers toolbar button 7 through
                ' CR_ClicaBotao.
                If fBuscaDadosProxPeriodo(F_REM.F_prfMatricula) <> 0 Then
                    CRTBAR1.CR_ClicaBotao(7)
                End If
			End If
		End If
	End Sub
	
	''' <summary>
	''' Runs the preset check under On Error Resume Next, so a failure does not stop the handler and
	''' the pointer is still reset to the default.
	''' </summary>
	Private Sub cmdVerifica_Click() Handles cmdVerifica.Click
		
		'Verifica se o Direito foi Definido:
		On Error Resume Next
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		lfVerif = lfPresetDeFerias
		' The second tab is disabled first and reopened only when lfVerif is 1, so any other
		' result leaves it closed.
		SSTab1.TabEnabled(1) = False
        ' Only for this one custom installation is the grid reloaded on each check.
        If CR77LibLogin.HSIS.CustomID = "CST0139" Then
            sCarregaGrid(grCot)
        End If
		If lfVerif = 1 Then SSTab1.TabEnabled(1) = True
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	''' <summary>
	''' Returns 0 for success, 1 for a handled failure, 2 when the registration is not found and -1
	''' from the error handler. Every exit passes through FimFunc, so the recordset and lookup
	''' object are released and the pointer restored.
	''' </summary>
	Private Function fBuscaDados(ByVal pMatric As Long) As Short
		'Esta função busca todos os dados para o cálculo do direito, e devolve os seguintes códigos:
        '0 - Sucesso
        '1 - Erro
        '2 - Matrícula Inexistente
        On Error GoTo TrataErro
        Dim Antec As Double
		Dim oRST As ADODB.Recordset
        Dim dtutLP As Date
        Dim lsSel As String = ""
		Dim lnAntec As Single
        Dim lsAux As String = ""
		Dim oMatr As New oMatrExterna
		Dim liDiasAfast As Short
        Dim lbLPOK As Boolean
        Dim liPer As Short
        Dim liRet As Short
        Dim lsMens As String = ""
        Dim liAjuste As Integer
        Dim lsDtFim As String = ""
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		' False converts to 0 under Option Strict Off, so the result is success unless a later
		' branch sets another code.
		fBuscaDados = False '0
        ' The lookup object is bound to the current connection and filtered by company, branch and
        ' grouping before MontaSet runs; a Retorno of 0 is treated as a match, anything else gives
        ' code 2.
        CR77LibLogin.SetaConexao(oMatr.BD)
		oMatr.Candidato = False 'Não Seleciona o Candidato
		oMatr.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
		oMatr.NroFilial = F_REM.F_prfNroFilial
		oMatr.CodAgrupMatr = F_REM.F_prfCodAgrup
		oMatr.SetUltSit = 2 'Máximo
		oMatr.UltSituacao = "3"
		oMatr.NroMatrExterno = pMatric
		oMatr.TotalSet = False
		oMatr.MontaSet()
		' Reset before any branch runs so a balance from a previous lookup does not carry over
		' when no branch sets it.
		CR77Lib.PF.Saldo = 0
		If oMatr.Retorno = 0 Then
			'Variável Requerida pela classe Geral do RemOnLine
            CR77Lib.PP.lCodPess = oMatr.CodPessoa
			F_REM.F_prfCodPessoa = CR77Lib.PP.lCodPess
			F_REM.F_sGetDatasPess(CR77Lib.PP)
			
			'Verifica se o Colaborador possui Data de Admissão
			If IsDBNull(CR77Lib.PP.dtIniAqs) = True Or Len6(CR77Lib.PP.dtIniAqs) = 0 Then
                ' A null or empty start date leaves nothing to program, so the function ends with
                ' code 1.
                CR77Lib.oErr.CR_Msg(337, 16, "Programação de Férias")
				fBuscaDados = 1
				GoTo FimFunc
			End If

            'Armazena a data do Período que será programado
            lsAux = CR77Lib.PP.dtIniAqs

			'Armazena a Data de Admissão
			ldDtAdmin = CR77Lib.PP.dtAdmis
			
			'Armazena a Jornada:
            liJornada = If(CR77Lib.PP.Horario.TpJornada = 0, 0, 1)
			' Any TpJornada other than 0 counts as reduced; liJornada and lnQHSemanal are read
			' later by fAvalDireito.
			If liJornada = 0 Then
                Me.lblJornada.Caption = "Integral"
            Else
                Me.lblJornada.Caption = "Reduzida"
            End If
            'QH Semanal
            lnQHSemanal = CR77Lib.PP.Horario.QHSem
            Me.lblQHSemana.Caption = Format6(lnQHSemanal, "#,##0.00", 0, 0)

            'Efetua a Programação do Período:
            liAjuste = 0
            ' Suspension is checked over the standard one-year window, from the start to the start
            ' plus one year minus one day. A result of 1 makes each branch that sets the period
            ' dates recompute the end with CR_f77DeterFimPerAqs and tell the user.
            IdSuspContrato = CR77Lib.oModObj.CR_f77VerifSuspContr(oMatr.CodPessoa, CR77Lib.PP.dtIniAqs, DateAdd6("d", -1, DateAdd6("yyyy", 1, CR77Lib.PP.dtIniAqs)))
            ' When history exists, it drives the sub-period choice only if it belongs to the
            ' current period; without history the next option comes from F_fPessoaUltProgr alone.
            If F_REM.F_fBuscaHistAqs(CR77Lib.PP.lCodPess) <> 0 Then
                ' lsAux holds the standard period start, and a history record counts as this
                ' period only when its start equals it.
                If CR77Lib.HPA.dtIniAqs = lsAux Then
                    ' A nonzero advance means days were granted early. The function finishes
                    ' inside this branch with the balance and remaining days computed from the
                    ' advance and never reaches the liNroPer logic below.
                    If CR77Lib.HPA.Antecip <> 0 Then
                        liPer = F_REM.F_fBuscaPerGozoFerias(CR77Lib.PP.lCodPess, CR77Lib.HPA.dtIniAqs) 'Verifica se o período já foi gozado
                        ' F_fPessoaUltProgr is consulted only when fewer than two sub-periods were
                        ' taken, and its nonzero result overrides the count. The pair 1 and 2 sets
                        ' liAjuste, which later forces the previous programming's days to be
                        ' subtracted.
                        If liPer < 2 Then
                            liRet = F_REM.F_fPessoaUltProgr(CR77Lib.PP.lCodPess, CR77Lib.HPA.dtIniAqs, Antec)
                            If liPer = 1 And liRet = 2 Then
                                liAjuste = 1
                            End If
                            If liRet <> 0 Then
                                liPer = liRet
                            End If
                        End If
                        'Próximo Período 1o., 2o., 3o...
                        If liPer = 1 Then
                            Me.optPer.Item(0).Enabled = False
                            Me.optPer.Item(1).Value = True
                            Me.optPer.Item(2).Enabled = False
                        ElseIf liPer = 2 Then
                            Me.optPer.Item(0).Enabled = False
                            Me.optPer.Item(1).Enabled = False
                            Me.optPer.Item(2).Value = True
                        End If
                        CR77Lib.PF.dtIniAqs = CR77Lib.HPA.dtIniAqs
                        CR77Lib.PF.dtFimAqs = CR77Lib.HPA.dtFimAqs
                        F_REM.F_prfDtIniAqs = CR77Lib.PF.dtIniAqs
                        Me.txDtIniAqs.Text = CR77Lib.PF.dtIniAqs
                        Me.txDtFimAqs.Text = CR77Lib.PF.dtFimAqs
                        Me.txAntec.Caption = CStr(CR77Lib.HPA.Antecip)
                        lnAntec = CR77Lib.HPA.Antecip
                        ' The balance is the standard right minus the advance, floored at 0; for
                        ' example, a DireitoPadrao of 30 with 12 advanced leaves 18, while 35
                        ' advanced leaves 0.
                        CR77Lib.PF.Saldo = DireitoPadrao - CR77Lib.HPA.Antecip
                        If CR77Lib.PF.Saldo < 0 Then
                            CR77Lib.PF.Saldo = 0
                        End If
                        If IdSuspContrato = 1 Then
                            CR77Lib.oModObj.CR_f77DeterFimPerAqs(oMatr.CodPessoa, Me.txDtIniAqs.Text, Me.txDtFimAqs.Text, lsDtFim)
                            CR77Lib.PF.dtFimAqs = lsDtFim
                            Me.txDtFimAqs.Text = lsDtFim
                            lsMens = "Ajuste do período aquisitivo devido à suspensão do contrato de trabalho ocorrida "
                            lsMens = lsMens & "durante o período aquisitivo original!"
                            MsgBox6(lsMens, MsgBoxStyle.Information, "Aviso")
                        End If
                        ' The real right is shown before the advance is removed. A negative
                        ' remainder is rejected only while a balance is still left; otherwise the
                        ' negative total is displayed.
                        Direito = fAvalDireito
                        Me.lblDirReal.Caption = "Real: " & CStr(Direito)
                        Direito = Direito - lnAntec
                        If Direito < 0 Then
                            If CR77Lib.PF.Saldo > 0 Then
                                CR77Lib.oErr.CR_Msg(458, 16, "Programação de Férias")
                                fBuscaDados = 1
                                GoTo FimFunc
                            End If
                        End If
                        Me.txDiasTotal.Text = Format6(Direito, "#0.00", 0, 0)
                        Me.txDias.Text = Me.txDiasTotal.Text
                        GoTo FimFunc
                    Else
                        ' With no advance the same sub-period logic runs, but execution falls
                        ' through to the liNroPer checks below instead of returning.
                        liPer = F_REM.F_fBuscaPerGozoFerias(CR77Lib.PP.lCodPess, CR77Lib.HPA.dtIniAqs) 'Verifica se o período já foi gozado
                        If liPer < 2 Then
                            liRet = F_REM.F_fPessoaUltProgr(CR77Lib.PP.lCodPess, CR77Lib.HPA.dtIniAqs, Antec)
                            If liPer = 1 And liRet = 2 Then
                                liAjuste = 1
                            End If
                            If liRet <> 0 Then
                                liPer = liRet
                            End If
                        End If
                        'Próximo Período 1o., 2o., 3o...
                        If liPer = 1 Then
                            Me.optPer.Item(0).Enabled = False
                            Me.optPer.Item(1).Value = True
                            Me.optPer.Item(2).Enabled = False
                        ElseIf liPer = 2 Then
                            Me.optPer.Item(0).Enabled = False
                            Me.optPer.Item(1).Enabled = False
                            Me.optPer.Item(2).Value = True
                        End If
                    End If
                Else 'Busca o Próximo Período a Ser Programado
                    ' The history belongs to a different period, so the next option comes straight
                    ' from the last programming of the standard period.
                    liPer = F_REM.F_fPessoaUltProgr(CR77Lib.PP.lCodPess, CR77Lib.PP.dtIniAqs, Antec)
                    If liPer = 0 Then
                        Me.optPer.Item(0).Value = True
                        Me.optPer.Item(1).Enabled = False
                        Me.optPer.Item(2).Enabled = False
                    ElseIf liPer = 1 Then
                        Me.optPer.Item(0).Enabled = False
                        Me.optPer.Item(1).Value = True
                        Me.optPer.Item(2).Enabled = False
                    ElseIf liPer = 2 Then
                        Me.optPer.Item(0).Enabled = False
                        Me.optPer.Item(1).Enabled = False
                        Me.optPer.Item(2).Value = True
                    End If
                End If
            Else
                liPer = F_REM.F_fPessoaUltProgr(CR77Lib.PP.lCodPess, CR77Lib.PP.dtIniAqs, Antec)
                ' Only option indexes 0 to 2 are handled, so a returned 3 is held at the last of
                ' them.
                If liPer = 3 Then
                    liPer = 2
                End If
                If liPer = 0 Then
                    Me.optPer.Item(0).Value = True
                    Me.optPer.Item(1).Enabled = False
                    Me.optPer.Item(2).Enabled = False
                ElseIf liPer = 1 Then
                    Me.optPer.Item(0).Enabled = False
                    Me.optPer.Item(1).Value = True
                    Me.optPer.Item(2).Enabled = False
                ElseIf liPer = 2 Then
                    Me.optPer.Item(0).Enabled = False
                    Me.optPer.Item(1).Enabled = False
                    Me.optPer.Item(2).Value = True
                End If
            End If

            ' For the first programming the period is always the standard one-year window from the
            ' person's start date, whatever the history says.
            If liNroPer = 1 Then
                'Caso seja a primeira programação o Período será sempre o Padrão
                Me.txDtIniAqs.Text = CR77Lib.PP.dtIniAqs
                F_REM.F_prfDtIniAqs = Me.txDtIniAqs.Text
                Me.txDtFimAqs.Text = DateAdd6("yyyy", 1, Me.txDtIniAqs.Text)
                Me.txDtFimAqs.Text = DateAdd6("d", -1, Me.txDtFimAqs.Text)
                If IdSuspContrato = 1 Then
                    CR77Lib.oModObj.CR_f77DeterFimPerAqs(oMatr.CodPessoa, Me.txDtIniAqs.Text, Me.txDtFimAqs.Text, lsDtFim)
                    Me.txDtFimAqs.Text = lsDtFim
                    lsMens = "Ajuste do período aquisitivo devido à suspensão do contrato de trabalho ocorrida "
                    lsMens = lsMens & "durante o período aquisitivo original!"
                    MsgBox6(lsMens, MsgBoxStyle.Information, "Aviso")
                End If
                ' fAvalDireito clamps its own result at 0, so a negative value here can only be
                ' the -1 from its error handler, which has already called CR_TrataErros.
                Direito = fAvalDireito
                If Direito < 0 Then
                    fBuscaDados = 1
                    GoTo FimFunc
                Else
                    ' A zero right shows a message and leaves early, so txDiasTotal is not enabled
                    ' and keeps its previous text.
                    If Direito = 0 Then
                        CR77Lib.oErr.CR_Msg(458, 64, "Direito de Férias")
                        Me.lblDirReal.Caption = "Real: zero"
                        GoTo FimFunc
                    Else
                        Me.lblDirReal.Caption = "Real: " & CStr(Direito)
                        Me.txDiasTotal.Text = Format6(Direito, "#0.00", 0, 0)
                        Me.txDias.Text = Me.txDiasTotal.Text
                    End If
                End If
                Me.txDiasTotal.Enabled = True
            Else
                ' For later programmings, a history record for this same period supplies the dates
                ' and the balance, and the previous programming (liNroPer - 1) decides how much is
                ' already used.
                If F_REM.F_fBuscaHistAqs(CR77Lib.PP.lCodPess) <> 0 Then
                    If CR77Lib.HPA.dtIniAqs = lsAux Then
                        CR77Lib.PF.dtIniAqs = CR77Lib.HPA.dtIniAqs
                        CR77Lib.PF.dtFimAqs = CR77Lib.HPA.dtFimAqs
                        CR77Lib.PF.Saldo = CR77Lib.HPA.Saldo
                        F_REM.F_prfDtIniAqs = CR77Lib.PF.dtIniAqs
                        Me.txDtIniAqs.Text = CR77Lib.PF.dtIniAqs
                        Me.txDtFimAqs.Text = CR77Lib.PF.dtFimAqs
                        If IdSuspContrato = 1 Then
                            CR77Lib.oModObj.CR_f77DeterFimPerAqs(oMatr.CodPessoa, Me.txDtIniAqs.Text, Me.txDtFimAqs.Text, lsDtFim)
                            CR77Lib.PF.dtFimAqs = lsDtFim
                            Me.txDtFimAqs.Text = lsDtFim
                            lsMens = "Ajuste do período aquisitivo devido à suspensão do contrato de trabalho ocorrida "
                            lsMens = lsMens & "durante o período aquisitivo original!"
                            MsgBox6(lsMens, MsgBoxStyle.Information, "Aviso")
                        End If
                        ' When the previous programming belongs to this period, its days taken
                        ' plus its abono are the amount already consumed.
                        If F_REM.F_fBuscaProgFer(liNroPer - 1) And (CR77Lib.HPF.dtIniAqs = lsAux) Then
                            lnAntec = CR77Lib.HPF.DGozo + CR77Lib.HPF.Abono
                            Direito = fAvalDireito
                            ' If the previous programming left at least the history balance, or
                            ' liAjuste is set, its consumed days are subtracted. Otherwise the
                            ' history balance is preserved: with DireitoPadrao 30 and a balance of
                            ' 20, 10 days are subtracted whatever was programmed, and the
                            ' fixed-calculation box is checked.
                            If CR77Lib.HPF.Saldo >= CR77Lib.PF.Saldo Or liAjuste = 1 Then
                                Direito = Direito - lnAntec
                            Else
                                Direito = Direito - (DireitoPadrao - CR77Lib.PF.Saldo)
                                lsMens = "Em função da preservação do saldo oriundo do histórico de férias o cálculo de férias será realizado "
                                lsMens = lsMens & "exatamente como programado, sem revisão durante o cálculo, sendo assim assinalado o campo "
                                lsMens = lsMens & "'Calcula Folha de Férias conf.  Programação'!"
                                MsgBox6(lsMens, MsgBoxStyle.Information, "Aviso")
                                Me.chkCalculoFixo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
                            End If
                            If Direito < 0 Then
                                If CR77Lib.PF.Saldo > 0 Then
                                    CR77Lib.oErr.CR_Msg(458, 16, "Programação de Férias")
                                    fBuscaDados = 1
                                    GoTo FimFunc
                                End If
                            End If
                        Else
                            ' Without the previous programming the user may continue, and then
                            ' only the gap between DireitoPadrao and the history balance is
                            ' subtracted; answering No ends with code 1.
                            If MsgBox6("Falta Programação do " & CStr(liNroPer - 1) & "o. Período! Continua ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Alerta") = MsgBoxResult.Yes Then
                                'O Direito será igual a diferença entre o saldo
                                lnAntec = DireitoPadrao - CR77Lib.PF.Saldo
                                Direito = fAvalDireito
                                Direito = Direito - lnAntec
                                If Direito < 0 Then
                                    If CR77Lib.PF.Saldo > 0 Then
                                        CR77Lib.oErr.CR_Msg(458, 16, "Programação de Férias")
                                        fBuscaDados = 1
                                        GoTo FimFunc
                                    End If
                                End If
                            Else
                                fBuscaDados = 1
                                GoTo FimFunc
                            End If
                        End If
                        Me.txDiasTotal.Text = Format6(Direito, "#0.00", 0, 0)
                        Me.txDias.Text = Me.txDiasTotal.Text
                        GoTo FimFunc
                    End If
                End If

                'liNroPer - 1 Indica que a Programação de interesse já foi efetuada
                If F_REM.F_fBuscaProgFer(liNroPer - 1) <> 0 Then
                    ' Without matching history the period dates come from the previous programming
                    ' itself, and the remainder is floored at 0 instead of being rejected.
                    Me.txDtIniAqs.Text = CR77Lib.HPF.dtIniAqs
                    F_REM.F_prfDtIniAqs = Me.txDtIniAqs.Text
                    Me.txDtFimAqs.Text = CR77Lib.HPF.dtFimAqs
                    If IdSuspContrato = 1 Then
                        CR77Lib.oModObj.CR_f77DeterFimPerAqs(oMatr.CodPessoa, Me.txDtIniAqs.Text, Me.txDtFimAqs.Text, lsDtFim)
                        Me.txDtFimAqs.Text = lsDtFim
                        lsMens = "Ajuste do período aquisitivo devido à suspensão do contrato de trabalho ocorrida "
                        lsMens = lsMens & "durante o período aquisitivo original!"
                        MsgBox6(lsMens, MsgBoxStyle.Information, "Aviso")
                    End If
                    lnAntec = CR77Lib.HPF.DGozo + CR77Lib.HPF.Abono
                    Direito = fAvalDireito
                    Direito = Direito - lnAntec
                    If Direito < 0 Then Direito = 0
                    Me.txDiasTotal.Text = Format6(Direito, "#0.00", 0, 0)
                    Me.txDias.Text = Me.txDiasTotal.Text
                    Me.txSaldo.Caption = CStr(CR77Lib.PF.Saldo)
                Else
                    ' With neither a previous programming nor matching history there is nothing to
                    ' base the right on, so the code is 1.
                    CR77Lib.oErr.CR_Msg(233, 16, "Programação de Férias")
                    fBuscaDados = 1
                End If
            End If
        Else
			' Code 2: the registration lookup returned no match.
			fBuscaDados = 2
		End If

        ' Reached by any branch that did not jump to FimFunc; absences are counted over the
        ' displayed period dates only when the deduction option is on.
        If oMatr.Retorno = 0 Then
            'Verifica se o Colaborador possui mais de 06 Meses de Faltas e avisa ( Mas só se o calculo de faltas estiver ativo)
            '============================================================================================================
            'NOVIDADE / OBS. O CALCULO ATUAL JÁ ESTA SUBTRAINDO OS DIAS DE FALTAS, CASO TENHA ESTE PARÂMETRO LIGADO.
            '============================================================================================================
            If F_REM.F_Opcoes.DeducPAFeriasPerdido = True Then
                liDiasAfast = CR77Lib.oModObj.CR_f760047(CR77Lib.PP.lCodPess, Me.txDtIniAqs.Text, Me.txDtFimAqs.Text, 1)
                ' More than 180 days only raises a warning; the right already computed is not
                ' changed here.
                If liDiasAfast > 180 Then
                    MsgBox6("Colaborador com perda de férias em função de afastamentos superiores a 180 dias!", MsgBoxStyle.Critical, "Crítica")
                End If
            End If
            '============================================================================================================
        End If

        'Avisos de Licença Prêmio
        If CR77LibLogin.HSIS.CustomID = "CST0139" Then
            ' Runs only for this custom installation. lbLPOK starts True, meaning no premium-leave
            ' right yet, and turns False only once five full years have passed since the reference
            ' date.
            lbLPOK = True
            ' With no premium-leave start registered, the frame is disabled and no query runs.
            If Trim(CR77Lib.PP.dtIniAqsLP) = "" Then
                lbLPOK = True
                Me.lblAvisoLP.Caption = "Colaborador não possui data de Início de Licença Prêmio cadastrada!"
                Me.fraEdicaoLP.Enabled = False
            Else
                'Verifica se pode solicitar uma nova Licença
                lsSel = "SELECT hlgInicPerAquisitivo "
                lsSel = lsSel & " FROM HIST_LIC_PREMIO_GOZO "
                lsSel = lsSel & " WHERE "
                lsSel = lsSel & " hlgCodPessoa = " & CStr(CR77Lib.PP.lCodPess)
                ' Ascending order makes the first row the earliest recorded period start.
                lsSel = lsSel & " ORDER BY hlgInicPerAquisitivo ASC "
                oRST = CR77LibLogin.HSIS.BDConexao.Execute(lsSel, , 0)
                dtutLP = CDate(CR77Lib.PP.dtIniAqsLP)
                If oRST.EOF() = False Then
                    dtutLP = CDate6(oRST.Fields("hlgInicPerAquisitivo").Value)
                    ' dtutLP ends up as the earlier of the registered start and the earliest
                    ' history start.
                    If DateDiff6("d", CDate6(CR77Lib.PP.dtIniAqsLP), dtutLP, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 0 Then
                        dtutLP = CDate(CR77Lib.PP.dtIniAqsLP)
                    End If
                End If
                ' Five years are counted by calendar parts. A year gap above 5 clears lbLPOK, and
                ' so does a gap of exactly 5 with a later month or with the same month on or after
                ' the day. For example, a gap of 5 years in the same month on the very day already
                ' counts.
                If (Year(Today) - Year(dtutLP)) > 5 Then
                    lbLPOK = False
                ElseIf (Year(Today) - Year(dtutLP)) = 5 Then
                    If Month(Today) > Month(dtutLP) Then
                        lbLPOK = False
                    ElseIf Month(Today) = Month(dtutLP) Then
                        If DateAndTime.Day(Today) >= DateAndTime.Day(dtutLP) Then
                            lbLPOK = False
                        End If
                    End If
                End If
                ' The frame is enabled and the grid loaded first, then the frame is disabled again
                ' with a different message when the five years are not complete.
                Me.fraEdicaoLP.Enabled = True
                F_REM.F_plpDtIniAqs = CR77Lib.PP.dtIniAqsLP
                sCarregaGrid(grCot)
                Me.lblAvisoLP.Caption = "Tendo o direito Integral poderá optar pela conversão por 20% em Pecúnia de uma Licença Prêmio Integral de um Período"
                If lbLPOK = True Then
                    Me.lblAvisoLP.Caption = "Colaborador não possui 05 anos de contratação e ainda não tem direito de Licença Prêmio!"
                    Me.fraEdicaoLP.Enabled = False
                End If
            End If
        End If
		
FimFunc: 
        ' The error handler resumes here too, so the release and pointer reset happen on every
        ' exit.
        CR77Lib.CR_ReleaseObject(oRST)
        oMatr = Nothing
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Function
		
TrataErro: 
        CR77Lib.oErr.CR_TrataErros(Err().Number, ErrorToString(), 0, "Matrícula")
        ' -1 is set only on an unexpected error, distinct from the handled code 1.
        fBuscaDados = -1
		Resume FimFunc
		Resume
	End Function

	''' <summary>
	''' Returns the days of right for the period shown on the form, starting from DireitoPadrao; the
	''' result is never negative except for -1 from the error handler.
	''' </summary>
	Private Function fAvalDireito() As Single
		'Esta função avalia qual é o direito do colaborador de acordo com o período aquisitivo,
		'faltas X jornada ...
		On Error GoTo TrataErro
		
        Dim lnQHMens As Single
        Dim lsCodHor As String = ""
		Dim lnMesesSusp As Double
		Dim ldtFalta As String = ""
        Dim lnAcerto As Double
		Dim lnDeduz As Single
		Dim lnDirReduz As Single
		Dim lnDireito As Single
		Dim liRet As Short
		
		lnDireito = DireitoPadrao
		With oParFer
            lnDeduz = 0
			' Absences are measured only when DeduzFaltas is set; otherwise lnMesesSusp stays 0
			' and the absence-table path below is skipped.
			If DeduzFaltas Then
				' One month before the period end is passed as the last argument of each
				' CR_fBuscaFaltas query.
				ldtFalta = DateAdd6("m", -1, Me.txDtFimAqs.Text)
				' With UsaDiaFalta 0, absences from CR_fBuscaFaltas are treated as hours and
				' converted to days; otherwise CR_fBuscaRubAcum is used and no conversion is made.
				If UsaDiaFalta = 0 Then
	                ' With a suspended contract the query gets the period start prefixed with @
	                ' instead of an empty string.
	                If IdSuspContrato = 0 Then
	                    lnMesesSusp = CR77Lib.oModObj.CR_fBuscaFaltas(CR77Lib.PP.lCodPess, 12, 0, RubFalta, "", "", ldtFalta) 'Faltas
	                    lnAcerto = CR77Lib.oModObj.CR_fBuscaFaltas(CR77Lib.PP.lCodPess, 12, 0, RubDedFalta, "", "", ldtFalta) 'Acerto Faltas
	                Else
	                    lnMesesSusp = CR77Lib.oModObj.CR_fBuscaFaltas(CR77Lib.PP.lCodPess, 12, 0, RubFalta, "", "@" & Me.txDtIniAqs.Text, ldtFalta) 'Faltas
	                    lnAcerto = CR77Lib.oModObj.CR_fBuscaFaltas(CR77Lib.PP.lCodPess, 12, 0, RubDedFalta, "", "@" & Me.txDtIniAqs.Text, ldtFalta) 'Acerto Faltas
	                End If
					' Absence adjustments are subtracted from absences, and the result is floored
					' at 0.
					lnMesesSusp = lnMesesSusp - lnAcerto
					If lnMesesSusp < 0 Then
						lnMesesSusp = 0
					End If
	                If lnMesesSusp > 0 Then
	                    lsCodHor = CR77Lib.oModObj.CR_f76GetCodHorario(CR77Lib.PP.lCodPess)
	                    If oQH.CR_Busca(CR77LibLogin.HSIS.BDConexao, lsCodHor) = True Then
	                        lnQHMens = CSng(oQH.CR_QHMensal)
	                    Else
	                        ' 220 monthly hours is used when the schedule cannot be found.
	                        lnQHMens = 220
	                    End If
	                    If lnQHMens > 0 Then
	                        ' For this custom installation, 220 monthly hours is read as 240,
	                        ' which makes a day 8 hours instead of about 7.33.
	                        If CR77LibLogin.HSIS.CustomID = "CST0016" Then
	                            If lnQHMens = 220 Then
	                                lnQHMens = 240
	                            End If
	                        End If
	                        ' Hours become days by dividing by monthly hours over 30: 44 hours at
	                        ' 220 monthly hours is 44 / 7.3333, or 6.0000 days after formatting to
	                        ' four decimals.
	                        lnMesesSusp = Format6(lnMesesSusp / (lnQHMens / 30), "##0.0000", 0, 0)
	                    End If
	                End If
	            Else
	                lsCodHor = CR77Lib.oModObj.CR_f76GetCodHorario(CR77Lib.PP.lCodPess)
	                If oQH.CR_Busca(CR77LibLogin.HSIS.BDConexao, lsCodHor) = True Then
	                    lnQHMens = CSng(oQH.CR_QHMensal)
	                Else
	                    lnQHMens = 220
	                End If
	                ' lnMesesSusp and lnAcerto are each seeded with the monthly hours before being
	                ' passed as the last argument of their CR_fBuscaRubAcum call; their
	                ' difference, floored at 0, is the net absence.
	                lnMesesSusp = lnQHMens
	                If IdSuspContrato = 0 Then
	                    liRet = CR77Lib.oFAD.CR_fBuscaRubAcum(CR77Lib.PP.lCodPess, 12, 0, RubFalta, 1, "", Me.txDtFimAqs.Text, lnMesesSusp) 'Faltas
	                    lnAcerto = lnQHMens
	                    liRet = CR77Lib.oFAD.CR_fBuscaRubAcum(CR77Lib.PP.lCodPess, 12, 0, RubDedFalta, 1, "", Me.txDtFimAqs.Text, lnAcerto) 'Acerto Faltas
	                Else
	                    liRet = CR77Lib.oFAD.CR_fBuscaRubAcum(CR77Lib.PP.lCodPess, 12, 0, RubFalta, 1, "@" & Me.txDtIniAqs.Text, Me.txDtFimAqs.Text, lnMesesSusp) 'Faltas
	                    lnAcerto = lnQHMens
	                    liRet = CR77Lib.oFAD.CR_fBuscaRubAcum(CR77Lib.PP.lCodPess, 12, 0, RubDedFalta, 1, "@" & Me.txDtIniAqs.Text, Me.txDtFimAqs.Text, lnAcerto) 'Acerto Faltas
	                End If
					lnMesesSusp = lnMesesSusp - lnAcerto
					If lnMesesSusp < 0 Then
						lnMesesSusp = 0
					End If
				End If

	            ' The net absence goes through CR_fTrunca with 2 before it is compared with the
	            ' table limits.
	            lnMesesSusp = CR77Lib.oLib.CR_fTrunca(lnMesesSusp, 2)
	            ' The absence table applies to full schedules, and to reduced ones only when
	            ' liLegisCalc is 1.
	            If liJornada = 0 Or (liJornada = 1 And liLegisCalc = 1) Then
	                .NroParametro = 1
	                .NroOcorPar = 0
	                .MontaSet()
	                ' Rows of parameter 1 are read in set order, and the first whose Limite is at
	                ' least the absence gives the deduction; if none matches, nothing is deducted.
	                ' For example, with rows limited at 5 and 14, 8 absences skip the first row
	                ' and take the second row's Valor. With DireitoPadrao 30 and a Valor of 6, the
	                ' right becomes 24.
	                While .Retorno = 0 And .NroParametro = 1
	                    If lnMesesSusp <= .Limite Then
	                        lnDeduz = CSng(.Valor)
	                        Exit While
	                    End If
	                    .LeProximo()
	                End While
	                lnDeduz = CSng(Format6(lnDeduz, "##0.00", 0, 0))
	                lnDireito = DireitoPadrao - lnDeduz
	            End If
	        End If
	        ' Reduced schedules under liLegisCalc 0 ignore the absence table: the right comes from
	        ' parameter 10 by weekly hours, with 18 when no row fits.
	        If liJornada = 1 And liLegisCalc = 0 Then
	            .NroParametro = 10
	            .NroOcorPar = 0
	            .MontaSet()
	            lnDirReduz = 18
	            ' The first row whose Valor is at least the weekly hours supplies the right in its
	            ' Limite, so the two fields swap roles compared with parameter 1.
	            While .Retorno = 0 And .NroParametro = 10
	                If lnQHSemanal <= CDbl(.Valor) Then
	                    lnDirReduz = .Limite
	                    Exit While
	                End If
	                .LeProximo()
	            End While
	            ' Beyond liJRLimFaltas absences, the reduced right is cut by lnJRPercRed used as a
	            ' fraction: 18 with a fraction of 0.5 gives 9.00.
	            If lnMesesSusp > liJRLimFaltas Then
	                lnDireito = CSng(Format6(lnDirReduz - (lnDirReduz * lnJRPercRed), "#,##0.00", 0, 0))
	            Else
	                lnDireito = lnDirReduz
	            End If
	        End If
		End With
        ' Clamping keeps a normal result at 0 or above, so callers can read a negative value as
        ' failure.
        If lnDireito < 0 Then
            lnDireito = 0
        End If

        fAvalDireito = lnDireito
        Exit Function
		
TrataErro: 
        ' -1 marks failure to callers such as fBuscaDados, which test for a negative right.
        fAvalDireito = -1
        CR77Lib.oErr.CR_TrataErros(Err().Number, ErrorToString, 0, "Avaliação do Direito de Férias")
		Exit Function
		Resume
	End Function
End Class
