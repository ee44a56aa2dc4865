Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods

Partial Friend Class f77FeriasProgrEdita
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' True while a days field is being rewritten from the others (txDias, txDiasAbono,
    ''' txDiasTotal), so their Change handlers do not recompute each other in a loop.
    ''' </summary>
    Private lfRecalcDias As Boolean

#Region "Operações"
    ''' <summary>
    ''' 3 cancela a edição (volta a tela ao que está gravado, ou limpa a inclusão); 4 verifica e
    ''' grava a programação em PROGRAMACAO_FERIAS (e a licença prêmio do cliente CST0139).
    ''' </summary>
    Private Sub sOperacao(ByRef pAcao As Short)
        On Error GoTo TrataErro

        Select Case pAcao
            Case 3 ' Cancela
                CRTBAR1.CR_SetBarra("00022")
                lfVerif = 0
                If F_REM.F_prfModoAbre = 0 And oProgFer.CodPessoa = 0 Then
                    sMostraTela(1)
                Else
                    sMostraTela(0)
                End If

            Case 4 ' Salva
                If Not CR_f76ChecaUsrPriv(F_Priv.FerProgr, If(lfModoEdicao = 1, CRSegMgr80.crEnumPrivilegios.crPrivIncluir, CRSegMgr80.crEnumPrivilegios.crPrivAlterar), 0) Then
                    Exit Sub
                End If
                If F_REM.F_prfCodPessoa = 0 Then
                    oErr.CR_Msg(190, vbCritical, "Crítica: Matrícula")
                    Exit Sub
                End If
                ' The entry is checked (dates, days, payment and return) unless the check already
                ' passed after the last change.
                If lfVerif <> 1 Then
                    lfVerif = lfPresetDeFerias()
                    If lfVerif <> 1 Then Exit Sub
                End If

                Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
                If fGravaProgramacao() Then
                    oAudit.CR_Registra("Program. Férias/" & If(lfModoEdicao = 1, "Inclui", "Edita") & "/Matr.: " & F_REM.F_prfMatricula)
                    ' Licença prêmio convertida em pecúnia (aba exclusiva do cliente CST0139)
                    If HSIS.CustomID = "CST0139" And fraEdicaoLP.Enabled Then
                        sOperacaoLP()
                    End If
                    ' The saved schedule becomes the one being edited.
                    F_REM.F_prfModoAbre = 1
                    F_REM.F_prfDtIniAqs = txDtIniAqs.Text
                    F_REM.F_prfNroPeriodo = fNroPeriodo()
                    F_REM.F_prfDataCompet = llCompetFer
                    sMostraTela(0)
                End If
                Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        End Select
        Exit Sub

TrataErro:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, If(pAcao = 4, "Atualização", "Operação"))
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Writes the schedule shown on screen (parameters in the SQL). When the key (person,
    ''' acquisition start, period) already holds a row, that row is updated; otherwise a row is
    ''' inserted, and the row loaded for editing is removed first if the key changed.
    ''' </summary>
    Private Function fGravaProgramacao() As Boolean
        Dim rs As ADODB.Recordset
        Dim iPer As Short
        Dim sIdSelecao As String = ""
        Dim bExiste As Boolean

        iPer = fNroPeriodo()

        rs = fComando("SELECT prfIdSelecao FROM PROGRAMACAO_FERIAS WHERE prfCodPessoa = ? AND prfInicPerAquisitivo = ? AND prfNroPeriodoGozo = ?", _
                      F_REM.F_prfCodPessoa, fData(txDtIniAqs.Text), CInt(iPer)).Execute()
        bExiste = Not rs.EOF
        If bExiste Then sIdSelecao = "" & rs.Fields("prfIdSelecao").Value
        rs.Close()

        If bExiste And lfModoEdicao = 1 Then
            ' A new schedule cannot take the place of one already saved for this period.
            oErr.CR_Msg(15, vbCritical, "Programação de Férias")
            Return False
        End If

        ' Editing with another acquisition start or period: the row being edited gives way.
        If Not bExiste And oProgFer.CodPessoa <> 0 And lfModoEdicao <> 1 Then
            oProgFer.Exclui()
            sIdSelecao = oProgFer.IdSelecao
        End If

        If bExiste Then
            fComando("UPDATE PROGRAMACAO_FERIAS SET prfFimPerAquisitivo = ?, prfInicUsoFruicao = ?, prfFimUsoFruicao = ?," & _
                     " prfDiasGozados = ?, prfDiasAbono = ?, prfDiasSaldo = ?, prfDiasAntecipacao = ?, prfCompetFerias = ?," & _
                     " prfDataPagamento = ?, prfDataRetorno = ?, prfAbonoPecuniario = ?, prfAdto13Salario = ?," & _
                     " prfDataFimEstabilidade = ?, prfStatus = 1" & _
                     " WHERE prfCodPessoa = ? AND prfInicPerAquisitivo = ? AND prfNroPeriodoGozo = ?", _
                     fData(txDtFimAqs.Text), fData(txeDtIniUsu.FormattedText), fData(txeDtFimUsu.FormattedText), _
                     fNumero(txDias.Text), fNumero(txDiasAbono.Text), CDbl(liSaldo), fNumero(txAntec.Caption), llCompetFer, _
                     fData(txeDtPagto.FormattedText), fData(txeDtRet.FormattedText), fMarcado(chkAbono), fMarcado(chkAd13), _
                     fData(mskDataFimEstabilidade.FormattedText), _
                     F_REM.F_prfCodPessoa, fData(txDtIniAqs.Text), CInt(iPer)).Execute()
        Else
            fComando("INSERT INTO PROGRAMACAO_FERIAS (prfCodPessoa, prfInicPerAquisitivo, prfNroPeriodoGozo, prfFimPerAquisitivo," & _
                     " prfInicUsoFruicao, prfFimUsoFruicao, prfDiasGozados, prfDiasAbono, prfDiasSaldo, prfDiasAntecipacao," & _
                     " prfCompetFerias, prfDataPagamento, prfDataRetorno, prfAbonoPecuniario, prfAdto13Salario," & _
                     " prfDataFimEstabilidade, prfIdSelecao, prfStatus) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, 1)", _
                     F_REM.F_prfCodPessoa, fData(txDtIniAqs.Text), CInt(iPer), fData(txDtFimAqs.Text), _
                     fData(txeDtIniUsu.FormattedText), fData(txeDtFimUsu.FormattedText), fNumero(txDias.Text), fNumero(txDiasAbono.Text), _
                     CDbl(liSaldo), fNumero(txAntec.Caption), llCompetFer, fData(txeDtPagto.FormattedText), fData(txeDtRet.FormattedText), _
                     fMarcado(chkAbono), fMarcado(chkAd13), fData(mskDataFimEstabilidade.FormattedText), sIdSelecao).Execute()
        End If
        Return True
    End Function

    ''' <summary>Period of enjoyment chosen in optPer (1 to 3).</summary>
    Private Function fNroPeriodo() As Short
        Dim i As Short
        For i = 0 To 2
            If optPer(i).Value Then Return CShort(i + 1)
        Next
        Return 1
    End Function

    Private Function fComando(ByVal pSql As String, ByVal ParamArray pValores() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = HSIS.BDConexao
        cmd.CommandText = pSql
        For Each v As Object In pValores
            cmd.Parameters.Append(cmd.CreateParameter("", If(TypeOf v Is Integer, ADODB.DataTypeEnum.adInteger, ADODB.DataTypeEnum.adVarChar), ADODB.ParameterDirectionEnum.adParamInput, 0, If(v Is Nothing, DBNull.Value, v)))
        Next
        Return cmd
    End Function

    ''' <summary>A date of the screen as a Date parameter; empty or invalid text is NULL.</summary>
    Private Function fData(ByVal pTexto As String) As Object
        If IsDate6(pTexto) Then Return CDate6(pTexto)
        Return DBNull.Value
    End Function

    Private Function fNumero(ByVal pTexto As String) As Double
        If IsNumeric6(pTexto) Then Return CDbl(pTexto)
        Return 0
    End Function

    Private Function fMarcado(ByVal pChk As VB6CheckBox) As Integer
        Return If(pChk.Value = VBRUN.CheckBoxConstants.vbChecked, 1, 0)
    End Function
#End Region

#Region "Tela"
    ''' <summary>
    ''' 1 limpa a tela e espera a escolha do colaborador para uma inclusão; qualquer outro valor
    ''' carrega a programação de F_prfCodPessoa, F_prfDtIniAqs e F_prfNroPeriodo para edição.
    ''' </summary>
    Private Sub sMostraTela(ByRef pOper As Short)
        Dim iAux As Short
        Dim rs As ADODB.Recordset

        On Error GoTo TrataErro
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        lfLoading = True

        Select Case pOper
            Case 1 ' Inclusão: aguarda a escolha do colaborador
                oProgFer = New o76FeriasProgramacao
                SetaConexao(oProgFer.BD)
                oProgFer.TipoBanco = HSIS.BDClasse
                F_REM.F_prfCodPessoa = 0
                txDtIniAqs.Text = ""
                txDtFimAqs.Text = ""
                txeDtIniUsu.Text = ""
                txeDtFimUsu.Text = ""
                txeDtPagto.Text = ""
                txeDtRet.Text = ""
                mskDataFimEstabilidade.Text = ""
                txDias.Text = ""
                txDiasAbono.Text = ""
                txDiasTotal.Text = ""
                chkAbono.Value = VBRUN.CheckBoxConstants.vbUnchecked
                chkAd13.Value = VBRUN.CheckBoxConstants.vbUnchecked
                txDiasAbono.Enabled = False
                txCompet.Caption = ""
                txSaldo.Caption = ""
                txAntec.Caption = ""
                lblDirReal.Caption = ""
                lblDiaSemIni.Caption = ""
                lblDiaSemFim.Caption = ""
                lblDiaSemPag.Caption = ""
                lblDiaSemRet.Caption = ""
                For iAux = 0 To 2
                    optPer(iAux).Enabled = True
                Next
                optPer(0).Value = True
                cmdProxPeriodo.Enabled = False
                CRMATR1.CR_iBloqueado = False
                CRMATR1.CR_Reset()
                CRTBAR1.CR_SetBarra("00022")
                lfModoEdicao = 1

            Case Else ' Edição da programação escolhida no cadastro
                With CRMATR1
                    ' SetaNome keeps CRMATR1_Resposta from recomputing the right of a new period.
                    SetaNome = True
                    iAux = .CR_SetPessoa(F_REM.F_prfCodPessoa)
                    SetaNome = False
                    .CR_iBloqueado = True
                End With

                oProgFer = New o76FeriasProgramacao
                With oProgFer
                    SetaConexao(.BD)
                    .TipoBanco = HSIS.BDClasse
                    .CodEmpresa = HSIS.CodEmpresa
                    .CodPessoa = F_REM.F_prfCodPessoa
                    .InicPerAquisitivo = F_REM.F_prfDtIniAqs
                    .NroPeriodoGozo = F_REM.F_prfNroPeriodo
                    .TotalSet = False
                    .MontaSet()
                    If .Retorno <> 0 Then
                        oErr.CR_Msg(45, vbCritical, "Programação de Férias")
                        GoTo Sai
                    End If

                    PP.lCodPess = .CodPessoa
                    F_REM.F_sGetDatasPess(PP)
                    ldDtAdmin = PP.dtAdmis
                    liJornada = If(PP.Horario.TpJornada = 0, 0, 1)
                    lblJornada.Caption = If(liJornada = 0, "Integral", "Reduzida")
                    lnQHSemanal = PP.Horario.QHSem
                    lblQHSemana.Caption = Format6(lnQHSemanal, "#,##0.00", 0, 0)
                    F_REM.F_prfMatricula = .NroMatrExterno
                    F_REM.F_prfNroFilial = .NroFilial

                    txDtIniAqs.Text = Format6(.InicPerAquisitivo, "dd/mm/yyyy", 0, 0)
                    txDtFimAqs.Text = Format6(.FimPerAquisitivo, "dd/mm/yyyy", 0, 0)
                    For iAux = 0 To 2
                        optPer(iAux).Enabled = (iAux = .NroPeriodoGozo - 1)
                    Next
                    If .NroPeriodoGozo >= 1 And .NroPeriodoGozo <= 3 Then optPer(.NroPeriodoGozo - 1).Value = True
                    liNroPer = .NroPeriodoGozo
                    txeDtIniUsu.Text = .InicUsofruicao
                    txeDtFimUsu.Text = .FimUsofruicao
                    txeDtPagto.Text = .DataPagamento
                    txeDtRet.Text = .DataRetorno
                    txDias.Text = Format6(.DiasGozados, "#0.00", 0, 0)
                    chkAbono.Value = If(.AbonoPecuniario <> 0, VBRUN.CheckBoxConstants.vbChecked, VBRUN.CheckBoxConstants.vbUnchecked)
                    txDiasAbono.Enabled = (.AbonoPecuniario <> 0)
                    chkAd13.Value = If(.Adto13Salario <> 0, VBRUN.CheckBoxConstants.vbChecked, VBRUN.CheckBoxConstants.vbUnchecked)
                    llCompetFer = .CompetFerias
                    txCompet.Caption = Format6(llCompetFer, "####\/##", 0, 0)
                End With

                ' Columns the schedule class does not carry
                rs = fComando("SELECT prfDiasAbono, prfDiasSaldo, prfDiasAntecipacao, prfDataFimEstabilidade FROM PROGRAMACAO_FERIAS" & _
                              " WHERE prfCodPessoa = ? AND prfInicPerAquisitivo = ? AND prfNroPeriodoGozo = ?", _
                              F_REM.F_prfCodPessoa, fData(txDtIniAqs.Text), CInt(oProgFer.NroPeriodoGozo)).Execute()
                If Not rs.EOF Then
                    txDiasAbono.Text = Format6(fNumero("" & rs.Fields("prfDiasAbono").Value), "#0.00", 0, 0)
                    liSaldo = fNumero("" & rs.Fields("prfDiasSaldo").Value)
                    txAntec.Caption = CStr(fNumero("" & rs.Fields("prfDiasAntecipacao").Value))
                    mskDataFimEstabilidade.Text = If(IsDBNull(rs.Fields("prfDataFimEstabilidade").Value), "", Format6(rs.Fields("prfDataFimEstabilidade").Value, "dd/mm/yyyy", 0, 0))
                End If
                rs.Close()

                ' The right being edited is what the schedule took (days and abono) plus what it left.
                Direito = CSng(fNumero(txDias.Text) + fNumero(txDiasAbono.Text) + liSaldo)
                txDiasTotal.Text = Format6(fNumero(txDias.Text) + fNumero(txDiasAbono.Text), "#0.00", 0, 0)
                txSaldo.Caption = CStr(liSaldo)
                lblDirReal.Caption = "Real: " & CStr(Direito)

                If IsDate6(txeDtIniUsu.FormattedText) Then lblDiaSemIni.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtIniUsu.FormattedText, PP.lCodPess)
                If IsDate6(txeDtFimUsu.FormattedText) Then lblDiaSemFim.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtFimUsu.FormattedText, PP.lCodPess)
                If IsDate6(txeDtPagto.FormattedText) Then lblDiaSemPag.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtPagto.FormattedText, PP.lCodPess)
                If IsDate6(txeDtRet.FormattedText) Then lblDiaSemRet.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtRet.FormattedText, PP.lCodPess)

                cmdProxPeriodo.Enabled = False
                CRTBAR1.CR_SetBarra("00022")
                lfVerif = 0
                lfModoEdicao = 0
        End Select

Sai:
        lfLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
        Resume Sai
    End Sub

    ''' <summary>
    ''' Marks the screen as edited: only 0 becomes 2 (an inclusion stays an inclusion), the save
    ''' and cancel buttons are enabled and the last check no longer counts.
    ''' </summary>
    Private Sub sMarcaEdicao()
        If lfModoEdicao = 0 Then lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
        lfVerif = 0
        SSTab1.TabEnabled(1) = False
    End Sub

    ''' <summary>End of enjoyment = start + whole days - 1, as lfPresetDeFerias computes it.</summary>
    Private Sub sCalculaFimUsu()
        If IsDate6(txeDtIniUsu.FormattedText) And IsNumeric6(txDias.Text) Then
            If Fix(CDbl(txDias.Text)) > 0 Then
                txeDtFimUsu.Text = DateAdd6("d", Fix(CDbl(txDias.Text)) - 1, txeDtIniUsu.FormattedText)
                lblDiaSemFim.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtFimUsu.FormattedText, PP.lCodPess)
            End If
        End If
    End Sub

    ''' <summary>Days of enjoyment = total - abono (the rule of lfPresetDeFerias).</summary>
    Private Sub sCalculaDias()
        If IsNumeric6(txDiasTotal.Text) Then
            lfRecalcDias = True
            txDias.Text = Format6(CDbl(txDiasTotal.Text) - fNumero(txDiasAbono.Text), "#0.00", 0, 0)
            lfRecalcDias = False
            sCalculaFimUsu()
        End If
    End Sub
#End Region

#Region "Eventos"
    Private Sub txDias_Change() Handles txDias.Change
        If lfLoading Or lfRecalcDias Then Exit Sub
        sMarcaEdicao()
        ' With abono, the sold days are what the total leaves after the days of enjoyment.
        If chkAbono.Value = VBRUN.CheckBoxConstants.vbChecked And IsNumeric6(txDiasTotal.Text) And IsNumeric6(txDias.Text) Then
            lfRecalcDias = True
            txDiasAbono.Text = Format6(CDbl(txDiasTotal.Text) - CDbl(txDias.Text), "#0.00", 0, 0)
            lfRecalcDias = False
        End If
        sCalculaFimUsu()
    End Sub

    Private Sub txDias_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txDias.KeyDown
        Dim lsDate As String

        Select Case eventArgs.KeyCode
            Case Keys.Return ' fim, retorno e pagamento a partir do início e dos dias
                sCalculaFimUsu()
                If IsDate6(txeDtFimUsu.FormattedText) Then
                    txeDtRet.Text = DateAdd6("d", 1, txeDtFimUsu.FormattedText)
                    lblDiaSemRet.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtRet.FormattedText, PP.lCodPess)
                End If
                If IsDate6(txeDtIniUsu.FormattedText) Then
                    txeDtPagto.Text = DateAdd6("d", liDiasAntes * -1, txeDtIniUsu.FormattedText)
                    lblDiaSemPag.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtPagto.FormattedText, PP.lCodPess)
                End If
            Case Keys.F2 ' o fim escolhido no calendário dá os dias (inclusive o início)
                lsDate = If(IsDate6(txeDtFimUsu.FormattedText), txeDtFimUsu.FormattedText, "")
                lsDate = oCalend.CR_GetData(lsDate)
                If IsDate6(lsDate) And IsDate6(txeDtIniUsu.FormattedText) Then
                    txeDtFimUsu.Text = lsDate
                    txDias.Text = CStr(DateDiff6("d", txeDtIniUsu.FormattedText, lsDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1)
                End If
        End Select
    End Sub

    Private Sub txDiasAbono_Change() Handles txDiasAbono.Change
        If lfLoading Or lfRecalcDias Then Exit Sub
        sMarcaEdicao()
        sCalculaDias()
    End Sub

    Private Sub txDiasTotal_Change() Handles txDiasTotal.Change
        If lfLoading Or lfRecalcDias Then Exit Sub
        sMarcaEdicao()
        sCalculaDias()
    End Sub

    Private Sub txeCompetIniDesc_Change() Handles txeCompetIniDesc.Change
        If lfLoading Then Exit Sub
        sMarcaEdicao()
    End Sub

    Private Sub txeDtFimUsu_Change() Handles txeDtFimUsu.Change
        If Not lfLoading Then sMarcaEdicao()
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeDtFimUsu) = "" Then lblDiaSemFim.Caption = ""
    End Sub

    ''' <summary>
    ''' Marks or unmarks the acquisition period of premium leave to be converted into money (only
    ''' one, complete, not yet used); column 5 tells the save to insert (1) the marked period.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click
        Dim iLinhaSel As Short
        Dim iLin As Short

        iLinhaSel = CShort(grCot.RowSel)
        If iLinhaSel < 1 Then Exit Sub
        grCot.Row = iLinhaSel
        grCot.Col = 1
        If grCot.Text = "" Then Exit Sub

        grCot.Col = 0
        If grCot.CellPicture Is picOk.Picture Then
            grCot.CellPicture = LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
            grCot.Col = 5
            grCot.Text = "0"
            iRowSelCount = 0
        Else
            ' Only a complete period (12 avos) that is still "1 - Apurado" can be converted.
            grCot.Col = 3
            If Val(grCot.Text) < 12 Then GoTo Sai
            grCot.Col = 4
            If Trim(VB.Left(grCot.Text, 2)) <> "1" Then GoTo Sai
            ' One period per schedule: any other mark is removed.
            For iLin = 1 To grCot.Rows - 1
                If iLin <> iLinhaSel Then
                    grCot.Row = iLin
                    grCot.Col = 0
                    If grCot.CellPicture Is picOk.Picture Then
                        grCot.CellPicture = LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
                        grCot.Col = 5
                        grCot.Text = "0"
                    End If
                End If
            Next
            grCot.Row = iLinhaSel
            grCot.Col = 0
            grCot.CellPicture = picOk.Picture
            grCot.Col = 5
            grCot.Text = "1"
            iRowSelCount = 1
        End If
        If Not lfLoading Then
            If lfModoEdicao = 0 Then lfModoEdicao = 2
            CRTBAR1.CR_SetBarra("00011")
        End If
Sai:
        grCot.Row = iLinhaSel
        grCot.Col = 0
    End Sub

    Private Sub optPer_Click(ByRef Index As Short)
        liNroPer = fNroPeriodo()
        F_REM.F_prfNroPeriodo = liNroPer
    End Sub

    Private Sub optPAQIncompleto_Click(ByRef Index As Short)
        If optPAQIncompleto(0).Value Then
            liOptTratamPAQ = 0
        ElseIf optPAQIncompleto(1).Value Then
            liOptTratamPAQ = 1
        Else
            liOptTratamPAQ = 2
        End If
        If Not lfLoading Then sMarcaEdicao()
    End Sub
#End Region

#Region "Funções"
    ''' <summary>
    ''' Avos of vacation from the acquisition start to the start of enjoyment: whole months plus
    ''' one for a remainder of 15 days or more (the rule of f76FeriasProgMassa).
    ''' </summary>
    Private Function fCalcAvosFerias() As Double
        On Error GoTo tplcalc_errh
        Dim ldata_ini As Object = txDtIniAqs.Text
        Dim ldata_fin As Object = txeDtIniUsu.FormattedText
        Dim lliPos, lliQtd_dmes As Single
        Dim lldata_aux As Object

        ldata_ini = DateAdd6("m", 1, ldata_ini)
        ldata_fin = DateAdd6("m", -1, ldata_fin)
        lliQtd_dmes = DateDiff6("m", ldata_ini, ldata_fin, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        lliQtd_dmes += 1 ' inclui o mês em questão
        ldata_ini = txDtIniAqs.Text
        ldata_fin = txeDtIniUsu.FormattedText

        Select Case lliQtd_dmes
            Case -1 ' mesmo mês
                lliPos = DateDiff6("d", ldata_ini, ldata_fin, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
                lliQtd_dmes = 0
            Case Is >= 0 ' dias do mês anterior ao início
                lldata_aux = DateAdd6("m", -1, ldata_fin)
                lliPos = oLib.CR_fUltimoDiaMes(Month(lldata_aux), Year(lldata_aux))
                If VB.Day(ldata_ini) > lliPos Then
                    ldata_ini = Format6(Format6(lliPos, "0#", 0, 0) & "/" & Format6(Month(lldata_aux), "0#", 0, 0) & "/" & CStr(Year(lldata_aux)), "dd/mm/yyyy", 0, 0)
                Else
                    ldata_ini = Format6(Format6(VB.Day(ldata_ini), "0#", 0, 0) & "/" & Format6(Month(lldata_aux), "0#", 0, 0) & "/" & CStr(Year(lldata_aux)), "dd/mm/yyyy", 0, 0)
                End If
                lliPos = DateDiff6("d", ldata_ini, ldata_fin, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
            Case Else
                lliQtd_dmes = 0
                lliPos = 0
        End Select
        If lliPos > 30 Then
            lliQtd_dmes += 1
            lliPos -= oLib.CR_fUltimoDiaMes(Month(ldata_ini), Year(ldata_ini))
        End If
        If lliPos >= 15 Then lliQtd_dmes += 1
        fCalcAvosFerias = lliQtd_dmes

tplcalc_exit:
        Exit Function
tplcalc_errh:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "CalcAvosFerias")
        fCalcAvosFerias = 0
        Resume tplcalc_exit
    End Function

    ''' <summary>
    ''' Payment calendar of the branch (FIN_CALEND_HEADER), or else the company's: its code in
    ''' pNome and its description in pDesc. False when the company has no enabled calendar.
    ''' </summary>
    Private Function fBuscaCalendario(ByVal pCodEmpresa As String, ByVal pNroFilial As Short, ByRef pNome As String, ByRef pDesc As String) As Boolean
        Dim rs As ADODB.Recordset

        On Error GoTo TrataErro
        pNome = ""
        pDesc = ""
        rs = fComando("SELECT CodCalend, Descricao FROM FIN_CALEND_HEADER WHERE CodEmpresa = ?" & _
                      " AND (NroFilial = ? OR NroFilial = 0 OR NroFilial IS NULL) AND (Habilitado = 0 OR Habilitado IS NULL)" & _
                      " ORDER BY NroFilial DESC, CodCalend ASC", pCodEmpresa, CInt(pNroFilial)).Execute()
        If Not rs.EOF Then
            pNome = Trim("" & rs.Fields("CodCalend").Value)
            pDesc = Trim("" & rs.Fields("Descricao").Value)
        End If
        rs.Close()
        Return pNome <> ""

TrataErro:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Calendário de Pagamentos")
        Return False
    End Function
#End Region

End Class
