' Event handlers and lookup routines for a form that generates GRRF data and records the
' occurrences found while doing so. Form_Load connects the shared data objects to the login
' connection, lays out the grid and loads the branch groups. It also increments the shared
' active-generation counter, which Form_Unload decrements when it releases the datasets. The
' lookup functions fill form-level fields from ADO queries keyed by sCodEmp: branch registration
' and address, the branch list of a group, and company parameters. fGravaOccor writes an
' occurrence from whichever dataset matches the current phase, and every function returns 0 on
' success or -1 on failure.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Friend Class f77Grrf
	Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Saves the current occurrence under the first free sequence number for the current employee
    ''' key. Sequences are probed upward from 0 with MontaSet, and each one answered with Retorno 0
    ''' is treated as taken. For example, if sequences 0 and 1 exist, iSeql ends at 2 and the new
    ''' row is saved with NroSeql 2.
    ''' </summary>
    Private Function fGravaOccor() As Short

        '---------------------------------------------------------------------------------------
        ' Procedure : fGravaOccor
        ' DateTime  : 31/05/2004 14:33
        ' Purpose   : Gravar ocorrências encontradas na geração de GRRF
        '---------------------------------------------------------------------------------------

        On Error GoTo L_Err_fGravaOccor

        Dim rsGFTmp As ADODB.Recordset = Nothing
        Dim iRetorno As Short
        Dim iSeql As Short = 0

        ' oGrrOcor is created and given its connection in Form_Load, so this function depends on
        ' the form having loaded.
        With oGrrOcor

            ' The probe key is the phase, company, branch, person type and external registration,
            ' with no person code.
            Do
                .FaseProc = vrFaseProc
                .CodEmpresa = sCodEmp
                ' Phase 1 reads the key from dsetmte; any other phase reads it from dsetgro with
                ' the grt-prefixed branch column.
                If vrFaseProc = 1 Then
                    .NroFilial = dsetmte.Fields("mteNroFilial").Value
                    .CodTipoPessoa = dsetmte.Fields("pesTipoPessoa").Value
                    .NroMatrExterno = dsetmte.Fields("pesMatrExterna").Value
                Else
                    .NroFilial = dsetgro.Fields("grtNroFilial").Value
                    .CodTipoPessoa = dsetgro.Fields("pesTipoPessoa").Value
                    .NroMatrExterno = dsetgro.Fields("pesMatrExterna").Value
                End If
                .NroSeql = iSeql
                .MontaSet()
                If .Retorno = 0 Then
                    iSeql = iSeql + 1
                Else
                    ' The first sequence that MontaSet does not report as found ends the probe,
                    ' and that value is reused for the insert below.
                    Exit Do
                End If
            Loop

            ' Every value of vrFaseProc other than 1 is saved as phase 2. The person code comes
            ' from pesCodPessoa in phase 1 but from grtCodPessoa otherwise.
            If vrFaseProc = 1 Then
                .FaseProc = 1
                .CodEmpresa = sCodEmp
                .NroFilial = dsetmte.Fields("mteNroFilial").Value
                .CodTipoPessoa = dsetmte.Fields("pesTipoPessoa").Value
                .CodPessoa = dsetmte.Fields("pesCodPessoa").Value
                .Ocorrencia = vrOcorrencia
                .NroFilialAtu = dsetmte.Fields("pesNroFilial").Value
                .NroMatrExterno = dsetmte.Fields("pesMatrExterna").Value
            Else
                .FaseProc = 2
                .CodEmpresa = sCodEmp
                .NroFilial = dsetgro.Fields("grtNroFilial").Value
                .CodTipoPessoa = dsetgro.Fields("pesTipoPessoa").Value
                .CodPessoa = dsetgro.Fields("grtCodPessoa").Value
                .Ocorrencia = vrOcorrencia
                .NroFilialAtu = dsetgro.Fields("pesNroFilial").Value
                .NroMatrExterno = dsetgro.Fields("pesMatrExterna").Value
            End If

            .NroSeql = iSeql
            .Salva()

            ' On a failed save, lgOcorr is left untouched and the caller gets -1.
            If .Retorno <> 0 Then
                fGravaOccor = -1
                GoTo L_Exit_Function
            End If

        End With

        ' lgOcorr is set to 1 only after a successful save, marking that at least one occurrence
        ' was recorded.
        lgOcorr = 1

        fGravaOccor = 0

L_Exit_Function:

        If rsGFTmp Is Nothing = False Then rsGFTmp.Close()
        rsGFTmp = Nothing

        Exit Function
L_Err_fGravaOccor:
        ' CR_TrataErros decides recovery: 4 retries the failing line, 5 continues after it, and
        ' any other answer returns -1 through the cleanup label.
        iRetorno = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Inclusão de Ocorrência")
        Select Case iRetorno
            Case 4
                Resume
            Case 5
                Resume Next
        End Select
        fGravaOccor = -1
        Resume L_Exit_Function
        Resume

    End Function
	
    ''' <summary>
    ''' Configures the shared picklist PL1 for the button Index and opens it. PL1.Sql receives only
    ''' the table list and WHERE clause, while the columns go in Campo1 and Campo2. Indices other
    ''' than 1 and 4 open PL1 with only connection, Tipo and Indice set here.
    ''' </summary>
    Private Sub cmdPlst_Click(ByRef Index As Short)
        '+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-++-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+
        '+ Rotina....: ChamaPlst                                                              +
        '+ Objetivo..: Exibir picklist de códigos de Matrículas Externas                      +
        '+ Observação:                                                                        +
        '+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-++-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+
        Dim sSQL As String = ""
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)
        PL1.Tipo = CRPLst80.crEnumTipoPickList._TABELA
        PL1.Indice = Index
        Select Case Index
            ' Lists distinct rescission selection IDs for the logged company's non-candidate
            ' registrations in competence llCompetencia. The two tables are joined on the person
            ' code.
            Case 1
                PL1.Tipo = CRPLst80.crEnumTipoPickList._TABELA
                PL1.Titulo = "Identificação de Seleção"
                PL1.TituloCol2 = "Cód. Empresa"
                PL1.Campo1 = "DISTINCT rscIdSelecao"
                PL1.Campo2 = "mteCodEmpresa"
                sSQL = "SELECAO_RESCISAO, MATRICULA_EXTERNA "
                ' Single quotes are doubled so the company code stays inside the SQL string
                ' literal.
                sSQL = sSQL & " WHERE mteCodEmpresa='" & Replace(CR77LibLogin.HSIS.CodEmpresa(), "'", "''") & "'"
                sSQL = sSQL & " AND mteCandidato=0"
                sSQL = sSQL & " AND mteCodPessoa=rscCodPessoa"
                ' llCompetencia is appended unquoted, as a numeric comparison.
                sSQL = sSQL & " AND rscCompetRescisao=" & llCompetencia
                PL1.Sql = sSQL
                PL1.SqlOrdCod = "ORDER BY rscIdSelecao ASC"
            ' Lists rubric groups of the company held in CR77Lib.P_EmpRubrica, which is not
            ' necessarily the logged company.
            Case 4 ''grpCodGrupo
                PL1.Tipo = CRPLst80.crEnumTipoPickList._TABELA
                PL1.Titulo = "Grupos de Rubricas"
                PL1.Campo1 = "grpCodGrupo"
                PL1.Campo2 = "grpDenominacao"
                PL1.Sql = "GRUPO WHERE grpCodEmpresa='" & Replace(CR77Lib.P_EmpRubrica, "'", "''") & "'"
                PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"
        End Select
        PL1.Ativa()
    End Sub
	
    ''' <summary>
    ''' Marks every entry of lstColab as selected; an empty list leaves the loop body unrun.
    ''' </summary>
    Private Sub cmdSelColTodos_Click() Handles cmdSelColTodos.Click
        Dim I As Short

        For I = 0 To lstColab.ListCount - 1

            lstColab.Selected(I) = True

        Next I

    End Sub
	
    ''' <summary>
    ''' Marks every entry of lstArea as selected, in the same way as the collaborator button.
    ''' </summary>
    Private Sub cmdSelTArea_Click() Handles cmdSelTArea.Click

        Dim I As Short

        For I = 0 To lstArea.ListCount - 1

            lstArea.Selected(I) = True

        Next I

    End Sub
	
    ''' <summary>
    ''' Only the SAI key is acted on, closing the form; every other key falls through to restore the
    ''' default mouse pointer.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        '+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-++-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+
        '+ Rotina....: NavegacaoCRTBar                                                        +
        '+ Objetivo..: Executar ações quando teclas da CRTBar são acionadas                   +
        '+ Observação:                                                                        +
        '+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-++-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+
        Dim Error_Renamed As Short

        On Error GoTo L_Err_NavegacaoCRTBar

        Select Case Button.Key
            Case "SAI"
                Me.Close()
                Exit Sub
        End Select

L_Exit_Function:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L_Err_NavegacaoCRTBar:
        ' Errors are shown through CR_ExibeErros and then routed to the same exit path.
        Error_Renamed = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Operação", 0)
        Resume L_Exit_Function
    End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
        '+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-++-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+
        '+ Rotina....: Form_Load                                                              +
        '+ Objetivo..: Inicialização da tela                                                  +
        '+ Observação:                                                                        +
        '+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-++-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+
        Dim oForm As VBLibrary.VB6Form = Me
        ' Runs before the Try block, so a failure here is not caught by it.
        CR77Lib.setaHelpContextID(oForm)
        Try

            Icon = CR77LibView.FMDI.Icon
            Top = 45
            Left = 45
            SSTab1.Tab = 0
            ' Counts this form as an active generation process; Form_Unload subtracts the same 1.
            CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo + 1
            Report1 = New CRRelMgr80.CRGerenciadorRelatorios
            Call CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
            CRTBAR1.CR_SetBarra("0")
            IdInicio = 0
            iAltGlobal = 1
            ' Each data object receives the login connection and database class before use;
            ' fGravaOccor relies on oGrrOcor being set up here.
            oGrrOcor = New oGrrfOcorr
            CR77LibLogin.SetaConexao(oGrrOcor.BD)
            oGrrOcor.TipoBanco = CR77LibLogin.HSIS.BDClasse
            oGrrTrab = New oGrrfTrab
            CR77LibLogin.SetaConexao(oGrrTrab.BD)
            oGrrTrab.TipoBanco = CR77LibLogin.HSIS.BDClasse
            oGrrf = New oGrrf
            CR77LibLogin.SetaConexao(oGrrf.BD)
            oGrrf.TipoBanco = CR77LibLogin.HSIS.BDClasse
            ' oEstCUs is connected here but not instantiated in this routine.
            CR77LibLogin.SetaConexao(oEstCUs.BD)
            oEstCUs.TipoBanco = CR77LibLogin.HSIS.BDClasse

            ' The global option is enabled only when CR_Restricao returns 0.
            If CR77Lib.oSegMgr.CR_Restricao = 0 Then
                chkGlobal.Enabled = True
            Else
                chkGlobal.Enabled = False
            End If

            ' Cached company code used by every query in this form.
            sCodEmp = CR77LibLogin.HSIS.CodEmpresa

            grCot.Cols = 6

            ' Rows are derived from the grid height at 230 units per row; a height of 4600 gives
            ' 20 rows.
            grCot.Rows = CInt(grCot.Height / 230)
            grCot.set_FixedAlignment(0, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
            grCot.set_FixedAlignment(1, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
            grCot.set_FixedAlignment(2, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
            grCot.set_FixedAlignment(3, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
            grCot.set_FixedAlignment(4, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
            grCot.set_FixedAlignment(5, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)

            grCot.set_ColWidth(0, 1000)
            grCot.set_ColWidth(1, 4235)
            grCot.set_ColWidth(2, 800)
            grCot.set_ColWidth(3, 1300)
            grCot.set_ColWidth(4, 1300)
            grCot.set_ColWidth(5, 1000)

            sMontaCabec()

            ' The reprocessed checkbox is shown and checked only when SELECAO_RESCISAO has the
            ' rscGeracaoGRRF column, and bVerificaCol records which case applied.
            If CR77Lib.f77ExisteColunaTabela("SELECAO_RESCISAO", "rscGeracaoGRRF") = True Then
                bVerificaCol = True
                ChkReprocessado.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
                ChkReprocessado.Visible = True
            Else
                bVerificaCol = False
                ChkReprocessado.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                ChkReprocessado.Visible = False
            End If

            ' If the branch groups cannot be loaded, message 260 is shown and generation is
            ' disabled. The routine then returns before the report preview is configured.
            If fCarregaGrpFilgrrf(cbGrpFil) = -1 Then

                CR77Lib.oErr.CR_Msg(260, vbCritical, "Crítica")

                cmdGeraGrrf.Enabled = False
                Exit Sub
            End If

            CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        Catch ex As Exception
            ' Any exception in the setup stops it at the failing step and is reported with the Err
            ' number and description.
            MessageBox.Show(Err.Number & " - " & Err.Description, "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
	
	''' <summary>
	''' With On Error Resume Next, each release step runs even if an earlier one fails, so the
	''' counter decrement always executes.
	''' </summary>
	Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        '---------------------------------------------------------------------------------------
        ' Procedure : Form_Unload
        ' DateTime  : 31/03/2004 15:18
        ' Purpose   : Liberar recordset da memória
        '---------------------------------------------------------------------------------------
        On Error Resume Next

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        ' Switches back to the drive recorded in HSIS.Drive.
        ChDrive(CR77LibLogin.HSIS.Drive)
        dsetmte = Nothing
        dsetgrl = Nothing
        dsetgro = Nothing
        Report1 = Nothing
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo - 1

    End Sub
	
    ''' <summary>
    ''' Looks up branch pNroFilial of sCodEmp and fills the registration, name and address fields. A
    ''' pTpFl of 1 means the responsible branch, so the number goes to inscr_empr_resp; any other
    ''' value writes inscr_empr.
    ''' </summary>
    Private Function fPesqFil(ByVal pTpFl As Short, ByVal pNroFilial As Short) As Short

        On Error GoTo L_fPesqFil_err

        Dim sSQL As String = ""
        Dim rsFL As ADODB.Recordset = Nothing
        Dim sCodEmpFil As String = ""

        Dim iRetorno As Short

        ' All output fields are cleared first, so a failed lookup leaves them empty rather than
        ' holding the previous branch.
        NomeFilial = ""
        tipoFilial = ""

        rua = ""
        numero = ""
        complem = ""
        bairro = ""
        cidade = ""
        estado = ""
        cep = ""


        sCodEmpFil = sCodEmp

        sSQL = "SELECT * FROM FILIAL WHERE filCodEmpresa = '" & Replace(sCodEmpFil, "'", "''") & "'"
        sSQL = sSQL & " AND filNroFilial = " & pNroFilial

        rsFL = CR77LibLogin.HSIS.BDConexao.Execute(sSQL)

        If rsFL.EOF Then
            ' For a missing responsible branch, catalogue message 378 is shown. Other calls get a
            ' text that includes the type, company and branch number, and both cases return -1.
            If pTpFl = 1 Then
                iRetorno = CR77Lib.oErr.CR_Msg(378, vbCritical, "Crítica")
                fPesqFil = -1
            Else
                VBLibrary.VB6Methods.MsgBox6("Filial inexistente no Cadastro de Filiais! grrf - PesquisaFilial " & pTpFl & " " & sCodEmpFil & "-" & pNroFilial, MsgBoxStyle.Critical, "Crítica")
                fPesqFil = -1
            End If
        Else
            If rsFL.EOF = False Then
                ' With the first processing option selected, the number type follows the company's
                ' tipo_inscr. A value of "1" uses the CGC, any other uses the CEI, and tipoFilial
                ' stays empty.
                If opTpProc(0).Value = True Then
                    If tipo_inscr = "1" Then
                        If pTpFl = 1 Then
                            inscr_empr_resp = rsFL.Fields("filCGCCompleto").Value
                        Else
                            inscr_empr = rsFL.Fields("filCGCCompleto").Value
                        End If
                    Else
                        If pTpFl = 1 Then
                            inscr_empr_resp = rsFL.Fields("filCEINumero").Value
                        Else
                            inscr_empr = rsFL.Fields("filCEINumero").Value
                        End If
                    End If
                Else
                    ' Otherwise each branch decides for itself. A non-null, non-blank CGC is used
                    ' with tipoFilial "1"; if the CGC is null or only spaces, the CEI is used and
                    ' tipoFilial becomes "2".
                    If IsDBNull(rsFL.Fields("filCGCCompleto").Value) = False AndAlso Trim(rsFL.Fields("filCGCCompleto").Value) <> "" Then
                        If pTpFl = 1 Then
                            inscr_empr_resp = rsFL.Fields("filCGCCompleto").Value
                        Else
                            inscr_empr = rsFL.Fields("filCGCCompleto").Value
                        End If
                        tipoFilial = "1"

                    Else
                        If pTpFl = 1 Then
                            inscr_empr_resp = rsFL.Fields("filCEINumero").Value
                        Else
                            inscr_empr = rsFL.Fields("filCEINumero").Value
                        End If
                        tipoFilial = "2"
                    End If
                    
                End If
                NomeFilial = Trim(rsFL.Fields("filNomeFilial").Value)


                ' The street is the description of the street-type code followed by a space and
                ' the street name. Concatenating with "" turns database nulls into empty strings
                ' before Trim.
                rua = CR77Lib.oModObj.CR_fGetCodPteCarac("TPLOGRAD", "" & rsFL.Fields("filCodTipoLogradouro").Value, 0)
                rua = rua & " " & rsFL.Fields("filEndRua").Value
                numero = Trim("" & rsFL.Fields("filEndNumero").Value)
                complem = Trim("" & rsFL.Fields("filEndComplem").Value)
                bairro = Trim("" & rsFL.Fields("filEndBairro").Value)
                cidade = Trim("" & rsFL.Fields("filEndCidade").Value)
                estado = Trim("" & rsFL.Fields("filEndEstado").Value)
                cep = Trim("" & rsFL.Fields("filEndCEP").Value)
            End If
            fPesqFil = 0
        End If

L_Exit_Function:

        If rsFL Is Nothing = False Then rsFL.Close()
        rsFL = Nothing
        sSQL = ""
        Exit Function

L_fPesqFil_err:

        iRetorno = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "grrf - PesquisaFilial " & pTpFl & " " & sCodEmpFil & "-" & pNroFilial)
        Select Case iRetorno
            Case 4
                Resume
            Case 5
                Resume Next
        End Select
        fPesqFil = -1
        Resume L_Exit_Function

    End Function
	
    ''' <summary>
    ''' Loads the branch numbers whose parameter sequence 6 equals pGrpFil into vtFilial. A count
    ''' query sizes the array, then a second query fills it in ascending order.
    ''' </summary>
    Private Function fPesqFilGrp(ByVal pGrpFil As String) As Short

        On Error GoTo L_fPesqFilGrp_err

        Dim sSQL As String = ""
        Dim rsFPG As ADODB.Recordset = Nothing
        Dim nrFil As Short = 0
        Dim iFil As Short

        Dim iRetorno As Short

        sSQL = "SELECT count(parFilNroFilial) AS NrFil FROM PARAMETRO_FILIAL WHERE"
        sSQL = sSQL & " parFilCodEmpresa = '" & Replace(sCodEmp, "'", "''") & "'"
        sSQL = sSQL & " AND parFilNroSequencial = 6"
        sSQL = sSQL & " AND parFilConteudoParam ='" & Replace(pGrpFil, "'", "''") & "'"

        rsFPG = CR77LibLogin.HSIS.BDConexao.Execute(sSQL)
        If rsFPG.EOF = False Then
            nrFil = rsFPG.Fields("NrFil").Value
        End If

        ' ReDim to the count gives indices 0 to nrFil, and filling starts at 1. For example, three
        ' matching branches fill vtFilial(1) to vtFilial(3), leaving index 0 unused; with no
        ' matches, nrFil stays 0.
        ReDim vtFilial(nrFil)

        sSQL = "SELECT parFilNroFilial FROM PARAMETRO_FILIAL WHERE"
        sSQL = sSQL & " parFilCodEmpresa = '" & Replace(sCodEmp, "'", "''") & "'"
        sSQL = sSQL & " AND parFilNroSequencial = 6"
        sSQL = sSQL & " AND parFilConteudoParam ='" & Replace(pGrpFil, "'", "''") & "'"
        sSQL = sSQL & " ORDER BY parFilNroFilial"

        ' The count recordset is closed before the variable is reused for the list query.
        rsFPG.Close()
        rsFPG = CR77LibLogin.HSIS.BDConexao.Execute(sSQL)
        iFil = 0
        While rsFPG.EOF = False

            iFil = iFil + 1
            vtFilial(iFil) = rsFPG.Fields("parFilNroFilial").Value

            rsFPG.MoveNext()
        End While

        fPesqFilGrp = 0

L_Exit_Function:

        If rsFPG Is Nothing = False Then rsFPG.Close()
        rsFPG = Nothing
        sSQL = ""
        Exit Function

L_fPesqFilGrp_err:

        iRetorno = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "PesqGrupoFiliais")
        Select Case iRetorno
            Case 4
                Resume
            Case 5
                Resume Next
        End Select
        fPesqFilGrp = -1
        Resume L_Exit_Function

    End Function
	
    ''' <summary>
    ''' Reads company parameter sequences 2 to 13 into form fields used by the generation; sequences
    ''' without a Case below are skipped. Fields are cleared first so values from a previous call do
    ''' not carry over.
    ''' </summary>
    Private Function fPesqPrRmgEmp() As Short

        On Error GoTo L_fPesqPrRmgEmp_err

        Dim rsPE As ADODB.Recordset = Nothing
        Dim iRetorno As Short
        Dim sSQL As String = ""

        tipo_inscr = ""
        filial_resp = ""
        contato = ""
        telefone = ""
        endEMail = ""
        simples = ""

        sSQL = "SELECT * FROM PARAMETRO_EMPRESA WHERE parEmpCodEmpresa = '" & Replace(sCodEmp, "'", "''") & "'"
        sSQL = sSQL & " AND parEmpNroSequencial > 1 AND parEmpNroSequencial < 14"

        rsPE = CR77LibLogin.HSIS.BDConexao.Execute(sSQL)
        While rsPE.EOF = False
            Select Case rsPE.Fields("parEmpNroSequencial").Value
                Case 3
                    ' Sequence 3 gives tipo_inscr, which fPesqFil uses to choose between the CGC
                    ' and the CEI.
                    tipo_inscr = Trim("" & rsPE.Fields("parEmpConteudoParam").Value)
                Case 4
                    ' Sequence 4 must be non-null, numeric and at most 9999. For example, "0001"
                    ' is accepted, while "12345" or "A1" stops the lookup with -1.
                    If IsDBNull(rsPE.Fields("parEmpConteudoParam").Value) Then
                        VBLibrary.VB6Methods.MsgBox6("Informe o número de ordem da filial responsável no Parâmetro de Filial 4 (Ex.: 0001)! Verifique.", MsgBoxStyle.Critical, "Crítica")
                        fPesqPrRmgEmp = -1
                        GoTo L_Exit_Function
                    Else
                        If VBLibrary.VB6Methods.IsNumeric6(rsPE.Fields("parEmpConteudoParam").Value) = False Or Val(rsPE.Fields("parEmpConteudoParam").Value) > 9999 Then
                            VBLibrary.VB6Methods.MsgBox6("Número de ordem da filial responsável no Parâmetro de Filial 4 inválido (Ex.: 0001)! Verifique.", MsgBoxStyle.Critical, "Crítica")
                            fPesqPrRmgEmp = -1
                            GoTo L_Exit_Function
                        Else
                            filial_resp = Trim("" & rsPE.Fields("parEmpConteudoParam").Value)
                        End If
                    End If

                Case 5
                    contato = Trim("" & rsPE.Fields("parEmpConteudoParam").Value)
                Case 6
                    telefone = Trim("" & rsPE.Fields("parEmpConteudoParam").Value)
                Case 10
                    endEMail = Trim("" & rsPE.Fields("parEmpConteudoParam").Value)
                Case 11
                    simples = Trim("" & rsPE.Fields("parEmpConteudoParam").Value)
            End Select
            rsPE.MoveNext()
        End While
        ' Every field except endEMail is required. If any is still empty after the loop, message
        ' 262 is shown and -1 is returned, which also covers a missing parameter row.
        If tipo_inscr = "" Or filial_resp = "" Or contato = "" Or telefone = "" Or simples = "" Then
            iRetorno = CR77Lib.oErr.CR_Msg(262, vbCritical, "grrf")
            fPesqPrRmgEmp = -1
            GoTo L_Exit_Function

        End If
        fPesqPrRmgEmp = 0

L_Exit_Function:
        If rsPE Is Nothing = False Then rsPE.Close()
        rsPE = Nothing
        sSQL = ""
        Exit Function

L_fPesqPrRmgEmp_err:
        iRetorno = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "grrf - PesquisaParEmp " & sCodEmp)
        Select Case iRetorno
            Case 4
                Resume
            Case 5
                Resume Next
        End Select
        fPesqPrRmgEmp = -1
        Resume L_Exit_Function

    End Function

End Class
