' Wraps one GRUPAMENTO_RUBRICA row, joined to its RUBRICA entry, for reading and writing through
' an ADODB connection that the caller supplies in BDConexao. MontaSet or MontaSetEspecial runs a
' query, keeps the recordset open and copies the first row into the fields through sMoveDados.
' LeProximo then advances through the rest of the rows. Salva and Exclui act on the four key
' fields as they stand at that moment. Each operation reports its outcome in Retorno: 0 for
' success, 1 for no row or end of set, and 2 for an error, which is also shown through oErr.
Imports ADODB

Friend Class o76GrupamRubrica
    Implements IDisposable
    
    '-> Propriedades Locais
    Private mvarCn              As ADODB.Connection
    ''' <summary>
    ''' The open result of the last MontaSet or MontaSetEspecial call. LeProximo moves through it,
    ''' each new query replaces it, and Dispose closes it.
    ''' </summary>
    Private mvarDset            As ADODB.Recordset
    Private mvarRetorno         As Short               '0-Ok 1-Não Encontrado 2-Erro
    Private mvarTotalSet        As Boolean
    ''' <summary>
    ''' Set to -1 by the constructor. Both MontaSet methods refuse to run while it is still -1, so
    ''' the caller must assign BDClasse first.
    ''' </summary>
    Private mvarBDClasse        As Short
    
    '-> Propriedades do Banco de Dados
    Private mgrrCodEmpresa As String
    ''' <summary>
    ''' CodEmpresa, CodGrupo, CodSubGrupo and CodigoRubrica together select the row for Salva and
    ''' Exclui. sMoveDados overwrites all four on every row it reads.
    ''' </summary>
    Private mgrrCodGrupo As Short
    Private mgrrCodSubGrupo As Short
    Private mgrrCodigoRubrica As Short
    ''' <summary>
    ''' Both factors are passed through CR_fFormataValor when read and through CR_DesformatVlr when
    ''' written into SQL text.
    ''' </summary>
    Private mgrrFatorMultipl As Single
    Private mgrrFatorDivisao As Single
    Private mgrrReferValor As Short
    ''' <summary>
    ''' Loaded by sMoveDados, but Salva writes no Reserva column.
    ''' </summary>
    Private mgrrReserva As String
    
    '-> Propriedades de Exibição
    Private mrubDenominacao As String
    
     '-> Propriedades do Banco de Dados
    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mgrrCodEmpresa
        End Get
        Set(wCodEmpresa As String)
            mgrrCodEmpresa = wCodEmpresa
        End Set
    End Property
    Public Property CodGrupo() As Short
        Get
            CodGrupo = mgrrCodGrupo
        End Get
        Set(wCodGrupo As Short)
            mgrrCodGrupo = wCodGrupo
        End Set
    End Property
    Public Property CodSubGrupo() As Short
        Get
            CodSubGrupo = mgrrCodSubGrupo
        End Get
        Set(wCodSubGrupo As Short)
            mgrrCodSubGrupo = wCodSubGrupo
        End Set
    End Property
    Public Property CodigoRubrica() As Short
        Get
            CodigoRubrica = mgrrCodigoRubrica
        End Get
        Set(wCodigoRubrica As Short)
            mgrrCodigoRubrica = wCodigoRubrica
        End Set
    End Property
    Public Property FatorMultipl() As Single
        Get
            FatorMultipl = mgrrFatorMultipl
        End Get
        Set(wFatorMultipl As Single)
            mgrrFatorMultipl = wFatorMultipl
        End Set
    End Property
    Public Property FatorDivisao() As Single
        Get
            FatorDivisao = mgrrFatorDivisao
        End Get
        Set(wFatorDivisao As Single)
            mgrrFatorDivisao = wFatorDivisao
        End Set
    End Property
    Public Property ReferValor() As Short
        Get
            ReferValor = mgrrReferValor
        End Get
        Set(wReferValor As Short)
            mgrrReferValor = wReferValor
        End Set
    End Property
    Public Property Reserva() As String
        Get
            Reserva = mgrrReserva
        End Get
        Set(wReserva As String)
            mgrrReserva = wReserva
        End Set
    End Property
    
    '-> Propriedades de Exibição
    Public ReadOnly Property Denominacao() As String
        Get
            Denominacao = mrubDenominacao
        End Get
    End Property
    
    '-> Propriedades Locais
    Public Property BDConexao() As ADODB.Connection
        Get
            BDConexao = mvarCn
        End Get
        Set(wBDConexao As ADODB.Connection)
            mvarCn = wBDConexao
        End Set
    End Property
    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property
    ''' <summary>
    ''' Its value is only compared with -1.
    ''' </summary>
    Public WriteOnly Property BDClasse() As Short
        Set(wBDClasse As Short)
            mvarBDClasse = wBDClasse
        End Set
    End Property
    Public WriteOnly Property TotalSet() As Boolean
        Set(wTotalSet As Boolean)
            mvarTotalSet = wTotalSet
        End Set
    End Property
    
     ''' <summary>
     ''' Lists the company's rubricas that pass the rubHabilitada filter. Each one carries its
     ''' grouping columns when a row exists for the current CodGrupo and CodSubGrupo. Because this
     ''' is a LEFT JOIN, a rubrica with no grouping row still appears, with null grr columns.
     ''' sMoveDados turns those into "" or 0, so CodEmpresa and the group keys must be set again
     ''' before calling Salva.
     ''' </summary>
     Public Sub MontaSet()
        '**************************************************************
        'Arquivo        : Class_o76GrupamRubrica.cls
        'Grupo          : Classes de calculo do Lantalia.V.80
        'Objetivo       : Classe que contem as propriedades e métodos referente a tabela GRUPAMENTO_RUBRICA
        'Parâmetros     : Nenhum
        'Retorno        : Por valor - Numérico - Long - 2=Erro 1=Nao_Achou 0=Ok
        'Cópia          : Copia das classes VB
        '**************************************************************
        
        On Error GoTo Erro_MontaSet
        Dim wSQL      As String
        
        If mvarCn Is Nothing Then
            oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If
        
        If mvarBDClasse = -1 Then
            oErr.CR_ExibeErros(1020, "", 16, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If
        ' Hands the previous recordset to CR_ReleaseObject before a new one is opened, so repeated
        ' calls do not stack cursors.
        CR77Lib.CR_ReleaseObject(mvarDset)
        mvarDset = Nothing
        
        ' The text uses markers that CR_Traduz rewrites, and only CR_SQLGerado reaches the
        ' connection. The group and subgroup tests sit inside the ON clause, so they limit which
        ' grouping row joins, not which rubricas are listed.
        wSQL = "SELECT DISTINCT R.rubCodigoRubrica, R.rubDenominacao, GR.*"
        wSQL = wSQL & " FROM (RUBRICA R LEFT JOIN GRUPAMENTO_RUBRICA GR"
        wSQL = wSQL & "  ON (R.rubCodigoRubrica=GR.grrCodigoRubrica@"
        wSQL = wSQL & "  AND R.rubCodEmpresa=GR.grrCodEmpresa@"
        wSQL = wSQL & "  AND GR.grrCodGrupo NULL=%" & mgrrCodGrupo
        wSQL = wSQL & "  AND GR.grrCodSubGrupo NULL=%" & mgrrCodSubGrupo
        wSQL = wSQL & "))WHERE R.rubCodEmpresa =$[" & mgrrCodEmpresa
        wSQL = wSQL & "] AND (R.rubHabilitada=%0 OR rubHabilitada is NULL)"
        wSQL = wSQL & " ORDER BY R.rubCodigoRubrica ASC"
        
        With oSQL
        If .CR_Traduz(wSQL, False) Then
            mvarDset = mvarCn.Execute(.CR_SQLGerado, , 0)
        Else
            oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If
        End With
        
        ' With no rows, Retorno becomes 1 and the properties keep whatever values they held
        ' before.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        
        Call sMoveDados()
        
        Exit Sub
    
Erro_MontaSet:
        ' Any runtime error raised in the method, including one from Execute, ends here with
        ' Retorno 2.
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
        mvarRetorno = 2
        Exit Sub
        
    End Sub
    ''' <summary>
    ''' Unlike MontaSet, this is an INNER JOIN, so it returns only rubricas that have a grouping row
    ''' for the company and CodGrupo. It covers every subgroup and ignores CodSubGrupo. Rows come
    ''' ordered by subgroup, then by rubrica, and the same sMoveDados reads them.
    ''' </summary>
    Public Sub MontaSetEspecial()
        '**************************************************************
        'Arquivo        : Class_o76GrupamRubrica.cls
        'Grupo          : Classes de calculo do Lantalia.V.80
        'Objetivo       : Classe que contem as propriedades e métodos referente a tabela GRUPAMENTO_RUBRICA
        'Parâmetros     : Nenhum
        'Retorno        : Por valor - Numérico - Long - 2=Erro 1=Nao_Achou 0=Ok
        'Cópia          : Copia das classes VB
        '**************************************************************
        
        On Error GoTo Erro_MontaSet
        Dim wSQL      As String
        
        If mvarCn Is Nothing Then
            oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If
        
        If mvarBDClasse = -1 Then
            oErr.CR_ExibeErros(1020, "", 16, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If
        CR77Lib.CR_ReleaseObject(mvarDset)
        mvarDset = Nothing
        
        ' SELECT * brings in rubCodigoRubrica and rubDenominacao from RUBRICA, which sMoveDados
        ' requires.
        wSQL = "SELECT * FROM (GRUPAMENTO_RUBRICA GR " & " INNER JOIN RUBRICA R"
        wSQL = wSQL & "  ON (GR.grrCodigoRubrica = R.rubCodigoRubrica"
        wSQL = wSQL & "  AND GR.grrCodEmpresa=R.rubCodEmpresa))"
        wSQL = wSQL & " WHERE GR.grrCodEmpresa =$[" & mgrrCodEmpresa & "]"
        wSQL = wSQL & "  AND GR.grrCodGrupo =%" & mgrrCodGrupo
        wSQL = wSQL & " ORDER BY GR.grrCodSubGrupo, GR.grrCodigoRubrica ASC"
        
        With oSQL
        If .CR_Traduz(wSQL, False) Then
            mvarDset = mvarCn.Execute(.CR_SQLGerado, , 0)
        Else
            oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If
        End With
        
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        
        Call sMoveDados()
        
        Exit Sub
    
Erro_MontaSet:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
        mvarRetorno = 2
        Exit Sub
        
    End Sub
    
    ''' <summary>
    ''' Upsert by the four key fields. A SELECT checks whether the row exists, then an INSERT or an
    ''' UPDATE is built. The UPDATE changes only the two factors and ReferValor.
    ''' </summary>
    Public Sub Salva()
        '
        'A essa altura a opção de grupamento já foi gravada...
        '
        On Error GoTo Erro_Salva
        
        Dim wSQL As String
        wSQL = "SELECT * FROM GRUPAMENTO_RUBRICA"
        ' Doubling any apostrophe keeps CodEmpresa inside its quoted literal. For example, A'B
        ' becomes 'A''B'.
        wSQL = wSQL & " WHERE grrCodEmpresa='" & Replace(mgrrCodEmpresa, "'", "''") & "'"
        wSQL = wSQL & " AND grrCodGrupo=" & mgrrCodGrupo
        wSQL = wSQL & " AND grrCodSubGrupo=" & mgrrCodSubGrupo
        wSQL = wSQL & " AND grrCodigoRubrica=" & mgrrCodigoRubrica
        Dim wRsExiste As ADODB.Recordset = mvarCn.Execute(wSQL, , 0)
        ' EOF is read before Close, because the recordset cannot be queried once it is closed.
        Dim wNaoExiste As Boolean = wRsExiste.EOF
        wRsExiste.Close()
        If wNaoExiste Then
            wSQL = "INSERT INTO GRUPAMENTO_RUBRICA"
            wSQL = wSQL & "(grrCodEmpresa,grrCodGrupo,grrCodSubGrupo,grrCodigoRubrica,"
            wSQL = wSQL & "grrFatorMultipl,grrFatorDivisao,grrReferValor)"
            wSQL = wSQL & "VALUES('" & Replace(mgrrCodEmpresa, "'", "''") & "',"
            wSQL = wSQL & mgrrCodGrupo & ","
            wSQL = wSQL & mgrrCodSubGrupo & ","
            wSQL = wSQL & mgrrCodigoRubrica & ","
            ' CR_DesformatVlr converts each Single into the text placed in the VALUES list.
            wSQL = wSQL & oLib.CR_DesformatVlr(mgrrFatorMultipl) & ","
            wSQL = wSQL & oLib.CR_DesformatVlr(mgrrFatorDivisao) & ","
            wSQL = wSQL & mgrrReferValor & ")"
        Else
            wSQL = "UPDATE GRUPAMENTO_RUBRICA"
            wSQL = wSQL & " SET grrFatorMultipl=" & oLib.CR_DesformatVlr(mgrrFatorMultipl)
            wSQL = wSQL & " ,grrFatorDivisao=" & oLib.CR_DesformatVlr(mgrrFatorDivisao)
            wSQL = wSQL & " ,grrReferValor=" & mgrrReferValor
            wSQL = wSQL & " WHERE grrCodEmpresa='" & Replace(mgrrCodEmpresa, "'", "''") & "'"
            wSQL = wSQL & " AND grrCodGrupo=" & mgrrCodGrupo
            wSQL = wSQL & " AND grrCodSubGrupo=" & mgrrCodSubGrupo
            wSQL = wSQL & " AND grrCodigoRubrica=" & mgrrCodigoRubrica
        End If
        ' Runs the INSERT or UPDATE built above.
        mvarCn.Execute(wSQL, , -1)
        mvarRetorno = 0
Sair_Salva:
        Exit Sub

Erro_Salva:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Salva", 0)
        mvarRetorno = 2
        ' Resume clears the error state before leaving through Sair_Salva.
        Resume Sair_Salva
    End Sub
    
    ''' <summary>
    ''' Copies the current recordset row into the fields. The two rub columns are read without a
    ''' null check. Each nullable grr column becomes "" or 0. For example, an ungrouped rubrica 15
    ''' yields CodigoRubrica 15, CodEmpresa "", and CodGrupo, CodSubGrupo and both factors all 0.
    ''' </summary>
    Private Sub sMoveDados()
        On Error GoTo Erro_MoveDados
    
        mgrrCodigoRubrica = mvarDset.Fields("rubCodigoRubrica").Value
        mrubDenominacao = mvarDset.Fields("rubDenominacao").Value
        
        If IsDBNull(mvarDset.Fields("grrCodEmpresa").Value) Then
            mgrrCodEmpresa = ""
        Else
            mgrrCodEmpresa = mvarDset.Fields("grrCodEmpresa").Value
        End If
        
        If IsDBNull(mvarDset.Fields("grrCodGrupo").Value) Then
            mgrrCodGrupo = 0
        Else
            mgrrCodGrupo = mvarDset.Fields("grrCodGrupo").Value
        End If
        
        If IsDBNull(mvarDset.Fields("grrCodSubGrupo").Value) Then
            mgrrCodSubGrupo = 0
        Else
            mgrrCodSubGrupo = mvarDset.Fields("grrCodSubGrupo").Value
        End If
    
        If IsDBNull(mvarDset.Fields("grrFatorMultipl").Value) Then
            mgrrFatorMultipl = 0
        Else
            mgrrFatorMultipl = oLib.CR_fFormataValor(mvarDset.Fields("grrFatorMultipl").Value)
        End If
        
        If IsDBNull(mvarDset.Fields("grrFatorDivisao").Value) Then
            mgrrFatorDivisao = 0
        Else
            mgrrFatorDivisao = oLib.CR_fFormataValor(mvarDset.Fields("grrFatorDivisao").Value)
        End If
        
        If IsDBNull(mvarDset.Fields("grrReferValor").Value) Then
            mgrrReferValor = 0
        Else
            mgrrReferValor = mvarDset.Fields("grrReferValor").Value
        End If
        
        If IsDBNull(mvarDset.Fields("grrReserva").Value) Then
            mgrrReserva = ""
        Else
            mgrrReserva = mvarDset.Fields("grrReserva").Value
        End If
        
        ' Success is signalled here, so both MontaSet methods and LeProximo return 0 only through
        ' this line.
        mvarRetorno = 0
        Exit Sub
    
Erro_MoveDados:
        ' Errors here go to CR_TrataErros rather than CR_ExibeErros, and Retorno becomes 2.
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
        mvarRetorno = 2
        Exit Sub
    End Sub
    
    ''' <summary>
    ''' Deletes the row matching the four current key fields. When no row matches, the DELETE
    ''' affects nothing and Retorno is still 0.
    ''' </summary>
    Public Sub Exclui()
        On Error GoTo Erro_Exclui
        
        Dim wSQL As String
        wSQL = "DELETE FROM GRUPAMENTO_RUBRICA"
        wSQL = wSQL & " WHERE grrCodEmpresa='" & Replace(mgrrCodEmpresa, "'", "''") & "'"
        wSQL = wSQL & " AND grrCodGrupo=" & mgrrCodGrupo
        wSQL = wSQL & " AND grrCodSubGrupo=" & mgrrCodSubGrupo
        wSQL = wSQL & " AND grrCodigoRubrica=" & mgrrCodigoRubrica
        mvarCn.Execute(wSQL, , -1)
        mvarRetorno = 0
        Exit Sub
    
Erro_Exclui:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", 0)
        mvarRetorno = 2
        Exit Sub
    End Sub
    
    ''' <summary>
    ''' Reads the next row. Retorno is 1 when no query has run or the set is exhausted, so a caller
    ''' can loop while Retorno is 0. Under Resume Next, a failing MoveNext does not stop the method,
    ''' and the EOF test still decides the outcome.
    ''' </summary>
    Public Sub LeProximo()
        On Error Resume Next
    
        If mvarDset Is Nothing Then
            mvarRetorno = 1
        Else
            mvarDset.MoveNext()
            If mvarDset.EOF Then
                mvarRetorno = 1
            Else
                sMoveDados()
            End If
        End If
    End Sub
    
    Private Sub Class_Initialize_VB6()
    End Sub
    Private Sub Class_Terminate_VB6()
        On Error Resume Next
        
        ' Closes only the recordset. The connection in BDConexao is left to its owner.
        If Not (mvarDset Is Nothing) Then mvarDset.Close()
        mvarDset = Nothing
    End Sub
    ''' <summary>
    ''' Empty strings replace Nothing in the string fields, and BDClasse starts at -1 so the guard
    ''' in the MontaSet methods applies until it is set.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        mvarCn = Nothing
        mvarDset = Nothing
        mvarBDClasse = -1
        
        mgrrCodEmpresa = ""
        mgrrReserva = ""
        mrubDenominacao = ""
        Class_Initialize_VB6()
    End Sub
    ''' <summary>
    ''' Runs the cleanup in Class_Terminate_VB6 and skips finalization.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    Protected Overridable Sub Dispose(disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

End Class
