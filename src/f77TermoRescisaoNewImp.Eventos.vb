' Event handlers for a form that collects filters and options for printing termination terms, plus
' two helpers: a truncation routine and a table scan. Form_Load connects the three helper objects
' to the database and sets option defaults from the module settings. It also counts the form as an
' active generation process, and Form_Unload undoes that count. cmdPLst_Click configures the
' shared pick list PL1 by index and opens it with an hourglass cursor. PL1_Change and
' PL1_TrapError receive the result under the same index, fill the matching fields and restore the
' cursor. The toolbar's IMPRIME button hands control to sImprime.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary.VB6Methods
Partial Friend Class f77TermoRescisaoNewImp
    Inherits VBLibrary.VB6Form

    Dim inscr_empr As String = ""
    ''' <summary>
    ''' Report code chosen through pick list 1 in PL1_Change, kept apart from the name shown in
    ''' txNmRel.
    ''' </summary>
    Dim semdCodRelat As String = ""
    Dim cod_ativ As String = ""

    ' Classes Utilitárias
    Private oEstCUs As New oEstrCmpUsr
    Private oTRH As New o77TermRescHeader
    Private oTRD As New o77TermRescDetalhe

    ''' <summary>
    ''' Form_Load replaces this instance with a new one before passing it to CR_s77SetRPreviewDim.
    ''' </summary>
    Dim Report1 As CRRelMgr80.CRGerenciadorRelatorios = New CRRelMgr80.CRGerenciadorRelatorios

    ' Variaveis de Trabalho
    Dim sTipoContrExp As String = ""
    ''' <summary>
    ''' Area code from pick list 5, while txArea shows only its denomination.
    ''' </summary>
    Dim sArea As String = ""

    'Required by the Windows Form Designer

    Function CR_fTrunca(ByRef pValor As Object, ByRef pNroCasas As Object) As Double
        ' With Resume Next, a failed conversion in the final assignment leaves wValor at 0, so the
        ' function returns 0 instead of raising.
        On Error Resume Next

        Dim wTamStr As Short
        Dim wnX As Short
        Dim wValor As Double
        Dim wTexto As String

        wTexto = VB.Trim(Str6(pValor))

        wValor = 0

        If wTexto = "" Then
            CR_fTrunca = wValor
            Exit Function
        End If

        wTamStr = Len6(wTexto)

        ' Scans from the right for the last comma or period; if neither is found, the loop ends
        ' with wnX at 0.
        For wnX = wTamStr To 1 Step -1
            If Mid(wTexto, wnX, 1) = "," Or Mid(wTexto, wnX, 1) = "." Then Exit For
        Next wnX

        If wnX = 0 Then
            wValor = pValor
        Else
            ' Keeps at most pNroCasas digits after the separator and drops the rest, so this
            ' truncates rather than rounds. For example, "12.3456" with 2 places gives wnX=3 and
            ' the text "12,34", which converts to 12.34 under a culture that uses a decimal comma.
            wValor = Mid(wTexto, 1, wnX - 1) & "," & VB.Mid(wTexto, wnX + 1, pNroCasas)
        End If

        CR_fTrunca = wValor

    End Function

    ''' <summary>
    ''' The row count is never used; walking the whole BANCO_AGENCIA table only spends time.
    ''' </summary>
    Private Sub sOcupaTempo()
        '+++
        ' Simula Ocupacao de Tempo
        '+++
        Dim wErro As Short
        Dim wSql As String = ""
        Dim wnCont As Short

        On Error GoTo Erro_Rotina

        wSql = "SELECT * FROM BANCO_AGENCIA"

        wSql = wSql & " ORDER BY bcoCodBancoAgencia"

        Dim bcoBancoAgencia As ADODB.Recordset
        bcoBancoAgencia = HSIS.BDConexao.Execute(wSql)

        Do While Not bcoBancoAgencia.EOF

            ' wnCont is a Short, so more than 32767 rows raises an overflow that goes to
            ' Erro_Rotina.
            wnCont = wnCont + 1

            bcoBancoAgencia.MoveNext()
        Loop

Erro_Ignora:
        ' Reached on both the normal path and the error path, so the recordset is closed either
        ' way.
        If Not bcoBancoAgencia Is Nothing Then bcoBancoAgencia.Close()
        bcoBancoAgencia = Nothing

        Exit Sub

Erro_Rotina:
        wErro = oErr.CR_TrataErros(VB.Err.Number, ErrorToString(), 0, "Rotina de Varredura")

        ' A handler result of 5 resumes after the failing statement; any other result skips to the
        ' cleanup.
        If wErro = 5 Then
            Resume Next
        Else
            Resume Erro_Ignora
        End If

    End Sub

    Private Sub chkImpRubrOriginais_Click() Handles chkImpRubrOriginais.Click

        Dim sOpcao As String = ""

        ' Printing the original rubrics cannot be combined with the other three options, so they
        ' are cleared and locked while this box is checked.
        If chkImpRubrOriginais.Value = System.Windows.Forms.CheckState.Checked Then
            chkImpRubAusentes.Value = CheckState.Unchecked
            chkImpRubAusentes.Enabled = False

            chkSepFormal.Value = CheckState.Unchecked
            chkSepFormal.Enabled = False

            chkModeloOficial.Value = CheckState.Unchecked
            chkModeloOficial.Enabled = False
        Else
            chkImpRubAusentes.Enabled = True
            chkSepFormal.Enabled = True
            chkModeloOficial.Enabled = True

            ' Unchecking restores the default for absent rubrics from module option 6/18, where
            ' "0" or blank means unchecked, the same rule that Form_Load applies.
            oFAD.CR_fGetOpcaoModulo(6, 18, sOpcao)

            If (Trim(sOpcao) = "0") Or (Trim(sOpcao) = "") Then
                chkImpRubAusentes.Value = CheckState.Unchecked
            Else
                chkImpRubAusentes.Value = CheckState.Checked
            End If

        End If

    End Sub

    Private Sub cmdPLst_Click(ByRef Index As Short)

        Dim sSQL As String = ""

        ' The hourglass is reset only in PL1_Change or PL1_TrapError, after the pick list answers.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)
        ' PL1 returns this index as Indice in PL1_Change, which uses it to route the selection to
        ' the right field.
        PL1.Indice = Index

        Select Case Index

            Case 0  ' Lotacao
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPL_Lotac
                PL1.Titulo = "Lotação"
                PL1.CodEmpresa = HSIS.CodEmpresa
                PL1.NroFilial = iNroFilial
                PL1.Restricao = oModObj.CR_TipoRestricao
                PL1.UserGrupo = HSIS.UsrNivel
                PL1.UserID = HSIS.UsrNome

            Case 1  ' Termos de Rescisão
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPL_Tabela
                PL1.Titulo = "Termos de Rescisão"
                PL1.Campo1 = "rldCodDetal"
                PL1.Campo2 = "rldDenominacao"
                PL1.Sql = "RELDOC_DETAL WHERE rldCodIdent='TERMRESC'"
                PL1.SqlOrdCod = "ORDER BY rldCodDetal ASC"
                PL1.SqlOrdAlfa = "ORDER BY rldDenominacao ASC"

            Case 2  ' Identificacao de Selecao
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPL_Tabela
                PL1.Titulo = "Identificação de Seleção"
                PL1.TituloCol2 = "Cód. Empresa"
                ' DISTINCT lists each selection id once, even when it covers several people.
                PL1.Campo1 = "DISTINCT rscIdSelecao"
                PL1.Campo2 = "mteCodEmpresa"
                sSQL = "SELECAO_RESCISAO, MATRICULA_EXTERNA "
                ' Single quotes are doubled so the company code stays a valid SQL string literal.
                sSQL = sSQL & " WHERE mteCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                sSQL = sSQL & " AND mteCandidato=0"
                sSQL = sSQL & " AND mteCodPessoa=rscCodPessoa"
                ' Only selections from the competence in PC_lCompetOrig are offered.
                sSQL = sSQL & " AND rscCompetRescisao=" & PC_lCompetOrig
                PL1.Sql = sSQL
                PL1.SqlOrdCod = "ORDER BY rscIdSelecao ASC"

            Case 3  ' GRPS
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPL_Tabela
                PL1.Titulo = "Grps"
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"
                PL1.Sql = "GPRS WHERE grpCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"

            Case 4  ' GRUPO DE RUBRICA
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPL_Tabela
                PL1.Titulo = "Grupos de Rubricas"
                PL1.Campo1 = "grpCodGrupo"
                PL1.Campo2 = "grpDenominacao"
                ' Rubric groups and areas are filtered by P_EmpRubrica and P_EmpLotac, not by
                ' HSIS.CodEmpresa.
                PL1.Sql = "GRUPO WHERE grpCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "'"
                PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"

            Case 5  ' AREA
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPL_Tabela
                PL1.Titulo = "Cadastro de Áreas"
                PL1.Campo1 = "CodArea"
                PL1.Campo2 = "Denominacao"
                PL1.Sql = "CAD_AREA Where CodEmpresa='" & Replace(P_EmpLotac, "'", "''") & "'"
                PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
                PL1.SqlOrdCod = "ORDER BY CodArea ASC"

        End Select

        PL1.Ativa()

    End Sub

    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro

        Dim iResp As Short

        iResp = oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)

    End Sub

    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

        DoEvents6()

        ' On success the chosen person is stored and the individual option (index 2) is enabled
        ' and selected.
        If Status Then
            lCodPessoa = CRMATR1.CR_oCodPessoa
            optOpc.Item(2).Enabled = True
            optOpc.Item(2).Value = True
        Else
            ' -1 marks that no person is selected. If the individual option was active, the choice
            ' falls back to option 0 so a disabled option is never left selected.
            lCodPessoa = -1
            optOpc.Item(2).Enabled = False
            If optOpc.Item(2).Value Then
                optOpc.Item(0).Value = True
            End If
        End If

    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        ' Errors raised inside sImprime are also caught and shown here.
        On Error GoTo Erro_Botoes

        Select Case Button.Key

            Case "SAI"
                Unload6(Me)

            Case "IMPRIME"
                sImprime()

        End Select

        Exit Sub

Erro_Botoes:
        Dim iResp As Short
        iResp = oErr.CR_ExibeErros(VB.Err.Number, VB.Err.Description, 16, "Operação", 0)

    End Sub

    Private Sub Form_Activate() Handles MyBase.Activate

        ' With no payroll type loaded, message 131 is shown and the form closes.
        If Len6(PC_sTpFolha) = 0 Then
            oErr.CR_Msg(131, 16, "Emissão da Folha de Pagamento")
            Unload6(Me)
        End If

    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        setaHelpContextID(Me)

        Dim sOpcao As String
        sOpcao = ""

        Me.Icon = FMDI.Icon
        Me.Top = 20.0F
        Me.Left = 50.0F

        ' Counts this form as an active generation process; Form_Unload decrements the counter.
        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo + 1

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        With oTRH
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
        End With

        With oTRD
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
        End With

        With oEstCUs
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
        End With

        Dim sCustomID As String
        ' Settings 1 to 4 select opAprRem index 0 to 3. Setting 5 leaves every option unselected
        ' except for custom IDs CST0002 and CST0027, which select index 0.
        If F_REM.F_Opcoes.TipoRemFinsRescisorios <> 5 Then
            opAprRem.Item(F_REM.F_Opcoes.TipoRemFinsRescisorios - 1).Value = True
        Else
            sCustomID = HSIS.CustomID
            If sCustomID = "CST0002" OrElse sCustomID = "CST0027" Then
                opAprRem.Item(0).Value = True
            End If
        End If

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios

        CR_s77SetRPreviewDim(Report1, Me.Caption)

        oModObj.CR_sCarregaFiliais(cbFilial, 2)

        txeDataInicio.Text = PC_dDtIniVig
        txeDataFinal.Text = PC_dDtFimVig

        ' Without predetermined rubrics, only the original rubrics can be printed, so that box is
        ' forced on and all four boxes are locked.
        If Not F_REM.F_Opcoes.TrctUtilizaRubPreDeter Then

            chkImpRubAusentes.Value = CheckState.Unchecked
            chkImpRubAusentes.Enabled = False

            chkSepFormal.Value = CheckState.Unchecked
            chkSepFormal.Enabled = False

            chkModeloOficial.Value = CheckState.Unchecked
            chkModeloOficial.Enabled = False

            chkImpRubrOriginais.Value = CheckState.Checked
            chkImpRubrOriginais.Enabled = False

        Else
            oFAD.CR_fGetOpcaoModulo(6, 18, sOpcao)

            If (Trim(sOpcao) = "0") Or (Trim(sOpcao) = "") Then
                chkImpRubAusentes.Value = CheckState.Unchecked
            Else
                chkImpRubAusentes.Value = CheckState.Checked
            End If

        End If

        ' Starts with no person selected, so the individual option depends on CRMATR1_Resposta.
        lCodPessoa = -1

        With MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crMATR_Pessoal
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crPessoa_Fisica
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crMATR_Todas
            .PermiteSelecao = True
            .TituloQuadro = "Emissão Individual"
        End With

        ' If the matriculation selector fails to start, the form closes right away.
        If Not CR_fStartMATRIC(CRMATR1) Then Unload6(Me)

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo - 1

    End Sub

    '  Atender a seleção do tipo de termo de rescisao
    '  Padrao - Empregando Template do Word
    Private Sub opTermResc_Click(ByRef Index As Short)

        ' Option 0 uses the default template, so the report pick list is disabled and the chosen
        ' name is cleared.
        If opTermResc.Item(0).Value Then
            cmdPLst.Item(1).Enabled = False
            txNmRel.Text = ""
        Else
            cmdPLst.Item(1).Enabled = True
        End If

    End Sub        '*** função suspensa em 18/08/2011

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        Select Case Indice

            Case 0  ' Lotacao
                txLotac.Text = PL1.Retorno1
                ' Several cases also select the optOpc filter that matches the field just filled;
                ' GRPS enables option 5 first.
                optOpc.Item(1).Value = True

            Case 1  ' Termos de Rescisão
                semdCodRelat = PL1.Retorno1
                txNmRel.Text = PL1.Retorno2

            Case 2  ' Identificacao de Selecao
                txIdProc.Text = PL1.Retorno1

            Case 3  ' GRPS
                txCodGRPS.Text = PL1.Retorno1
                optOpc.Item(5).Enabled = True
                optOpc.Item(5).Value = True

            Case 4  ' GRUPO DE RUBRICA
                ' Val returns 0 for non-numeric text, so an invalid code becomes group 0.
                wgCodGrupo = CShort(Val(PL1.Retorno1))
                txDenomGrupo.Text = PL1.Retorno2
                opGrupo.Item(1).Value = True

            Case 5  ' AREA
                optOpc.Item(3).Value = True
                sArea = PL1.Retorno1
                txArea.Text = PL1.Retorno2

        End Select

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        Dim iResp As Short
        iResp = oErr.CR_ExibeErros(CodErro, Descricao, 16, "Picklist", Tipo)

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        Me.InitializeComponent()
        Me.opGrupo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(Me.opGrupo_000, Me.opGrupo_001)
        Me.cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(Me.cmdPLst_004, Me.cmdPLst_002, Me.cmdPLst_005, Me.cmdPLst_003, Me.cmdPLst_000, Me.cmdPLst_001)
        Me.opAprRem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(Me.opAprRem_003, Me.opAprRem_000, Me.opAprRem_002, Me.opAprRem_001)
        Me.optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(Me.optOpc_003, Me.optOpc_005, Me.optOpc_000, Me.optOpc_001, Me.optOpc_002)
        Me.opTermResc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(Me.opTermResc_001, Me.opTermResc_000)
        Me.ObjectIsInitializing = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Finally makes sure the base Dispose runs even if disposing the components throws.
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
End Class
