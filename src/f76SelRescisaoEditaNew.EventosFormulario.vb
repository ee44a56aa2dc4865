' Event handlers for the rescission selection and edit form. Form_Load gives the form's helper
' objects their database connections, checks that required columns exist, fills the eSocial notice
' combos and reads payroll parameters into form fields. When a fatal problem occurs during load,
' Descarrega is set and Form_Activate then closes the form. The toolbar handler sends save and
' cancel to sOperacao with codes 4 and 3. For the CST0004 customer it first moves a departing
' supervisor's subordinates to a replacement. Form_QueryUnload reuses the same two codes when the
' user closes the form during an edit.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBRUN = VBLibrary.VBRUN

Imports ADODB

Partial Friend Class f76SelRescisaoEditaNew
	Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Dispatches toolbar buttons by Key: SAI unloads at once, SALVA ends in sOperacao(4) and
    ''' CANCELA in sOperacao(3). For CST0004, saving a person whom VerifSupervisor reports as
    ''' supervisor (return 1) takes two passes. With no replacement chosen yet, the user may open
    ''' frNovoSuperv and the click ends there. A later SALVA, with lCodPessoaSup set, performs the
    ''' hand-over before saving.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo L5

        Dim sSql As String
        Dim lRsSup As Recordset
        Dim sCodEstr() As Int64
        Dim j As Short
        Dim iRet As Integer

        sSql = ""

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "SALVA"

                If HSIS.CustomID = "CST0004" Then
                    iRet = oEstrChefia.VerifSupervisor(DT.lCodPess, HSIS.CodEmpresa)
                    If iRet = 1 Then
                        ' -1 means no replacement supervisor has been picked; answering No saves
                        ' without touching the hierarchy.
                        If lCodPessoaSup = -1 Then
                            If VBLibrary.VB6Methods.MsgBox6("O colaborador é supervisor! Deseja substituir sua chefia?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                                ' Locks the main data frame while the replacement picker is shown;
                                ' both are restored after the hand-over below.
                                Me.frDados.Enabled = False
                                Me.frNovoSuperv.Visible = True
                                Exit Sub
                            Else
                                GoTo L1
                            End If
                        End If

                        ' Subordinates are collected before the UPDATE, because after it no row
                        ' points at DT.lCodPess any more and the per-person history below could
                        ' not be found.
                        ReDim sCodEstr(0)
                        sSql = "Select pfuCodPessoa "
                        sSql = sSql & " FROM PESSOA_FUNC "
                        sSql = sSql & " WHERE "
                        sSql = sSql & " pfuCodPessoaSuperv = " & CStr(DT.lCodPess)
                        lRsSup = HSIS.BDConexao.Execute(sSql, , 0)

                        iRet = 0
                        While Not lRsSup.EOF
                            ReDim Preserve sCodEstr(iRet)
                            ' Prefixing "0" turns a Null field into "0" before the Int64
                            ' conversion; a value of 123 becomes "0123" and converts back to 123.
                            sCodEstr(iRet) = 0 & lRsSup.Fields("pfuCodPessoa").Value
                            iRet = iRet + 1
                            lRsSup.MoveNext()
                        End While
                        lRsSup.Close()
                        lRsSup = Nothing

                        ' Reassigns every subordinate of the departing person to lCodPessoaSup in
                        ' one statement.
                        sSql = "UPDATE "
                        sSql = sSql & " PESSOA_FUNC "
                        sSql = sSql & " SET pfuCodPessoaSuperv = " & CStr(lCodPessoaSup)
                        sSql = sSql & " WHERE "
                        sSql = sSql & " pfuCodPessoaSuperv = " & CStr(DT.lCodPess)

                        HSIS.BDConexao.Execute(sSql)

                        ' For each collected subordinate, records the chefia change and adjusts
                        ' its structure entry using that person's own values from
                        ' CR_fGetFilialPessoa and CR_fGetCodLotPessoa. The return codes in iRet
                        ' are overwritten on each call and not checked.
                        For j = 0 To VBLibrary.VB6ArrayMethods.UBound6(sCodEstr, 1)
                            iRet = fGravaHistChefias(sCodEstr(j), lCodPessoaSup)
                            iRet = fAjustaEstruChefia(CInt(sCodEstr(j)), oModObj.CR_fGetFilialPessoa(CInt(sCodEstr(j))), oModObj.CR_fGetCodLotPessoa(CInt(sCodEstr(j))))
                        Next

                        ' Undoes the UI lock set when the picker was opened.
                        CRTBAR1.CR_PermiteSelecao = True
                        Me.frDados.Enabled = True
                        Me.frNovoSuperv.Visible = False
                    End If
                End If
L1:             sOperacao(4)
            Case "CANCELA"
                ' Both branches cancel; in edit mode 1 the handler returns before L4, so the mouse
                ' pointer is left as it is.
                If lfModoEdicao = 1 Then
                    sOperacao(3)
                    Exit Sub
                Else
                    sOperacao(3)
                End If
        End Select

' The normal path and the error path both end here to restore the default pointer.
L4:     Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

        Exit Sub
' Shows the error, releases the recordset if one was opened, and resumes at L4 so the pointer is
' reset; the bare Resume after it is never reached.
L5:     CR_sExibeMsg(Err.Number, "Operação")
        CR77Lib.CR_ReleaseObject(lRsSup)
        Resume L4
        Resume

    End Sub

	''' <summary>
	''' Closes the form when Form_Load or its error handler set Descarrega, so the unload happens on
	''' activation rather than inside Load.
	''' </summary>
	Private Sub Form_Activate() Handles Me.Activate
		If Descarrega Then
			VBLibrary.VB6Methods.Unload6(Me)
		End If
	End Sub

	Private Sub Form_GotFocus() Handles Me.GotFocus
		Me.Refresh()
	End Sub

	Private Sub Form_Load() Handles MyBase.Load

        ' Help context and centering run before the error handler is armed, so failures there are
        ' not routed to L0.
        setaHelpContextID(Me)
        CR_s76CenterForm(Me)

		On Error GoTo L0

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("00022")

        Me.Width = 7920
        Me.frNovoSuperv.Left = 105

        With oSelRsc
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
        End With

        ' The consignment tab (index 6) and oSelRsc.IdEmprConsig follow whether SELECAO_RESCISAO
        ' has rscConsIdConsig: 0 and hidden when the column is absent, 1 and shown when it is
        ' present.
        If Not oModObj.CR_f77ExisteColunaTabela("SELECAO_RESCISAO", "rscConsIdConsig") Then
            oSelRsc.IdEmprConsig = 0
            Me.SSTab1.TabVisible(6) = False
        Else
            oSelRsc.IdEmprConsig = 1
            Me.SSTab1.TabVisible(6) = True
        End If

        ' The sinEstabilDirSindic column is required; without it the user is asked to run the
        ' update service and the form closes on activation.
        If Not oModObj.CR_f77ExisteColunaTabela("SINDICATO", "sinEstabilDirSindic") Then
            VBLibrary.VB6Methods.MsgBox6("Por favor, execute o serviço de atualização 704", MsgBoxStyle.Critical, "Crítica")
            Descarrega = True
            Exit Sub

        End If

        Me.lblDiaSemIni.Caption = ""
        Me.lblDiaSemFim.Caption = ""
        Me.lblDiaSemPag.Caption = ""
        Me.lblDiaSemRes.Caption = ""
        Me.Label15.Caption = ""
        Me.Label21.Caption = ""
        Me.Label22.Caption = ""
        Me.Label23.Caption = ""
        Me.Label25.Caption = ""
        Me.Label43.Caption = ""
        Me.lblTipoContrTRCT.Caption = ""
        Me.lblCausaESocial.Caption = ""

        ' lfLoading stays True while the controls are filled and is cleared only at the end of a
        ' successful load.
        Me.lfLoading = True
        Me.chkAvisoPrevio.Value = 0
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Carregar o combo: Tipo do Aviso Prévio e o valor default

        Me.cbESTpAvisoPrevio.Clear()
        ' Each ItemData holds the numeric code printed at the start of its text, so the chosen
        ' code is read from ItemData, not from the list position. Code 3 is absent here, so list
        ' position 3 carries code 4.
        Me.cbESTpAvisoPrevio.AddItem("0-Não Aplicável")
        Me.cbESTpAvisoPrevio.ItemData(Me.cbESTpAvisoPrevio.NewIndex) = 0
        Me.cbESTpAvisoPrevio.AddItem("1-Av. prévio trab. dado pelo empregador ao empregado, com redução de duas horas diárias")
        Me.cbESTpAvisoPrevio.ItemData(Me.cbESTpAvisoPrevio.NewIndex) = 1
        Me.cbESTpAvisoPrevio.AddItem("2-Av. prévio trabalhado dado pelo empregador ao empregado, com redução de dias corridos")
        Me.cbESTpAvisoPrevio.ItemData(Me.cbESTpAvisoPrevio.NewIndex) = 2
        Me.cbESTpAvisoPrevio.AddItem("4-Aviso prévio dado pelo empregado (pedido de demissão), não dispensado de seu cumprimento")
        Me.cbESTpAvisoPrevio.ItemData(Me.cbESTpAvisoPrevio.NewIndex) = 4
        Me.cbESTpAvisoPrevio.AddItem("5-Aviso prévio trab. dado pelo empregador rural com redução de 1 dia por semana")
        Me.cbESTpAvisoPrevio.ItemData(Me.cbESTpAvisoPrevio.NewIndex) = 5
        Me.cbESTpAvisoPrevio.AddItem("6-Aviso prévio trab.decorrente de acordo empregado/empregador (art.484-A 'caput' da CLT")
        Me.cbESTpAvisoPrevio.ItemData(Me.cbESTpAvisoPrevio.NewIndex) = 6
        Me.cbESTpAvisoPrevio.ListIndex = 0

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Carregar o combo: Indicativo de Cumprimento do Aviso Prévio

        Me.cbESCumprParcialAvPrevio.Clear()
        Me.cbESCumprParcialAvPrevio.AddItem("0 - Cumprimento total")
        Me.cbESCumprParcialAvPrevio.ItemData(Me.cbESCumprParcialAvPrevio.NewIndex) = 0
        Me.cbESCumprParcialAvPrevio.AddItem("1 - Cumprimento parcial em razão de novo emprego")
        Me.cbESCumprParcialAvPrevio.ItemData(Me.cbESCumprParcialAvPrevio.NewIndex) = 1
        Me.cbESCumprParcialAvPrevio.AddItem("2 - Cumprimento parcial por iniciativa do empregador")
        Me.cbESCumprParcialAvPrevio.ItemData(Me.cbESCumprParcialAvPrevio.NewIndex) = 2
        Me.cbESCumprParcialAvPrevio.AddItem("3 - Outras hipóteses de cumprimento parcial do aviso prévio")
        Me.cbESCumprParcialAvPrevio.ItemData(Me.cbESCumprParcialAvPrevio.NewIndex) = 3
        Me.cbESCumprParcialAvPrevio.AddItem("4 - Aviso prévio indenizado ou não exigível")
        Me.cbESCumprParcialAvPrevio.ItemData(Me.cbESCumprParcialAvPrevio.NewIndex) = 4
        Me.cbESCumprParcialAvPrevio.AddItem("9 - Não Aplicável")
        Me.cbESCumprParcialAvPrevio.ItemData(Me.cbESCumprParcialAvPrevio.NewIndex) = 9

        ' ListIndex 3 is the fourth item, "3 - Outras hipóteses...", whose ItemData is also 3.
        Me.cbESCumprParcialAvPrevio.ListIndex = 3

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Carregar o combo: Motivo de desligamento do Diretor Não Empregado

        Me.cbESDiretorNaoEmpregado.Clear()
        Me.cbESDiretorNaoEmpregado.AddItem("0-Não Aplicável")
        Me.cbESDiretorNaoEmpregado.ItemData(Me.cbESDiretorNaoEmpregado.NewIndex) = 0
        Me.cbESDiretorNaoEmpregado.AddItem("1-Exoneração sem justa causa,por delib. da assembléia, sócios cotistas ou autoridade competente")
        Me.cbESDiretorNaoEmpregado.ItemData(Me.cbESDiretorNaoEmpregado.NewIndex) = 1
        Me.cbESDiretorNaoEmpregado.AddItem("2-Término de Mandato do Diretor Não Empregado que não tenha sido reconduzido ao cargo")
        Me.cbESDiretorNaoEmpregado.ItemData(Me.cbESDiretorNaoEmpregado.NewIndex) = 2
        Me.cbESDiretorNaoEmpregado.AddItem("3-Exoneração a pedido de Diretor Não Empregado")
        Me.cbESDiretorNaoEmpregado.ItemData(Me.cbESDiretorNaoEmpregado.NewIndex) = 3
        Me.cbESDiretorNaoEmpregado.AddItem("4-Exoneração do Diretor Não Empregado por culpa recíproca ou força maior")
        Me.cbESDiretorNaoEmpregado.ItemData(Me.cbESDiretorNaoEmpregado.NewIndex) = 4
        Me.cbESDiretorNaoEmpregado.AddItem("5-Morte do Diretor Não Empregado")
        Me.cbESDiretorNaoEmpregado.ItemData(Me.cbESDiretorNaoEmpregado.NewIndex) = 5
        Me.cbESDiretorNaoEmpregado.AddItem("6-Exoneração por falência,encerramento ou supressão de parte da empresa")
        Me.cbESDiretorNaoEmpregado.ItemData(Me.cbESDiretorNaoEmpregado.NewIndex) = 6
        Me.cbESDiretorNaoEmpregado.AddItem("99-Outros")
        ' The eighth item, at position 7, holds code 99, so position and code differ for this
        ' entry.
        Me.cbESDiretorNaoEmpregado.ItemData(Me.cbESDiretorNaoEmpregado.NewIndex) = 99

        Me.cbESDiretorNaoEmpregado.ListIndex = 0

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Carregar o combo: Motivo de cancelamento do aviso prévio
        Me.cbESMotivoCancelamento.Clear()
        Me.cbESMotivoCancelamento.AddItem("0-Não Aplicável")
        Me.cbESMotivoCancelamento.ItemData(Me.cbESMotivoCancelamento.NewIndex) = 0
        Me.cbESMotivoCancelamento.AddItem("1-Reconsideração prevista no artigo 489 da CLT")
        Me.cbESMotivoCancelamento.ItemData(Me.cbESMotivoCancelamento.NewIndex) = 1
        Me.cbESMotivoCancelamento.AddItem("2-Determinação Judicial")
        Me.cbESMotivoCancelamento.ItemData(Me.cbESMotivoCancelamento.NewIndex) = 2
        Me.cbESMotivoCancelamento.AddItem("3-Cumprimento de norma legal")
        Me.cbESMotivoCancelamento.ItemData(Me.cbESMotivoCancelamento.NewIndex) = 3
        Me.cbESMotivoCancelamento.AddItem("9-Outros;")
        Me.cbESMotivoCancelamento.ItemData(Me.cbESMotivoCancelamento.NewIndex) = 9

        Me.cbESMotivoCancelamento.ListIndex = 0

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Carrega os formatos e mascaras                                '
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        If oModObj.CR_fGetMascEdicao(4, "global", CgcMask, CgcFormat) > 0 Then
            oErr.CR_Msg(30, 64, "Crítica")
            CRTBAR1.CR_SetBarra("0")
            Exit Sub
        End If

        oQH = New o76CargaHoraria

        ' Each parameter read follows the same steps: set NroParametro and NroOcorPar, reset
        ' TotalSet, and call MontaSet. A nonzero Retorno is then treated as not found; otherwise
        ' .Valor is used.
        With oParFer
            SetaConexao(.BD)
            .NroParametro = 5
            .NroOcorPar = 1
            .TotalSet = False
            .MontaSet()
            If .Retorno <> 0 Then
                oErr.CR_Msg(154, 16, "Crítica")
                Exit Sub
            End If

            ' Parameter 5 switches absence deduction on or off; with 0 the absence rubrics are
            ' zeroed and parameters 4, 13 and 8 are not read.
            If CDbl(.Valor) = 0 Then
                DeduzFaltas = False
                RubFalta = 0
                RubDedFalta = 0
            Else

                DeduzFaltas = True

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

                ' Parameter 4 is required; parameter 13 below is optional and defaults to 0.
                RubFalta = .Valor

                .NroParametro = 13
                .NroOcorPar = 1
                .TotalSet = False
                .MontaSet()
                If .Retorno <> 0 Then
                    RubDedFalta = 0
                Else
                    RubDedFalta = .Valor
                End If

                ' The rubric in RubFalta must resolve: when the lookup returns True with an empty
                ' I_sArgRet, the problem is reported and the form is closed.
                If oFAD.CR_fGetFolhaRubDef(RubFalta, "", I_sArgRet) Then
                    If I_sArgRet = "" Then
                        oErr.CR_Msg(164, 16, "Faltas: rubrica " & RubFalta)
                        Descarrega = True
                        Exit Sub
                    End If
                End If

                ' TotalSet is not reset before this read and keeps the False value set for
                ' parameter 13.
                .NroParametro = 8
                .NroOcorPar = 1
                .MontaSet()
                If .Retorno <> 0 Then
                    UsaDiaFalta = 0
                Else
                    UsaDiaFalta = .Valor
                End If

            End If ' If .Valor = 0

            ' Parameter 11 falls back to 7 when it is missing.
            .NroParametro = 11
            .NroOcorPar = 1
            .TotalSet = False
            .MontaSet()
            If .Retorno <> 0 Then
                liJRLimFaltas = 7
            Else
                liJRLimFaltas = .Valor
            End If

            .NroParametro = 12
            .NroOcorPar = 1
            .TotalSet = False
            .MontaSet()
            ' Parameter 12 is a reduction ratio that defaults to 0.5. Values above 1 are taken as
            ' percentages, so 50 becomes 0.5, while 1 stays 1 and 0 is replaced by 1.
            If .Retorno <> 0 Then
                lnJRPercRed = 0.5
            Else
                lnJRPercRed = .Valor
                If lnJRPercRed > 1 Then
                    lnJRPercRed /= 100
                End If

                If lnJRPercRed = 0 Then
                    lnJRPercRed = 1
                End If
            End If
        End With ' oParFer

        ' Sets the registration selector to current records of active physical persons, with
        ' selection allowed, before CR_fStartMATRIC starts the CRMATR1 control.
        With MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.Atual
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crFisica
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crAtiva
            .PermiteSelecao = True
        End With

        CR_fStartMATRIC(Me.CRMATR1)

        ' The chefia objects used by the SALVA hand-over get their connection only for CST0004,
        ' the only customer for which that path runs.
        If HSIS.CustomID = "CST0004" Then
            With oEstrChefia
                SetaConexao(.BDConexao)
                .BDClasse = HSIS.BDClasse
            End With
            With oHistChefias
                SetaConexao(.BDConexao)
                .BDClasse = HSIS.BDClasse
            End With
        End If

        ' F_rscModoAbre 0 opens the screen with sMostraTela(1); any other value uses
        ' sMostraTela(0).
        If F_REM.F_rscModoAbre = 0 Then
            sMostraTela(1)
        Else
            sMostraTela(0)
        End If

        Me.lfLoading = False

 Exit Sub

' Any runtime error after the handler is armed is reported and marks the form to be closed on
' activation.
L0:     oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Seleção de Rescisão")
        Descarrega = True

	End Sub

    ''' <summary>
    ''' Prompts only while an edit is in progress. A Yes answer (6, the VB value for Yes) saves via
    ''' sOperacao(4) and sets Cancel = -1, so the form stays open. Any other answer discards via
    ''' sOperacao(3) and lets the close go ahead.
    ''' </summary>
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles Me.QueryUnload

        If lfModoEdicao <> 0 Then
            If oErr.CR_Msg(1, 36, "Aviso") = 6 Then
                sOperacao(4)
                Cancel = -1
                Exit Sub
            End If

            sOperacao(3)
        End If

    End Sub

	''' <summary>
	''' Errors are ignored here, and the pointer always ends at the default.
	''' </summary>
	Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload

		On Error Resume Next

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault


	End Sub
End Class
