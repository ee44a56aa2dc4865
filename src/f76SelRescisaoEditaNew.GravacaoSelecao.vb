Option Strict Off
Option Explicit On

Imports VBLibrary

Partial Class f76SelRescisaoEditaNew

    ''' <summary>
    ''' 3 cancela a edição (inclusão: limpa a tela; edição: recarrega o que está gravado); 4 confere
    ''' (lfPresetDeRescisao, quando ainda não conferido) e grava a seleção de rescisão do
    ''' colaborador em SELECAO_RESCISAO, depois a mostra como gravada.
    ''' </summary>
    Private Sub sOperacao(ByRef pAcao As Short)
        ' Any runtime error here, or in fGravaSelecao, lands in TrataErro. It is reported as
        ' "Atualização" for a save and "Operação" otherwise, the cursor is restored, and nothing
        ' is retried.
        On Error GoTo TrataErro

        ' Only actions 3 and 4 do anything. Any other value falls through and the sub returns
        ' without changes.
        Select Case pAcao
            Case 3 ' Cancela
                CRTBAR1.CR_SetBarra("00022")
                ' A new record (lfModoEdicao 1) is cancelled by clearing the screen. Otherwise
                ' sMostraTela(3) reloads the stored record of F_REM.F_rscCodPessoa, which discards
                ' unsaved edits.
                If lfModoEdicao = 1 Then
                    sMostraTela(1)
                Else
                    sMostraTela(3)
                End If

            Case 4 ' Salva
                ' The privilege checked follows the mode: include for a new record, alter for an
                ' edit. A refusal ends the save silently here.
                If Not CR77Lib.CR_f76ChecaUsrPriv(F_REM.F_rscUsrPriv, If(lfModoEdicao = 1, CRSegMgr80.crEnumPrivilegios.crPrivIncluir, CRSegMgr80.crEnumPrivilegios.crPrivAlterar), 0) Then Exit Sub
                If DT.lCodPess = 0 Then
                    CR77Lib.oErr.CR_Msg(190, 16, "Crítica: Matrícula")
                    Exit Sub
                End If
                ' lfVerif is cTrue only after a full load. Otherwise lfPresetDeRescisao runs and
                ' its result is kept, so a zero result blocks this save and the next attempt runs
                ' it again.
                If lfVerif <> CR77Lib.cTrue Then
                    lfVerif = lfPresetDeRescisao()
                    If lfVerif = 0 Then Exit Sub
                End If

                Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
                ' On success, F_REM.F_rscCodPessoa and F_rscModoAbre are set so that
                ' sMostraTela(3) reloads exactly what was written, which also returns lfModoEdicao
                ' to 0. When it returns False, the screen keeps the user's values.
                If fGravaSelecao() Then
                    CR77Lib.oAudit.CR_Registra("Seleção de Rescisão/" & If(lfModoEdicao = 1, "Inclui", "Edita") & "/Matr.: " & F_REM.F_rscMatricula)
                    F_REM.F_rscCodPessoa = DT.lCodPess
                    F_REM.F_rscModoAbre = 1
                    sMostraTela(3)
                End If
                Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        End Select
        Exit Sub

TrataErro:
        CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, If(pAcao = 4, "Atualização", "Operação"))
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Writes the screen into SELECAO_RESCISAO (values as parameters). A new selection cannot take
    ''' the place of one already saved in the competence; an edited one replaces the person's
    ''' previous selection and keeps its batch identification.
    ''' </summary>
    Private Function fGravaSelecao() As Boolean
        Dim rs As ADODB.Recordset
        Dim sIdSelecao As String = ""
        Dim lCompet As Integer

        ' llCompetResc comes from the last load. When it is 0, yyyymm is derived from the
        ' rescission date as year * 100 + month, so month 3 of year 2030 gives 203003. An invalid
        ' date leaves 0.
        lCompet = llCompetResc
        If lCompet = 0 And VB6Methods.IsDate6(txDtResc.FormattedText) Then
            lCompet = Year(VB6Methods.CDate6(txDtResc.FormattedText)) * 100 + Month(VB6Methods.CDate6(txDtResc.FormattedText))
        End If

        ' Only the first row returned for the person is examined, both for the competence check
        ' and for the batch id.
        rs = fCmdResc("SELECT rscCompetRescisao, rscIdSelecao FROM SELECAO_RESCISAO WHERE rscCodPessoa = ?", DT.lCodPess).Execute()
        If Not rs.EOF Then
            ' A new record in the same competence as the stored row is refused with message 15 and
            ' nothing is written. With a different competence it continues, and its id is
            ' discarded below.
            If lfModoEdicao = 1 And CInt(Val("" & rs.Fields("rscCompetRescisao").Value)) = lCompet Then
                rs.Close()
                CR77Lib.oErr.CR_Msg(15, 16, "Seleção de Rescisão")
                Return False
            End If
            sIdSelecao = "" & rs.Fields("rscIdSelecao").Value
        End If
        rs.Close()
        ' An edit deletes every row of the person before inserting, so the insert replaces them
        ' and carries over rscIdSelecao from the first row. A new record deletes nothing and is
        ' inserted with an empty id.
        If lfModoEdicao <> 1 Then
            fCmdResc("DELETE FROM SELECAO_RESCISAO WHERE rscCodPessoa = ?", DT.lCodPess).Execute()
        Else
            sIdSelecao = ""
        End If

        ' Space(71) becomes 71 "?," pairs (142 characters), and Left(…, 141) drops the final
        ' comma, giving 71 placeholders. Columns, placeholders and the value list must stay the
        ' same length and in the same order. The notice start and end are null when chkAvisoPrevio
        ' is unchecked.
        fCmdResc("INSERT INTO SELECAO_RESCISAO (rscCodPessoa, rscCompetRescisao, rscDataRescisao, rscDataPagamento," & _
            " rscCausaRescisao, rscCausaRscFGTS, rscCausaRscRAIS, rscCausaRscCAGED, rscCausaRscHomologNet, rscTipoContrTRCT," & _
            " rscCodMotivoSaida, rscCodigoSaque, rscAvisoIndenizado, rscInicAvisoPrevio, rscFimAvisoPrevio, rscNroDiasAviso," & _
            " rscTempoServico, rscAvosFeriasVenc, rscAvosFeriasProp, rscAvos13Salario, rscDtInicPerAquisitivo, rscIdRecMesAtu," & _
            " rscIdRecMesAnt, rscIdRefDissidio, rscDiasAteFimContrato, rscComplementar, rscReposVaga, rscDtHomologDissidio," & _
            " rscForCalcMed13, rscForApurBase13, rscQtdeMeses13, rscMaioresMeses13, rscForCalcMedFer, rscForApurBaseFer," & _
            " rscQtdeMesesFer, rscMaioresMesesFer, rscForCalcMedAvPrv, rscQtdeMesesAvPrv, rscMaioresMesesAvPrv," & _
            " rscJorSemAfastCumpr, rscJorSabCumprSemAfast, rscComprovNovoEmpr, rscDispCumprAvPrevio, rscContrTempoParcial," & _
            " rscTipoTrabUrbanoRural, rscSalMesAntPago, rscESCausaRscESocial, rscESTpAvisoPrevio, rscESindCumprAvPrevio," & _
            " rscESTpAvisoPrevioObs, rscESDtReciboAviso, rscESDtFimQuarentena, rscESNrProcTrabalhista, rscESNrAtestadoObito," & _
            " rscESDiretorNaoEmpregado, rscESMotivoCancelamento, rscESDtCancelamento, rscESMotivoCancelamentoObs," & _
            " rscESNrInscricaoSucessao, rscConsInsConsig, rscConsNrContr, rscConsInsConsig1, rscConsNrContr1, rscConsInsConsig2," & _
            " rscConsNrContr2, rscConsInsConsig3, rscConsNrContr3, rscPartFolEsp, rscDtIniCalcDesligado, rscDtFimCalcDesligado," & _
            " rscIdSelecao) VALUES (" & Strings.Left(Replace(Space(71), " ", "?,"), 141) & ")", _
            DT.lCodPess, lCompet, fDataResc(txDtResc.FormattedText), fDataResc(txDtPagto.FormattedText), _
            Trim(txCausaResc.Text), Trim(txCausaFGTS.Text), Trim(txCausaRAIS.Text), Trim(txCausaCAGED.Text), Trim(txCausaHomologNet.Text), Trim(txTipoContrTRCT.Text), _
            Trim(txMotSaida.Text), Trim(txCodSaque.Text), fChk(chkAvisoInd), _
            If(chkAvisoPrevio.Value = VBRUN.CheckBoxConstants.vbChecked, fDataResc(txDtIniAvi.FormattedText), DBNull.Value), _
            If(chkAvisoPrevio.Value = VBRUN.CheckBoxConstants.vbChecked, fDataResc(txDtFimAvi.FormattedText), DBNull.Value), _
            fNumResc(txDias.Text), Trim(txTServico.Text), fNumResc(txAvosFV.Text), fNumResc(txAvosFP.Text), fNumResc(txAvos13.Text), _
            fDataResc(txIniAqs.Text), fChk(chkAvisoIndDesc), fChk(chkIdRecMesAnt), fChk(chkIdRefDissidio), fNumResc(txDiasFimCtr.Text), _
            fChk(chkRscComplem), fChk(chkReposVaga), fDataResc(txeDtHomologacao.FormattedText), _
            fOpcao(opForCalcMed13), fOpcao(opForApurBase13), fNumResc(txQtdeMeses13.Text), fNumResc(txMaioresMeses13.Text), _
            fOpcao(opForCalcMedFer), fOpcao(opForApurBaseFer), fNumResc(txQtdeMesesFer.Text), fNumResc(txMaioresMesesFer.Text), _
            fOpcao(opForCalcMedAvPrv), fNumResc(txQtdeMesesAvPrv.Text), fNumResc(txMaioresMesesAvPrv.Text), _
            fChk(chkJorSemAfastCumpr), fChk(chkJorSabCumprSemAfast), fChk(chkComprovNovoEmpr), fChk(chkDispCumprAvPrevio), fChk(chkContrTempoParcial), _
            fChk(chkTipoTrabUrbanoRural), fChk(chkSalMesAntPago), Trim(txESCausaESocial.Text), fCodigo(cbESTpAvisoPrevio), fCodigo(cbESCumprParcialAvPrevio), _
            Trim(txESTpAvisoPrevioObs.Text), fDataResc(txeESDtRecebAviso.FormattedText), fDataResc(txeESDtFimQuarentena.FormattedText), Trim(txESNrProcTrabalhista.Text), Trim(txESNrAtestadoObito.Text), _
            fCodigo(cbESDiretorNaoEmpregado), fCodigo(cbESMotivoCancelamento), fDataResc(txeESDtCancelAvisoPrevio.FormattedText), Trim(txESMotivoCancelamentoObs.Text), _
            CRLib80.CRBiblioteca.GetTextBoxValue(txeESNrInscricaoCNPJSucessao), Trim(txConsInsConsig.Text), Trim(txConsNrContr.Text), Trim(txConsInsConsig1.Text), Trim(txConsNrContr1.Text), Trim(txConsInsConsig2.Text), _
            Trim(txConsNrContr2.Text), Trim(txConsInsConsig3.Text), Trim(txConsNrContr3.Text), fChk(chkPartFolEsp), fDataResc(txeCompetInicial.FormattedText), fDataResc(txeCompetFinal.FormattedText), _
            sIdSelecao).Execute()
        ' A failing command raises an error instead of returning False, so sOperacao's handler
        ' reports it and the screen is not reloaded.
        Return True
    End Function

    ''' <summary>
    ''' Each value becomes a positional input parameter in argument order. Integer values are typed
    ''' adInteger, and every other value, including Doubles, dates and DBNull, is typed adVarChar
    ''' with size 0. A Nothing value is sent as DBNull.
    ''' </summary>
    Private Function fCmdResc(ByVal pSql As String, ByVal ParamArray pValores() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = CR77LibLogin.HSIS.BDConexao
        cmd.CommandText = pSql
        For Each v As Object In pValores
            cmd.Parameters.Append(cmd.CreateParameter("", If(TypeOf v Is Integer, ADODB.DataTypeEnum.adInteger, ADODB.DataTypeEnum.adVarChar), ADODB.ParameterDirectionEnum.adParamInput, 0, If(v Is Nothing, DBNull.Value, v)))
        Next
        Return cmd
    End Function

    Private Function fDataResc(ByVal pTexto As String) As Object
        ' Empty or invalid date text yields DBNull, so the column is stored as null.
        If VB6Methods.IsDate6(pTexto) Then Return VB6Methods.CDate6(pTexto)
        Return DBNull.Value
    End Function

    Private Function fNumResc(ByVal pTexto As String) As Double
        ' Empty or non-numeric text is stored as 0, never null.
        If VB6Methods.IsNumeric6(pTexto) Then Return CDbl(pTexto)
        Return 0
    End Function

    Private Function fChk(ByVal pChk As VB6CheckBox) As Integer
        ' Only vbChecked gives 1, so a grayed box is stored as 0.
        Return If(pChk.Value = VBRUN.CheckBoxConstants.vbChecked, 1, 0)
    End Function

    ''' <summary>Option 0 is stored as 1, option 1 as 2 and none as 0 (as sMostraTela reads them).</summary>
    Private Function fOpcao(ByVal pOpc As VB6ControlArray(Of VB6OptionButton)) As Integer
        ' Option 0 is tested first, so it wins if both are set.
        If pOpc(0).Value Then Return 1
        If pOpc(1).Value Then Return 2
        Return 0
    End Function

    ''' <summary>The code of the chosen item (kept in ItemData).</summary>
    Private Function fCodigo(ByVal pCombo As VB6ComboBox) As Integer
        ' No selection (ListIndex -1) is stored as 0. Otherwise the stored value is the item's
        ' ItemData, not its position.
        If pCombo.ListIndex < 0 Then Return 0
        Return pCombo.ItemData(pCombo.ListIndex)
    End Function

End Class
