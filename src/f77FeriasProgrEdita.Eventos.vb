' Event handlers for the vacation-scheduling edit form. A person chosen in CRMATR1 is copied into
' F_REM and PP and screened for a dismissed status, then their data is loaded; for CST0139,
' Licença Prêmio eligibility is also worked out from the earliest acquisition date. Form_Load
' connects the business objects, reads the numbered vacation parameters through oParFer and starts
' the selector. Form_Activate shows column and rule warnings. When Form_Load fails, it sets
' Descarrega and Form_Activate unloads the form. The toolbar and QueryUnload both go through
' sOperacao, with action 4 to save and 3 to cancel.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary.ADO
Imports CRDater80
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods

Partial Friend Class f77FeriasProgrEdita
    Inherits VBLibrary.VB6Form


    ''' <summary>
    ''' Index picks which field receives the picked date: 0 start, 1 end, 2 payment, 3 return, 4
    ''' mskDataFimEstabilidade. Any other index reads the date but writes it nowhere.
    ''' </summary>
    Private Sub CRDater1_Click(ByRef Index As Short)
        Dim lsTemp As String

        lsTemp = CRDater1(Index).Data
        Select Case Index
            Case 0
                txeDtIniUsu.Text = lsTemp
            Case 1
                txeDtFimUsu.Text = lsTemp
            Case 2
                txeDtPagto.Text = lsTemp
            Case 3
                txeDtRet.Text = lsTemp
            Case 4
                Me.mskDataFimEstabilidade.Text = lsTemp
        End Select
    End Sub

    ''' <summary>
    ''' Passes selector errors to CR_ExibeErros with style 16; the returned answer is not used.
    ''' </summary>
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, _
                             ByVal Descricao As String, _
                             ByVal Onde As String, _
                             ByVal Tipo As Short) Handles CRMATR1.Erro
        Dim lnResp As Short
        lnResp = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
    End Sub

    ''' <summary>
    ''' Status True means a person was picked. False clears F_prfCodPessoa and restarts the selector
    ''' with Candidato set to 0.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        On Error GoTo Registro
        Dim lsLetra As String = ""
        Dim lsSQL As String = ""
        Dim oRs As ADODB.Recordset
        Dim liRet As Short

        DoEvents6()
        If Status = True Then
            ' The picked identifiers go into F_REM before any lookup, so the checks below work on
            ' the newly chosen person.
            F_REM.F_prfNroFilial = CRMATR1.CR_oNroFilial
            F_REM.F_prfCodAgrup = CRMATR1.CR_oCodAgrupMatr
            F_REM.F_prfTpPessoa = CRMATR1.CR_oTpPessoaCodigo
            F_REM.F_prfCodPessoa = CRMATR1.CR_oCodPessoa
            F_REM.F_prfMatricula = CRMATR1.CR_oMatricula
            SSTab1.Tab = 0

            ' The last situation code is trimmed and compared as both "03" and "3". Either one
            ' stops the load with a message and leaves the form open.
            lsLetra = CR77Lib.oModObj.CR_fGetUltSitPessoa(F_REM.F_prfCodPessoa)
            If Trim(lsLetra) = "03" Or Trim(lsLetra) = "3" Then
                MsgBox6("Colaborador rescindido!", MsgBoxStyle.Critical, "Crítica")
                Exit Sub
            End If

            ' The whole load, including the CST0139 handling, runs only when SetaNome is False.
            ' Otherwise only the portal check at the end runs.
            If SetaNome = False Then
                ' PP.dtIniAqsLP must be filled before fBuscaDados and before the eligibility test
                ' below, which reads it.
                If HSIS.CustomID = "CST0139" Then
                    oHistLP.CodPessoa = PP.lCodPess
                    PP.dtIniAqsLP = oHistLP.fBuscaInicioPerAqsLP
                End If

                fBuscaDados(F_REM.F_prfMatricula)
                cmdProxPeriodo.Enabled = True
                ProxPeriodo = False

                Select Case HSIS.CustomID

                    Case "CST0139"
                        Dim DescontoAutorizado As Short
                        ' When the OIT rule applies, the stability frame is reused and relabelled
                        ' for that rule's end date.
                        If oModObj.CR_f77RegraOIT(PP.lCodPess, DescontoAutorizado) Then
                            Me.fraEstabilidade.Visible = True
                            fraEstabilidade.Caption = "Data Fim Regra OIT"
                        End If
                End Select

                If HSIS.CustomID = "CST0139" Then
                    Dim bNaoPosseLP As Boolean = True

                    ' A blank start date disables Licença Prêmio editing and exits the handler,
                    ' which also skips the portal check.
                    If VB.Trim(PP.dtIniAqsLP) = "" Then
                        bNaoPosseLP = True
                        Me.lblAvisoLP.Caption = "Colaborador não possui data de Início de Licença Prêmio cadastrada!"
                        Me.fraEdicaoLP.Enabled = False
                        Exit Sub
                    End If

                    Dim dtUltContr As Date
                    ' The ascending order makes the first row the earliest history start. The
                    ' person code is concatenated straight into the SQL.
                    lsSQL = "SELECT hlgInicPerAquisitivo "
                    lsSQL &= " FROM HIST_LIC_PREMIO_GOZO "
                    lsSQL &= " WHERE "
                    lsSQL &= " hlgCodPessoa = " & PP.lCodPess
                    lsSQL &= " ORDER BY hlgInicPerAquisitivo ASC "
                    oRs = HSIS.BDConexao.Execute(lsSQL)
                    ' dtUltContr ends up as the earlier of PP.dtIniAqsLP and the earliest history
                    ' start. For example, with PP at 10 March of year Y and history at 1 January
                    ' of Y+1, DateDiff is positive, so PP's date is kept.
                    dtUltContr = PP.dtIniAqsLP
                    If (Not oRs.EOF) Then
                        dtUltContr = CDate6(oRs.Fields("hlgInicPerAquisitivo").Value)
                        If DateDiff6("d", CDate6(PP.dtIniAqsLP), dtUltContr) > 0 Then
                            dtUltContr = PP.dtIniAqsLP
                        End If
                    End If
                    oRs.Close()

                    ' This tests whether five full years have passed, by year, then month, then
                    ' day. For a start on 15 June Y: 15 June Y+5 gives a year difference of 5, the
                    ' same month and day 15 >= 15, so the person is eligible. On 14 June Y+5 the
                    ' flag stays True.
                    If VB.Year(Today()) - VB.Year(dtUltContr) > 5 Then
                        bNaoPosseLP = False
                    ElseIf VB.Year(Today()) - VB.Year(dtUltContr) = 5 Then
                        If VB.Month(Today()) > VB.Month(dtUltContr) Then
                            bNaoPosseLP = False
                        ElseIf VB.Month(Today()) = VB.Month(dtUltContr) AndAlso VB.Day(Today()) >= VB.Day(dtUltContr) Then
                            bNaoPosseLP = False
                        End If
                    End If

                    ' Editing is enabled and the grid is loaded first. An ineligible person still
                    ' sees the grid, but the frame is then disabled.
                    Me.fraEdicaoLP.Enabled = True
                    F_REM.F_plpDtIniAqs = PP.dtIniAqsLP

                    sCarregaGrid(grCot)

                    Me.lblAvisoLP.Caption = "Tendo o direito Integral poderá optar pela conversão por 20% em Pecúnia de uma Licença Prêmio Integral de um Período"

                    If bNaoPosseLP Then
                        Me.lblAvisoLP.Caption = "Colaborador não possui 05 anos de contratação e ainda não tem direito de Licença Prêmio!"
                        Me.fraEdicaoLP.Enabled = False
                    End If

                    ' For CST0139, tab 1 is left disabled after a selection.
                    SSTab1.TabEnabled(1) = False
                End If
            End If

            ' If the portal already has a request for this period, lfModoEdicao is zeroed before
            ' Close. This keeps QueryUnload from asking to save.
            If ExisteProgramacaoFeriasPortal(PP.lCodPess, txDtIniAqs.Text, liNroPer) Then
                MsgBox("Já existe uma solicitação de férias em andamento no Portal. Aguarde a aprovação.", MsgBoxStyle.Information, "Aviso")
                lfModoEdicao = 0
                Me.Close()
            End If

        Else
            ' The hourglass covers the selector restart only.
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
            F_REM.F_prfCodPessoa = 0
            CRLibMatric.MATRIC.Candidato = 0
            liRet = CShort(CRLibMatric.CR_fStartMATRIC(CRMATR1))
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        End If

' Both error paths show the message and resume at Saida.
Saida:
        Exit Sub
Registro:
        CR_sExibeMsg(Err.Number, "Operação")
        Resume Saida
        Resume

    End Sub

    ''' <summary>
    ''' Returns True when WEB_PROGRAMACAO_FERIAS has at least one row with the same person,
    ''' acquisition start and period number. An empty date, or a database without the prfCodPessoa
    ''' column, returns False without querying. The date is formatted for HSIS.BDClasse, and errors
    ''' are rethrown wrapped with the same message.
    ''' </summary>
    Private Function ExisteProgramacaoFeriasPortal(CodPessoa As Long, DtInicioPeriodo As String, NroPeriodoGozo As Integer) As Boolean
        Dim oRsItem As New ADODB.Recordset
        Try
            If String.IsNullOrEmpty(DtInicioPeriodo) Then
                Return False
            End If
            If Not oModObj.CR_f77ExisteColunaTabela("WEB_PROGRAMACAO_FERIAS", "prfCodPessoa") Then
                Return False
            End If

            Dim sSql As String = String.Format("SELECT 
                                     COUNT(prfCodPessoa) Total
                                  FROM WEB_PROGRAMACAO_FERIAS 
                                     WHERE prfCodPessoa = {0} AND prfInicPerAquisitivo = {1} AND prfNroPeriodoGozo = {2}", CodPessoa, oLib.CR_FormatData(DtInicioPeriodo, HSIS.BDClasse), NroPeriodoGozo)

            oRsItem = HSIS.BDConexao.Execute(sSql)
            Return (CRLib80.CRBiblioteca.GetDBValue(oRsItem.Fields("Total")) > 0)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex)
        Finally
            ' The recordset is only closed if open. If Execute never ran, the New instance is
            ' still closed.
            If oRsItem.State <> 0 Then
                oRsItem.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' SAI unloads, SALVA runs action 4 and CANCELA runs action 3. In edit mode 1, cancel returns
    ''' before Saida, so the pointer reset there does not run.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        On Error GoTo Registro
        Dim liAcao As Short
        Select Case Button.Key
            Case "SAI"
                Unload6(Me)
                Exit Sub
            Case "SALVA"
                liAcao = 4
                sOperacao(liAcao)
            Case "CANCELA"
                If lfModoEdicao = 1 Then
                    liAcao = 3
                    sOperacao(liAcao)
                    Exit Sub
                Else
                    liAcao = 3
                    sOperacao(liAcao)
                End If
        End Select
Saida:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Registro:
        CR_sExibeMsg(Err.Number, "Operação")
        Resume Saida
    End Sub

    ''' <summary>
    ''' Descarrega is set by failures in Form_Load, so the form is unloaded on its first activation.
    ''' </summary>
    Private Sub Form_Activate() Handles Me.Activate
        If Descarrega Then
            Unload6(Me)
            Exit Sub
        End If
        ' Message 546 appears only for journey 1 with Direito over 18 under legislation setting 0.
        If (liJornada = 1 And Direito > 18 And liLegisCalc = 0) Then
            Call CR77Lib.oErr.CR_Msg(546, 16, "Crítica")
        End If
        ' The missing-column checks only warn; the form keeps running.
        If Not oModObj.CR_f77ExisteColunaTabela("PROGRAMACAO_FERIAS", "prfDataFimEstabilidade") Then
            MsgBox6("Para utilizar esta funcionalidade, por favor, rodar o serviço 615", MsgBoxStyle.Critical, "Crítica")
        End If
        If HSIS.CustomID = "CST0139" Then
            If Not oModObj.CR_f77ExisteColunaTabela("PROGRAMACAO_FERIAS", "prfAdtoCompetIniDesc") Then
                MsgBox6("Para utilizar esta funcionalidade, por favor, rodar o serviço 679", MsgBoxStyle.Critical, "Crítica")
            End If
        End If

        Select Case HSIS.CustomID

            ' CST0097 always shows the stability-date frame.
            Case "CST0097"
                ' edição data de término de garantia de emprego

                Me.fraEstabilidade.Visible = True
        End Select

    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Dim oRs As ADODB.Recordset
        Dim bNaoPosseLP As Boolean
        Dim liRet As Short
        Dim nLin As Short

        CR77Lib.setaHelpContextID(Me)
        On Error GoTo Registro
        Dim lsModulos As String = ""
        Dim lsSQL As String = ""

        CR_s76CenterForm(Me)
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("00022")

        ' For CST0065 the payment date and its picker are locked.
        If HSIS.CustomID = "CST0065" Then
            txeDtPagto.Enabled = False
            CRDater1_002.Enabled = False
        End If

        ' Each business object gets the shared connection and the database class before use.
        SetaConexao(oProgFer.BD)
        oProgFer.TipoBanco = HSIS.BDClasse

        SetaConexao(oProgLP.BD)
        oProgLP.TipoBanco = HSIS.BDClasse

        SetaConexao(oHistLP.BD)
        oHistLP.TipoBanco = HSIS.BDClasse

        oQH = New o76CargaHoraria
        SetaConexao(oEmlCtrAvs.BDConexao)
        oEmlCtrAvs.BDClasse = HSIS.BDClasse

        ' lfLoading marks setup in progress and is cleared only on the normal exit at the end.
        lfLoading = True
        lblDiaSemIni.Caption = ""
        lblDiaSemFim.Caption = ""
        lblDiaSemPag.Caption = ""
        lblDiaSemRet.Caption = ""
        optPAQIncompleto(0).Value = True

        SSTab1.Tab = 0
        sMontaGrid(grCot)

        Me.fraAdiantamento.Enabled = False
        ' Fills the installment list with 1 to 6 and selects the first entry.
        For nLin = 1 To 6
            cbDescontoParcelas.AddItem(CStr(nLin))
        Next
        cbDescontoParcelas.ListIndex = 0

        'Inserir Licença Prêmio
        If HSIS.CustomID = "CST0139" Then

            ' This is the same eligibility rule as the selection handler, applied to PP as it
            ' stands at load. Here a blank date only disables editing and does not leave
            ' Form_Load.
            bNaoPosseLP = True

            If VB.Trim(PP.dtIniAqsLP) = "" Then
                bNaoPosseLP = True
                Me.lblAvisoLP.Caption = "Colaborador não possui data de Início de Licença Prêmio cadastrada!"
                Me.fraEdicaoLP.Enabled = False
            Else

                Dim dtUltContr As Date
                lsSQL = "SELECT hlgInicPerAquisitivo "
                lsSQL &= " FROM HIST_LIC_PREMIO_GOZO "
                lsSQL &= " WHERE "
                lsSQL &= " hlgCodPessoa = " & PP.lCodPess
                lsSQL &= " ORDER BY hlgInicPerAquisitivo ASC "
                oRs = HSIS.BDConexao.Execute(lsSQL)
                dtUltContr = PP.dtIniAqsLP
                If (Not oRs.EOF) Then
                    dtUltContr = CDate6(oRs.Fields("hlgInicPerAquisitivo").Value)
                    If DateDiff6("d", CDate6(PP.dtIniAqsLP), dtUltContr) > 0 Then
                        dtUltContr = PP.dtIniAqsLP
                    End If
                End If
                oRs.Close()

                If VB.Year(Today()) - VB.Year(dtUltContr) > 5 Then
                    bNaoPosseLP = False
                ElseIf VB.Year(Today()) - VB.Year(dtUltContr) = 5 Then
                    If VB.Month(Today()) > VB.Month(dtUltContr) Then
                        bNaoPosseLP = False
                    ElseIf VB.Month(Today()) = VB.Month(dtUltContr) AndAlso VB.Day(Today()) >= VB.Day(dtUltContr) Then
                        bNaoPosseLP = False
                    End If
                End If

                Me.fraEdicaoLP.Enabled = True
                F_REM.F_plpDtIniAqs = PP.dtIniAqsLP

                Me.lblAvisoLP.Caption = "Tendo o direito Integral poderá optar pela conversão por 20% em Pecúnia de uma Licença Prêmio Integral de um Período"
                If bNaoPosseLP Then
                    Me.lblAvisoLP.Caption = "Colaborador não possui 05 anos de contratação e ainda não tem direito de Licença Prêmio!"
                    Me.fraEdicaoLP.Enabled = False
                End If
            End If
        Else
            ' Customers other than CST0139 never see the Licença Prêmio tab.
            SSTab1.TabVisible(1) = False
        End If

        ' Each parameter is read by setting its number, occurrence 1 and TotalSet False, then
        ' calling MontaSet. A nonzero Retorno means it is not defined. Parameter 3 is required:
        ' without it Form_Load exits before the selector is started.
        With oParFer
            Call SetaConexao(.BD)
            .NroParametro = 3
            .NroOcorPar = 1
            .TotalSet = False
            Call .MontaSet()
            If .Retorno <> 0 Then
                liRet = CR77Lib.oErr.CR_Msg(154, 16, "Crítica") ' Erro em 77-Férias: Parâmetros não definidos!
                Exit Sub
            End If
            DireitoPadrao = CType(.Valor, Single)
            lblDirPadrao.Caption = "Padrão: " & DireitoPadrao

            ' Defaults to 2 when parameter 9 is missing.
            .NroParametro = 9 ' Nro Dias Antes de Admissão Ferias Iniciar
            .NroOcorPar = 1
            .TotalSet = False
            Call .MontaSet()
            If .Retorno <> 0 Then
                liDiasAntes = 2
            Else
                liDiasAntes = CType(.Valor, Short)
            End If

            .NroParametro = 5 ' Nro Dias consideram Falta
            .NroOcorPar = 1
            .TotalSet = False
            Call .MontaSet()
            If .Retorno <> 0 Then
                liRet = CR77Lib.oErr.CR_Msg(154, 16, "Crítica") ' Erro em 77-Férias: Parâmetros não definidos!
                Exit Sub
            Else
                ' A value of 0 turns deduction off and zeroes both rubrics. Otherwise parameter 4
                ' is required, and Form_Load exits silently if it is missing. Parameter 13 is
                ' optional and defaults to 0.
                If .Valor = 0 Then
                    DeduzFaltas = False
                    RubFalta = 0
                    RubDedFalta = 0
                Else
                    DeduzFaltas = True

                    .NroParametro = 4 ' Rubrica que decide saber se a pessoa faltou ou não
                    .NroOcorPar = 1
                    .TotalSet = False
                    Call .MontaSet()

                    If .Retorno <> 0 Then
                        Exit Sub
                    End If

                    RubFalta = .Valor

                    .NroParametro = 13 ' Rubrica que deduz o nro de faltas
                    .NroOcorPar = 1
                    .TotalSet = False
                    Call .MontaSet()
                    If .Retorno <> 0 Then
                        RubDedFalta = 0
                    Else
                        RubDedFalta = .Valor
                    End If
                    ' If the rubric lookup succeeds but returns an empty definition, message 164
                    ' is shown and Descarrega makes Activate unload the form.
                    If CR77Lib.oFAD.CR_fGetFolhaRubDef(RubFalta, "", CR77Lib.I_sArgRet) Then
                        If I_sArgRet = "" Then
                            Call CR77Lib.oErr.CR_Msg(164, 16, "Faltas: rubrica " & CStr(RubFalta))
                            Descarrega = True
                            Exit Sub
                        End If
                    End If

                    ' TotalSet is not reset here and keeps the False set by the previous read.
                    .NroParametro = 8 ' Cria Dia de Falta da Rubrica representante
                    .NroOcorPar = 1
                    Call .MontaSet()
                    If .Retorno <> 0 Then
                        UsaDiaFalta = 0
                    Else
                        UsaDiaFalta = .Valor
                    End If
                End If
            End If

            ' Defaults to 7 when parameter 11 is missing.
            .NroParametro = 11 ' JR a partir do qual considera-se perdido o primeiro terco de ferias
            .NroOcorPar = 1
            .TotalSet = False
            Call .MontaSet()
            If .Retorno <> 0 Then
                liJRLimFaltas = 7
            Else
                liJRLimFaltas = .Valor
            End If

            ' A missing parameter gives 0.5. A value above 1 is read as a percentage, so 50
            ' becomes 0.5. A value of 0 becomes 1.
            .NroParametro = 12 ' percentual de reducao do direito de ferias na ultima jornada
            .NroOcorPar = 1
            .TotalSet = False
            Call .MontaSet()
            If .Retorno <> 0 Then
                lnJRPercRed = 0.5
            Else
                lnJRPercRed = CDbl(.Valor)
                If lnJRPercRed > 1 Then
                    lnJRPercRed /= 100
                End If
                If lnJRPercRed = 0 Then
                    lnJRPercRed = 1
                End If
            End If

            ' liLegisCalc 0 hides optPer(2) and is also one of the conditions for the Activate
            ' warning.
            .NroParametro = 18 '2017 - Legislação FÉRIAS e 13º
            .NroOcorPar = 1
            .TotalSet = False
            Call .MontaSet()
            If .Retorno <> 0 Then
                liLegisCalc = 0
            Else
                liLegisCalc = .Valor
            End If
            If liLegisCalc = 0 Then
                optPer(2).Visible = False
            End If

        End With

        ' Module option 9/17 becomes EmlLimProgFer. Any non-numeric value is replaced by 0.
        CR77Lib.oFAD.CR_fGetOpcaoModulo(9, 17, lsModulos)

        If Not IsNumeric6(Trim(lsModulos)) Then
            lsModulos = 0
        End If

        EmlLimProgFer = lsModulos

        ' The selector is configured before starting: one record, one person, situation 0, no
        ' multi-selection.
        With CRLibMatric.MATRIC
            .Cadastro = 1
            .Pessoa = 1
            .Situacao = 0
            .PermiteSelecao = False
        End With
        Call CRLibMatric.CR_fStartMATRIC(CRMATR1)

        ' Mode 0 shows screen layout 1, and any other mode shows layout 0.
        If F_REM.F_prfModoAbre = 0 Then
            sMostraTela(1)
        Else
            sMostraTela(0)
        End If

        lfLoading = False
        Exit Sub
Registro:

        ' The error path sets Descarrega, so the half-loaded form is unloaded on activation.
        liRet = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Manutenção Programação de Férias")
        Descarrega = True
        Exit Sub

    End Sub


    ''' <summary>
    ''' In edit mode, prompt 1 is asked with style 36, the Yes/No question combination. Yes (6)
    ''' saves and cancels the close; anything else cancels the edit and lets the close go ahead.
    ''' </summary>
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles Me.QueryUnload

        Dim liResp As Short
        Dim liAcao As Short
        If lfModoEdicao Then
            liResp = CR77Lib.oErr.CR_Msg(1, 36, "Aviso")
            If liResp = 6 Then
                liAcao = 4
                sOperacao(liAcao)
                Cancel = True
            Else
                liAcao = 3
                sOperacao(liAcao)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Errors during unload are ignored.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        On Error Resume Next
    End Sub

End Class
