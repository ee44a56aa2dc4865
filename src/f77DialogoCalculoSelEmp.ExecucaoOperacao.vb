Option Strict Off
Option Explicit On

Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports VBLibrary.VBRUN
Imports VB = Microsoft.VisualBasic

Partial Friend Class f77DialogoCalculoSelEmp
	Inherits VBLibrary.VB6Form

	''' <summary>
	''' Guarda a opção de pagar o 13º salário nas férias coletivas (fVerificaParametros lê a caixa
	''' ao montar SEL).
	''' </summary>
	Private Sub chk13Sal_Click() Handles chk13Sal.Click
		liTem13Sal = If(chk13Sal.Value = CheckBoxConstants.vbChecked, 1, 0)
	End Sub

	''' <summary>
	''' Guarda a opção de abono pecuniário nas férias coletivas.
	''' </summary>
	Private Sub chkAbono_Click() Handles chkAbono.Click
		liTemAbono = If(chkAbono.Value = CheckBoxConstants.vbChecked, 1, 0)
	End Sub

	Private Sub cmdCalcula_Click() Handles cmdCalcula.Click
		sExecutaOperacao(crEnumPDROperacao.crCalculo, "Cálculo")
	End Sub

	Private Sub cmdCancelaCalc_Click() Handles cmdCancelaCalc.Click
		sExecutaOperacao(crEnumPDROperacao.crCancelamento, "Cancelamento de Cálculo")
	End Sub

	Private Sub cmdVerifTotal_Click() Handles cmdVerifTotal.Click
		sExecutaOperacao(crEnumPDROperacao.crVerifTotalidade, "Verificação de Totalidade")
	End Sub

	''' <summary>
	''' Confere os parâmetros da tela, monta a solicitação para o cálculo externo (oPDRInterface)
	''' com a operação pedida e a dispara. No modo global, as empresas assinaladas sem parâmetros
	''' de cálculo ou encerradas vão para a aba de crítica e nada é disparado.
	''' </summary>
	Private Sub sExecutaOperacao(ByVal pOperacao As crEnumPDROperacao, ByVal pNomeOperacao As String)
		Dim i As Short
		Dim iPos As Short
		Dim sItem As String
		Dim sCodEmp As String

		On Error GoTo TrataErro

		' A tela ainda carregando (ou que falhou ao carregar) não dispara nada.
		If lfLoading <> 0 Then Exit Sub

		If Not fVerificaParametros() Then Exit Sub

		MousePointer = MousePointerConstants.vbHourglass

		oPDRInterface = New o77PDRInterface
		With oPDRInterface
			.Operacao = pOperacao
			.NroEstacao = HSIS.NroEstacao
			.CodUsuario = HSIS.UsrNome
			.CodEmpresa = HSIS.CodEmpresa
			.CodFolha = PC_sTpFolha
			.Competencia = PC_lCompetencia
			.NroFilial = If(liNroFilial < 0, 0, liNroFilial)
			.TipoPessoa = lsTpPessoa
			.CodAgrupMatr = lsCdAgrMatr
			.Selecao = SEL
			.Depura = (chkDepura.Value = CheckBoxConstants.vbChecked)

			If optCalculo(0).Value Then
				.Chamada = crEnumPDRChamada.cr1ModoGlobal
				List1.Clear()
				For i = 0 To lstEmpresa.ListCount - 1
					If lstEmpresa.Selected(i) Then
						' Itens "código - nome", como a lista de empresas da janela principal.
						sItem = lstEmpresa.List(i)
						iPos = InStr(sItem, "-")
						sCodEmp = Trim(If(iPos > 1, VB.Left(sItem, iPos - 1), sItem))
						If F_fEmpresaTemParamCalc(sCodEmp) = 1 Then
							.Empresas.Add(sCodEmp)
						Else
							List1.AddItem(sItem)
						End If
					End If
				Next i
				' Empresas sem parâmetros ou encerradas: mostra a crítica; "Sai" volta à tela.
				If List1.ListCount > 0 Then
					cmdCalcula.Enabled = False
					cmdCancelaCalc.Enabled = False
					cmdVerifTotal.Enabled = False
					SSTab1.set_TabEnabled(3, True)
					SSTab1.Tab = 3
					SSTab1.set_TabEnabled(0, False)
					SSTab1.set_TabEnabled(1, False)
					SSTab1.set_TabEnabled(2, False)
					MousePointer = MousePointerConstants.vbDefault
					Exit Sub
				End If
				If .Empresas.Count = 0 Then
					MsgBox6("Nenhuma empresa foi selecionada!", vbCritical, "Crítica")
					MousePointer = MousePointerConstants.vbDefault
					Exit Sub
				End If
			Else
				.Chamada = crEnumPDRChamada.cr0ModoNormal
			End If

			' Matrículas específicas: o código da pessoa vem entre parênteses no fim do item.
			For i = 0 To lstMatriculas.ListCount - 1
				sItem = lstMatriculas.List(i)
				iPos = InStrRev(sItem, "(")
				If iPos > 0 Then
					.Matriculas.Add(CInt(Val(Mid(sItem, iPos + 1))))
				End If
			Next i
		End With

		sDisparaOperacao(pNomeOperacao & ": Folha " & Format6(PC_sTpFolha, "0#\.0#") & " Compet. " & Format6(PC_lCompetencia, "####\/0#"))
		MousePointer = MousePointerConstants.vbDefault
		Exit Sub

TrataErro:
		oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, pNomeOperacao)
		MousePointer = MousePointerConstants.vbDefault
	End Sub

	''' <summary>
	''' Devolve a tela ao estado de espera quando a operação termina, falha ou é cancelada: para o
	''' acompanhamento, tira o ícone da bandeja, libera o fechamento e informa o resultado (com o
	''' erro devolvido pelo cálculo em ERRO quando pOk é False).
	''' </summary>
	Private Sub sResposta(ByVal pOk As Boolean)
		On Error Resume Next

		Timer1.Enabled = False
		CR77LibSysTray.DeleteIconFromTray(MDILantalia.NotifyIcon1)
		lfNaoPodeFechar = False
		sControleTela(True)
		MousePointer = MousePointerConstants.vbDefault

		If pOk Then
			If lfCancela Then
				MsgBox6(sMensRetorno & vbCrLf & "Operação interrompida pelo usuário!", vbExclamation, "Cálculo")
				oAudit.CR_Registra(sMensRetorno & " (Interrompido)")
			Else
				MsgBox6(sMensRetorno & vbCrLf & "Operação concluída com sucesso!", vbInformation, "Cálculo")
			End If
		Else
			oErr.CR_ExibeErros(ERRO.Codigo, ERRO.Descricao, 16, If(Trim(ERRO.Onde) = "", "Cálculo", ERRO.Onde), 0)
		End If
		lfCancela = False
	End Sub

End Class
