' Reads and writes vacation-leave rows in the HIST_FERIAS_GOZO table, keyed by person code, start
' of the acquisition period and leave-period number, and exposes each column as a property.
' MontaSet selects rows into a held recordset and loads the first one through sMoveDados, and
' LeProximo walks the rest. Salva checks whether the key exists and then inserts or updates, and
' Exclui deletes. BD must be set before any query, TipoBanco before any date is formatted, and
' TotalSet False only after BD, because setting BD switches back to total mode. Each public action
' reports its outcome in Retorno.
Option Strict Off
Option Explicit On

Imports ADODB
Imports CR77Lib.oLib
Imports CR77Lib.oErr
Imports VBLibrary.VB6Methods

Friend Class oHistFerGozo
	Implements IDisposable
	
	''' <summary>
	''' Connection supplied by the caller through BD and used by every query. MontaSet refuses to
	''' run while it is Nothing.
	''' </summary>
	Private mvarCn As Connection
	''' <summary>
	''' Recordset opened by MontaSet and kept open so that LeProximo can move through it. It is
	''' closed before each new MontaSet and in Class_Terminate_VB6.
	''' </summary>
	Private mvarDset As Recordset
	''' <summary>
	''' Outcome code read through Retorno: 0 ok, 1 no row, 2 error. Salva can also leave 15 or 45.
	''' </summary>
	Private mvarRetorno As Short
	''' <summary>
	''' True makes MontaSet and Exclui match every leave period of the person and acquisition start.
	''' False adds the hfgNroPeriodoGozo filter so only one period is matched.
	''' </summary>
	Private mvarTotalSet As Boolean
	''' <summary>
	''' Database code passed to CR_FormatData and CR_FormatDataEdit whenever a date goes into SQL.
	''' </summary>
	Private mvarTipoBanco As Short
	
	'=========================================================================
	'Propriedades da Classe
	'=========================================================================
	Private mhfgCodPessoa As Integer
	''' <summary>
	''' Dates are kept as strings. On insert an empty or blank string is written as NULL, and when a
	''' row is read a NULL column comes back as "".
	''' </summary>
	Private mhfgInicPerAquisitivo As String
	Private mhfgFimPerAquisitivo As String
	''' <summary>
	''' Third key column. Salva always uses it, and MontaSet and Exclui use it only in partial mode.
	''' </summary>
	Private mhfgNroPeriodoGozo As Short
	Private mhfgInicUsofruicao As String
	Private mhfgFimUsofruicao As String
	Private mhfgDataRetorno As String
	Private mhfgAbonoPecuniario As Short
	Private mhfgAdto13Salario As Short
	Private mhfgDataPagamento As String
	Private mhfgDiasGozados As Short
	Private mhfgReserva As String
	
	Public Property CodPessoa() As Integer
		Get
			'-> Código do Pessoa
			CodPessoa = mhfgCodPessoa
        End Get
        Set(ByVal value As Integer)
            mhfgCodPessoa = value
        End Set
    End Property
	
	'=========================================================================
	
	Public Property InicPerAquisitivo() As String
		Get
			'-> Início do período aquisitivo de férias
			InicPerAquisitivo = mhfgInicPerAquisitivo
        End Get
        Set(ByVal value As String)
            mhfgInicPerAquisitivo = value
        End Set
    End Property
	
	'=========================================================================
	
	Public Property FimPerAquisitivo() As String
		Get
            '-> Final do período aquisitivo de férias
            Return mhfgFimPerAquisitivo
        End Get
        Set(ByVal value As String)
            mhfgFimPerAquisitivo = value
        End Set
    End Property
	
	'=========================================================================
	
	Public Property NroPeriodoGozo() As Short
		Get
            Return mhfgNroPeriodoGozo
        End Get
        Set(ByVal value As Short)
            mhfgNroPeriodoGozo = value
        End Set
    End Property
	
	'=========================================================================
	
    Public Property InicUsofruicao() As String
        Get
            Return mhfgInicUsofruicao
        End Get
        Set(ByVal value As String)
            mhfgInicUsofruicao = value
        End Set
    End Property

    Public Property FimUsofruicao() As String
        Get
            Return mhfgFimUsofruicao
        End Get
        Set(ByVal value As String)
            mhfgFimUsofruicao = value
        End Set
    End Property

    Public Property DataRetorno() As String
        Get
            'DataRetorno -> Data de Retorno das Férias Usufruídas
            Return mhfgDataRetorno
        End Get
        Set(ByVal value As String)
            mhfgDataRetorno = value
        End Set
    End Property

    Public Property AbonoPecuniario() As Short
        Get
            'AbonoPecuniario -> Indica que houve abono pecuniário
            Return mhfgAbonoPecuniario
        End Get
        Set(ByVal value As Short)
            mhfgAbonoPecuniario = value
        End Set
    End Property
	
    Public Property Adto13Salario() As Short
        Get
            'DAdto13Salario -> Refere-se ao direito ao adto do 13º Salário com as férias
            Return mhfgAdto13Salario
        End Get
        Set(ByVal value As Short)
            mhfgAdto13Salario = value
        End Set
    End Property

    Public Property DataPagamento() As String
        Get
            'DataPagamento -> Data de Pagamento
            Return mhfgDataPagamento
        End Get
        Set(ByVal value As String)
            mhfgDataPagamento = value
        End Set
    End Property

    Public Property DiasGozados() As Short
        Get
            'Guarda a informação dos dias gozados para o período de gozo de férias
            Return mhfgDiasGozados
        End Get
        Set(ByVal value As Short)
            mhfgDiasGozados = value
        End Set
    End Property

    Public Property Reserva() As String
        Get
            'Reserva Futura - Período destinado a possíveis alterações no Layout do Arquivo
            Reserva = mhfgReserva
        End Get
        Set(ByVal value As String)
            mhfgReserva = value
        End Set
    End Property
	
	'=========================================================================
	'   Retorna da classe o ADODB.Connection set pela aplicação
	'=========================================================================
	Public Property BD() As Connection
		Get
			BD = mvarCn
        End Get
        Set(ByVal value As Connection)
            ' Assigning a connection also forces total mode. A caller wanting a single period must
            ' set TotalSet to False after this.
            mvarCn = value
            mvarTotalSet = True
        End Set
    End Property

    Public WriteOnly Property TotalSet() As Boolean
        Set(ByVal value As Boolean)
            mvarTotalSet = value
        End Set
    End Property
	
	'=========================================================================
	'   Seta se a coleção será total ou parcial
	'       Total vai carrega todo o Histórico de Férias de uma pessoa
	'       Parcial vai carregar um período de gozo de férias
	'=========================================================================

	'=========================================================================
	'   Codigo do Banco de Dados : 1-SQLServer / 2-EAS
	'=========================================================================
	Public WriteOnly Property TipoBanco() As Short
		Set(ByVal Value As Short)
			mvarTipoBanco = Value
		End Set
	End Property
	
	
	'=========================================================================
	'   Propriedade somente leitura de Retorno, que executa o Select
	'       0   Executou e achou registros
	'       1   Executou e não achou registros
	'       2   Não Executou o Select - Algum Erro ocorreu
	'=========================================================================
	Public ReadOnly Property Retorno() As Short
		Get
			Retorno = mvarRetorno
        End Get
    End Property
	
	'=========================================================================
	'   Monta o Dynaset implicitamente
	'       Retorno: 0 - Dynaset Ok
	'                1 - Não encontrado dados
	'                2 - Erro
	'=========================================================================
	Public Sub MontaSet()
		Dim sSQL As String

		' Stops before touching the database and reports 2, so Retorno reads as an error.
		If mvarCn Is Nothing Then
			MsgBox6("oHistFerGozo:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
			mvarRetorno = 2
			Exit Sub
        End If

        ' The null-connection check comes before the handler is installed, so that case shows its
        ' own message instead of going through CR_TrataErros.
        On Error GoTo Erro_Monta_Set

        ' Closes any recordset left by an earlier MontaSet so that only one stays open.
        If Not mvarDset Is Nothing Then mvarDset.Close()
        mvarDset = Nothing

        sSQL = "SELECT * FROM HIST_FERIAS_GOZO WHERE"
        sSQL = sSQL & " hfgCodPessoa = " & mhfgCodPessoa
        ' The acquisition start goes through CR_FormatData with mvarTipoBanco, so TipoBanco must
        ' already be set for the literal to suit the database.
        sSQL = sSQL & " AND hfgInicPerAquisitivo = " & CR_FormatData(mhfgInicPerAquisitivo, mvarTipoBanco)
        ' Parcial
        If Not mvarTotalSet Then
            sSQL = sSQL & " AND hfgNroPeriodoGozo = " & mhfgNroPeriodoGozo
        End If
        ' Rows come back in period order. For example, periods 1, 2 and 3 of person 10 are
        ' returned as 1, then 2, then 3 when LeProximo walks them in total mode.
        sSQL = sSQL & " ORDER BY hfgNroPeriodoGozo ASC"

        mvarDset = mvarCn.Execute(sSQL, , 0)

        ' An empty result gives 1 and leaves the properties as they were. Otherwise sMoveDados
        ' copies the first row and sets 0.
        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            Call sMoveDados()
        End If

        Exit Sub

Erro_Monta_Set:
        ' Any database or conversion failure is reported through CR_TrataErros, and the status
        ' becomes 2.
        Call CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
        mvarRetorno = 2
    End Sub
	
	''' <summary>
	''' pModo 1 asks for an insert, and any other value asks for an update. Whether the key already
	''' exists decides if the request is carried out.
	''' </summary>
	Public Sub Salva(ByVal pModo As Short)
		' ---------------------------------------------
		' Se pModo = 1 Inclusao
		'             2 Alteracao
		' ---------------------------------------------

        Dim sSQL As String
        ' Holds the existence-check result only. It is closed at Sai_Salva on every path.
        Dim Ds As Recordset
        Dim vModo As Short

        On Error GoTo Erro_Salva

        '-> Monta script de pesquisa
        sSQL = "SELECT * FROM HIST_FERIAS_GOZO"
        sSQL = sSQL & " WHERE "
        sSQL = sSQL & " hfgCodPessoa = " & mhfgCodPessoa
        sSQL = sSQL & " AND hfgInicPerAquisitivo = " & CR_FormatData(mhfgInicPerAquisitivo, mvarTipoBanco)
        sSQL = sSQL & " AND hfgNroPeriodoGozo = " & mhfgNroPeriodoGozo

        ' Looks up the full three-part key. Only whether a row came back is used, not its
        ' contents.
        Ds = mvarCn.Execute(sSQL, , 0)

        '-> Define o modo
        If Ds.EOF Then
            ' Key absent: insert when pModo is 1. An update request for a missing row ends with 45
            ' and writes nothing.
            If pModo = 1 Then
                vModo = 1
            Else
                mvarRetorno = 45
                GoTo Sai_Salva
            End If
        Else
            ' Key present: an insert request ends with 15 to avoid a duplicate row. An update
            ' request proceeds with vModo 0.
            If pModo = 1 Then
                mvarRetorno = 15
                GoTo Sai_Salva
            Else
                vModo = 0
            End If
        End If

        '------------------------------------
        '   Monta SQL de Inclusao
        '------------------------------------
        If vModo = 1 Then

            sSQL = "INSERT INTO HIST_FERIAS_GOZO("
            sSQL = sSQL & " hfgCodPessoa,"
            sSQL = sSQL & " hfgInicPerAquisitivo,"
            sSQL = sSQL & " hfgFimPerAquisitivo,"
            sSQL = sSQL & " hfgNroPeriodoGozo,"
            sSQL = sSQL & " hfgInicUsofruicao,"
            sSQL = sSQL & " hfgFimUsofruicao,"
            sSQL = sSQL & " hfgDataRetorno,"
            sSQL = sSQL & " hfgAbonoPecuniario,"
            sSQL = sSQL & " hfgAdto13Salario,"
            sSQL = sSQL & " hfgDataPagamento,"
            sSQL = sSQL & " hfgDiasGozados,"
            ' Twelve columns are listed, and the VALUES part below adds twelve values in the same
            ' order. A column added here needs its value at the same position.
            sSQL = sSQL & "hfgReserva)"
            sSQL = sSQL & " VALUES ("
            sSQL = sSQL & mhfgCodPessoa & ","

            ' A blank or empty date string becomes NULL, and any other text is passed to
            ' CR_FormatDataEdit.
            If Trim(mhfgInicPerAquisitivo) = "" Then
                sSQL = sSQL & "NULL,"
            Else
                sSQL = sSQL & CR_FormatDataEdit(mhfgInicPerAquisitivo, mvarTipoBanco) & ","
            End If

            If Trim(mhfgFimPerAquisitivo) = "" Then
                sSQL = sSQL & "NULL,"
            Else
                sSQL = sSQL & CR_FormatDataEdit(mhfgFimPerAquisitivo, mvarTipoBanco) & ","
            End If

            ' Numeric fields are appended as plain numbers. A Short of 0 writes 0, not NULL.
            sSQL = sSQL & mhfgNroPeriodoGozo & ","

            If Trim(mhfgInicUsofruicao) = "" Then
                sSQL = sSQL & "NULL,"
            Else
                sSQL = sSQL & CR_FormatDataEdit(mhfgInicUsofruicao, mvarTipoBanco) & ","
            End If

            If Trim(mhfgFimUsofruicao) = "" Then
                sSQL = sSQL & "NULL,"
            Else
                sSQL = sSQL & CR_FormatDataEdit(mhfgFimUsofruicao, mvarTipoBanco) & ","
            End If

            If Trim(mhfgDataRetorno) = "" Then
                sSQL = sSQL & "NULL,"
            Else
                sSQL = sSQL & CR_FormatDataEdit(mhfgDataRetorno, mvarTipoBanco) & ","
            End If

            sSQL = sSQL & mhfgAbonoPecuniario & ","
            sSQL = sSQL & mhfgAdto13Salario & ","

            If Trim(mhfgDataPagamento) = "" Then
                sSQL = sSQL & "NULL,"
            Else
                sSQL = sSQL & CR_FormatDataEdit(mhfgDataPagamento, mvarTipoBanco) & ","
            End If

            sSQL = sSQL & mhfgDiasGozados & ","
            ' Reserva is the only text column. It goes through CR_fCheckTexto and is wrapped in
            ' single quotes.
            sSQL = sSQL & "'" & CR_fCheckTexto(mhfgReserva) & "')"

        Else

            '------------------------------------
            '   Monta Update
            '------------------------------------

            sSQL = "UPDATE HIST_FERIAS_GOZO SET "

            ' In the update, a date is written as NULL whenever IsDate6 rejects it, so unparseable
            ' text clears the column, whereas insert tests only for blank.
            If Not IsDate6(mhfgFimPerAquisitivo) Then
                sSQL = sSQL & "hfgFimPerAquisitivo = NULL,"
            Else
                sSQL = sSQL & "hfgFimPerAquisitivo = " & CR_FormatDataEdit(mhfgFimPerAquisitivo, mvarTipoBanco) & ","
            End If

            If Not IsDate6(mhfgInicUsofruicao) Then
                sSQL = sSQL & "hfgInicUsofruicao = NULL,"
            Else
                sSQL = sSQL & "hfgInicUsofruicao = " & CR_FormatDataEdit(mhfgInicUsofruicao, mvarTipoBanco) & ","
            End If

            If Not IsDate6(mhfgFimUsofruicao) Then
                sSQL = sSQL & "hfgFimUsofruicao = NULL,"
            Else
                sSQL = sSQL & "hfgFimUsofruicao = " & CR_FormatDataEdit(mhfgFimUsofruicao, mvarTipoBanco) & ","
            End If

            If Not IsDate6(mhfgDataRetorno) Then
                sSQL = sSQL & "hfgDataRetorno = NULL,"
            Else
                sSQL = sSQL & "hfgDataRetorno = " & CR_FormatDataEdit(mhfgDataRetorno, mvarTipoBanco) & ","
            End If

            ' The flag and counter columns are always overwritten with the current property
            ' values, including 0.
            sSQL = sSQL & "hfgAbonoPecuniario = " & mhfgAbonoPecuniario & ","
            sSQL = sSQL & "hfgAdto13Salario = " & mhfgAdto13Salario & ","

            If Not IsDate6(mhfgDataPagamento) Then
                sSQL = sSQL & "hfgDataPagamento = NULL,"
            Else
                sSQL = sSQL & "hfgDataPagamento = " & CR_FormatDataEdit(mhfgDataPagamento, mvarTipoBanco) & ","
            End If

            sSQL = sSQL & "hfgDiasGozados = " & mhfgDiasGozados & ","

            sSQL = sSQL & "hfgReserva ='" & CR_fCheckTexto(mhfgReserva) & "'"
            ' The key columns are only matched in WHERE and never changed by the update. Moving a
            ' row to another period or acquisition start requires Exclui followed by an insert.
            sSQL = sSQL & " WHERE "
            sSQL = sSQL & " hfgCodPessoa = " & mhfgCodPessoa
            sSQL = sSQL & " AND hfgInicPerAquisitivo = " & CR_FormatData(mhfgInicPerAquisitivo, mvarTipoBanco)
            sSQL = sSQL & " AND hfgNroPeriodoGozo = " & mhfgNroPeriodoGozo

        End If

        ' Runs the INSERT or UPDATE built above. No check is made of how many rows changed.
        mvarCn.Execute(sSQL, , -1)

        ' Reached only when the statement ran. The early exits keep 15 or 45, and errors set 2.
        mvarRetorno = 0

' Common exit for success, rejected mode and errors, so Ds is closed on all paths.
Sai_Salva:

        If Not Ds Is Nothing Then Ds.Close()
        Ds = Nothing
        Exit Sub

Erro_Salva:
        Call CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva")
        mvarRetorno = 2
        ' Goes back to Sai_Salva after reporting, so the cleanup also runs after a failure.
        Resume Sai_Salva

    End Sub
	
	''' <summary>
	''' Copies the current recordset row into the property fields. NULL numbers become 0 and NULL
	''' dates or text become "", and 0 is set on success.
	''' </summary>
	Private Sub sMoveDados()
        On Error GoTo Erro_MoveDados

        ' Guards calls from LeProximo as well as MontaSet. With no recordset or at end, nothing is
        ' copied and the status is 1.
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        ElseIf mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        If IsDBNull(mvarDset.Fields("hfgCodPessoa").Value) Then
            mhfgCodPessoa = 0
        Else
            ' With Option Strict Off, the field value is converted implicitly to the target type,
            ' and a value that does not fit sends control to Erro_MoveDados.
            mhfgCodPessoa = mvarDset.Fields("hfgCodPessoa").Value
        End If

        If IsDBNull(mvarDset.Fields("hfgInicPerAquisitivo").Value) Then
            mhfgInicPerAquisitivo = ""
        Else
            ' A database date assigned to a String field is converted with the default
            ' date-to-text rules, and that text is later passed back to CR_FormatData.
            mhfgInicPerAquisitivo = mvarDset.Fields("hfgInicPerAquisitivo").Value
        End If

        If IsDBNull(mvarDset.Fields("hfgFimPerAquisitivo").Value) Then
            mhfgFimPerAquisitivo = ""
        Else
            mhfgFimPerAquisitivo = mvarDset.Fields("hfgFimPerAquisitivo").Value
        End If

        If IsDBNull(mvarDset.Fields("hfgNroPeriodoGozo").Value) Then
            mhfgNroPeriodoGozo = 0
        Else
            mhfgNroPeriodoGozo = mvarDset.Fields("hfgNroPeriodoGozo").Value
        End If

        If IsDBNull(mvarDset.Fields("hfgInicUsofruicao").Value) Then
            mhfgInicUsofruicao = ""
        Else
            mhfgInicUsofruicao = mvarDset.Fields("hfgInicUsofruicao").Value
        End If

        If IsDBNull(mvarDset.Fields("hfgFimUsofruicao").Value) Then
            mhfgFimUsofruicao = ""
        Else
            mhfgFimUsofruicao = mvarDset.Fields("hfgFimUsofruicao").Value
        End If

        If IsDBNull(mvarDset.Fields("hfgDataRetorno").Value) Then
            mhfgDataRetorno = ""
        Else
            mhfgDataRetorno = mvarDset.Fields("hfgDataRetorno").Value
        End If

        If IsDBNull(mvarDset.Fields("hfgAbonoPecuniario").Value) Then
            mhfgAbonoPecuniario = 0
        Else
            mhfgAbonoPecuniario = mvarDset.Fields("hfgAbonoPecuniario").Value
        End If

        If IsDBNull(mvarDset.Fields("hfgAdto13Salario").Value) Then
            mhfgAdto13Salario = 0
        Else
            mhfgAdto13Salario = mvarDset.Fields("hfgAdto13Salario").Value
        End If

        If IsDBNull(mvarDset.Fields("hfgDataPagamento").Value) Then
            mhfgDataPagamento = ""
        Else
            mhfgDataPagamento = mvarDset.Fields("hfgDataPagamento").Value
        End If

        If IsDBNull(mvarDset.Fields("hfgDiasGozados").Value) Then
            mhfgDiasGozados = 0
        Else
            mhfgDiasGozados = mvarDset.Fields("hfgDiasGozados").Value
        End If

        If IsDBNull(mvarDset.Fields("hfgReserva").Value) Then
            mhfgReserva = ""
        Else
            mhfgReserva = mvarDset.Fields("hfgReserva").Value
        End If

        ' Reached only after every column has been copied. A failure part-way leaves the earlier
        ' fields updated and status 2.
        mvarRetorno = 0

        Exit Sub

Erro_MoveDados:
        Call CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
        mvarRetorno = 2

    End Sub
	
	''' <summary>
	''' Deletes by person and acquisition start. In total mode every leave period under that start
	''' is removed, and in partial mode only hfgNroPeriodoGozo is removed.
	''' </summary>
	Public Sub Exclui()
		Dim sSQL As String
		
		On Error GoTo Erro_Exclui
		
		sSQL = "DELETE FROM HIST_FERIAS_GOZO WHERE"
		sSQL = sSQL & " hfgCodPessoa = " & mhfgCodPessoa
		
		' Both branches add the acquisition-start filter, so total mode never deletes all of a
		' person's history at once.
		If mvarTotalSet Then
			sSQL = sSQL & " AND hfgInicPerAquisitivo = " & CR_FormatData(mhfgInicPerAquisitivo, mvarTipoBanco)
		Else
			sSQL = sSQL & " AND hfgInicPerAquisitivo = " & CR_FormatData(mhfgInicPerAquisitivo, mvarTipoBanco)
			sSQL = sSQL & " AND hfgNroPeriodoGozo = " & mhfgNroPeriodoGozo
		End If
		
		' The number of rows affected is not read, so deleting a key that does not exist still
		' reports 0.
		mvarCn.Execute(sSQL,  , -1)
		
		mvarRetorno = 0
		
		Exit Sub
		
Erro_Exclui: 
		Call CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
		mvarRetorno = 2
		
	End Sub
	'=========================================================================
	'Le próximo registro do Dynaset montado pelo MontaSet
	'      Retorno :  0 - Dynaset Ok
	'                 1 - Não encontrado dados
	'                 2 - Erro
	'=========================================================================
	Public Sub LeProximo()
		' With Resume Next, a failure in MoveNext or the EOF test falls through to the following
		' lines instead of going to a handler.
		On Error Resume Next
		
		' LeProximo before any MontaSet finds no recordset and reports 1.
		If mvarDset Is Nothing Then
			mvarRetorno = 1
		Else
			' Depends on the recordset and its position left by MontaSet or the previous
			' LeProximo. A new MontaSet restarts from the first matching row.
			mvarDset.MoveNext()
			' Past the last row the status is 1 and the properties keep the last row's values.
			If mvarDset.EOF Then
				mvarRetorno = 1
			Else
				Call sMoveDados()
			End If
		End If
		
	End Sub

    Private Sub Class_Initialize_VB6()
    End Sub
    ''' <summary>
    ''' Releases only the recordset. The connection is left open because it comes from outside
    ''' through BD.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        On Error Resume Next

        If Not mvarDset Is Nothing Then mvarDset.Close()
        mvarDset = Nothing
    End Sub

    ''' <summary>
    ''' Starts with no connection or recordset and with an empty Reserva. Because TotalSet starts
    ''' False, the class is in partial mode until BD is set.
    ''' </summary>
    Public Sub New()
        mvarCn = Nothing
        mvarDset = Nothing
        mhfgReserva = ""
        Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' Runs the same cleanup as Class_Terminate_VB6. Finalization is suppressed because Dispose is
    ''' the only cleanup path.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The disposing flag is not checked, so either call path closes the recordset.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

End Class
