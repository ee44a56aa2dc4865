' Handles the events of a form that selects employees for a collective termination and records
' termination data for those the user marks. The combo clicks keep filter choices in form fields
' (liFilial, lsCodAgrupMat, iCondicao). cmdExecSelec_Click copies those fields and the filter text
' boxes into oSelRsc, runs the selection, and fills List1 with one line per employee, storing
' CodPessoa in ItemData. cmdPrograma_Click validates the termination parameters, then walks the
' marked List1 lines: it reads the registration number and name back out of each line's text, sets
' DT.lCodPess, and calls lfPresetDeRescisao and SalvaProgr, while writing a log file and a summary
' of pending approvals. The selection must therefore run before programming, and the list line
' layout is a contract between the two handlers.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary

Partial Friend Class f76SelRescisaoColetivaNew
    Inherits VBLibrary.VB6Form

    Private Sub cbCond_Click() Handles cbCond.Click

        ' Keeps the chosen condition's position; cmdExecSelec_Click reads cbCond.ListIndex itself
        ' when it fills oSelRsc.Condicao.
        iCondicao = cbCond.ListIndex
    End Sub

    Private Sub cbFilial_Click() Handles cbFilial.Click
        
        ' The "Todas" entry is compared after going through Trata_String and is stored as 0; any
        ' other entry stores the branch number kept in its ItemData, which later goes to
        ' oSelRsc.NroFilial.
        If (cbFilial.List(cbFilial.ListIndex) = CRLib80.CRBiblioteca.Trata_String(CRLib80.CRBiblioteca.TS_STR, "Todas", CRLib80.CRBiblioteca.TF_TAMANHO_VARIAVEL, 0, 0)) Then
            liFilial = 0
        Else
            liFilial = cbFilial.ItemData(cbFilial.ListIndex)
        End If

    End Sub
    
    Private Sub cbTpPes_Click() Handles cbTpPes.Click
        Dim sNomeMaterial As String = ""
        Dim iP As Int16
        
        If cbTpPes.List(cbTpPes.ListIndex) = CRLib80.CRBiblioteca.Trata_String(CRLib80.CRBiblioteca.TS_STR, "Todos", CRLib80.CRBiblioteca.TF_TAMANHO_VARIAVEL, 0, 0) Then
            lsCodAgrupMat = ""
            Exit Sub
        End If
        sNomeMaterial = cbTpPes.Text
        ' The entry text is read as "code-description", and only the part before the first hyphen
        ' is kept; e.g. "12-Mensal" gives iP = 3 and Left(text, 2) = "12".
        iP = InStr(sNomeMaterial, "-")
        sNomeMaterial = VB.Left(sNomeMaterial, iP - 1)
        ' Looks up the grouping for that code, passing lsCodAgrupMat, the same field that
        ' cmdExecSelec_Click copies into the selection.
        iP = oFAD.CR_fGetAgrupMatricula(sNomeMaterial, lsCodAgrupMat)
    End Sub

    ' MUDAN큐 - 04/07/2013
    ' 1) Foi criado o CheckBox "chkAvisoInd" para que possam ser marcados os colaboradores que devem cumprir aviso indenizado.

    Private Sub chkAvisoInd_Click() Handles chkAvisoInd.Click

        
        ' Any toggle of the indemnified-notice box clears these four dates, so the user must enter
        ' them again before cmdPrograma_Click validates them.
        txDtPagto.Text = ""
        txDtFimAvi.Text = ""
        txDtResc.Text = ""
        txeESDtRecebAviso.Text = ""

    End Sub
    Private Sub chkAvisoPrevio_Click() Handles chkAvisoPrevio.Click

        ' Both branches reset chkAvisoInd to unchecked, so switching the notice on or off always
        ' leaves the indemnified option cleared. The notice fields are also emptied either way.
        If (chkAvisoPrevio.Value = VBRUN.CheckBoxConstants.vbUnchecked) Then

            Me.frAvPrevio.Enabled = False

            chkAvisoInd.Value = VBRUN.CheckBoxConstants.vbUnchecked
            chkAvisoInd.Enabled = False

            txDtIniAvi.Text = ""
            txDtFimAvi.Text = ""
            txDias.Text = ""


            ' Only the start-date box gets the grey background; the other two boxes are only
            ' disabled.
            txDtIniAvi.BackColor = Color.Silver

            txDtIniAvi.Enabled = False
            txDtFimAvi.Enabled = False
            txDias.Enabled = False

            Me.Label3.ForeColor = Color.Gray
            Me.Label4.ForeColor = Color.Gray
            Me.Label9.ForeColor = Color.Gray

        Else
            Me.frAvPrevio.Enabled = True

            chkAvisoInd.Value = VBRUN.CheckBoxConstants.vbUnchecked
            chkAvisoInd.Enabled = True

            txDtIniAvi.Text = ""
            txDtFimAvi.Text = ""
            ' Turning the notice back on pre-fills 30 days, which passes the IsNumeric6 check in
            ' cmdPrograma_Click.
            txDias.Text = CStr(30)

            txDtIniAvi.Enabled = True
            txDtFimAvi.Enabled = True

            txDtIniAvi.BackColor = Color.White

            txDias.Enabled = True

            Me.Label3.ForeColor = Color.Black
            Me.Label4.ForeColor = Color.Black
            Me.Label9.ForeColor = Color.Black

        End If

    End Sub

    ''' <summary>
    ''' Only the marks are cleared; the entries and their ItemData codes stay in the list.
    ''' </summary>
    Private Sub cmdDesmarcaTodos_Click() Handles cmdDesmarcaTodos.Click
        Dim li As Int16

        ' DESMARCA TODOS OS ITENS DA LISTA
        For li = 0 To List1.ListCount - 1
            List1.Selected(li) = False
        Next

    End Sub

    ''' <summary>
    ''' Any runtime error, such as CShort on non-numeric GPS text, jumps to Erro_Executa. List1 then
    ''' keeps whatever rows were added before the error.
    ''' </summary>
    Private Sub cmdExecSelec_Click() Handles cmdExecSelec.Click
        On Error GoTo Erro_Executa

        ' The admission date is optional and is only checked for validity when something was
        ' typed.
        If (txeDataAdmissao.Text <> "") Then
            If Not VB6Methods.IsDate6(txeDataAdmissao.FormattedText) Then
                oErr.CR_Msg(22, 64, "Crítica")
                txeDataAdmissao.SetFocus()
                Exit Sub
            End If
        End If

        ' A PARTIR DE SETEMBRO/2004 DECIDIMOS QUE NO CASO DE PREENCHER APENAS
        ' PARTE DA FAIXA DE PARμ METROS, ENTENDEREMOS QUE UM CAMPO PREENCHIDO
        ' E O OUTRO VAZIO =  PREENCHIDO X PREENCHIDO.
        ' EX.: LOTACAO INICIAL:01 E LOTAC.FINAL:VAZIO =   01 - 01

        If txLotacI.Text = "" And txLotacF.Text <> "" Then
            txLotacI.Text = txLotacF.Text
        ElseIf txLotacI.Text <> "" And txLotacF.Text = "" Then
            txLotacF.Text = txLotacI.Text
        End If

        ' Same one-sided rule as the lotação range; e.g. CargoI "5" with CargoF blank becomes 5 to
        ' 5.
        If txCargoI.Text = "" And txCargoF.Text <> "" Then
            txCargoI.Text = txCargoF.Text
        ElseIf txCargoI.Text <> "" And txCargoF.Text = "" Then
            txCargoF.Text = txCargoI.Text
        End If

        ' LIMPA A LISTA
        List1.Clear()

        ' MONTA A SELE큐O DOS COLABORADORES
        With oSelRsc
            .NroFilial = liFilial
            .CodAgrupMatric = lsCodAgrupMat
            ' The condition is taken straight from the combo position, so -1 is passed when
            ' nothing is chosen.
            .Condicao = cbCond.ListIndex

            If txeDataAdmissao.Text <> "" Then
                .DtAdmissaoCol = txeDataAdmissao.FormattedText
            Else
                .DtAdmissaoCol = ""
            End If

            .TpContrato = txTpContr.Text
            .LotacI = txLotacI.Text
            .LotacF = txLotacF.Text

            ' After the fill above, both cargo bounds are either filled or empty. An empty range
            ' is sent as 0 to 0 rather than as empty text.
            If Trim(txCargoI.Text) = "" Then
                .CargoI = 0
                .CargoF = 0
            Else
                .CargoI = txCargoI.Text
                .CargoF = txCargoF.Text
            End If

            If Trim(txCodGPS.Text) = "" Then
                .CodGPS = 0
            Else
                ' CShort limits the GPS code to the Int16 range; larger or non-numeric text raises
                ' an error that is handled at Erro_Executa.
                .CodGPS = CShort(txCodGPS.Text)
            End If

            ' A blank area and vbNullString compare equal here, so both send an empty area code.
            If txArea.Text = vbNullString Then
                .CodArea = ""
            Else
                .CodArea = txArea.Text
            End If

            ' EXECUTA A SELE큐O
            .MontaSetSelColet(HSIS.CodEmpresa)

            ' LOOP PARA LEITURA DOS COLABORADORES
            Do While .Retorno = 0

                ' PONHA AQUI O FILTRO PARA NμO INSERIR NA LISTA OS FUNCIONμRIOS
                ' QUE Jμ ESTμO AFASTADOS, ISTO 텘 DATA DE TERMINO > DATA ATUAL
                ' OU MESMO NOS AFASTAMENTOS COM DATA DE INICIO SUPERIOR AO MES
                ' DA RESCISAO.
                ' VERIFICA SE O USUμRIO ESTμ COM ALGUM AFASTAMENTO
                ' BANCO DE HORAS - EM 23/08/04 - CONSIDERAR
                ' COLABORADORES COM BH NO ATIVO E QUE N홒 ESTEJAM NO AFASTADO

                Select Case Trim(.UltSituacao)

                    ' Situation codes 4 to 11 add a suffix naming the leave type; any other value,
                    ' blank included, is listed as "(Ativo)". Each line is built as "registration
                    ' - name  -  (suffix)". cmdPrograma_Click takes the registration from before
                    ' the first hyphen and the name from between the first and second hyphens, so
                    ' this layout has to be kept.
                    Case "4"                                               ' SERVI큞 MILITAR
                        List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Serv.Militar)", -1)

                    Case "5"                                               ' AUXILIO DOENCA
                        List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Aux.Doença)", -1)

                    Case "6"                                               ' ACIDENTE DE TRABALHO
                        List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Acid.Trabalho)", -1)

                    Case "7"                                               ' AUXILIO MATERNIDADE
                        List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Aux.Maternidade)", -1)

                    Case "8"                                               ' LIC. SEM REMUNERACAO
                        List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Lic.s/Lantalia.)", -1)

                    Case "9"                                               ' LIC. COM      REMUNERACAO
                        List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Lic.c/Lantalia.)", -1)

                    Case "10"                                              ' ATESTADO M텏ICO
                        List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Atest.Médico Doença)", -1)

                    Case "11"                                              ' ATEST.MED.CID/ACID/TRAB.
                        List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Atest.Méd. Ac.Trab.)", -1)

                    Case Else
                        List1.AddItem(.NroMatrExterno & " - " & .NomeExtenso & "  -  (Ativo)", -1)

                End Select

                ' GUARDA O CODIGO DO COLABORADOR PARA EFETUAR A RESCISAO
                List1.ItemData(List1.NewIndex) = .CodPessoa

                ' GARANTE A EXIBI큐O DO COLABORADOR SEM MARCA
                List1.Selected(List1.NewIndex) = False

                ' LEITURA DO PROXIMO COLABORADOR
                .LeProximoSelColet()

            Loop

        End With
        ' Stops the normal path from falling into the error block below.
        Exit Sub

Erro_Executa:
        ' Reports the error and ends the handler without resuming, so the selection is left as
        ' partly loaded.
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Executa Seleção Coletiva")

        Exit Sub

    End Sub
    
    ''' <summary>
    ''' Clears only the text filters and their captions. liFilial, lsCodAgrupMat and the combo
    ''' choices keep their values.
    ''' </summary>
    Private Sub cmdInicialFiltros_Click() Handles cmdInicialFiltros.Click

        txeDataAdmissao.Text = ""
        txTpContr.Text = ""
        txLotacI.Text = ""
        txLotacF.Text = ""
        txCargoI.Text = ""
        txCargoF.Text = ""
        txCodGPS.Text = ""
        lblCdGrps.Caption = ""
        txArea.Text = ""
        lblArea.Caption = ""

    End Sub
    ''' <summary>
    ''' Resets every termination parameter and also the area filter, then checks the notice box and
    ''' unchecks the indemnified box.
    ''' </summary>
    Private Sub cmdInicialParam_Click() Handles cmdInicialParam.Click

        txCausaResc.Text = ""
        txCausaFGTS.Text = ""
        txCausaRAIS.Text = ""
        txCausaCAGED.Text = ""
        txMotSaida.Text = ""
        Label15.Caption = ""
        Label21.Caption = ""
        Label22.Caption = ""
        Label23.Caption = ""
        Label25.Caption = ""
        txCausaHomologNet.Text = ""
        'TP12 - HOMOLOGNET
        txESCausaESocial.Text = ""
        txTipoContrTRCT.Text = ""
        lblCausaHomologNet.Caption = ""
        lblTipoContrTRCT.Caption = ""

        ' Prior notice is the default state after a reset.
        chkAvisoPrevio.Value = VBRUN.CheckBoxConstants.vbChecked
        chkAvisoInd.Value = VBRUN.CheckBoxConstants.vbUnchecked

        txDtIniAvi.Text = ""
        txDtPagto.Text = ""

        txDtFimAvi.Text = ""

        txDtResc.Text = ""
        txeESDtRecebAviso.Text = ""

        chkIdRecMesAnt.Value = VBRUN.CheckBoxConstants.vbUnchecked
        chkIdRefDissidio.Value = VBRUN.CheckBoxConstants.vbUnchecked

        txIdProc.Text = ""

        chkReposVaga.Value = VBRUN.CheckBoxConstants.vbUnchecked

        txCodSaque.Text = ""

        lblArea.Caption = ""
        txArea.Text = ""

    End Sub

    ' A PARTIR DE 16/04/08 - TEMOS NOSSA PROPRIA CONSULTA DO GPRS, VISTO QUE
    ' DESTA FORMA EU POSSO FILTRAR AS EMPRESAS
    Private Sub cmdPlist_Click(ByRef Index As Short)

        ' The hourglass is set here and is not restored inside this method.
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' DEFINI큐O DA BASE DE DADOS
        PL1.DBClasse = HSIS.BDClasse

        ' DEFINI큐O DA CONEX홒
        SetaConexao(PL1.DBConexao)

        ' DEFINI큐O DO DA F띾MULA DO PICKLIST
        PL1.Tipo = CRPLst80.crEnumTipoPickList.tpSql  'SQL

        ' DEFINI큐O DO 펚DICE RECEBIDO
        PL1.Indice = Index

        ' Tipo starts as tpSql with only a code in Sql for the simple lists (1–6, 12–14). Cases 0
        ' and 7–11 switch to tpTable and supply the key field, description field, a WHERE clause,
        ' and both sort orders. Index values must match these case numbers.
        Select Case Index
            Case 0 ' ENTIDADES GPRS
                PL1.Tipo = CRPLst80.crEnumTipoPickList.tpTable
                PL1.Titulo = "Cód. GRPS"
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"
                ' The company code is spliced into the clause between quotes. GRPS entries with
                ' grpHabilitado 0 or null are listed.
                PL1.Sql = "GPRS WHERE grpCodEmpresa='" & HSIS.CodEmpresa _
                    & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"

                PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
            Case 1 ' CAUSAS DE RESCISAO
                PL1.Titulo = "Rescisão: causas"
                PL1.Sql = "CAUSARES"

            Case 2 ' MOTIVO DE SAIDA
                PL1.Titulo = "Rescisão: motivos"
                PL1.Sql = "MOTVOSAI"

            Case 3 ' FGCAURES ----------------------------------------------------->CAUSAS DE RESCISAO FGTS
                PL1.Titulo = "Rescisão: causas para FGTS "
                PL1.Sql = "FGCAURES"

            Case 4 ' RACAURES ----------------------------------------------------->CAUSAS DE RESCISAO RAIS
                PL1.Titulo = "Rescisão: causas para RAIS "
                PL1.Sql = "RACAURES"

            Case 5 ' CAGEDRES ----------------------------------------------------->CAUSAS DE RESCISAO CAGED
                PL1.Titulo = "Rescisão: causas para CAGED "
                PL1.Sql = "CAGEDRES"

            Case 6
                PL1.Sql = "TIPCONTR" '------------------------------------------->TIPOS DE CONTRATO
                PL1.Titulo = "Tipos de Contrato"

            Case 7, 8 ' LOTACOES
                PL1.Tipo = CRPLst80.crEnumTipoPickList.tpTable
                PL1.Titulo = "Lotações"
                PL1.Campo1 = "lotCodLotacao"
                PL1.Campo2 = "lotDenominacao"
                ' Lotações and areas (case 11) filter by P_EmpLotac, while cargos filter by
                ' P_EmpCargo.
                PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & P_EmpLotac _
                    & "' AND lotHabilitado=0"
                PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"

            Case 9, 10 ' CARGOS
                PL1.Tipo = CRPLst80.crEnumTipoPickList.tpTable
                PL1.Titulo = "Cargos"
                PL1.Campo1 = "CodCargo"
                PL1.Campo2 = "Denominacao"
                PL1.Sql = "CES_CARGO WHERE CodEmpresa='" & P_EmpCargo _
                    & "' AND Habilitado=0"

                ' When cargo codes are numeric, the code sort converts text to numbers in the
                ' dialect matching BDClasse (0 Val, 1 TO_NUMBER, 2–4 Cast, any other TO_NUMBER).
                ' Codes "2" and "10" then sort as 2, 10 instead of the text order "10", "2".
                If oModObj.CR_f76CodCargoNumerico() Then
                    If HSIS.BDClasse = 0 Then
                        PL1.SqlOrdCod = "ORDER BY Val(Codcargo) ASC"
                    ElseIf HSIS.BDClasse = 1 Then
                        PL1.SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
                    ElseIf HSIS.BDClasse = 2 _
                        Or HSIS.BDClasse = 3 _
                        Or HSIS.BDClasse = 4 Then
                        PL1.SqlOrdCod = "ORDER BY Cast(Codcargo as int) ASC"
                    Else
                        PL1.SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
                    End If
                Else
                    PL1.SqlOrdCod = "ORDER BY Codcargo ASC"
                End If
                PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"


            Case 11 ' 11/04/2006 Mudança da pasta para crase em 'AREAS'
                PL1.Tipo = CRPLst80.crEnumTipoPickList.tpTable
                PL1.Titulo = "Cadastro de Áreas"
                PL1.Campo1 = "CodArea"
                PL1.Campo2 = "Denominacao"
                PL1.Sql = "CAD_AREA Where CodEmpresa='" & P_EmpLotac & "'"


                PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
                PL1.SqlOrdCod = "ORDER BY CodArea ASC"

                '-------------------Inicio-------------TP12 - HOMOLOGNET----

            Case 12
                PL1.Titulo = "Tipo de Contrato TRCT/HomologNet "
                PL1.Sql = "TPCTTRCT"

                'TP12 - CAUSAS DE RESCISAO PARA MERCADO
            Case 13
                PL1.Titulo = "Rescisão: causas para HomologNet "
                PL1.Sql = "TPAFHNET"

            Case 14 ' ----------------------------------------------------->CAUSAS DE RESCISAO ESOCIAL
                PL1.Titulo = "Rescisão: causas para o eSocial "
                PL1.Sql = "TPRSESOC"

                '-------------------Fim---------------TP12 - HOMOLOGNET----
        End Select

        ' ATIVA A CONSULTA
        PL1.Ativa()

    End Sub
    Private Sub cmdPrograma_Click() Handles cmdPrograma.Click

        ' DEFINI큐O DE VARIμVEIS LOCAIS
        Dim pilha As New Stack(Of Integer)
        Dim iArqMsg As Int16 = 0
        Dim sArqMsg As String = ""
        Dim li As Int32 = 0 ' INDICA파 DE LEITURA NO ARQ. TEMPORΡIO
        Dim iMarcados As Int32 = 0
        Dim sLinha As String = "" ' LINHA LIDA

        Dim clsSemVinc As New o77SindicatoNew

        Dim ip As Int16, iq As Int16
        Dim fPercentualAtualizar As Single
        Dim iAtual As Integer
        Dim bExisteColaboradorSemAprovacao As Boolean
        bExisteColaboradorSemAprovacao = False

        ' Collects "registration - name" lines for marked employees who still have pending
        ' approvals. It is shown only when at least one such employee exists and at least one
        ' entry was marked.
        Dim oResumoSolicPendentes As CRResMgr80.CRGerenciadorResumos = New CRResMgr80.CRGerenciadorResumos

        oResumoSolicPendentes.CR_DirTemp = HSIS.DiretorioTemp
        oResumoSolicPendentes.CR_Formato = CRResMgr80.crEnumRESNomeArquivo.tpArqVolt
        oResumoSolicPendentes.CR_NomeArquivo = "ColabRescComAprovPend"
        oResumoSolicPendentes.CR_NroEstacao = HSIS.NroEstacao
        oResumoSolicPendentes.CR_Titulo = "Relação de colaboradores com aprovações de fluxo pendentes"
        oResumoSolicPendentes.CR_GravaTexto(HSIS.CodEmpresa & " - " & HSIS.NomeEmpresa)
        oResumoSolicPendentes.CR_GravaTexto("Arquivo: ColabRescComAprovPend")
        oResumoSolicPendentes.CR_GravaTexto("*---------------------------------------")
        oResumoSolicPendentes.CR_GravaTexto("Existem colaboradores selecionados para rescisão que possuem aprovações pendentes, conforme a lista abaixo! Acesse o cadastro de Níveis de aprovação e atualize para um novo aprovador.")
        oResumoSolicPendentes.CR_GravaTexto("*---------------------------------------")


        ' Errors go to ErrorHandler2, which reports and resumes at ErrorHandler. The progress bar,
        ' files and mouse pointer are then reset on both the normal and the error path.
        On Error GoTo ErrorHandler2

        ' Checks run in order and stop at the first missing field, so only one message is shown
        ' per click.
        SSTab1.Tab = 0

        ' DADOS PARA RESCISAO
        If txCausaResc.Text = "" Then
            oErr.CR_Msg(166, 16, "Crítica") ' FALTA A CAUSA DA RESCIS홒
            Exit Sub

        End If

        If txCausaFGTS.Text = "" Then
            oErr.CR_Msg(174, 16, "Crítica") ' CAUSA DA RESCIS홒
            ' PARA O FGTS ESTΡ VAZIO
            Exit Sub

        End If

        If txCausaRAIS.Text = "" Then
            oErr.CR_Msg(175, 16, "Crítica") ' CAUSA DA RESCIS홒
            ' PARA O R.A.I.S ESTΡ VAZIO
            Exit Sub

        End If

        If txCausaCAGED.Text = "" Then
            oErr.CR_Msg(161, 16, "Crítica") ' CAUSA DA RESCIS홒
            ' PARA O C.A.G.E.D ESTΡ VAZIO
            Exit Sub

        End If

        If txMotSaida.Text = "" Then
            VB6Methods.MsgBox6("Informe o motivo da saída!", MsgBoxStyle.Critical, "Crítica")
            Exit Sub

        End If

        '-------------------Inicio--------------TP12 - HOMOLOGNET----

        If txTipoContrTRCT.Text = "" Then
            VB6Methods.MsgBox6("Falta o tipo de contrato para o TRCT\HomologNet!", MsgBoxStyle.Critical, "Crítica")
            Exit Sub

        End If

        If txCausaHomologNet.Text = "" Then
            VB6Methods.MsgBox6("Falta a Causa de Rescisão para o HomologNet!", MsgBoxStyle.Critical, "Crítica")
            Exit Sub

        End If


        '-------------Inicio do Aviso Prévio SEPT/14--------------------
        If txESCausaESocial.Text = "" Then
            VB6Methods.MsgBox6("Falta a Causa de Rescisão para o eSocial!", MsgBoxStyle.Critical, "Crítica")
            Exit Sub

        End If

        'Tratamento para cálculo do aviso prévio

        If chkAvisoPrevio.Value = VBRUN.CheckBoxConstants.vbChecked Then

            'DIAS DE AVISO PRÉVIO
            If Not VB6Methods.IsNumeric6(txDias.Text) Then
                ' Notice days and start date are checked only when the notice box is checked. When
                ' it is off, the cleared boxes are accepted.
                oErr.CR_Msg(168, 16, "Crítica: Dias de Aviso")
                SSTab1.Tab = 1
                txDias.SetFocus()
                Exit Sub

            End If

            'DATA DO INÍCIO DO AVISO PRÉVIO
            ' CONTINUARμ IGUAL AO PADRμO ATUAL
            If Not VB6Methods.IsDate6(txDtIniAvi.FormattedText) Then
                ' Each date error switches to the tab holding that field before moving focus
                ' there.
                oErr.CR_Msg(22, 16, "Crítica")
                SSTab1.Tab = 2
                txDtIniAvi.SetFocus()
                Exit Sub
            End If

        End If

        ' DATA DA RESCISAO
        If Not VB6Methods.IsDate6(txDtResc.FormattedText) Then
            oErr.CR_Msg(22, 16, "Crítica")
            SSTab1.Tab = 2
            txDtResc.SetFocus()
            Exit Sub

        End If

        ' DATA DO PAGAMENTO
        If Not VB6Methods.IsDate6(txDtPagto.FormattedText) Then
            oErr.CR_Msg(22, 16, "Crítica")
            SSTab1.Tab = 2
            txDtPagto.SetFocus()
            Exit Sub

        End If

        ' DATA DO ESSOCIAL
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeESDtRecebAviso) <> "" Then
            If Not VB6Methods.IsDate6(txeESDtRecebAviso.FormattedText) Then
                oErr.CR_Msg(22, 16, "Crítica")
                SSTab1.Tab = 2
                txeESDtRecebAviso.SetFocus()
                Exit Sub

            End If
        End If

        ' DateDiff6 counts days from termination to payment. A negative count means payment comes
        ' before termination, and the user must confirm to go on.
        If VB6VariantMethods.DateDiff6("d", txDtResc.FormattedText, txDtPagto.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
            If VB6Methods.MsgBox6("A data de pagamento é anterior à data de rescisão! Você confirma?", vbQuestion + vbYesNo, "Aviso") <> vbYes Then
                SSTab1.Tab = 2
                txDtPagto.SetFocus()
                Exit Sub
            End If

        End If

        ' A termination on day 1 with payment on day 15 gives 14, which is over 10 and needs
        ' confirmation; exactly 10 passes silently.
        If VB6VariantMethods.DateDiff6("d", txDtResc.FormattedText, txDtPagto.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 10 Then
            If VB6Methods.MsgBox6("A data de pagamento é superior a 10 dias em relação à data de rescisão! Você confirma?", vbQuestion + vbYesNo, "Aviso") <> vbYes Then
                SSTab1.Tab = 2
                txDtPagto.SetFocus()
                Exit Sub
            End If

        End If

        SSTab1.Tab = 3

        'TP12-GRUPO DE PROCESSMANETO DO ARQUIVO.....
        If txIdProc.Text = "" Then
            ' The processing group id is required before any employee is processed.
            oErr.CR_Msg(24, 16, "Crítica")
            txIdProc.SetFocus()
            Exit Sub

        End If

        ' PALIATIVO >> VERIFICA SE EXISTE ALGUM ITEM  SELECIONADO NA LISTA
        ' CASO CONTRARIO AVISA AO USUARIO.
        If List1.ListCount = 0 Then
            ' Only counts entries, not marks; an empty marked set is caught after the loop through
            ' iMarcados.
            VB6Methods.MsgBox6("Nenhum Colaborador foi selecionado!", MsgBoxStyle.Critical, "Crítica")
            Exit Sub

        End If


        ' PERCENTUAL A ATUALIZAR
        fPercentualAtualizar = 100.0 / List1.ListCount
        iAtual = 0

        'Isto ativa a ampulheta

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' The log goes in the temp folder and is named per station; station 7 gives "RSC00007.LOG"
        ' from the "0000#" format. Output mode overwrites the previous log for that station.
        ArqMsg = -1 ' ARQUIVO INICIALMENTE FECHADO
        ArqMsg = VB6FileMethods.FreeFile6(0) ' OBTEM U- N첿ERO LIVRE
        sArqMsg = HSIS.DiretorioTemp & "RSC" & VB6Methods.Format6(HSIS.NroEstacao, "0000#", 0, 0) & ".LOG"

        ' ABRE O ARQUIVO PARA GRAVA츒
        VB6FileMethods.FileOpen6(ArqMsg, sArqMsg, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        VB6FileMethods.FilePrintLine6(ArqMsg, "Ocorrencias Programação Coletiva de Rescisões")
        VB6FileMethods.FilePrintLine6(ArqMsg, "*--------------------------------------------")
        ' FlagErro is cleared before the loop; after it, FlagErro decides whether the f76Resumo
        ' report opens.
        FlagErro = False

        CR_fSetProgresso("Inicializando...", 0, "", "", 0)

        ' li is 1-based, so every list access uses li - 1.
        For li = 1 To List1.ListCount
            ' MACRO
            If Not List1.Selected(li - 1) Then
                GoTo NextLI

            End If
            iMarcados = iMarcados + 1
            sLinha = List1.List(li - 1) ' LINHA DE LEITURA

            ' C첿IGO DA PESSOA
            ip = InStr(sLinha, "-")
            ' For "123 - JOAO  -  (Ativo)", ip = 5, so Val("123") gives 123.
            lNroMatric = Val(Trim(VB.Left(sLinha, ip - 1)))

            iq = InStr(ip + 1, sLinha, "-")
            ' Continuing that example, iq = 13 and Mid(line, 6, 6) gives " JOAO ", which Trim
            ' turns into "JOAO".
            sNomeColab = Trim(Mid(sLinha, ip + 1, iq - 1 - (ip + 1)))

            ' The code stored in ItemData by the selection becomes DT.lCodPess, used both by
            ' lfPresetDeRescisao and by the approval query below.
            DT.lCodPess = List1.ItemData(li - 1)
            ' When the preset returns False, the employee is not saved and not checked for
            ' approvals, but still counts toward progress.
            If Not lfPresetDeRescisao() Then
                GoTo NextLI
            End If

            SalvaProgr()
            ' Looks for approval rows where this person is the approver and no approval date is
            ' set; any such row adds the employee to the summary.
            Dim sSql As String = String.Format("select * from web_aprovacao_status where CodPessoaAprov = {0} and DataAprov is null", DT.lCodPess)
            Dim oRsAprov As Object = HSIS.BDConexao.Execute(sSql, , 0)
            If Not oRsAprov.EOF Then
                bExisteColaboradorSemAprovacao = True
                oResumoSolicPendentes.CR_GravaTexto(lNroMatric & " - " & sNomeColab)
            End If
            oRsAprov.Close()

' Reached by every entry, marked or skipped, so the bar reaches 100 on the last entry.
NextLI:
            iAtual = iAtual + 1
            CR_fSetProgresso("Procesando", 1, "Programação Coletiva de Rescisões...", "", CShort(iAtual * fPercentualAtualizar))
        Next li

        ' Finding no marks shows the message and then falls through to the cleanup under
        ' ErrorHandler, like every normal finish.
        If iMarcados = 0 Then
            VB6Methods.MsgBox6("Nenhum Colaborador foi selecionado!", MsgBoxStyle.Critical, "Crítica")
        ElseIf bExisteColaboradorSemAprovacao Then
            oResumoSolicPendentes.CR_ExibeResumo(True)

        End If

' Shared cleanup for normal and error paths: it resets progress, closes files, optionally shows
' the report, and restores the pointer.
ErrorHandler:

        CR_sResetProgresso()
        VB6FileMethods.FileClose6(iArqMsg) 'fecha todos os arquivos abertos
        ' ArqMsg is -1 only if the log was never opened, so the close is skipped then.
        If ArqMsg <> -1 Then
            VB6FileMethods.FileClose6(ArqMsg)
        End If

        ' Exibe o relatório
        If FlagErro Then
            ' Summary type 2 is set before f76Resumo is shown modally.
            F_REM.F_iTipoResumo = CInt(2)
            f76Resumo.Show(1, Nothing)

        End If

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

        ' TRATAMENTO DE ERRO DO PROGRAMA

ErrorHandler2:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Executa Seleção Coletiva")
        ' Resuming at ErrorHandler runs the same cleanup after the error is reported.
        Resume ErrorHandler

    End Sub


End Class
