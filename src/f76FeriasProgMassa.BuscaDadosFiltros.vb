' Loads and filters employees for mass vacation scheduling. The combo handlers store the branch
' and group filters in liFilial and lsCodAgrupMat. cmdExecSelec runs a collective selection
' through oProgFer and lists each matching employee with a status label. fBuscaDados then reads
' one employee through oMte and works out the acquisition period and the vacation days still owed.
' Each rejection writes a line to ArqMsg, sets FlagErro and returns a nonzero code rather than
' raising an error.
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class f76FeriasProgMassa
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Returns 0 when the days were worked out and 1 when the employee is rejected; in most cases a
    ''' message is logged first. It returns 2 when the registration number yields no record and -1
    ''' after a runtime error. Results go to txDtIniAqs, txDtFimAqs and txDiasTotal, and to the
    ''' shared CR77Lib.PF.
    ''' </summary>
    Private Function fBuscaDados(ByVal pMatric As Object) As Short

        On Error GoTo L1

        Dim lnAnt As Single
        Dim e2iPerGZ As Short
        Dim vDtIniAqs As Object

        fBuscaDados = 0

        With oMte
            .Candidato = 0
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .NroFilial = liFilial
            .CodAgrupMatr = lsCodAgrupMat
            .SetUltSit = 2
            .UltSituacao = "3" '3-Ferias
            .NroMatrExterno = pMatric
            .TotalSet = False 'Monta Set de 100
            .MontaSet()
        End With

        If oMte.Retorno = 0 Then
            ' PP must get the person code and then be filled by F_sGetDatasPess before anything
            ' below reads its dates and schedule.
            CR77Lib.PP.lCodPess = F_REM.F_prfCodPessoa

            F_REM.F_sGetDatasPess(CR77Lib.PP)

            ' Pegar Condição do 1o PA
            If IsDBNull(CR77Lib.PP.dtIniAqs) Or VBLibrary.VB6Methods.Len6(CR77Lib.PP.dtIniAqs) = 0 Then
                ' An acquisition start that is DBNull or has length 0 gives no period to work
                ' from, so the employee is logged and skipped.
                sMens = "Período Aquisitivo não preenchido no Cadastro de Colaboradores! (" & CStr(lNroMatric) & " - " & sNomeColab & ")"
                FlagErro = True
                VBLibrary.VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                Return 1
            End If

            ' Keeps the registered acquisition start so later history and programming records can
            ' be matched against the same period.
            vDtIniAqs = CR77Lib.PP.dtIniAqs
            ldDtAdmin = CR77Lib.PP.dtAdmis
            ' 0 for the normal-hours journey type, 1 for any other type.
            liJornada = If(CR77Lib.PP.Horario.TpJornada = ModObj.crEnumTpJornadaHrRig.crTpJornadaHrNorm, 0, 1)
            lnQHSemanal = CR77Lib.PP.Horario.QHSem

            ' This branch runs only when the history belongs to the current acquisition period and
            ' records a nonzero advance. F_fBuscaPerGozoFerias chooses option 1 or 2; any other
            ' value leaves the option as it was.
            If F_REM.F_fBuscaHistAqs(CR77Lib.PP.lCodPess) Then
                If (CR77Lib.HPA.dtIniAqs = vDtIniAqs) And (CR77Lib.HPA.Antecip <> 0) Then

                    e2iPerGZ = F_REM.F_fBuscaPerGozoFerias(CR77Lib.PP.lCodPess, CR77Lib.HPA.dtIniAqs)
                    If e2iPerGZ = 1 Then
                        optPer(1).Value = True
                    ElseIf e2iPerGZ = 2 Then
                        optPer(2).Value = True
                    End If

                    CR77Lib.PF.dtIniAqs = CR77Lib.HPA.dtIniAqs
                    CR77Lib.PF.dtFimAqs = CR77Lib.HPA.dtFimAqs
                    F_REM.F_prfDtIniAqs = CR77Lib.PF.dtIniAqs

                    txDtIniAqs = CR77Lib.PF.dtIniAqs
                    txDtFimAqs = CR77Lib.PF.dtFimAqs

                    txAntec = CR77Lib.HPA.Antecip
                    lnAnt = CR77Lib.HPA.Antecip
                    ' Example: DireitoPadrao 30 and advance 10 give Saldo 20, while an advance of
                    ' 35 gives -5, which is clamped to 0. With fAvalDireito at 24, Direito becomes
                    ' 24 - 10 = 14.
                    CR77Lib.PF.Saldo = DireitoPadrao - CR77Lib.HPA.Antecip
                    If CR77Lib.PF.Saldo < 0 Then CR77Lib.PF.Saldo = 0
                    Direito = fAvalDireito
                    Direito = Direito - lnAnt

                    ' Rejected only when the days go negative while a balance remains; with Saldo
                    ' 0, a negative Direito is displayed as it is.
                    If (Direito < 0) And (CR77Lib.PF.Saldo > 0) Then
                        sMens = "Colaborador perdeu o direito de férias por excesso de faltas no período aquisitivo! (" & CStr(lNroMatric) & " - " & sNomeColab & ")"
                        FlagErro = True
                        VBLibrary.VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                        Return 1
                    End If
                    txDiasTotal.Text = VBLibrary.VB6Methods.Format6(Direito, "#0.00", 0, 0)

                    ' Returns 0 here, so the 180-day absence check at the end is not run for this
                    ' branch.
                    Exit Function
                End If
            End If

            ' For the first period, the period runs from the registered start to one year later
            ' minus one day.
            If liNroPer = 1 Then

                txDtIniAqs = CR77Lib.PP.dtIniAqs
                F_REM.F_prfDtIniAqs = txDtIniAqs

                ' Example: a start of 2020-03-01 becomes 2021-03-01, then 2021-02-28.
                txDtFimAqs = VBLibrary.VB6VariantMethods.DateAdd6("yyyy", 1, txDtIniAqs)
                txDtFimAqs = VBLibrary.VB6VariantMethods.DateAdd6("d", -1, txDtFimAqs)
                Direito = fAvalDireito
                ' A negative result returns 1 without writing a message. A zero result is logged
                ' and returns 1.
                If Direito < 0 Then
                    Return 1
                ElseIf Direito = 0 Then
                    sMens = "Colaborador perdeu o direito de férias por excesso de faltas no período aquisitivo! (" & CStr(lNroMatric) & " - " & sNomeColab & ")"
                    FlagErro = True
                    VBLibrary.VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                    Return 1
                Else
                    txDiasTotal.Text = VBLibrary.VB6Methods.Format6(Direito, "#0.00", 0, 0)
                End If
            Else
                ' Later periods use the history only when it covers the same acquisition start;
                ' its balance then becomes PF.Saldo.
                If F_REM.F_fBuscaHistAqs(CR77Lib.PP.lCodPess) Then
                    If Not (CR77Lib.HPA.dtIniAqs <> vDtIniAqs) Then

                        CR77Lib.PF.dtIniAqs = CR77Lib.HPA.dtIniAqs
                        CR77Lib.PF.dtFimAqs = CR77Lib.HPA.dtFimAqs
                        CR77Lib.PF.Saldo = CR77Lib.HPA.Saldo

                        F_REM.F_prfDtIniAqs = CR77Lib.PF.dtIniAqs
                        txDtIniAqs = CR77Lib.PF.dtIniAqs
                        txDtFimAqs = CR77Lib.PF.dtFimAqs

                        ' The previous period's programming (liNroPer - 1) must exist and belong
                        ' to the same acquisition period. Its days taken plus abono count as
                        ' already used.
                        If F_REM.F_fBuscaProgFer(liNroPer - 1) And CR77Lib.HPF.dtIniAqs = vDtIniAqs Then
                            lnAnt = CR77Lib.HPF.DGozo + CR77Lib.HPF.Abono
                            Direito = fAvalDireito
                            Direito = Direito - lnAnt
                            If (Direito < 0) And (CR77Lib.PF.Saldo > 0) Then
                                sMens = "Colaborador perdeu o direito de férias por excesso de faltas no período aquisitivo! (" & CStr(lNroMatric) & " - " & sNomeColab & ")"
                                FlagErro = True
                                VBLibrary.VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                                Return 1
                            End If
                        Else
                            ' Here the missing programming is only a warning: FlagErro is set but
                            ' the calculation goes on. Used days are inferred as DireitoPadrao -
                            ' Saldo, e.g. 30 - 20 = 10, so an fAvalDireito of 30 gives 20.
                            sMens = "Falta Programação do " & liNroPer & "o. Período! (*Aviso*) (" & CStr(lNroMatric) & " - " & sNomeColab & ")"
                            FlagErro = True
                            VBLibrary.VB6FileMethods.FilePrintLine6(ArqMsg, sMens)

                            lnAnt = DireitoPadrao - CR77Lib.PF.Saldo
                            Direito = fAvalDireito()
                            Direito = Direito - lnAnt
                            If (Direito < 0) And (CR77Lib.PF.Saldo > 0) Then
                                sMens = "Colaborador perdeu o direito de férias por excesso de faltas no período aquisitivo! !   ! (" & CStr(lNroMatric) & " - " & sNomeColab & ")"
                                FlagErro = True
                                VBLibrary.VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                                Return 1
                            End If
                        End If

                        txDiasTotal.Text = VBLibrary.VB6Methods.Format6(Direito, "#0.00", 0, 0)

                        ' Both sub-branches return 0 here unless rejected, without the 180-day
                        ' absence check.
                        Exit Function
                    End If
                End If

                ' Fallback when the history is absent or covers another period: dates come from
                ' the first period's programming. Direito is clamped to 0 instead of rejecting,
                ' and txSaldo shows PF.Saldo.
                If F_REM.F_fBuscaProgFer(1) Then
                    txDtIniAqs = CR77Lib.HPF.dtIniAqs
                    F_REM.F_prfDtIniAqs = txDtIniAqs
                    txDtFimAqs = CR77Lib.HPF.dtFimAqs
                    lnAnt = CR77Lib.HPF.DGozo + CR77Lib.HPF.Abono
                    Direito = fAvalDireito
                    Direito = Direito - lnAnt
                    If Direito < 0 Then Direito = 0
                    txDiasTotal.Text = VBLibrary.VB6Methods.Format6(Direito, "#0.00", 0, 0)
                    txSaldo = CR77Lib.PF.Saldo
                Else
                    sMens = "Para programar 2o. período de férias é necessário haver saldo do 1o. período! (" & CStr(lNroMatric) & " - " & sNomeColab & ")"
                    FlagErro = True
                    VBLibrary.VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                    ' Sets the result without returning, so the absence check below still runs and
                    ' may log its own message.
                    fBuscaDados = 1
                End If
            End If
        Else
            ' No set was returned for the registration number; nothing is logged.
            Return 2
        End If

        ' Reached only from the first-period path and the fallback block. When the option is on,
        ' CR_f760047 is evaluated over the displayed period dates, and a value above 180 rejects
        ' the employee.
        If F_REM.F_Opcoes.DeducPAFeriasPerdido Then
            If CR77Lib.oModObj.CR_f760047(CR77Lib.PP.lCodPess, txDtIniAqs, txDtFimAqs, 1) > 180 Then
                sMens = "Colaborador com perda de férias em função de afastamentos superiores a 180 dias! (" & CStr(lNroMatric) & " - " & sNomeColab & ")"
                FlagErro = True
                VBLibrary.VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                Return 1
            End If
        End If

L0:
        Exit Function
L1:
        ' The error is reported with the "Matrícula" context and the result is set to -1. Resume
        ' L0 clears the error and leaves the function.
        CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Matrícula")

        fBuscaDados = -1
        Resume L0
    End Function

    ''' <summary>
    ''' Only stores the index; cmdExecSelec reads cbCond.ListIndex directly.
    ''' </summary>
    Private Sub cbCond_Click() Handles cbCond.Click
        ' ** Condição de Férias

        iCondicao = cbCond.ListIndex

    End Sub

    Private Sub cbFilial_Click() Handles cbFilial.Click
        ' ** Filial

        If cbFilial.List(cbFilial.ListIndex) = "TODAS" Then
            ' 0 stands for every branch; otherwise the branch number is kept in the entry's
            ' ItemData.
            liFilial = 0
        Else
            liFilial = cbFilial.ItemData(cbFilial.ListIndex)
        End If

    End Sub

    Private Sub cbTpPes_Click() Handles cbTpPes.Click
        ' ** Grupo de Colaboradores
        Dim sCodTpPes As String = ""

        If cbTpPes.List(cbTpPes.ListIndex) = "TODOS" Then
            lsCodAgrupMat = ""
            Exit Sub
        End If

        ' Entries are read as code-hyphen-description; the text before the first hyphen is the
        ' code, e.g. "03-Mensal" gives "03". That code is passed with lsCodAgrupMat to
        ' CR_fGetAgrupMatricula.
        sCodTpPes = cbTpPes.Text
        Dim nTpPes As Short = InStr(sCodTpPes, "-")
        sCodTpPes = VB.Left(sCodTpPes, nTpPes - 1)
        nTpPes = CR77Lib.oFAD.CR_fGetAgrupMatricula(sCodTpPes, lsCodAgrupMat)

    End Sub

    Private Sub cmdDesmarcaTodos_Click() Handles cmdDesmarcaTodos.Click

        Dim k As Short

        ' Clears the selection of every listed employee.
        For k = 0 To List1.ListCount - 1
            List1.Selected(k) = False
        Next k

    End Sub

    Private Sub cmdExecSelec_Click() Handles cmdExecSelec.Click

        On Error GoTo L1

        Dim iResp As Short
        Dim iBotoes As Short
        Dim sTitulo As String

        ' A non-empty admission date must parse. Otherwise message 22 is shown with buttons 64,
        ' focus returns to the field, and the list is left untouched.
        If txeDataAdmissao.Text <> "" Then
            If Not VBLibrary.VB6Methods.IsDate6(txeDataAdmissao.FormattedText) Then
                iResp = 22
                iBotoes = 64
                sTitulo = "Crítica"
                CR77Lib.oErr.CR_Msg(iResp, iBotoes, sTitulo)
                txeDataAdmissao.SetFocus()
                Exit Sub
            End If
        End If

        If txeDataInicioPA.Text <> "" Then
            ' Same check for the acquisition start date, passing the same values in the same
            ' order.
            If Not VBLibrary.VB6Methods.IsDate6(txeDataInicioPA.FormattedText) Then
                iBotoes = 22
                iResp = 64
                sTitulo = "Crítica"
                CR77Lib.oErr.CR_Msg(iBotoes, iResp, sTitulo)
                txeDataInicioPA.SetFocus()
                Exit Sub
            End If
        End If

        ' A range filled at one end only becomes a single-value range, e.g. only a final lotação
        ' of "200" makes the initial one "200" too.
        If txLotacI.Text = "" And txLotacF.Text <> "" Then txLotacI.Text = txLotacF.Text
        If txLotacI.Text <> "" And txLotacF.Text = "" Then txLotacF.Text = txLotacI.Text

        If txCargoI.Text = "" And txCargoF.Text <> "" Then txCargoI.Text = txCargoF.Text
        If txCargoI.Text <> "" And txCargoF.Text = "" Then txCargoF.Text = txCargoI.Text

        ' Emptied first so the list shows only this run's results.
        List1.Clear()

        With oProgFer
            .NroFilial = liFilial
            .CodAgrupMatric = lsCodAgrupMat
            .Condicao = cbCond.ListIndex
            ' Empty date fields are passed as "", filled ones as their formatted text.
            .DtAdmissaoCol = If(txeDataAdmissao.Text <> "", txeDataAdmissao.FormattedText, "")
            .CondicaoPA = cbCondPA.ListIndex
            .DtInicioPA = If(txeDataInicioPA.Text <> "", txeDataInicioPA.FormattedText, "")
            .TpContrato = txTpContr.Text
            .LotacI = txLotacI.Text
            .LotacF = txLotacF.Text
            .CargoI = txCargoI.Text & ""
            .CargoF = txCargoF.Text & ""
            .CodArea = txArea.Text & ""
            .MontaSetSelColet(CR77LibLogin.HSIS.CodEmpresa)
            ' MontaSetSelColet opens the set, and each pass adds one row before LeProximoSelColet
            ' advances, until Retorno becomes nonzero. An empty set leaves the list empty.
            Do While .Retorno = 0

                ' The status code is compared as trimmed text: codes 4 to 11 get their own label,
                ' and anything else is listed as Ativo.
                Select Case Trim(.UltSituacao)
                    Case "4"
                        ' **** Serv.Militar
                        List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Serv.Militar)     P.Aqs.: " & .InicPerAquisitivo, -1)
                    Case "5"
                        ' **** Aux.Doença
                        List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Aux.Doença)     P.Aqs.: " & .InicPerAquisitivo, -1)
                    Case "6"
                        ' **** Aux.AcidTrab
                        List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Acid.Trabalho)     P.Aqs.: " & .InicPerAquisitivo, -1)
                    Case "7"
                        ' **** Aux.Maternidade
                        List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Aux.Maternidade)     P.Aqs.: " & .InicPerAquisitivo, -1)
                    Case "8"
                        ' **** Lic.s/Lantalia.
                        List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Lic.s/Lantalia.)     P.Aqs.: " & .InicPerAquisitivo, -1)
                    Case "9"
                        ' **** Lic.c/Lantalia.
                        List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Lic.c/Lantalia.)     P.Aqs.: " & .InicPerAquisitivo, -1)
                    Case "10"
                        ' **** Atest.Médico Doença
                        List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Atest.Médico Doença)     P.Aqs.: " & .InicPerAquisitivo, -1)
                    Case "11"
                        ' **** Atest.Médico Acidente Trabalho
                        List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Atest.Méd. Ac.Trab.)     P.Aqs.: " & .InicPerAquisitivo, -1)
                    Case Else
                        List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Ativo)     P.Aqs.: " & .InicPerAquisitivo, -1)
                End Select

                ' NewIndex is the row just added; its ItemData holds CodPessoa and it starts
                ' unselected.
                List1.ItemData(List1.NewIndex) = .CodPessoa
                List1.Selected(List1.NewIndex) = False

                .LeProximoSelColet()

            Loop

        End With
        Exit Sub

L1:
        ' Reports the error; rows added before it stay in the list.
        CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Executa Seleção Coletiva")

    End Sub

    Private Sub cmdInicialFiltros_Click() Handles cmdInicialFiltros.Click
        ' **** Zera os Filtros ****

        txeDataAdmissao.Text = ""
        ' Only the text filters are reset; the branch, group and condition combos keep their
        ' choice.
        txeDataInicioPA.Text = ""
        txTpContr.Text = ""
        txLotacI.Text = ""
        txLotacF.Text = ""
        txCargoI.Text = ""
        txCargoF.Text = ""
        txArea.Text = ""
        lblArea.Caption = ""

    End Sub

    Private Sub cmdInicialParam_Click() Handles cmdInicialParam.Click

        ' Returns the scheduling parameters to defaults: option index 0, empty dates, zero days
        ' and both boxes unchecked.
        optPer(0).Value = True
        optPAQIncompleto(0).Value = True
        txeDtIniUsu.Text = ""
        txeDtFimUsu.Text = ""
        txeDtPagto.Text = ""
        txeDtRet.Text = ""
        txDiasTotal.Text = ""
        txDias.Text = CStr(0)
        txDiasAbono.Text = CStr(0)
        txSaldo = 0
        txAntec = 0

        chkAbono.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkAd13.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        txIdProc.Text = ""

    End Sub

    Private Sub cmdPlist_Click(ByRef Index As Short)
        ' The hourglass is shown while the picklist is configured and opened.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' PL1 gets the session's database class and connection before its list settings. Indice
        ' records which button opened it.
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crList1
        PL1.Indice = Index

        Select Case Index

            Case 1
                ' Rescisao-causas
                PL1.Titulo = "Rescisão: causas"
                ' Cases 1 to 6 only name a table with list type crList1. Cases 7 to 11 switch to
                ' crList0 and give the code and description columns plus both sort orders.
                PL1.Sql = "CAUSARES"
            Case 2
                ' Rescisao-motivos
                PL1.Titulo = "Rescisão: motivos"
                PL1.Sql = "MOTVOSAI"
            Case 3
                ' Rescisao-causas para FGTS
                PL1.Titulo = "Rescisão: causas para FGTS "
                PL1.Sql = "FGCAURES"
            Case 4
                ' Rescisao-causas para RAIS
                PL1.Titulo = "Rescisão: causas para RAIS "
                PL1.Sql = "RACAURES"
            Case 5
                ' Rescisao-causas para CAGED
                PL1.Titulo = "Rescisão: causas para CAGED "
                PL1.Sql = "CAGEDRES"
            Case 6
                ' Tipos de Contrato
                PL1.Sql = "TIPCONTR"
                PL1.Titulo = "Tipos de Contrato"
            Case 7, 8
                ' Lotação
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crList0
                PL1.Titulo = "Lotações"
                PL1.Campo1 = "lotCodLotacao"
                PL1.Campo2 = "lotDenominacao"
                ' Single quotes in the company code are doubled so it embeds as an SQL literal;
                ' only rows with lotHabilitado=0 are listed. Indexes 7 and 8 open the same list.
                PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "' AND lotHabilitado=0"
                PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"

            Case 9, 10
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crList0
                PL1.Titulo = "Cargos"
                PL1.Campo1 = "CodCargo"
                PL1.Campo2 = "Denominacao"
                PL1.Sql = "CES_CARGO WHERE CodEmpresa='" & Replace(CR77Lib.P_EmpCargo, "'", "''") & "' AND Habilitado=0"
                ' Numeric cargo codes sort by number through a cast for each database class: 0
                ' uses Val, 1 uses TO_NUMBER, 2 to 4 use CAST AS INT, and any other class uses
                ' TO_NUMBER. Otherwise the sort is by text, where "10" comes before "9".
                If CR77Lib.oModObj.CR_f76CodCargoNumerico Then
                    If CR77LibLogin.HSIS.BDClasse = 0 Then 'BASE ACCESS
                        PL1.SqlOrdCod = "ORDER BY Val(Codcargo) ASC"
                    ElseIf CR77LibLogin.HSIS.BDClasse = 1 Then 'BASE ORACLE
                        PL1.SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
                    ElseIf (CR77LibLogin.HSIS.BDClasse = 2 Or CR77LibLogin.HSIS.BDClasse = 3 Or CR77LibLogin.HSIS.BDClasse = 4) Then 'BASE SQLSERVER - POSTGRESQL
                        PL1.SqlOrdCod = "ORDER BY Cast(Codcargo as int) ASC"
                    Else
                        PL1.SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
                    End If
                Else
                    PL1.SqlOrdCod = "ORDER BY Codcargo ASC"
                End If
                PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"

                '  PickList de Área de cadastro de área
            Case 11
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crList0
                PL1.Titulo = "Cadastro de Áreas"
                PL1.Campo1 = "CodArea"
                PL1.Campo2 = "Denominacao"
                ' Areas are filtered by the lotação company code, with no enabled-flag filter.
                PL1.Sql = "CAD_AREA Where CodEmpresa='" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "'"
                PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
                PL1.SqlOrdCod = "ORDER BY CodArea ASC"

        End Select
        ' Runs for any index; one outside 1 to 11 opens with only the base settings above.
        PL1.Ativa()
    End Sub

End Class
