' Partial form class for editing a rescisão record. fAvalDireito turns an employee's net absences
' into a day count, using the oParFer parameter tables and the oQH work-schedule data. fBuscaDados
' first fills the union-based averaging options and the contract flags, and then looks up the
' chosen matrícula to load admission and acquisition dates; it is driven by the CRMATR1 selector's
' Resposta event. The checkbox handlers share lfLoading and lfModoEdicao: they ignore changes made
' while the form is loading, and otherwise move an existing record into alteration mode.
' cmdVerifica recomputes lfVerif and rebuilds the grCot grid.
Imports VBLibrary
Imports VBLibrary.VBRUN

Partial Friend Class f76SelRescisaoEditaNewDP
    Inherits VB6Form

    'Controles de suspensao e interrupção de contrato:

    Private Function fAvalDireito(ByVal pPeriodo As Short, ByVal pDirFer As Double, ByVal pDataPesq As String, ByVal pDatIniPesq As String) As String
        Dim lnDiasDireito As Single
        Dim lnDias As Single
        Dim wFaltas, wDeduzFaltas, wTotFaltas As Double
        Dim wLim As Single
        Dim wJorSem As Double
        Dim wJor As Single
        Dim wDtLimitePesq As Object
        Dim wCodPessoaHor As String
        On Error GoTo TrataErro
        'primeiro tira dos dias de direito o cálculo das faltas (se devido)
        lnDiasDireito = 0
        fAvalDireito = ""
        ' Every oParFer member used below (DeduzFaltas, UsaDiaFalta, NroParametro, Limite, Valor,
        ' LeProximo) is read through this With block. If DeduzFaltas is off, the function returns
        ' the "" it was given above.
        With oParFer
            If DeduzFaltas Then
                ' The absence search is capped one month before the reference date pDataPesq.
                wDtLimitePesq = VB6VariantMethods.DateAdd6("m", -1, pDataPesq)
                ' UsaDiaFalta = 0 counts absences with CR_fBuscaFaltas and then converts hours to
                ' days below. Any other value reads accumulated rubrics with CR_fBuscaRubAcum, and
                ' no day conversion is applied afterwards.
                If UsaDiaFalta = 0 Then
                    If Me.IdSuspContrato = 0 Then
                        'parece que algumas informações estão mal registradas...pasta (S) está buscando faltas até a última data do mês, isto não pode acontecer;
                        'tem que buscar apenas até o último dia agregado...por outro lado, não pode ser o dia de admissão, porquê? se ele tiver sido readmitido?
                        wFaltas = CR77Lib.oModObj.CR_fBuscaFaltas(DT.lCodPess, pDirFer, 0, RubFalta, "", "", wDtLimitePesq)
                        wDeduzFaltas = CR77Lib.oModObj.CR_fBuscaFaltas(DT.lCodPess, pDirFer, 0, RubDedFalta, "", "", wDtLimitePesq)
                    Else
                        'para efeito de calculo de faltas no aviso prévio (pelo botão verifca), só computar as faltas a partir do início do contrato
                        wFaltas = CR77Lib.oModObj.CR_fBuscaFaltas(DT.lCodPess, pDirFer, 0, RubFalta, "", "@" & pDatIniPesq, wDtLimitePesq)
                        ' A non-zero IdSuspContrato adds an "@"-prefixed start date, so only
                        ' absences from pDatIniPesq onward are counted.
                        wDeduzFaltas = CR77Lib.oModObj.CR_fBuscaFaltas(DT.lCodPess, pDirFer, 0, RubDedFalta, "", "@" & pDatIniPesq, wDtLimitePesq)
                    End If
                    ' Deductions can exceed absences, so the net value is clamped at zero rather
                    ' than allowed to go negative.
                    wTotFaltas = wFaltas - wDeduzFaltas
                    If wTotFaltas < 0 Then
                        wTotFaltas = 0
                    End If
                    If wTotFaltas > 0 Then
                        wCodPessoaHor = CR77Lib.oModObj.CR_f76GetCodHorario(DT.lCodPess)
                        ' When no schedule is found for the person's horário code, 220 monthly
                        ' hours is assumed.
                        If oQH.CR_Busca(CR77LibLogin.HSIS.BDConexao, wCodPessoaHor) Then
                            wJor = oQH.CR_QHMensal
                        Else
                            wJor = 220
                        End If
                        ' A zero monthly jornada would divide by zero, so the raw net value is
                        ' kept in that case.
                        If wJor > 0 Then
                            ' For this one CustomID, a 220-hour month is treated as 240 hours.
                            If CR77LibLogin.HSIS.CustomID = "CST0016" Then
                                If wJor = 220 Then
                                    wJor = 240
                                End If
                            End If
                            ' Net hours are divided by hours per day (monthly hours / 30).
                            ' Example: 44 net hours with wJor 220 gives 44 / 7.3333 = 6.0000 days;
                            ' with the 240 override it gives 44 / 8 = 5.5000.
                            wTotFaltas = VB6Methods.Format6(wTotFaltas / (wJor / 30), "##0.0000", 0, 0)
                        End If
                    End If
                Else
                    wCodPessoaHor = CR77Lib.oModObj.CR_f76GetCodHorario(DT.lCodPess)
                    If oQH.CR_Busca(CR77LibLogin.HSIS.BDConexao, wCodPessoaHor) Then
                        wJor = oQH.CR_QHMensal
                    Else
                        wJor = 220
                    End If
                    '01/02/2007 - ...Por que no caso de Aviso prévio indenizado, dependendo da data de referência pesquisada, no caso
                    'da última competência, ele computava todas as faltas do período de aquisitivo...agora vamos voltar a buscar
                    'a partir do início do aviso prévio.
                    If Me.IdSuspContrato = 0 Then
                        ' Each accumulator variable is seeded with the monthly hours before it is
                        ' passed to CR_fBuscaRubAcum. The subtraction below uses whatever value
                        ' the variable holds after the call.
                        wFaltas = wJor
                        Call CR77Lib.oFAD.CR_fBuscaRubAcum(DT.lCodPess, pDirFer, 0, RubFalta, 1, "", pDataPesq, wFaltas)
                        wDeduzFaltas = wJor
                        Call CR77Lib.oFAD.CR_fBuscaRubAcum(DT.lCodPess, pDirFer, 0, RubDedFalta, 1, "", pDataPesq, wDeduzFaltas)
                    Else
                        wFaltas = wJor
                        Call CR77Lib.oFAD.CR_fBuscaRubAcum(DT.lCodPess, pDirFer, 0, RubFalta, 1, "@" & pDatIniPesq, pDataPesq, wFaltas)
                        wDeduzFaltas = wJor
                        Call CR77Lib.oFAD.CR_fBuscaRubAcum(DT.lCodPess, pDirFer, 0, RubDedFalta, 1, "@" & pDatIniPesq, pDataPesq, wDeduzFaltas)
                    End If
                    wTotFaltas = wFaltas - wDeduzFaltas
                    If wTotFaltas < 0 Then
                        wTotFaltas = 0
                    End If
                End If
                ' The result is truncated, not rounded, to two decimals before it is compared with
                ' the table limits.
                wTotFaltas = CR77Lib.oLib.CR_fTrunca(wTotFaltas, 2)
                ' For TipoJornada 0, parameter table 1 is scanned in order. The first row whose
                ' Limite is at least the net absences supplies the day count in Valor. If no row
                ' matches, lnDias stays 0 and the function returns "".
                If oQH.CR_TipoJornada = 0 Then
                    'pesquisa se perde dias qdo sem faltas
                    'só se diminui dias proporcionais à falta em caso de contrato mensal
                    .NroParametro = 1
                    .NroOcorPar = 0
                    .MontaSet()
                    While .Retorno = 0 And .NroParametro = 1
                        If wTotFaltas <= .Limite Then
                            lnDias = .Valor
                            Exit While
                        End If
                        .LeProximo()
                    End While
                    ' Period 1 takes the table value as it is; any other period prorates it by
                    ' pDirFer twelfths. Example: lnDias 30 and pDirFer 6 give 30 / 12 * 6 = 15.00.
                    If pPeriodo = 1 Then
                        lnDiasDireito = VB6Methods.Format6(lnDias, "##0.00", 0, 0)
                    Else
                        lnDiasDireito = VB6Methods.Format6(((lnDias / 12) * pDirFer), "##0.00", 0, 0)
                    End If
                    If lnDiasDireito > 0 Then
                        fAvalDireito = CStr(lnDiasDireito)
                    End If
                End If
                ' For TipoJornada 1, parameter table 10 is scanned. The first row whose Valor is
                ' at least the weekly hours supplies wLim; if none matches, wLim stays 18.
                If oQH.CR_TipoJornada = 1 Then
                    'tem a tabela de jornada máxima para 5,6 e 7 dias de trabalho
                    .NroParametro = 10
                    .NroOcorPar = 0
                    .MontaSet()
                    wLim = 18
                    While .Retorno = 0 And .NroParametro = 10
                        If oQH.CR_QHSemanal <= .Valor Then
                            wLim = .Limite
                            Exit While
                        End If
                        .LeProximo()
                    End While
                    ' Above the liJRLimFaltas threshold, wLim is reduced by the lnJRPercRed
                    ' fraction. Example: wLim 18 and lnJRPercRed 0.5 give 9.00.
                    If wTotFaltas > liJRLimFaltas Then
                        'Redução de Jornada
                        wJorSem = VB6Methods.Format6(wLim - (wLim * lnJRPercRed), "#,##0.00", 0, 0)
                    Else
                        wJorSem = wLim
                    End If
                    ' The day count is pDirFer minus the resulting weekly figure. Example: pDirFer
                    ' 12 and wJorSem 9 give 3.00. A result of zero or less leaves the return value
                    ' empty.
                    lnDiasDireito = VB6Methods.Format6(pDirFer - wJorSem, "#,##0.00", 0, 0)
                    If lnDiasDireito > 0 Then
                        fAvalDireito = CStr(lnDiasDireito)
                    End If
                End If
            End If
        End With
        Exit Function
TrataErro:
        ' Any runtime error returns "" so callers see the same value as "no days", and the error
        ' is reported under the absence-check caption.
        fAvalDireito = ""
        CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Verificação de Faltas")
    End Function
    '*****************************************************Eventos Checks*****************************************************
    Private Sub cbESCumprParcialAvPrevio_Click() Handles cbESCumprParcialAvPrevio.Click
        ' Clicks fired while the form is being filled programmatically are ignored. Otherwise a
        ' record that is not being included is switched to alteration mode, and the toolbar gets
        ' the matching button state. The checkbox handlers below repeat this same pattern.
        If lfLoading Then Exit Sub
        If lfModoEdicao <> cprEDModoInc Then
            lfModoEdicao = cprEDModoAlt
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
    Private Sub cbESDiretorNaoEmpregado_Click() Handles cbESDiretorNaoEmpregado.Click
        If lfLoading Then Exit Sub
        If lfModoEdicao <> cprEDModoInc Then
            lfModoEdicao = cprEDModoAlt
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
    Private Sub cbESMotivoCancelamento_Click() Handles cbESMotivoCancelamento.Click
        If lfLoading Then Exit Sub
        If lfModoEdicao <> cprEDModoInc Then
            lfModoEdicao = cprEDModoAlt
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
    Private Sub cbESTpAvisoPrevio_Click() Handles cbESTpAvisoPrevio.Click
        If lfLoading Then Exit Sub
        If lfModoEdicao <> cprEDModoInc Then
            lfModoEdicao = cprEDModoAlt
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
    ''' <summary>
    ''' Toggling the indemnified-notice flag changes the basis of the termination figures. Beyond
    ''' the usual edit-mode switch, this handler also clears those figures.
    ''' </summary>
    Private Sub chkAvisoInd_Click() Handles chkAvisoInd.Click
        If lfLoading Then Exit Sub
        If lfModoEdicao <> cprEDModoInc Then
            lfModoEdicao = cprEDModoAlt
            CRTBAR1.CR_SetBarra("00011")
        End If
        If lfLoading Then Exit Sub
        ' The dates, avos and absence fields computed by the verification are blanked, and lfVerif
        ' is reset to 0, so the figures have to be recomputed through cmdVerifica.
        txDtPagto.Text = ""
        txDtFimAvi.Text = ""

        txDtResc.Text = ""
        txAvosFV.Text = ""
        txFaltasFV.Text = ""
        txFaltasFP.Text = ""
        txAvosFP.Text = ""
        txAvos13.Text = ""
        txCompetResc.Text = ""
        lfVerif = 0
    End Sub
    Private Sub chkAvisoIndDesc_Click() Handles chkAvisoIndDesc.Click
        If lfLoading Then Exit Sub
        If lfModoEdicao <> cprEDModoInc Then
            lfModoEdicao = cprEDModoAlt
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
    Private Sub chkAvisoPrevio_Click() Handles chkAvisoPrevio.Click
        ' This handler has no lfLoading guard, so it also runs during loading. Either branch
        ' unchecks chkAvisoInd and clears the notice dates.
        If Me.chkAvisoPrevio.Value = CheckBoxConstants.vbUnchecked Then
            Me.frAvPrevio.Enabled = False
            Me.chkAvisoInd.Value = CheckBoxConstants.vbUnchecked
            Me.chkAvisoInd.Enabled = False
            Me.txDtIniAvi.Text = ""
            Me.txDtFimAvi.Text = ""
            Me.txDias.Text = ""
            Me.txDtIniAvi.BackColor = Color.Silver
            Me.txDtFimAvi.BackColor = Color.Silver
            Me.txDtIniAvi.Enabled = False
            Me.txDtFimAvi.Enabled = False
            Me.txDias.Enabled = False
            Me.Label3.ForeColor = Color.Gray
            Me.Label4.ForeColor = Color.Gray
            Me.Label9.ForeColor = Color.Gray
        Else
            Me.frAvPrevio.Enabled = True
            Me.chkAvisoInd.Value = CheckBoxConstants.vbUnchecked
            Me.chkAvisoInd.Enabled = True
            Me.txDtIniAvi.Text = ""
            Me.txDtFimAvi.Text = ""
            ' Re-enabling the notice block resets the days field to 30. Focus is moved there only
            ' when the click is not part of loading.
            Me.txDias.Text = CStr(30)
            Me.txDtIniAvi.Enabled = True
            Me.txDtFimAvi.Enabled = True
            Me.txDtIniAvi.BackColor = Color.White
            Me.txDtFimAvi.BackColor = Color.White
            Me.txDias.Enabled = True
            Me.Label3.ForeColor = Color.Black
            Me.Label4.ForeColor = Color.Black
            Me.Label9.ForeColor = Color.Black
            If lfLoading = False Then Me.txDias.SetFocus()
        End If
    End Sub
    Private Sub chkComprovNovoEmpr_Click() Handles chkComprovNovoEmpr.Click
        If lfLoading Then Exit Sub
        If lfModoEdicao <> cprEDModoInc Then
            lfModoEdicao = cprEDModoAlt
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
    Private Sub chkContrTempoParcial_Click() Handles chkContrTempoParcial.Click
        If lfLoading Then Exit Sub
        If lfModoEdicao <> cprEDModoInc Then
            lfModoEdicao = cprEDModoAlt
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
    Private Sub chkDispCumprAvPrevio_Click() Handles chkDispCumprAvPrevio.Click
        If lfLoading Then Exit Sub
        If lfModoEdicao <> cprEDModoInc Then
            lfModoEdicao = cprEDModoAlt
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
    'Eventos CheckBoxes
    Private Sub chkIdRecMesAnt_Click() Handles chkIdRecMesAnt.Click
        If lfLoading Then Exit Sub
        If lfModoEdicao <> cprEDModoInc Then
            lfModoEdicao = cprEDModoAlt
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
    Private Sub chkIdRefDissidio_Click() Handles chkIdRefDissidio.Click
        If lfLoading Then Exit Sub
        If lfModoEdicao <> cprEDModoInc Then
            lfModoEdicao = cprEDModoAlt
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
    Private Sub chkJorSabCumprSemAfast_Click() Handles chkJorSabCumprSemAfast.Click
        If lfLoading Then Exit Sub
        If lfModoEdicao <> cprEDModoInc Then
            lfModoEdicao = cprEDModoAlt
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
    Private Sub chkJorSemAfastCumpr_Click() Handles chkJorSemAfastCumpr.Click
        If lfLoading Then Exit Sub
        If lfModoEdicao <> cprEDModoInc Then
            lfModoEdicao = cprEDModoAlt
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
    Private Sub chkPartFolEsp_Click() Handles chkPartFolEsp.Click
        If lfLoading Then Exit Sub
        If lfModoEdicao <> cprEDModoInc Then
            lfModoEdicao = cprEDModoAlt
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
    Private Sub chkReposVaga_Click() Handles chkReposVaga.Click
        If lfLoading Then Exit Sub
        If lfModoEdicao <> cprEDModoInc Then
            lfModoEdicao = cprEDModoAlt
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
    Private Sub chkRscComplem_Click() Handles chkRscComplem.Click
        If lfLoading Then Exit Sub
        If lfModoEdicao <> cprEDModoInc Then
            lfModoEdicao = cprEDModoAlt
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
    Private Sub chkSalMesAntPago_Click() Handles chkSalMesAntPago.Click
        If lfLoading Then Exit Sub
        If lfModoEdicao <> cprEDModoInc Then
            lfModoEdicao = cprEDModoAlt
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
    Private Sub chkTipoTrabUrbanoRural_Click() Handles chkTipoTrabUrbanoRural.Click
        If lfLoading Then Exit Sub
        If lfModoEdicao <> cprEDModoInc Then
            lfModoEdicao = cprEDModoAlt
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
    Private Sub cmdIncProx_Click() Handles cmdIncProx.Click
        ' The handler stops silently if the user lacks the include privilege.
        If CR77Lib.CR_f76ChecaUsrPriv(F_REM.F_rscUsrPriv, CRSegMgr80.crEnumPrivilegios.cprIncluir, 0) = False Then Exit Sub
        Dim lRes As Short
        ' If a record is open in any mode, the user is asked first. Answering yes triggers the
        ' Valida toolbar button before the form switches to a new inclusion.
        If lfModoEdicao <> cprEDModoNula Then
            lRes = CR77Lib.oErr.CR_Msg(1, 36, "Aviso")
            If lRes = vbYes Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.cprTBValida)
            End If
        End If
        F_REM.F_rscModoAbre = cprEDModoNula
        sMostraTela(cprEDModoInc)
    End Sub
    ''' <summary>
    ''' Index picks which relational table the picker shows, and it is stored in PL1.Indice. An
    ''' index outside 1 to 8 leaves the previous Titulo and Sql values on PL1.
    ''' </summary>
    Private Sub cmdPlist_Click(ByRef Index As Short)
        Me.MousePointer = MousePointerConstants.vbHourglass
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)
        PL1.Tipo = CRPLst80.crEnumTipoPickList.cprTPlTabRelac
        PL1.Indice = Index
        Select Case Index
            Case 1
                PL1.Titulo = "Rescisão: causas"
                PL1.Sql = "CAUSARES"
            Case 2
                PL1.Titulo = "Rescisão: motivos"
                PL1.Sql = "MOTVOSAI"
            Case 3
                PL1.Titulo = "Rescisão: causas para FGTS "
                PL1.Sql = "FGCAURES"
            Case 4
                PL1.Titulo = "Rescisão: causas para RAIS "
                PL1.Sql = "RACAURES"
            Case 5
                PL1.Titulo = "Rescisão: causas para CAGED "
                PL1.Sql = "CAGEDRES"
            Case 6
                PL1.Titulo = "Rescisão: causas para HomologNet "
                PL1.Sql = "TPAFHNET"
            Case 7
                PL1.Titulo = "Tipo de Contrato TRCT/HomologNet "
                PL1.Sql = "TPCTTRCT"
            Case 8
                PL1.Titulo = "Rescisão: causas para o eSocial "
                PL1.Sql = "TPRSESOC"
        End Select
        PL1.Ativa()
    End Sub
    Private Sub cmdVerifica_Click() Handles cmdVerifica.Click
        If Not lfLoading And lfModoEdicao <> cprEDModoInc Then
            lfModoEdicao = cprEDModoAlt
            CRTBAR1.CR_SetBarra("00011")
        End If
        Me.MousePointer = MousePointerConstants.vbHourglass
        ' lfPresetDeRescisao recomputes the termination presets, and its result is kept in
        ' lfVerif. chkAvisoInd resets lfVerif to 0.
        lfVerif = Me.lfPresetDeRescisao()
        ' Tab 6 is enabled only while grCot is rebuilt, and then disabled again. It is re-enabled,
        ' with the grid loaded, only when txDtResc holds a valid date.
        Me.SSTab1.TabEnabled(6) = True
        Call sMontaGrid(Me.grCot)
        Me.SSTab1.TabEnabled(6) = False
        If VB6Methods.IsDate6(Me.txDtResc.FormattedText) Then
            Call sCarregaGrid(Me.grCot)
            Me.SSTab1.TabEnabled(6) = True
        End If
        Me.MousePointer = MousePointerConstants.vbDefault
    End Sub
    '*****************************************************
    Private Function fBuscaDados(ByVal pMatric As Object) As Short
        Dim Lreg As ADODB.Recordset
        Dim Lsql As String
        Lsql = ""
        Dim oSind As New o77SindicatoNew
        Dim wCodSind As String
        Dim wCodPess As String
        '///////////---VARIÁVEIS PARA SIMULAÇÃO DE RECURSIVIDADE---\\\\\\\\\\\
        Dim RecursionStack As Stack(Of Integer) = New Stack(Of Integer)
        '///////////---VARIÁVEIS PARA SIMULAÇÃO DE RECURSIVIDADE---\\\\\\\\\\\
        On Error GoTo TrataErro
        '///////////---EMPILHA OS VALORES DAS VARIÁVEIS NA PILHA---\\\\\\\\\\\\
        RecursionStack.Push(1)
        GoTo CarregaSindicato

Label101:
        ' The lookup matches company, agrupamento and external matrícula number, and leaves out
        ' candidates (mteCandidato = 0). The filial filter is added only when a filial number
        ' above zero is set. Single quotes are doubled in the text values.
        Lsql = "SELECT * FROM MATRICULA_EXTERNA WHERE "
        Lsql = Lsql & " mteCodEmpresa = '" & Replace(CStr(CR77LibLogin.HSIS.CodEmpresa), "'", "''") & "'"
        Lsql = Lsql & " and mteCodAgrupMatr = '" & Replace(CStr(F_REM.F_rscCodAgrup), "'", "''") & "'"
        Lsql = Lsql & " and mteCandidato =0"
        If F_REM.F_rscNroFilial > 0 Then
            Lsql = Lsql & " and mteNroFilial = " & CStr(F_REM.F_rscNroFilial)
        End If
        Lsql = Lsql & " And  mteNroMatrExterno=" & CLng(pMatric)
        Lreg = CR77LibLogin.HSIS.BDConexao.Execute(Lsql)
        If Not Lreg.EOF Then
            ' The person code and filial found here overwrite the values stored in DT and F_REM.
            ' F_sGetDatasPess then fills DT's dates from them.
            DT.lCodPess = Lreg.Fields("mteCodPessoa").Value
            F_REM.F_rscNroFilial = Lreg.Fields("mteNroFilial").Value
            F_REM.F_sGetDatasPess(DT)
            ' A null or empty acquisition start date rejects the matrícula with message 337.
            If IsDBNull(DT.dtIniAqs) Or VB6Methods.Len6(DT.dtIniAqs) = 0 Then
                Call CR77Lib.oErr.CR_Msg(337, 16, "Seleção de Rescisão")
                fBuscaDados = 0
                GoTo Fim

            End If

            ' The acquisition start may not be before admission. Example: admission 10/03/2020 and
            ' start 01/03/2020 give a DateDiff of -9, so message 245 is shown.
            If VB6VariantMethods.DateDiff6("d", DT.dtAdmis, DT.dtIniAqs, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                Call CR77Lib.oErr.CR_Msg(245, 16, "Crítica")
                fBuscaDados = 0
                GoTo Fim
            End If
            ldInIAqs = DT.dtIniAqs
            ' The acquisition period end is taken as exactly one year after its start.
            ldFimAqs = VB6VariantMethods.DateAdd6("yyyy", 1, ldInIAqs)
            Me.txAdmis.Text = VB6Methods.Format6(DT.dtAdmis, "dd/mm/yyyy", 0, 0)
            Me.txIniAqs.Text = ldInIAqs
            fBuscaDados = 1
        Else
            Call CR77Lib.oErr.CR_Msg(128, 16, "Crítica")
            fBuscaDados = 0


        End If
' Success, rejection and error all pass through here. The recordset is closed and the cursor
' restored on every path.
Fim:
        If Lreg IsNot Nothing Then Lreg.Close()
        Lreg = Nothing
        Me.MousePointer = MousePointerConstants.vbDefault
        Exit Function

TrataErro:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Matrícula")
        fBuscaDados = 0
        ' Resume Fim sends an error to the same cleanup, with the result already set to 0.
        Resume Fim

CarregaSindicato:
        ' The union's rules, looked up from the selected person's sindicato code, set the
        ' averaging options. For each pair, setting 1 selects the first option, setting 2 selects
        ' the second, and any other value clears both.
        With oSind
            CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            wCodSind = CR77Lib.oModObj.CR_f76GetCodSindicato(F_REM.F_rscCodPessoa)
            .CodSindicato = wCodSind
            .TpAcesso = 1
            .MontaSet()
            If .ForCalcMed13 = 1 Then
                opForCalcMed13(0).Value = True
            ElseIf .ForCalcMed13 = 2 Then
                opForCalcMed13(1).Value = True
            Else
                opForCalcMed13(0).Value = False
                opForCalcMed13(1).Value = False
            End If
            ' Month counts are copied only under option 1 for the 13th-salary and vacation bases.
            ' For aviso prévio averaging they are copied only under option 2.
            If .ForApurBase13 = 1 Then
                opForApurBase13(0).Value = True
                txQtdeMeses13.Text = CStr(.QtdeMeses13)
                txMaioresMeses13.Text = CStr(.MaioresMeses13)
            ElseIf .ForApurBase13 = 2 Then
                opForApurBase13(1).Value = True
            Else
                opForApurBase13(0).Value = False
                opForApurBase13(1).Value = False
            End If
            If .ForCalcMedFer = 1 Then
                opForCalcMedFer(0).Value = True
            ElseIf .ForCalcMedFer = 2 Then
                opForCalcMedFer(1).Value = True
            Else
                opForCalcMedFer(0).Value = False
                opForCalcMedFer(1).Value = False
            End If
            If .ForApurBaseFer = 1 Then
                opForApurBaseFer(0).Value = True
                txQtdeMesesFer.Text = CStr(.QtdeMesesFer)
                txMaioresMesesFer.Text = CStr(.MaioresMesesFer)
            ElseIf .ForApurBaseFer = 2 Then
                opForApurBaseFer(1).Value = True
            Else
                opForApurBaseFer(0).Value = False
                opForApurBaseFer(1).Value = False
            End If
            If .ForCalcMedAvPrv = 1 Then
                opForCalcMedAvPrv(0).Value = True
            ElseIf .ForCalcMedAvPrv = 2 Then
                opForCalcMedAvPrv(1).Value = True
                txQtdeMesesAvPrv.Text = CStr(.QtdeMesesAvPrv)
                txMaioresMesesAvPrv.Text = CStr(.MaioresMesesAvPrv)
            Else
                opForCalcMedAvPrv(0).Value = False
                opForCalcMedAvPrv(1).Value = False
            End If
        End With
        wCodPess = CR77Lib.oModObj.CR_f76GetCodHorario(F_REM.F_rscCodPessoa)
        oQH.CR_Busca(CR77LibLogin.HSIS.BDConexao, wCodPess)
        ' Any TipoJornada other than 0 marks the contract as part-time. This oQH lookup is the
        ' schedule that fAvalDireito later reads.
        If oQH.CR_TipoJornada = 0 Then
            chkContrTempoParcial.Value = CheckBoxConstants.vbUnchecked
        Else
            chkContrTempoParcial.Value = CheckBoxConstants.vbChecked
        End If
        'marcar o tipo trab. urbano/rural
        wCodPess = CR77Lib.oModObj.CR_f76GetTpVincRais(F_REM.F_rscCodPessoa)
        ' The RAIS link types 20, 25, 70 and 75 mark the urban/rural box; every other value,
        ' including an empty one, clears it.
        If wCodPess = CStr(20) OrElse wCodPess = CStr(25) OrElse wCodPess = CStr(70) OrElse wCodPess = CStr(75) Then
            chkTipoTrabUrbanoRural.Value = CheckBoxConstants.vbChecked
        Else
            chkTipoTrabUrbanoRural.Value = CheckBoxConstants.vbUnchecked
        End If
        Me.txTipoContrTRCT.Text = CR77Lib.oModObj.CR_f77GetTipoContrTRCT(F_REM.F_rscCodPessoa)
        Me.lblTipoContrTRCT.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("TPCTTRCT", Me.txTipoContrTRCT.Text)
        Call sMontaGrid(Me.grCot)

        '///////////---DESEMPILHA AS VARIÁVEIS PARA DAR CONTINUIDADE NO FLUXO DO CÓDIGO---\\\\\\\\\\\
        If RecursionStack.Count = 0 Then Err.Raise(3)
        Dim CurrentValue As Integer = RecursionStack.Pop()
        ' The popped value 1 resumes the lookup at Label101. Any other value would simply end the
        ' function with its default result.
        If CurrentValue = 1 Then GoTo Label101

    End Function
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Call CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
    End Sub
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        VB6Methods.DoEvents6()
        ' A successful selection copies the chosen matrícula's keys into F_REM. Dates are then
        ' loaded through fBuscaDados unless SetaNome is set, and tab 6 stays disabled until a new
        ' verification.
        If Status Then
            F_REM.F_rscNroFilial = CRMATR1.CR_oNroFilial
            F_REM.F_rscCodAgrup = CRMATR1.CR_oCodAgrupMatr
            F_REM.F_rscTpPessoa = CRMATR1.CR_oTpPessoaCodigo
            F_REM.F_rscCodPessoa = CRMATR1.CR_oCodPessoa
            F_REM.F_rscMatricula = CRMATR1.CR_oMatricula
            If SetaNome = False Then
                fBuscaDados(F_REM.F_rscMatricula)
            End If
            Me.SSTab1.TabEnabled(6) = False
        Else
            Me.MousePointer = MousePointerConstants.vbHourglass
            ' A failed selection clears the person code and restarts the selector for
            ' non-candidates.
            F_REM.F_rscCodPessoa = 0
            CRLibMatric.MATRIC.Candidato = 0
            Call CRLibMatric.CR_fStartMATRIC(CRMATR1)
            Me.MousePointer = MousePointerConstants.vbDefault
        End If
    End Sub
    Private Sub CRMATR2_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR2.Erro
        Call CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
    End Sub
    Private Sub CRMATR2_Resposta(ByVal Status As Boolean) Handles CRMATR2.Resposta
        VB6Methods.DoEvents6()
        If Status Then
            ' A successful supervisor selection stores the person code, re-enables the data frame,
            ' hides the supervisor frame and immediately triggers validation.
            lCodPessoaSup = CRMATR2.CR_oCodPessoa
            Me.frDados.Enabled = True
            Me.frNovoSuperv.Visible = False
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.cprTBValida)
        Else
            Me.MousePointer = MousePointerConstants.vbHourglass
            CRLibMatric.MATRIC.Candidato = 0
            Call CRLibMatric.CR_fStartMATRIC(CRMATR2)
            Me.MousePointer = MousePointerConstants.vbDefault
            ' A failed selection marks the supervisor as -1 and keeps the data frame disabled.
            lCodPessoaSup = -1
            Me.frDados.Enabled = False
        End If
    End Sub
End Class
