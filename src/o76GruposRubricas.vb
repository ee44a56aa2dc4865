' Reads and writes rows of the GRUPO table, one per group of a company, through an ADODB
' connection assigned to BDConexao. MontaSet selects either the group named by CodEmpresa and
' CodGrupo or, with TotalSet True, every group of the company in code order. sMoveDados copies the
' current row into the properties, and LeProximo walks the rest. Salva inserts or updates the
' group row, and Exclui removes the group along with its GRUPAMENTO and GRUPAMENTO_RUBRICA rows.
' Outcomes are reported through Retorno rather than raised.
Option Explicit On

Friend Class o76GruposRubricas
    Implements System.IDisposable
	'**
	'*	Propriedades pivo
	'**
	'local variable(s) to hold property value(s)
	
	' Grupos e Rubricas
    Private mvarCn As ADODB.Connection = Nothing 'local copy
    Private mvarDset As ADODB.Recordset = Nothing 'local copy
	''' <summary>
	''' Outcome of the last call: 0 is success, 1 means no row was found or the end was reached, 2
	''' is an error, and 15 is an insert over an existing group; a missing row on update also yields
	''' 2 here.
	''' </summary>
	Private mvarRetorno As Short 'local copy
	Private mvarTotalSet As Boolean 'local copy
	Private mvarBDClasse As Short 'local copy
	
	'Propriedades ligadas a algum campo da tabela
    Private mgrpCodEmpresa As String = "" '{C} Empresa
    Private mgrpCodGrupo As Short '{C} Código do Grupo
    Private mgrpDenominacao As String = "" ' Denominação do Grupo
	Private mgrpReserva As String = "" ' Reserva
	
	Public Property CodEmpresa() As String
		Get
			CodEmpresa = mgrpCodEmpresa
		End Get
		Set(ByVal Value As String)
			mgrpCodEmpresa = Value
		End Set
	End Property
	Public Property CodGrupo() As Short
		Get
			CodGrupo = mgrpCodGrupo
		End Get
		Set(ByVal Value As Short)
			mgrpCodGrupo = Value
		End Set
	End Property
	Public Property Denominacao() As String
		Get
			Denominacao = mgrpDenominacao
		End Get
		Set(ByVal Value As String)
			mgrpDenominacao = Value
		End Set
	End Property
	Public Property Reserva() As String
		Get
			Reserva = mgrpReserva
		End Get
		Set(ByVal Value As String)
			mgrpReserva = Value
		End Set
	End Property
	Public Property BDConexao() As ADODB.Connection
		Get
			BDConexao = mvarCn
		End Get
		Set(ByVal Value As ADODB.Connection)
			' Assigning a connection resets TotalSet to False, so TotalSet must be set after
			' BDConexao for a whole-company query.
			mvarCn = Value
			mvarTotalSet = False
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
		
        If mvarCn Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(2002, "", 16, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If

		' The old recordset is cleared first, so a failed query leaves LeProximo with Nothing and
		' Retorno 1.
		CR77Lib.CR_ReleaseObject(mvarDset)
		mvarDset = Nothing
		
		' ESTE MÉTODO OPERA POR CONTA PRÓPRIA, POR ISSO NÃO USA
		' A CLASSE AUXILIAR DE MONTAGEM DE SELECT (Clas70SQL)
		
		sSQL = "SELECT * FROM GRUPO "
		sSQL = sSQL & " WHERE grpCodEmpresa = '" & Replace(mgrpCodEmpresa, "'", "''") & "'"
		
		' MontaSet retorna somente uma entidade
		If Not mvarTotalSet Then
			' Single-row mode adds the group code, e.g. CodGrupo 7 gives grpCodGrupo = 7; TotalSet
			' mode omits it and sorts by code, so LeProximo moves upward through all groups of the
			' company.
			sSQL = sSQL & " AND grpCodGrupo = " & CStr(mgrpCodGrupo)
		Else
			' MontaSet totaliza todas as entidades
            sSQL = sSQL & " ORDER BY grpCodGrupo ASC"
		End If
		
		mvarDset = mvarCn.Execute(sSQL, , 0)
		' An empty result returns 1 without touching the properties; otherwise sMoveDados
		' overwrites them, keys included, with the first row.
		If mvarDset.EOF Then
			mvarRetorno = 1
			Exit Sub
		End If
		
		' ** * * ** * **** * *******************************
		' SE RETORNOU LEITURA, OBTÉM OS PRIMEIROS DADOS
		' para repassar as propriedades
		Call sMoveDados()
		
		Exit Sub
		
MontaSet_Erro: 
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
		mvarRetorno = 2
	End Sub
	
	''' <summary>
	''' pModo 1 inserts and must find no GRUPO row for the two keys, else Retorno is 15; any other
	''' value updates and must find one, else error 45 is shown and Retorno is 2.
	''' </summary>
	Public Sub Salva(ByVal pModo As Short)
		
		On Error GoTo Salva_Erro
		
		Dim sSQL As String
		Dim bExiste As Short
		
		sSQL = "SELECT * FROM GRUPO"
		sSQL = sSQL & " WHERE grpCodEmpresa ='" & Replace(mgrpCodEmpresa, "'", "''") & "'"
		sSQL = sSQL & " AND grpCodGrupo = " & CStr(mgrpCodGrupo)
		
		Dim rsExiste As ADODB.Recordset
		rsExiste = mvarCn.Execute(sSQL, , 0)
		' EOF is captured before Close because a closed recordset cannot report it.
		Dim bVazio As Boolean = rsExiste.EOF
		rsExiste.Close()
		If bVazio Then
			If pModo = 1 Then
				bExiste = 1
			Else
                CR77Lib.oErr.CR_ExibeErros(45, "", 16, "Método: Salva", 1)
                mvarRetorno = 2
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
			sSQL = "INSERT INTO GRUPO("
            sSQL = sSQL & " grpCodEmpresa,"
			sSQL = sSQL & " grpCodGrupo,"
			sSQL = sSQL & " grpDenominacao,"
            sSQL = sSQL & "grpReserva)"
			sSQL = sSQL & " VALUES ("
            sSQL = sSQL & "'" & Replace(mgrpCodEmpresa, "'", "''") & "',"
            sSQL = sSQL & CStr(mgrpCodGrupo) & ","
			sSQL = sSQL & "'" & CR77Lib.oLib.CR_fCheckTexto(mgrpDenominacao) & "',"
            sSQL = sSQL & "'" & CR77Lib.oLib.CR_fCheckTexto(mgrpReserva) & "')"
        Else
			' The update sets only grpDenominacao and grpReserva, keyed by the current company and
			' group, so Salva cannot rename a key.
			sSQL = "UPDATE GRUPO SET "
			sSQL = sSQL & "grpDenominacao ='" & CR77Lib.oLib.CR_fCheckTexto(mgrpDenominacao) & "',"
			sSQL = sSQL & "grpReserva ='" & CR77Lib.oLib.CR_fCheckTexto(mgrpReserva) & "'"
			sSQL = sSQL & " WHERE "
            sSQL = sSQL & " grpCodEmpresa ='" & Replace(mgrpCodEmpresa, "'", "''") & "'"
            sSQL = sSQL & " AND grpCodGrupo = " & CStr(mgrpCodGrupo)
        End If
        mvarCn.Execute(sSQL)
		
		mvarRetorno = 0
		
Salva_Fim: 
		Exit Sub
		
Salva_Erro: 
		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Salva", 0)
		mvarRetorno = 2
		Resume Salva_Fim
	End Sub
	
	''' <summary>
	''' Copies the current row's four columns into the fields, mapping NULL to "" or 0; an error
	''' during the copy gives Retorno 2 with only the earlier fields updated.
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
		If IsDBNull(mvarDset.Fields("grpCodEmpresa").Value) Then
			mgrpCodEmpresa = ""
		Else
			mgrpCodEmpresa = mvarDset.Fields("grpCodEmpresa").Value
		End If
		If IsDBNull(mvarDset.Fields("grpCodGrupo").Value) Then
			mgrpCodGrupo = 0
		Else
			mgrpCodGrupo = mvarDset.Fields("grpCodGrupo").Value
		End If
		If IsDBNull(mvarDset.Fields("grpDenominacao").Value) Then
			mgrpDenominacao = ""
		Else
			mgrpDenominacao = mvarDset.Fields("grpDenominacao").Value
		End If
		If IsDBNull(mvarDset.Fields("grpReserva").Value) Then
			mgrpReserva = ""
		Else
			mgrpReserva = mvarDset.Fields("grpReserva").Value
		End If
		
		mvarRetorno = 0
		Exit Sub
		
MoveDados_Erro: 
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MoveDados", 0)
		mvarRetorno = 2
	End Sub
	
	''' <summary>
	''' Removes the group, then all its GRUPAMENTO subgroups and GRUPAMENTO_RUBRICA rows, each
	''' filtered by CodEmpresa and CodGrupo with no subgroup condition. No transaction is opened
	''' here, so a failure midway leaves the earlier deletes in place and Retorno at 2.
	''' </summary>
	Public Sub Exclui()
		
		On Error GoTo Err_Exclui
		
		Dim sSQL As String
		
		sSQL = "DELETE FROM GRUPO WHERE grpCodEmpresa='" & Replace(mgrpCodEmpresa, "'", "''") & "'"
		sSQL = sSQL & " AND grpCodGrupo=" & CStr(mgrpCodGrupo)
		mvarCn.Execute(sSQL)
		
		sSQL = "DELETE FROM GRUPAMENTO WHERE gsgCodEmpresa='" & Replace(mgrpCodEmpresa, "'", "''") & "'"
		sSQL = sSQL & " AND gsgCodGrupo=" & CStr(mgrpCodGrupo)
        mvarCn.Execute(sSQL)
		
		sSQL = "DELETE FROM GRUPAMENTO_RUBRICA WHERE grrCodEmpresa='" & Replace(mgrpCodEmpresa, "'", "''") & "'"
		sSQL = sSQL & " AND grrCodGrupo=" & CStr(mgrpCodGrupo)
        mvarCn.Execute(sSQL)
		
		mvarRetorno = 0
		Exit Sub
		
Err_Exclui: 
		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", 0)
		mvarRetorno = 2
	End Sub
	
	''' <summary>
	''' Moves to the next row of the MontaSet recordset; Retorno 1 means there was no recordset or
	''' the end was reached, and otherwise sMoveDados sets 0 or 2.
	''' </summary>
	Public Sub LeProximo()
		' Resume Next means a MoveNext error past the end is ignored and the EOF test still
		' returns 1.
		On Error Resume Next
		' Leitura sequencial da tabela
		' Versão de acordo com as entidades de sistema e
		' os *SCRs
		
		If mvarDset Is Nothing Then
			mvarRetorno = 1
		Else
			mvarDset.MoveNext()
			If mvarDset.EOF Then
				mvarRetorno = 1
			Else
				Call sMoveDados()
			End If
		End If
		
	End Sub
	
	Private Sub Class_Initialize_VB6()
		
	End Sub
	
	Private Sub Class_Terminate_VB6()
		On Error Resume Next
		' Drops the recordset reference only; the connection from BDConexao is not closed here.
		mvarDset = Nothing
    End Sub

	Public Sub New()
        MyBase.New()
		Class_Initialize_VB6()
	End Sub

    Public Overloads Sub Dispose() Implements System.IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The disposing flag is ignored; both Dispose paths just run Class_Terminate_VB6.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
End Class
