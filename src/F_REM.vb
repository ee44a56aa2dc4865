Partial Module F_REM

#Region "Rotinas Publicas Tabelas"

    '--de folha
    Public oOpcMgr As New CROpcMgr80.CRGerenciadorOpcoes()
    ''' <summary>
    ''' F_fExisteMovimento reads AvisaLancDuplo from these options to decide whether to warn about
    ''' duplicates.
    ''' </summary>
    Public F_Opcoes As TD_Opcoes
    '--
    Public Const MAXCMPTAB As Short = 6

    Public F_rubDenom As String = ""
    Public F_movCodAgrupMatr As String = ""
    Public F_mvlCodAgrupMatr As String = ""

    '--
    Public F_sTitResumo As String = ""
    Public F_sitCodSit As String = ""

    Public F_TpRub As String = ""

    '--
    Public F_sCodigo As String = ""
    Public F_sDenom As String = ""

    '--
    Public F_sCodSubGrp As String = ""
    Public F_sCodAgrup As String = ""
    Public F_sDenomSubGrp As String = ""

    '--
    Public F_sCodLotacao As String = ""
    Public F_sCodCCusto As String = ""
    Public F_ratCodIndic As String = ""
    Public F_ratNomeIndic As String = ""

    '--
    Public F_sCodLote As String = ""
    Public F_sDenomLote As String = ""

    '--
    Public F_fModo As Short '(1-Consulta; 2-Inclusao; 3-Alteracao; 4-Exclusao)
    '--
    Public F_fFolhaSelec As Boolean  'False-> Calculo aborta por falta de folha parametrizada
    '
    Public F_iRetPendencia As Short '0=cancelar;1=continua;2=total;3=cancelar(Reajuste Global cancelar=>retorna tab. original)
    '
    Public F_FlagDlgCalc(3) As Boolean
    '
    '-- Matriz de Acesso para Utilizar no RELMGR--'
    '
    Public F_folUsrPriv As String = ""
    Public F_grpUsrPriv As String = ""
    Public F_movUsrPriv As String = ""
    Public F_movCodRec As String = ""
    Public F_pfrUsrPriv As String = ""
    Public F_rscUsrPriv As String = ""
    Public F_ffnUsrPriv As String = ""
    Public F_plpUsrPriv As String = ""

    Public F_iVetor() As Short
    Public F_rubCodRubrica As Short
    Public F_rubModoAbre As Short
    Public F_rubAltNome As Boolean

    '
    ' ------------------------------
    ' Declaração de movimento novo
    ' ------------------------------
    '
    Public F_MOV As New TD_RegMov
    '
    ' ------------------------------
    '

    Public F_finCodPessoa As Integer
    Public F_finCodAgrupMatr As Integer
    Public F_movCodPessoa As Integer
    Public F_movMatricula As Integer
    Public F_mvlCodPessoa As Integer
    Public F_mvlMatricula As Integer

    Public F_pclTipoFolha As Short
    Public F_pclCaracFolha As Short
    ''' <summary>
    ''' These dates are held as Object rather than Date, so they can also carry Nothing or a
    ''' database null.
    ''' </summary>
    Public F_sitDtIni As Object 'Date
    Public F_sitDtFim As Object 'Date

    ' variaveis para calculo
    Public F_sPLCodTab As String = ""
    Public F_sNomeTabela As String = ""
    Public F_sPLOrdem As String = ""
    Public F_sMatriz As String = ""
    Public F_sCodTab As String = ""
    Public F_sEmpTabela As String = ""
    Public F_RBase As Short
    Public F_FMult As Single
    Public F_FDiv As Single
    Public F_RV As Short
    Public F_Oper As Short
    Public F_iNroFilial As Short

    ' data inicio de pesquisa de vigencia
    ' (critica saldo pagar menor que zero)
    Public F_dPLDataIni As Object 'Date
    ' data fim de pesquisa de vigencia
    Public F_dPLDataFim As Object 'Date

    Public F_dIniPesq As Object 'Date
    Public F_dFimPesq As Object 'Date

    '
    Public F_DataCotacao As Object 'date
    Public F_ValorCotacao, F_MultCotacao, F_DivCotacao As Double
    '
    ' ---------------------------------------
    ' Variáveis para faixa de custo
    ' ---------------------------------------
    Public F_lQtdeLanc As Integer
    Public F_TotalLote As Double
    Public F_iTipoResumo As Short

    Public F_fSelFolhaAberta As Boolean  'True 'False

    Public F_dPLVigencia As Object 'Date
    Public F_dPLVigenciaFim As Object 'Date

    ' ---------------------------------------
    ' --- Campos para Re-ajuste global
    ' ---------------------------------------
    Public AT_dDtIniVig As Object 'Date
    Public AT_dDtFimVig As Object 'Date

    ' -------------------------------------------------
    '  Constantes - Acesso tabelas com dependencia
    '               de RELMGR (cadbase)
    ' -------------------------------------------------
    Public F_fExclTab As Short   '1-True  2-False (de pendencia na exclusao)
    Public F_iHabilitada As Short
    Public F_iNaoHabilitada As Short
    Public F_iAtivos As Short
    Public F_iInativos As Short
    '

    ' VARIAVEIS PRIVADAS
    '
    ' declara variaveis privadas RELACIONAMENTO RUBRICAS

    ' COMBO DE RELACIONAMENTO
    '
    <VBFixedString(6)> Public RF_vCmpChAcesso() As String
    '
    '-- Variaveis para campos de busca zoom
    '
    Public RF_iCodRubrica As Short
    Public RF_iOrdem As Short
    Public RF_iNroFilial As Short
    Public RF_lCodPessoa As Integer
    Public RF_dDtIniVig As Object 'Date
    Public RF_dDtFimVig As Object 'Date
    '
    Public RF_sMatriz As String = ""
    Public RF_sDenomRub As String = ""
    Public RF_sCodEmp As String = ""
    Public RF_sCodLotacao As String = ""
    Public RF_sCodSindic As String = ""
    Public RF_sCodCargo As String = ""
    Public RF_sTpPessoa As String = ""
    Public RF_sCodAgrupMatr As String = ""
    '
    '
    Public F_sTpFolha As String = "" 'String Que Identifica Os Tipos De Folha
    Public RF_fModoAbre As Short

    ' fim de declarações para relacionamento rubricas

    Public F_sTpFolApr As String = "" 'String que Identifica os Tipos De Folha 
    Public FF_sTpFolApr As String = "" 'String Auxiliar que busca Tipos De Folha

    Public F_lCompetencia As Integer

    Public F_dDtIniVig As Object 'Date
    Public F_dDtFimVig As Object 'Date
    Public F_dDtPagto As Object 'Date

    Public F_iFolhaComplem As Short '0-Desativada; 1- Ativada
    Public F_iValidade As Short '1- Sim
    Public F_sMatrizAcessoReg As String = ""
    Public F_sMatrizCalculo As String = ""
    Public F_fCalcula As Short  '1-Sim ; 2- Nao
    Public F_iChAccCodTab As Short
    '
    '--[ Variaveis para Carga das Tabelas de Cargo ]
    '
    Public P_crgIdEnqTab As Short
    Public P_crgCodCargo As String = ""
    Public P_crgDenominacao As String = ""
    Public P_crgCodTabSal As String = ""
    Public P_crgNomeTbSal As String = ""
    Public P_crgDtVigTbSal As Object
    Public P_crgCodClasse As Short

    Public P_tscModoCall As Short 'T_AcessoUnicoTab/T_AcessoMultiploTab
    Public P_tscCodTab As String = ""
    Public P_tscVigTab As Object
    Public P_tscClasse As Short

    '
    '-- Variavel para Controle da Carga de Parametros com RseModo, do Gerador de Cod_Pessoa.
    Public FlagExecutando As Boolean
    '-- Variaveis para Definir se eh Chamada de ForaDoProjeto
    Public F_SelecaoDireta As Boolean
    Public F_TipoRateioProjeto As Short '1-Sob Medida; 2-Padrao
    Public F_EdicaoCadRubrAberto As Boolean
    Public F_OrigemCadRubricas As Boolean

    '
    ' =================
    '   Variáveis
    ' =================
    '
    ' --------------------
    '   Cargo Atual
    ' --------------------
    '
    Public F_IC As TD_InfoCargo
    '
    '   [TELA MOVIMENTO CRITICA]
    '
    Public F_CadGrupoRubrAberto As Boolean
    '
    '   [FAIXA DE CUSTO]
    Public F_OrigemTabelaFaixas As Boolean
    Public F_CadTabFaixasAberto As Boolean

    '   [COM AFASTAMENTO]
    '
    Public F_prfModoAbre As Short
    Public F_prfCodPessoa As Integer
    Public F_prfNroFilial As Short
    Public F_prfMatricula As Integer
    Public F_prfDtIniAqs As Object 'Date
    Public F_prfNroPeriodo As Short
    Public F_prfDataCompet As Integer
    Public F_prfCodAgrup As String = ""
    Public F_prfTpPessoa As String = ""
    '
    '   [PROGRAMACAO DE ABONO PECUNIARIO]
    '
    Public F_plpModoAbre As Short
    Public F_plpCodPessoa As Integer
    Public F_plpNroFilial As Short
    Public F_plpMatricula As Integer
    Public F_plpDtIniAqs As Object 'Date
    Public F_plpDataCompet As Integer
    Public F_plpNroSeq As Short
    Public F_plpCodAgrup As String = ""
    Public F_plpTpPessoa As String = ""
    '
    '   [Resíduo - Base e Valor]
    '
    Public F_rscModoAbre As Short
    Public F_rscCodPessoa As Integer
    Public F_rscMatricula As Integer
    Public F_rscNroFilial As Short
    Public F_rscCodAgrup As String = ""
    Public F_rscTpPessoa As String = ""
    '
    '   AvisaLancDuplo  -> (cancreg_l.sig)
    '
    Public P_ModoOperacao As Short 'AvisologicoInclusao/AvisoLogicoAlteracao
    Public P_CodRetorno As Short 'False=Consiste;True=Cancela

    Public SF As TD_Selfolha
    Public F_DP As TD_DepTrib
    Public F_DJ As TD_Jornada

    '-- vetor de rubricas que geram apenas horas
    Public vRubHora() As Short '-- RUBRICASHORAS
    Public F_iTrataFracaoMinuto As Short

    Public F_Priv As TD_Privilegio '-- Area de privilegios

    '-- recurso
    Public F_Rec() As TD_Recurso

    Public F_RSD_Ligado As Boolean 'Habilitar Utilizar Novo RSD

    '
    Public oFFCalc As New oFichaFinDet
    Public oFFHdrCalc As New o76FichaFinHeader
    '
    Public gsDiretorio As String = ""  '-- diretorio da base

    '-- configuração de calendario
    Public REM_CodCalend As String = ""
    Public REM_DescrCalend As String = ""
    Public REM_CodEspecie As String = ""

    '-- criticas
    Public vSizeMovReserva As Integer

#End Region

#Region "Funções Privadas Extras "


    ''' <summary>
    ''' Função que Busca os Dias que Já foram Programados
    ''' </summary>
    ''' <param name="pCodPessoa"></param>
    ''' <param name="pDtInicAquis"></param>
    Public Function F_fBuscaProgrEspecif( _
                ByVal pCodPessoa As Integer, _
                ByVal pDtInicAquis As Object) As Double 'Date

        Dim vSQL As String = ""
        Dim rsTmp As ADODB.Recordset

        '-- erro
        On Error GoTo L_F_fBuscaProgrEspecif_Err
        '--

        vSQL = "SELECT * FROM PROGRAMACAO_FERIAS "
        vSQL &= " WHERE prfCodPessoa=" & CStr(pCodPessoa)
        vSQL &= " AND prfInicPerAquisitivo=" & CR77Lib.oLib.CR_FormatData(CStr(pDtInicAquis), CR77LibLogin.HSIS.BDClasse)

        ' Periods 1 and 2 both match, and every row returned is added below.
        vSQL &= " AND (prfNroPeriodoGozo=1 or prfNroPeriodoGozo=2)"

        rsTmp = CR77LibLogin.HSIS.BDConexao.Execute(vSQL)

        '-- verifica se existe o registro
        If Not rsTmp.EOF Then
            ' The days taken and the abono days of each row are added. Example: 20 taken
            ' plus 10 abono returns 30.
            While Not rsTmp.EOF
                F_fBuscaProgrEspecif += CType(rsTmp.Fields("prfDiasGozados").Value + rsTmp.Fields("prfDiasAbono").Value, Double)
                rsTmp.MoveNext()
            End While

        Else
            F_fBuscaProgrEspecif = 0
        End If

L_F_fBuscaProgrEspecif_Exit:

        ' Execute may fail before rsTmp is assigned, so it is closed only when a recordset exists.
        If Not rsTmp Is Nothing Then
            rsTmp.Close()
        End If

        rsTmp = Nothing

        Exit Function

L_F_fBuscaProgrEspecif_Err:
        ' Errors return 0, the same value as no programming found.
        F_fBuscaProgrEspecif = 0
        Resume L_F_fBuscaProgrEspecif_Exit

    End Function

    ''' <summary>
    ''' Retorna a Qtde de Dias Programada
    ''' </summary>
    ''' <param name="pCodPessoa"></param>
    ''' <param name="pDtInicAquis"></param>
    Public Function F_fBuscaProgrEspecifLicPremio( _
                ByVal pCodPessoa As Integer, _
                ByVal pDtInicAquis As Object) As Double 'Date

        Dim vSQL As String = ""
        Dim rsTmp As ADODB.Recordset
        '-- erro
        On Error GoTo L_F_fBuscaProgrEspecifLicPremio_Err
        '--

        vSQL = "SELECT * FROM PROGRAMACAO_LIC_PREMIO "
        vSQL &= " WHERE plpCodPessoa=" & CStr(pCodPessoa)
        vSQL &= " AND plpInicPerAquisitivo=" & CR77Lib.oLib.CR_FormatData(CStr(pDtInicAquis), CR77LibLogin.HSIS.BDClasse)

        ' Only leave period 1 counts for premium leave.
        vSQL &= " AND plpNroPeriodoGozo=1"

        rsTmp = CR77LibLogin.HSIS.BDConexao.Execute(vSQL)

        '-- verifica se existe o registro
        If Not rsTmp.EOF Then
            ' Example: 60 days taken plus 0 abono days returns 60. Errors and a missing row both
            ' return 0.
            F_fBuscaProgrEspecifLicPremio = CType(rsTmp.Fields("plpDiasGozados").Value + rsTmp.Fields("plpDiasAbono").Value, Double)

        Else
            F_fBuscaProgrEspecifLicPremio = 0

        End If

L_F_fBuscaProgrEspecifLicPremio_Exit:
        If Not rsTmp Is Nothing Then
            rsTmp.Close()
        End If

        rsTmp = Nothing

        Exit Function

L_F_fBuscaProgrEspecifLicPremio_Err:
        F_fBuscaProgrEspecifLicPremio = 0
        Resume L_F_fBuscaProgrEspecifLicPremio_Exit

    End Function

    ''' <summary>
    ''' F_fEmpresaTemFolhaAberta Funcao para verificar se existe uma folha aberta para a empresa
    ''' </summary>
    ''' <param name="pEmp"></param>
    ''' <param name="pCompet"></param>
    ''' <param name="pCodFolhaAberta"></param>
    ''' <param name="pCompetAberta"></param>
    Public Function F_fEmpresaTemFolhaAberta( _
                ByVal pEmp As String, _
                ByVal pCompet As Integer, _
                ByRef pCodFolhaAberta As String, _
                ByRef pCompetAberta As Integer) As Boolean

        Dim vSQL As String = ""
        Dim rsTmp As ADODB.Recordset
        '-- erro
        On Error GoTo L_F_fEmpresaTemFolhaAberta_Err
        '--

        vSQL = "SELECT * "
        ' Set before the query so an empty result, or one with only closed rows, reports no open
        ' payroll.
        F_fEmpresaTemFolhaAberta = False
        vSQL &= " FROM PARAMCALC"
        ' Single quotes are doubled so the company code stays inside the SQL string literal.
        vSQL &= " WHERE pclCodEmpresa ='" & Replace(pEmp, "'", "''") & "'"
        ' Every competence up to and including pCompet is checked, so an earlier payroll left open
        ' is still found.
        vSQL &= " AND pclDataCompetencia <=" & CStr(pCompet)
        ' Ascending order means the earliest open payroll is the one reported.
        vSQL &= " ORDER BY pclDataCompetencia, pclCodFolha ASC"

        rsTmp = CR77LibLogin.HSIS.BDConexao.Execute(vSQL)

        While Not rsTmp.EOF
            If IsDBNull(rsTmp.Fields("pclReserva").Value) Then
                F_fEmpresaTemFolhaAberta = True
                pCodFolhaAberta = CStr(rsTmp.Fields("pclCodFolha").Value)
                pCompetAberta = CInt(rsTmp.Fields("pclDataCompetencia").Value)
                Exit While
            ElseIf Left(CStr(rsTmp.Fields("pclReserva").Value), 1) = "1" Then
                F_fEmpresaTemFolhaAberta = False

            Else
                F_fEmpresaTemFolhaAberta = True
                pCodFolhaAberta = CStr(rsTmp.Fields("pclCodFolha").Value)
                pCompetAberta = CInt(rsTmp.Fields("pclDataCompetencia").Value)
                Exit While

            End If
            rsTmp.MoveNext()
        End While

L_F_fEmpresaTemFolhaAberta_Exit:
        If Not rsTmp Is Nothing Then
            rsTmp.Close()
        End If

        rsTmp = Nothing

        Exit Function

L_F_fEmpresaTemFolhaAberta_Err:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Verifica Parâmetros da Folha Abertos")
        ' A failed check is reported and then answered as an open payroll, so callers treat an
        ' unreadable state as open. pCodFolhaAberta and pCompetAberta keep their old values unless
        ' an open row was read.
        F_fEmpresaTemFolhaAberta = True
        Resume L_F_fEmpresaTemFolhaAberta_Exit

    End Function

    ''' <summary>
    ''' Busca a Programacao de Férias
    ''' </summary>
    ''' <param name="pCodPessoa"></param>
    ''' <param name="pDtInicAquis"></param>
    Public Function F_fPessoaTemProgrEspecif( _
                ByVal pCodPessoa As Integer, _
                ByVal pDtInicAquis As String) As Boolean

        Dim vSQL As String = ""
        Dim rsTmp As ADODB.Recordset
        '-- erros
        On Error GoTo L_F_fPessoaTemProgrEspecif_Err
        '--

        vSQL = "SELECT * FROM PROGRAMACAO_FERIAS "
        vSQL &= " WHERE prfCodPessoa=" & CStr(pCodPessoa)
        ' Any leave period matches here, unlike in F_fBuscaProgrEspecif. The date arrives as a
        ' string and goes through CR_FormatData for the database class in use.
        vSQL &= " AND prfInicPerAquisitivo=" & CR77Lib.oLib.CR_FormatData(CStr(pDtInicAquis), CR77LibLogin.HSIS.BDClasse)

        rsTmp = CR77LibLogin.HSIS.BDConexao.Execute(vSQL)

        '-- verifica se existe o registro
        If Not rsTmp.EOF Then
            F_fPessoaTemProgrEspecif = True
        Else
            F_fPessoaTemProgrEspecif = False

        End If

L_F_fPessoaTemProgrEspecif_Exit:
        If Not rsTmp Is Nothing Then
            rsTmp.Close()
        End If

        rsTmp = Nothing

        Exit Function

L_F_fPessoaTemProgrEspecif_Err:
        ' An error answers False, the same as no programming.
        F_fPessoaTemProgrEspecif = False
        Resume L_F_fPessoaTemProgrEspecif_Exit

    End Function

    ''' <summary>
    ''' buscar o ultimo período
    ''' </summary>
    ''' <param name="pCodPessoa"></param>
    ''' <param name="pDtInicAquis"></param>
    ''' <param name="pSaldo"></param>
    ''' <returns></returns>
    Public Function F_fPessoaUltProgr( _
                ByVal pCodPessoa As Integer, _
                ByVal pDtInicAquis As Object, _
                ByRef pSaldo As Double) As Short 'Date

        Dim vSQL As String = ""
        Dim rsTmp As ADODB.Recordset
        '-- erro
        On Error GoTo L_F_fPessoaUltProgr_Err
        '--

        F_fPessoaUltProgr = 0

        vSQL = "SELECT * FROM PROGRAMACAO_FERIAS "
        vSQL = vSQL & " WHERE prfCodPessoa=" & CStr(pCodPessoa)
        vSQL = vSQL & " AND prfInicPerAquisitivo >=" & CR77Lib.oLib.CR_FormatData(CStr(pDtInicAquis), CR77LibLogin.HSIS.BDClasse)
        ' Descending order puts first the latest acquisition period at or after pDtInicAquis, and
        ' within it the highest leave period number. That number is returned, and 0 means no row
        ' or an error.
        vSQL = vSQL & " ORDER BY prfInicPerAquisitivo DESC, prfNroPeriodoGozo DESC"

        rsTmp = CR77LibLogin.HSIS.BDConexao.Execute(vSQL)

        '-- verifica se existe o registro
        If Not rsTmp.EOF Then

            If Not IsDBNull(rsTmp.Fields("prfDiasSaldo").Value) Then

                ' pSaldo is written only when the balance is non-null and non-zero. Otherwise it
                ' keeps the caller's value, so callers should set it before the call.
                If rsTmp.Fields("prfDiasSaldo").Value <> 0 Then
                    pSaldo = rsTmp.Fields("prfDiasSaldo").Value
                End If

            End If

            F_fPessoaUltProgr = rsTmp.Fields("prfNroPeriodoGozo").Value
        End If

L_F_fPessoaUltProgr_Exit:

        If Not rsTmp Is Nothing Then
            rsTmp.Close()
        End If

        rsTmp = Nothing

        Exit Function

L_F_fPessoaUltProgr_Err:
        F_fPessoaUltProgr = 0
        Resume L_F_fPessoaUltProgr_Exit

    End Function

    ''' <summary>
    ''' Busca os tipos de pessoa associados a uma folha de pagamento
    ''' </summary>
    ''' <param name="pFolha"></param>
    Public Function F_fBuscaListaTpPessFol( _
                ByRef pFolha As String) As String

        Dim vRst As ADODB.Recordset
        Dim vSql, vListaPessoas As String

        On Error GoTo L_ERRO_RET

        ' Set first so that an error also returns "".
        F_fBuscaListaTpPessFol = ""
        vSql = "SELECT * FROM TIPOFOLHA_TIPOPESSOA, TIPO_PESSOA WHERE "
        ' The company comes from CR77Lib.P_EmpTpFolha, not from a parameter.
        vSql = vSql & " ttpCodEmpresa='" & Replace(CR77Lib.P_EmpTpFolha, "'", "''") & "'"
        vSql = vSql & " AND ttpTipoFolha='" & Replace(pFolha, "'", "''") & "'"
        vSql = vSql & " AND ttpTipoPessoa=tppCodTipoPessoa"
        vSql = vSql & " ORDER BY ttpTipoPessoa ASC"

        vRst = CR77LibLogin.HSIS.BDConexao.Execute(vSql)
        vListaPessoas = ""
        While Not vRst.EOF
            ' Builds a comma list with no spaces, in ascending type order, for example "01,03". No
            ' matching types gives "".
            If vListaPessoas <> "" Then
                vListaPessoas = vListaPessoas & "," & vRst.Fields("tppCodTipoPessoa").Value
            Else
                vListaPessoas = vListaPessoas & vRst.Fields("tppCodTipoPessoa").Value
            End If
            vRst.MoveNext()
        End While
        F_fBuscaListaTpPessFol = vListaPessoas

        If Not vRst Is Nothing Then
            vRst.Close()
        End If

        vRst = Nothing

        Exit Function

L_ERRO_RET:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, _
            ErrorToString(), 0, "Busca Tipos de Pessoa Vinc. Folha")

        Exit Function

    End Function

    ''' <summary>
    ''' Verifica a Existência de Movimento
    ''' </summary>
    ''' <param name="pCodPessoa"></param>
    ''' <param name="pCodFolha"></param>
    ''' <param name="pCompet"></param>
    ''' <param name="pCodRubrica"></param>
    Public Function F_fExisteMovimento( _
                ByVal pCodPessoa As Integer, _
                ByVal pCodFolha As String, _
                ByRef pCompet As Integer, _
                ByRef pCodRubrica As Short) As Boolean

        Dim vSQL As String = ""
        Dim rsTmp As ADODB.Recordset
        '-- erro
        On Error GoTo L_F_fExisteMovimento_Err
        '--

        F_fExisteMovimento = False

        ' With AvisaLancDuplo off no query runs and False is returned. Errors are reported and
        ' also return False, so the entry goes through.
        If F_Opcoes.AvisaLancDuplo Then
            ' The exit path closes rsTmp only when it is not Nothing. When the option is off, no
            ' recordset is ever opened.
            rsTmp = Nothing

            vSQL = "SELECT * FROM MOVIMENTO "
            vSQL = vSQL & " WHERE movCodPessoa=" & CStr(pCodPessoa)
            vSQL = vSQL & " AND movDataCompetencia=" & CStr(pCompet)
            vSQL = vSQL & " AND movTipoFolhaSecund='" & Replace(pCodFolha, "'", "''") & "'"
            vSQL = vSQL & " AND movCodRubrica=" & CStr(CType(pCodRubrica, Integer))

            rsTmp = CR77LibLogin.HSIS.BDConexao.Execute(vSQL)

            '-- verifica se existe o registro
            If Not rsTmp.EOF Then
                ' The title shows the external matriculation from the first matching row.
                If VBLibrary.VB6Methods.MsgBox6(
                        "Já existe lançamento desta rubrica para este colaborador! Você confirma este registro?",
                        MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2,
                        "Critica    Matr.: " & rsTmp.Fields("movNroMatrExterno").Value & "   Rubr.: " & pCodRubrica) <> MsgBoxResult.Yes Then
                    ' True tells the caller to drop the entry: a duplicate exists and the user did
                    ' not answer Yes. DefaultButton2 makes No the default, so pressing Enter also
                    ' cancels.
                    F_fExisteMovimento = True
                End If

            End If

        End If

L_F_fExisteMovimento_Exit:

        If Not rsTmp Is Nothing Then
            rsTmp.Close()
        End If

        rsTmp = Nothing

        Exit Function

L_F_fExisteMovimento_Err:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "VerificaçãoMovimentoExistente")
        Resume L_F_fExisteMovimento_Exit

    End Function

#End Region

End Module
