' Edits an employee's termination record on a form: it loads the employee, reacts to field changes
' and works out the vacation entitlement left after absences. Choosing a matriculation in CRMATR1
' stores the choice in F_REM and, unless SetaNome is set, calls fBuscaDados. fBuscaDados fills the
' form from the union settings, the work schedule and the MATRICULA_EXTERNA row. Most click
' handlers share one rule: unless lfLoading is set or lfModoEdicao is 1, they put lfModoEdicao at
' 2 and set the toolbar mask "00011". fAvalDireito uses oParFer parameter rows and the schedule
' held in the shared oQH object to turn absences into an entitlement string.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Friend Class f76SelRescisaoEditaNew
	Inherits VBLibrary.VB6Form
	
	Public WithEvents frDados As VBLibrary.VB6FrameNoBorder
	Public WithEvents txAdmis As VBLibrary.VB6TextBox
	Public WithEvents txIniAqs As VBLibrary.VB6TextBox
	Public WithEvents txAvosFV As VBLibrary.VB6TextBox
	Public WithEvents txAvosFP As VBLibrary.VB6TextBox
	Public WithEvents txAvos13 As VBLibrary.VB6TextBox
	Public WithEvents txCompetResc As VBLibrary.VB6TextBox
	Public WithEvents txFaltasFV As VBLibrary.VB6TextBox
	Public WithEvents txFaltasFP As VBLibrary.VB6TextBox
	''' <summary>
	''' Pick-list control that cmdPlist fills with a title and a characteristic-table code before
	''' activating it.
	''' </summary>
	Public WithEvents PL1 As CRPLst80.PL
	''' <summary>
	''' Matriculation selector for the employee whose termination is edited; its Resposta event
	''' drives fBuscaDados.
	''' </summary>
	Public WithEvents CRMATR1 As CRSelMat80.CRMATR
	Public WithEvents frNovoSuperv As VBLibrary.VB6Frame
	''' <summary>
	''' Second matriculation selector, used only to pick a supervisor while frNovoSuperv is shown.
	''' </summary>
	Public WithEvents CRMATR2 As CRSelMat80.CRMATR
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents lblTipoContrTRCT As VBLibrary.VB6Label
	Public WithEvents txTipoContrTRCT As VBLibrary.VB6TextBox
	
    ''' <summary>
    ''' Returns the entitlement as a two-decimal string, or "" when absences are not deducted, when
    ''' the result is zero or negative, or on error. pPeriodo chooses full or proportional
    ''' entitlement, pDirFer is the base entitlement and pDataPesq is the reference date;
    ''' pDatIniPesq, prefixed with "@", narrows the absence search only when IdSuspContrato is
    ''' nonzero.
    ''' </summary>
    Private Function fAvalDireito(ByVal pPeriodo As Short, ByVal pDirFer As Double, ByVal pDataPesq As String, ByVal pDatIniPesq As String) As String

        '//////////////////////////////////////////////////////////////////////////////////////
        '------------------------------------------------------------------------------------
        'Data de criação...: 18/01/2003
        '------------------------------------------------------------------------------------
        '
        'Descricao: Esta função aponta o tempo ao qual o funcionario tem direito
        '
        '------------------------------------------------------------------------------------
        '////////////////////////////////////////////////////////////////////////////////////
        Dim lnResultado As Single
        Dim lnResult As String
        Dim lnDireito As Double
        Dim ldDataFaltas As String
        Dim lnFaltasAnt As Double
        Dim lnFaltasPer As Double
        Dim QHMensal As Single
        Dim lnDireitoAux As Single
        Dim CodHorario As String = ""

        On Error GoTo Trata_Erro

        lnResult = ""

        With oParFer

            'Se Compoe base para ferias e a empresa deduz faltas do direito a ferias
            If DeduzFaltas Then
                ' Absences are read up to one month before the reference date.
                ldDataFaltas = VBLibrary.VB6VariantMethods.DateAdd6("m", -1, pDataPesq)
                If UsaDiaFalta = 0 Then 'Usar HORAS de faltas
                    If IdSuspContrato = 0 Then
                        ' Absences recorded under RubFalta, with those under RubDedFalta
                        ' subtracted below, give the net hours.
                        lnFaltasAnt = oModObj.CR_fBuscaFaltas(DT.lCodPess, pDirFer, 0, RubFalta, "", "", ldDataFaltas)
                        lnFaltasPer = oModObj.CR_fBuscaFaltas(DT.lCodPess, pDirFer, 0, RubDedFalta, "", "", ldDataFaltas)
                    Else
                        lnFaltasAnt = oModObj.CR_fBuscaFaltas(DT.lCodPess, pDirFer, 0, RubFalta, "", "@" & pDatIniPesq, ldDataFaltas)
                        lnFaltasPer = oModObj.CR_fBuscaFaltas(DT.lCodPess, pDirFer, 0, RubDedFalta, "", "@" & pDatIniPesq, ldDataFaltas)
                    End If
                    lnFaltasAnt = lnFaltasAnt - lnFaltasPer

                    ' A deduction larger than the absences would give a negative count, so it is
                    ' clamped to zero.
                    If lnFaltasAnt < 0 Then lnFaltasAnt = 0

                    If lnFaltasAnt > 0 Then
                        'Pega Jornada Mes
                        CodHorario = oModObj.CR_f76GetCodHorario(DT.lCodPess)
                        ' When the schedule is not found, 220 monthly hours is assumed.
                        If oQH.CR_Busca(CR77LibLogin.HSIS.BDConexao, CodHorario) Then
                            QHMensal = oQH.CR_QHMensal
                        Else
                            QHMensal = 220
                        End If

                        If QHMensal > 0 Then
                            ' For this custom installation a 220-hour month is treated as 240
                            ' hours.
                            If (CR77LibLogin.HSIS.CustomID = "CST0016") AndAlso (QHMensal = 220) Then
                                QHMensal = 240
                            End If

                            ' Hours are turned into days by dividing by the daily hours (monthly /
                            ' 30). Example: 22 hours at 220 monthly gives 22 / 7.3333 = 3.0000
                            ' days. Format6 returns text, which Option Strict Off turns back into
                            ' a number.
                            lnFaltasAnt = VBLibrary.VB6Methods.Format6((lnFaltasAnt / (QHMensal / 30)), "##0.0000", 0, 0)
                        End If
                    End If
                Else    'Usar DIAS de Ausente
                    ' Day mode: the schedule is always loaded here, whereas in hour mode oQH is
                    ' reloaded only when there are net absences. Otherwise the later
                    ' CR_TipoJornada checks see whatever schedule oQH last held.
                    CodHorario = oModObj.CR_f76GetCodHorario(DT.lCodPess)
                    If oQH.CR_Busca(CR77LibLogin.HSIS.BDConexao, CodHorario) Then
                        QHMensal = oQH.CR_QHMensal
                    Else
                        QHMensal = 220
                    End If
                    If IdSuspContrato = 0 Then
                        ' Each accumulator read is seeded with the monthly hours in the variable
                        ' it is passed. That variable's value after the call is used as the
                        ' absence count; the function's own return goes to lnDireito and is
                        ' replaced by the next call.
                        lnFaltasAnt = QHMensal
                        lnDireito = oFAD.CR_fBuscaRubAcum(DT.lCodPess, pDirFer, 0, RubFalta, 1, "", pDataPesq, lnFaltasAnt)
                        lnFaltasPer = QHMensal
                        lnDireito = oFAD.CR_fBuscaRubAcum(DT.lCodPess, pDirFer, 0, RubDedFalta, 1, "", pDataPesq, lnFaltasPer)
                    Else
                        lnFaltasAnt = QHMensal
                        lnDireito = oFAD.CR_fBuscaRubAcum(DT.lCodPess, pDirFer, 0, RubFalta, 1, "@" & pDatIniPesq, pDataPesq, lnFaltasAnt)
                        lnFaltasPer = QHMensal
                        lnDireito = oFAD.CR_fBuscaRubAcum(DT.lCodPess, pDirFer, 0, RubDedFalta, 1, "@" & pDatIniPesq, pDataPesq, lnFaltasPer)
                    End If
                    lnFaltasAnt = lnFaltasAnt - lnFaltasPer

                    If lnFaltasAnt < 0 Then lnFaltasAnt = 0
                End If

                ' Truncated, not rounded, to two decimals before comparing with the limits.
                lnFaltasAnt = oLib.CR_fTrunca(lnFaltasAnt, 2)

                'Verifica se proporcional a jornada do funcionario
                If oQH.CR_TipoJornada = 0 Then
                    'Jornada padrao
                    'Percorre TPPRTFER para saber as faixas de faltas
                    .NroParametro = 1
                    .NroOcorPar = 0
                    .MontaSet()

                    'Localiza o no. de meses
                    While .Retorno = 0 And .NroParametro = 1
                        If lnFaltasAnt <= .Limite Then
                            lnResultado = .Valor
                            Exit While
                        End If
                        .LeProximo()
                    End While

                    ' Period 1 takes the value as is; otherwise it is prorated by pDirFer
                    ' twelfths. Example: Valor 30 with pDirFer 6 gives 30 / 12 * 6 = 15.00.
                    If pPeriodo = 1 Then
                        lnResultado = VBLibrary.VB6Methods.Format6(lnResultado, "##0.00", 0, 0)
                    Else
                        lnResultado = VBLibrary.VB6Methods.Format6(lnResultado / 12 * pDirFer, "##0.00", 0, 0)
                    End If

                    ' Only a positive entitlement is returned; zero leaves the empty string.
                    If lnResultado > 0 Then
                        lnResult = lnResultado
                    End If
                End If

                ' Reduced schedule: parameter 10 rows map weekly hours to a base entitlement, 18
                ' when no row matches.
                If oQH.CR_TipoJornada = 1 Then
                    'Jornada Reduzida
                    'Percorre TPPRTFER RESULTADO
                    'Jornada reduzida
                    .NroParametro = 10
                    .NroOcorPar = 0
                    .MontaSet()
                    lnDireitoAux = 18

                    While .Retorno = 0 And .NroParametro = 10
                        ' The first row whose Valor is at least the employee's weekly hours gives
                        ' its Limite as the base.
                        If oQH.CR_QHSemanal <= .Valor Then
                            lnDireitoAux = .Limite
                            Exit While
                        End If
                        .LeProximo()
                    End While

                    'Localiza o Direito considerando as Faltas
                    If lnFaltasAnt > liJRLimFaltas Then
                        lnDireito = VBLibrary.VB6Methods.Format6(lnDireitoAux - (lnDireitoAux * lnJRPercRed), "#,##0.00", 0, 0)
                    Else
                        lnDireito = lnDireitoAux
                    End If

                    ' Unlike the standard branch, the result is what pDirFer exceeds the
                    ' entitlement by. Example: pDirFer 30 and entitlement 18 give 12.00. Zero or
                    ' negative leaves "".
                    lnResultado = VBLibrary.VB6Methods.Format6(pDirFer - lnDireito, "#,##0.00", 0, 0)

                    If lnResultado > 0 Then lnResult = lnResultado

                End If
            End If

        End With

        fAvalDireito = lnResult
        Exit Function

Trata_Erro:

        ' Errors return an empty string and are reported under the "Verificação de Faltas" title.
        fAvalDireito = ""
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Verificação de Faltas")
    End Function
	
	
	''' <summary>
	''' Ignored while the form loads or while lfModoEdicao is 1; otherwise it marks the record as
	''' changed and enables the toolbar mask "00011". Most check-box and combo handlers below follow
	''' the same rule.
	''' </summary>
	Private Sub cbESCumprParcialAvPrevio_Click() Handles cbESCumprParcialAvPrevio.Click
		If Not lfLoading And lfModoEdicao <> 1 Then
			lfModoEdicao = 2
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub cbESDiretorNaoEmpregado_Click() Handles cbESDiretorNaoEmpregado.Click
		If Not lfLoading And lfModoEdicao <> 1 Then
			lfModoEdicao = 2
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub cbESMotivoCancelamento_Click() Handles cbESMotivoCancelamento.Click
		If Not lfLoading And lfModoEdicao <> 1 Then
			lfModoEdicao = 2
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub cbESTpAvisoPrevio_Click() Handles cbESTpAvisoPrevio.Click
		If Not lfLoading And lfModoEdicao <> 1 Then
			lfModoEdicao = 2
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	''' <summary>
	''' Marks the record as changed, like the other handlers.
	''' </summary>
	Private Sub chkAvisoInd_Click() Handles chkAvisoInd.Click
		If Not lfLoading And lfModoEdicao <> 1 Then
			lfModoEdicao = 2
			CRTBAR1.CR_SetBarra("00011")
		End If
		' Changing this option makes the computed dates, counts and competence stale, so they are
		' cleared. lfVerif is reset so the verification must be run again.
		If Not lfLoading Then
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
		End If
	End Sub
	
	Private Sub chkAvisoIndDesc_Click() Handles chkAvisoIndDesc.Click
		If Not lfLoading And lfModoEdicao <> 1 Then
			lfModoEdicao = 2
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	''' <summary>
	''' Turns the prior-notice section on or off as a whole, and clears its dates either way.
	''' </summary>
	Private Sub chkAvisoPrevio_Click() Handles chkAvisoPrevio.Click
		If chkAvisoPrevio.Value = 0 Then
			frAvPrevio.Enabled = False
			' The related option is reset and cannot be used while no notice applies.
			chkAvisoInd.Value = 0
			chkAvisoInd.Enabled = False
			txDtIniAvi.Text = ""
			txDtFimAvi.Text = ""
			txDias.Text = ""
			txDtIniAvi.BackColor = System.Drawing.Color.Silver
			txDtFimAvi.BackColor = System.Drawing.Color.Silver
			txDtIniAvi.Enabled = False
			txDtFimAvi.Enabled = False
			txDias.Enabled = False
			Label3.ForeColor = System.Drawing.Color.Gray
			Label4.ForeColor = System.Drawing.Color.Gray
			Label9.ForeColor = System.Drawing.Color.Gray
		Else
			frAvPrevio.Enabled = True
			chkAvisoInd.Value = 0
			chkAvisoInd.Enabled = True
			txDtIniAvi.Text = ""
			txDtFimAvi.Text = ""
			' A newly enabled notice starts at 30 days; focus moves only during user interaction,
			' not while loading.
			txDias.Text = 30
			txDtIniAvi.Enabled = True
			txDtFimAvi.Enabled = True
			txDtIniAvi.BackColor = System.Drawing.Color.White
			txDtFimAvi.BackColor = System.Drawing.Color.White
			txDias.Enabled = True
			Label3.ForeColor = System.Drawing.Color.Black
			Label4.ForeColor = System.Drawing.Color.Black
			Label9.ForeColor = System.Drawing.Color.Black
			If Not lfLoading Then
				txDias.SetFocus()
			End If
		End If
	End Sub
	
	Private Sub chkComprovNovoEmpr_Click() Handles chkComprovNovoEmpr.Click
		If Not lfLoading And lfModoEdicao <> 1 Then
			lfModoEdicao = 2
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub chkContrTempoParcial_Click() Handles chkContrTempoParcial.Click
		If Not lfLoading And lfModoEdicao <> 1 Then
			lfModoEdicao = 2
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub chkDispCumprAvPrevio_Click() Handles chkDispCumprAvPrevio.Click
		If Not lfLoading And lfModoEdicao <> 1 Then
			lfModoEdicao = 2
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub chkIdRecMesAnt_Click() Handles chkIdRecMesAnt.Click
		If Not lfLoading And lfModoEdicao <> 1 Then
			lfModoEdicao = 2
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub chkIdRefDissidio_Click() Handles chkIdRefDissidio.Click
		If Not lfLoading And lfModoEdicao <> 1 Then
			lfModoEdicao = 2
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub chkJorSabCumprSemAfast_Click() Handles chkJorSabCumprSemAfast.Click
		If Not lfLoading And lfModoEdicao <> 1 Then
			lfModoEdicao = 2
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub chkJorSemAfastCumpr_Click() Handles chkJorSemAfastCumpr.Click
		If Not lfLoading And lfModoEdicao <> 1 Then
			lfModoEdicao = 2
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub chkPartFolEsp_Click() Handles chkPartFolEsp.Click
		If Not lfLoading And lfModoEdicao <> 1 Then
			lfModoEdicao = 2
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub chkReposVaga_Click() Handles chkReposVaga.Click
		If Not lfLoading And lfModoEdicao <> 1 Then
			lfModoEdicao = 2
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub chkRscComplem_Click() Handles chkRscComplem.Click
		If Not lfLoading And lfModoEdicao <> 1 Then
			lfModoEdicao = 2
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub chkSalMesAntPago_Click() Handles chkSalMesAntPago.Click
		If Not lfLoading And lfModoEdicao <> 1 Then
			lfModoEdicao = 2
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub chkTipoTrabUrbanoRural_Click() Handles chkTipoTrabUrbanoRural.Click
		If Not lfLoading And lfModoEdicao <> 1 Then
			lfModoEdicao = 2
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	''' <summary>
	''' Runs only for users with the inclusion privilege.
	''' </summary>
	Private Sub cmdIncProx_Click() Handles cmdIncProx.Click
        If CR77Lib.CR_f76ChecaUsrPriv(F_REM.F_rscUsrPriv, CRSegMgr80.crEnumPrivilegios.dosPrivInclusao, 0) Then
            ' Pending edits (lfModoEdicao nonzero) trigger confirmation message 36; on Yes the
            ' toolbar's toolNeuProximo button is clicked.
            If lfModoEdicao Then
                If oErr.CR_Msg(1, 36, "Aviso") = MsgBoxResult.Yes Then
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.toolNeuProximo)
                End If
            End If
            ' Resets the open mode before the screen is redisplayed in mode 1.
            F_REM.F_rscModoAbre = 0

            Call sMostraTela(1)
        End If
    End Sub
    ''' <summary>
    ''' Index 1 to 8 chooses the characteristic table; any other index reuses the previous title and
    ''' table. The hourglass set here is not reset in this method.
    ''' </summary>
    Private Sub cmdPlist_Click(ByRef Index As Short)

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' The pick list uses the session's database class and connection.
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)

        PL1.Tipo = CRPLst80.crEnumTipoPickList.CRPLST
        PL1.Indice = Index

        'VERIFICA A TABELA CARACTERISTICA E SETA A PLIST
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
    ''' <summary>
    ''' Marks the record as changed, then runs lfPresetDeRescisao and stores its result in lfVerif.
    ''' chkAvisoInd_Click resets that value to 0.
    ''' </summary>
    Private Sub cmdVerifica_Click() Handles cmdVerifica.Click
        If Not lfLoading And lfModoEdicao <> 1 Then
            lfModoEdicao = 2
            CRTBAR1.CR_SetBarra("00011")
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        lfVerif = lfPresetDeRescisao()
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub
    ''' <summary>
    ''' Returns 1 when the matriculation resolves to a person with a valid acquisition start, else
    ''' 0; messages explain each failure. Union and schedule settings come from
    ''' F_REM.F_rscCodPessoa, which must already be set. The record lookup fills DT.lCodPess.
    ''' </summary>
    Private Function fBuscaDados(ByVal pMatric As Long) As Short
        Dim pasSigaMe As New Stack(Of Integer)
        Dim lSql As String = ""
        Dim lRs As ADODB.Recordset

        Dim lI70Sind As New o77SindicatoNew

        Dim CodSind As String = ""
        Dim CodHorario As String = ""

        On Error GoTo Trata_Erro

        ' The stack sets the run order: the settings block at Trata_Erro_OIS runs first, pops 1
        ' and jumps back to Busca_Matricula.
        pasSigaMe.Push(1)
        GoTo Trata_Erro_OIS

Busca_Matricula:
        lSql = "SELECT * FROM MATRICULA_EXTERNA WHERE "
        ' String values have single quotes doubled; the matriculation number is inserted as a
        ' number.
        lSql = lSql & " mteCodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
        lSql = lSql & " and mteCodAgrupMatr = '" & Replace(F_REM.F_rscCodAgrup, "'", "''") & "'"
        lSql = lSql & " and mteCandidato =0"
        ' The branch filter is applied only when a branch is already chosen (above 0); the row's
        ' branch then replaces F_rscNroFilial.
        If F_REM.F_rscNroFilial > 0 Then
            lSql = lSql & " and mteNroFilial = " & CStr(F_REM.F_rscNroFilial)
        End If
        lSql = lSql & " And  mteNroMatrExterno=" & pMatric

        lRs = CR77LibLogin.HSIS.BDConexao.Execute(lSql, , 0)

        If Not lRs.EOF Then
            DT.lCodPess = lRs.Fields("mteCodPessoa").Value
            F_REM.F_rscNroFilial = lRs.Fields("mteNroFilial").Value
            ' Fills DT with the person's dates; the acquisition start is then checked.
            F_REM.F_sGetDatasPess(DT)
            If (IsDBNull(DT.dtIniAqs) Or VBLibrary.VB6Methods.Len6(DT.dtIniAqs) = 0) Then
                oErr.CR_Msg(337, 16, "Seleção de Rescisão")
                fBuscaDados = 0
            ElseIf (VBLibrary.VB6VariantMethods.DateDiff6("d", DT.dtAdmis, DT.dtIniAqs, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0) Then
                oErr.CR_Msg(245, 16, "Crítica")
                fBuscaDados = 0
            Else
                ldInIAqs = DT.dtIniAqs
                ' The acquisition period ends exactly one year after its start.
                ldFimAqs = VBLibrary.VB6VariantMethods.DateAdd6("yyyy", 1, ldInIAqs)
                txAdmis.Text = VBLibrary.VB6Methods.Format6(DT.dtAdmis, "dd/mm/yyyy", 0, 0)
                txIniAqs.Text = ldInIAqs
                fBuscaDados = 1

            End If
        Else
            oErr.CR_Msg(128, 16, "Crítica")
            fBuscaDados = 0
        End If

' The recordset is closed only if the query ran; an earlier error leaves it as Nothing.
Trata_Encerramento:
        If Not lRs Is Nothing Then
            lRs.Close()
        End If
        lRs = Nothing

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Function

' Any error reports, returns 0 and still goes through the cleanup.
Trata_Erro:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Matrícula")
        fBuscaDados = 0
        Resume Trata_Encerramento

Trata_Erro_OIS:


        'Consiste Sindicato
        With lI70Sind
            ' Loads the union record for the person to set the averaging options.
            CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            CodSind = oModObj.CR_f76GetCodSindicato(F_REM.F_rscCodPessoa)
            .CodSindicato = CodSind
            .TpAcesso = 1
            .MontaSet()

            ' Value 1 selects the first option and 2 the second; anything else clears both.
            If .ForCalcMed13 = 1 Then
                opForCalcMed13(0).Value = True
            ElseIf .ForCalcMed13 = 2 Then
                opForCalcMed13(1).Value = True
            Else
                opForCalcMed13(0).Value = False
                opForCalcMed13(1).Value = False
            End If

            ' The month counts are copied only for basis option 1.
            If .ForApurBase13 = 1 Then
                opForApurBase13(0).Value = True

                txQtdeMeses13.Text = .QtdeMeses13
                txMaioresMeses13.Text = .MaioresMeses13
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

                txQtdeMesesFer.Text = .QtdeMesesFer
                txMaioresMesesFer.Text = .MaioresMesesFer
            ElseIf .ForApurBaseFer = 2 Then
                opForApurBaseFer(1).Value = True
            Else
                opForApurBaseFer(0).Value = False
                opForApurBaseFer(1).Value = False
            End If

            ' For prior notice, the month counts are copied only for option 2.
            If .ForCalcMedAvPrv = 1 Then
                opForCalcMedAvPrv(0).Value = True
            ElseIf .ForCalcMedAvPrv = 2 Then
                opForCalcMedAvPrv(1).Value = True
                txQtdeMesesAvPrv.Text = .QtdeMesesAvPrv
                txMaioresMesesAvPrv.Text = .MaioresMesesAvPrv
            Else
                opForCalcMedAvPrv(0).Value = False
                opForCalcMedAvPrv(1).Value = False
            End If

        End With

        'Pega o codigo do Horario para trrabalho
        CodHorario = oModObj.CR_f76GetCodHorario(F_REM.F_rscCodPessoa)

        Call oQH.CR_Busca(CR77LibLogin.HSIS.BDConexao, CodHorario)

        ' Any journey type other than 0 marks the contract as part-time.
        If oQH.CR_TipoJornada = 0 Then
            chkContrTempoParcial.Value = 0
        Else
            chkContrTempoParcial.Value = 1
        End If

        Dim lTpVinc As String = oModObj.CR_f76GetTpVincRais(F_REM.F_rscCodPessoa)
        ' These four RAIS link codes check the urban/rural box; every other code clears it.
        If lTpVinc = "20" OrElse lTpVinc = "25" OrElse lTpVinc = "70" OrElse lTpVinc = "75" Then
            chkTipoTrabUrbanoRural.Value = 1
        Else
            chkTipoTrabUrbanoRural.Value = 0
        End If

        txTipoContrTRCT.Text = oModObj.CR_f77GetTipoContrTRCT(F_REM.F_rscCodPessoa)
        ' Shows the description of the TRCT contract type from the TPCTTRCT table.
        lblTipoContrTRCT.Caption = oModObj.CR_fGetDescrCarac("TPCTTRCT", txTipoContrTRCT.Text)

        ' An empty stack here means the jump order is broken, and error 3 is raised into the
        ' handler.
        If pasSigaMe.Count = 0 Then Err.Raise(3)
        Select Case pasSigaMe.Pop()
            Case 1
                GoTo Busca_Matricula
        End Select

    End Function
	
	
	''' <summary>
	''' Shows control errors with message style 16; the result is not used.
	''' </summary>
	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
		
        Dim liResult As Short
        liResult = oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
		
	End Sub
	
	''' <summary>
	''' On success, copies the selected branch, group, person type, person and matriculation into
	''' F_REM, which fBuscaDados reads. It then loads data unless SetaNome is set; fBuscaDados's
	''' result is not used.
	''' </summary>
	Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
		
		VBLibrary.VB6Methods.DoEvents6()
		
		If Status = True Then
			
			F_REM.F_rscNroFilial = CRMATR1.CR_oNroFilial
			F_REM.F_rscCodAgrup = CRMATR1.CR_oCodAgrupMatr
			F_REM.F_rscTpPessoa = CRMATR1.CR_oTpPessoaCodigo
			F_REM.F_rscCodPessoa = CRMATR1.CR_oCodPessoa
			F_REM.F_rscMatricula = CRMATR1.CR_oMatricula
			
			If SetaNome = False Then
				
				Dim liResult As Short
				liResult = fBuscaDados(F_REM.F_rscMatricula)
			End If
			
		Else
			
			Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
			' A cancelled or failed choice clears the person and restarts the selector for
			' non-candidates.
			F_REM.F_rscCodPessoa = 0
            CRLibMatric.MATRIC.Candidato = 0
			Dim liResult As Short
            liResult = CRLibMatric.CR_fStartMATRIC(CRMATR1)
			Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		End If
		
	End Sub
	
	Private Sub CRMATR2_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR2.Erro
		
        Dim liResult As Short
        liResult = oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
		
	End Sub
	
	''' <summary>
	''' Supervisor choice: success saves the person, frees the data frame, hides the supervisor
	''' frame and continues with toolNeuProximo.
	''' </summary>
	Private Sub CRMATR2_Resposta(ByVal Status As Boolean) Handles CRMATR2.Resposta
		
		VBLibrary.VB6Methods.DoEvents6()
		
		If Status = True Then
			
			lCodPessoaSup = CRMATR2.CR_oCodPessoa
			
			'ESCONDE O FRAME E HABILITA O GERSOC
			frDados.Enabled = True
			frNovoSuperv.Visible = False
			
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.toolNeuProximo)
		Else
			
			Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
            CRLibMatric.MATRIC.Candidato = 0
            Dim liResult As Short
            liResult = CRLibMatric.CR_fStartMATRIC(CRMATR2)
			Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
			
			' Without a supervisor, lCodPessoaSup is -1 and the data frame stays disabled until
			' one is chosen.
			lCodPessoaSup = -1
			frDados.Enabled = False
			
		End If
		
	End Sub
End Class
