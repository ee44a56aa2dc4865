' Maintains rows of CES_CLASSE_CARGO, which links a cargo to a group and class within a company,
' and reads them joined with the point range from CES_CLASSE and the denomination and CBO code
' from CES_CARGO. The caller assigns BD, TipoBanco and the key properties, then calls MontaSet to
' open a recordset and load its first row into the fields, and calls LeProximo to advance row by
' row. BuscaChave must run before Salva, because Salva chooses between insert and update from the
' flags BuscaChave leaves behind. Outcomes are reported through Retorno rather than return values
' in most methods.
Option Strict Off
Option Explicit On
Imports ADODB

Friend Class o76GrupoClasseCargo
    Implements IDisposable
    ''' <summary>
    ''' Set only by BuscaChave. Salva refuses to run while mvarBuscaChave is False and uses
    ''' mvarChaveExiste to choose between insert and update. Neither flag is reset when key
    ''' properties change, so Salva acts on the result of the last BuscaChave.
    ''' </summary>
    Dim mvarChaveExiste As Boolean 'local copy
    Dim mvarBuscaChave As Boolean 'local copy
    Dim mvarCn As ADODB.Connection 'local copy
    Dim mvarDset As ADODB.Recordset 'local copy
    ''' <summary>
    ''' 0 means success, 1 means no rows or end of set, and 2 means an error or an unmet
    ''' precondition. Salva also sets 15 when an insert is asked for an existing key and 45 when an
    ''' update is asked for a missing key.
    ''' </summary>
    Dim mvarRetorno As Short 'local copy
    ''' <summary>
    ''' True makes MontaSet list every row of the company and group. False narrows the query to the
    ''' current class and cargo.
    ''' </summary>
    Dim mvarTotalSet As Boolean 'local copy
    Dim mvarOrdemSet As Short 'local copy
    ''' <summary>
    ''' Starts at -1, which MontaSet, LocalizaCargo and BuscaChave refuse. The values 0, 1 and 2
    ''' select the numeric ORDER BY expression in MontaSet.
    ''' </summary>
    Dim mvarTipoBanco As Short 'local copy
    Dim mCodEmpresa As String
    Dim mCodGrupo As String
    Dim mCodClasse As String
    Dim mCodCargo As String
    Dim mPontosInferior As Short
    Dim mPontosSuperior As Short
    Dim mDenominacao As String
    Dim mCodCBO As String
    ''' <summary>
    ''' When 1, MontaSet sorts class codes by numeric value instead of as text.
    ''' </summary>
    Dim mvarClasseNumerica As Short

    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mCodEmpresa
        End Get
        Set(ByVal Value As String)
            mCodEmpresa = Value
        End Set
    End Property

    Public Property CodGrupo() As String
        Get
            CodGrupo = mCodGrupo
        End Get
        Set(ByVal Value As String)
            ' Group, class and cargo codes are stored upper-cased while CodEmpresa is kept as
            ' given, so the generated SQL always compares these three in upper case.
            mCodGrupo = UCase(Value)
        End Set
    End Property

    Public Property CodClasse() As String
        Get
            CodClasse = mCodClasse
        End Get
        Set(ByVal Value As String)
            mCodClasse = UCase(Value)
        End Set
    End Property

    Public Property CodCargo() As String
        Get
            CodCargo = mCodCargo
        End Get
        Set(ByVal Value As String)
            mCodCargo = UCase(Value)
        End Set
    End Property

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal vNewValue As ADODB.Connection)
            ' Assigning a connection also switches MontaSet to the whole-set query. Set TotalSet
            ' to False afterwards to fetch a single class and cargo.
            mvarCn = vNewValue
            mvarTotalSet = True
        End Set
    End Property

    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property

    Public WriteOnly Property TotalSet() As Boolean
        Set(ByVal vNewValue As Boolean)
            mvarTotalSet = vNewValue
        End Set
    End Property

    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal vNewValue As Short)
            mvarTipoBanco = vNewValue
        End Set
    End Property

    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal vNewValue As Short)
            mvarOrdemSet = vNewValue
        End Set
    End Property

    Public ReadOnly Property PontosInferior() As Short
        Get
            PontosInferior = mPontosInferior
        End Get
    End Property

    Public ReadOnly Property PontosSuperior() As Short
        Get
            PontosSuperior = mPontosSuperior
        End Get
    End Property

    Public ReadOnly Property Denominacao() As String
        Get
            Denominacao = mDenominacao
        End Get
    End Property

    Public ReadOnly Property CodCBO() As String
        Get
            CodCBO = mCodCBO
        End Get
    End Property

    Private Shared Function fSqlTexto(ByVal pValor As String) As String
        fSqlTexto = Replace(pValor, "'", "''")
    End Function

    Public Sub MontaSet()
        On Error GoTo L0
        Dim SQL As String
        SQL = ""
        ' Both guards report the problem and set Retorno 2 before any recordset is touched.
        If mvarCn Is Nothing Then
            Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If
        If mvarTipoBanco = -1 Then
            Call CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If
        ' The previous recordset is released first, so a repeated MontaSet restarts the scan. The
        ' New Recordset is replaced by the one Execute returns.
        CR77Lib.CR_ReleaseObject(mvarDset)
        mvarDset = Nothing
        mvarDset = New Recordset
        SQL = "SELECT CC.*, C.PontosInferior,C.PontosSuperior, CG.Denominacao, CG.CodCBO"
        SQL = SQL & " FROM CES_CLASSE_CARGO CC,CES_CLASSE C,CES_CARGO CG"
        SQL = SQL & " WHERE CC.CodEmpresa=C.CodEmpresa"
        SQL = SQL & " AND CC.CodGrupo=C.CodGrupo"
        SQL = SQL & " AND CC.CodClasse=C.CodClasse"
        SQL = SQL & " AND CC.CodEmpresa=CG.CodEmpresa"
        SQL = SQL & " AND CC.CodCargo=CG.CodCargo"
        SQL = SQL & " AND CC.CodEmpresa ='" & fSqlTexto(mCodEmpresa) & "'"
        SQL = SQL & " AND CC.CodGrupo ='" & fSqlTexto(mCodGrupo) & "'"
        ' Without TotalSet the query is narrowed to the current class and cargo and has no ORDER
        ' BY.
        If Not (mvarTotalSet) Then
            SQL = SQL & " AND CC.CodClasse ='" & fSqlTexto(mCodClasse) & "'"
            SQL = SQL & " AND CC.CodCargo ='" & fSqlTexto(mCodCargo) & "'"
        Else
            ' Numeric order matters for codes such as "2" and "10": numerically they give 2, 10,
            ' while as text they give "10", "2". TipoBanco 0 uses Val and 1 uses TO_NUMBER. Cast
            ' as int is used for 2, or for CR77LibLogin.HSIS.BDClasse 3 or 4, but only when
            ' TipoBanco is neither 0 nor 1. Any other value falls back to TO_NUMBER.
            If mvarClasseNumerica = 1 Then
                If mvarTipoBanco = 0 Then
                    SQL = SQL & " ORDER BY Val(CC.CodClasse) ASC,CC.CodCargo ASC"
                ElseIf mvarTipoBanco = 1 Then
                    SQL = SQL & " ORDER BY TO_NUMBER(CC.CodClasse) ASC,CC.CodCargo ASC"
                ElseIf mvarTipoBanco = 2 Or CR77LibLogin.HSIS.BDClasse = 3 Or CR77LibLogin.HSIS.BDClasse = 4 Then
                    SQL = SQL & " ORDER BY Cast(CC.CodClasse as int) ASC,CC.CodCargo ASC"
                Else
                    SQL = SQL & " ORDER BY TO_NUMBER(CC.CodClasse) ASC,CC.CodCargo ASC"
                End If
            Else
                SQL = SQL & " ORDER BY  CC.CodClasse ASC,CC.CodCargo ASC"
            End If

        End If
        mvarDset = mvarCn.Execute(SQL)
        ' An empty result sets Retorno 1 and leaves the fields as they were. Otherwise sMoveDados
        ' copies the first row and sets Retorno 0.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        Else
            Call sMoveDados()
        End If
        Exit Sub
L0:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
        mvarRetorno = 2
    End Sub

    Public WriteOnly Property ClasseNumerica() As Short
        Set(ByVal Value As Short)
            mvarClasseNumerica = Value
        End Set
    End Property

    ''' <summary>
    ''' Checks the cargo code across every group and class of the company. Returns 1 when it appears
    ''' at least once, 0 when it does not, and -1 after any error, including an unset connection,
    ''' which reaches the handler through Execute.
    ''' </summary>
    Public Function CargoUnico() As Short
        On Error GoTo L1
        Dim SQL As String
        Dim ObjADO As ADODB.Recordset

        SQL = "SELECT CodCargo FROM CES_CLASSE_CARGO"
        SQL = SQL & " WHERE CodEmpresa='" & fSqlTexto(mCodEmpresa) & "'"
        SQL = SQL & " AND CodCargo='" & fSqlTexto(mCodCargo) & "'"
        ObjADO = mvarCn.Execute(SQL)
        If ObjADO.EOF Then
            CargoUnico = 0
        Else
            CargoUnico = 1
        End If
L0:
        CR77Lib.CR_ReleaseObject(ObjADO)
        Exit Function
L1:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: CargoUnico", 0)
        CargoUnico = -1
        Resume L0
    End Function

    ''' <summary>
    ''' Finds where the current cargo is placed. The first matching row's group and class replace
    ''' the key fields, and Denominacao receives the CES_GRUPO_ATIVIDADE denomination instead of the
    ''' cargo denomination that MontaSet loads.
    ''' </summary>
    Public Sub LocalizaCargo()
        Dim SQL As String
        Dim objADO As ADODB.Recordset
        On Error GoTo L1

        SQL = ""
        objADO = New ADODB.Recordset
        If mvarCn Is Nothing Then
            Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If
        If mvarTipoBanco = -1 Then
            Call CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If
        SQL = "SELECT CC.CodGrupo,CC.CodClasse,GA.Denominacao "
        SQL = SQL & " FROM CES_CLASSE_CARGO CC,CES_GRUPO_ATIVIDADE GA"
        SQL = SQL & " WHERE CC.CodEmpresa=GA.CodEmpresa"
        SQL = SQL & " AND CC.CodGrupo=GA.CodGrupo"
        SQL = SQL & " AND CC.CodEmpresa='" & fSqlTexto(mCodEmpresa) & "'"
        SQL = SQL & " AND CC.CodCargo='" & fSqlTexto(mCodCargo) & "'"
        ' A blank CodGrupo searches every group of the company; a non-blank one restricts the
        ' search to that group.
        If Trim(mCodGrupo) <> "" Then SQL = SQL & " AND CC.CodGrupo='" & fSqlTexto(mCodGrupo) & "'"
        objADO = mvarCn.Execute(SQL)
        If objADO.EOF Then
            mvarRetorno = 1
        Else
            mCodGrupo = objADO.Fields("CodGrupo").Value
            mCodClasse = objADO.Fields("CodClasse").Value
            mDenominacao = objADO.Fields("Denominacao").Value
            mvarRetorno = 0
        End If
L0:
        CR77Lib.CR_ReleaseObject(objADO)
        objADO = Nothing
        Exit Sub
L1:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: LocalizaCargo", 0)
        mvarRetorno = 2
        Resume L0
    End Sub

    ''' <summary>
    ''' Tests whether the exact four-part key exists and records the outcome for Salva. An error
    ''' clears mvarBuscaChave, so Salva refuses to run until a search succeeds.
    ''' </summary>
    Public Function BuscaChave() As Boolean
        On Error GoTo L1
        Dim strSQL As String
        Dim objADO As ADODB.Recordset


        strSQL = ""
        If mvarCn Is Nothing Then
            Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: BuscaChave", 1)
            mvarRetorno = 2
            Exit Function
        ElseIf mvarTipoBanco = -1 Then
            Call CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: BuscaChave", 1)
            Exit Function
        End If
        strSQL = "SELECT * FROM CES_CLASSE_CARGO"
        strSQL = strSQL & " WHERE "
        strSQL = strSQL & " CodEmpresa ='" & fSqlTexto(mCodEmpresa) & "'"
        strSQL = strSQL & " AND CodGrupo ='" & fSqlTexto(mCodGrupo) & "'"
        strSQL = strSQL & " AND CodClasse ='" & fSqlTexto(mCodClasse) & "'"
        strSQL = strSQL & " AND CodCargo ='" & fSqlTexto(mCodCargo) & "'"
        objADO = mvarCn.Execute(strSQL)
        If objADO.EOF Then
            mvarChaveExiste = False
            BuscaChave = False
        Else
            mvarChaveExiste = True
            BuscaChave = True
        End If
        mvarBuscaChave = True
L0:
        CR77Lib.CR_ReleaseObject(objADO)
        Exit Function
L1:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: BuscaChave", 0)
        mvarBuscaChave = False
        BuscaChave = False
        Resume L0
    End Function

    ''' <summary>
    ''' pModo 1 asks for an insert and any other value asks for an update. With a missing key, 1
    ''' inserts and anything else gives Retorno 45. With an existing key, 1 gives Retorno 15 and
    ''' anything else updates.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short)
        On Error GoTo L3
        Dim mModo As Short
        Dim strSQL As String
        strSQL = ""
        If mvarBuscaChave = False Then
            Call CR77Lib.oErr.CR_ExibeErros(1024, "", 16, "Método: Salva", 1)
            mvarRetorno = 2
            Exit Sub
        End If
        If mvarChaveExiste = False Then
            If pModo = 1 Then
                mModo = 1
            Else
                mvarRetorno = 45
                Exit Sub
            End If
        Else
            If pModo = 1 Then
                mvarRetorno = 15
                Exit Sub
            Else
                mModo = 0
            End If
        End If
L1:
        If mModo = 1 Then
            strSQL = "INSERT INTO CES_CLASSE_CARGO("
            strSQL = strSQL & "CodEmpresa,"
            strSQL = strSQL & "CodGrupo,"
            strSQL = strSQL & "CodClasse,"
            strSQL = strSQL & "CodCargo)"
            strSQL = strSQL & " VALUES ("
            strSQL = strSQL & "'" & fSqlTexto(mCodEmpresa) & "',"
            strSQL = strSQL & "'" & fSqlTexto(mCodGrupo) & "',"
            strSQL = strSQL & "'" & fSqlTexto(mCodClasse) & "',"
            strSQL = strSQL & "'" & fSqlTexto(mCodCargo) & "')"
        Else
            ' The update targets the single row that matches all four current key values.
            strSQL = "UPDATE CES_CLASSE_CARGO SET CodCargo ='" & fSqlTexto(mCodCargo) & "'"
            strSQL = strSQL & " WHERE "
            strSQL = strSQL & " CodEmpresa ='" & fSqlTexto(mCodEmpresa) & "'"
            strSQL = strSQL & " AND CodGrupo ='" & fSqlTexto(mCodGrupo) & "'"
            strSQL = strSQL & " AND CodClasse ='" & fSqlTexto(mCodClasse) & "'"
            strSQL = strSQL & " AND CodCargo ='" & fSqlTexto(mCodCargo) & "'"

        End If
        mvarCn.Execute(strSQL, , -1)
        mvarRetorno = 0
L2:
        Exit Sub
L3:
        ' When CR_ExibeErros returns 4, the SQL is rebuilt and executed again from L1. Any other
        ' return sets Retorno 2 and leaves through L2.
        If CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Salva", 0) = 4 Then Resume L1
        mvarRetorno = 2
        Resume L2

    End Sub

    ''' <summary>
    ''' Copies the recordset's current row into the fields. Null key columns become empty strings,
    ''' and Denominacao and CodCBO become "" through concatenation.
    ''' </summary>
    Private Sub sMoveDados()

        On Error GoTo L0
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        If mvarDset.EOF = True Then
            mvarRetorno = 1
            Exit Sub
        End If
        If IsDBNull(mvarDset.Fields("CodEmpresa").Value) Then
            mCodEmpresa = ""
        Else
            mCodEmpresa = mvarDset.Fields("CodEmpresa").Value
        End If
        If IsDBNull(mvarDset.Fields("CodGrupo").Value) Then
            mCodGrupo = ""
        Else
            mCodGrupo = mvarDset.Fields("CodGrupo").Value
        End If
        If IsDBNull(mvarDset.Fields("CodClasse").Value) Then
            mCodClasse = ""
        Else
            mCodClasse = mvarDset.Fields("CodClasse").Value
        End If
        If IsDBNull(mvarDset.Fields("CodCargo").Value) Then
            mCodCargo = ""
        Else
            mCodCargo = mvarDset.Fields("CodCargo").Value
        End If
        ' Prefixing 0 makes a null point value "0", so it becomes 0. A value such as 35 becomes
        ' "035" and converts back to 35.
        mPontosInferior = 0 & mvarDset.Fields("PontosInferior").Value
        mPontosSuperior = 0 & mvarDset.Fields("PontosSuperior").Value
        mDenominacao = "" & mvarDset.Fields("Denominacao").Value
        mCodCBO = "" & mvarDset.Fields("CodCBO").Value
        mvarRetorno = 0
        Exit Sub
L0:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MoveDados", 0)
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Deletes by the four current key values without consulting BuscaChave. A delete that matches
    ''' no row raises no error, so Retorno is still 0.
    ''' </summary>
    Public Sub Exclui()
        On Error GoTo L0
        Dim strSQL As String
        strSQL = ""
        strSQL = "DELETE FROM CES_CLASSE_CARGO"
        strSQL = strSQL & " WHERE "
        strSQL = strSQL & " CodEmpresa ='" & fSqlTexto(mCodEmpresa) & "'"
        strSQL = strSQL & " AND CodGrupo ='" & fSqlTexto(mCodGrupo) & "'"
        strSQL = strSQL & " AND CodClasse ='" & fSqlTexto(mCodClasse) & "'"
        strSQL = strSQL & " AND CodCargo ='" & fSqlTexto(mCodCargo) & "'"
        mvarCn.Execute(strSQL, , -1)
        mvarRetorno = 0
        Exit Sub
L0:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", 0)
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Errors in this method are skipped rather than reported. A caller runs MontaSet once and then
    ''' calls LeProximo while Retorno stays 0; sMoveDados sets 2 if copying a row fails.
    ''' </summary>
    Public Sub LeProximo()

        On Error Resume Next
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        mvarDset.MoveNext()
        If mvarDset.EOF = True Then
            mvarRetorno = 1
        Else
            Call sMoveDados()
        End If

    End Sub

    Private Sub Class_Initialize_VB6()
    End Sub

    Private Sub Class_Terminate_VB6()
        On Error Resume Next
        CR77Lib.CR_ReleaseObject(mvarDset)
        mvarDset = Nothing
    End Sub


    ''' <summary>
    ''' TipoBanco starts at -1, so queries are refused until the caller assigns a real value.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        mvarChaveExiste = False
        mvarBuscaChave = False
        mvarCn = Nothing
        mvarDset = Nothing
        mvarTipoBanco = -1
        mCodEmpresa = ""
        mCodGrupo = ""
        mCodClasse = ""
        mCodCargo = ""
        mDenominacao = ""
        mCodCBO = ""
        Class_Initialize_VB6()
    End Sub
    ''' <summary>
    ''' Dispose releases only the cursor recordset, not the connection assigned through BD. The
    ''' disposing argument is not consulted.
    ''' </summary>
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

End Class
