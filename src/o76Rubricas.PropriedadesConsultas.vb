' Loads pay item (RUBRICA) records from the database into this class's fields and recordsets, and
' exposes those fields as properties. A caller sets BD and the filter properties (CodEmpresa,
' CodigoRubrica, OpcaoVisual and others), calls one Monta* method, and then reads Retorno. Each
' Monta* method builds its SQL text, executes it into mvarDset or mvarDaux, and sets
' ROTINA_SEM_DADOS when nothing comes back. Otherwise it passes the open recordset to the matching
' sMoveDados* routine. MontaSetESocial and MontaSetTfr first send their SQL through
' CR77Lib.oSQL.CR_Traduz. Runtime errors jump to a handler that reports through CR77Lib.oErr and
' sets ROTINA_COM_ERRO.
#If Win32 Then
Imports ADODB
#Else
Imports ADODB
#End If
Imports VB6 = VBLibrary.VB6Methods

'objeto: oRubricas
'rotina de dados - persistenica
' SET - Montagem de recordset de itens do banco de dados
' IDX - Montagem de recordset indexado por chave primaria

Partial Class o76Rubricas
    '========== propriedades privadas
    '**dados do banco de dados

    '===== variaveis privadas - dados da tabela

    '** tfr

    '** outros - genericos

    '-- se tiver regra



#Region "Property Let Get"
    ''' <summary>
    ''' Plain wrappers with no validation. The ninth-slot FGTS and SIND type/number pairs have the
    ''' same names as the rubESTipoProcesso9FGTS, rubESNroProcesso9FGTS, rubESTipoProcesso9SIND and
    ''' rubESNroProcesso9SIND columns selected by MontaSetESocial.
    ''' </summary>
    Property ESTipoProcesso9FGTS() As Short
        Get
            ESTipoProcesso9FGTS = mrubESTipoProcesso9FGTS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso9FGTS = Value
        End Set
    End Property

    Property ESNroProcesso9FGTS() As String
        Get
            ESNroProcesso9FGTS = mrubESNroProcesso9FGTS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso9FGTS = Value
        End Set
    End Property

    Property ESTipoProcesso9SIND() As Short
        Get
            ESTipoProcesso9SIND = mrubESTipoProcesso9SIND
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso9SIND = Value
        End Set
    End Property

    Property ESNroProcesso9SIND() As String
        Get
            ESNroProcesso9SIND = mrubESNroProcesso9SIND
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso9SIND = Value
        End Set
    End Property
#End Region

    '----------------------------------------------------
    '= definicao das propriedades                       =
    '----------------------------------------------------
    '** - dados para o banco de dados
#Region "Property Let Get - DB"
    ''' <summary>
    ''' This connection is required by every Monta* method. Each one except MontaSetPrior checks
    ''' that it is not Nothing before building any SQL.
    ''' </summary>
    Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            ' Assigning a connection also sets mvarModo to 0, the same value most query error
            ' handlers restore. Set BD before setting Modo, or the mode value is lost.
            mvarCn = Value
            'definicao do modo de operacao
            mvarModo = 0
        End Set
    End Property

    Property Denominacao() As String
        Get
            Denominacao = mrubDenominacao
        End Get
        Set(ByVal Value As String)
            mrubDenominacao = Value
        End Set
    End Property

    Property CodFolha() As String
        Get
            CodFolha = mtfrCodFolha
        End Get
        Set(ByVal Value As String)
            mtfrCodFolha = Value
        End Set
    End Property

    ''' <summary>
    ''' There is no setter, so this value only changes from inside the class.
    ''' </summary>
    ReadOnly Property DenomRotina() As String
        Get
            DenomRotina = mtfrDenomRotina
        End Get
    End Property

    Property NomeReduzido() As String
        Get
            NomeReduzido = mrubNomeReduzido
        End Get
        Set(ByVal Value As String)
            mrubNomeReduzido = Value
        End Set
    End Property

    ''' <summary>
    ''' Selects the WHERE branch that MontaSet adds after the company filter. -1 means a single pay
    ''' item. The RUBRICA_VISUAL_* constants filter by type and/or composition.
    ''' RUBRICA_ABERTURA_FOLHA adds no filter, and any other value gives a code range.
    ''' </summary>
    WriteOnly Property OpcaoVisual() As Short
        Set(ByVal Value As Short)
            mvarOpVisual = Value
        End Set
    End Property

    ''' <summary>
    ''' Read only by MontaSetDescr when it chooses how to build its name filter.
    ''' </summary>
    WriteOnly Property OpcaoArgum() As Short
        Set(ByVal Value As Short)
            mvarOptArgum = Value
        End Set
    End Property

    Property Tipo() As String
        Get
            Tipo = mrubTipo
        End Get
        Set(ByVal Value As String)
            mrubTipo = Value
        End Set
    End Property

    Property Composicao() As String
        Get
            Composicao = mrubComposicao
        End Get
        Set(ByVal Value As String)
            mrubComposicao = Value
        End Set
    End Property

    Property TipoReferencia() As String
        Get
            TipoReferencia = mrubTipoReferencia
        End Get
        Set(ByVal Value As String)
            mrubTipoReferencia = Value
        End Set
    End Property

    ''' <summary>
    ''' There is no ordering check between ReferMinima and ReferMaxima, or between ValorMinimo and
    ''' ValorMaximo. Any pair is stored as given.
    ''' </summary>
    Property ReferMinima() As Double
        Get
            ReferMinima = mrubReferMinima
        End Get
        Set(ByVal Value As Double)
            mrubReferMinima = Value
        End Set
    End Property

    Property ReferMaxima() As Double
        Get
            ReferMaxima = mrubReferMaxima
        End Get
        Set(ByVal Value As Double)
            mrubReferMaxima = Value
        End Set
    End Property

    Property ValorMinimo() As Double
        Get
            ValorMinimo = mrubValorMinimo
        End Get
        Set(ByVal Value As Double)
            mrubValorMinimo = Value
        End Set
    End Property

    Property ValorMaximo() As Double
        Get
            ValorMaximo = mrubValorMaximo
        End Get
        Set(ByVal Value As Double)
            mrubValorMaximo = Value
        End Set
    End Property

    Property OrdemEmissao() As Short
        Get
            OrdemEmissao = mrubOrdemEmissao
        End Get
        Set(ByVal Value As Short)
            mrubOrdemEmissao = Value
        End Set
    End Property

    Property Vinculacao() As String
        Get
            Vinculacao = mrubVinculacao
        End Get
        Set(ByVal Value As String)
            mrubVinculacao = Value
        End Set
    End Property

    Property IndImpressao() As Short
        Get
            IndImpressao = mrubIndImpressao
        End Get
        Set(ByVal Value As Short)
            mrubIndImpressao = Value
        End Set
    End Property

    Property Prioridade() As Short
        Get
            Prioridade = mrubPrioridade
        End Get
        Set(ByVal Value As Short)
            mrubPrioridade = Value
        End Set
    End Property

    Property CodigoRegra() As String
        Get
            CodigoRegra = mrubCodigoRegra
        End Get
        Set(ByVal Value As String)
            mrubCodigoRegra = Value
        End Set
    End Property

    ''' <summary>
    ''' There is no setter. MontaSetRegra selects G.regDenominacao alongside each item, so the rule
    ''' name is expected to come from that recordset.
    ''' </summary>
    ReadOnly Property NomeRegra() As String
        Get
            NomeRegra = mvarNomeRegra
        End Get
    End Property

    Property ValorUnitario() As Double
        Get
            ValorUnitario = mrubValorUnitario
        End Get
        Set(ByVal Value As Double)
            mrubValorUnitario = Value
        End Set
    End Property

    Property GravaFicha() As Short
        Get
            GravaFicha = mrubGravaFicha
        End Get
        Set(ByVal Value As Short)
            mrubGravaFicha = Value
        End Set
    End Property

    Property ParticipaRateio() As Short
        Get
            ParticipaRateio = mrubParticipaRateio
        End Get
        Set(ByVal Value As Short)
            mrubParticipaRateio = Value
        End Set
    End Property

    Property RateioRubrBase() As Short
        Get
            RateioRubrBase = mrubRateioRubrBase
        End Get
        Set(ByVal Value As Short)
            mrubRateioRubrBase = Value
        End Set
    End Property

    Property AutoComplem() As Short
        Get
            AutoComplem = mrubAutoComplem
        End Get
        Set(ByVal Value As Short)
            mrubAutoComplem = Value
        End Set
    End Property

    Property ESRefDivCHDia() As Short
        Get
            ESRefDivCHDia = mrubESRefDivCHDia
        End Get
        Set(ByVal Value As Short)
            mrubESRefDivCHDia = Value
        End Set
    End Property

    Property ESCompEvento() As Short
        Get
            ESCompEvento = mrubESCompEvento
        End Get
        Set(ByVal Value As Short)
            mrubESCompEvento = Value
        End Set
    End Property

    Property EnqRubFixa() As Short
        Get
            EnqRubFixa = mrubEnqRubFixa
        End Get
        Set(ByVal Value As Short)
            mrubEnqRubFixa = Value
        End Set
    End Property


    Property Habilitada() As Short
        Get
            Habilitada = mrubHabilitada
        End Get
        Set(ByVal Value As Short)
            mrubHabilitada = Value
        End Set
    End Property

    ''' <summary>
    ''' Used as the company filter by MontaSetRegra, MontaSetDescr, MontaSet, MontaSetTabESocial,
    ''' MontaSetPrior and MontaSetTfr. MontaSetESocial does not use it.
    ''' </summary>
    Property CodEmpresa() As String
        Get
            CodEmpresa = mrubCodEmpresa
        End Get
        Set(ByVal Value As String)
            mrubCodEmpresa = Value
        End Set
    End Property


    Property ESNatRub() As Integer
        Get
            ESNatRub = mrubESNatRub
        End Get
        Set(ByVal Value As Integer)
            mrubESNatRub = Value
        End Set
    End Property

    ''' <summary>
    ''' Together with NroFilLocal, CodEmpresa and CodigoRubrica, this forms the lookup key used by
    ''' MontaSetTabESocial. MontaSetESocial takes its local company and branch as parameters
    ''' instead.
    ''' </summary>
    Property CodEmpLocal() As String
        Get
            CodEmpLocal = mrubCodEmpLocal
        End Get
        Set(ByVal Value As String)
            mrubCodEmpLocal = Value
        End Set
    End Property

    Property ESObservacao() As String
        Get
            ESObservacao = mrubESObservacao
        End Get
        Set(ByVal Value As String)
            mrubESObservacao = Value
        End Set
    End Property

    Property NroFilLocal() As Short
        Get
            NroFilLocal = mrubNroFilLocal
        End Get
        Set(ByVal Value As Short)
            mrubNroFilLocal = Value
        End Set
    End Property

    Property ESTipoProcessoINSS() As Short
        Get
            ESTipoProcessoINSS = mrubESTipoProcessoINSS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcessoINSS = Value
        End Set
    End Property

    Property ESNroProcessoINSS() As String
        Get
            ESNroProcessoINSS = mrubESNroProcessoINSS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcessoINSS = Value
        End Set
    End Property

    Property ESExtDecProcessoINSS() As Short
        Get
            ESExtDecProcessoINSS = mrubESExtDecProcessoINSS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcessoINSS = Value
        End Set
    End Property


    Property ESTipoProcessoIRRF() As Short
        Get
            ESTipoProcessoIRRF = mrubESTipoProcessoIRRF
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcessoIRRF = Value
        End Set
    End Property

    Property ESNroProcessoIRRF() As String
        Get
            ESNroProcessoIRRF = mrubESNroProcessoIRRF
        End Get
        Set(ByVal Value As String)
            mrubESNroProcessoIRRF = Value
        End Set
    End Property

    Property ESTipoProcessoFGTS() As Short
        Get
            ESTipoProcessoFGTS = mrubESTipoProcessoFGTS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcessoFGTS = Value
        End Set
    End Property

    Property ESNroProcessoFGTS() As String
        Get
            ESNroProcessoFGTS = mrubESNroProcessoFGTS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcessoFGTS = Value
        End Set
    End Property


    Property ESTipoProcessoSIND() As Short
        Get
            ESTipoProcessoSIND = mrubESTipoProcessoSIND
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcessoSIND = Value
        End Set
    End Property

    Property ESNroProcessoSIND() As String
        Get
            ESNroProcessoSIND = mrubESNroProcessoSIND
        End Get
        Set(ByVal Value As String)
            mrubESNroProcessoSIND = Value
        End Set
    End Property


    Property ESINSS() As Short
        Get
            ESINSS = mrubESINSS
        End Get
        Set(ByVal Value As Short)
            mrubESINSS = Value
        End Set
    End Property

    Property ESIRRF() As Short
        Get
            ESIRRF = mrubESIRRF
        End Get
        Set(ByVal Value As Short)
            mrubESIRRF = Value
        End Set
    End Property

    Property ESFGTS() As Short
        Get
            ESFGTS = mrubESFGTS
        End Get
        Set(ByVal Value As Short)
            mrubESFGTS = Value
        End Set
    End Property

    Property ESFator() As Double
        Get
            ESFator = mrubESFator
        End Get
        Set(ByVal Value As Double)
            mrubESFator = Value
        End Set
    End Property

    Property ESVlUnit() As Double
        Get
            ESVlUnit = mrubESVlUnit
        End Get
        Set(ByVal Value As Double)
            mrubESVlUnit = Value
        End Set
    End Property

    Property ESContrSind() As Short
        Get
            ESContrSind = mrubESContrSind
        End Get
        Set(ByVal Value As Short)
            mrubESContrSind = Value
        End Set
    End Property

    Property ESRepDSR() As Short
        Get
            ESRepDSR = mrubESRepDSR
        End Get
        Set(ByVal Value As Short)
            mrubESRepDSR = Value
        End Set
    End Property

    Property ESRep13S() As Short
        Get
            ESRep13S = mrubESRep13S
        End Get
        Set(ByVal Value As Short)
            mrubESRep13S = Value
        End Set
    End Property

    Property ESInformativa() As Short
        Get
            ESInformativa = mrubESInformativa
        End Get
        Set(ByVal Value As Short)
            mrubESInformativa = Value
        End Set
    End Property

    Property ESRepFerias() As Short
        Get
            ESRepFerias = mrubESRepFerias
        End Get
        Set(ByVal Value As Short)
            mrubESRepFerias = Value
        End Set
    End Property

    Property ESRepResc() As Short
        Get
            ESRepResc = mrubESRepResc
        End Get
        Set(ByVal Value As Short)
            mrubESRepResc = Value
        End Set
    End Property

    Property ESAlimFator() As Short
        Get
            ESAlimFator = mrubESAlimFator
        End Get
        Set(ByVal Value As Short)
            mrubESAlimFator = Value
        End Set
    End Property

    Property ESAlimVlUnit() As Short
        Get
            ESAlimVlUnit = mrubESAlimVlUnit
        End Get
        Set(ByVal Value As Short)
            mrubESAlimVlUnit = Value
        End Set
    End Property

    ''' <summary>
    ''' Used three ways: it is the exact item for MontaSet when OpcaoVisual is -1, the lower bound
    ''' of MontaSet's range branch, and the key value in MontaSetTabESocial and MontaSetTfr.
    ''' </summary>
    Property CodigoRubrica() As Short
        Get
            CodigoRubrica = mrubCodigoRubrica
        End Get
        Set(ByVal Value As Short)
            mrubCodigoRubrica = Value
        End Set
    End Property

    ''' <summary>
    ''' Upper bound, inclusive, of the code range used by MontaSet's Case Else branch. It has no
    ''' getter, so it must be set explicitly before each range query.
    ''' </summary>
    WriteOnly Property CodRubricaFinal() As Short
        Set(ByVal Value As Short)
            mrubCodRubFinal = Value
        End Set
    End Property

    ''' <summary>
    ''' The query error handlers in MontaSetRegra, MontaSetDescr, MontaSet, MontaSetESocial and
    ''' MontaSetTabESocial reset this to 0.
    ''' </summary>
    Property Modo() As Short
        Get
            Modo = mvarModo
        End Get
        Set(ByVal Value As Short)
            mvarModo = Value
        End Set
    End Property

    ''' <summary>
    ''' This is the status code from the last Monta* call. The failure paths shown assign
    ''' ROTINA_SEM_DADOS, ROTINA_COM_ERRO or ROTINA_COM_SQL_INVALIDO. The success paths in this file
    ''' do not assign it.
    ''' </summary>
    ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property

    ''' <summary>
    ''' MontaSetTfr refuses to run while this is -1.
    ''' </summary>
    WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property

    WriteOnly Property ExpProc() As Boolean
        Set(ByVal Value As Boolean)
            mvarExpProc = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Loads the company's pay items that are tied to a rule, together with each rule's
    ''' denomination, and then hands them to sMoveDadosRegra. Ordering by rule code and then item
    ''' code keeps all items of one rule in consecutive rows.
    ''' </summary>
    Public Sub MontaSetRegra()
        Dim mvarSQL As String


        On Error GoTo TRATA_ERRO

        ' The connection check below runs after On Error is armed. A missing connection is
        ' reported through CR_ExibeErros rather than a message box, and the routine returns
        ' ROTINA_CANCELADA.
        mvarSQL = ""
        '** instancia o objeto do banco de dados
        '-------------------------------------------------------------------------
        '-- verifica se o banco foi aberto
        If mvarCn Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", MSGBOX_ATENCAO_OKOPTION, MODULO_NOME & " - rotina " & "Método MontaSetRegras")
            mvarRetorno = ROTINA_CANCELADA
            Exit Sub
        End If

        '  SELECT R.rubCodigoRubrica,R.rubDenominacao,R.rubCodigoRegra,G.regDenominacao 
        ' FROM RUBRICA R, REM_REGRA G 
        ' WHERE R.rubCodEmpresa='1' AND R.rubCodigoRegra=G.regCodRegra
        '  AND (R.rubCodigoRegra<>'' OR R.rubCodigoRegra  IS NOT NULL)
        'ORDER BY R.rubCodigoRegra,R.rubCodigoRubrica ASC

        '* cria comando SQL
        mvarSQL = "SELECT R.rubCodigoRubrica,R.rubDenominacao,R.rubCodigoRegra,G.regDenominacao "

        '* FROM
        mvarSQL = mvarSQL & " FROM RUBRICA R, REM_REGRA G"

        '* WHERE
        mvarSQL = mvarSQL & " WHERE R.rubCodEmpresa='" & Replace(mrubCodEmpresa, "'", "''") & "'"
        ' This is an inner join, so a pay item whose rule code has no matching REM_REGRA row is
        ' left out of the result.
        mvarSQL = mvarSQL & " AND R.rubCodigoRegra=G.regCodRegra"
        mvarSQL = mvarSQL & " AND (R.rubCodigoRegra<>'' OR R.rubCodigoRegra  IS NOT NULL)"


        '* ORDER BY
        mvarSQL = mvarSQL & " ORDER BY R.rubCodigoRegra,R.rubCodigoRubrica ASC"

        '** monta dataset
        mvarDset = mvarCn.Execute(mvarSQL)

        '-- verifica se ha itens - trata mensagens de erro e aviso
        If mvarDset.EOF = True Then
            ' An empty result leaves mvarDset open but positioned at EOF, and sMoveDadosRegra is
            ' not called.
            mvarRetorno = ROTINA_SEM_DADOS
            Exit Sub
        End If

        '** move os dados para as propriedades
        Call sMoveDadosRegra()

        Exit Sub

' Any runtime error from building the SQL, from Execute, or from sMoveDadosRegra lands here.
TRATA_ERRO:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, MSGBOX_ERRO_OKOPTION, MODULO_NOME & " - rotina " & "Método: MontaSetRegra")
        mvarRetorno = ROTINA_COM_ERRO
        mvarModo = 0
    End Sub
    'DefSetDescr
    Public Sub MontaSetDescr()
        ' Searches the company's pay items by partial denomination, orders them by code, and moves
        ' the first result into the properties through sMoveDados.
        Dim mvarSQL As String

        '** instancia o objeto do banco de dados
        '------------------------------------------------------------------


        '-- verifica se o banco foi aberto
        If mvarCn Is Nothing Then
            ' This check runs before On Error is armed, so a missing connection shows a direct
            ' critical message box instead of going through CR77Lib.oErr.
            VB6.MsgBox6("oRubrica: objeto Banco de Dados não informado!", Microsoft.VisualBasic.MsgBoxStyle.OkOnly + Microsoft.VisualBasic.MsgBoxStyle.Critical, MODULO_NOME & " - rotina " & "Método MontaSetDescr")
            mvarRetorno = ROTINA_COM_ERRO
            Exit Sub
        End If

        On Error GoTo TRATA_ERRO

        '* cria comando SQL
        mvarSQL = "SELECT * FROM RUBRICA "

        '* WHERE
        If mvarOptArgum = 0 Then
            ' Only pay items of CodEmpresa are matched. An empty
            ' Denominacao gives "%%", which matches every non-null denomination. Doubling
            ' apostrophes keeps the text inside the SQL literal, for example D'AGUA becomes
            ' D''AGUA.
            mvarSQL = mvarSQL & " WHERE rubDenominacao Like '%" & Replace(mrubDenominacao, "'", "''") & "%'"
        Else
            mvarSQL = mvarSQL & " WHERE rubDenominacao Like '%" & Replace(mrubDenominacao, "'", "''") & "%'"
        End If
        ' Appended after the name filter in both branches. A call with Denominacao "SAL" and
        ' CodEmpresa "1" produces "WHERE rubDenominacao Like '%SAL%' AND rubCodEmpresa='1'".
        mvarSQL = mvarSQL & " AND rubCodEmpresa='" & Replace(mrubCodEmpresa, "'", "''") & "'"

        '* ORDER BY
        mvarSQL = mvarSQL & " ORDER BY rubCodigoRubrica ASC"

        '** monta dataset
        mvarDset = mvarCn.Execute(mvarSQL)

        '-- verifica se ha itens - trata mensagens de erro e aviso
        If mvarDset.EOF = True Then
            ' mvarDset is replaced even when empty, so any recordset from an earlier MontaSet call
            ' is gone after this returns.
            mvarRetorno = ROTINA_SEM_DADOS
            Exit Sub
        End If

        '** move os dados para as propriedades
        Call sMoveDados()

        Exit Sub

TRATA_ERRO:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, MSGBOX_ERRO_OKOPTION, MODULO_NOME & " - rotina " & "Método: MontaSetDescr")
        mvarRetorno = ROTINA_COM_ERRO
        mvarModo = 0
    End Sub

    'DefSet
    Public Sub MontaSet()
        ' Main loader: starts from every pay item of CodEmpresa, then narrows the rows according
        ' to mvarOpVisual, and moves the ordered rows into the properties through sMoveDados.
        Dim mvarSQL As String

        '** instancia o objeto do banco de dados
        '------------------------------------------------------------------
        '-- verifica se o banco foi aberto
        If mvarCn Is Nothing Then
            VB6.MsgBox6("oRubrica: objeto Banco de Dados não informado!", Microsoft.VisualBasic.MsgBoxStyle.OkOnly + Microsoft.VisualBasic.MsgBoxStyle.Critical, MODULO_NOME & " - rotina " & "Método MontaSet")
            mvarRetorno = ROTINA_COM_ERRO
            Exit Sub
        End If
        On Error GoTo TRATA_ERRO

        '* cria comando SQL
        mvarSQL = "SELECT * FROM RUBRICA "

        '* FROM
        mvarSQL = mvarSQL & " WHERE rubCodEmpresa='" & Replace(mrubCodEmpresa, "'", "''") & "'"

        '* WHERE
        Select Case mvarOpVisual
            ' Case -1 selects exactly one item. CodigoRubrica is a Short, so it is concatenated
            ' without quotes, for example "AND rubCodigoRubrica=120".
            Case -1
                '** visual - modo exclusao/consulta (faixa fixa)
                mvarSQL = mvarSQL & " AND rubCodigoRubrica=" & mrubCodigoRubrica

            ' String filters double any apostrophe so the value stays inside its SQL literal.
            Case RUBRICA_VISUAL_TIPO
                '-- visual x-folha x-tipo
                mvarSQL = mvarSQL & " AND rubTipo='" & Replace(mrubTipo, "'", "''") & "'"

            Case RUBRICA_VISUAL_COMPOS
                '-- visual x-folha x-tipo
                mvarSQL = mvarSQL & " AND rubComposicao='" & Replace(mrubComposicao, "'", "''") & "'"

            ' Both conditions are ANDed, so only items matching the type and the composition are
            ' returned.
            Case RUBRICA_VISUAL_TIPO_COMPOS
                '-- visual x-folha x-tipo

                mvarSQL = mvarSQL & " AND rubTipo='" & Replace(mrubTipo, "'", "''") & "'"

                mvarSQL = mvarSQL & " AND rubComposicao='" & Replace(mrubComposicao, "'", "''") & "'"

            ' This case deliberately appends nothing, which returns every pay item of the company.
            Case RUBRICA_ABERTURA_FOLHA
                '-- visual x-folha x-tipo

            Case Else
                '* visual x-folha x-tipo

                '* faixa
                mvarSQL = mvarSQL & " AND rubCodigoRubrica>=" & mrubCodigoRubrica
                ' The range is inclusive at both ends. CodigoRubrica 100 and CodRubricaFinal 199
                ' give ">=100 AND <=199". If the final code is below the start, no rows match and
                ' Retorno becomes ROTINA_SEM_DADOS.
                mvarSQL = mvarSQL & " AND rubCodigoRubrica<=" & mrubCodRubFinal
        End Select


        '* ORDER BY
        mvarSQL = mvarSQL & " ORDER BY rubCodigoRubrica ASC"

        '** monta dataset
        mvarDset = mvarCn.Execute(mvarSQL)

        '-- verifica se ha itens - trata mensagens de erro e aviso
        If mvarDset.EOF = True Then
            ' Returning here means sMoveDados is skipped and the properties keep their previous
            ' values.
            mvarRetorno = ROTINA_SEM_DADOS
            Exit Sub
        End If

        '** move os dados para as propriedades
        Call sMoveDados()

        Exit Sub

TRATA_ERRO:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, MSGBOX_ERRO_OKOPTION, MODULO_NOME & " - rotina " & "Método: MontaSet")
        mvarRetorno = ROTINA_COM_ERRO
        mvarModo = 0
    End Sub

    'DefSet
#If VB_VENDA_SERVICO_WEB_AVANCADO = "S" Then
    ''' <summary>
    ''' Only compiled when VB_VENDA_SERVICO_WEB_AVANCADO equals "S". It lists every pay item with
    ''' its eSocial process columns for the given local company and branch, then fills both the base
    ''' fields and the process fields from the same row.
    ''' </summary>
    Public Sub MontaSetESocial(ByVal pCodEmpLocal As String, ByVal pNroFilLocal As Short)
        Dim mvarSQL As String

        '** instancia o objeto do banco de dados
        '------------------------------------------------------------------
        '-- verifica se o banco foi aberto
        If mvarCn Is Nothing Then
            VB6.MsgBox6("oRubrica: objeto Banco de Dados não informado!", Microsoft.VisualBasic.MsgBoxStyle.OkOnly + Microsoft.VisualBasic.MsgBoxStyle.Critical, MODULO_NOME & " - rotina " & "Método MontaSet")
            mvarRetorno = ROTINA_COM_ERRO
            Exit Sub
        End If
        On Error GoTo TRATA_ERRO

        '* cria comando SQL
        mvarSQL = "SELECT R.*, P.rubCodEmpLocal, p.rubNroFilLocal, p.rubESTipoProcessoINSS, " & _
                  " p.rubESNroProcessoINSS , p.rubESExtDecProcessoINSS, p.rubESTipoProcessoIRRF, p.rubESNroProcessoIRRF, p.rubESTipoProcessoFGTS," & _
                  " p.rubESNroProcessoFGTS , p.rubESTipoProcessoSIND, p.rubESNroProcessoSIND, p.rubESTipoProcesso1INSS, p.rubESNroProcesso1INSS," & _
                  " p.rubESExtDecProcesso1INSS , p.rubESTipoProcesso1IRRF, p.rubESNroProcesso1IRRF, p.rubESTipoProcesso1FGTS, p.rubESNroProcesso1FGTS," & _
                  " p.rubESTipoProcesso1SIND , p.rubESNroProcesso1SIND, p.rubESTipoProcesso2INSS, p.rubESNroProcesso2INSS, p.rubESExtDecProcesso2INSS," & _
                  " p.rubESTipoProcesso2IRRF , p.rubESNroProcesso2IRRF, p.rubESTipoProcesso2FGTS, p.rubESNroProcesso2FGTS, p.rubESTipoProcesso2SIND," & _
                  " p.rubESNroProcesso2SIND , p.rubESTipoProcesso3INSS, p.rubESNroProcesso3INSS, p.rubESExtDecProcesso3INSS, p.rubESTipoProcesso3IRRF," & _
                  " p.rubESNroProcesso3IRRF , p.rubESTipoProcesso3FGTS, p.rubESNroProcesso3FGTS, p.rubESTipoProcesso3SIND, p.rubESNroProcesso3SIND," & _
                  " p.rubESTipoProcesso4INSS , p.rubESNroProcesso4INSS, p.rubESExtDecProcesso4INSS, p.rubESTipoProcesso4IRRF, p.rubESNroProcesso4IRRF," & _
                  " p.rubESTipoProcesso4FGTS , p.rubESNroProcesso4FGTS, p.rubESTipoProcesso4SIND, p.rubESNroProcesso4SIND, p.rubESTipoProcesso5INSS," & _
                  " p.rubESNroProcesso5INSS , p.rubESExtDecProcesso5INSS, p.rubESTipoProcesso5IRRF, p.rubESNroProcesso5IRRF, p.rubESTipoProcesso5FGTS," & _
                  " p.rubESNroProcesso5FGTS , p.rubESTipoProcesso5SIND, p.rubESNroProcesso5SIND, p.rubESTipoProcesso6INSS, p.rubESNroProcesso6INSS," & _
                  " p.rubESExtDecProcesso6INSS , p.rubESTipoProcesso6IRRF, p.rubESNroProcesso6IRRF, p.rubESTipoProcesso6FGTS, p.rubESNroProcesso6FGTS," & _
                  " p.rubESTipoProcesso6SIND , p.rubESNroProcesso6SIND, p.rubESTipoProcesso7INSS, p.rubESNroProcesso7INSS, p.rubESExtDecProcesso7INSS," & _
                  " p.rubESTipoProcesso7IRRF , p.rubESNroProcesso7IRRF, p.rubESTipoProcesso7FGTS, p.rubESNroProcesso7FGTS, p.rubESTipoProcesso7SIND," & _
                  " p.rubESNroProcesso7SIND , p.rubESTipoProcesso8INSS, p.rubESNroProcesso8INSS, p.rubESExtDecProcesso8INSS, p.rubESTipoProcesso8IRRF," & _
                  " p.rubESNroProcesso8IRRF , p.rubESTipoProcesso8FGTS, p.rubESNroProcesso8FGTS, p.rubESTipoProcesso8SIND, p.rubESNroProcesso8SIND," & _
                  " p.rubESTipoProcesso9INSS , p.rubESNroProcesso9INSS, p.rubESExtDecProcesso9INSS, p.rubESTipoProcesso9IRRF, p.rubESNroProcesso9IRRF," & _
                  " p.rubESTipoProcesso9FGTS , p.rubESNroProcesso9FGTS, p.rubESTipoProcesso9SIND, p.rubESNroProcesso9SIND "


        ' The additional INSS process column groups are selected only when ESO_S1010_TAB_RUBRICA
        ' has the extDecisaoCP8 column. This lets the same query run against databases that lack
        ' those columns.
        If CR77Lib.oModObj.CR_f77ExisteColunaTabela("ESO_S1010_TAB_RUBRICA", "extDecisaoCP8") = True Then
            mvarSQL = mvarSQL & " ,p.rubESTipoProcesso8INSS, p.rubESNroProcesso8INSS, p.rubESExtDecProcesso8INSS, " & _
                  " p.rubESTipoProcesso9INSS, p.rubESNroProcesso9INSS, p.rubESExtDecProcesso9INSS, " & _
                  " p.rubESTipoProcesso10INSS, p.rubESNroProcesso10INSS, p.rubESExtDecProcesso10INSS, " & _
                  " p.rubESTipoProcesso11INSS, p.rubESNroProcesso11INSS, p.rubESExtDecProcesso11INSS, " & _
                  " p.rubESTipoProcesso12INSS, p.rubESNroProcesso12INSS, p.rubESExtDecProcesso12INSS, " & _
                  " p.rubESTipoProcesso13INSS, p.rubESNroProcesso13INSS, p.rubESExtDecProcesso13INSS, " & _
                  " p.rubESTipoProcesso14INSS, p.rubESNroProcesso14INSS, p.rubESExtDecProcesso14INSS, " & _
                  " p.rubESTipoProcesso15INSS, p.rubESNroProcesso15INSS, p.rubESExtDecProcesso15INSS "

        End If

        ' The RPPS process groups are appended unconditionally, so RUBRICA_ESOCIAL_PROCESSOS must
        ' have all of these columns or Execute raises an error and control goes to TRATA_ERRO.
        mvarSQL = mvarSQL & " ,p.rubESTipoProcessoRPPS, p.rubESNroProcessoRPPS, p.rubESExtDecProcessoRPPS, " & _
                  " p.rubESTipoProcesso1RPPS, p.rubESNroProcesso1RPPS, p.rubESExtDecProcesso1RPPS, " & _
                  " p.rubESTipoProcesso2RPPS, p.rubESNroProcesso2RPPS, p.rubESExtDecProcesso2RPPS, " & _
                  " p.rubESTipoProcesso3RPPS, p.rubESNroProcesso3RPPS, p.rubESExtDecProcesso3RPPS, " & _
                  " p.rubESTipoProcesso4RPPS, p.rubESNroProcesso4RPPS, p.rubESExtDecProcesso4RPPS, " & _
                  " p.rubESTipoProcesso5RPPS, p.rubESNroProcesso5RPPS, p.rubESExtDecProcesso5RPPS, " & _
                  " p.rubESTipoProcesso6RPPS, p.rubESNroProcesso6RPPS, p.rubESExtDecProcesso6RPPS, " & _
                  " p.rubESTipoProcesso7RPPS, p.rubESNroProcesso7RPPS, p.rubESExtDecProcesso7RPPS, " & _
                  " p.rubESTipoProcesso8RPPS, p.rubESNroProcesso8RPPS, p.rubESExtDecProcesso8RPPS, " & _
                  " p.rubESTipoProcesso9RPPS, p.rubESNroProcesso9RPPS, p.rubESExtDecProcesso9RPPS "

        '* FROM
        mvarSQL = mvarSQL & " FROM (RUBRICA R LEFT JOIN RUBRICA_ESOCIAL_PROCESSOS P "

        '* FROM
        mvarSQL = mvarSQL & " ON (R.rubCodigoRubrica=P.rubCodigoRubrica NULL"
        ' The join keeps each RUBRICA row even when no process row matches. The NULL, $[ ] and %
        ' markers are not plain SQL; they are left for CR_Traduz to rewrite before execution.
        mvarSQL = mvarSQL & " AND R.rubCodEmpresa = P.rubCodEmpresa NULL"
        mvarSQL = mvarSQL & " AND P.rubCodEmpLocal NULL = $[" & pCodEmpLocal & "]"
        ' No WHERE clause follows, so the rows are not limited to mrubCodEmpresa. Only the joined
        ' process columns depend on pCodEmpLocal and pNroFilLocal.
        mvarSQL = mvarSQL & " AND P.rubNroFilLocal NULL = %" & pNroFilLocal & "))"

        '* ORDER BY

        mvarSQL = mvarSQL & " ORDER BY R.rubCodigoRubrica ASC"

        Dim lSQLGerado As CRSql80.CRSql
        lSQLGerado = CR77Lib.oSQL
        ' A failed translation reports the translator's message together with the generated text,
        ' then returns ROTINA_COM_SQL_INVALIDO without executing anything.
        If Not lSQLGerado.CR_Traduz(mvarSQL) Then
            CR77Lib.oErr.CR_TrataErros(ERR_TRADUZSQL, lSQLGerado.CR_MsgErro & vbNewLine & lSQLGerado.CR_SQLGerado, MSGBOX_ERRO_OKOPTION, MODULO_NOME & " - rotina MontaSetESocial")
            mvarRetorno = ROTINA_COM_SQL_INVALIDO
            Exit Sub
        Else
            '** monta dataset
            mvarDset = mvarCn.Execute(lSQLGerado.CR_SQLGerado)
        End If
        ' Releases only this local reference. CR77Lib.oSQL itself is left as it was.
        lSQLGerado = Nothing

        '-- verifica se ha itens - trata mensagens de erro e aviso
        If mvarDset.EOF = True Then
            mvarRetorno = ROTINA_SEM_DADOS
            Exit Sub
        End If

        '** move os dados para as propriedades
        Call sMoveDados()
        ' Must run after sMoveDados on the same current row. It adds the eSocial process fields on
        ' top of the base pay item fields.
        Call sMoveDadosTabESocial()

        Exit Sub

TRATA_ERRO:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, MSGBOX_ERRO_OKOPTION, MODULO_NOME & " - rotina " & "Método: MontaSetESocial")
        mvarRetorno = ROTINA_COM_ERRO
        mvarModo = 0
    End Sub
    'DefSet
#End If
    ''' <summary>
    ''' Reads the eSocial process row for one pay item at one local company and branch into the
    ''' process properties. All four key properties must be set first, because each becomes an
    ''' equality condition.
    ''' </summary>
    Public Sub MontaSetTabESocial()
        Dim mvarSQL As String

        '** instancia o objeto do banco de dados
        '------------------------------------------------------------------
        '-- verifica se o banco foi aberto
        If mvarCn Is Nothing Then
            VB6.MsgBox6("oRubrica: objeto Banco de Dados não informado!", Microsoft.VisualBasic.MsgBoxStyle.OkOnly + Microsoft.VisualBasic.MsgBoxStyle.Critical, MODULO_NOME & " - rotina " & "Método MontaSet")
            mvarRetorno = ROTINA_COM_ERRO
            Exit Sub
        End If
        On Error GoTo TRATA_ERRO

        '* cria comando SQL
        mvarSQL = "SELECT * FROM RUBRICA_ESOCIAL_PROCESSOS "

        '* FROM
        mvarSQL = mvarSQL & " WHERE rubCodEmpresa='" & Replace(mrubCodEmpresa, "'", "''") & "'"
        ' The numeric keys are concatenated unquoted and the text keys have their apostrophes
        ' doubled. For example, CodigoRubrica 5 and NroFilLocal 2 give "rubCodigoRubrica=5 ...
        ' rubNroFilLocal=2".
        mvarSQL = mvarSQL & " AND rubCodigoRubrica=" & mrubCodigoRubrica
        mvarSQL = mvarSQL & " AND rubCodEmpLocal='" & Replace(mrubCodEmpLocal, "'", "''") & "'"
        mvarSQL = mvarSQL & " AND rubNroFilLocal=" & mrubNroFilLocal

        '** monta dataset
        mvarDset = mvarCn.Execute(mvarSQL)



        '-- verifica se ha itens - trata mensagens de erro e aviso
        If mvarDset.EOF = True Then
            ' ROTINA_SEM_DADOS here means the item has no process row for that local company and
            ' branch. The process properties keep whatever values they held before.
            mvarRetorno = ROTINA_SEM_DADOS
            Exit Sub
        End If

        '** move os dados para as propriedades
        Call sMoveDadosTabESocial()

        ' sMoveDadosTabESocial alone is called here, so the base pay item properties are left
        ' untouched.
        Exit Sub

TRATA_ERRO:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, MSGBOX_ERRO_OKOPTION, MODULO_NOME & " - rotina " & "Método: MontaSetTabESocial")
        mvarRetorno = ROTINA_COM_ERRO
        mvarModo = 0
    End Sub


    ''' <summary>
    ''' Lists the company's pay items linked to payroll type pCodFol, ordered by priority and then
    ''' code. It uses mvarDaux, so the main recordset from MontaSet stays intact.
    ''' </summary>
    Public Sub MontaSetPrior(ByVal pCodFol As String)
        'obtem dados do recordset
        Dim mvarSQL As String
        '** instancia o objeto do banco de dados
        '------------------------------------------------------------------

        On Error GoTo TRATA_ERRO

        '* cria comando SQL
        mvarSQL = "SELECT rubCodigoRubrica, rubDenominacao, rubPrioridade "

        '* FROM
        mvarSQL = mvarSQL & " FROM RUBRICA, TIPOFOLHA_RUBRICA "   '
        ' The old-style join between RUBRICA and TIPOFOLHA_RUBRICA is completed by the
        ' rubCodigoRubrica=ttrCodigoRubrica condition below.
        mvarSQL = mvarSQL & " WHERE rubCodEmpresa='" & Replace(mrubCodEmpresa, "'", "''") & "'"
        mvarSQL = mvarSQL & " AND ttrTipoFolha='" & Replace(pCodFol, "'", "''") & "'"
        ' Excludes items of type B and items whose composition is G or F, even when they are
        ' linked to the payroll type.
        mvarSQL = mvarSQL & " AND rubTipo<> 'B' and rubComposicao<>'G' and rubComposicao<>'F'"
        mvarSQL = mvarSQL & " AND rubCodigoRubrica=ttrCodigoRubrica"
        '* ORDER BY
        mvarSQL = mvarSQL & " ORDER BY rubPrioridade, rubCodigoRubrica"

        '** monta dataset
        mvarDaux = mvarCn.Execute(mvarSQL)

        '-- verifica se ha itens - trata mensagens de erro e aviso
        If mvarDaux.EOF = True Then
            ' Unlike the other loaders, this routine does not check mvarCn first. A missing
            ' connection raises an error at Execute, which is handled by TRATA_ERRO.
            mvarRetorno = ROTINA_SEM_DADOS
            Exit Sub
        End If

        '** move os dados para as propriedades
        Call sMoveDadosPrior()

        Exit Sub
TRATA_ERRO:
        ' Unlike MontaSet, this handler leaves mvarModo unchanged.
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, MSGBOX_ERRO_OKOPTION, MODULO_NOME & " - rotina " & "Método: MontaSet(Prior)")
        mvarRetorno = ROTINA_COM_ERRO

    End Sub

    ''' <summary>
    ''' Lists every payroll type of the company and marks which ones are linked to CodigoRubrica.
    ''' The result goes into mvarDaux and is handed to sMoveDadosTfr.
    ''' </summary>
    Public Sub MontaSetTfr()
        'obtem dados de tipos de folhas associados a rubrica
        Dim mvarSQL As String


        '-------------------------------------------------------------------------
        '-- verifica paramatros minimos obrigatorios
        '-- banco de dados
        On Error GoTo TRATA_ERRO
        mvarSQL = ""

        ' TipoBanco -1 is treated as insufficient parameters. The routine stops before any SQL is
        ' built and returns ROTINA_COM_SQL_INVALIDO.
        If mvarTipoBanco = -1 Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_PARAMS_INSUFICIENTES, "", MSGBOX_ERRO_OKOPTION, MODULO_NOME & " - rotina " & "Método: MontaSet(tfr)")
            mvarRetorno = ROTINA_COM_SQL_INVALIDO
            Exit Sub
        End If

        '** cria comando SQL
        '--------------------------------------------------
        '*   SELECT T.tflCodFolha, T.tflControleVerba,R.ttrCodigoRubrica
        '*   FROM TIPOFOLHA T LEFT JOIN TIPOFOLHA_RUBRICA R
        '*   ON T.tflCodFolha=R.ttrTipoFolha@
        '*   AND R.ttrCodigoRubrica=%1
        '*   WHERE T.tflCodEmpresa =$[1]
        '*   ORDER BY T.tflCodFolha ASC
        '--------------------------------------------------
        mvarSQL = "SELECT DISTINCT T.tflCodFolha, T.tflDenominRotina,R.ttrCodigoRubrica"

        '* FROM
        mvarSQL = mvarSQL & " FROM (TIPOFOLHA T LEFT JOIN TIPOFOLHA_RUBRICA R"
        '-- juncao
        mvarSQL = mvarSQL & " ON (T.tflCodFolha=R.ttrTipoFolha@"
        '-- juncao
        mvarSQL = mvarSQL & " AND R.ttrCodigoRubrica NULL=%" & mrubCodigoRubrica
        ' The item condition sits in the ON clause, not in WHERE, so every payroll type of the
        ' company still appears. For types not linked to the pay item, ttrCodigoRubrica is NULL.
        ' DISTINCT drops repeated rows.
        mvarSQL = mvarSQL & "))"


        '* WHERE
        mvarSQL = mvarSQL & " WHERE T.tflCodEmpresa =$[" & mrubCodEmpresa & "]"

        '* ORDER BY
        mvarSQL = mvarSQL & " ORDER BY T.tflCodFolha ASC"

        '** traducao do sql
        Dim lSQLGerado As CRSql80.CRSql
        lSQLGerado = CR77Lib.oSQL
        ' Only the translated text is executed. The raw string containing the @, $[ ] and %
        ' markers is never sent to the connection directly.
        If lSQLGerado.CR_Traduz(mvarSQL) = True Then
            '** monta dataset
            mvarDaux = mvarCn.Execute(lSQLGerado.CR_SQLGerado)
        Else
            '* erro na traducao do comando SQL
            CR77Lib.oErr.CR_TrataErros(ERR_TRADUZSQL, lSQLGerado.CR_MsgErro & vbNewLine & lSQLGerado.CR_SQLGerado, MSGBOX_ERRO_OKOPTION, MODULO_NOME & " - rotina " & "Método: MontaSet(tfr)")
            ' This exit leaves mvarDaux holding its previous result.
            mvarRetorno = ROTINA_COM_SQL_INVALIDO
            Exit Sub
        End If
        ' Only the local reference is cleared here; the shared CR77Lib.oSQL object remains
        ' available to later calls.
        lSQLGerado = Nothing

        '-- verifica se ha itens - trata mensagens de erro e aviso
        If mvarDaux.EOF = True Then
            ' Because of the left join, this branch is reached only when the company has no
            ' payroll types at all.
            mvarRetorno = ROTINA_SEM_DADOS
            Exit Sub
        End If

        '** move os dados para as propriedades
        Call sMoveDadosTfr()

        Exit Sub

TRATA_ERRO:
        ' This handler uses CR_ExibeErros like MontaSetRegra, and like MontaSetPrior it leaves
        ' mvarModo unchanged.
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, MSGBOX_ERRO_OKOPTION, MODULO_NOME & " - rotina " & "Método: MontaSet(tfr)")
        mvarRetorno = ROTINA_COM_ERRO
    End Sub

End Class
