' Builds an overtime report for one competence and one rubric group. It checks the form inputs,
' counts the matching payroll detail rows, and reads them ordered by company, branch, lotação,
' person and subgroup. For each person it sums scaled hours and values and saves one record
' through o76HrExtr, calling Exclui once per company before that company's records are saved. A
' report is then run with formulas taken from the form. The PL1 picklist fills the group, lotação
' subdivision and GPS fields that sImprime reads, and the option handlers enable or clear the
' dependent controls.
Imports VB = Microsoft.VisualBasic
Imports VB6 = VBLibrary.VB6Methods

Imports CRErro80
Imports CRLib80
Imports CRHstSal80.CRHstSalario


Partial Friend Class f76HorasExtras
    Inherits VBLibrary.VB6Form

    'VARIAVEIS PADRÃO
    Dim dsettrb As ADODB.Recordset

    ''' <summary>
    ''' Rubric group code chosen in picklist index 0; it is placed directly into the grrCodGrupo
    ''' filter of both queries, so it must be set before printing.
    ''' </summary>
    Dim vrCodGrupo As Short
    Dim k As Short
    Dim n As Short


    Dim Sql As String = ""
    Dim Linha As String = ""
    Dim Sqln As String = ""

    ''' <summary>
    ''' Lotação subdivision number returned by picklist index 1; sImprime passes it to CR_fNroPosLot
    ''' to get how many lotação characters to keep.
    ''' </summary>
    Dim nroPrm As Short
    ''' <summary>
    ''' Count of leading lotação code characters stored per person; it is 17 unless lotação grouping
    ''' with subdivision is selected.
    ''' </summary>
    Dim nroPoslot As Short

    Dim quebra As String = ""

    Dim lsDtCompet As String = ""
    Dim llCompetencia As Integer

    Dim iNroFilial As Short
    Dim sCodLotacao As String = ""
    Dim lCodPessoa As Integer
    Dim sCodCargo As String = ""
    Dim sTpPessoa As String = ""
    ''' <summary>
    ''' Shared writer for the per-person results; Form_Load gives it its connection and class, and
    ''' sImprime refills its properties for every saved person.
    ''' </summary>
    Dim o76HrExtr As New o76HorasExtras


    Dim SubDivisao As Short


    ''' <summary>
    ''' Replaced by a new instance in Form_Load, so report settings always start from that load.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    Private Sub sImprime()
        Dim liCodPessoaAnt As Object
        Dim nFatorProgresso As Object = Nothing
        Dim ns As Object = Nothing
        Dim mqtdhoras As Double
        Dim mvlrhoras As Double
        Dim ldValorReferencia As Double
        Dim nVlrPessoa As Integer

        Dim campos As String = ""

        ' Any runtime error jumps to L2, which shows the error, ends the progress bar and resumes
        ' at L1 so the recordset is still closed.
        On Error GoTo L2

        If Trim(CRBiblioteca.GetTextBoxValue(mskCompet)) = "" Then
            CR77Lib.oErr.CR_Msg(130, 16, "Crítica")
            mskCompet.SetFocus()
            Exit Sub
        End If

        lsDtCompet = CRBiblioteca.GetTextBoxValue(mskCompet)

        llCompetencia = CRBiblioteca.GetTextBoxValue(mskCompet)

        'VERIFICA O ANO
        If VB.Val(VB.Left(lsDtCompet, 4)) < 1900 Or VB.Val(VB.Left(lsDtCompet, 4)) > 9999 Then
            CR77Lib.oErr.CR_Msg(130, 16, "Crítica")
            mskCompet.SetFocus()
            Exit Sub
        End If

        'VERIFICA O MES
        If VB.Right(lsDtCompet, 2) < "01" Or VB.Right(lsDtCompet, 2) > "12" Then
            CR77Lib.oErr.CR_Msg(21, 16, "Crítica")
            mskCompet.SetFocus()
            Exit Sub
        End If

        If chkSubDivisao.Value = 1 Then
            If txSubDvLot.Text = "" Then
                CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
                cmdPLst(1).SetFocus()
                Exit Sub
            End If
        End If

        If Trim(txDenomGrupo.Text) = "" Then
            CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
            cmdPLst(0).SetFocus()
            Exit Sub
        End If

        'filtro por numero de colaboradores
        If opColab(1).Value = True Then
            If Trim(txNroColab.Text) = "" Then
                nVlrPessoa = 0
            Else
                If Not VB6.IsNumeric6(txNroColab.Text) Then
                    CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
                    Exit Sub
                End If

                nVlrPessoa = txNroColab.Text
            End If
        Else
            nVlrPessoa = 0
        End If

        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' Lotação codes are cut to a subdivision length only when lotação grouping and subdivision
        ' are both chosen; in every other case 17 characters are kept.
        If opEstrLot(2).Value = True Then

            If chkSubDivisao.Value = 1 Then
                nroPoslot = CR77Lib.oModObj.CR_fNroPosLot(nroPrm)
            Else
                nroPoslot = 17
            End If
        Else
            nroPoslot = 17

        End If

        With CR77Lib.oProgresso
            .CR_iAtivaGlobal = False
            .CR_iPermiteInterromper = False
            .CR_iTituloJanela = "Horas Extras, Faltas, ..."
            .CR_iTituloProcesso = "Processando..."
        End With

        'inicio do calculo de horas

        Sqln = " FROM"
        Sqln &= " FICHAFINANC_HEADER, FICHAFINANC_DETALHE, GRUPAMENTO_RUBRICA"
        Sqln &= " Where"
        Sqln &= " fihCodPessoa = finCodPessoa"

        Sqln &= " AND fihTipoFolha = finTipoFolha"

        Sqln &= " AND fihTipoFolhaSecund = finTipoFolhaSecund"

        Sqln &= " AND fihDataCompet = finDataCompet"

        Sqln &= " AND fihDtInicVigencia = finDtInicVigencia"

        Sqln &= " AND fihCaracFolha = finCaracFolha"

        Sqln &= " AND finCodigoRubrica = grrCodigoRubrica"

        ' Option 0 means every company; any other choice restricts rows to the current company,
        ' and the report selection below uses the same rule.
        If optAbrangencia(0).Value = False Then
            Sqln &= " AND fihCodEmpresa = '" & HSIS.CodEmpresa & "'"
        End If

        Sqln &= " AND fihDataCompet = " & CRBiblioteca.GetTextBoxValue(mskCompet)

        Sqln &= " AND grrCodGrupo = " & CStr(vrCodGrupo)

        ' The GPS filter applies only when the box is checked and a code is present; Val turns
        ' non-numeric text into 0.
        If chkGpsEsp.Value = 1 And Trim(txCodGRPS.Text) <> "" Then
            Sqln &= " AND fihCodGRPS =" & CStr(VB.Val(txCodGRPS.Text))
        End If

        '--------------------
        'SEGURANÇA DE APLICAÇÃO (VISÃO DO USUÁRIO)
        campos = CR77Lib.CR_GetSqlAplRestricao(HSIS.CodEmpresa, "fihNroFilial", "fihCodLotacao", CR77Lib.oModObj.CR_TipoRestricao)

        Sqln &= campos


        Sql = "SELECT Count(finCodPessoa) as Total"
        Sql &= Sqln


        '-------------------------

        dsettrb = HSIS.BDConexao.Execute(Sql)

        ' With no rows a message is shown and no report runs. Otherwise each row adds 100/Total to
        ' the progress; for example, 400 rows advance it 0.25 each and reach 100 on the last row.
        If dsettrb.Fields("Total").Value = 0 Then

            CR77Lib.oErr.CR_Msg(289, 16, "Crítica")

            'DESBLOQUEIA CRPROGRESSO
            CR77Lib.oProgresso.CR_Termina()

        Else
            'ATIVAÇÃO BARRA DE PROGRESSO
            '----------------------------------------------------------------
            nFatorProgresso = 100 / dsettrb.Fields("Total").Value

            Sql = "Select fihCodPessoa, fihCodEmpresa, fihNroFilial,"
            Sql &= " fihCodLotacao, fihCodCargo, fihTipoPessoa, "


            Sql &= " finValorReferencia, finValorMonetario, "
            Sql &= " grrCodSubGrupo, grrFatorMultipl, grrFatorDivisao"

            Sql &= Sqln

            ' The ordering is required: the inner loop groups consecutive rows by person, and
            ' company comes first so the company change check fires once per company.
            Sql &= " ORDER BY fihCodEmpresa, fihNroFilial, fihCodLotacao, fihCodPessoa, grrCodSubGrupo ASC"

            dsettrb.Close()
            dsettrb = HSIS.BDConexao.Execute(Sql)
            '------------------------------------------------------------------------------------

            ns = 0

            Do While dsettrb.EOF = False

                mqtdhoras = 0
                mvlrhoras = 0

                'repetição se os dados alterarem
                If liCodPessoaAnt <> dsettrb.Fields("fihCodEmpresa").Value Then

                    o76HrExtr.CodEmpresa = dsettrb.Fields("fihCodEmpresa").Value
                    o76HrExtr.Exclui()

                    liCodPessoaAnt = dsettrb.Fields("fihCodEmpresa").Value

                End If

                lCodPessoa = dsettrb.Fields("fihCodPessoa").Value
                ' Keeps only the first nroPoslot characters of the trimmed lotação code, so people
                ' are stored at the chosen lotação level.
                sCodLotacao = VB.Mid(Trim(dsettrb.Fields("fihCodLotacao").Value), 1, nroPoslot)
                iNroFilial = dsettrb.Fields("fihNroFilial").Value
                sCodCargo = dsettrb.Fields("fihCodCargo").Value
                sTpPessoa = dsettrb.Fields("fihTipoPessoa").Value

                ' Consumes every consecutive row for the current person. Branch, lotação, cargo
                ' and type are taken from that person's first row only.
                Do While lCodPessoa = dsettrb.Fields("fihCodPessoa").Value

                    ns += 1

                    CR77Lib.oProgresso.CR_SetProgresso("Horas Extras, Faltas, ...", ns * nFatorProgresso)

                    ' Subgroup 1 adds reference quantities to hours and subgroup 2 adds monetary
                    ' amounts to values, each times the multiplier and divided by the divisor.
                    ' Other subgroups only advance progress. Example: reference 10, multiplier 3,
                    ' divisor 2 gives 15.00 hours.
                    Select Case dsettrb.Fields("grrcodsubgrupo").Value
                        Case 1

                            ldValorReferencia = CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("finValorReferencia").Value) * _
                            CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("grrFatorMultipl").Value) / _
                            CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("grrFatorDivisao").Value)
                            ' Each term is rounded to two decimals by formatting and parsing it
                            ' back before it is added.
                            mqtdhoras += CDbl(VB6.Format6(ldValorReferencia, "##########,##0.00", 0, 0))
                        Case 2

                            ldValorReferencia = CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("finValorMonetario").Value) * _
                            CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("grrFatorMultipl").Value) / _
                            CR77Lib.oLib.CR_fFormataValor(dsettrb.Fields("grrFatorDivisao").Value)
                            mvlrhoras += CDbl(VB6.Format6(ldValorReferencia, "##########,##0.00", 0, 0))

                    End Select

                    dsettrb.MoveNext()
                    ' At end of data the inner loop stops, the last person is still saved, and
                    ' then the outer loop ends.
                    If dsettrb.EOF Then
                        Exit Do
                    End If

                Loop

                ' The threshold is checked against hours only. For example, with threshold 10 a
                ' person with 8 hours is skipped whatever their value total is.
                If nVlrPessoa = 0 Or mqtdhoras >= nVlrPessoa Then
                    With o76HrExtr
                        .CodEmpresa = liCodPessoaAnt
                        .Competencia = lsDtCompet
                        .CodPessoa = lCodPessoa
                        .NroFilial = iNroFilial
                        .CodLotacao = sCodLotacao
                        .CodCargo = sCodCargo
                        .TipoPessoa = sTpPessoa
                        .NroMatrExterno = 0
                        .QtdHoras = mqtdhoras
                        .VlrHoras = mvlrhoras

                        .Salva(1)
                        ' A return of 2 from Salva stops the whole run at L1, so no report is
                        ' produced for a partly written set.
                        If .Retorno = 2 Then
                            CR77Lib.oProgresso.CR_Termina()
                            GoTo L1
                        End If
                    End With
                End If

            Loop

            'DESBLOQUEIA CRPROGRESSO
            CR77Lib.oProgresso.CR_Termina()

            Call CR_s77SetRPreviewDim(Report1, "Horas Extras, Faltas, ...")
            Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

            ' The report uses the same company restriction as the queries, so it shows only the
            ' rows just written.
            If optAbrangencia(0).Value = False Then
                Report1.SelectionFormula = "{HORAS_EXTRAS.hexCodEmpresa} = '" & HSIS.CodEmpresa & "'"
            End If

            Report1.SetFormula("Competencia='" & mskCompet.Text & "'", 1)

            ' Quebra is 0, 1 or 2 for company, branch or lotação grouping. AgrupLotac and
            ' PaginaNova can only be 1 when lotação grouping is chosen.
            If opEstrLot(0).Value = True Then
                ' Ao selecionar Empresa
                Report1.SetFormula("Quebra = 0", 2)
                Report1.SetFormula("AgrupLotac = 0", 3)
                Report1.SetFormula("PaginaNova = 0", 4)

            ElseIf opEstrLot(1).Value = True Then
                ' Ao selecionar Filial
                Report1.SetFormula("Quebra = 1", 2)
                Report1.SetFormula("AgrupLotac = 0", 3)
                Report1.SetFormula("PaginaNova = 0", 4)
            ElseIf opEstrLot(2).Value = True Then
                ' Ao selecionar Lotação

                Report1.SetFormula("Quebra = 2", 2)

                If chkAgrupLotac.Value = 1 Then
                    Report1.SetFormula("AgrupLotac = 1", 3)
                Else
                    Report1.SetFormula("AgrupLotac = 0", 3)
                End If

                If chkPaginaNova.Value = 1 Then
                    Report1.SetFormula("PaginaNova = 1", 4)
                Else
                    Report1.SetFormula("PaginaNova = 0", 4)
                End If
            End If

            Report1.SetFormula("TituloRelatorio= '" & txDenomGrupo.Text & "'", 5)

            If chkGpsEsp.Value = 1 And Trim(txCodGRPS.Text) <> "" Then
                ' Single quotes in the GPS code and name are doubled so the formula string literal
                ' stays intact.
                Report1.SetFormula("NomeGPS= '" & "GPS: " & Replace(txCodGRPS.Text & "-" & lblGPS.Caption, "'", "''") & "'", 6)
            End If

            Report1.ReportFileName = CR_f76MontaNomeExterno("rrhrex", False, 0)
            If Report1.Action(1) = False Then
                CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical, "Impressão", 0)
            End If

        End If
' Cleanup reached by normal completion, a Salva abort and the error handler alike; it closes the
' recordset if one exists and restores the cursor.
L1:
        If Not dsettrb Is Nothing Then
            dsettrb.Close()
        End If
        dsettrb = Nothing

        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        Exit Sub
L2:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Impressão", 0)

        'DESBLOQUEIA CRPROGRESSO
        CR77Lib.oProgresso.CR_Termina()

        ' Returning to L1 releases the recordset even after an error.
        Resume L1

    End Sub


    ''' <summary>
    ''' Configures the shared picklist PL1 for the requested lookup. Indice carries the index back
    ''' so PL1_Change knows which fields to fill. Table and field names are given separately from
    ''' the ordering clauses.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)

        Dim Cod As Object


        PL1.Tipo = 0
        PL1.Indice = Index
        Select Case Index

            Case 0
                'GRUPO DE RUBRICAS
                PL1.Titulo = "Grupos de Rubricas"
                PL1.Campo1 = "grpCodGrupo"
                PL1.Campo2 = "grpDenominacao"
                PL1.Sql = "GRUPO"
                PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"

            Case 1

                'ESTRUTURA DE LOTACAO
                PL1.Titulo = "Estrutura Lotação"
                PL1.Campo1 = "eslLotacaoNroSeql"
                PL1.Campo2 = "eslLotacaoDenominacao"
                PL1.Sql = "ESTRUTURA_LOTACAO"

                PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
                PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"

            Case 2

                'CODIGO DA TABELA
                PL1.Titulo = "Tabelas"
                PL1.Campo1 = "tabCodTabela"
                PL1.Campo2 = "tabDenominacao"

                Cod = HSIS.CodEmpresa
                Sql = "TABELA_HEADER WHERE tabCodEmpresa='" & Cod & "'"
                PL1.Sql = Sql

                PL1.SqlOrdCod = "ORDER BY tabCodTabela ASC"

            Case 3

                'Codigos de GPS Patronal
                PL1.Tipo = 0
                PL1.Titulo = "Grps"
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"
                ' Only GPS codes of the current company that are enabled (flag 0 or null) are
                ' offered.
                PL1.Sql = "GPRS WHERE grpCodEmpresa='" & HSIS.CodEmpresa & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"

        End Select

        PL1.Ativa()

    End Sub

    ''' <summary>
    ''' Errors here are ignored, but sImprime traps its own errors through its handler.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        On Error Resume Next

        Select Case Button.Key

            Case "SAI"
                VB6.Unload6(Me)
                Exit Sub

            Case "IMPRIME"
                sImprime()

        End Select

    End Sub

    ''' <summary>
    ''' Connects the results writer before any print can run, starts with company grouping (so the
    ''' subdivision picklist is disabled), and allows the all-companies option only when the user
    ''' has no restriction.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        setaHelpContextID(Me)

        Me.Icon = FMDI.Icon

        SetaConexao(o76HrExtr.BDConexao)
        o76HrExtr.BDClasse = HSIS.BDClasse

        Me.CRTBAR1.CR_SetBarra("0000001")

        'DIMENSIONAMENTO DO FORMULARIO
        Me.Top = 50
        Me.Left = 50

        Me.lblGPS.Caption = ""

        opEstrLot(0).Value = True
        Me.cmdPLst(1).Enabled = False

        If CR77Lib.oSegMgr.CR_Restricao = 0 Then
            Me.optAbrangencia(0).Enabled = True
        Else
            Me.optAbrangencia(0).Enabled = False
        End If


        'CARREGA O OBJETO DE IMPRESSAO

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(Report1, "Horas Extras")


        ' Counts this generation process as active; Form_Unload decrements the same counter, so
        ' the two must stay paired.
        CR77Lib.I_ProcGeracaoAtivo += 1

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        CR77Lib.I_ProcGeracaoAtivo -= 1
    End Sub

    Private Sub mskCompet_GotFocus() Handles mskCompet.GotFocus
        ' The year/month mask is applied on focus; the validations in sImprime read the first four
        ' and last two characters of the value.
        mskCompet.Mask = "####\/##"

    End Sub

    ''' <summary>
    ''' Choosing option 0 (no threshold) clears and locks the count field, so sImprime sees it as
    ''' empty.
    ''' </summary>
    Private Sub opColab_Click(ByRef Index As Short)
        If Index = 0 Then
            txNroColab.Text = ""
            txNroColab.Enabled = False
        Else
            txNroColab.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' When Status is false (nothing chosen), only the subdivision lookup is reset; earlier group
    ''' and GPS selections remain. Every path restores the cursor set in cmdPLst_Click.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        Dim Cod As Object

        If Not Status Then
            If Indice = 1 Then
                nroPrm = 0
                txSubDvLot.Text = ""
                chkSubDivisao.Value = System.Windows.Forms.CheckState.Unchecked
            End If
        Else
            Select Case Indice
                Case 0
                    vrCodGrupo = PL1.Retorno1
                    txDenomGrupo.Text = PL1.Retorno2
                Case 1
                    ' Choosing a subdivision also checks the box that sImprime tests before using
                    ' nroPrm.
                    nroPrm = PL1.Retorno1
                    txSubDvLot.Text = PL1.Retorno2
                    chkSubDivisao.Value = 1

                Case 2
                    Cod = PL1.Retorno1
                Case 3
                    txCodGRPS.Text = PL1.Retorno1
                    lblGPS.Caption = PL1.Retorno2
                    chkGpsEsp.Value = 1

            End Select
        End If
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Restores the cursor after a picklist error, since PL1_Change will not run to do it.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, vbCritical, "Picklist")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Lotação controls are only meaningful for option 2. Other options clear and disable them so
    ''' stale values cannot reach the report formulas. With BDClasse above 2 the subdivision option
    ''' stays off.
    ''' </summary>
    Private Sub opEstrLot_Click(ByRef Index As Short)
        If Index <> 2 Then
            Me.cmdPLst(1).Enabled = False
            Me.txSubDvLot.Text = ""
            Me.chkSubDivisao.Value = System.Windows.Forms.CheckState.Unchecked
            Me.chkAgrupLotac.Value = System.Windows.Forms.CheckState.Unchecked
            Me.chkPaginaNova.Value = System.Windows.Forms.CheckState.Unchecked
            Me.chkSubDivisao.Enabled = False
            Me.chkAgrupLotac.Enabled = False
            Me.chkPaginaNova.Enabled = False
        Else
            Me.cmdPLst(1).Enabled = True
            Me.cmdPLst(1).SetFocus()
            If HSIS.BDClasse > 2 Then
                Me.chkSubDivisao.Value = System.Windows.Forms.CheckState.Unchecked
                Me.chkSubDivisao.Enabled = False
            Else
                Me.chkSubDivisao.Enabled = True

            End If
            Me.chkAgrupLotac.Enabled = True
            Me.chkPaginaNova.Enabled = True
            Me.chkPaginaNova.Value = System.Windows.Forms.CheckState.Checked

        End If
    End Sub

End Class
