Option Strict Off
Option Explicit On

''' <summary>
''' Consultas gravadas da exportação flexível da ficha financeira: o cabeçalho de cada consulta
''' fica em GRL_INFOR_ALVO_N (griCodInfAlvo, griDenominacao, griTipoBanco, griPropSentenca) e as
''' cláusulas em GRL_INFOR_ALVO_CLAUS_N (tipo de cláusula, segmento e texto do segmento).
''' TipoBanco é o grupo de consultas da tela (50 = exportação da ficha financeira); TpBanco é a
''' classe do banco de dados.
''' Retorno: 0 - registro carregado, 1 - nenhum registro (ou fim da série), 2 - erro.
''' </summary>
Friend Class o76InformacaoAlvo
    Implements IDisposable

    ''' <summary>
    ''' Connection that fComando attaches to every command it builds. Of the public methods, only
    ''' MontaSetCons and BuscaClausulaCons test it for Nothing before running a query, and both
    ''' answer with Retorno 2.
    ''' </summary>
    Private mvarCn As ADODB.Connection
    ''' <summary>
    ''' Cursor over the consultation headers, opened by MontaSetCons and advanced by LeProximoCons.
    ''' It is separate from mvarDsetClaus, so the clauses of the current consultation can be walked
    ''' while the header list keeps its position.
    ''' </summary>
    Private mvarDset As ADODB.Recordset
    Private mvarDsetClaus As ADODB.Recordset
    ''' <summary>
    ''' Outcome of the last call that sets it. It starts at 1 in New, so reading Retorno before any
    ''' call reports that nothing is loaded.
    ''' </summary>
    Private mvarRetorno As Short
    Private mvarTpBanco As Short

    ''' <summary>
    ''' TipoBanco, CodInfAlvo and PropSentenca together select a consultation's clauses in
    ''' BuscaClausulaCons and fSalvaClausulaCons. The header key used by SalvaCons, Exclui and
    ''' ExcluiClausula is only TipoBanco plus CodInfAlvo.
    ''' </summary>
    Private mgriTipoBanco As Short
    Private mgriCodInfAlvo As String
    Private mgriDenominacao As String
    Private mgriPropSentenca As Short
    ''' <summary>
    ''' Held as two-digit text and turned back into a number with Val when written, so "07" and "7"
    ''' reach grcCodClausula as the same value 7.
    ''' </summary>
    Private mgrcCodClausula As String
    Private mgrcNroSegmento As Short
    Private mgrcTextoSegmento As String

#Region "Propriedades"
    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
        End Set
    End Property

    ''' <summary>Classe do banco de dados.</summary>
    Public WriteOnly Property TpBanco() As Short
        Set(ByVal Value As Short)
            mvarTpBanco = Value
        End Set
    End Property

    ''' <summary>Grupo das consultas (griTipoBanco).</summary>
    Public Property TipoBanco() As Short
        Get
            TipoBanco = mgriTipoBanco
        End Get
        Set(ByVal Value As Short)
            mgriTipoBanco = Value
        End Set
    End Property

    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property

    Public Property CodInfAlvo() As String
        Get
            CodInfAlvo = mgriCodInfAlvo
        End Get
        Set(ByVal Value As String)
            mgriCodInfAlvo = Value
        End Set
    End Property

    Public Property Denominacao() As String
        Get
            Denominacao = mgriDenominacao
        End Get
        Set(ByVal Value As String)
            mgriDenominacao = Value
        End Set
    End Property

    Public Property PropSentenca() As Short
        Get
            PropSentenca = mgriPropSentenca
        End Get
        Set(ByVal Value As Short)
            mgriPropSentenca = Value
        End Set
    End Property

    ''' <summary>Tipo da cláusula com dois dígitos ("01" empresa … "10", "40" campos, "41" opção).</summary>
    Public Property CodClausula() As String
        Get
            CodClausula = mgrcCodClausula
        End Get
        Set(ByVal Value As String)
            ' Val, then CInt, then Format pads the value to two digits. For example, "7" becomes
            ' "07", "40" stays "40", "3x" becomes "03", and text with no leading digits gives Val
            ' 0, so "00". Codes above 99 keep all their digits.
            mgrcCodClausula = Format(CInt(Val(Value)), "00")
        End Set
    End Property

    Public Property NroSegmento() As Short
        Get
            NroSegmento = mgrcNroSegmento
        End Get
        Set(ByVal Value As Short)
            mgrcNroSegmento = Value
        End Set
    End Property

    Public Property TextoSegmento() As String
        Get
            TextoSegmento = mgrcTextoSegmento
        End Get
        Set(ByVal Value As String)
            mgrcTextoSegmento = Value
        End Set
    End Property
#End Region

    ''' <summary>Lista as consultas do grupo TipoBanco em ordem de código.</summary>
    Public Sub MontaSetCons()
        On Error GoTo Err_MontaSet
        Dim sSql As String

        If mvarCn Is Nothing Then
            VBLibrary.VB6Methods.MsgBox6("o76InformacaoAlvo:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSetCons")
            mvarRetorno = 2
            Exit Sub
        End If

        ' Dropping the previous cursor first means a failed query leaves mvarDset as Nothing, so a
        ' later LeProximoCons ends at once with Retorno 1 instead of walking an old list.
        mvarDset = Nothing
        sSql = "SELECT griCodInfAlvo, griDenominacao, griPropSentenca FROM GRL_INFOR_ALVO_N"
        sSql = sSql & " WHERE griTipoBanco = ? ORDER BY griCodInfAlvo ASC"
        ' The single Short value is bound as an adInteger parameter for the one ? marker.
        mvarDset = fComando(sSql, mgriTipoBanco).Execute()

        ' An empty group gives Retorno 1 and leaves the header fields holding whatever they held
        ' before.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        sMoveDadosCons()
        Exit Sub

Err_MontaSet:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76InformacaoAlvo - Método: MontaSetCons")
        mvarRetorno = 2
    End Sub

    Public Sub LeProximoCons()
        ' Errors here are not reported. The checks below still make a reading loop end with
        ' Retorno 1 once the set is missing or exhausted.
        On Error Resume Next
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        ' The EOF test comes before MoveNext because ADO raises an error when MoveNext is called
        ' on a recordset already at EOF.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        mvarDset.MoveNext()
        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            sMoveDadosCons()
        End If
    End Sub

    ''' <summary>
    ''' Lê as cláusulas da consulta CodInfAlvo (de PropSentenca) em ordem de cláusula e segmento;
    ''' pCodClausula &gt; 0 lê só as daquele tipo.
    ''' </summary>
    Public Sub BuscaClausulaCons(ByVal pCodClausula As Short)
        On Error GoTo Err_Busca
        Dim sSql As String
        ' Values are added in the same order as their ? markers are appended to sSql. The optional
        ' clause filter must therefore come after the three fixed key values.
        Dim vPar As New System.Collections.Generic.List(Of Object)

        If mvarCn Is Nothing Then
            VBLibrary.VB6Methods.MsgBox6("o76InformacaoAlvo:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: BuscaClausulaCons")
            mvarRetorno = 2
            Exit Sub
        End If

        mvarDsetClaus = Nothing
        sSql = "SELECT grcCodClausula, grcNroSegmento, grcTextoSegmento FROM GRL_INFOR_ALVO_CLAUS_N"
        sSql = sSql & " WHERE grcTipoBanco = ? AND grcCodInfAlvo = ? AND grcPropSentenca = ?"
        vPar.Add(mgriTipoBanco)
        ' The code is trimmed here just as in every other statement of the class, so the same
        ' CodInfAlvo always addresses the same rows.
        vPar.Add(fCodigo(mgriCodInfAlvo))
        vPar.Add(mgriPropSentenca)
        ' Zero or a negative value reads every clause type. For example, 40 restricts the result
        ' to rows whose grcCodClausula is 40.
        If pCodClausula > 0 Then
            sSql = sSql & " AND grcCodClausula = ?"
            vPar.Add(pCodClausula)
        End If
        ' With this order, the segments of one clause arrive one after another in ascending
        ' segment number, before the next clause starts.
        sSql = sSql & " ORDER BY grcCodClausula ASC, grcNroSegmento ASC"
        mvarDsetClaus = fComando(sSql, vPar.ToArray()).Execute()

        If mvarDsetClaus.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        sMoveDadosClausula()
        Exit Sub

Err_Busca:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76InformacaoAlvo - Método: BuscaClausulaCons")
        mvarRetorno = 2
    End Sub

    Public Sub LeProximoClausulaCons()
        On Error Resume Next
        If mvarDsetClaus Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        If mvarDsetClaus.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        mvarDsetClaus.MoveNext()
        If mvarDsetClaus.EOF Then
            mvarRetorno = 1
        Else
            sMoveDadosClausula()
        End If
    End Sub

    ''' <summary>
    ''' Grava o cabeçalho da consulta CodInfAlvo. pInclusao diferente de zero inclui a consulta
    ''' (recusa se o código já existe); zero altera a denominação, incluindo se não existir.
    ''' </summary>
    Public Sub SalvaCons(ByVal pInclusao As Short)
        On Error GoTo Err_Salva
        Dim rs As ADODB.Recordset
        Dim bExiste As Boolean
        Dim sSql As String

        rs = fComando("SELECT COUNT(*) AS Qtde FROM GRL_INFOR_ALVO_N WHERE griTipoBanco = ? AND griCodInfAlvo = ?", _
                      mgriTipoBanco, fCodigo(mgriCodInfAlvo)).Execute()
        ' Existence is decided by the count of headers with the same group and trimmed code, not
        ' by fetching the row itself.
        bExiste = CInt(rs.Fields("Qtde").Value) > 0

        If bExiste And pInclusao <> 0 Then
            VBLibrary.VB6Methods.MsgBox6("Consulta " & mgriCodInfAlvo & " já cadastrada!", MsgBoxStyle.Critical, "Crítica")
            mvarRetorno = 2
            Exit Sub
        End If

        ' The update rewrites only the denominação and PropSentenca. Group and code form the key,
        ' so they cannot be changed through SalvaCons.
        If bExiste Then
            sSql = "UPDATE GRL_INFOR_ALVO_N SET griDenominacao = ?, griPropSentenca = ?"
            sSql = sSql & " WHERE griTipoBanco = ? AND griCodInfAlvo = ?"
            fComando(sSql, mgriDenominacao, mgriPropSentenca, mgriTipoBanco, fCodigo(mgriCodInfAlvo)).Execute()
        Else
            sSql = "INSERT INTO GRL_INFOR_ALVO_N (griTipoBanco, griCodInfAlvo, griDenominacao, griPropSentenca) VALUES (?, ?, ?, ?)"
            fComando(sSql, mgriTipoBanco, fCodigo(mgriCodInfAlvo), mgriDenominacao, mgriPropSentenca).Execute()
        End If
        mvarRetorno = 0
        Exit Sub

Err_Salva:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76InformacaoAlvo - Método: SalvaCons")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Grava o segmento NroSegmento da cláusula CodClausula da consulta CodInfAlvo com o texto
    ''' pTexto. True quando gravou.
    ''' </summary>
    Public Function fSalvaClausulaCons(ByVal pTexto As String) As Boolean
        On Error GoTo Err_Salva
        Dim sSql As String

        ' The segment is replaced by a delete followed by an insert on the full key: group, code,
        ' PropSentenca, clause number and segment. The clause code goes back to a number here, so
        ' "07" becomes 7.
        fComando("DELETE FROM GRL_INFOR_ALVO_CLAUS_N WHERE grcTipoBanco = ? AND grcCodInfAlvo = ? AND grcPropSentenca = ? AND grcCodClausula = ? AND grcNroSegmento = ?", _
                 mgriTipoBanco, fCodigo(mgriCodInfAlvo), mgriPropSentenca, CShort(Val(mgrcCodClausula)), mgrcNroSegmento).Execute()

        sSql = "INSERT INTO GRL_INFOR_ALVO_CLAUS_N (grcTipoBanco, grcCodInfAlvo, grcPropSentenca, grcCodClausula, grcNroSegmento, grcTextoSegmento)"
        sSql = sSql & " VALUES (?, ?, ?, ?, ?, ?)"
        fComando(sSql, mgriTipoBanco, fCodigo(mgriCodInfAlvo), mgriPropSentenca, CShort(Val(mgrcCodClausula)), mgrcNroSegmento, pTexto).Execute()
        ' The in-memory text is updated only after both commands have run without error.
        mgrcTextoSegmento = pTexto
        mvarRetorno = 0
        fSalvaClausulaCons = True
        Exit Function

Err_Salva:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76InformacaoAlvo - Método: fSalvaClausulaCons")
        mvarRetorno = 2
        fSalvaClausulaCons = False
    End Function

    ''' <summary>Próximo código livre de consulta do grupo TipoBanco (maior código numérico + 1).</summary>
    Public Function ConsultaProxIncl() As Integer
        On Error GoTo Err_Prox
        Dim rs As ADODB.Recordset

        ' Casting before MAX gives the numeric maximum. With codes "9" and "10", MAX returns 10
        ' and the next code is 11, whereas a text comparison would have picked "9".
        rs = fComando("SELECT MAX(CAST(griCodInfAlvo AS INT)) AS Ultimo FROM GRL_INFOR_ALVO_N WHERE griTipoBanco = ?", mgriTipoBanco).Execute()
        ' In a group with no consultations, MAX yields one row holding NULL, and the first free
        ' code is 1.
        If rs.EOF OrElse IsDBNull(rs.Fields("Ultimo").Value) Then
            ConsultaProxIncl = 1
        Else
            ConsultaProxIncl = CInt(rs.Fields("Ultimo").Value) + 1
        End If
        Exit Function

Err_Prox:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76InformacaoAlvo - Método: ConsultaProxIncl")
        ' Zero marks failure and cannot be confused with a real result, which is never below 1.
        ConsultaProxIncl = 0
    End Function

    ''' <summary>Exclui a consulta CodInfAlvo e suas cláusulas.</summary>
    Public Sub Exclui()
        On Error GoTo Err_Exclui

        ' Clauses are removed first. If that step fails, Retorno is already 2 and the header is
        ' kept.
        ExcluiClausula()
        If mvarRetorno <> 0 Then Exit Sub
        fComando("DELETE FROM GRL_INFOR_ALVO_N WHERE griTipoBanco = ? AND griCodInfAlvo = ?", mgriTipoBanco, fCodigo(mgriCodInfAlvo)).Execute()
        mvarRetorno = 0
        Exit Sub

Err_Exclui:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76InformacaoAlvo - Método: Exclui")
        mvarRetorno = 2
    End Sub

    ''' <summary>Exclui todas as cláusulas da consulta CodInfAlvo.</summary>
    Public Sub ExcluiClausula()
        On Error GoTo Err_Exclui

        ' Removes every clause of the code in this group, whatever its PropSentenca.
        fComando("DELETE FROM GRL_INFOR_ALVO_CLAUS_N WHERE grcTipoBanco = ? AND grcCodInfAlvo = ?", mgriTipoBanco, fCodigo(mgriCodInfAlvo)).Execute()
        mvarRetorno = 0
        Exit Sub

Err_Exclui:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76InformacaoAlvo - Método: ExcluiClausula")
        mvarRetorno = 2
    End Sub

    Private Sub sMoveDadosCons()
        On Error GoTo Err_MoveDados
        With mvarDset
            ' NULL columns become "" or 0, so the properties never hold DBNull.
            mgriCodInfAlvo = If(IsDBNull(.Fields("griCodInfAlvo").Value), "", CStr(.Fields("griCodInfAlvo").Value))
            mgriDenominacao = If(IsDBNull(.Fields("griDenominacao").Value), "", CStr(.Fields("griDenominacao").Value))
            mgriPropSentenca = If(IsDBNull(.Fields("griPropSentenca").Value), 0S, CShort(.Fields("griPropSentenca").Value))
        End With
        mvarRetorno = 0
        Exit Sub

Err_MoveDados:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76InformacaoAlvo - Método: MoveDadosCons")
        mvarRetorno = 2
    End Sub

    Private Sub sMoveDadosClausula()
        On Error GoTo Err_MoveDados
        With mvarDsetClaus
            ' A NULL clause number becomes "00". Other values get the same two-digit format as the
            ' CodClausula setter.
            mgrcCodClausula = Format(If(IsDBNull(.Fields("grcCodClausula").Value), 0, CInt(.Fields("grcCodClausula").Value)), "00")
            mgrcNroSegmento = If(IsDBNull(.Fields("grcNroSegmento").Value), 0S, CShort(.Fields("grcNroSegmento").Value))
            mgrcTextoSegmento = If(IsDBNull(.Fields("grcTextoSegmento").Value), "", CStr(.Fields("grcTextoSegmento").Value))
        End With
        mvarRetorno = 0
        Exit Sub

Err_MoveDados:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76InformacaoAlvo - Método: MoveDadosClausula")
        mvarRetorno = 2
    End Sub

    ' Código da consulta como gravado (sem espaços nas pontas)
    Private Function fCodigo(ByVal pCodigo As String) As String
        Return Trim(pCodigo)
    End Function

    '--------------------------------------------------------------------------
    ' Comando com parâmetros posicionais (?) na conexão da classe
    '--------------------------------------------------------------------------
    Private Function fComando(ByVal pSql As String, ByVal ParamArray pValores() As Object) As ADODB.Command
        ' Builds a command whose positional ? markers are filled in the order of pValores. The
        ' parameter type follows each value's runtime type: Nothing or DBNull becomes a NULL
        ' adVarChar, and Short, Integer or Byte become adInteger. Anything else is converted with
        ' CStr and sent as adVarWChar, sized to its length with a minimum of 1, so "" still gets
        ' size 1.
        Dim cmd As New ADODB.Command
        Dim v As Object
        Dim s As String
        cmd.ActiveConnection = mvarCn
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        cmd.CommandText = pSql
        For Each v In pValores
            If v Is Nothing OrElse IsDBNull(v) Then
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 1, DBNull.Value))
            ElseIf TypeOf v Is Short OrElse TypeOf v Is Integer OrElse TypeOf v Is Byte Then
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, CInt(v)))
            Else
                s = CStr(v)
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(s)), s))
            End If
        Next
        Return cmd
    End Function

    Public Sub New()
        MyBase.New()
        mvarCn = Nothing
        mvarDset = Nothing
        mvarDsetClaus = Nothing
        mvarTpBanco = -1
        ' Retorno starts at 1 (nothing loaded) until a read or write sets it.
        mvarRetorno = 1
        mgriCodInfAlvo = ""
        mgriDenominacao = ""
        mgrcCodClausula = ""
        mgrcTextoSegmento = ""
    End Sub

    ''' <summary>
    ''' Releases both recordset references. The connection is left alone, because it is supplied and
    ''' owned by the caller through BD.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        mvarDset = Nothing
        mvarDsetClaus = Nothing
        GC.SuppressFinalize(Me)
    End Sub
End Class
