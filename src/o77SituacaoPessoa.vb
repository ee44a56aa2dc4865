' Reads, inserts, updates and deletes rows of SITUACAO_PESSOA, each keyed by person code and start
' date, and can also write the last situation into MATRICULA_EXTERNA. The caller assigns a
' connection through BD and fills the key properties. It then calls MontaSet to load rows and
' LeProximo to step through them, or calls Salva, Exclui or AlteraUltimaSituacao to write.
' sMoveDados copies each loaded row into the same fields that the properties and the write methods
' use, so after a read the write methods act on the current row. Outcomes are reported through
' Retorno, and errors are passed to oErr.
Option Strict Off
Option Explicit On
Imports VBLibrary.VB6Methods
Friend Class o77SituacaoPessoa
	Implements System.IDisposable
	'--> Acesso ao Banco de Dados
	Private mvarCn As ADODB.Connection = Nothing
	'--> Recordset com a seleção de dados de acesso
	Private mvarDset As ADODB.Recordset = Nothing
	'--> Retorno 0=Ok / 1=Nada encontrado / 2=erro / 3=Registro já existe
	Private mvarRetorno As Short
	'--> Indicador de termino de select acessando todos os registros
	Private mvarTotalSet As Boolean
	'--> Tipo do Banco de Dados
	Private mvarTipoBanco As Short
	'--> Numero de registros no Set
	Private mvarNroRegs As Integer

	'--> Dados da Situação da Pessoa
	Private msitCodPessoa As Integer
	''' <summary>
	''' Declared as Object so it can hold either a date read from the database or the empty string
	''' that sMoveDados stores for a null column. For DataFim, that empty string makes Salva write
	''' NULL.
	''' </summary>
	Private msitDataInicio As Object
	Private msitDataFim As Object
	Private msitCodSituacao As String = ""
	
	'''-----------------------------------
	'''Sumário: PROPRIEDADE
	Public Property CodPessoa() As Integer
		Get
            CodPessoa = msitCodPessoa
        End Get
		Set(ByVal Value As Integer)
            msitCodPessoa = Value
        End Set
	End Property
	Public Property DataInicio() As Object
		Get
            DataInicio = msitDataInicio
        End Get
		Set(ByVal Value As Object)
            msitDataInicio = Value
        End Set
	End Property
	Public Property DataFim() As Object
		Get
            DataFim = msitDataFim
        End Get
		Set(ByVal Value As Object)
            msitDataFim = Value
        End Set
	End Property
	Public Property CodSituacao() As String
		Get
            CodSituacao = msitCodSituacao
        End Get
		Set(ByVal Value As String)
            msitCodSituacao = Value
        End Set
	End Property
	Public Property BD() As ADODB.Connection
		Get
            BD = mvarCn
        End Get
		Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
            ' Assigning a connection switches MontaSet back to loading every row for the person.
            ' TotalSet = False therefore has to be set after BD, or it is overwritten.
            mvarTotalSet = True
        End Set
	End Property
	Public ReadOnly Property Retorno() As Short
		Get
            Retorno = mvarRetorno
        End Get
	End Property
	Public ReadOnly Property NroRegistros() As Integer
		Get
            NroRegistros = mvarNroRegs
        End Get
	End Property
	Public WriteOnly Property TotalSet() As Boolean
		Set(ByVal Value As Boolean)
            mvarTotalSet = Value
        End Set
	End Property
	Public WriteOnly Property TipoBanco() As Short
		Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
	End Property

    '''-----------------------------------
    '''Sumário: Monta o conjunto de registros
    Public Sub MontaSet()
        '--> Ocorreu um erro 
        On Error GoTo L_Erro

        Dim sSQL As String

        ' Without a connection, nothing is queried and Retorno becomes 2.
        If mvarCn Is Nothing Then
            MsgBox6("oSitPessoa:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If
        ' Any recordset from an earlier MontaSet is closed first, so only one stays open per
        ' instance.
        If Not mvarDset Is Nothing Then
            mvarDset.Close()
            mvarDset = Nothing
        End If

        sSQL = "SELECT * FROM SITUACAO_PESSOA "
        sSQL = sSQL & " WHERE sitCodPessoa = " & msitCodPessoa
        ' Example: with TotalSet False, CodPessoa 7 selects only the row whose start date equals
        ' DataInicio. With TotalSet True, it selects all rows for person 7, newest start date
        ' first.
        If mvarTotalSet = False Then
            sSQL = sSQL & " AND sitDataInicio = " & oLib.CR_FormatData(msitDataInicio, mvarTipoBanco)
        Else
            sSQL = sSQL & " ORDER BY sitDataInicio DESC"
        End If

        mvarDset = mvarCn.Execute(sSQL, , 0)
        ' On an empty result, Retorno is 1 and the property fields keep the values they had before
        ' the call.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        '--> Move Dados de buffer para variaveis
        sMoveDados()

        Exit Sub

L_Erro:
        ' Errors are handed to oErr.CR_TrataErros, and the caller sees only Retorno 2.
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
        mvarRetorno = 2
        Exit Sub

    End Sub

    '''-----------------------------------
    '''Sumário: Salva o registro
    Public Sub Salva(ByVal pModo As Short)
        '--> Erro
        On Error GoTo L_Erro

        Dim sSQL As String
        Dim dSet As ADODB.Recordset
        Dim iModo As Short

        '--> Verifica se Registro Já Existe
        sSQL = "SELECT * FROM SITUACAO_PESSOA "
        sSQL = sSQL & " WHERE sitCodPessoa =" & msitCodPessoa
        sSQL = sSQL & " AND sitDataInicio = " & oLib.CR_FormatData(msitDataInicio, mvarTipoBanco)
        ' The row with the current key is looked up first, and the result decides between insert
        ' and update.
        dSet = mvarCn.Execute(sSQL, , 0)

        If dSet.EOF Then
            ' pModo 1 means insert. Traced: pModo 1 with no row gives iModo 1 (insert). pModo 1
            ' with a row sets 15 and writes nothing. Any other pModo with a row gives iModo 0
            ' (update), and without a row it sets 45. Only iModo 1 or 0 reaches the write.
            iModo = IIf(pModo = 1, 1, -1)
            If pModo <> 1 Then
                mvarRetorno = 45 '--> Registro não existe
                GoTo L_Final
            End If
        Else
            iModo = IIf(pModo = 1, -1, 0)
            If pModo = 1 Then
                mvarRetorno = 15 '--> Registro já existe
                GoTo L_Final
            End If
        End If

        '--> Insert
        If iModo = 1 Then
            sSQL = "INSERT INTO SITUACAO_PESSOA"
            sSQL = sSQL & "(sitCodPessoa,sitDataInicio,sitDataFim,"
            sSQL = sSQL & "sitCodSituacao) VALUES ("
            sSQL = sSQL & msitCodPessoa & ","
            sSQL = sSQL & oLib.CR_FormatDataEdit(msitDataInicio, mvarTipoBanco, "") & "," '--> Data Inicio
            ' An empty end date is written as NULL instead of being formatted as a date.
            If CStr(msitDataFim) = "" Then
                sSQL = sSQL & "NULL,"
            Else
                sSQL = sSQL & oLib.CR_FormatDataEdit(msitDataFim, mvarTipoBanco, "") & "," '--> Data Fim
            End If
            ' Single quotes are doubled so the code text stays inside its SQL string literal.
            sSQL = sSQL & "'" & Replace(msitCodSituacao, "'", "''") & "')"

        Else
            '--> Update
            sSQL = "UPDATE SITUACAO_PESSOA "

            '--> Caso a data de fim esteja em branco, atualiza como nulo
            If Trim(msitDataFim) = "" Then
                sSQL = sSQL & "SET sitDataFim=NULL,"
            Else
                sSQL = sSQL & "SET sitDataFim=" & oLib.CR_FormatDataEdit(msitDataFim, mvarTipoBanco, "") & ","
            End If
            sSQL = sSQL & " sitCodSituacao='" & Replace(msitCodSituacao, "'", "''") & "'"

            ' Person code and start date appear only in the WHERE clause, so an update can change
            ' only the end date and the situation code.
            sSQL = sSQL & " WHERE sitCodPessoa =" & msitCodPessoa
            sSQL = sSQL & " AND sitDataInicio = " & oLib.CR_FormatData(msitDataInicio, mvarTipoBanco)

        End If
        mvarCn.Execute(sSQL, , -1)
        ' Reached only when Execute raises no error.
        mvarRetorno = 0

L_Final:
        '--> Fecha Recordset de Verificação
        If Not dSet Is Nothing Then
            dSet.Close()
        End If
        dSet = Nothing
        Exit Sub

L_Erro:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 0, "Método: Salva", 0)
        mvarRetorno = 2
        ' Resuming at L_Final makes the error path close the lookup recordset too.
        Resume L_Final

    End Sub

    '''-----------------------------------
    '''Sumário: Altera a última situação cadastrada, informando que
    '''          o colaborador faz parte de um grupo de trabalho
    Public Sub AlteraUltimaSituacao(ByVal pEmp As String, ByVal pFilial As Short, ByVal pCAMatr As String)
        Dim Sql As String

        On Error GoTo TrataErro
        Sql = "UPDATE MATRICULA_EXTERNA"
        ' Writes the current situation code to the external enrollment rows of this person that
        ' match company, branch and CodAgrupMatr and have mteCandidato = 0.
        Sql = Sql & " SET mteUltSituacao='" & Replace(msitCodSituacao, "'", "''") & "'"
        Sql = Sql & " WHERE mteCodEmpresa='" & Replace(pEmp, "'", "''") & "'"
        Sql = Sql & " AND mteNroFilial = " & pFilial
        Sql = Sql & " AND mteCodAgrupMatr = '" & Replace(pCAMatr, "'", "''") & "'"
        Sql = Sql & " AND mteCandidato =0"
        Sql = Sql & " AND mteCodPessoa=" & msitCodPessoa

        mvarCn.Execute(Sql, , -1)
        mvarRetorno = 0

L_Final:
        Exit Sub
TrataErro:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 0, "Método: AlteraUltimaSituacao", 0)
        mvarRetorno = 2
        Resume L_Final

    End Sub
	
	'''-----------------------------------
	'''Sumário: Move os dados do buffer pra as variáveis
	Private Sub sMoveDados()
		'--> Não foi possível mover os dados? Erro!
		On Error GoTo L_Erro
		
		' Both guards leave the fields untouched and report 1.
		If mvarDset Is Nothing Then
			mvarRetorno = 1
			Exit Sub
		End If
		If mvarDset.EOF Then
			mvarRetorno = 1
			Exit Sub
		End If
		
		' Null columns become 0 for the person code and an empty string for the other fields.
		' Salva turns an empty end date back into NULL.
		msitCodPessoa = (IIf(IsDBNull(mvarDset.Fields("sitCodPessoa").Value), 0, mvarDset.Fields("sitCodPessoa").Value))
		msitDataInicio = (IIf(IsDBNull(mvarDset.Fields("sitDatainicio").Value), "", mvarDset.Fields("sitDatainicio").Value))
		msitDataFim = (IIf(IsDBNull(mvarDset.Fields("sitDataFim").Value), "", mvarDset.Fields("sitDataFim").Value))
		msitCodSituacao = (IIf(IsDBNull(mvarDset.Fields("sitCodSituacao").Value), "", mvarDset.Fields("sitCodSituacao").Value))
		
		' This is the value MontaSet and LeProximo leave in Retorno after a successful read.
		mvarRetorno = 0
		
		Exit Sub
L_Erro: 
		oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
		mvarRetorno = 2
	End Sub
	
	'''-----------------------------------
	'''Sumário: Exclui esta situação
    Public Sub Exclui()
        Dim sSQL As String

        On Error GoTo L_Erro
        sSQL = "DELETE FROM SITUACAO_PESSOA "
        ' Deletes the row matching the current person code and DataInicio. Retorno is 0 whether or
        ' not a row matched.
        sSQL = sSQL & " WHERE sitCodPessoa =" & msitCodPessoa
        sSQL = sSQL & " AND sitDataInicio = " & oLib.CR_FormatData(msitDataInicio, mvarTipoBanco)
        mvarCn.Execute(sSQL, , -1)
        mvarRetorno = 0

        Exit Sub

L_Erro:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 0, "Método: Exclui", 0)
        mvarRetorno = 2

    End Sub

    '''-----------------------------------
    '''Sumário: Lê o próximo registro do DataSet
    Public Sub LeProximo()
        '--> Se ocorreu erro na validação então mostra e sai
        On Error Resume Next
        ' MontaSet must be called first. With On Error Resume Next, a failure inside MoveNext is
        ' not reported here.
        If mvarDset Is Nothing Then
            mvarRetorno = 1
        Else
            mvarDset.MoveNext()
            ' Past the last row Retorno becomes 1, so a loop can run until Retorno is no longer 0.
            If mvarDset.EOF Then
                mvarRetorno = 1
            Else
                '--> Recupera dados do DataSet
                sMoveDados()
            End If
        End If

    End Sub


    Private Sub Class_Initialize_VB6()
    End Sub


    Private Sub Class_Terminate_VB6()
        '--> Destroi objetos
        On Error Resume Next
        ' Only the recordset is closed here. The connection assigned through BD is left as it is.
        If Not mvarDset Is Nothing Then mvarDset.Close()
        mvarDset = Nothing

    End Sub

    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' SuppressFinalize is called because all cleanup happens in Dispose(Boolean).
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The disposing flag is not checked, so the recordset is closed on every call.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Call .NET Class_Terminate
        Class_Terminate_VB6()

    End Sub
End Class
