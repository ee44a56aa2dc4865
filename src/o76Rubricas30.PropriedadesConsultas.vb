' Holds one payroll item (a RUBRICA row) and its eSocial process settings as properties, and loads
' them from an ADODB connection through a set of MontaSet query methods. A caller sets BD and
' CodEmpresa, plus whatever filter properties the chosen method reads, and then calls that method.
' Each method builds its SQL from those fields and runs it on the connection. A non-empty result
' goes to a sMoveDados routine; an empty or failed one sets Retorno. MontaSetESocial and
' MontaSetTfr first write their query in CR_Traduz notation and execute only the translated text.
' MontaSetPrior and MontaSetTfr keep their results in mvarDaux, so the main recordset in mvarDset
' is left alone.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class o76Rubricas30

    '--- DECLARAÇÃO DAS VARIÁVEIS LOCAIS ---

    '*** VARIÁVEIS LOCAIS - E-SOCIAL ***

    '--- PROPRIEDADES ---

    Public Property ESTipoProcesso9FGTS() As Short
        Get
            ESTipoProcesso9FGTS = mrubESTipoProcesso9FGTS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso9FGTS = Value
        End Set
    End Property
    ''' <summary>
    ''' The process 9 number pairs with ESTipoProcesso9FGTS above, and the SIND pair below follows
    ''' the same pattern. The type is held as Short and the process number as String, matching the
    ''' rubESTipoProcesso9FGTS and rubESNroProcesso9FGTS columns selected in MontaSetESocial.
    ''' </summary>
    Public Property ESNroProcesso9FGTS() As String
        Get
            ESNroProcesso9FGTS = mrubESNroProcesso9FGTS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso9FGTS = Value
        End Set
    End Property
    Public Property ESTipoProcesso9SIND() As Short
        Get
            ESTipoProcesso9SIND = mrubESTipoProcesso9SIND
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso9SIND = Value
        End Set
    End Property
    Public Property ESNroProcesso9SIND() As String
        Get
            ESNroProcesso9SIND = mrubESNroProcesso9SIND
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso9SIND = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting a connection also resets Modo to 0. The error handlers of MontaSetRegra,
    ''' MontaSetDescr, MontaSet, MontaSetESocial and MontaSetTabESocial reset it to 0 as well. Every
    ''' query method runs on the connection stored here, and MontaSetPrior is the only one that does
    ''' not first check it for Nothing.
    ''' </summary>
    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
            mvarModo = 0
        End Set
    End Property
    Public Property Denominacao() As String
        Get
            Denominacao = mrubDenominacao
        End Get
        Set(ByVal Value As String)
            mrubDenominacao = Value
        End Set
    End Property
    ''' <summary>
    ''' The folha code and DenomRotina below belong to the TIPOFOLHA side of the data that
    ''' MontaSetTfr queries, not to the RUBRICA row itself.
    ''' </summary>
    Public Property CodFolha() As String
        Get
            CodFolha = mtfrCodFolha
        End Get
        Set(ByVal Value As String)
            mtfrCodFolha = Value
        End Set
    End Property
    ''' <summary>
    ''' There is no setter, so callers can only read this value. It is assigned inside the class,
    ''' not through this property.
    ''' </summary>
    Public ReadOnly Property DenomRotina() As String
        Get
            DenomRotina = mtfrDenomRotina
        End Get
    End Property
    Public Property NomeReduzido() As String
        Get
            NomeReduzido = mrubNomeReduzido
        End Get
        Set(ByVal Value As String)
            mrubNomeReduzido = Value
        End Set
    End Property
    ''' <summary>
    ''' Chooses the filter branch in MontaSet. -1 selects one code, 1 filters by Tipo, 2 by
    ''' Composicao, 3 by both, 4 applies no extra filter, and any other value selects a code range.
    ''' </summary>
    Public WriteOnly Property OpcaoVisual() As Short
        Set(ByVal Value As Short)
            mvarOpVisual = Value
        End Set
    End Property
    ''' <summary>
    ''' Chooses how MontaSetDescr matches Denominacao. 0 requires the name to start with the text;
    ''' any other value accepts the text anywhere in the name.
    ''' </summary>
    Public WriteOnly Property OpcaoArgum() As Short
        Set(ByVal Value As Short)
            mvarOptArgum = Value
        End Set
    End Property
    ''' <summary>
    ''' MontaSet cases 1 and 3 filter on this value, and MontaSetPrior excludes rows whose rubTipo
    ''' is 'B'.
    ''' </summary>
    Public Property Tipo() As String
        Get
            Tipo = mrubTipo
        End Get
        Set(ByVal Value As String)
            mrubTipo = Value
        End Set
    End Property
    ''' <summary>
    ''' MontaSet cases 2 and 3 filter on this value, and MontaSetPrior excludes rows whose
    ''' rubComposicao is 'G' or 'F'.
    ''' </summary>
    Public Property Composicao() As String
        Get
            Composicao = mrubComposicao
        End Get
        Set(ByVal Value As String)
            mrubComposicao = Value
        End Set
    End Property
    Public Property TipoReferencia() As String
        Get
            TipoReferencia = mrubTipoReferencia
        End Get
        Set(ByVal Value As String)
            mrubTipoReferencia = Value
        End Set
    End Property
    Public Property ReferMinima() As Double
        Get
            ReferMinima = mrubReferMinima
        End Get
        Set(ByVal Value As Double)
            mrubReferMinima = Value
        End Set
    End Property
    Public Property ReferMaxima() As Double
        Get
            ReferMaxima = mrubReferMaxima
        End Get
        Set(ByVal Value As Double)
            mrubReferMaxima = Value
        End Set
    End Property
    Public Property ValorMinimo() As Double
        Get
            ValorMinimo = mrubValorMinimo
        End Get
        Set(ByVal Value As Double)
            mrubValorMinimo = Value
        End Set
    End Property
    Public Property ValorMaximo() As Double
        Get
            ValorMaximo = mrubValorMaximo
        End Get
        Set(ByVal Value As Double)
            mrubValorMaximo = Value
        End Set
    End Property
    Public Property OrdemEmissao() As Short
        Get
            OrdemEmissao = mrubOrdemEmissao
        End Get
        Set(ByVal Value As Short)
            mrubOrdemEmissao = Value
        End Set
    End Property
    Public Property Vinculacao() As String
        Get
            Vinculacao = mrubVinculacao
        End Get
        Set(ByVal Value As String)
            mrubVinculacao = Value
        End Set
    End Property
    Public Property IndImpressao() As Short
        Get
            IndImpressao = mrubIndImpressao
        End Get
        Set(ByVal Value As Short)
            mrubIndImpressao = Value
        End Set
    End Property
    ''' <summary>
    ''' MontaSetPrior orders its result by the rubPrioridade column first and by item code second.
    ''' </summary>
    Public Property Prioridade() As Short
        Get
            Prioridade = mrubPrioridade
        End Get
        Set(ByVal Value As Short)
            mrubPrioridade = Value
        End Set
    End Property
    ''' <summary>
    ''' MontaSetRegra joins on this code to REM_REGRA.regCodRegra. NomeRegra below is read-only, so
    ''' callers cannot set it.
    ''' </summary>
    Public Property CodigoRegra() As String
        Get
            CodigoRegra = mrubCodigoRegra
        End Get
        Set(ByVal Value As String)
            mrubCodigoRegra = Value
        End Set
    End Property
    Public ReadOnly Property NomeRegra() As String
        Get
            NomeRegra = mvarNomeRegra
        End Get
    End Property
    Public Property ValorUnitario() As Double
        Get
            ValorUnitario = mrubValorUnitario
        End Get
        Set(ByVal Value As Double)
            mrubValorUnitario = Value
        End Set
    End Property
    Public Property GravaFicha() As Short
        Get
            GravaFicha = mrubGravaFicha
        End Get
        Set(ByVal Value As Short)
            mrubGravaFicha = Value
        End Set
    End Property
    Public Property ParticipaRateio() As Short
        Get
            ParticipaRateio = mrubParticipaRateio
        End Get
        Set(ByVal Value As Short)
            mrubParticipaRateio = Value
        End Set
    End Property
    Public Property RateioRubrBase() As Short
        Get
            RateioRubrBase = mrubRateioRubrBase
        End Get
        Set(ByVal Value As Short)
            mrubRateioRubrBase = Value
        End Set
    End Property
    Public Property AutoComplem() As Short
        Get
            AutoComplem = mrubAutoComplem
        End Get
        Set(ByVal Value As Short)
            mrubAutoComplem = Value
        End Set
    End Property
    Public Property ESRefDivCHDia() As Short
        Get
            ESRefDivCHDia = mrubESRefDivCHDia
        End Get
        Set(ByVal Value As Short)
            mrubESRefDivCHDia = Value
        End Set
    End Property
    Public Property ESindApurIR() As Short
        Get
            ESindApurIR = mrubESindApurIR
        End Get
        Set(ByVal Value As Short)
            mrubESindApurIR = Value
        End Set
    End Property
    Public Property ESCompEvento() As Short
        Get
            ESCompEvento = mrubESCompEvento
        End Get
        Set(ByVal Value As Short)
            mrubESCompEvento = Value
        End Set
    End Property
    Public Property EnqRubFixa() As Short
        Get
            EnqRubFixa = mrubEnqRubFixa
        End Get
        Set(ByVal Value As Short)
            mrubEnqRubFixa = Value
        End Set
    End Property
    Public Property Habilitada() As Short
        Get
            Habilitada = mrubHabilitada
        End Get
        Set(ByVal Value As Short)
            mrubHabilitada = Value
        End Set
    End Property
    ''' <summary>
    ''' Every query in this file filters on this company code. The plain SQL queries double any
    ''' apostrophe before quoting it. The translated queries place it inside a $[ ] marker instead.
    ''' </summary>
    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mrubCodEmpresa
        End Get
        Set(ByVal Value As String)
            mrubCodEmpresa = Value
        End Set
    End Property

    ''' <summary>
    ''' This is the only eSocial field here declared as Integer; the other indicator fields are
    ''' Short.
    ''' </summary>
    Public Property ESNatRub() As Integer
        Get
            ESNatRub = mrubESNatRub
        End Get
        Set(ByVal Value As Integer)
            mrubESNatRub = Value
        End Set
    End Property
    ''' <summary>
    ''' Together with CodEmpresa, CodigoRubrica and NroFilLocal, this forms the four-part key that
    ''' MontaSetTabESocial uses to find one RUBRICA_ESOCIAL_PROCESSOS row.
    ''' </summary>
    Public Property CodEmpLocal() As String
        Get
            CodEmpLocal = mrubCodEmpLocal
        End Get
        Set(ByVal Value As String)
            mrubCodEmpLocal = Value
        End Set
    End Property
    Public Property ESObservacao() As String
        Get
            ESObservacao = mrubESObservacao
        End Get
        Set(ByVal Value As String)
            mrubESObservacao = Value
        End Set
    End Property
    Public Property NroFilLocal() As Short
        Get
            NroFilLocal = mrubNroFilLocal
        End Get
        Set(ByVal Value As Short)
            mrubNroFilLocal = Value
        End Set
    End Property
    ''' <summary>
    ''' These type and number pairs, for INSS, IRRF, FGTS and SIND, correspond by name to the
    ''' unnumbered process columns selected from RUBRICA_ESOCIAL_PROCESSOS. Only INSS also carries
    ''' an ExtDec value.
    ''' </summary>
    Public Property ESTipoProcessoINSS() As Short
        Get
            ESTipoProcessoINSS = mrubESTipoProcessoINSS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcessoINSS = Value
        End Set
    End Property
    Public Property ESNroProcessoINSS() As String
        Get
            ESNroProcessoINSS = mrubESNroProcessoINSS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcessoINSS = Value
        End Set
    End Property
    Public Property ESExtDecProcessoINSS() As Short
        Get
            ESExtDecProcessoINSS = mrubESExtDecProcessoINSS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcessoINSS = Value
        End Set
    End Property
    Public Property ESTipoProcessoIRRF() As Short
        Get
            ESTipoProcessoIRRF = mrubESTipoProcessoIRRF
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcessoIRRF = Value
        End Set
    End Property
    Public Property ESNroProcessoIRRF() As String
        Get
            ESNroProcessoIRRF = mrubESNroProcessoIRRF
        End Get
        Set(ByVal Value As String)
            mrubESNroProcessoIRRF = Value
        End Set
    End Property
    Public Property ESTipoProcessoFGTS() As Short
        Get
            ESTipoProcessoFGTS = mrubESTipoProcessoFGTS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcessoFGTS = Value
        End Set
    End Property
    Public Property ESNroProcessoFGTS() As String
        Get
            ESNroProcessoFGTS = mrubESNroProcessoFGTS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcessoFGTS = Value
        End Set
    End Property
    Public Property ESTipoProcessoSIND() As Short
        Get
            ESTipoProcessoSIND = mrubESTipoProcessoSIND
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcessoSIND = Value
        End Set
    End Property
    Public Property ESNroProcessoSIND() As String
        Get
            ESNroProcessoSIND = mrubESNroProcessoSIND
        End Get
        Set(ByVal Value As String)
            mrubESNroProcessoSIND = Value
        End Set
    End Property
    Public Property ESINSS() As Short
        Get
            ESINSS = mrubESINSS
        End Get
        Set(ByVal Value As Short)
            mrubESINSS = Value
        End Set
    End Property
    Public Property ESIRRF() As Short
        Get
            ESIRRF = mrubESIRRF
        End Get
        Set(ByVal Value As Short)
            mrubESIRRF = Value
        End Set
    End Property
    Public Property ESFGTS() As Short
        Get
            ESFGTS = mrubESFGTS
        End Get
        Set(ByVal Value As Short)
            mrubESFGTS = Value
        End Set
    End Property
    Public Property ESFator() As Double
        Get
            ESFator = mrubESFator
        End Get
        Set(ByVal Value As Double)
            mrubESFator = Value
        End Set
    End Property
    Public Property ESVlUnit() As Double
        Get
            ESVlUnit = mrubESVlUnit
        End Get
        Set(ByVal Value As Double)
            mrubESVlUnit = Value
        End Set
    End Property
    Public Property ESContrSind() As Short
        Get
            ESContrSind = mrubESContrSind
        End Get
        Set(ByVal Value As Short)
            mrubESContrSind = Value
        End Set
    End Property
    Public Property ESRepDSR() As Short
        Get
            ESRepDSR = mrubESRepDSR
        End Get
        Set(ByVal Value As Short)
            mrubESRepDSR = Value
        End Set
    End Property
    Public Property ESRep13S() As Short
        Get
            ESRep13S = mrubESRep13S
        End Get
        Set(ByVal Value As Short)
            mrubESRep13S = Value
        End Set
    End Property
    Public Property ESInformativa() As Short
        Get
            ESInformativa = mrubESInformativa
        End Get
        Set(ByVal Value As Short)
            mrubESInformativa = Value
        End Set
    End Property
    Public Property ESRepFerias() As Short
        Get
            ESRepFerias = mrubESRepFerias
        End Get
        Set(ByVal Value As Short)
            mrubESRepFerias = Value
        End Set
    End Property
    Public Property ESRepResc() As Short
        Get
            ESRepResc = mrubESRepResc
        End Get
        Set(ByVal Value As Short)
            mrubESRepResc = Value
        End Set
    End Property
    Public Property ESAlimFator() As Short
        Get
            ESAlimFator = mrubESAlimFator
        End Get
        Set(ByVal Value As Short)
            mrubESAlimFator = Value
        End Set
    End Property
    Public Property ESAlimVlUnit() As Short
        Get
            ESAlimVlUnit = mrubESAlimVlUnit
        End Get
        Set(ByVal Value As Short)
            mrubESAlimVlUnit = Value
        End Set
    End Property
    ''' <summary>
    ''' The code is concatenated into SQL without quotes. It serves as the exact match in MontaSet
    ''' case -1 and MontaSetTabESocial, the lower bound of the MontaSet range, and the link filter
    ''' in MontaSetTfr.
    ''' </summary>
    Public Property CodigoRubrica() As Short
        Get
            CodigoRubrica = mrubCodigoRubrica
        End Get
        Set(ByVal Value As Short)
            mrubCodigoRubrica = Value
        End Set
    End Property
    ''' <summary>
    ''' This is the inclusive upper bound used by the default branch of MontaSet, and it is not read
    ''' anywhere else here. If it is lower than CodigoRubrica, that query returns no rows and
    ''' Retorno becomes 1.
    ''' </summary>
    Public WriteOnly Property CodRubricaFinal() As Short
        Set(ByVal Value As Short)
            mrubCodRubFinal = Value
        End Set
    End Property
    Public Property Modo() As Short
        Get
            Modo = mvarModo
        End Get
        Set(ByVal Value As Short)
            mvarModo = Value
        End Set
    End Property
    ''' <summary>
    ''' This is the status left by the query methods. It is set to 1 when the connection is missing,
    ''' when no rows come back, or when MontaSetRegra, MontaSetDescr, MontaSet, MontaSetESocial or
    ''' MontaSetTabESocial raise an error. It is set to 2 when CR_Traduz fails, when TipoBanco is
    ''' -1, or when MontaSetPrior or MontaSetTfr raise an error.
    ''' </summary>
    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property
    ''' <summary>
    ''' MontaSetTfr refuses to run while this value is -1.
    ''' </summary>
    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property


    '*** 40810 ***
    Public WriteOnly Property ExpProc() As Boolean
        Set(ByVal Value As Boolean)
            mvarExpProc = Value
        End Set
    End Property
    '*** 40810 ***

    '=== FISICAS OBJETO ===
    '--- Métodos Públicos ---
    Public Sub MontaSetRegra()

        On Error GoTo Erro_Rotina

        Dim vSQL As String
        vSQL = ""

        '* verifica se a propriedade BD foi informada
        If mvarCn Is Nothing Then
            ' Unlike the other methods, which show a message box, this one reports the missing
            ' connection through oErr.CR_ExibeErros with code 1002. Because On Error is already
            ' armed at that point, the check itself runs under the handler.
            oErr.CR_ExibeErros(1002, "", 16, "Método MontaSetRegras", 1)
            mvarRetorno = 1
            Exit Sub
        End If

        ' The comma join to REM_REGRA acts as an inner join, so items whose rule code has no
        ' matching REM_REGRA row are left out. Sorting by rule first and then by item keeps items
        ' of the same rule next to each other for sMoveDadosRegra.
        vSQL = "SELECT R.rubCodigoRubrica,R.rubDenominacao,R.rubCodigoRegra,G.regDenominacao "
        vSQL = vSQL & " FROM RUBRICA R, REM_REGRA G"
        vSQL = vSQL & " WHERE R.rubCodEmpresa='" & Replace(mrubCodEmpresa, "'", "''") & "'"
        vSQL = vSQL & " AND R.rubCodigoRegra=G.regCodRegra"
        vSQL = vSQL & " AND (R.rubCodigoRegra<>'' OR R.rubCodigoRegra  IS NOT NULL)"
        vSQL = vSQL & " ORDER BY R.rubCodigoRegra,R.rubCodigoRubrica ASC"

        ' The new recordset replaces whatever mvarDset held from an earlier MontaSet call.
        mvarDset = mvarCn.Execute(vSQL)

        ' EOF straight after Execute means the query returned no rows. In that case
        ' sMoveDadosRegra is not called, so the properties keep the values they had before.
        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            Call sMoveDadosRegra()
        End If

        Exit Sub

Erro_Rotina:
        ' The error is shown, and then Retorno is set to 1 and Modo to 0, as in the other
        ' handlers.
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSetRegra", 0)
        mvarRetorno = 1
        mvarModo = 0

    End Sub
    Public Sub MontaSetDescr()

        Dim vSQL As String
        vSQL = ""

        '* verifica se a propriedade BD foi informada
        If mvarCn Is Nothing Then
            ' The connection is checked before On Error is armed, so a missing BD is reported by
            ' this message box and never reaches Erro_Rotina.
            VBLibrary.VB6Methods.MsgBox6("oRubrica: objeto Banco de Dados não informado!", MsgBoxStyle.Critical, "Método MontaSetDescr")
            mvarRetorno = 1
            Exit Sub
        End If

        On Error GoTo Erro_Rotina

        ' This search is limited to items of the company in rubCodEmpresa.
        vSQL = "SELECT * FROM RUBRICA "
        vSQL = vSQL & " WHERE rubCodEmpresa='" & Replace(mrubCodEmpresa, "'", "''") & "'"

        ' Example: with Denominacao "Sal", option 0 adds Like 'Sal%', which matches "Salario" but
        ' not "Abono Sal". Any other option adds Like '%Sal%', which matches both. A name such as
        ' D'Agua is sent as D''Agua so that the apostrophe stays inside the string literal.
        If mvarOptArgum = 0 Then
            vSQL = vSQL & " AND rubDenominacao Like '" & Replace(mrubDenominacao, "'", "''") & "%'"
        Else
            vSQL = vSQL & " AND rubDenominacao Like '%" & Replace(mrubDenominacao, "'", "''") & "%'"
        End If

        vSQL = vSQL & " ORDER BY rubCodigoRubrica ASC"

        mvarDset = mvarCn.Execute(vSQL)

        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            ' MontaSetDescr and MontaSet both hand their RUBRICA rows to the same sMoveDados
            ' routine. Because both use SELECT *, the column set it receives is the same.
            Call sMoveDados()
        End If

        Exit Sub

Erro_Rotina:
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSetDescr")
        mvarRetorno = 1
        mvarModo = 0

    End Sub
    Public Sub MontaSet()

        Dim vSQL As String
        vSQL = ""

        '* verifica se a propriedade BD foi informada
        If mvarCn Is Nothing Then
            VBLibrary.VB6Methods.MsgBox6("oRubrica: objeto Banco de Dados não informado!", MsgBoxStyle.Critical, "Método MontaSet")
            mvarRetorno = 1
            Exit Sub
        End If

        On Error GoTo Erro_Rotina

        vSQL = "SELECT * FROM RUBRICA "
        vSQL = vSQL & " WHERE rubCodEmpresa='" & Replace(mrubCodEmpresa, "'", "''") & "'"

        Select Case mvarOpVisual

            Case -1
                ' CodigoRubrica is a Short and is appended unquoted, so this branch matches
                ' exactly one item code within the company.
                vSQL = vSQL & " AND rubCodigoRubrica=" & mrubCodigoRubrica

            Case 1
                vSQL = vSQL & " AND rubTipo='" & Replace(mrubTipo, "'", "''") & "'"

            Case 2
                vSQL = vSQL & " AND rubComposicao='" & Replace(mrubComposicao, "'", "''") & "'"

            Case 3
                vSQL = vSQL & " AND rubTipo='" & Replace(mrubTipo, "'", "''") & "'"
                vSQL = vSQL & " AND rubComposicao='" & Replace(mrubComposicao, "'", "''") & "'"

            ' No condition is added, so every item of the company in CodEmpresa is returned.
            Case 4
                '*

            Case Else
                ' This branch covers 0 and any other value outside -1 to 4, such as 5. Example:
                ' with CodigoRubrica 100 and CodRubricaFinal 199, the query gets "AND
                ' rubCodigoRubrica>=100 AND rubCodigoRubrica<=199", and both ends are included.
                vSQL = vSQL & " AND rubCodigoRubrica>=" & mrubCodigoRubrica
                vSQL = vSQL & " AND rubCodigoRubrica<=" & mrubCodRubFinal

        End Select

        vSQL = vSQL & " ORDER BY rubCodigoRubrica ASC"

        mvarDset = mvarCn.Execute(vSQL)

        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            Call sMoveDados()
        End If

        Exit Sub

Erro_Rotina:
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
        mvarRetorno = 1
        mvarModo = 0

    End Sub

    '*** InfEventos ***
    Public Sub MontaSetESocial(ByVal pCodEmpLocal As String, ByVal pNroFilLocal As Short)

        Dim vSQL As String
        vSQL = ""

        '* verifica se a propriedade BD foi informada
        If mvarCn Is Nothing Then
            VBLibrary.VB6Methods.MsgBox6("oRubrica: objeto Banco de Dados não informado!", MsgBoxStyle.Critical, "Método MontaSet")
            mvarRetorno = 1
            Exit Sub
        End If

        On Error GoTo Erro_Rotina

        ' Each item row comes back with its process settings. The process columns are numbered
        ' slots 1 to 9, plus an unnumbered one, for each of INSS (type, number and ExtDec), IRRF,
        ' FGTS and SIND (type and number).
        vSQL = "SELECT R.*, P.rubCodEmpLocal, p.rubNroFilLocal, p.rubESTipoProcessoINSS,  "
        vSQL = vSQL & " p.rubESNroProcessoINSS , p.rubESExtDecProcessoINSS, p.rubESTipoProcessoIRRF, p.rubESNroProcessoIRRF, p.rubESTipoProcessoFGTS,"
        vSQL = vSQL & " p.rubESNroProcessoFGTS , p.rubESTipoProcessoSIND, p.rubESNroProcessoSIND, p.rubESTipoProcesso1INSS, p.rubESNroProcesso1INSS,"
        vSQL = vSQL & " p.rubESExtDecProcesso1INSS , p.rubESTipoProcesso1IRRF, p.rubESNroProcesso1IRRF, p.rubESTipoProcesso1FGTS, p.rubESNroProcesso1FGTS,"
        vSQL = vSQL & " p.rubESTipoProcesso1SIND , p.rubESNroProcesso1SIND, p.rubESTipoProcesso2INSS, p.rubESNroProcesso2INSS, p.rubESExtDecProcesso2INSS,"
        vSQL = vSQL & " p.rubESTipoProcesso2IRRF , p.rubESNroProcesso2IRRF, p.rubESTipoProcesso2FGTS, p.rubESNroProcesso2FGTS, p.rubESTipoProcesso2SIND,"
        vSQL = vSQL & " p.rubESNroProcesso2SIND , p.rubESTipoProcesso3INSS, p.rubESNroProcesso3INSS, p.rubESExtDecProcesso3INSS, p.rubESTipoProcesso3IRRF,"
        vSQL = vSQL & " p.rubESNroProcesso3IRRF , p.rubESTipoProcesso3FGTS, p.rubESNroProcesso3FGTS, p.rubESTipoProcesso3SIND, p.rubESNroProcesso3SIND,"
        vSQL = vSQL & " p.rubESTipoProcesso4INSS , p.rubESNroProcesso4INSS, p.rubESExtDecProcesso4INSS, p.rubESTipoProcesso4IRRF, p.rubESNroProcesso4IRRF,"
        vSQL = vSQL & " p.rubESTipoProcesso4FGTS , p.rubESNroProcesso4FGTS, p.rubESTipoProcesso4SIND, p.rubESNroProcesso4SIND, p.rubESTipoProcesso5INSS,"
        vSQL = vSQL & " p.rubESNroProcesso5INSS , p.rubESExtDecProcesso5INSS, p.rubESTipoProcesso5IRRF, p.rubESNroProcesso5IRRF, p.rubESTipoProcesso5FGTS,"
        vSQL = vSQL & " p.rubESNroProcesso5FGTS , p.rubESTipoProcesso5SIND, p.rubESNroProcesso5SIND, p.rubESTipoProcesso6INSS, p.rubESNroProcesso6INSS,"
        vSQL = vSQL & " p.rubESExtDecProcesso6INSS , p.rubESTipoProcesso6IRRF, p.rubESNroProcesso6IRRF, p.rubESTipoProcesso6FGTS, p.rubESNroProcesso6FGTS,"
        vSQL = vSQL & " p.rubESTipoProcesso6SIND , p.rubESNroProcesso6SIND, p.rubESTipoProcesso7INSS, p.rubESNroProcesso7INSS, p.rubESExtDecProcesso7INSS,"
        vSQL = vSQL & " p.rubESTipoProcesso7IRRF , p.rubESNroProcesso7IRRF, p.rubESTipoProcesso7FGTS, p.rubESNroProcesso7FGTS, p.rubESTipoProcesso7SIND,"
        vSQL = vSQL & " p.rubESNroProcesso7SIND , p.rubESTipoProcesso8INSS, p.rubESNroProcesso8INSS, p.rubESExtDecProcesso8INSS, p.rubESTipoProcesso8IRRF,"
        vSQL = vSQL & " p.rubESNroProcesso8IRRF , p.rubESTipoProcesso8FGTS, p.rubESNroProcesso8FGTS, p.rubESTipoProcesso8SIND, p.rubESNroProcesso8SIND,"
        vSQL = vSQL & " p.rubESTipoProcesso9INSS , p.rubESNroProcesso9INSS, p.rubESExtDecProcesso9INSS, p.rubESTipoProcesso9IRRF, p.rubESNroProcesso9IRRF,"
        vSQL = vSQL & " p.rubESTipoProcesso9FGTS , p.rubESNroProcesso9FGTS, p.rubESTipoProcesso9SIND, p.rubESNroProcesso9SIND "

        'DEFASAGEM - 51275(R8) por 40905(PCASP)
        If oModObj.CR_f77ExisteColunaTabela("ESO_S1010_TAB_RUBRICA", "extDecisaoCP8") Then
            vSQL = vSQL & " ,p.rubESTipoProcesso8INSS, p.rubESNroProcesso8INSS, p.rubESExtDecProcesso8INSS, "
            vSQL = vSQL & " p.rubESTipoProcesso9INSS, p.rubESNroProcesso9INSS, p.rubESExtDecProcesso9INSS, "
            vSQL = vSQL & " p.rubESTipoProcesso10INSS, p.rubESNroProcesso10INSS, p.rubESExtDecProcesso10INSS, "
            vSQL = vSQL & " p.rubESTipoProcesso11INSS, p.rubESNroProcesso11INSS, p.rubESExtDecProcesso11INSS, "
            vSQL = vSQL & " p.rubESTipoProcesso12INSS, p.rubESNroProcesso12INSS, p.rubESExtDecProcesso12INSS, "
            vSQL = vSQL & " p.rubESTipoProcesso13INSS, p.rubESNroProcesso13INSS, p.rubESExtDecProcesso13INSS, "
            vSQL = vSQL & " p.rubESTipoProcesso14INSS, p.rubESNroProcesso14INSS, p.rubESExtDecProcesso14INSS, "
            vSQL = vSQL & " p.rubESTipoProcesso15INSS, p.rubESNroProcesso15INSS, p.rubESExtDecProcesso15INSS "
        End If

        ' The RPPS slots, unnumbered and 1 to 9 with type, number and ExtDec, are always added,
        ' whatever the column check above returned.
        vSQL = vSQL & " ,p.rubESTipoProcessoRPPS, p.rubESNroProcessoRPPS, p.rubESExtDecProcessoRPPS, "
        vSQL = vSQL & " p.rubESTipoProcesso1RPPS, p.rubESNroProcesso1RPPS, p.rubESExtDecProcesso1RPPS, "
        vSQL = vSQL & " p.rubESTipoProcesso2RPPS, p.rubESNroProcesso2RPPS, p.rubESExtDecProcesso2RPPS, "
        vSQL = vSQL & " p.rubESTipoProcesso3RPPS, p.rubESNroProcesso3RPPS, p.rubESExtDecProcesso3RPPS, "
        vSQL = vSQL & " p.rubESTipoProcesso4RPPS, p.rubESNroProcesso4RPPS, p.rubESExtDecProcesso4RPPS, "
        vSQL = vSQL & " p.rubESTipoProcesso5RPPS, p.rubESNroProcesso5RPPS, p.rubESExtDecProcesso5RPPS, "
        vSQL = vSQL & " p.rubESTipoProcesso6RPPS, p.rubESNroProcesso6RPPS, p.rubESExtDecProcesso6RPPS, "
        vSQL = vSQL & " p.rubESTipoProcesso7RPPS, p.rubESNroProcesso7RPPS, p.rubESExtDecProcesso7RPPS, "
        vSQL = vSQL & " p.rubESTipoProcesso8RPPS, p.rubESNroProcesso8RPPS, p.rubESExtDecProcesso8RPPS, "
        vSQL = vSQL & " p.rubESTipoProcesso9RPPS, p.rubESNroProcesso9RPPS, p.rubESExtDecProcesso9RPPS "

        ' The LEFT JOIN keeps every pay item, even one with no process row for this local company
        ' and branch. For such an item all P columns come back null. Only rows of the company in
        ' CodEmpresa are returned, ordered by code.
        vSQL = vSQL & " FROM (RUBRICA R LEFT JOIN RUBRICA_ESOCIAL_PROCESSOS P "
        ' The join is written in the notation CR_Traduz accepts, using NULL, %, and $[ ] markers,
        ' not in plain SQL. Only the translated text in CR_SQLGerado is sent to the database.
        vSQL = vSQL & " ON (R.rubCodigoRubrica=P.rubCodigoRubrica NULL"
        vSQL = vSQL & " AND R.rubCodEmpresa = P.rubCodEmpresa NULL"
        ' The local company and branch sit in the ON clause rather than in WHERE. Moving them to
        ' WHERE would discard the items that have no matching process row.
        vSQL = vSQL & " AND P.rubCodEmpLocal NULL = $[" & pCodEmpLocal & "]"
        vSQL = vSQL & " AND P.rubNroFilLocal NULL = %" & pNroFilLocal & "))"
        vSQL = vSQL & " WHERE R.rubCodEmpresa =$[" & mrubCodEmpresa & "]"

        vSQL = vSQL & " ORDER BY R.rubCodigoRubrica ASC"

        Dim vTraduz As CRSql80.CRSql
        vTraduz = oSQL

        ' If the translation fails, error 1019 is shown with the translator's message and the
        ' generated SQL, Retorno is set to 2, and nothing is executed.
        If Not vTraduz.CR_Traduz(vSQL, False) Then
            oErr.CR_TrataErros(1019, vTraduz.CR_MsgErro & vbNewLine & vTraduz.CR_SQLGerado, 16, "MontaSetESocial")
            mvarRetorno = 2
            Exit Sub
        End If

        mvarDset = mvarCn.Execute(vTraduz.CR_SQLGerado)
        vTraduz = Nothing

        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            ' Both routines read the same current row of mvarDset. The general item fields are
            ' moved first, and then the process fields from the joined columns.
            Call sMoveDados()
            Call sMoveDadosTabESocial()
        End If

        Exit Sub

Erro_Rotina:
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSetESocial")
        mvarRetorno = 1
        mvarModo = 0

    End Sub

    Public Sub MontaSetTabESocial()

        Dim vSQL As String
        vSQL = ""

        '* verifica se a propriedade BD foi informada
        If mvarCn Is Nothing Then
            VBLibrary.VB6Methods.MsgBox6("oRubrica: objeto Banco de Dados não informado!", MsgBoxStyle.Critical, "Método MontaSet")
            mvarRetorno = 1
            Exit Sub
        End If

        On Error GoTo Erro_Rotina

        ' Example: with CodEmpresa "01", CodigoRubrica 100, CodEmpLocal "02" and NroFilLocal 3,
        ' the query reads WHERE rubCodEmpresa='01' AND rubCodigoRubrica=100 AND
        ' rubCodEmpLocal='02' AND rubNroFilLocal=3.
        vSQL = "SELECT * FROM RUBRICA_ESOCIAL_PROCESSOS "
        vSQL = vSQL & " WHERE rubCodEmpresa='" & Replace(mrubCodEmpresa, "'", "''") & "'"
        vSQL = vSQL & " AND rubCodigoRubrica=" & mrubCodigoRubrica
        vSQL = vSQL & " AND rubCodEmpLocal='" & Replace(mrubCodEmpLocal, "'", "''") & "'"
        vSQL = vSQL & " AND rubNroFilLocal=" & mrubNroFilLocal

        mvarDset = mvarCn.Execute(vSQL)

        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            ' Only the process fields are moved. The general item properties keep whatever an
            ' earlier call left in them.
            Call sMoveDadosTabESocial()
        End If

        Exit Sub

Erro_Rotina:
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSetTabESocial")
        mvarRetorno = 1
        mvarModo = 0

    End Sub

    ''' <summary>
    ''' This method has no connection check. If BD was never set, the Execute call raises an error,
    ''' and Erro_Rotina sets Retorno to 2.
    ''' </summary>
    Public Sub MontaSetPrior(ByVal pCodFol As String)

        Dim vSQL As String
        vSQL = ""

        On Error GoTo Erro_Rotina

        ' The query lists the items linked to folha type pCodFol through TIPOFOLHA_RUBRICA. Items
        ' with Tipo 'B' and those with Composicao 'G' or 'F' are excluded. The rest are sorted by
        ' priority and then by code.
        vSQL = "SELECT rubCodigoRubrica, rubDenominacao, rubPrioridade "
        vSQL = vSQL & " FROM RUBRICA, TIPOFOLHA_RUBRICA  "
        vSQL = vSQL & " WHERE rubCodEmpresa='" & Replace(mrubCodEmpresa, "'", "''") & "'"
        vSQL = vSQL & " AND ttrTipoFolha='" & Replace(pCodFol, "'", "''") & "'"
        vSQL = vSQL & " AND rubTipo<> 'B' and rubComposicao<>'G' and rubComposicao<>'F'"
        vSQL = vSQL & " AND rubCodigoRubrica=ttrCodigoRubrica"
        vSQL = vSQL & " ORDER BY rubPrioridade, rubCodigoRubrica"

        ' The result goes to mvarDaux, so calling this after MontaSet leaves the main item
        ' recordset in mvarDset intact.
        mvarDaux = mvarCn.Execute(vSQL)

        If mvarDaux.EOF Then
            mvarRetorno = 1
        Else
            Call sMoveDadosPrior()
        End If

        Exit Sub

Erro_Rotina:
        ' Unlike the main query methods, this handler sets Retorno to 2 and does not reset Modo.
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet(Prior)")
        mvarRetorno = 2

    End Sub

    Public Sub MontaSetTfr()

        On Error GoTo Erro_Rotina

        Dim vSQL As String
        vSQL = ""

        ' The check happens before any SQL is built. A TipoBanco of -1 stops the method with error
        ' 1020 and Retorno 2.
        If mvarTipoBanco = -1 Then
            oErr.CR_ExibeErros(1020, "", 16, "Método: MontaSet(tfr)", 1)
            mvarRetorno = 2
            Exit Sub
        End If

        ' The query returns every folha type of the company, each paired with the current item
        ' code when the two are linked and with null otherwise. Example: if types M and F exist
        ' and item 100 is linked only to M, the rows are (M, name, 100) and (F, name, null).
        vSQL = "SELECT DISTINCT T.tflCodFolha, T.tflDenominRotina,R.ttrCodigoRubrica"
        vSQL = vSQL & " FROM (TIPOFOLHA T LEFT JOIN TIPOFOLHA_RUBRICA R"
        vSQL = vSQL & " ON (T.tflCodFolha=R.ttrTipoFolha@"
        ' The item code sits in the ON clause, not in WHERE, so folha types that are not linked to
        ' this item still appear, with a null ttrCodigoRubrica.
        vSQL = vSQL & " AND R.ttrCodigoRubrica NULL=%" & mrubCodigoRubrica & ")) WHERE T.tflCodEmpresa =$[" & mrubCodEmpresa & "]"
        vSQL = vSQL & " ORDER BY T.tflCodFolha ASC"

        Dim vTraduz As CRSql80.CRSql
        vTraduz = oSQL

        If Not vTraduz.CR_Traduz(vSQL, False) Then
            ' If the translation fails, error 1013 is shown with the message and the generated
            ' SQL, Retorno is set to 2, and the query is not run.
            oErr.CR_ExibeErros(1013, vTraduz.CR_MsgErro & vbNewLine & vTraduz.CR_SQLGerado, 16, "Método: MontaSet(tfr)", 0)
            mvarRetorno = 2
            Exit Sub
        End If

        mvarDaux = mvarCn.Execute(vTraduz.CR_SQLGerado)
        vTraduz = Nothing

        If mvarDaux.EOF Then
            mvarRetorno = 1
        Else
            ' As in MontaSetPrior, the rows are read from mvarDaux rather than mvarDset.
            Call sMoveDadosTfr()
        End If

        Exit Sub

Erro_Rotina:
        ' Any runtime error is shown and Retorno is set to 2, while Modo is left unchanged.
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet(tfr)", 0)
        mvarRetorno = 2

    End Sub

End Class
