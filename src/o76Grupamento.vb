' Reads and writes rows of the GRUPAMENTO table through an ADODB connection that the caller
' assigns to BD, holding one row at a time in the key and data properties. MontaSet runs a SELECT
' keyed by CodEmpresa and CodGrupo, either for one CodSubGrupo or, when TotalSet is True, for
' every subgroup of the group. sMoveDados copies the current row into the properties, and
' LeProximo advances through the remaining rows. Salva inserts or updates the row named by the
' current keys, and Exclui deletes it along with its GRUPAMENTO_RUBRICA rows. Each public method
' reports its outcome in Retorno rather than raising errors.
Option Explicit On

Friend Class o76Grupamento
    Implements System.IDisposable
	'**
	'*	Propriedades pivo
	'**
	'local variable(s) to hold property value(s)
	
    'Tabela de Grupamentos Funcionais
	
	'Propriedades ligadas a algum campo da tabela
    Private mvarCn As ADODB.Connection = Nothing 'local copy
    ''' <summary>
    ''' Recordset left open by MontaSet and shared with LeProximo and sMoveDados; its cursor
    ''' position decides which row the properties mirror.
    ''' </summary>
    Private mvarDset As ADODB.Recordset = Nothing 'local copy
	''' <summary>
	''' Outcome of the last call: 0 is success, 1 means no row was found or the end of the rows was
	''' reached, 2 is an error, 15 is an insert over an existing row, and 45 is an update of a
	''' missing row.
	''' </summary>
	Private mvarRetorno As Short 'local copy
	''' <summary>
	''' Chooses between a single-row query and a whole-group query in MontaSet; it keeps its value
	''' between calls, since only the TotalSet setter changes it.
	''' </summary>
	Private mvarTotalSet As Boolean 'local copy
    Private mvarBDClasse As Short 'local copy

    '*************************************************************

    '*************************************************************

    Private mgsgCodEmpresa As String = "" '{C} Empresa
    ''' <summary>
    ''' CodEmpresa, CodGrupo and CodSubGrupo together form the key used by every query here, except
    ''' that Exclui takes the company from CR77Lib.P_EmpRubrica instead of CodEmpresa.
    ''' </summary>
    Private mgsgCodGrupo As Short '{C} Código do Grupamento Funcional
    Private mgsgCodSubGrupo As Short '{C} Código do Subgrupo
    Private mgsgDenomGrupamento As String = "" ' Denominação do Grupamento Funcional
    Private mgsgCodGrupamento As String = "" ' Código do Grupamento Funcional
    Private mgsgReserva As String = ""

    '*************************************************************
    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mgsgCodEmpresa
        End Get
        Set(ByVal value As String)
            mgsgCodEmpresa = value
        End Set
    End Property
    Public Property CodGrupo() As Short
        Get
            CodGrupo = mgsgCodGrupo
        End Get
        Set(ByVal Value As Short)
            mgsgCodGrupo = Value
        End Set
    End Property
    Public Property CodSubGrupo() As Short
        Get
            CodSubGrupo = mgsgCodSubGrupo
        End Get
        Set(ByVal Value As Short)
            mgsgCodSubGrupo = Value
        End Set
    End Property

    Public Property DenomGrupamento() As String
        Get
            DenomGrupamento = mgsgDenomGrupamento
        End Get
        Set(ByVal Value As String)
            mgsgDenomGrupamento = Value
        End Set
    End Property

    Public Property CodGrupamento() As String
        Get
            CodGrupamento = mgsgCodGrupamento
        End Get
        Set(ByVal Value As String)
            mgsgCodGrupamento = Value
        End Set
    End Property

    Public Property BD() As ADODB.Connection
		Get
			BD = mvarCn
		End Get
		Set(ByVal Value As ADODB.Connection)
			mvarCn = Value
		End Set
	End Property
	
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
	
	Public WriteOnly Property BDClasse() As Short
		Set(ByVal Value As Short)
			mvarBDClasse = Value
		End Set
	End Property
	
    Public Sub MontaSet()
        On Error GoTo MontaSet_Erro

        Dim sSQL As String = ""

        ' Without a connection no query can run, so error 2002 is reported and Retorno is 2 before
        ' any recordset is touched.
        If mvarCn Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(2002, "", 16, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If

        ' The previous recordset is passed to CR77Lib.CR_ReleaseObject and the reference is
        ' cleared first, so if the new query fails, LeProximo finds Nothing and returns 1 instead
        ' of walking old rows.
        CR77Lib.CR_ReleaseObject(mvarDset)
        mvarDset = Nothing

        ' ESTE MÉTODO OPERA POR CONTA PRÓPRIA, POR ISSO NÃO USA
        ' A CLASSE AUXILIAR DE MONTAGEM DE SELECT (Clas70SQL)

        sSQL = "SELECT * FROM GRUPAMENTO "
        ' Single quotes in the company code are doubled so the literal stays closed, e.g. A'B
        ' becomes 'A''B'; the Short codes go in unquoted, e.g. CodGrupo 3 gives gsgCodGrupo=3.
        sSQL = sSQL & " WHERE gsgCodEmpresa = '" & Replace(mgsgCodEmpresa, "'", "''") & "'"
        sSQL = sSQL & " AND gsgCodGrupo=" & CStr(mgsgCodGrupo)

        ' MontaSet retorna somente uma entidade
        If Not mvarTotalSet Then
            ' In single-row mode the current CodSubGrupo narrows the result; in TotalSet mode the
            ' rows come sorted by subgroup, so LeProximo visits them in ascending order.
            sSQL = sSQL & " AND gsgCodSubGrupo = " & CStr(mgsgCodSubGrupo)
        Else
            ' MontaSet totaliza todas as entidades
            sSQL = sSQL & " ORDER BY gsgCodSubGrupo ASC"
        End If

        mvarDset = mvarCn.Execute(sSQL, , 0)
        ' An empty result returns 1 and leaves every property as the caller set it.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        ' ** * * ** * **** * *******************************
        ' SE RETORNOU LEITURA, OBTÉM OS PRIMEIROS DADOS
        ' para repassar as propriedades
        Call sMoveDados()

        ' Retorno here is whatever sMoveDados set: 0 when the first row was copied, including its
        ' keys, or 2 if a field read failed.
        Exit Sub

MontaSet_Erro:
        ' Any runtime error, including a SQL error from the provider, is shown through
        ' CR_ExibeErros and leaves Retorno at 2; mvarDset stays Nothing when Execute itself
        ' failed.
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
        mvarRetorno = 2
    End Sub
    Public Property Reserva() As String
        Get
            Reserva = mgsgReserva
        End Get
        Set(ByVal Value As String)
            mgsgReserva = Value
        End Set
    End Property
    ''' <summary>
    ''' pModo 1 means insert and any other value means update; the row named by the three current
    ''' keys must be absent for an insert and present for an update, otherwise Retorno is 15 or 45
    ''' and nothing is written.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short)
        On Error GoTo Salva_Erro

        Dim sSQL As String
        Dim bExiste As Short

        sSQL = "SELECT * FROM GRUPAMENTO"
        sSQL = sSQL & " WHERE "
        sSQL = sSQL & " gsgCodEmpresa ='" & Replace(mgsgCodEmpresa, "'", "''") & "'"
        sSQL = sSQL & " AND gsgCodGrupo = " & CStr(mgsgCodGrupo)
        sSQL = sSQL & " AND gsgCodSubGrupo = " & CStr(mgsgCodSubGrupo)

        Dim rsExiste As ADODB.Recordset
        rsExiste = mvarCn.Execute(sSQL, , 0)
        ' EOF is read into bVazio before Close because a closed recordset can no longer report it.
        Dim bVazio As Boolean = rsExiste.EOF
        rsExiste.Close()
        If bVazio Then
            If pModo = 1 Then
                bExiste = 1
            Else
                CR77Lib.oErr.CR_ExibeErros(45, "", 16, "Método: Salva", 1)
                mvarRetorno = 45
                Exit Sub
            End If
        Else
            If pModo <> 1 Then
                bExiste = 0
            Else
                CR77Lib.oErr.CR_ExibeErros(15, "", 16, "Método: Salva", 1)
                mvarRetorno = 15
                Exit Sub
            End If
        End If

        ' Grava
        If bExiste = 1 Then
            ' The insert writes all six columns from the properties, while the update branch
            ' changes only the three data columns and uses the keys as its WHERE clause, so Salva
            ' cannot change a key.
            sSQL = "INSERT INTO GRUPAMENTO("
            sSQL = sSQL & " gsgCodEmpresa,"
            sSQL = sSQL & " gsgCodGrupo,"
            sSQL = sSQL & " gsgCodSubGrupo,"
            sSQL = sSQL & " gsgDenomGrupamento,"
            sSQL = sSQL & " gsgCodGrupamento,"
            sSQL = sSQL & "gsgReserva)"
            sSQL = sSQL & " VALUES ("
            sSQL = sSQL & "'" & Replace(mgsgCodEmpresa, "'", "''") & "',"
            sSQL = sSQL & CStr(mgsgCodGrupo) & ","
            sSQL = sSQL & CStr(mgsgCodSubGrupo) & ","
            ' DenomGrupamento and Reserva pass through CR77Lib.oLib.CR_fCheckTexto, while the code
            ' columns only get their quotes doubled.
            sSQL = sSQL & "'" & CR77Lib.oLib.CR_fCheckTexto(mgsgDenomGrupamento) & "',"
            sSQL = sSQL & "'" & Replace(mgsgCodGrupamento, "'", "''") & "',"
            sSQL = sSQL & "'" & CR77Lib.oLib.CR_fCheckTexto(mgsgReserva) & "')"
        Else
            sSQL = "UPDATE GRUPAMENTO SET "
            sSQL = sSQL & "gsgDenomGrupamento ='" & CR77Lib.oLib.CR_fCheckTexto(mgsgDenomGrupamento) & "',"
            sSQL = sSQL & "gsgCodGrupamento ='" & Replace(mgsgCodGrupamento, "'", "''") & "',"
            sSQL = sSQL & "gsgReserva ='" & CR77Lib.oLib.CR_fCheckTexto(mgsgReserva) & "'"
            sSQL = sSQL & " WHERE "
            sSQL = sSQL & " gsgCodEmpresa ='" & Replace(mgsgCodEmpresa, "'", "''") & "'"
            sSQL = sSQL & " AND gsgCodGrupo = " & CStr(mgsgCodGrupo)
            sSQL = sSQL & " AND gsgCodSubGrupo = " & CStr(mgsgCodSubGrupo)
        End If

        mvarCn.Execute(sSQL)
        ' Retorno becomes 0 only after Execute returns without raising; an error jumps to
        ' Salva_Erro and sets Retorno to 2.
        mvarRetorno = 0

Salva_Fim:
        Exit Sub

Salva_Erro:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Salva", 0)
        mvarRetorno = 2
        Resume Salva_Fim
    End Sub
	
	''' <summary>
	''' Copies the current row of mvarDset into the six fields; a NULL column becomes "" for text
	''' and 0 for the Short codes, so callers never see DBNull.
	''' </summary>
	Private Sub sMoveDados()
		On Error GoTo MoveDados_Erro
		
		If mvarDset Is Nothing Then
			mvarRetorno = 1
			Exit Sub
		End If
		
		If mvarDset.EOF Then
			mvarRetorno = 1
			Exit Sub
		End If
		
		' OBTÉM DADOS DO OBJETO CONFORME CONJUNTO DE CAMPOS SELECIONADOS
		If IsDBNull(mvarDset.Fields("gsgCodEmpresa").Value) Then
			mgsgCodEmpresa = ""
		Else
			mgsgCodEmpresa = mvarDset.Fields("gsgCodEmpresa").Value
		End If
		If IsDBNull(mvarDset.Fields("gsgCodGrupo").Value) Then
            mgsgCodGrupo = 0
		Else
            ' Assigning the field value to a Short converts it implicitly; a value outside the
            ' Short range raises an error caught by MoveDados_Erro, which sets Retorno to 2 and
            ' leaves the later fields unchanged.
            mgsgCodGrupo = mvarDset.Fields("gsgCodGrupo").Value
        End If
        If IsDBNull(mvarDset.Fields("gsgCodSubGrupo").Value) Then
            mgsgCodSubGrupo = 0
        Else
            mgsgCodSubGrupo = mvarDset.Fields("gsgCodSubGrupo").Value
        End If

        If IsDBNull(mvarDset.Fields("gsgDenomGrupamento").Value) Then
            mgsgDenomGrupamento = ""
        Else
            mgsgDenomGrupamento = mvarDset.Fields("gsgDenomGrupamento").Value
        End If

        If IsDBNull(mvarDset.Fields("gsgCodGrupamento").Value) Then
            mgsgCodGrupamento = ""
        Else
            mgsgCodGrupamento = mvarDset.Fields("gsgCodGrupamento").Value
        End If
        If IsDBNull(mvarDset.Fields("gsgReserva").Value) Then
            mgsgReserva = ""
        Else
            mgsgReserva = mvarDset.Fields("gsgReserva").Value
        End If

        mvarRetorno = 0
		Exit Sub
		
MoveDados_Erro: 
		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MoveDados", 0)
        mvarRetorno = 2
	End Sub
	
	''' <summary>
	''' Deletes the GRUPAMENTO row for CodGrupo and CodSubGrupo, then its GRUPAMENTO_RUBRICA rows,
	''' using the company in CR77Lib.P_EmpRubrica rather than CodEmpresa.
	''' </summary>
	Public Sub Exclui()
		On Error GoTo Err_Exclui
		
		Dim sSQL As String
		
		sSQL = "DELETE FROM GRUPAMENTO WHERE gsgCodEmpresa='" & Replace(CR77Lib.P_EmpRubrica, "'", "''") & "'"
		sSQL = sSQL & " AND gsgCodGrupo=" & CStr(mgsgCodGrupo)
		sSQL = sSQL & " AND gsgCodSubgrupo=" & CStr(mgsgCodSubGrupo)
        ' The two deletes run as separate statements and no transaction is opened here; if the
        ' second fails, the first stays done and Retorno is 2.
        mvarCn.Execute(sSQL)
		
		sSQL = "DELETE FROM GRUPAMENTO_RUBRICA WHERE grrCodEmpresa='" & Replace(CR77Lib.P_EmpRubrica, "'", "''") & "'"
		sSQL = sSQL & " AND grrCodGrupo=" & CStr(mgsgCodGrupo)
		sSQL = sSQL & " AND grrCodSubgrupo=" & CStr(mgsgCodSubGrupo)
        mvarCn.Execute(sSQL)
		
		mvarRetorno = 0
		Exit Sub
		
Err_Exclui: 
		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", 0)
        mvarRetorno = 2
	End Sub
	
	''' <summary>
	''' Advances the recordset built by MontaSet and reloads the properties; Retorno 1 marks the
	''' end, so a loop can stop as soon as Retorno is not 0.
	''' </summary>
	Public Sub LeProximo()
		' With Resume Next, an error from MoveNext past the end is skipped and the EOF test still
		' decides the result, so calling again after the end keeps returning 1.
		On Error Resume Next
		' Leitura sequencial da tabela
		' Versão de acordo com as entidades de sistema e
		' os *SCRs
		
		If mvarDset Is Nothing Then
			mvarRetorno = 1
			Exit Sub
		End If
		
		mvarDset.MoveNext()
		If mvarDset.EOF Then
			mvarRetorno = 1
			Exit Sub
		End If
		Call sMoveDados()
	End Sub
	
	Private Sub Class_Initialize_VB6()
	End Sub
	
	Private Sub Class_Terminate_VB6()
		On Error Resume Next
		' Only the recordset reference is dropped; the connection in BD is left to its owner.
		mvarDset = Nothing
	End Sub

	Public Sub New()
        MyBase.New()
		Class_Initialize_VB6()
	End Sub

    ''' <summary>
    ''' Dispose only runs Class_Terminate_VB6; the disposing flag is not consulted.
    ''' </summary>
    Public Overloads Sub Dispose() Implements System.IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
End Class
