''' <summary>
''' Reads and writes one row of SIS_VERSAO_PROGRAMA (program name, version, size, date/time) through
''' the ADO connection assigned to BD, which must be set before MontaSet or Salva is called.
''' MontaSet looks the row up by the first 8 characters of NomePrograma and, when found, sMoveDados
''' copies its columns into the property fields. Salva runs the same 8-character lookup to choose
''' between INSERT and UPDATE, then writes the current property values. Both methods report their
''' outcome through Retorno as a CLASSE_ERRO value instead of raising, and pass runtime errors to
''' oErr.CR_TrataErros.
''' </summary>
Class o76VersaoPrograma
	''' <summary>
	''' Shared by MontaSet and Salva; the class only holds the reference it is given through BD and
	''' never opens or closes it.
	''' </summary>
	Dim mvarCn As ADODB.Connection
	''' <summary>
	''' Holds the result of the last MontaSet and is read by sMoveDados; it is released and rebuilt
	''' on each MontaSet call and closed during finalization when still open.
	''' </summary>
	Dim mvarDset As ADODB.Recordset
	''' <summary>
	''' Result of the last MontaSet, Salva or sMoveDados: OK, SEM_DADOS when no row matched, or
	''' ERRO_SQL after a missing connection or any runtime error.
	''' </summary>
	Dim mvarRetorno As Short
	''' <summary>
	''' Set to True every time BD is assigned; TotalSet can overwrite it afterwards.
	''' </summary>
	Dim mvarTotalSet As Boolean
	Dim mvarOrdemSet As Short
	''' <summary>
	''' Stays -1 until TipoBanco is assigned; Class_Initialize_VB6 sets it back to -1.
	''' </summary>
	Dim mvarTipoBanco As Short = -1
	'--
	Dim mvpgNomePrograma As String = ""
	Dim mvpgVersao As String = ""
	''' <summary>
	''' Written into SQL unquoted through CStr, as a bare number.
	''' </summary>
	Dim mvpgTamanho As Integer
	''' <summary>
	''' Kept as text and passed through oLib.CR_fCheckTexto before it is written, while the name and
	''' version only get their single quotes doubled.
	''' </summary>
	Dim mvpgDataHora As String = ""
	Public Property NomePrograma() As String
		Get
			NomePrograma = mvpgNomePrograma
		End Get
		Set(ByVal value As String)
			mvpgNomePrograma = value
		End Set
	End Property
	Public Property VERSAO() As String
		Get
			VERSAO = mvpgVersao
		End Get
		Set(ByVal value As String)
			mvpgVersao = value
		End Set
	End Property
	Public Property Tamanho() As Integer
		Get
			Tamanho = mvpgTamanho
		End Get
		Set(ByVal value As Integer)
			mvpgTamanho = value
		End Set
	End Property

	Public Property DataHora() As String
		Get
			DataHora = mvpgDataHora
		End Get
		Set(ByVal value As String)
			mvpgDataHora = value
		End Set
	End Property

	''' <summary>
	''' Assigning a connection here also turns mvarTotalSet on.
	''' </summary>
	Public Property BD() As ADODB.Connection
		Get
			BD = mvarCn
		End Get
		Set(ByVal value As ADODB.Connection)
			mvarCn = value
			mvarTotalSet = True
		End Set
	End Property
	''' <summary>
	''' Read this after MontaSet or Salva to learn whether the call worked, because neither method
	''' raises to its caller.
	''' </summary>
	Public ReadOnly Property Retorno() As Short
		Get
			Retorno = mvarRetorno
		End Get
	End Property
    Public WriteOnly Property TotalSet() As Boolean
        Set(ByVal value As Boolean)
            mvarTotalSet = value
        End Set
    End Property
    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal value As Short)
            mvarTipoBanco = value
        End Set
    End Property
    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal value As Short)
            mvarOrdemSet = value
        End Set
    End Property
	''' <summary>
	''' Example: with NomePrograma "CONTABILIDADE" and quotes doubled, the filter is vpgNomePrograma
	''' = 'CONTABIL'. When no row matches, Retorno becomes SEM_DADOS and the property fields keep
	''' their current values.
	''' </summary>
	Public Sub MontaSet()
		On Error GoTo Erro_MontaSet
		Dim sSQL As String = ""
		If mvarCn Is Nothing Then
			VBLibrary.VB6Methods.MsgBox6("oVersaoPrograma:Banco de Dados não informado!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Método: MontaSet")
			mvarRetorno = CLASSE_ERRO.ERRO_SQL
			Exit Sub
		End If
		' The recordset from any earlier call is released before the new query replaces it.
		CR77Lib.CR_ReleaseObject(mvarDset)
		mvarDset = Nothing
		mvarDset = New ADODB.Recordset
		sSQL = "SELECT * FROM SIS_VERSAO_PROGRAMA"
		' Matches on the first 8 characters of the name, as Salva keys on them.
		sSQL = sSQL & " WHERE vpgNomePrograma ='" & Replace(Left(mvpgNomePrograma, 8), "'", "''") & "'"
		' The recordset returned by Execute becomes mvarDset, which sMoveDados then reads from its
		' first row.
		mvarDset = mvarCn.Execute(sSQL, , 0)
		If mvarDset.EOF Then
			mvarRetorno = CLASSE_ERRO.SEM_DADOS
			Exit Sub
		End If
		' sMoveDados sets Retorno to OK, or to ERRO_SQL if a column cannot be converted.
		Call sMoveDados()
		Exit Sub
' Any runtime error in the lookup ends here and is logged under "Método: MontaSet" with ERRO_SQL
' as the result.
Erro_MontaSet: 
		Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
		mvarRetorno = CLASSE_ERRO.ERRO_SQL
	End Sub
	''' <summary>
	''' Writes the current property values, inserting when no row has the 8-character key (sOp = 1)
	''' and updating the existing row otherwise (sOp = 0).
	''' </summary>
	Public Sub Salva()
		On Error GoTo Erro_Salva
		Dim sSQL As String = ""
		Dim mr_rs As ADODB.Recordset
		Dim sOp As Short
		sSQL = "SELECT * FROM SIS_VERSAO_PROGRAMA"
		sSQL = sSQL & " WHERE vpgNomePrograma ='" & Replace(Left(mvpgNomePrograma, 8), "'", "''") & "'"
		mr_rs = mvarCn.Execute(sSQL, , 0)
		' No row with that key means the program name is new, so the write must be an INSERT.
		If mr_rs.EOF Then
			sOp = 1 'Inclui
		Else
			sOp = 0 'Edita
		End If
' The error handler jumps back here when CR_TrataErros returns 4. If the error came from the
' lookup, sOp still holds its default 0, so the retry takes the UPDATE branch.
Resume_Salva: 
		If sOp = 1 Then
			sSQL = "INSERT INTO SIS_VERSAO_PROGRAMA("
			sSQL = sSQL & "vpgNomePrograma,"
			sSQL = sSQL & "vpgVersao,"
			sSQL = sSQL & "vpgTamanho,"
			sSQL = sSQL & "vpgDataHora)"
			sSQL = sSQL & " VALUES ("
			' The name is cut to 8 characters on insert so that later lookups by the 8-character
			' prefix find this row.
			sSQL = sSQL & "'" & Replace(Left(mvpgNomePrograma, 8), "'", "''") & "',"
			sSQL = sSQL & "'" & Replace(mvpgVersao, "'", "''") & "',"
			sSQL = sSQL & CStr(mvpgTamanho) & ","
			sSQL = sSQL & "'" & oLib.CR_fCheckTexto(mvpgDataHora) & "')"
		Else
			' The name column is not changed by the UPDATE; the WHERE clause uses the same
			' 8-character key as the lookup.
			sSQL = "UPDATE SIS_VERSAO_PROGRAMA SET "
			sSQL = sSQL & "vpgVersao ='" & Replace(mvpgVersao, "'", "''") & "',"
			sSQL = sSQL & "vpgTamanho = " & CStr(mvpgTamanho) & ","
			sSQL = sSQL & "vpgDataHora ='" & oLib.CR_fCheckTexto(mvpgDataHora) & "'"
			sSQL = sSQL & " WHERE "
			sSQL = sSQL & " vpgNomePrograma ='" & Replace(Left(mvpgNomePrograma, 8), "'", "''") & "'"
		End If
		mvarCn.Execute(sSQL)
		' Retorno becomes OK only after the INSERT or UPDATE has run without error.
		mvarRetorno = CLASSE_ERRO.OK
' Reached after a successful write and after a failed one; the lookup recordset is closed here in
' both cases.
Erro_Salva_Fim: 
		If Not IsNothing(mr_rs) Then mr_rs.Close()
		mr_rs = Nothing
		Exit Sub
Erro_Salva: 
		' The log message carries the full, untruncated name. A handler result of 4 retries the
		' write from Resume_Salva; any other result gives ERRO_SQL and goes to the cleanup label.
		Select Case oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva Programa: " & mvpgNomePrograma)
			Case 4
				Resume Resume_Salva
		End Select
		mvarRetorno = CLASSE_ERRO.ERRO_SQL
		Resume Erro_Salva_Fim
	End Sub
	''' <summary>
	''' Copies the current row into the four fields, replacing DBNull with "" for text and 0 for the
	''' size. A missing recordset or one at EOF leaves the fields untouched and gives SEM_DADOS.
	''' </summary>
	Private Sub sMoveDados()
		On Error GoTo Erro_MoveDados
		If mvarDset Is Nothing Then
			mvarRetorno = CLASSE_ERRO.SEM_DADOS
			Exit Sub
		End If
		If mvarDset.EOF Then
			mvarRetorno = CLASSE_ERRO.SEM_DADOS
			Exit Sub
		End If


        If IsDBNull(mvarDset.Fields("vpgNomePrograma").Value) Then
            mvpgNomePrograma = ""
        Else
            mvpgNomePrograma = mvarDset.Fields("vpgNomePrograma").Value
        End If
        If IsDBNull(mvarDset.Fields("vpgVersao").Value) Then
            mvpgVersao = ""
        Else
            mvpgVersao = mvarDset.Fields("vpgVersao").Value
        End If

        If IsDBNull(mvarDset.Fields("vpgTamanho").Value) Then
            mvpgTamanho = 0
        Else
            ' Implicit conversion to Integer; a value that cannot convert raises, and the handler
            ' sets ERRO_SQL.
            mvpgTamanho = mvarDset.Fields("vpgTamanho").Value
        End If
        If IsDBNull(mvarDset.Fields("vpgDataHora").Value) Then
            mvpgDataHora = ""
        Else
            mvpgDataHora = mvarDset.Fields("vpgDataHora").Value
        End If
        mvarRetorno = CLASSE_ERRO.OK
        Exit Sub
Erro_MoveDados: 
		Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
		mvarRetorno = CLASSE_ERRO.ERRO_SQL
	End Sub
	''' <summary>
	''' Called from New, so every instance starts with no connection, no recordset and TipoBanco -1.
	''' </summary>
	Private Sub Class_Initialize_VB6()
		mvarCn = Nothing
		mvarDset = Nothing
		mvarTipoBanco = -1
	End Sub
	''' <summary>
	''' Errors are ignored here, so finalization goes on whether the recordset is missing, already
	''' closed or fails to close; State 1 means the recordset is open.
	''' </summary>
	Private Sub Class_Terminate_VB6()
		On Error Resume Next
		If Not IsNothing(mvarDset) And mvarDset.State = 1 Then mvarDset.Close()
		mvarDset = Nothing
	End Sub
	
	Public Sub New()
		MyBase.New()
		Class_Initialize_VB6()
	End Sub

	''' <summary>
	''' Runs the cleanup when the garbage collector finalizes the object; there is no Dispose, so
	''' the timing depends on the collector.
	''' </summary>
	Protected Overrides Sub Finalize()
		Class_Terminate_VB6()
		MyBase.Finalize()
	End Sub
End Class
