' Shows and edits the entry lines of one person's financial record (ficha financeira) for the
' competence, sheet type and validity period held in the shared F_REM structure. Load, or a person
' picked in CRMATR1, runs fBuscaHeader, which sets F_FFHDR.FF_iModoOper to 0 when no header exists
' and 1 when it does; sMontaGrid then lists the entry lines. A click on a grid row copies it into
' the txRub/txRef/txVal fields; saving or deleting acts on oFFDet and rebuilds the grid. The
' header button fills F_FFHDR, opens the header dialog and saves oFFHdr. Decimal and ordering
' preferences are kept per user in the registry.
Imports VBLibrary.VB6Methods

Partial Class f76FichaFinancOcorrencia

    ''' <summary>
    ''' Shared by sMontaGrid and cmdExclui_Click, which each set every key field before calling
    ''' MontaSet or Exclui, so no earlier state carries over between calls.
    ''' </summary>
    Dim oFFDet As New oFichaFinDet 'objeto "ficha financeira, ocorrencia/movimento"
    ''' <summary>
    ''' Holds the header fBuscaHeader loaded; cmdDadosFunc_click copies it into F_FFHDR in copy mode
    ''' and later writes F_FFHDR back into it before saving.
    ''' </summary>
    Dim oFFHdr As New o76FichaFinHeader 'objeto "ficha financeira, header"
    Dim SqlG As String = ""
    'lfModoEdicao - identificar qual procedimento está sendo executado atualmente
    '0 - nao esta editando se refere ao Load
    '1 - nao esta editando
    '2 - inclusao de nova ocorrencia/movimento
    '3 - alteracao de ocorrencia/movimento
    Dim lfModoEdicao As Short

    ''' <summary>
    ''' True only while Form_Load applies the registry preferences, so the checkbox handlers skip
    ''' their grid rebuild and Form_Load builds the grid once at the end.
    ''' </summary>
    Private lfLoading As Boolean
    ''' <summary>
    ''' When nonzero, Form_Unload deletes the header that matches the current person, competence,
    ''' sheet and period.
    ''' </summary>
    Private ffTbVz As Short 'flag controladora da gravação temporaria Header/Movimento

    ''' <summary>
    ''' Number mask for the Reference and Value grid columns; chkDecimais_Click sets it before any
    ''' grid build.
    ''' </summary>
    Private FormatoFF As String = ""

    'Relatório - FICHA FINANCEIRA
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Nonzero holds the code of the base rubric picked in the grid; sMontaGrid then paints gray
    ''' every row that CR_f77VerifBase ties to it, and zero turns the shading off.
    ''' </summary>
    Private iCodRubBase As Short

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Prints this person's record by building a record-selection formula in the report engine's
    ''' {TABLE.field} syntax from the print-parameter globals and the current person, then running
    ''' the report. Action(1) returning 0 shows the report's own error, and the handler below maps
    ''' specific error numbers to fixed messages. The pointer is reset on both the normal and the
    ''' error path.
    ''' </summary>
    Private Sub sImprime()
        Dim SqlS As String = ""

        On Error GoTo TrataErro

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' A new manager is built for every print, so formulas and selection from an earlier print
        ' never carry over.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios

        Call CR_s77SetRPreviewDim(Report1, Me.Caption)

        'Conecta report ao DB
        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        'Seta Parametros basicos de fomatação
        SqlS = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "' AND "

        'Tipos e rubricas, pode filtrar por empresa
        SqlS = SqlS & "{TIPOFOLHA.tflCodEmpresa} in ['" & CR77Lib.P_EmpTpFolha & "', '']"
        ' Each company filter also accepts an empty company code, so rows shared across companies
        ' still match.
        SqlS = SqlS & " and {RUBRICA.rubCodEmpresa} in ['" & CR77Lib.P_EmpRubrica & "', '']"

        'Competencia
        SqlS = SqlS & " and {FICHAFINANC_HEADER.fihDataCompet} =" & CR77Lib.PC_lCompetencia
        'Tipo de Folha recebido pela tela de parametros
        SqlS = SqlS & " and {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & CR77Lib.PC_sTpFolha & "'"

        'Condiçã para data de inicio de vigencia, nem todo lugar pode usar "="
        If CR77Lib.PC_iFolhaComplem = 4 Then
            ' Dates are passed as Date(year,month,day) built from the parts of the value, so the
            ' formula does not depend on how dates are formatted as text.
            SqlS = SqlS & " and {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(" & Year(PC_dDtIniVig) & "," & Month(PC_dDtIniVig) & "," & DateAndTime.Day(PC_dDtIniVig) & ")"
        Else
            ' For any other PC_iFolhaComplem value, a header whose start date falls on or after
            ' the parameter date matches.
            SqlS = SqlS & " and {FICHAFINANC_HEADER.fihDtInicVigencia} >= Date(" & Year(PC_dDtIniVig) & "," & Month(PC_dDtIniVig) & "," & DateAndTime.Day(PC_dDtIniVig) & ")"
        End If

        'fihCaracFolha
        SqlS = SqlS & " and {FICHAFINANC_HEADER.fihCaracFolha} = " & CR77Lib.PC_iFolhaComplem

        'Filtrando pela empresa
        SqlS = SqlS & " AND (IsNull({CES_CARGO.CodEmpresa}) OR {CES_CARGO.CodEmpresa} in ['" & CR77Lib.P_EmpCargo & "', ''])"
        SqlS = SqlS & " AND {LOTACAO.lotCodEmpresa} in ['" & CR77Lib.P_EmpLotac & "', '']"

        'Filtro por matricula /código da pessoa
        SqlS = SqlS & " AND {FICHAFINANC_HEADER.fihCodPessoa} =" & F_REM.F_finCodPessoa


        ' When PC_iTipoFlCalc is 2 no upper limit is put on the end date; in every other case the
        ' header must end on or before PC_dDtFimVig.
        If CR77Lib.PC_iTipoFlCalc <> 2 Then
            'fim vigencia
            SqlS = SqlS & " AND {FICHAFINANC_HEADER.fihDtFimVigencia} <= Date(" & Year(PC_dDtFimVig) & "," & Month(PC_dDtFimVig) & "," & DateAndTime.Day(PC_dDtFimVig) & ")"
        End If

        Report1.SelectionFormula = SqlS

        ' The indices 0 to 2 are formula slots; the values are wrapped in quotes as report text,
        ' apart from ImpIndiv, which goes in as the number 1.
        Report1.SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 0)
        Report1.SetFormula("DtCompetAux= '" & CR77Lib.PC_lCompetencia & "'", 1)
        Report1.SetFormula("ImpIndiv= 1", 2)
        Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrflrg", False, 0)
        If Report1.Action(1) = 0 Then
            oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical, "Impressão", 0)
        End If


        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
' Known print error codes get dedicated message ids and every other code goes to the generic
' handler, after which the pointer is restored.
TrataErro:
        Select Case Err.Number
            Case 20504
                oErr.CR_Msg(218, 64, "Impressão")
            Case 20506
                oErr.CR_Msg(216, 64, "Impressão")
            Case 20510
                oErr.CR_Msg(217, 64, "Impressão")
            Case 20515
                oErr.CR_Msg(219, 64, "Impressão")
            Case 20533
                oErr.CR_TrataErros(Err.Number, ErrorToString(), vbOKOnly, "Impressão")
            Case Else
                oErr.CR_TrataErros(Err.Number, ErrorToString(), vbOKOnly, "Impressão")
        End Select
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Writes the column titles into fixed row 0 by moving the current cell. The fifth column
    ''' (Fin.) is titled only when F_TipoRateioProjeto is nonzero, which matches the 6-column layout
    ''' Form_Load builds in that case.
    ''' </summary>
    Private Sub sMontaCabec()
        Grid1.Row = 0

        Grid1.Col = 0
        Grid1.Text = "Rub"

        Grid1.Col = 1
        Grid1.Text = "TN"

        Grid1.Col = 2
        Grid1.Text = "Nome"

        Grid1.Col = 3
        Grid1.Text = "Referência"

        Grid1.Col = 4
        Grid1.Text = "Valor"

        If F_REM.F_TipoRateioProjeto <> 0 Then
            Grid1.Col = 5
            Grid1.Text = "Fin."
        End If

        Grid1.DataGridView.ColumnHeadersDefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Grid1.DataGridView.DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    End Sub

    ''' <summary>
    ''' Checked gives two decimals and unchecked gives four. The raw checkbox value goes to the
    ''' per-user registry under Opcoes\DecimaisFF, where Form_Load reads it back, and the change is
    ''' audited. The grid is rebuilt so the values show in the new mask, except during Form_Load.
    ''' </summary>
    Private Sub chkDecimais_Click() Handles chkDecimais.Click
        Dim lDum As String = ""

        If chkDecimais.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            chkDecimais.Caption = "Usar duas casas decimais"
            FormatoFF = "#,##0.00"
        Else
            chkDecimais.Caption = "Usar quatro casas decimais"
            FormatoFF = "#,##0.0000"
        End If

        ' Lets pending UI events run before the registry write and audit call.
        DoEvents6()
        lDum = chkDecimais.Value
        With CR77Lib.oRegistry
            .CR_HKEY = CRRegMgr80.crEnumTipoHKEY.crHKCU
            .CR_PermanentKey = "SOFTWARE"
            .CR_SubKey = "Mitadex\" & CR77LibLogin.HSIS.VERSAO
            Call .CR_GravaValor("Opcoes", "DecimaisFF", lDum)
        End With

        oAudit.CR_Registra("Alterado o nro. casas decimais Ficha Financ: " & FormatoFF)

        If Not lfLoading Then
            sMontaGrid()
        End If

    End Sub

    ''' <summary>
    ''' Stores the order choice as "0" or "1" under Opcoes\OrdemRubrFF; sMontaGrid maps unchecked to
    ''' TipoOrdem 9 and checked to TipoOrdem 0.
    ''' </summary>
    Private Sub chkTpOrdem_Click() Handles chkTpOrdem.Click
        DoEvents6()
        With CR77Lib.oRegistry
            .CR_HKEY = CRRegMgr80.crEnumTipoHKEY.crHKCU
            .CR_PermanentKey = "SOFTWARE"
            .CR_SubKey = "Mitadex\" & CR77LibLogin.HSIS.VERSAO
            Call .CR_GravaValor("Opcoes", "OrdemRubrFF", CStr(chkTpOrdem.Value))
        End With

        oAudit.CR_Registra("Alterado ordem exibição das rubricas na Ficha Financ: " & If(chkTpOrdem.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked, "Rubrica Geral", "Tipo/Rubrica"))

        If Not lfLoading Then
            sMontaGrid()
        End If
    End Sub

    ''' <summary>
    ''' Fills F_FFHDR, opens the header dialog modally and, when it is confirmed, saves oFFHdr and
    ''' reloads it. FF_iGeraHdr chooses the source: 2 copies the loaded header, 0 pulls current
    ''' registration data, and 1 starts blank. The user is asked only when no header exists
    ''' (FF_iModoOper 0); otherwise the value stays 2. The save block is reached by GoTo, and its
    ''' return point is pushed on loopSaidaStack.
    ''' </summary>
    Private Sub cmdDadosFunc_click() Handles cmdDadosFunc.Click
        'Guarda os pontos de retorno da gravação do cabeçalho
        Dim loopSaidaStack As New System.Collections.Generic.Stack(Of Integer)

        ' errLast records the stage for the error handler: 2 while saving and 0 otherwise, which
        ' picks the caption shown with the error.
        On Error GoTo DadosAtuaisFFErr

        Dim errLast As Short = 0
        'indica a etapa em que ocorreu o erro
        Dim sMsgStage As String = ""
        ' complemento da mensagem para identificar onde ocorreu o erro
        Dim oHorario As New o76CargaHoraria

        'reinicia a variavel
        F_FFHDR.FF_iGeraHdr = 2

        'trata a variavel modoOper para não permitir gerar um novo header sempre que estiver no modo de inclusão
        If F_FFHDR.FF_iModoOper = 0 Then
            If oErr.CR_Msg(339, vbYesNo + vbQuestion, "Cabeçalho da Ficha Financeira") = vbYes Then
                F_FFHDR.FF_iGeraHdr = 0
            Else
                F_FFHDR.FF_iGeraHdr = 1
            End If
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' Person, registration number and period are set for all three modes; in copy mode the
        ' registration number is then replaced by the header's NroMatrExterno.
        F_FFHDR.FF_lNroMatr = I_lNroMatricula
        F_FFHDR.FF_lCodPessoa = F_REM.F_finCodPessoa ' D_CodPessoa
        F_FFHDR.FF_dDtIniVig = F_REM.F_dDtIniVig
        F_FFHDR.FF_dDtFimVig = F_REM.F_dDtFimVig

        'Geração de Header a partir de um atual, pegando todas as informações da estrutura atual
        If F_FFHDR.FF_iGeraHdr = 2 Then

            With oFFHdr
                F_FFHDR.FF_lNroReg = .NroRegistro
                F_FFHDR.FF_sCdLotac = .CodLotacao
                F_FFHDR.FF_sCodEmpresa = .CodEmpresa
                F_FFHDR.FF_iNroFilial = .NroFilial
                F_FFHDR.FF_lNroMatr = .NroMatrExterno
                F_FFHDR.FF_sCodCargo = .CodCargo
                ' Fills F_REM.F_IC from the position code so the header dialog has the matching
                ' table information.
                Call CR_f76GetInfoCargo(F_FFHDR.FF_sCodCargo, F_REM.F_IC)

                ' The salary classification is always reset to 0 here, whatever the loaded header
                ' held.
                F_FFHDR.FF_iTpEnqSal = 0
                F_FFHDR.FF_sCodClasse = .CodClasse
                F_FFHDR.FF_nHsFisicas = .HorasFisicas
                F_FFHDR.FF_nHsDia = .HorasDia

                F_FFHDR.FF_iDepSF = .DepSalFamilia
                F_FFHDR.FF_iDepIR = .DepIRRF

                F_FFHDR.FF_sCodHorario = .CodHorario
                F_FFHDR.FF_iMultiContr = .MultiContrato
                F_FFHDR.FF_lNroMltContr = .NroMltContr
                F_FFHDR.FF_iNivel = .Nivel
                F_FFHDR.FF_cSalario = .Salario
                F_FFHDR.FF_sTpSalario = .TipoSalario
                F_FFHDR.FF_sCodreceb = .CodRecebimento
                F_FFHDR.FF_sCodMObra = .CodMaoObra
                F_FFHDR.FF_iCodGRPS = .CodGRPS
                F_FFHDR.FF_sCodSindic = .CodSindicato
                F_FFHDR.FF_sCodSindicProf = .CodSindCategProf
                F_FFHDR.FF_sNomeColab = .NomeExtenso
                F_FFHDR.FF_dDataIniATS = .DataInicioATS
                F_FFHDR.FF_sTpBenef = .TipoBeneficiario
                F_FFHDR.FF_dDataPagto = .DataPagto
                F_FFHDR.FF_sCodTime = .CodTime
                F_FFHDR.FF_sUltSituacao = .UltSituacao
                F_FFHDR.FF_iESIndMV = .ESIndMV
                F_FFHDR.FF_iESIndSimples = .ESIndSimples
                F_FFHDR.FF_iESGrauExp = .ESGrauExp
                F_FFHDR.FF_sESCodCateg = .ESCodCateg

                F_FFHDR.FF_sCodEmpresaOrig = .CodEmpresaOrig
                F_FFHDR.FF_iNroFilialOrig = .NroFilialOrig
                F_FFHDR.FF_sCdLotacOrig = .CodLotacaoOrig
                F_FFHDR.FF_iCodGpsOrig = .CodGpsOrig
                F_FFHDR.FF_sESCodCategOrig = .ESCodCategOrig
                F_FFHDR.FF_sCodCargoOrig = .CodCargoOrig
                F_FFHDR.FF_lNroMatrOrig = .NroMatrExternoOrig
                F_FFHDR.FF_iESIndMVOrig = .ESIndMVOrig
                F_FFHDR.FF_iESIndSimplesOrig = .ESIndSimplesOrig
                F_FFHDR.FF_iESGrauExpOrig = .ESGrauExpOrig
                F_FFHDR.FF_dDtInicVigenciaOrig = .DtInicVigenciaOrig
                F_FFHDR.FF_iESremunSuc = .ESremunSuc
            End With

            'Geração de Header cabecalho editável puxando do cadastro, para permitir serem alterados todas as informações
        ElseIf F_FFHDR.FF_iGeraHdr = 0 Then 'Geração de Informações Funcionais via rotinas padrão

            'carrega rotina padrão de busca de estrutura funcional
            With oFFHdr
                'zera registro
                .BuscaDadosCadastro(CR77LibLogin.HSIS.CodEmpresa, F_REM.F_finCodPessoa)

                ' Retorno 1 means no registration was found and is reported; Retorno 2 leaves
                ' silently. Both skip the dialog and the save.
                If .Retorno = 1 Then
                    MsgBox6("Dados cadastrais não encontrados!", vbCritical, "Cabeçalho")
                    GoTo SaidaDadosAtuais
                ElseIf .Retorno = 2 Then
                    GoTo SaidaDadosAtuais
                End If

                F_FFHDR.FF_sCodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                F_FFHDR.FF_lNroReg = .NroRegistro
                F_FFHDR.FF_sCdLotac = .CodLotacao
                F_FFHDR.FF_iNroFilial = .NroFilial
                F_FFHDR.FF_sCodCargo = .CodCargo

                Call CR_f76GetInfoCargo(F_FFHDR.FF_sCodCargo, F_REM.F_IC)

                F_FFHDR.FF_iTpEnqSal = 0
                F_FFHDR.FF_iNivel = .Nivel
                F_FFHDR.FF_cSalario = .Salario
                F_FFHDR.FF_sCdTabSal = .CodTabSal
                F_FFHDR.FF_dDtVigTbSal = .DtVigTabSal
                F_FFHDR.FF_sCodClasse = .CodClasse
                F_FFHDR.FF_sCodHorario = .CodHorario

                With oHorario
                    ' Hours are set only when the schedule code is found; otherwise FF_nHsFisicas
                    ' and FF_nHsDia keep their earlier values.
                    If .CR_Busca(CR77LibLogin.HSIS.BDConexao, F_FFHDR.FF_sCodHorario) Then
                        F_FFHDR.FF_nHsFisicas = .CR_QHMensal
                        F_FFHDR.FF_nHsDia = .CR_QHDiaria
                    End If
                End With

                ' Dependant counts are worked out again as of the period's end date, in both the
                ' registration mode and the blank mode.
                Call F_sGetNroDepTrib(F_REM.F_finCodPessoa, F_FFHDR.FF_dDtFimVig, F_REM.F_DP)
                F_FFHDR.FF_iDepSF = F_REM.F_DP.NroSF
                F_FFHDR.FF_iDepIR = F_REM.F_DP.NroIR

                F_FFHDR.FF_iMultiContr = .MultiContrato
                F_FFHDR.FF_lNroMltContr = .NroMltContr
                F_FFHDR.FF_sTpSalario = .TipoSalario

                F_FFHDR.FF_sCodreceb = .CodRecebimento
                F_FFHDR.FF_sCodMObra = .CodMaoObra
                F_FFHDR.FF_iCodGRPS = .CodGRPS
                F_FFHDR.FF_sCodSindic = .CodSindicato
                ' The professional category union code comes from a separate per-person lookup,
                ' not from oFFHdr.
                F_FFHDR.FF_sCodSindicProf = oModObj.CR_f76GetCodSindicatoCategProf(F_REM.F_finCodPessoa)
                F_FFHDR.FF_sNomeColab = .NomeExtenso
                F_FFHDR.FF_dDataIniATS = .DataInicioATS
                F_FFHDR.FF_sTpBenef = .TipoBeneficiario
                F_FFHDR.FF_dDataPagto = .DataPagto
                F_FFHDR.FF_sCodTime = .CodTime
                F_FFHDR.FF_sUltSituacao = .UltSituacao
                F_FFHDR.FF_iESIndMV = .ESIndMV
                F_FFHDR.FF_iESIndSimples = .ESIndSimples
                F_FFHDR.FF_iESGrauExp = .ESGrauExp
                F_FFHDR.FF_sESCodCateg = .ESCodCateg
                ' Every "Orig" field is cleared, so a header built from registration data never
                ' keeps origin data from a header loaded before.
                F_FFHDR.FF_sCodEmpresaOrig = ""
                F_FFHDR.FF_iNroFilialOrig = 0
                F_FFHDR.FF_sCdLotacOrig = ""
                F_FFHDR.FF_iCodGpsOrig = 0
                F_FFHDR.FF_sESCodCategOrig = ""
                F_FFHDR.FF_sCodCargoOrig = ""
                F_FFHDR.FF_lNroMatrOrig = 0
                F_FFHDR.FF_iESIndMVOrig = 0
                F_FFHDR.FF_iESIndSimplesOrig = 0
                F_FFHDR.FF_iESGrauExpOrig = 0
                F_FFHDR.FF_dDtInicVigenciaOrig = ""
                F_FFHDR.FF_iESremunSuc = 0
            End With
        Else
            ' Blank mode keeps only the company, the dependant counts and the name shown on the
            ' status bar; every other field is zeroed or emptied for the user to fill in.
            F_FFHDR.FF_sCodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            F_FFHDR.FF_iNroFilial = 0
            F_FFHDR.FF_lNroReg = 0
            F_FFHDR.FF_sCdLotac = ""
            F_FFHDR.FF_sCodCargo = ""

            F_FFHDR.FF_iTpEnqSal = 0
            F_REM.F_IC.tabela = ""
            F_REM.F_IC.Vigencia = ""

            F_FFHDR.FF_sCodClasse = ""
            F_FFHDR.FF_nHsFisicas = 0
            F_FFHDR.FF_nHsDia = 0

            Call F_sGetNroDepTrib(F_REM.F_finCodPessoa, F_FFHDR.FF_dDtFimVig, F_REM.F_DP)
            F_FFHDR.FF_iDepSF = F_REM.F_DP.NroSF
            F_FFHDR.FF_iDepIR = F_REM.F_DP.NroIR

            F_FFHDR.FF_sCodHorario = ""
            F_FFHDR.FF_iMultiContr = 0
            F_FFHDR.FF_lNroMltContr = 0
            F_FFHDR.FF_iNivel = 0
            F_FFHDR.FF_cSalario = 0
            F_FFHDR.FF_sTpSalario = ""

            F_FFHDR.FF_sCodreceb = ""
            F_FFHDR.FF_sCodMObra = ""
            F_FFHDR.FF_iCodGRPS = 0
            F_FFHDR.FF_sCodSindic = ""
            F_FFHDR.FF_sCodSindicProf = ""
            F_FFHDR.FF_sNomeColab = Me.stBar_Panel2.Text

            F_FFHDR.FF_dDataIniATS = ""
            F_FFHDR.FF_sTpBenef = ""
            F_FFHDR.FF_dDataPagto = ""
            F_FFHDR.FF_sCodTime = ""
            F_FFHDR.FF_sUltSituacao = ""
            F_FFHDR.FF_iESIndMV = 0
            F_FFHDR.FF_iESIndSimples = 0
            F_FFHDR.FF_iESGrauExp = 0
            F_FFHDR.FF_sESCodCateg = ""

            F_FFHDR.FF_sCodEmpresaOrig = ""
            F_FFHDR.FF_iNroFilialOrig = 0
            F_FFHDR.FF_sCdLotacOrig = ""
            F_FFHDR.FF_iCodGpsOrig = 0
            F_FFHDR.FF_sESCodCategOrig = ""
            F_FFHDR.FF_sCodCargoOrig = ""
            F_FFHDR.FF_lNroMatrOrig = 0
            F_FFHDR.FF_iESIndMVOrig = 0
            F_FFHDR.FF_iESIndSimplesOrig = 0
            F_FFHDR.FF_iESGrauExpOrig = 0
            F_FFHDR.FF_iESremunSuc = 0
            F_FFHDR.FF_dDtInicVigenciaOrig = ""

        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        ' Modal dialog; on return FF_iRetorno tells whether the user confirmed.
        f76FichaFinancCabec.Show(1, Nothing)

        DoEvents6()

        If F_FFHDR.FF_iRetorno Then

            stBar_Panel5.Text = F_FFHDR.FF_dDataPagto

            oAudit.CR_Registra("Manut. do Header da Ficha Financ. da matrícula: " & I_lNroMatricula)

            ' Records that control must come back to RetornoGravaHeader after the save block
            ' finishes.
            loopSaidaStack.Push(1)
            GoTo GravaHeader
        Else
            GoTo SaidaDadosAtuais
        End If

' Reloading resets FF_iModoOper to 1 once the saved header is found, so later saves of entry lines
' are allowed.
RetornoGravaHeader:
        'Recarrega o cabeçalho gravado
        fBuscaHeader()

SaidaDadosAtuais:
        oHorario = Nothing
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

' Reports the error under the stage caption and resumes at the common exit, which restores the
' pointer.
DadosAtuaisFFErr:
        Select Case errLast
            Case 0
                sMsgStage = "Cabeçalho da Ficha"
            Case 1
                sMsgStage = "Geração de Dados Atuais"
            Case 2
                sMsgStage = "Gravação do Cabeçalho"
        End Select

        oErr.CR_TrataErros(Err.Number, ErrorToString(), vbOKOnly, sMsgStage)

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Resume SaidaDadosAtuais
        Resume

' Reached only by GoTo. Copies F_FFHDR plus the sheet key from F_REM into oFFHdr. The table code
' and its validity date are always saved empty, and the type code is cut to 2 characters.
GravaHeader:
        'Grava o cabeçalho da ficha financeira
        errLast = 2
        With oFFHdr
            .CodPessoa = F_REM.F_finCodPessoa
            .DataCompet = F_REM.F_lCompetencia
            .TipoFolha = F_REM.F_sTpFolApr
            .TipoFolhaSecund = F_REM.F_sTpFolha
            .DtInicVigencia = F_FFHDR.FF_dDtIniVig
            .CaracFolha = F_REM.F_iFolhaComplem
            .DtFimVigencia = F_FFHDR.FF_dDtFimVig
            .CodEmpresa = F_FFHDR.FF_sCodEmpresa
            .NroFilial = F_FFHDR.FF_iNroFilial
            .NroMatrExterno = F_FFHDR.FF_lNroMatr
            .NroRegistro = F_FFHDR.FF_lNroReg
            .CodLotacao = F_FFHDR.FF_sCdLotac
            .TipoPessoa = Strings.Left(F_FFHDR.FF_sTpPessoa, 2)
            .CodAgrupMatr = F_FFHDR.FF_sCdAgrMatr
            .CodTabSal = ""
            .DtVigTabSal = ""
            .CodCargo = F_FFHDR.FF_sCodCargo
            .CodClasse = F_FFHDR.FF_sCodClasse
            .Nivel = F_FFHDR.FF_iNivel
            ' Hours are truncated to 2 decimals and hours per day and salary to 4; for example
            ' 7.33339 hours per day is saved as 7.3333.
            .HorasFisicas = oLib.CR_fTrunca(F_FFHDR.FF_nHsFisicas, 2)
            .HorasDia = oLib.CR_fTrunca(F_FFHDR.FF_nHsDia, 4)
            .DepSalFamilia = F_FFHDR.FF_iDepSF
            .DepIRRF = F_FFHDR.FF_iDepIR
            .CodHorario = F_FFHDR.FF_sCodHorario
            .MultiContrato = F_FFHDR.FF_iMultiContr
            .NroMltContr = F_FFHDR.FF_lNroMltContr
            .Salario = oLib.CR_fTrunca(F_FFHDR.FF_cSalario, 4)
            .TipoSalario = F_FFHDR.FF_sTpSalario
            .CodRecebimento = F_FFHDR.FF_sCodreceb
            .CodMaoObra = F_FFHDR.FF_sCodMObra
            .CodGRPS = F_FFHDR.FF_iCodGRPS
            .CodSindicato = F_FFHDR.FF_sCodSindic
            .CodSindCategProf = F_FFHDR.FF_sCodSindicProf
            .NomeExtenso = F_FFHDR.FF_sNomeColab
            .DataInicioATS = F_FFHDR.FF_dDataIniATS
            .TipoBeneficiario = F_FFHDR.FF_sTpBenef
            .DataPagto = F_FFHDR.FF_dDataPagto
            ' The team code is kept only when project apportionment is on; otherwise it is saved
            ' empty.
            If F_REM.F_TipoRateioProjeto <> 0 Then
                .CodTime = F_FFHDR.FF_sCodTime
            Else
                .CodTime = ""
            End If
            .UltSituacao = F_FFHDR.FF_sUltSituacao
            .ESIndMV = F_FFHDR.FF_iESIndMV
            .ESIndSimples = F_FFHDR.FF_iESIndSimples
            .ESCodCateg = F_FFHDR.FF_sESCodCateg
            .ESGrauExp = F_FFHDR.FF_iESGrauExp
            .CodEmpresaOrig = F_FFHDR.FF_sCodEmpresaOrig
            .NroFilialOrig = F_FFHDR.FF_iNroFilialOrig
            .CodLotacaoOrig = F_FFHDR.FF_sCdLotacOrig
            .CodGpsOrig = F_FFHDR.FF_iCodGpsOrig
            .ESCodCategOrig = F_FFHDR.FF_sESCodCategOrig
            .CodCargoOrig = F_FFHDR.FF_sCodCargoOrig
            .NroMatrExternoOrig = F_FFHDR.FF_lNroMatrOrig
            .ESIndMVOrig = F_FFHDR.FF_iESIndMVOrig
            .ESIndSimplesOrig = F_FFHDR.FF_iESIndSimplesOrig
            .ESGrauExpOrig = F_FFHDR.FF_iESGrauExpOrig
            .ESremunSuc = F_FFHDR.FF_iESremunSuc
            .DtInicVigenciaOrig = F_FFHDR.FF_dDtInicVigenciaOrig

            ' Salva(1) is used when no header existed (FF_iModoOper 0) and Salva(2) when one was
            ' loaded.
            If F_FFHDR.FF_iModoOper = 0 Then
                .Salva(1)
            Else
                .Salva(2)
            End If
        End With
        errLast = 0

        ' An empty stack means the save block was entered with no return point, which raises an
        ' error and lands in the handler.
        If loopSaidaStack.Count = 0 Then Err.Raise(3)
        Select Case loopSaidaStack.Pop()
            Case 1
                GoTo RetornoGravaHeader
        End Select
    End Sub

    ''' <summary>
    ''' Deletes the entry line for the rubric in txRub after a privilege check and a confirmation.
    ''' When PC_iTipoFlCalc is 2, a dialog first chooses the validity start date for that rubric,
    ''' and code 0 from it cancels. After a successful delete the action is audited and the grid
    ''' rebuilt. Every path that reaches TrataSaida, a declined confirmation included, clears the
    ''' edit fields and turns the delete button off again.
    ''' </summary>
    Private Sub cmdExclui_Click() Handles cmdExclui.Click
        Dim ldPLDataIni As Object

        'Confere parar próxima linha se ha acesso para exclusão
        If CR_f76ChecaUsrPriv(F_REM.F_ffnUsrPriv, CRSegMgr80.crEnumPrivilegios.cr_ExclAcesso, 0) = False Then Exit Sub

        On Error GoTo TrataErro

        If oErr.CR_Msg(12, 292, "Exclusão de Ocorrência") <> MsgBoxResult.Yes Then GoTo TrataSaida 'nao exclui
        ldPLDataIni = F_REM.F_dDtIniVig
        'Especifico para PL neste caso o picklist já usa a data de inicio de vigencia especifica daquela rubrica
        If PC_iTipoFlCalc = 2 Then
            F_REM.F_dPLDataIni = ldPLDataIni
            f76ConfExclRub.Show(1, Nothing)
            DoEvents6()

            If F_REM.P_CodRetorno = 0 Then
                Exit Sub
            End If

            ldPLDataIni = F_REM.F_dPLDataIni
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        'Exclui detalhe movimento
        With oFFDet
            .CodPessoa = F_REM.F_finCodPessoa
            .DataCompet = F_REM.F_lCompetencia
            .TipoFolhaSecund = F_REM.F_sTpFolha
            .CaracFolha = F_REM.F_iFolhaComplem
            .DtInicVigencia = ldPLDataIni
            ' CShort raises on text that is not numeric, and the handler below then reports it.
            .CodigoRubrica = CShort(txRub.Text)
            .Exclui()

            ' The grid is rebuilt only on Retorno 0; a failed delete leaves the grid as it was.
            If .Retorno = 0 Then
                oAudit.CR_Registra("Ficha Financeira/Exclui/Mov. da Matrícula:" & I_lNroMatricula & " (Rubr.:" & txRub.Text & ")")
                'chama rotina principal de grid para remover do grid
                Call sMontaGrid()
            End If

        End With

TrataSaida:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        cmdExclui.Enabled = False
        txRub.Text = ""
        txRef.Text = Format6(0.0, "#,##0.0000", 0, 0)
        txVal.Text = Format6(0.0, "Fixed", 0, 0)
        txRub.SetFocus()

        Exit Sub
TrataErro:
        Call oErr.CR_TrataErros(Err.Number, ErrorToString(), vbOKOnly, "Exclusão")

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Resume TrataSaida
    End Sub

    ''' <summary>
    ''' Checks write privilege, a numeric nonzero rubric code, that the rubric has a name for the
    ''' company, and that a header exists (FF_iModoOper not 0), then saves the line. The save step
    ''' itself adds no check on txRef or txVal; both fields are only reformatted by their own key
    ''' and focus handlers.
    ''' </summary>
    Private Sub cmdGrava_Click() Handles cmdGrava.Click

        'Confere com o RH o o usuário e em relação ao acesso de gravação, de inclusão e de alteração
        If CR_f76ChecaUsrPriv(F_REM.F_ffnUsrPriv, CRSegMgr80.crEnumPrivilegios.cr_GravAcesso, 0) = False Then Exit Sub

        'verificação de seguranca
        If IsNumeric6(txRub.Text) = False Or Val(txRub.Text) = 0 Then
            oErr.CR_Msg(47, 16, "Crítica")
            txRub.SetFocus()
            Exit Sub
        End If

        'Busca a rubrica para ver se existe
        If oModObj.CR_fGetRubNome(CR77Lib.P_EmpRubrica, CShort(txRub.Text)) = "" Then
            oErr.CR_Msg(93, 16, "Crítica")
            txRub.SetFocus()
            Exit Sub
        End If

        'verifica se esta em modo de inclussao, entao nao permite gerar este movimento sem o cabecalho
        If F_FFHDR.FF_iModoOper = 0 Then
            oErr.CR_Msg(338, 64, "Inclusão de Ocorrência")
            Exit Sub
        End If

        ' Resume Next makes the grid rebuild and field reset run even when the save raises, so the
        ' screen always shows what is stored.
        On Error Resume Next ' para garantir tudo o que está adiante será feito (recalcula e exibe)
        Call sGravaLanc()
        Call sMontaGrid()
        cmdExclui.Enabled = False
        txRub.Text = ""
        txRef.Text = Format6(0.0, "#,##0.0000", 0, 0)
        txVal.Text = Format6(0.0, "Fixed", 0, 0)

        Me.chkProcMovIntFin.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked

        txRub.SetFocus()
    End Sub

    ''' <summary>
    ''' Loads the header for the current person, competence, sheet and period. It returns 1 and sets
    ''' FF_iModoOper to 1 when found, returns 0 and sets FF_iModoOper to 0 after a notice when
    ''' absent (Retorno 1), and returns -1 for any other Retorno. Callers unload the form on -1.
    ''' </summary>
    Private Function fBuscaHeader() As Short
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        With oFFHdr
            'zera registro
            .CodPessoa = F_REM.F_finCodPessoa
            .DataCompet = F_REM.F_lCompetencia
            .TipoFolhaSecund = F_REM.F_sTpFolha
            .CaracFolha = F_REM.F_iFolhaComplem
            .DtInicVigencia = F_REM.F_dDtIniVig
            .DtFimVigencia = F_REM.F_dDtFimVig

            'busca qual tipo de registro
            .TipoInterno = PC_iTipoFlCalc

            .MontaSet()

            If .Retorno = 1 Then
                oErr.CR_Msg(341, 64, "Ficha Financeira")
                F_FFHDR.FF_iModoOper = 0 'novo registro
                fBuscaHeader = 0
            ElseIf .Retorno = 0 Then
                ' A missing pay date shows as empty text.
                stBar_Panel6.Text = If(.DataPagto, "")
                fBuscaHeader = 1
                F_FFHDR.FF_iModoOper = 1
            Else
                fBuscaHeader = -1
            End If

        End With

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Function

    ''' <summary>
    ''' Sets up PL1 to list the company's rubrics, enabled ones only (rubHabilitada 0 or null),
    ''' sorted by code or by name. The hourglass set here is put back by PL1_Change or
    ''' PL1_TrapError.
    ''' </summary>
    Private Sub cmdPlist_Click() Handles cmdPlist.Click
        Dim SqlS As String = ""

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickRubList 'Rubricas
        PL1.Titulo = "Rubricas"
        PL1.TituloCol1 = "Código"
        PL1.TituloCol2 = "Tipo"
        PL1.TituloCol3 = "Denominação"
        PL1.Campo1 = "rubCodigoRubrica"
        PL1.Campo2 = "rubTipo"
        PL1.Campo3 = "rubDenominacao"

        SqlS = "RUBRICA WHERE rubCodEmpresa='" & P_EmpRubrica & "'"
        SqlS = SqlS & " AND (rubHabilitada=0 or rubHabilitada is Null)"

        PL1.Sql = SqlS

        PL1.SqlOrdCod = "ORDER BY rubCodigoRubrica ASC"
        PL1.SqlOrdAlfa = "ORDER BY rubDenominacao ASC"

        PL1.Ativa()

    End Sub

    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        oErr.CR_ExibeErros(CodErro, Descricao, vbCritical, "Seleção de Matrícula", Tipo)
    End Sub

    ''' <summary>
    ''' On a confirmed pick, stores the chosen person in the shared globals and status bar, resets
    ''' the default person type to "*", then reloads the header and grid, or unloads the form when
    ''' the header lookup returns -1. Without a pick, the default becomes the person-type list for
    ''' the sheet followed by "*".
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        Dim lDumS As String = ""

        DoEvents6()

        If Status Then
            With CRMATR1
                F_REM.F_finCodPessoa = .CR_oCodPessoa
                I_lNroMatricula = .CR_oMatricula
                I_sNomePessoa = .CR_oNomePessoa

                F_FFHDR.FF_iNroFilial = .CR_oNroFilial 'global que identifica a filial daquela matricula
                F_FFHDR.FF_sCdAgrMatr = .CR_oCodAgrupMatr
                F_FFHDR.FF_iCadNorRed = .CR_oTpPessoaCadastro

                PC_sTipoPessoa = .CR_oTpPessoaCodigo

                F_FFHDR.FF_sTpPessoa = .CR_oTpPessoaCodigo
                CRMATR1.CR_iTpPessoaDefault = "*"

                stBar_Panel1.Text = CStr(I_lNroMatricula)
                stBar_Panel2.Text = I_sNomePessoa
                stBar_Panel3.Text = Format6(F_FFHDR.FF_iNroFilial, "000#", 0, 0)

                'Carrega dados do Header com todas as informações necessárias   
                If fBuscaHeader() < 0 Then 'Busca ficha financeira header
                    Unload6(Me)
                Else
                    sMontaGrid()
                End If
            End With
        Else
            lDumS = F_fBuscaListaTpPessFol(PC_sTpFolApr)
            CRMATR1.CR_iTpPessoaDefault = lDumS & "*"
        End If
    End Sub

    ''' <summary>
    ''' Resume Next makes an error in printing or unloading end quietly instead of surfacing from
    ''' the toolbar event.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error Resume Next

        Select Case Button.Key

            Case "SAI"
                Unload6(Me)
            Case "IMPRIME"
                Call sImprime()
        End Select
    End Sub

    ''' <summary>
    ''' Sets up the form: matricula selector, the connections for PL1 and the two data objects, grid
    ''' layout and status bar. It then loads the header, unloading on -1, and applies the registry
    ''' preferences with lfLoading set. Resume Next means a failing step, such as a registry value
    ''' that does not convert, does not stop the rest of the setup.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)

        On Error Resume Next

        Dim lDumS As String = ""

        CRTBAR1.CR_SetBarra("0000001")

        'Permita que a barra de status acompanhe o tamanho do formulário
        stBar_Control.Width = Me.Width / 15 - 1

        'estabelece icone 
        Me.Icon = FMDI.Icon

        'posiciona tela
        Me.Top = 45
        Me.Left = 45
        Me.Width = 9455.0
        Me.Height = 9330.0

        'Exibe primeira matrícula qualquer que esteja cadastrada
        'usando o Picklist especial para matrículas
        'definição de MATRIC
        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crFuncionario
            .Pessoa = CRSelMat80.crEnumTipoPessoa.fisica
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crTodas
            .PermiteSelecao = True
            .TituloQuadro = "Próxima Matrícula"
            CRLibMatric.CR_fStartMATRIC(CRMATR1)
        End With
        'PL1 quando for fazer a exibição do DBValue, deve ser apontado para a conexão do PL1 ao banco
        ' uma vez que o PL1 manipula uma tabela temporário
        With PL1
            .DBClasse = CR77LibLogin.HSIS.BDClasse
            SetaConexao(.DBConexao) 'notar que o DBConexao fica em outro formulário
        End With

        ' With the sheet closed the whole edit frame is disabled; Grid1_Click also refuses to
        ' select rows then.
        If PC_fFolhaFechada Then
            frEdicao.Enabled = False
        Else
            frEdicao.Enabled = True
        End If

        With oFFDet
            SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            .TipoRateioProjeto = F_REM.F_TipoRateioProjeto
        End With

        With oFFHdr
            SetaConexao(.BDConexao)
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .TipoRateioProjeto = F_REM.F_TipoRateioProjeto
        End With

        'Objeto para relatório 
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios

        Call CR_s77SetRPreviewDim(Report1, Me.Caption)

        'Matricula Atual
        'exibe o primeiro registro selecionado
        stBar_Panel1.Text = CStr(I_lNroMatricula)
        'Exibe o nome da Pessoa
        stBar_Panel2.Text = I_sNomePessoa
        'Filial
        stBar_Panel3.Text = Format6(F_FFHDR.FF_iNroFilial, "000#", 0, 0)


        'Formatação para exibição de ocorrências da Ficha
        'define Altura das linhas - 230
        Grid1.Rows = (Grid1.Height / 230) + 1

        ' Both layouts add up to the same width: 720+380+4000+1850+1850 = 8800 for five columns,
        ' and with the sixth column of 500 the name column shrinks to 3500 so the total stays
        ' 8800.
        If F_REM.F_TipoRateioProjeto = 0 Then

            Grid1.Cols = 5
            Grid1.set_FixedAlignment(0, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            Grid1.set_FixedAlignment(1, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            Grid1.set_FixedAlignment(2, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            Grid1.set_FixedAlignment(3, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            Grid1.set_FixedAlignment(4, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)

            Grid1.set_ColWidth(0, 720)
            Grid1.set_ColWidth(1, 380)
            Grid1.set_ColWidth(2, 4000)
            Grid1.set_ColWidth(3, 1850)
            Grid1.set_ColWidth(4, 1850)


            'FrEdicao CheckBox Projeto Desativado
            chkProcMovIntFin.Visible = False

        Else
            Grid1.Cols = 6
            Grid1.set_FixedAlignment(0, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            Grid1.set_FixedAlignment(1, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            Grid1.set_FixedAlignment(2, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            Grid1.set_FixedAlignment(3, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            Grid1.set_FixedAlignment(4, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            Grid1.set_FixedAlignment(5, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)

            Grid1.set_ColWidth(0, 720)
            Grid1.set_ColWidth(1, 380)
            Grid1.set_ColWidth(2, 3500)
            Grid1.set_ColWidth(3, 1850)
            Grid1.set_ColWidth(4, 1850)
            Grid1.set_ColWidth(5, 500)

            'FrEdicao CheckBox Projeto Ativado
            chkProcMovIntFin.Visible = True

        End If

        'mostra informações de mes e competencia
        stBar_Panel4.Text = F_REM.F_dDtIniVig
        stBar_Panel5.Text = F_REM.F_dDtFimVig

        DoEvents6()

        'Carrega dados do Header com todas as informações necessárias   
        If fBuscaHeader() < 0 Then 'Busca ficha financeira header
            Unload6(Me)
            Exit Sub
        End If

        txRef.Text = Format6(0.0, "0.0000", 0, 0)
        txVal.Text = Format6(0.0, "Fixed", 0, 0)

        DoEvents6()

        ' lfLoading stops the grid rebuild inside the preference handlers; sMontaGrid runs once
        ' when the block is done.
        lfLoading = True
        With CR77Lib.oRegistry

            .CR_HKEY = CRRegMgr80.crEnumTipoHKEY.crHKCU
            .CR_PermanentKey = "SOFTWARE"
            .CR_SubKey = "Mitadex\" & CR77LibLogin.HSIS.VERSAO
            lDumS = .CR_LeValor("Opcoes", "DecimaisFF")
        End With

        chkDecimais.Value = CShort(lDumS)
        ' Called directly so that FormatoFF is set before the first grid build.
        Call chkDecimais_Click()

        With CR77Lib.oRegistry

            .CR_HKEY = CRRegMgr80.crEnumTipoHKEY.crHKCU
            .CR_PermanentKey = "SOFTWARE"
            .CR_SubKey = "Mitadex\" & CR77LibLogin.HSIS.VERSAO
            lDumS = .CR_LeValor("Opcoes", "OrdemRubrFF")
        End With

        ' An empty value or 1 means ordered by type/rubric (checked); any other value, for example
        ' "0", means rubric order alone.
        If Trim(lDumS) = "" Then
            chkTpOrdem.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
        ElseIf Val(lDumS) = 1 Then
            chkTpOrdem.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
        Else
            chkTpOrdem.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        End If

        lfLoading = False

        Call sMontaGrid() 'garante o preenchimento

        Me.Show(0, Nothing)
    End Sub

    Private Sub Form_Resize() Handles MyBase.Resize
    End Sub

    ''' <summary>
    ''' Resume Next keeps a failed header delete from stopping the unload.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        'excluir o header se estiver pendente e voltar ao estado original da folha
        If ffTbVz Then
            With oFFHdr
                'zera registro
                .CodPessoa = F_REM.F_finCodPessoa
                .DataCompet = F_REM.F_lCompetencia
                .TipoFolhaSecund = F_REM.F_sTpFolha
                .CaracFolha = F_REM.F_iFolhaComplem
                .DtInicVigencia = F_REM.F_dDtIniVig
                .DtFimVigencia = F_REM.F_dDtFimVig
                'busca qual tipo de registro
                .TipoInterno = PC_iTipoFlCalc
                .Exclui()
            End With
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Clears the grid and fills it with the entry lines for the current key, using the order
    ''' chosen in chkTpOrdem and the mask in FormatoFF. The record set is walked twice: once to
    ''' count rows, then again from a fresh MontaSet to fill them. The validity period in F_REM is
    ''' replaced by the first line's period, and the status bar shows it at the end. With no lines
    ''' only the headers stay.
    ''' </summary>
    Private Sub sMontaGrid()
        On Error GoTo TrataErro

        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        'Zera grid
        Grid1.Clear()

        'Exibe cabecalho do grid1
        sMontaCabec()

        DoEvents6()

        Dim liNr As Short
        Dim x As Integer
        Dim iMobra As Short

        With oFFDet
            'Busca Informações do Movimento
            .CodPessoa = F_REM.F_finCodPessoa
            .DataCompet = F_REM.F_lCompetencia
            .TipoFolhaSecund = F_REM.F_sTpFolha
            .CaracFolha = F_REM.F_iFolhaComplem
            .DtInicVigencia = F_REM.F_dDtIniVig
            .DtFimVigencia = F_REM.F_dDtFimVig
            .TipoInterno = PC_iTipoFlCalc

            'Define ordem de busca 
            If chkTpOrdem.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
                .TipoOrdem = 9
            Else
                .TipoOrdem = 0
            End If

            .MontaSet()
            ' A nonzero Retorno right after MontaSet means no lines are stored.
            If .Retorno Then
                'Não há movimento salvo
            Else

                Grid1.Redraw = False

                'Conta Nr de linhas  
                x = 0
                Do While .Retorno = 0
                    x = x + 1
                    .LeProximo()
                Loop

                ' Rows is set to 1 to drop old content, then to the count plus 20 spare rows; for
                ' example 7 lines give 28 rows.
                Grid1.Rows = 1
                Grid1.Rows = x + 21

                ' MontaSet is called again because the counting loop read the set to its end; the
                ' key fields are set once more before it.
                .DtInicVigencia = F_REM.F_dDtIniVig
                .DtFimVigencia = F_REM.F_dDtFimVig
                .TipoInterno = PC_iTipoFlCalc
                .MontaSet()

                'liNr vai marcar quantas linhas foram utilizadas

                liNr = 1

                If .Retorno = 0 Then
                    F_REM.F_dDtIniVig = .DtInicVigencia
                    F_REM.F_dDtFimVig = .DtFimVigencia
                End If

                Do While .Retorno = 0
                    'posiciona linha a ser utilizada
                    Grid1.Row = liNr

                    'verifica se é rubrica base, para pintar de cinza
                    If iCodRubBase Then
                        If CR77Lib.oModObj.CR_f77VerifBase(CR77Lib.P_EmpRubrica, iCodRubBase, .CodigoRubrica) Then
                            iMobra = 1
                        Else
                            iMobra = 0
                        End If
                    Else
                        iMobra = 0
                    End If

                    Grid1.set_TextMatrix(liNr, 0, CStr(.CodigoRubrica))

                    Grid1.set_ColAlignment(0, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter)
                    Grid1.DataGridView.Columns(0).DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleRight
                    If iMobra = 1 Then
                        Grid1.Col = 0
                        Grid1.CellBackColor = System.Drawing.Color.Gray
                    End If

                    ' Column 1 joins the type and composition codes; Grid1_Click reads its first
                    ' character to spot a base rubric.
                    Grid1.set_TextMatrix(liNr, 1, .Tipo & .Composicao)

                    Grid1.DataGridView.Columns(1).DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
                    If iMobra = 1 Then
                        Grid1.Col = 1
                        Grid1.CellBackColor = System.Drawing.Color.Gray
                    End If


                    Grid1.set_TextMatrix(liNr, 2, .Denominacao)
                    Grid1.DataGridView.Columns(2).DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
                    If iMobra = 1 Then
                        Grid1.Col = 2
                        Grid1.CellBackColor = System.Drawing.Color.Gray
                    End If

                    Grid1.set_TextMatrix(liNr, 3, Format6(.ValorReferencia, FormatoFF, 0, 0))
                    Grid1.DataGridView.Columns(3).DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleRight
                    If iMobra = 1 Then
                        Grid1.Col = 3
                        Grid1.CellBackColor = System.Drawing.Color.Gray
                    End If

                    Grid1.set_TextMatrix(liNr, 4, Format6(.ValorMonetario, FormatoFF, 0, 0))
                    Grid1.DataGridView.Columns(4).DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleRight
                    If iMobra = 1 Then
                        Grid1.Col = 4
                        Grid1.CellBackColor = System.Drawing.Color.Gray
                    End If

                    '	TRATAMENTO ESPECIFICO
                    'Mostrando valores destacados da rubrica
                    If F_REM.F_TipoRateioProjeto <> 0 Then
                        If .ProcMovIntFin = 1 Then
                            Grid1.set_TextMatrix(liNr, 5, "S")
                        Else
                            Grid1.set_TextMatrix(liNr, 5, "")
                        End If


                        Grid1.DataGridView.Columns(5).DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
                        If iMobra = 1 Then
                            Grid1.Col = 5
                            Grid1.CellBackColor = System.Drawing.Color.Gray
                        End If
                    End If

                    'próxima linha do grid
                    liNr = liNr + 1
                    'Próximo registro
                    .LeProximo()
                Loop

                Grid1.Redraw = True
            End If
        End With

        'mostra informações de mes e competencia
        stBar_Panel4.Text = F_REM.F_dDtIniVig
        stBar_Panel5.Text = F_REM.F_dDtFimVig

        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        Exit Sub
' If the error dialog returns Ignore, the run goes on at the next statement; any other answer ends
' the build with the pointer restored.
TrataErro:
        Select Case oErr.CR_TrataErros(Err.Number, ErrorToString(), vbOKOnly, "Exibição da Tela")
            Case MsgBoxResult.Ignore
                Resume Next
        End Select
        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Copies the clicked row into the edit fields and turns the delete button on, unless column 0
    ''' is empty (fields reset) or the sheet is closed (refused). A type code starting with "B"
    ''' makes that row's rubric the base rubric, rebuilds the grid so its related rows are gray and
    ''' reselects the row; any other type clears the base rubric. Focus then moves to the save
    ''' button.
    ''' </summary>
    Private Sub Grid1_Click() Handles Grid1.Click
        'Exibe linha selecionada nos campos: Rubrica, Referência e Valor

        Dim iMobra As Short = 0

        Grid1.Col = 0
        If Grid1.Text = "" Then ' Se não há conteúdo na coluna 0, não há linha para edição
            cmdExclui.Enabled = False
            'Zera campos
            Grid1.HighLight = 0
            txRub.Text = ""
            txRef.Text = Format6(0.0, "#,##0.0000", 0, 0)
            txVal.Text = Format6(0.0, "Fixed", 0, 0)
            Exit Sub
        End If

        'Se a folha está fechada não permite edição
        If PC_fFolhaFechada Then
            oErr.CR_Msg(462, vbCritical, "Ficha Financeira")
            Exit Sub
        End If

        'Ativa botão de exclusão
        cmdExclui.Enabled = True

        'quando é movimento, não permite alteração de código da rubrica e TN
        'dispara ação de gravação, como se fosse uma inclusão de movimento
        Grid1.Col = 0
        txRub.Text = Grid1.Text

        Grid1.Col = 1
        'verifica se é rubrica base, para pintar de cinza
        If UCase(Strings.Left(Grid1.Text, 1)) = "B" Then
            ' The text is turned into a Short; column 0 holds only rubric codes written by
            ' sMontaGrid.
            iCodRubBase = txRub.Text
            iMobra = Grid1.Row
        Else
            iCodRubBase = 0
            iMobra = 0
        End If

        Grid1.Col = 3
        txRef.Text = Grid1.Text

        Grid1.Col = 4
        txVal.Text = Grid1.Text

        'Tratamento especifico - flagar rubrica para projeto ou nao
        'Informação destaque na trava 5
        If F_REM.F_TipoRateioProjeto <> 0 Then

            Grid1.Col = 5

            If Grid1.Text = "S" Then
                chkProcMovIntFin.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
            Else
                chkProcMovIntFin.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            End If

        End If

        'rotina que trara mostragem da tela quando a rubrica for marcada como rubrica base
        If iCodRubBase Then
            sMontaGrid()
        End If

        If iMobra Then
            Grid1.Row = iMobra
        End If

        Grid1.Col = 0
        Grid1.ColSel = Grid1.Cols - 1
        cmdGrava.SetFocus()
    End Sub

    ''' <summary>
    ''' A confirmed pick puts the first returned column, the rubric code, into txRub; a cancel moves
    ''' focus on to the reference field.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        'caso seja confirmação de multipla seleção está ok, caso seja seleção simples, bastar obter o primeiro registro
        'abaixo só é permitida 1 opçao
        If Status Then
            'neste sistema nao é necessário verificar se é o valor default pois nao existe esta opçao
            txRub.Text = CStr(PL1.Retorno1)
        Else
            txRef.SetFocus()
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        Call oErr.CR_TrataErros(CodErro, Descricao, vbCritical, "Picklist")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Selects the whole text so that typing replaces the value.
    ''' </summary>
    Private Sub txRef_GotFocus() Handles txRef.GotFocus
        'Foi colocado txRef.SelStart = 0 já que há da ocasiões que ocorre apenas GotFocus 
        ' e não KeyPress 
        txRef.SelStart = 0
        txRef.SelLength = Len6(txRef.Text)
    End Sub

    Private Sub txRef_KeyPress(ByRef KeyAscii As Short) Handles txRef.KeyPress
        ' A typed period (ASCII 46) becomes a comma (ASCII 44), the decimal separator this form
        ' expects; keys other than Enter (13) are left to the text box.
        If KeyAscii = 46 Then KeyAscii = 44

        If KeyAscii <> 13 Then Exit Sub

        ' Non-numeric text becomes 0 before it is formatted to six decimals; for example "abc"
        ' shows as "0,000000".
        If Not IsNumeric6(txRef.Text) Then
            txRef.Text = CStr(0)
        End If
        txRef.Text = Format6(txRef.Text, "#,##0.000000", 0, 0)
        txVal.SetFocus()
    End Sub

    ''' <summary>
    ''' Applies the same format when focus leaves, so the field is normalized even without Enter.
    ''' </summary>
    Private Sub txRef_LostFocus() Handles txRef.LostFocus
        If Not IsNumeric6(txRef.Text) Then txRef.Text = CStr(0)
        txRef.Text = Format6(txRef.Text, "#,##0.000000", 0, 0)
    End Sub

    ''' <summary>
    ''' On Enter with some text, checks that the code is numeric and nonzero and exists for the
    ''' company, clearing the field when it does not exist, then moves to the reference field.
    ''' </summary>
    Private Sub txRub_KeyPress(ByRef KeyAscii As Short) Handles txRub.KeyPress
        'verificação de segurança
        If KeyAscii = 13 And Trim(txRub.Text) <> "" Then

            If IsNumeric6(txRub.Text) = False Or Val(txRub.Text) = 0 Then
                oErr.CR_Msg(47, 16, "Crítica")
                Exit Sub
            End If

            'Verifica a existência da Rubrica para a empresa
            If CR77Lib.oModObj.CR_fExisteRubrica(CR77Lib.P_EmpRubrica, CShort(txRub.Text)) = False Then
                oErr.CR_Msg(93, 16, "Crítica")
                txRub.Text = ""
                Exit Sub
            End If
            txRef.SetFocus()
        End If
    End Sub

    Private Sub txVal_GotFocus() Handles txVal.GotFocus
        'Foi colocado txVal.SelStart = 0 já que há da ocasiões que ocorre apenas GotFocus 
        ' e não KeyPress 
        txVal.SelStart = 0
        txVal.SelLength = Len6(txVal.Text)
    End Sub

    ''' <summary>
    ''' Same period-to-comma and six-decimal handling as txRef; Enter then saves the line through
    ''' cmdGrava_Click with all of its checks.
    ''' </summary>
    Private Sub txVal_KeyPress(ByRef KeyAscii As Short) Handles txVal.KeyPress
        If KeyAscii = 46 Then KeyAscii = 44

        If KeyAscii <> 13 Then Exit Sub


        If Not IsNumeric6(txVal.Text) Then
            txVal.Text = CStr(0)
        End If

        txVal.Text = Format6(txVal.Text, "#,##0.000000", 0, 0)

        Call cmdGrava_Click()
    End Sub

    ''' <summary>
    ''' Formats the value when focus leaves, as txRef does.
    ''' </summary>
    Private Sub txVal_LostFocus() Handles txVal.LostFocus
        If Not IsNumeric6(txVal.Text) Then
            txVal.Text = CStr(0)
        End If
        txVal.Text = Format6(txVal.Text, "#,##0.000000", 0, 0)
    End Sub
End Class
