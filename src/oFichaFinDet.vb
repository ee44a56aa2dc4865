' Maps rows of FICHAFINANC_DETALHE, joined to RUBRICA for three descriptive columns, onto
' properties, and reads, inserts, updates and deletes those rows through the ADODB connection
' assigned to BD. The caller sets BD, TipoBanco and the key properties, then calls MontaSet to
' open a cursor and load the first row, and LeProximo to step through the rest. sMoveDados copies
' the cursor's current row into the fields that both the properties and the SQL builders share.
' Salva and Exclui build their own SQL from those same fields. MontaSet, Salva, Exclui and
' LeProximo report their outcome in Retorno instead of raising, so it has to be checked after each
' call.
Option Strict Off
Option Explicit On
Imports CR77Lib
Imports VBLibrary.VB6Methods
Friend Class oFichaFinDet
	Implements IDisposable
	
	Private mvarCn As ADODB.Connection
	''' <summary>
	''' Cursor opened by MontaSet and advanced by LeProximo; it stays open between calls and is
	''' closed by the next MontaSet or by Dispose.
	''' </summary>
	Private mvarDset As ADODB.Recordset
	Private mvarRetorno As Short 'RETORNOS> 0=Ok , 1=Não Achou , 2=Erro ,15:Já Existe,45:Não Existe,  51:Outros
	''' <summary>
	''' Passed to every oLib date-formatting call so that date literals in the SQL are built for the
	''' connected database; it stays 0 until TipoBanco is assigned.
	''' </summary>
	Private mvarTipoBanco As Short 
	
	
	'PROPRIEDADES DE LEITURA/GRAVACAO DA FICHAFINANC_DETALHE----------------------------------------
	Private mfinCodPessoa As Integer 
	Private mfinTipoFolha As String
    Private mfinTipoFolhaSecund As String
	Private mfinDataCompet As Integer 
	''' <summary>
	''' Typed Object because it holds either a date read from the database or an empty string:
	''' sMoveDados stores "" for a NULL column, and Salva writes NULL on insert when the trimmed
	''' text is empty.
	''' </summary>
	Private mfinDtInicVigencia As Object
	Private mfinDtFimVigencia As Object 
	Private mfinCaracFolha As Short 
	Private mfinCodigoRubrica As Short 
	Private mfinValorReferencia As Double 
	Private mfinValorMonetario As Double 
	''' <summary>
	''' Read from or written to the database only when TipoRateioProjeto is non-zero; otherwise
	''' sMoveDados resets it to 0 on each row.
	''' </summary>
	Private mfinProcMovIntFin As Short 
	''' <summary>
	''' When 2, MontaSet leaves out its upper bound on finDtFimVigencia, so rows are returned from
	''' the start date onward whatever their end date.
	''' </summary>
	Private mvarTipoInterno As Short
	
	'PROPRIEDADES DE RUBRICA
	Private mvarDenominacao As String
	''' <summary>
	''' Filled from RUBRICA by sMoveDados and exposed read-only, because none of the write methods
	''' touch RUBRICA.
	''' </summary>
	Private mvarTipo As String
	Private mvarComposicao As String
	
	' 31/08/2012: passa a ordenar por codigo de rubrica crescente
	' ao inves de ordenar por rubTipo
	'GLPI 9125
	Private mvarTipoOrdem As Short
    '28/10/2019: projetos
    Private mTipoRateioProjeto As Short
	
    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mfinCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mfinCodPessoa = Value
        End Set
    End Property
    '========================================================================================
	
    Public Property TipoFolha() As String
        Get
            TipoFolha = mfinTipoFolha
        End Get
        Set(ByVal Value As String)
            mfinTipoFolha = Value
        End Set
    End Property
    '========================================================================================
	
    Public ReadOnly Property Denominacao() As String
        Get
            Denominacao = mvarDenominacao
        End Get
    End Property
    Public ReadOnly Property Tipo() As String
        Get
            Tipo = mvarTipo
        End Get
    End Property
    '========================================================================================
	
	Public ReadOnly Property Composicao() As String
		Get
			Composicao = mvarComposicao
		End Get
	End Property	
	'========================================================================================
	
    Public Property TipoFolhaSecund() As String
        Get
            TipoFolhaSecund = mfinTipoFolhaSecund
        End Get
        Set(ByVal Value As String)
            mfinTipoFolhaSecund = Value
        End Set
    End Property
    '========================================================================================
	
    Public Property DataCompet() As Integer
        Get
            DataCompet = mfinDataCompet
        End Get
        Set(ByVal Value As Integer)
            mfinDataCompet = Value
        End Set
    End Property
    '========================================================================================
	
    Public Property DtInicVigencia() As Object
        Get
            DtInicVigencia = mfinDtInicVigencia
        End Get
        Set(ByVal Value As Object)
            mfinDtInicVigencia = Value
        End Set
    End Property
    '========================================================================================
	
    Public Property DtFimVigencia() As Object
        Get
            DtFimVigencia = mfinDtFimVigencia
        End Get
        Set(ByVal Value As Object)
            mfinDtFimVigencia = Value
        End Set
    End Property
    '========================================================================================
	
    Public Property CaracFolha() As Short
        Get
            CaracFolha = mfinCaracFolha
        End Get
        Set(ByVal Value As Short)
            mfinCaracFolha = Value
        End Set
    End Property
    '========================================================================================
	
	
    Public Property ProcMovIntFin() As Short
        Get
            ProcMovIntFin = mfinProcMovIntFin
        End Get
        Set(ByVal Value As Short)
            mfinProcMovIntFin = Value
        End Set
    End Property
    '========================================================================================
    Public Property CodigoRubrica() As Short
        Get
            CodigoRubrica = mfinCodigoRubrica
        End Get
        Set(ByVal Value As Short)
            mfinCodigoRubrica = Value
        End Set
    End Property
    '========================================================================================
	
	Public Property ValorReferencia() As Double		
		Get
				ValorReferencia = mfinValorReferencia
		End Get
        Set(ByVal Value As Double)
            mfinValorReferencia = Value
        End Set
    End Property
    '========================================================================================
	
    Public Property ValorMonetario() As Double
        Get
            ValorMonetario = mfinValorMonetario
        End Get
        Set(ByVal Value As Double)
            mfinValorMonetario = Value
        End Set
    End Property
    '========================================================================================
	
    Public WriteOnly Property TipoInterno() As Short
        Set(ByVal Value As Short)
            mvarTipoInterno = Value
        End Set
    End Property
    '========================================================================================
	
    Public WriteOnly Property TipoOrdem() As Short
        Set(ByVal Value As Short)
            mvarTipoOrdem = Value
        End Set
    End Property
    '========================================================================================
	
    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
        End Set
    End Property
    '========================================================================================
	
    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property
	'========================================================================================
	
    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property

    '28/10/2019: projetos
    Public WriteOnly Property TipoRateioProjeto() As Short
        Set(ByVal Value As Short)
            ' Non-zero makes Salva include finProcMovIntFin in both INSERT and UPDATE and makes
            ' sMoveDados read it; set it before MontaSet, since it is checked on every row loaded.
            Me.mTipoRateioProjeto = Value
        End Set
    End Property
    '========================================================================================

	
    Public Sub MontaSet()
        ' Builds the SELECT from the current key properties, opens it as mvarDset and loads the
        ' first row. Retorno ends as 0 with that row loaded, 1 when nothing matches, or 2 when
        ' there is no connection or an error occurs.
        Dim wcAux As String
        
        wcAux = ""
        ' Checked before the error handler is armed, so a missing connection shows its own message
        ' box rather than going through CR_TrataErros.
        If mvarCn Is Nothing Then
            Call MsgBox6("oFichaFinDet:Banco de Dados não informado!",  MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If 
        
        On Error GoTo Erro_MontaSet
        
        ' Closing the previous cursor first lets one object be re-queried for a new key without
        ' leaving an earlier recordset open.
        If Not mvarDset Is Nothing Then mvarDset.Close()
        mvarDset = Nothing
		
        wcAux="SELECT FICHAFINANC_DETALHE.*, rubDenominacao, rubTipo, rubComposicao FROM FICHAFINANC_DETALHE, RUBRICA "
        wcAux = wcAux & " WHERE finCodPessoa = " & mfinCodPessoa
        wcAux = wcAux & " AND finDataCompet=" & mfinDataCompet
        wcAux = wcAux & " AND finTipoFolhaSecund='" & Replace(mfinTipoFolhaSecund, "'", "''") & "'"
        wcAux = wcAux & " AND finCaracFolha=" & mfinCaracFolha
        ' The start date is a lower bound and the end date an upper bound, so this returns every
        ' row whose period lies inside the set range: with a range from day 1 to day 31, a row
        ' from day 10 to day 20 is returned.
        wcAux = wcAux & " AND finDtInicVigencia >= " & oLib.CR_FormatData(CStr(mfinDtInicVigencia), mvarTipoBanco)
        ' 28/07/2016: GLPI 13628: as vezes, exibe so as rubricas do finDtFimVigencia anterior
        If mvarTipoInterno <> 2 Then wcAux = wcAux & " AND finDtFimVigencia <= " & oLib.CR_FormatData(CStr(mfinDtFimVigencia), mvarTipoBanco)
        ' Implicit join on the rubric code; a detail row with no matching RUBRICA row is not
        ' returned.
        wcAux = wcAux & " AND finCodigoRubrica = rubCodigoRubrica"
        ' 31/08/2012: passa a ordenar por codigo de rubrica crescente
        ' ao inves de ordenar por rubTipo
        'GLPI 9125
        If mvarTipoOrdem = 9 Then
            wcAux = wcAux & " ORDER BY finCodigoRubrica ASC"
        Else
            ' rubTipo descending groups the rows by rubric type, then orders by code within each
            ' group; TipoOrdem 9 sorts by code alone.
            wcAux = wcAux & " ORDER BY rubTipo Desc, finCodigoRubrica ASC"
        End If
        mvarDset = mvarCn.Execute(wcAux, , 0)
        ' On an empty result the recordset stays assigned, so a following LeProximo also reports
        ' 1.
        If mvarDset.EOF = True Then mvarRetorno = 1: Exit Sub
		
        ' sMoveDados sets Retorno to 0 on success, replacing whatever an earlier call left there.
        Call sMoveDados()
        
Exit Sub
Erro_MontaSet:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
        mvarRetorno = 2
    End Sub
    '========================================================================================
	
    Public Sub Salva(ByVal pModo As Short)
		
        ' Looks the row up by its full key, then picks insert or update from pModo and whether the
        ' row exists. With pModo 1 it inserts only if the row is absent, otherwise Retorno is 15.
        ' With -1 it inserts if absent and updates if present. Any other value updates only if
        ' present, otherwise Retorno is 45. Example: pModo 0 with no matching row gives 45 and
        ' writes nothing.
        Dim wDset As ADODB.Recordset
        Dim wModoGravLocal As Short
        Dim wcAux As String
		
        On Error GoTo Erro_Salva
		
        ' Unlike MontaSet and Exclui, this key includes finTipoFolha and matches the start date
        ' exactly, so both must be set to identify the row.
        wcAux = "SELECT * FROM FICHAFINANC_DETALHE"
        wcAux = wcAux & " WHERE "
        wcAux = wcAux & " finCodPessoa = " & mfinCodPessoa
        wcAux = wcAux & " AND finTipoFolha ='" & Replace(mfinTipoFolha, "'", "''") & "'"
        wcAux = wcAux & " AND finTipoFolhaSecund ='" & Replace(mfinTipoFolhaSecund, "'", "''") & "'"
        wcAux = wcAux & " AND finDataCompet = " & mfinDataCompet
        wcAux = wcAux & " AND finDtInicVigencia = " & oLib.CR_FormatData(CStr(mfinDtInicVigencia), mvarTipoBanco)
        wcAux = wcAux & " AND finCaracFolha = " & mfinCaracFolha
        wcAux = wcAux & " AND finCodigoRubrica = " & mfinCodigoRubrica
        wDset = mvarCn.Execute(wcAux, , 0)
		
        If wDset.EOF = True Then
            If pModo = 1 Or pModo = -1 Then
                wModoGravLocal = 1
            Else
                mvarRetorno = 45
                GoTo Fim_Salva
            End If
        Else
            If pModo <> 1 Then
                wModoGravLocal = 0
            Else
                mvarRetorno = 15
                GoTo Fim_Salva
            End If
        End If
		
        If wModoGravLocal = 1 Then
            wcAux = "INSERT INTO FICHAFINANC_DETALHE("
            wcAux = wcAux & " finCodPessoa,"
            wcAux = wcAux & " finTipoFolha,"
            wcAux = wcAux & " finTipoFolhaSecund,"
            wcAux = wcAux & " finDataCompet,"
            wcAux = wcAux & " finDtInicVigencia,"
            wcAux = wcAux & " finDtFimVigencia,"
            wcAux = wcAux & " finCaracFolha,"
            wcAux = wcAux & " finCodigoRubrica,"
            wcAux = wcAux & " finValorReferencia,"
            '28/10/2019: projetos
            If Me.mTipoRateioProjeto <> 0 Then
                wcAux = wcAux & "finValorMonetario, finProcMovIntFin)"
            Else
                wcAux = wcAux & "finValorMonetario)"
            End If
            wcAux = wcAux & " VALUES ("
            wcAux = wcAux & mfinCodPessoa & ","
            wcAux = wcAux & "'" & Replace(mfinTipoFolha, "'", "''") & "',"
            wcAux = wcAux & "'" & Replace(mfinTipoFolhaSecund, "'", "''") & "',"
            wcAux = wcAux & mfinDataCompet & ","
            ' Empty date text becomes SQL NULL; any other text is passed to CR_FormatDataEdit with
            ' the database type.
            If Trim(CStr(mfinDtInicVigencia)) = "" Then
                wcAux = wcAux & "NULL" & ","
            Else
                wcAux = wcAux & oLib.CR_FormatDataEdit(CStr(mfinDtInicVigencia), mvarTipoBanco, "") & ","
            End If
            If Trim(CStr(mfinDtFimVigencia)) = "" Then
                wcAux = wcAux & "NULL" & ","
            Else
                wcAux = wcAux & oLib.CR_FormatDataEdit(CStr(mfinDtFimVigencia), mvarTipoBanco, "") & ","
            End If
            wcAux = wcAux & mfinCaracFolha & ","
            wcAux = wcAux & mfinCodigoRubrica & ","
            ' CStr of a Double follows the current culture's decimal separator, so the text is
            ' passed through oLib.CR_DesformatVlr before it goes into the SQL.
            wcAux = wcAux & oLib.CR_DesformatVlr(CStr(mfinValorReferencia)) & ","
            '28/10/2019: projetos
            If Me.mTipoRateioProjeto <> 0 Then
                wcAux = wcAux & oLib.CR_DesformatVlr(CStr(Me.mfinValorMonetario)) & ","
                wcAux = wcAux & mfinProcMovIntFin & ")"
            Else
                wcAux = wcAux & oLib.CR_DesformatVlr(CStr(Me.mfinValorMonetario)) & ")"
            End If
            '========================================================================================
        Else
            wcAux = "UPDATE FICHAFINANC_DETALHE SET "
            ' The update tests with IsDate6, not for empty text as the insert does, so any
            ' end-date value that is not a date clears the column.
            If IsDate6(mfinDtFimVigencia) = False Then
                wcAux = wcAux & "finDtFimVigencia = NULL" & ","
            Else
                wcAux = wcAux & "finDtFimVigencia = " & oLib.CR_FormatDataEdit(CStr(mfinDtFimVigencia), mvarTipoBanco, "") & ","
            End If
            ' Only the end date, the two values and, optionally, finProcMovIntFin are set; key
            ' columns appear only in the WHERE clause, so Salva cannot move a row to another key.
            wcAux = wcAux & "finValorReferencia = " & oLib.CR_DesformatVlr(CStr(mfinValorReferencia)) & ","
            wcAux = wcAux & "finValorMonetario = " & oLib.CR_DesformatVlr(CStr(Me.mfinValorMonetario))
            '28/10/2019: projetos
            If Me.mTipoRateioProjeto <> 0 Then
                wcAux = wcAux & ", finProcMovIntFin = " & mfinProcMovIntFin
            End If
            '========================================================================================
			
            wcAux = wcAux & " WHERE "
            wcAux = wcAux & " finCodPessoa = " & mfinCodPessoa
            wcAux = wcAux & " AND finTipoFolha ='" & Replace(mfinTipoFolha, "'", "''") & "'"
            wcAux = wcAux & " AND finTipoFolhaSecund ='" & Replace(mfinTipoFolhaSecund, "'", "''") & "'"

            wcAux = wcAux & " AND finDataCompet = " & mfinDataCompet
            wcAux = wcAux & " AND finDtInicVigencia = " & oLib.CR_FormatData(CStr(mfinDtInicVigencia), mvarTipoBanco)
            wcAux = wcAux & " AND finCaracFolha = " & mfinCaracFolha
            wcAux = wcAux & " AND finCodigoRubrica = " & mfinCodigoRubrica

        End If
        mvarCn.Execute(wcAux, , -1)
        ' Reached only when Execute returns normally; an error jumps to Erro_Salva before this
        ' assignment.
        mvarRetorno = 0

' The 15 and 45 early exits, the success path and the error handler (through Resume) all finish
' here, where the lookup recordset is closed.
Fim_Salva: 
        If Not wDset Is Nothing Then wDset.Close()
		wDset = Nothing
		Exit Sub
		
Erro_Salva: 
		Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva")
		mvarRetorno = 2
		Resume Fim_Salva
	End Sub
	'========================================================================================
	
	
	Private Sub sMoveDados()
		
		' Copies the current row into the fields, turning each NULL into 0 or an empty string. It
		' reads the rub* columns, so it needs a recordset built by MontaSet's join.
		On Error GoTo Erro_MoveDados
		
		' Both guards leave every field as it was and only set Retorno to 1.
		If mvarDset Is Nothing Then mvarRetorno = 1: Exit Sub
		If mvarDset.EOF = True Then mvarRetorno = 1: Exit Sub


        If IsDBNull(mvarDset.Fields("finCodPessoa").Value) = True Then
            mfinCodPessoa = 0
        Else
            mfinCodPessoa = CInt(mvarDset.Fields("finCodPessoa").Value)
        End If

        If IsDBNull(mvarDset.Fields("finTipoFolha").Value) = True Then
            mfinTipoFolha = ""
        Else
            mfinTipoFolha = mvarDset.Fields("finTipoFolha").Value
        End If

        If IsDBNull(mvarDset.Fields("finTipoFolhaSecund").Value) = True Then
            mfinTipoFolhaSecund = ""
        Else
            mfinTipoFolhaSecund = mvarDset.Fields("finTipoFolhaSecund").Value
        End If

        If IsDBNull(mvarDset.Fields("finDataCompet").Value) = True Then
            mfinDataCompet = 0
        Else
            mfinDataCompet = mvarDset.Fields("finDataCompet").Value
        End If

        ' A NULL date becomes "" rather than Nothing, the same empty text that Salva turns back
        ' into NULL on insert.
        If IsDBNull(mvarDset.Fields("finDtInicVigencia").Value) = True Then
            mfinDtInicVigencia = ""
        Else
            mfinDtInicVigencia = mvarDset.Fields("finDtInicVigencia").Value
        End If

        If IsDBNull(mvarDset.Fields("finDtFimVigencia").Value) = True Then
            mfinDtFimVigencia = ""
        Else
            mfinDtFimVigencia = mvarDset.Fields("finDtFimVigencia").Value
        End If

        If IsDBNull(mvarDset.Fields("finCaracFolha").Value) = True Then
            mfinCaracFolha = 0
        Else
            mfinCaracFolha = mvarDset.Fields("finCaracFolha").Value
        End If

        If IsDBNull(mvarDset.Fields("finCodigoRubrica").Value) = True Then
            mfinCodigoRubrica = 0
        Else
            mfinCodigoRubrica = mvarDset.Fields("finCodigoRubrica").Value
        End If

        If IsDBNull(mvarDset.Fields("finValorReferencia").Value) = True Then
            mfinValorReferencia = 0
        Else
            ' The stored value goes through oLib.CR_fFormataValor, and CDbl converts that result
            ' using the current culture.
            mfinValorReferencia = CDbl(oLib.CR_fFormataValor(mvarDset.Fields("finValorReferencia").Value))
        End If

        If IsDBNull(mvarDset.Fields("finValorMonetario").Value) = True Then
            mfinValorMonetario = 0
        Else
            mfinValorMonetario = CDbl(oLib.CR_fFormataValor(mvarDset.Fields("finValorMonetario").Value))
        End If

        If IsDBNull(mvarDset.Fields("rubDenominacao").Value) = True Then
            mvarDenominacao = ""
        Else
            mvarDenominacao = CStr(mvarDset.Fields("rubDenominacao").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubTipo").Value) = True Then
            mvarTipo = ""
        Else
            mvarTipo = CStr(mvarDset.Fields("rubTipo").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubComposicao").Value) = True Then
            mvarComposicao = ""
        Else
            mvarComposicao = CStr(mvarDset.Fields("rubComposicao").Value)
        End If

        '28/10/2019: projetos
        If Me.mTipoRateioProjeto <> 0 Then
            If IsDBNull(mvarDset.Fields("finProcMovIntFin").Value) = True Then
                mfinProcMovIntFin = 0
            Else
                mfinProcMovIntFin = mvarDset.Fields("finProcMovIntFin").Value
            End If
        Else
            mfinProcMovIntFin = 0
        End If
        '========================================================================================

        mvarRetorno = 0

		Exit Sub
		
' When a field read fails partway through, the fields copied so far hold the new row's values and
' the rest keep the previous row's values.
Erro_MoveDados: 
		Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
		mvarRetorno = 2
	End Sub
	'========================================================================================
	
	
	Public Sub Exclui()
		
		' Deletes by person, competence, secondary sheet type, characteristic, start date and
		' rubric. Retorno is 0 whenever the DELETE runs without error, even if no row matched, and
		' rows that differ only in finTipoFolha are all removed together.
		Dim wcAux As String
		On Error GoTo Erro_Exclui
		
		wcAux = "DELETE FROM FICHAFINANC_DETALHE "
		wcAux = wcAux & " WHERE finCodPessoa=" & mfinCodPessoa
		wcAux = wcAux & " AND finDataCompet=" & mfinDataCompet
		wcAux = wcAux & " AND finTipoFolhaSecund='" & Replace(mfinTipoFolhaSecund, "'", "''") & "'"
		wcAux = wcAux & " AND finCaracFolha=" & mfinCaracFolha
		' The start date is matched exactly, so only the line for this item at that start date is
		' deleted. finTipoFolha is not part of this filter, as in MontaSet: the form does not set it.
		wcAux = wcAux & " AND finDtInicVigencia = " & oLib.CR_FormatData(CStr(mfinDtInicVigencia), mvarTipoBanco)
		wcAux = wcAux & " AND finCodigoRubrica = " & mfinCodigoRubrica
		mvarCn.Execute(wcAux, , -1)
		mvarRetorno = 0
		
		Exit Sub
		
Erro_Exclui: 
		Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
		mvarRetorno = 2
	End Sub
	'========================================================================================
	
	Public Sub LeProximo()
		' Errors are skipped rather than handled, so a failing MoveNext falls through to the EOF
		' check; before any MontaSet, mvarDset is Nothing and Retorno becomes 1.
		On Error Resume Next
		If mvarDset Is Nothing Then mvarRetorno = 1: Exit Sub
		mvarDset.MoveNext()
		If mvarDset.EOF = True Then mvarRetorno = 1: Exit Sub
		' Loads the new current row and sets Retorno to 0, or to 2 if that load fails.
		Call sMoveDados()
	End Sub
	'========================================================================================
	
	Private Sub Class_Initialize_VB6()
	End Sub
	Public Sub New()
		MyBase.New()
		mvarCn = Nothing
		mvarDset = Nothing
		' String fields start as empty text, so the properties return "" before any row is loaded.
		mfinTipoFolha = ""

        mfinTipoFolhaSecund = ""
		
		mvarDenominacao = ""
		mvarTipo = ""
		mvarComposicao = "" 
		Class_Initialize_VB6()
	End Sub
	Private Sub Class_Terminate_VB6()
		' The recordset is closed and its reference dropped here. The connection is untouched.
		On Error Resume Next
		CR77Lib.CR_ReleaseObject(mvarDset)
		mvarDset = Nothing
	End Sub
    '-------------------------------------------------------------------------------------
    ' IDisposable
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Runs the same cleanup as Class_Terminate_VB6, then tells the runtime not to finalize
        ' this object.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    

    
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' The disposing argument is ignored; the recordset is released the same way on each call.
        Class_Terminate_VB6()
    End Sub
    ' Fim IDisposable
    '-------------------------------------------------------------------------------------
End Class
