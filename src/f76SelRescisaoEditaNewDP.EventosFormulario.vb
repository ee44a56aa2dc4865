' Drives the lifecycle of a termination (rescisão) selection and edit form. On load it connects
' several data objects, checks for two table columns, fills the coded eSocial combo boxes and
' reads payroll parameters through oParFer. It then sets up the registration selector and opens
' the screen in one of two modes based on F_REM.F_rscModoAbre. Most failure paths show a message
' and set Descarrega. On close it asks for confirmation while an edit is pending, then drops the
' form's default instance.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary.VBRUN
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6Diagnostics
Imports VBLibrary.VB6Strings
Imports VBLibrary.VB6ConvertUpgrade
Imports VBLibrary.VB6FileNumber

Partial Friend Class f76SelRescisaoEditaNewDP
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Help context and centering run before On Error is set, so an error in them is not handled by
	''' TrataErro.
	''' </summary>
	Private Sub Form_Load() Handles MyBase.Load
		Call setaHelpContextID(Me)
		Call CR_s76CenterForm(Me)
		
		' From here on, any runtime error jumps to TrataErro, which reports it and sets
		' Descarrega.
		On Error GoTo TrataErro
		
		CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("00022")
		
		Me.Width = 9060
		frNovoSuperv.Left = 105
		
		With oSelRsc
			Call SetaConexao(.BD)
			.TipoBanco = HSIS.BDClasse
		End With
		
		' Whether the consigned-employer column exists sets both the IdEmprConsig flag (0 or 1)
		' and the visibility of tab 7.
		If oModObj.CR_f77ExisteColunaTabela("SELECAO_RESCISAO", "rscConsIdConsig") = False Then
			oSelRsc.IdEmprConsig = 0 'Não permite alterações
			SSTab1.TabVisible(7) = False
		Else
			oSelRsc.IdEmprConsig = 1 'Permite alterações
			SSTab1.TabVisible(7) = True
		End If
		
		' Without this column the load stops here, so oProgLP, oHistLP and the rest of the setup
		' are never initialised.
		If oModObj.CR_f77ExisteColunaTabela("SINDICATO", "sinEstabilDirSindic") = False Then
			MsgBox6("Por favor, execute o serviço de atualização 704", MsgBoxStyle.Critical, "Crítica")
			Descarrega = True
			Exit Sub
		End If
		
		With oProgLP
			Call SetaConexao(.BD)
			.TipoBanco = HSIS.BDClasse
		End With
		
		With oHistLP
			Call SetaConexao(.BD)
			.TipoBanco = HSIS.BDClasse
		End With
		
		' Tab 6 stays disabled unless the form opens with a nonzero F_rscModoAbre at the end of
		' the load.
		SSTab1.TabEnabled(6) = False
		lblDiaSemIni.Caption = ""
		lblDiaSemFim.Caption = ""
		lblDiaSemPag.Caption = ""
		lblDiaSemRes.Caption = ""
		Label15.Caption = ""
		Label21.Caption = ""
		Label22.Caption = ""
		Label23.Caption = ""
		Label25.Caption = ""
		Label43.Caption = ""
		lblTipoContrTRCT.Caption = ""
		lblCausaESocial.Caption = ""
		
		
		' lfLoading is set back to False only on the normal end of the load; the early Exit Sub
		' paths and TrataErro do not reset it.
		lfLoading = True
		
		chkAvisoPrevio.Value = 0
		' In each combo the visible text starts with the code and ItemData holds that code. The
		' codes skip values, so read them from ItemData, not ListIndex: "4-Aviso prévio dado pelo
		' empregado" sits at index 3 with ItemData 4.
		cbESTpAvisoPrevio.Clear()
		cbESTpAvisoPrevio.AddItem("0-Não Aplicável")
		cbESTpAvisoPrevio.ItemData(cbESTpAvisoPrevio.NewIndex) = 0
		cbESTpAvisoPrevio.AddItem("1-Av. prévio trab. dado pelo empregador ao empregado, com redução de duas horas diárias")
		cbESTpAvisoPrevio.ItemData(cbESTpAvisoPrevio.NewIndex) = 1
		cbESTpAvisoPrevio.AddItem("2-Av. prévio trabalhado dado pelo empregador ao empregado, com redução de dias corridos")
		cbESTpAvisoPrevio.ItemData(cbESTpAvisoPrevio.NewIndex) = 2
		cbESTpAvisoPrevio.AddItem("4-Aviso prévio dado pelo empregado (pedido de demissão), não dispensado de seu cumprimento")
		cbESTpAvisoPrevio.ItemData(cbESTpAvisoPrevio.NewIndex) = 4
		cbESTpAvisoPrevio.AddItem("5-Aviso prévio trab. dado pelo empregador rural com redução de 1 dia por semana")
		cbESTpAvisoPrevio.ItemData(cbESTpAvisoPrevio.NewIndex) = 5
		cbESTpAvisoPrevio.AddItem("6-Aviso prévio trab.decorrente de acordo empregado/empregador (art.484-A 'caput' da CLT")
		cbESTpAvisoPrevio.ItemData(cbESTpAvisoPrevio.NewIndex) = 6
		cbESTpAvisoPrevio.ListIndex = 0
		
		cbESCumprParcialAvPrevio.Clear()
		cbESCumprParcialAvPrevio.AddItem("0 - Cumprimento total")
		cbESCumprParcialAvPrevio.ItemData(cbESCumprParcialAvPrevio.NewIndex) = 0
		cbESCumprParcialAvPrevio.AddItem("1 - Cumprimento parcial em razão de novo emprego")
		cbESCumprParcialAvPrevio.ItemData(cbESCumprParcialAvPrevio.NewIndex) = 1
		cbESCumprParcialAvPrevio.AddItem("2 - Cumprimento parcial por iniciativa do empregador")
		cbESCumprParcialAvPrevio.ItemData(cbESCumprParcialAvPrevio.NewIndex) = 2
		cbESCumprParcialAvPrevio.AddItem("3 - Outras hipóteses de cumprimento parcial do aviso prévio")
		cbESCumprParcialAvPrevio.ItemData(cbESCumprParcialAvPrevio.NewIndex) = 3
		cbESCumprParcialAvPrevio.AddItem("4 - Aviso prévio indenizado ou não exigível")
		cbESCumprParcialAvPrevio.ItemData(cbESCumprParcialAvPrevio.NewIndex) = 4
		cbESCumprParcialAvPrevio.AddItem("9 - Não Aplicável")
		cbESCumprParcialAvPrevio.ItemData(cbESCumprParcialAvPrevio.NewIndex) = 9
		' Index 3 selects "3 - Outras hipóteses…", not "9 - Não Aplicável", which is at index 5.
		cbESCumprParcialAvPrevio.ListIndex = 3
		
		cbESDiretorNaoEmpregado.Clear()
		cbESDiretorNaoEmpregado.AddItem("0-Não Aplicável")
		cbESDiretorNaoEmpregado.ItemData(cbESDiretorNaoEmpregado.NewIndex) = 0
		cbESDiretorNaoEmpregado.AddItem("1-Exoneração sem justa causa,por delib. da assembléia, sócios cotistas ou autoridade competente")
		cbESDiretorNaoEmpregado.ItemData(cbESDiretorNaoEmpregado.NewIndex) = 1
		cbESDiretorNaoEmpregado.AddItem("2-Término de Mandato do Diretor Não Empregado que não tenha sido reconduzido ao cargo")
		cbESDiretorNaoEmpregado.ItemData(cbESDiretorNaoEmpregado.NewIndex) = 2
		cbESDiretorNaoEmpregado.AddItem("3-Exoneração a pedido de Diretor Não Empregado")
		cbESDiretorNaoEmpregado.ItemData(cbESDiretorNaoEmpregado.NewIndex) = 3
		cbESDiretorNaoEmpregado.AddItem("4-Exoneração do Diretor Não Empregado por culpa recíproca ou força maior")
		cbESDiretorNaoEmpregado.ItemData(cbESDiretorNaoEmpregado.NewIndex) = 4
		cbESDiretorNaoEmpregado.AddItem("5-Morte do Diretor Não Empregado")
		cbESDiretorNaoEmpregado.ItemData(cbESDiretorNaoEmpregado.NewIndex) = 5
		cbESDiretorNaoEmpregado.AddItem("6-Exoneração por falência,encerramento ou supressão de parte da empresa")
		cbESDiretorNaoEmpregado.ItemData(cbESDiretorNaoEmpregado.NewIndex) = 6
		cbESDiretorNaoEmpregado.AddItem("99-Outros")
		cbESDiretorNaoEmpregado.ItemData(cbESDiretorNaoEmpregado.NewIndex) = 99
		cbESDiretorNaoEmpregado.ListIndex = 0
		
		cbESMotivoCancelamento.Clear()
		cbESMotivoCancelamento.AddItem("0-Não Aplicável")
		cbESMotivoCancelamento.ItemData(cbESMotivoCancelamento.NewIndex) = 0
		cbESMotivoCancelamento.AddItem("1-Reconsideração prevista no artigo 489 da CLT")
		cbESMotivoCancelamento.ItemData(cbESMotivoCancelamento.NewIndex) = 1
		cbESMotivoCancelamento.AddItem("2-Determinação Judicial")
		cbESMotivoCancelamento.ItemData(cbESMotivoCancelamento.NewIndex) = 2
		cbESMotivoCancelamento.AddItem("3-Cumprimento de norma legal")
		cbESMotivoCancelamento.ItemData(cbESMotivoCancelamento.NewIndex) = 3
		cbESMotivoCancelamento.AddItem("9-Outros;")
		cbESMotivoCancelamento.ItemData(cbESMotivoCancelamento.NewIndex) = 9
		cbESMotivoCancelamento.ListIndex = 0
		
		' A nonzero return from the mask lookup shows message 30, resets the toolbar to "0" and
		' leaves the load without setting Descarrega.
		If oModObj.CR_fGetMascEdicao(4, "global", CgcMask, CgcFormat) > 0 Then
			oErr.CR_Msg(30, 64, "Crítica")
			CRTBAR1.CR_SetBarra("0")
			Exit Sub
		End If
		
		'Carga Horária (desempenho m8Coberturas)
		oQH = New o76CargaHoraria
		
		' Each parameter read uses the same pattern: set NroParametro and NroOcorPar, clear
		' TotalSet, call MontaSet, then use Valor only when Retorno is 0.
		With oParFer
			Call SetaConexao(.BD)
			.NroParametro = 5 '"DDNumFaltas Ferias"
			.NroOcorPar = 1
			
			.TotalSet = False
			.MontaSet()
			' A failure here exits with a message but, unlike the later failures, does not set
			' Descarrega.
			If .Retorno <> 0 Then
				oErr.CR_Msg(154, 16, "Crítica")
				Exit Sub
			End If
			' When parameter 5 is 0, deduction is off and both rubric numbers are zeroed, so
			' parameters 4, 13 and 8 are not read.
			If .Valor = 0 Then
				DeduzFaltas = False
				RubFalta = 0
				RubDedFalta = 0
			Else
				DeduzFaltas = True 'Flag de dedução de faltas (Preencher conforme parâmetro)
				
				'Pega o nro. da rubirca de Falta
				.NroParametro = 4
				.NroOcorPar = 1
				
				.TotalSet = False
				.MontaSet()
				' Shows a message and sets Descarrega, so the form is closed by Form_Activate.
				If .Retorno <> 0 Then
					oErr.CR_Msg(154, 16, "Crítica")
					Descarrega = True
					Exit Sub
				End If
				RubFalta = .Valor
				
				'Pega o nro. da rubirca de Dedução de Falta
				.NroParametro = 13 '"Família de Dias/Horas de Faltas das Férias"
				.NroOcorPar = 1
				
				.TotalSet = False
				.MontaSet()
				' Parameter 13 is optional: if it cannot be read, the deduction rubric falls back
				' to 0 instead of aborting.
				If .Retorno <> 0 Then
					RubDedFalta = 0
				Else
					RubDedFalta = .Valor
				End If
				
				' The load aborts only when the lookup succeeds but returns an empty definition; a
				' False result lets it continue.
				If oFAD.CR_fGetFolhaRubDef(RubFalta, "", I_sArgRet) = True Then
					If I_sArgRet = "" Then
						oErr.CR_Msg(164, 16, "Faltas: rubrica " & RubFalta)
						Descarrega = True
						Exit Sub
					End If
				End If
				
				'CAS 5134
				.NroParametro = 8
				.NroOcorPar = 1
				
				' TotalSet is not cleared before this read, so it keeps the False set for
				' parameter 13.
				.MontaSet()
				If .Retorno <> 0 Then
					UsaDiaFalta = 0 'CAS 5956
				Else
					UsaDiaFalta = .Valor
					'FIM CAS 5134
				End If
			End If
			
			'LIMITE DE FALTAS (JR)
			.NroParametro = 11
			.NroOcorPar = 1
			
			.TotalSet = False
			.MontaSet()
			' If parameter 11 cannot be read, the absence limit defaults to 7.
			If .Retorno <> 0 Then
				liJRLimFaltas = 7
			Else
				liJRLimFaltas = .Valor
			End If
			
			.NroParametro = 12
			.NroOcorPar = 1
			
			.TotalSet = False
			.MontaSet()
			If .Retorno <> 0 Then
				' If parameter 12 cannot be read, the reduction factor defaults to 0.5.
				lnJRPercRed = 0.5
			Else
				' A value above 1 is read as a percentage: 30 becomes 0.3, while 1 stays 1.
				' A stored zero is turned into 1.
				lnJRPercRed = CSng(.Valor)
				If lnJRPercRed > 1 Then
					lnJRPercRed = lnJRPercRed / 100
				End If
				
				If lnJRPercRed = 0 Then
					lnJRPercRed = 1
				End If
			End If
		End With
		
		
		' These selector settings must be in place before CR_fStartMATRIC starts the control.
		MATRIC.Cadastro = CRSelMat80.crEnumTipoCadastro.Atual
		MATRIC.Pessoa = CRSelMat80.crEnumTipoPessoa.Fisica
		MATRIC.Situacao = CRSelMat80.crEnumUltimaSituacao.Todas
		MATRIC.PermiteSelecao = True
		
		Call CR_fStartMATRIC(CRMATR1)
		
		'Chefia - 07/05/2013
		If HSIS.CustomID = "CST0004" Then
			With oEstrChefia
				Call SetaConexao(.BDConexao)
				.BDClasse = HSIS.BDClasse
			End With
			With oHistChefias
				Call SetaConexao(.BDConexao)
				.BDClasse = HSIS.BDClasse
			End With
		End If
		
		' Mode 0 shows screen 1. Any other mode shows screen 0, builds and fills grCot, and
		' enables tab 6.
		If F_REM.F_rscModoAbre = 0 Then
			Call sMostraTela(1)
		Else
			Call sMostraTela(0) 'combo de motivos
			Call sMontaGrid(grCot)
			Call sCarregaGrid(grCot)
			SSTab1.TabEnabled(6) = True
		End If
		
		lfLoading = False
		
		Exit Sub
' Reports the error through oErr, then sets Descarrega.
TrataErro: 
		'CAS-00035-W5W2C9
		oErr.CR_TrataErros(VB.Err.Number, ErrorToString(), 0, "Seleção de Rescisão")
		Descarrega = True
		Exit Sub
	End Sub
	
	
	
	Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles Me.QueryUnload
		' While lfModoEdicao is nonzero, a Yes answer runs sOperacao(4) and cancels the close; any
		' other answer runs sOperacao(3) and lets the close go on.
		If lfModoEdicao <> 0 Then
			If oErr.CR_Msg(1, 36, "Aviso") = MsgBoxResult.Yes Then
				Call sOperacao(4)
				Cancel = True
				Exit Sub
			End If
			Call sOperacao(3)
		End If
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
		' Errors while releasing the form are ignored, so the mouse pointer is still reset.
		On Error Resume Next
		Me.MousePointer = MousePointerConstants.vbHourglass
		' Clearing the default instance means the next access through My.Forms creates a new form
		' instead of reusing this one.
		My.Forms.f76SelRescisaoEditaNewDP = Nothing
		Me.MousePointer = MousePointerConstants.vbDefault
	End Sub

End Class
