' Reads, inserts and deletes rows of the GRRF table through an ADODB connection that the caller
' hands in through BD, and holds one row at a time in the mgrr fields exposed as properties.
' MontaSet runs a SELECT for one company or for all of them, depending on pModo. It keeps the
' result in mvarDset and loads the first row through sMoveDados; LeProximo then advances that same
' recordset and reloads the fields, so a caller loops while Retorno is 0. Salva inserts the
' current values as a new row, Exclui deletes by company or the whole table, and CalcNroRegs
' counts with MontaSet's filter. The other methods report through Retorno: 0 for success, 1 when
' no row is available, 2 on failure. MontaSet runs only after both BD and TipoBanco are set.
Option Strict Off
Option Explicit On


Friend Class oGrrf
    Implements IDisposable
    '--------------------------------------------------------------------------
    ' DataSet dos dados da Classe
    '--------------------------------------------------------------------------
    Private mvarCn As ADODB.Connection
    ''' <summary>
    ''' Recordset of the last MontaSet; its current row is the one copied into the mgrr fields, and
    ''' LeProximo moves it forward. It is released before each new query and in Class_Terminate_VB6.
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
    '--------------------------------------------------------------------------
    ' Dados de Instancia
    '--------------------------------------------------------------------------
    Private mgrrCodEmpresa As String ' C
    ''' <summary>
    ''' Each mgrr field holds the grr column of the same name for the current row; the Short ones
    ''' start at 0, which is also what sMoveDados stores for a database null.
    ''' </summary>
    Private mgrrTpEmp As Short
    Private mgrrInscr As String ' C
    Private mgrrTpTom As Short
    Private mgrrInscrTom As String ' C
    Private mgrrAgrupReg As Short
    Private mgrrPisPasep As String ' C
    ''' <summary>
    ''' Admission is kept as text and written by Salva as a quoted literal, so its content must be
    ''' in a form the database accepts for grrAdmissao.
    ''' </summary>
    Private mgrrAdmissao As String
    Private mgrrTpReg As String ' Char
    Private mgrrNrReg As String ' Char
    Private mgrrParte1 As String
    Private mgrrParte2 As String
    Private mgrrCategTrab As String

    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mgrrCodEmpresa
        End Get
        Set(ByVal Value As String)
            mgrrCodEmpresa = Value
        End Set
    End Property

    Public Property TpEmp() As Short
        Get
            TpEmp = mgrrTpEmp
        End Get
        Set(ByVal Value As Short)
            mgrrTpEmp = Value
        End Set
    End Property

    Public Property Inscr() As String
        Get
            Inscr = mgrrInscr
        End Get
        Set(ByVal Value As String)
            mgrrInscr = Value
        End Set
    End Property

    Public Property TpTom() As Short
        Get
            TpTom = mgrrTpTom
        End Get
        Set(ByVal Value As Short)
            mgrrTpTom = Value
        End Set
    End Property

    Public Property InscrTom() As String
        Get
            InscrTom = mgrrInscrTom
        End Get
        Set(ByVal Value As String)
            mgrrInscrTom = Value
        End Set
    End Property

    Public Property AgrupReg() As Short
        Get
            AgrupReg = mgrrAgrupReg
        End Get
        Set(ByVal Value As Short)
            mgrrAgrupReg = Value
        End Set
    End Property

    Public Property PisPasep() As String
        Get
            PisPasep = mgrrPisPasep
        End Get
        Set(ByVal Value As String)
            mgrrPisPasep = Value
        End Set
    End Property

    Public Property Admissao() As String
        Get
            Admissao = mgrrAdmissao
        End Get
        Set(ByVal Value As String)
            mgrrAdmissao = Value
        End Set
    End Property

    Public Property TpReg() As String
        Get
            TpReg = mgrrTpReg
        End Get
        Set(ByVal Value As String)
            mgrrTpReg = Value
        End Set
    End Property

    Public Property NrReg() As String
        Get
            NrReg = mgrrNrReg
        End Get
        Set(ByVal Value As String)
            mgrrNrReg = Value
        End Set
    End Property

    Public Property Parte1() As String
        Get
            Parte1 = mgrrParte1
        End Get
        Set(ByVal Value As String)
            mgrrParte1 = Value
        End Set
    End Property

    Public Property Parte2() As String
        Get
            Parte2 = mgrrParte2
        End Get
        Set(ByVal Value As String)
            mgrrParte2 = Value
        End Set
    End Property

    Public Property CategTrab() As String
        Get
            CategTrab = mgrrCategTrab
        End Get
        Set(ByVal Value As String)
            mgrrCategTrab = Value
        End Set
    End Property

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal vnData As ADODB.Connection)
            mvarCn = vnData
            ' Assigning a connection also sets the total flag to True, so a TotalSet value given
            ' before BD is overwritten; set TotalSet after BD to keep False.
            mvarTotalSet = True
        End Set
    End Property

    ''' <summary>
    ''' Besides 0 and 2, the value 1 is set when MontaSet finds no rows or LeProximo moves past the
    ''' last one. CalcNroRegs never touches it, so after that call it still shows the previous
    ''' method's outcome.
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
    ''' MontaSet only compares this with -1; any other value assigned after New lets the query run.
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
    ''' Opens the GRRF query and loads its first row. pModo 0 limits it to the company in
    ''' CodEmpresa, and any other value reads every company. The recordset stays open for LeProximo.
    ''' </summary>
    Public Sub MontaSet(ByVal pModo As Short)
        '--------------------------------------------------------------------------
        ' Criar um Recordset com uma linha apara inserir novo usuario
        ' Método : MontaSet
        '--------------------------------------------------------------------------
        On Error GoTo Err_MontaSet
        Dim strSql As String = ""

        ' Checked first so that a missing connection returns 2 with a message instead of failing
        ' inside Execute.
        If (mvarCn Is Nothing) Then
            VBLibrary.VB6Methods.MsgBox6("oGrrf:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If

        'Controle de Banco de Dados internamente nesta classe
        If mvarTipoBanco = -1 Then
            ' -1 is what New stores, so this rejects an instance whose caller never assigned
            ' TipoBanco; the previous recordset and fields are left as they were.
            VBLibrary.VB6Methods.MsgBox6("oGrrf:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If
        '--------------------------------------------------------------------------
        ' Caso de uso do DataSet: Query
        '--------------------------------------------------------------------------
        CR77Lib.CR_ReleaseObject(mvarDset)
        ' The previous query's recordset is released first, so calling MontaSet again discards the
        ' old cursor and its position.
        mvarDset = Nothing
        mvarDset = New ADODB.Recordset
        '--------------------------------------------------------------------------
        ' Monta SQL
        '--------------------------------------------------------------------------

        strSql = "SELECT * FROM GRRF"

        ' Single quotes in the company code are doubled so the literal stays closed; for example
        ' A'B becomes 'A''B' in the WHERE clause.
        If pModo = 0 Then
            strSql = strSql & " WHERE grrCodEmpresa ='" & Replace(mgrrCodEmpresa, "'", "''") & "'"
        End If
        ' This ordering is the sequence in which LeProximo walks the rows, so changing it changes
        ' which row a caller sees first.
        strSql = strSql & " ORDER BY grrTpEmp, grrInscr, "
        strSql = strSql & " grrAgrupReg, grrPisPasep, grrAdmissao, grrCategTrab, grrTpReg, grrNrReg  ASC"
        '--------------------------------------------------------------------------
        'Executar SQL
        '--------------------------------------------------------------------------
        mvarDset = mvarCn.Execute(strSql, , 0)

        ' No matching rows gives Retorno 1, and the mgrr fields keep whatever they held before the
        ' call.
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
        ' Any runtime error raised in this method body is reported through CR_TrataErros, and the
        ' caller sees 2.
        mvarRetorno = 2
    End Sub
    ''' <summary>
    ''' Inserts the current property values as a new GRRF row and never updates an existing one. It
    ''' checks neither BD nor TipoBanco, so a missing connection fails inside Execute and ends with
    ''' Retorno 2.
    ''' </summary>
    Public Sub Salva()
        '--------------------------------------------------------------------------
        'Salvar Itens de Remuneração
        ' Método : Salva
        '--------------------------------------------------------------------------
        On Error GoTo Err_Salva
        Dim strSql As String

        ' The column list and the VALUES list are built in the same order, with 13 entries each.
        ' Adding or moving a column means changing both at the same position.
        strSql = "INSERT INTO GRRF("

        strSql = strSql & "grrCodEmpresa,"
        strSql = strSql & "grrTpEmp,"
        strSql = strSql & "grrInscr,"
        strSql = strSql & "grrTpTom,"
        strSql = strSql & "grrInscrTom,"
        strSql = strSql & "grrAgrupReg,"
        strSql = strSql & "grrPisPasep,"
        strSql = strSql & "grrAdmissao,"
        strSql = strSql & "grrTpReg,"
        strSql = strSql & "grrNrReg,"
        strSql = strSql & "grrParte1,"
        strSql = strSql & "grrParte2,"
        strSql = strSql & "grrCategTrab)"

        strSql = strSql & " VALUES ("

        strSql = strSql & "'" & Replace(mgrrCodEmpresa, "'", "''") & "',"
        ' Short fields are concatenated unquoted, so a TpEmp of 3 appears as the bare literal 3 in
        ' the statement.
        strSql = strSql & mgrrTpEmp & ","
        ' Some text columns go through CR77Lib.oLib.CR_fCheckTexto, while others have their single
        ' quotes doubled with Replace; keep each column's existing treatment when editing.
        strSql = strSql & "'" & CR77Lib.oLib.CR_fCheckTexto(mgrrInscr) & "',"
        strSql = strSql & mgrrTpTom & ","
        strSql = strSql & "'" & CR77Lib.oLib.CR_fCheckTexto(mgrrInscrTom) & "',"
        strSql = strSql & mgrrAgrupReg & ","
        strSql = strSql & "'" & CR77Lib.oLib.CR_fCheckTexto(mgrrPisPasep) & "',"
        strSql = strSql & "'" & Replace(mgrrAdmissao, "'", "''") & "',"
        strSql = strSql & "'" & Replace(mgrrTpReg, "'", "''") & "',"
        strSql = strSql & "'" & Replace(mgrrNrReg, "'", "''") & "',"
        strSql = strSql & "'" & CR77Lib.oLib.CR_fCheckTexto(mgrrParte1) & "',"
        strSql = strSql & "'" & CR77Lib.oLib.CR_fCheckTexto(mgrrParte2) & "',"
        strSql = strSql & "'" & Replace(mgrrCategTrab, "'", "''") & "')"

        mvarCn.Execute(strSql)
        mvarRetorno = 0
L0:
        Exit Sub
        '---------------------
Err_Salva:
        '---------------------
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: SalvaGRRF Sql.: " & strSql)
        mvarRetorno = 2
        ' The statement text is included in the error report. Resume L0 then clears the error and
        ' leaves through the normal exit with Retorno still 2.
        Resume L0
    End Sub
    '-------------------------------------------------------------------------------
    Public Function CalcNroRegs(ByVal pModo As Short) As Integer
        '--------------------------------------------------------------------------
        'Calcular o Tamanho do DataSet
        ' Método : CalcNroRegs
        '--------------------------------------------------------------------------
        On Error GoTo Err_CalcNroRegs
        Dim strSql As String
        Dim dset As ADODB.Recordset

        ' Uses the same pModo filter as MontaSet, so for the same CodEmpresa and pModo the count
        ' matches the rows that MontaSet and LeProximo can visit.
        strSql = "SELECT COUNT(*) AS C FROM GRRF"

        If pModo = 0 Then
            strSql = strSql & " WHERE grrCodEmpresa = '" & Replace(mgrrCodEmpresa, "'", "''") & "'"
        End If

        dset = mvarCn.Execute(strSql, , 0)
        CalcNroRegs = dset.Fields("c").Value
        ' This local recordset is separate from mvarDset, so counting does not disturb a cursor
        ' opened by MontaSet.
        dset.Close()
L0:
        Exit Function
        '---------------------
Err_CalcNroRegs:
        '---------------------
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: CalcNroRegs")
        ' On error the result is 0, which a caller cannot tell apart from an empty table.
        CalcNroRegs = 0
        Resume L0
    End Function
    '------------------------------------------------------------------------------
    'Move Dados do Recordset para Variaveis
    '------------------------------------------------------------------------------
    Private Sub sMoveDados()
        '--------------------------------------------------------------------------
        ' Move Dados do Set para as Variaveis
        '--------------------------------------------------------------------------
        On Error GoTo Err_MoveDados
        '-----------------------------------------
        'Verifica Se Set é Valido
        '-----------------------------------------
        If (mvarDset Is Nothing) Then
            ' Both guards give 1, the same value as an empty query, so a caller sees "no row"
            ' rather than a failure.
            mvarRetorno = 1
            Exit Sub
        End If

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        '----------------------------
        mgrrCodEmpresa = If(IsDBNull(mvarDset.Fields("grrCodEmpresa").Value), "", CStr(mvarDset.Fields("grrCodEmpresa").Value))
        ' Null columns become 0 or "", so a null looks the same as a stored zero or empty text. A
        ' value outside the Short range makes CShort raise and sends control to the handler.
        mgrrTpEmp = If(IsDBNull(mvarDset.Fields("grrTpEmp").Value), 0S, CShort(mvarDset.Fields("grrTpEmp").Value))
        mgrrInscr = If(IsDBNull(mvarDset.Fields("grrInscr").Value), "", CStr(mvarDset.Fields("grrInscr").Value))
        mgrrTpTom = If(IsDBNull(mvarDset.Fields("grrTpTom").Value), 0S, CShort(mvarDset.Fields("grrTpTom").Value))
        mgrrInscrTom = If(IsDBNull(mvarDset.Fields("grrInscrTom").Value), "", CStr(mvarDset.Fields("grrInscrTom").Value))
        mgrrAgrupReg = If(IsDBNull(mvarDset.Fields("grrAgrupReg").Value), 0S, CShort(mvarDset.Fields("grrAgrupReg").Value))
        mgrrPisPasep = If(IsDBNull(mvarDset.Fields("grrPisPasep").Value), "", CStr(mvarDset.Fields("grrPisPasep").Value))
        mgrrAdmissao = If(IsDBNull(mvarDset.Fields("grrAdmissao").Value), "", CStr(mvarDset.Fields("grrAdmissao").Value))
        mgrrTpReg = If(IsDBNull(mvarDset.Fields("grrTpReg").Value), "", CStr(mvarDset.Fields("grrTpReg").Value))
        mgrrNrReg = If(IsDBNull(mvarDset.Fields("grrNrReg").Value), "", CStr(mvarDset.Fields("grrNrReg").Value))
        mgrrParte1 = If(IsDBNull(mvarDset.Fields("grrParte1").Value), "", CStr(mvarDset.Fields("grrParte1").Value))
        mgrrParte2 = If(IsDBNull(mvarDset.Fields("grrParte2").Value), "", CStr(mvarDset.Fields("grrParte2").Value))
        mgrrCategTrab = If(IsDBNull(mvarDset.Fields("grrCategTrab").Value), "", CStr(mvarDset.Fields("grrCategTrab").Value))
        ' Retorno becomes 0 only after all 13 fields are copied. An error partway through leaves
        ' some fields from the new row and the rest from the previous one, with Retorno 2.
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
    ''' With pModo 0 it deletes every GRRF row of the company in CodEmpresa; any other pModo deletes
    ''' every row in the table. mvarDset is not touched.
    ''' </summary>
    Public Sub Exclui(ByVal pModo As Short)
        '--------------------------------------------------------------------------
        ' Exclui o Registro Atualmente Carregado
        ' Método : Exclui
        '--------------------------------------------------------------------------
        Dim strSql As String = ""
        On Error GoTo Err_Exclui

        strSql = "DELETE FROM GRRF"

        If pModo = 0 Then
            strSql = strSql & " WHERE grrCodEmpresa ='" & Replace(mgrrCodEmpresa, "'", "''") & "'"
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
    ''' Advances the recordset opened by MontaSet by one row and reloads the fields. Call it only
    ''' after MontaSet returned 0, and stop when Retorno becomes 1.
    ''' </summary>
    Public Sub LeProximo()
        '--------------------------------------------------------------------------
        ' Move Dados do Set para as Variaveis
        ' Método : LeProximo
        '--------------------------------------------------------------------------
        On Error Resume Next
        '--------------------------------------------------
        'Verifica Se Set é Valido
        '--------------------------------------------------
        If (mvarDset Is Nothing) Then
            ' Without a prior MontaSet there is no recordset, so this reports 1, just like the end
            ' of the data.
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
        ' Only the recordset is released here. Under On Error Resume Next, any error from the
        ' release is skipped and the field is still cleared.
        CR77Lib.CR_ReleaseObject(mvarDset)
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
        ' -1 marks the database type as not yet given; MontaSet refuses to query until TipoBanco
        ' replaces it.
        mvarTipoBanco = -1

        mgrrCodEmpresa = ""
        mgrrInscr = ""
        mgrrInscrTom = ""
        mgrrPisPasep = ""
        mgrrAdmissao = ""
        mgrrTpReg = ""
        mgrrNrReg = ""
        mgrrParte1 = ""
        mgrrParte2 = ""
        mgrrCategTrab = ""
        Class_Initialize_VB6()
    End Sub
    ''' <summary>
    ''' Only the recordset is closed and dropped. The connection passed through BD is not closed here
    ''' and stays with the caller.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The overload below ignores its argument, so passing False still releases the recordset.
        ' The class declares no Finalize.
        Dispose(False)
        GC.SuppressFinalize(Me)
    End Sub
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Both Dispose paths end here, so disposing twice just repeats the release.
        Class_Terminate_VB6()
    End Sub
End Class
