' Reads, inserts and deletes rows of the GRRF_OCORR table through an ADODB connection handed in
' through BD, and holds one row at a time in the mgro fields exposed as properties. MontaSet
' matches six key values exactly: FaseProc, CodEmpresa, NroFilial, CodTipoPessoa, NroMatrExterno
' and NroSeql, which the caller must set first. It keeps the result in mvarDset and loads the
' first row through sMoveDados, and LeProximo advances that recordset and reloads the fields.
' Salva inserts the current values as a new row, and Exclui deletes by company or the whole table.
' Retorno carries 0 for success, 1 when no row is available and 2 on failure.
Option Strict Off
Option Explicit On


Friend Class oGrrfOcorr
    Implements IDisposable
    '--------------------------------------------------------------------------
    ' DataSet dos dados da Classe
    '--------------------------------------------------------------------------
    Private mvarCn As ADODB.Connection
    ''' <summary>
    ''' Recordset of the last MontaSet; its current row is mirrored in the mgro fields and LeProximo
    ''' moves it forward. The connection beside it belongs to the caller.
    ''' </summary>
    Private mvarDset As ADODB.Recordset
    '--------------------------------------------------------------------------
    ' Retorno de Erro:
    '                 0 - Retorno OK
    '                 2 - Retorno com Falha
    '--------------------------------------------------------------------------
    Private mvarRetorno As Short
    '------------------------------------------------------------------------
    ' Variaveis para armazenar Opcoes de Ordenação/Total
    '------------------------------------------------------------------------
    Private mvarTotalSet As Boolean
    Private mvarOrdemSet As Short
    '--------------------------------------------------------------------------
    ' Variaveis para armazenar o TIPO do Banco
    '--------------------------------------------------------------------------
    Private mvarTipoBanco As Short
    '--------------------------------------------------------------------
    'DADOS de Instancia
    '--------------------------------------------------------------------
    Private mgroFaseProc As Short
    ''' <summary>
    ''' Together with mgroFaseProc above, this field and the next four are compared with = in
    ''' MontaSet, so all must hold the wanted key first. Numeric ones left at their default 0 match
    ''' only rows stored with 0.
    ''' </summary>
    Private mgroCodEmpresa As String ' C
    Private mgroNroFilial As Short
    Private mgroCodTipoPessoa As String ' C
    Private mgroNroMatrExterno As Integer
    Private mgroNroSeql As Short
    ''' <summary>
    ''' CodPessoa, NroFilialAtu and Ocorrencia take no part in MontaSet's filter; they are only
    ''' written by Salva and filled by sMoveDados.
    ''' </summary>
    Private mgroCodPessoa As Integer
    Private mgroNroFilialAtu As Short
    Private mgroOcorrencia As String ' C

    Public Property FaseProc() As Short
        Get
            FaseProc = mgroFaseProc
        End Get
        Set(ByVal Value As Short)
            mgroFaseProc = Value
        End Set
    End Property

    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mgroCodEmpresa
        End Get
        Set(ByVal Value As String)
            mgroCodEmpresa = Value
        End Set
    End Property

    Public Property NroFilial() As Short
        Get
            NroFilial = mgroNroFilial
        End Get
        Set(ByVal Value As Short)
            mgroNroFilial = Value
        End Set
    End Property

    Public Property CodTipoPessoa() As String
        Get
            CodTipoPessoa = mgroCodTipoPessoa
        End Get
        Set(ByVal Value As String)
            mgroCodTipoPessoa = Value
        End Set
    End Property

    Public Property NroMatrExterno() As Integer
        Get
            NroMatrExterno = mgroNroMatrExterno
        End Get
        Set(ByVal Value As Integer)
            mgroNroMatrExterno = Value
        End Set
    End Property

    Public Property NroSeql() As Short
        Get
            NroSeql = mgroNroSeql
        End Get
        Set(ByVal Value As Short)
            mgroNroSeql = Value
        End Set
    End Property

    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mgroCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mgroCodPessoa = Value
        End Set
    End Property

    Public Property NroFilialAtu() As Short
        Get
            NroFilialAtu = mgroNroFilialAtu
        End Get
        Set(ByVal Value As Short)
            mgroNroFilialAtu = Value
        End Set
    End Property

    Public Property Ocorrencia() As String
        Get
            Ocorrencia = mgroOcorrencia
        End Get
        Set(ByVal Value As String)
            mgroOcorrencia = Value
        End Set
    End Property

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal vnData As ADODB.Connection)
            mvarCn = vnData
            ' Setting a connection also sets the total flag to True, overriding any TotalSet value
            ' assigned earlier.
            mvarTotalSet = True
        End Set
    End Property

    ''' <summary>
    ''' Besides 0 and 2, the value 1 is set when MontaSet finds no rows or LeProximo passes the last
    ''' one. CalcNroRegs leaves it unchanged.
    ''' </summary>
    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property

    Public WriteOnly Property TotalSet() As Boolean
        Set(ByVal Value As Boolean)
            mvarTotalSet = Value
        End Set
    End Property

    ''' <summary>
    ''' MontaSet and CalcNroRegs only compare this with -1; any other value assigned after New
    ''' passes their check.
    ''' </summary>
    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            'guarda o tipo de banco
            mvarTipoBanco = Value
        End Set
    End Property

    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal Value As Short)
            mvarOrdemSet = Value
        End Set
    End Property

    ''' <summary>
    ''' Loads the GRRF_OCORR rows matching the six key properties and copies the first one into the
    ''' fields. There is no mode argument, so the full filter always applies.
    ''' </summary>
    Public Sub MontaSet()
        '--------------------------------------------------------------------------
        ' Criar um Recordset com uma linha apara inserir novo usuario
        ' Método : MontaSet
        '--------------------------------------------------------------------------
        On Error GoTo Err_MontaSet
        Dim strSql As String = ""
        '------------------------------------------------------------
        ' Verificar Banco de Dados
        '------------------------------------------------------------
        If (mvarCn Is Nothing) Then VBLibrary.VB6Methods.MsgBox6("oRemagOcorr:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet") : mvarRetorno = 2 : Exit Sub
        'Controle de Banco de Dados internamente nesta classe
        If mvarTipoBanco = -1 Then
            ' -1 is the value from New, so an instance whose caller never set TipoBanco gets 2 and
            ' a message, with the old recordset kept.
            VBLibrary.VB6Methods.MsgBox6("oRemagOcorr:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If
        '--------------------------------------------------------------------------
        ' Caso de uso do DataSet: Query
        '--------------------------------------------------------------------------
        CR77Lib.CR_ReleaseObject(mvarDset)
        ' The previous recordset is released first, so a repeated MontaSet drops the old cursor
        ' and its position.
        mvarDset = Nothing
        mvarDset = New ADODB.Recordset
        '--------------------------------------------------------------------------
        ' Monta SQL
        '--------------------------------------------------------------------------
        strSql = "SELECT * FROM GRRF_OCORR"
        '------------------------------------------------------------
        ' Filtro Específico
        '------------------------------------------------------------
        strSql = strSql & " WHERE "
        ' With FaseProc 1, CodEmpresa "A", NroFilial 2, CodTipoPessoa "F", NroMatrExterno 150 and
        ' NroSeql 3, the clause reads groFaseProc = 1 AND groCodEmpresa ='A' AND groNroFilial = 2
        ' AND groCodTipoPessoa ='F' AND groNroMatrExterno = 150 AND groNroSeql = 3.
        strSql = strSql & " groFaseProc = " & mgroFaseProc
        strSql = strSql & " AND groCodEmpresa ='" & Replace(mgroCodEmpresa, "'", "''") & "'"
        strSql = strSql & " AND groNroFilial = " & mgroNroFilial
        strSql = strSql & " AND groCodTipoPessoa ='" & Replace(mgroCodTipoPessoa, "'", "''") & "'"
        strSql = strSql & " AND groNroMatrExterno = " & mgroNroMatrExterno
        ' No ORDER BY follows, so the order in which LeProximo walks matching rows is whatever the
        ' database returns.
        strSql = strSql & " AND groNroSeql = " & mgroNroSeql
        '--------------------------------------------------------------------------
        'Executar SQL
        '--------------------------------------------------------------------------
        mvarDset = mvarCn.Execute(strSql, , 0)

        ' An empty result gives Retorno 1, and the mgro fields keep their previous values.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        '------------------------------------------------------------------------------
        'Moveldos
        '------------------------------------------------------------------------------
        sMoveDados()
        ' Retorno is 0 here only because sMoveDados set it after copying the first row.
        Exit Sub
        '---------------------
Err_MontaSet:
        '---------------------
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
        ' Any runtime error in this method body is reported through CR_TrataErros and returned as
        ' 2.
        mvarRetorno = 2
    End Sub
    ''' <summary>
    ''' Inserts the current values as a new row and never updates one. Neither BD nor TipoBanco is
    ''' checked, so a missing connection fails in Execute and ends with Retorno 2.
    ''' </summary>
    Public Sub Salva()
        '--------------------------------------------------------------------------
        'Salvar Itens de Remuneração
        ' Método : Salva
        '--------------------------------------------------------------------------
        On Error GoTo Err_Salva
        Dim strSql As String
        ' Nine columns and nine values are appended in the same order; a column added or moved
        ' must change in both lists at the same position.
        strSql = "INSERT INTO GRRF_OCORR("
        strSql = strSql & "groFaseProc,"
        strSql = strSql & "groCodEmpresa,"
        strSql = strSql & "groNroFilial,"
        strSql = strSql & "groCodTipoPessoa,"
        strSql = strSql & "groNroMatrExterno,"
        strSql = strSql & "groNroSeql,"
        strSql = strSql & "groCodPessoa,"
        strSql = strSql & "groNroFilialAtu,"
        strSql = strSql & "groOcorrencia)"
        strSql = strSql & " VALUES ("
        ' Numeric fields go in unquoted, so a NroMatrExterno of 150 appears as the bare literal
        ' 150.
        strSql = strSql & mgroFaseProc & ","
        strSql = strSql & "'" & Replace(mgroCodEmpresa, "'", "''") & "',"
        strSql = strSql & mgroNroFilial & ","
        strSql = strSql & "'" & Replace(mgroCodTipoPessoa, "'", "''") & "',"
        strSql = strSql & mgroNroMatrExterno & ","
        strSql = strSql & mgroNroSeql & ","
        strSql = strSql & mgroCodPessoa & ","
        strSql = strSql & mgroNroFilialAtu & ","
        ' Only Ocorrencia passes through CR77Lib.oLib.CR_fCheckTexto; the two other text values
        ' have their single quotes doubled with Replace.
        strSql = strSql & "'" & CR77Lib.oLib.CR_fCheckTexto(mgroOcorrencia) & "')"

        mvarCn.Execute(strSql)
        mvarRetorno = 0
L0:
        Exit Sub
        '---------------------
Err_Salva:
        '---------------------
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: SalvaOcorr. Sql.: " & strSql)
        mvarRetorno = 2
        ' The statement text goes into the error report. Resume L0 clears the error and exits
        ' normally with Retorno still 2.
        Resume L0
    End Sub
    '-------------------------------------------------------------------------------
    Public Function CalcNroRegs() As Integer
        '--------------------------------------------------------------------------
        'Calcular o Tamanho do DataSet
        ' Método : CalcNroRegs
        '--------------------------------------------------------------------------
        On Error GoTo Err_CalcNroRegs
        '----------------------------------------------
        'Controle de Banco de Dados internamente nesta classe
        '----------------------------------------------
        If mvarTipoBanco = -1 Then
            VBLibrary.VB6Methods.MsgBox6("oRemagOcorr:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: CalcNroRegs")
            Exit Function
        End If
L0:
        Exit Function
        '---------------------
Err_CalcNroRegs:
        '---------------------
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: CalcNroRegs")
        ' On error the result is 0.
        CalcNroRegs = 0
        Resume L0
    End Function
    '------------------------------------------------------------------------------
    'Move Dados do Recordset para Variaveis
    '------------------------------------------------------------------------------
    Private Sub sMoveDados()
        '--------------------------------------------------------------------------
        ' Move Dados do Set para as Variaveis
        ' Método : MoveDados
        '--------------------------------------------------------------------------
        On Error GoTo Err_MoveDados
        '-----------------------------------------
        'Verifica Se Set é Valido
        '-----------------------------------------
        If (mvarDset Is Nothing) Then
            ' Both guards give 1, the same as an empty query, so a caller sees "no row" rather
            ' than a failure.
            mvarRetorno = 1
            Exit Sub
        End If

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        '----------------------------
        mgroFaseProc = If(IsDBNull(mvarDset.Fields("groFaseProc").Value), 0S, CShort(mvarDset.Fields("groFaseProc").Value))
        mgroCodEmpresa = If(IsDBNull(mvarDset.Fields("groCodEmpresa").Value), "", CStr(mvarDset.Fields("groCodEmpresa").Value))
        mgroNroFilial = If(IsDBNull(mvarDset.Fields("groNroFilial").Value), 0S, CShort(mvarDset.Fields("groNroFilial").Value))
        mgroCodTipoPessoa = If(IsDBNull(mvarDset.Fields("groCodTipoPessoa").Value), "", CStr(mvarDset.Fields("groCodTipoPessoa").Value))
        mgroNroMatrExterno = If(IsDBNull(mvarDset.Fields("groNroMatrExterno").Value), 0, CInt(mvarDset.Fields("groNroMatrExterno").Value))
        mgroNroSeql = If(IsDBNull(mvarDset.Fields("groNroSeql").Value), 0S, CShort(mvarDset.Fields("groNroSeql").Value))
        mgroCodPessoa = If(IsDBNull(mvarDset.Fields("groCodPessoa").Value), 0, CInt(mvarDset.Fields("groCodPessoa").Value))
        mgroNroFilialAtu = If(IsDBNull(mvarDset.Fields("groNroFilialAtu").Value), 0S, CShort(mvarDset.Fields("groNroFilialAtu").Value))
        mgroOcorrencia = If(IsDBNull(mvarDset.Fields("groOcorrencia").Value), "", CStr(mvarDset.Fields("groOcorrencia").Value))
        ' Retorno becomes 0 only after all nine fields are copied; an error partway leaves a mix
        ' of new and previous values with Retorno 2.
        mvarRetorno = 0
        Exit Sub
        '----------------------------
Err_MoveDados:
        '----------------------------
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
        ' This handler consumes the error, so MontaSet and LeProximo learn of it only through
        ' Retorno 2.
        mvarRetorno = 2
    End Sub
    ''' <summary>
    ''' Only CodEmpresa is used: pModo 0 deletes every GRRF_OCORR row of that company whatever its
    ''' other key values, and any other pModo deletes every row. mvarDset is not touched.
    ''' </summary>
    Public Sub Exclui(ByVal pModo As Short)
        '--------------------------------------------------------------------------
        ' Exclui o Registro Atualmente Carregado
        ' Método : Exclui
        '--------------------------------------------------------------------------
        Dim strSql As String = ""
        On Error GoTo Err_Exclui
        strSql = "DELETE FROM GRRF_OCORR"

        If pModo = 0 Then
            strSql = strSql & " WHERE groCodEmpresa = '" & Replace(mgroCodEmpresa, "'", "''") & "'"
        End If

        mvarCn.Execute(strSql)

        mvarRetorno = 0
        Exit Sub
        '---------------------
Err_Exclui:
        '---------------------
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
        mvarRetorno = 2
    End Sub
    ''' <summary>
    ''' Moves the MontaSet recordset one row forward and reloads the fields. Call it only after
    ''' MontaSet returned 0, and stop when Retorno becomes 1.
    ''' </summary>
    Public Sub LeProximo()
        '--------------------------------------------------------------------------
        ' Move Dados do Set para as Variaveis
        ' Método : LeProximo
        '--------------------------------------------------------------------------
        On Error Resume Next
        '-----------------------------------------
        'Verifica Se Set é Valido
        '-----------------------------------------
        If (mvarDset Is Nothing) Then
            ' With no prior MontaSet there is no recordset, so this reports 1, like the end of the
            ' data.
            mvarRetorno = 1
            Exit Sub
        Else
            mvarDset.MoveNext()
            If mvarDset.EOF Then
                mvarRetorno = 1
                Exit Sub
            Else
                ' sMoveDados sets Retorno to 0 on success or to 2 if copying fails.
                sMoveDados()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empty hook, run as the last step of New.
    ''' </summary>
    Private Sub Class_Initialize_VB6()
    End Sub
    Private Sub Class_Terminate_VB6()
        '------------------------------------------------------------------------------
        'Elimina o DataSet
        '------------------------------------------------------------------------------
        On Error Resume Next
        ' Close is called directly. Under On Error Resume Next, an error raised when mvarDset is
        ' Nothing or already closed is skipped, and the field is still cleared.
        mvarDset.Close()
        mvarDset = Nothing
    End Sub

    Public Sub New()
        MyBase.New()
        '--------------------------------------------------------------------------
        'Montar uma linha vazia para adição de novo registro.
        '--------------------------------------------------------------------------
        'Obs:
        'Cada repositório criado DEVE possuir esta carga vazia para novos registros
        'NÃO REMOVER
        '--------------------------------------------------------------------------
        'Inicializar Variaveis
        mvarCn = Nothing
        mvarDset = Nothing
        ' -1 marks the database type as not yet given; MontaSet and CalcNroRegs check for it.
        mvarTipoBanco = -1

        ' Only the three text fields are set here; the six Short and two Integer fields begin at
        ' 0.
        mgroCodEmpresa = ""
        mgroCodTipoPessoa = ""
        mgroOcorrencia = ""
        Class_Initialize_VB6()
    End Sub
    ''' <summary>
    ''' Only the recordset is closed and dropped. The connection passed through BD is not closed here
    ''' and stays with the caller.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The overload below ignores its argument, so passing False still closes the recordset.
        ' The class declares no Finalize.
        Dispose(False)
        GC.SuppressFinalize(Me)
    End Sub
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Both Dispose paths end here, so disposing twice just repeats the close.
        Class_Terminate_VB6()
    End Sub
End Class
