Option Strict Off
Option Explicit On

Imports VBLibrary

Partial Class f76SelRescisaoColetivaNew

    ''' <summary>
    ''' Writes the termination selection of the person of the list item (DT.lCodPess) with the
    ''' data typed for the whole batch and the presets lfPresetDeRescisao worked out for the person
    ''' (avos, service time, days to the end of the contract, competence), under the batch
    ''' identification txIdProc. A person already selected in the competence under another batch is
    ''' left as is and logged.
    ''' </summary>
    Private Sub SalvaProgr()
        Dim rs As ADODB.Recordset

        On Error GoTo TrataErro

        ' The competence llCompetResc is the one set by lfPresetDeRescisao. A row found for the
        ' same person and competence is checked against this batch.
        rs = fCmdColet("SELECT rscIdSelecao FROM SELECAO_RESCISAO WHERE rscCodPessoa = ? AND rscCompetRescisao = ?", DT.lCodPess, llCompetResc).Execute()
        If Not rs.EOF Then
            ' Concatenating with "" turns a null id into an empty string before both sides are
            ' trimmed. When the ids match, control falls through and the row is replaced.
            If Trim("" & rs.Fields("rscIdSelecao").Value) <> Trim(txIdProc.Text) Then
                rs.Close()
                sMens = "Rescisão já programada nesta competência! (" & lNroMatric & " - " & sNomeColab & ")"
                FlagErro = True
                VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                Exit Sub
            End If
        End If
        rs.Close()

        ' Delete followed by insert replaces this batch's row for the person and competence. When
        ' no row exists, the delete affects nothing.
        fCmdColet("DELETE FROM SELECAO_RESCISAO WHERE rscCodPessoa = ? AND rscCompetRescisao = ?", DT.lCodPess, llCompetResc).Execute()
        ' Values bind to the ? marks by position, so the column list and the value list must stay
        ' aligned. The literal 0 fills rscComplementar and the literal 1 fills rscSalMesAntPago.
        ' Both notice dates go in as null when advance notice is unchecked.
        fCmdColet("INSERT INTO SELECAO_RESCISAO (rscCodPessoa, rscCompetRescisao, rscDataRescisao, rscDataPagamento, rscCausaRescisao," & _
            " rscCausaRscFGTS, rscCausaRscRAIS, rscCausaRscCAGED, rscCausaRscHomologNet, rscTipoContrTRCT, rscCodMotivoSaida, rscCodigoSaque," & _
            " rscAvisoIndenizado, rscInicAvisoPrevio, rscFimAvisoPrevio, rscNroDiasAviso, rscTempoServico, rscAvosFeriasVenc, rscAvosFeriasProp," & _
            " rscAvos13Salario, rscDtInicPerAquisitivo, rscIdRecMesAnt, rscIdRefDissidio, rscDiasAteFimContrato, rscComplementar, rscReposVaga," & _
            " rscESCausaRscESocial, rscESDtReciboAviso, rscSalMesAntPago, rscIdSelecao)" & _
            " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, 0, ?, ?, ?, 1, ?)", _
            DT.lCodPess, llCompetResc, fDataColet(txDtResc.FormattedText), fDataColet(txDtPagto.FormattedText), Trim(txCausaResc.Text), _
            Trim(txCausaFGTS.Text), Trim(txCausaRAIS.Text), Trim(txCausaCAGED.Text), Trim(txCausaHomologNet.Text), Trim(txTipoContrTRCT.Text), Trim(txMotSaida.Text), Trim(txCodSaque.Text), _
            If(chkAvisoInd.Value = VBRUN.CheckBoxConstants.vbChecked, 1, 0), _
            If(chkAvisoPrevio.Value = VBRUN.CheckBoxConstants.vbChecked, fDataColet(txDtIniAvi.FormattedText), DBNull.Value), _
            If(chkAvisoPrevio.Value = VBRUN.CheckBoxConstants.vbChecked, fDataColet(txDtFimAvi.FormattedText), DBNull.Value), _
            Val(txDias.Text), CStr(iTServico), iAvosFV, CDbl(iAvosFP), _
            CDbl(iAvos13), fDataColet(ldInIAqs), If(chkIdRecMesAnt.Value = VBRUN.CheckBoxConstants.vbChecked, 1, 0), If(chkIdRefDissidio.Value = VBRUN.CheckBoxConstants.vbChecked, 1, 0), CInt(iDiasFimCtr), _
            If(chkReposVaga.Value = VBRUN.CheckBoxConstants.vbChecked, 1, 0), Trim(txESCausaESocial.Text), fDataColet(txeESDtRecebAviso.FormattedText), Trim(txIdProc.Text)).Execute()
        Exit Sub

' An error in the lookup, delete or insert logs the person's message, sets FlagErro and ends the
' sub. The recordset is left as it was.
TrataErro:
        sMens = "Erro ao gravar a rescisão: " & Err.Description & " (" & lNroMatric & " - " & sNomeColab & ")"
        FlagErro = True
        VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
    End Sub

    ''' <summary>
    ''' Builds a command on the shared connection and adds one input parameter per value, in
    ''' argument order, to match the ? marks. Only Integer values bind as adInteger. Every other
    ''' value, such as Short, Double, Date or DBNull, binds as adVarChar with size 0. Nothing
    ''' becomes DBNull.
    ''' </summary>
    Private Function fCmdColet(ByVal pSql As String, ByVal ParamArray pValores() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = CR77LibLogin.HSIS.BDConexao
        cmd.CommandText = pSql
        For Each v As Object In pValores
            cmd.Parameters.Append(cmd.CreateParameter("", If(TypeOf v Is Integer, ADODB.DataTypeEnum.adInteger, ADODB.DataTypeEnum.adVarChar), ADODB.ParameterDirectionEnum.adParamInput, 0, If(v Is Nothing, DBNull.Value, v)))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' A valid date text is converted to a date. Any other text, such as an empty masked field,
    ''' yields DBNull so the column is stored as null.
    ''' </summary>
    Private Function fDataColet(ByVal pTexto As String) As Object
        If VB6Methods.IsDate6(pTexto) Then Return VB6Methods.CDate6(pTexto)
        Return DBNull.Value
    End Function

End Class
