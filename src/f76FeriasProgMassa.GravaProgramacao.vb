Option Strict Off
Option Explicit On

Imports VBLibrary

Partial Class f76FeriasProgMassa

    ''' <summary>
    ''' Writes the vacation schedule of the person of the list item (F_prfCodPessoa) with the
    ''' dates and days typed for the whole batch and what fBuscaDados and lfPresetDeFerias worked
    ''' out for the person (acquisition period, competence, balance), under the batch
    ''' identification txIdProc. A period already scheduled is left as is and logged.
    ''' </summary>
    Private Sub SalvaProgr()
        Dim rs As ADODB.Recordset
        Dim iPer As Integer

        On Error GoTo TrataErro

        ' A period number below 1 (for example 0 or -2) is stored as period 1, so the duplicate
        ' check and the insert both use a valid period.
        iPer = If(liNroPer < 1, 1, CInt(liNroPer))

        ' The duplicate check uses the same three key values that the insert below writes: person,
        ' acquisition start and period.
        rs = fCmdProg("SELECT prfIdSelecao FROM PROGRAMACAO_FERIAS WHERE prfCodPessoa = ? AND prfInicPerAquisitivo = ? AND prfNroPeriodoGozo = ?", _
                      F_REM.F_prfCodPessoa, fDataProg(txDtIniAqs), iPer).Execute()
        If Not rs.EOF Then
            rs.Close()
            sMens = "Já existe programação para este período aquisitivo! (" & lNroMatric & " - " & sNomeColab & ")"
            FlagErro = True
            VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
            Exit Sub
        End If
        rs.Close()

        ' The placeholders are filled by position, so the values must stay in the column order.
        ' prfStatus is fixed at 1 in the SQL text and is not passed as a value.
        fCmdProg("INSERT INTO PROGRAMACAO_FERIAS (prfCodPessoa, prfInicPerAquisitivo, prfNroPeriodoGozo, prfFimPerAquisitivo," & _
                 " prfInicUsoFruicao, prfFimUsoFruicao, prfDiasGozados, prfDiasAbono, prfDiasSaldo, prfDiasAntecipacao," & _
                 " prfCompetFerias, prfDataPagamento, prfDataRetorno, prfAbonoPecuniario, prfAdto13Salario, prfIdSelecao, prfStatus)" & _
                 " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, 1)", _
                 F_REM.F_prfCodPessoa, fDataProg(txDtIniAqs), iPer, fDataProg(txDtFimAqs), _
                 fDataProg(txeDtIniUsu.FormattedText), fDataProg(txeDtFimUsu.FormattedText), Val(txDias.Text), Val(txDiasAbono.Text), _
                 CDbl(liSaldo), txAntec, llCompetFer, fDataProg(txeDtPagto.FormattedText), fDataProg(txeDtRet.FormattedText), _
                 If(chkAbono.Value = VBRUN.CheckBoxConstants.vbChecked, 1, 0), If(chkAd13.Value = VBRUN.CheckBoxConstants.vbChecked, 1, 0), _
                 Trim(txIdProc.Text)).Execute()
        ' The audit entry is written only after the insert succeeds, because any error jumps to
        ' TrataErro first.
        CR77Lib.oAudit.CR_Registra("Program. Férias em Massa/Inclui/Matr.: " & lNroMatric & " Id.: " & Trim(txIdProc.Text))
        Exit Sub

TrataErro:
        ' The error is logged and flagged but not raised again, so the caller learns of it only
        ' through FlagErro and ArqMsg.
        sMens = "Erro ao gravar a programação: " & Err.Description & " (" & lNroMatric & " - " & sNomeColab & ")"
        FlagErro = True
        VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
    End Sub

    Private Function fCmdProg(ByVal pSql As String, ByVal ParamArray pValores() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = CR77LibLogin.HSIS.BDConexao
        cmd.CommandText = pSql
        For Each v As Object In pValores
            ' Only Integer values are sent as adInteger. Dates, doubles, text and nulls are all
            ' sent as adVarChar. A Nothing value becomes DBNull.
            cmd.Parameters.Append(cmd.CreateParameter("", If(TypeOf v Is Integer, ADODB.DataTypeEnum.adInteger, ADODB.DataTypeEnum.adVarChar), ADODB.ParameterDirectionEnum.adParamInput, 0, If(v Is Nothing, DBNull.Value, v)))
        Next
        Return cmd
    End Function

    Private Function fDataProg(ByVal pData As Object) As Object
        ' A missing value, or text that is not a date, becomes DBNull, so the column is written as
        ' NULL instead of failing the conversion.
        If pData Is Nothing OrElse IsDBNull(pData) Then Return DBNull.Value
        If VB6Methods.IsDate6(pData) Then Return VB6Methods.CDate6(pData)
        Return DBNull.Value
    End Function

End Class
