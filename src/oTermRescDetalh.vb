' Reads the detail lines of one person's payroll record from FICHAFINANC_DETALHE joined with
' RUBRICA, and writes rows of TERMO_RESC_DETALHE keyed by station, company, person, page and line.
' For reading, callers set BD, TipoBanco and the filter properties, call MontaSet, and then call
' LeProximo while Retorno stays 0; each row's values show through CodigoRubrica, ValorReferencia,
' ValorMonetario, Tipo and Vinculacao. For writing, BuscaChave must run before Salva, because
' Salva uses the existence flag that BuscaChave records to choose between INSERT and UPDATE. Every
' public operation reports through Retorno rather than raising: 0 success, 1 no row, 2 error, and
' 15 or 45 for Salva mode conflicts.
Option Strict Off
Option Explicit On

Imports CR77Lib.oLib
Imports CR77Lib.oErr
Imports ADODB
Imports VBLibrary.VB6Methods

Friend Class oTermRescDetalh
	Implements IDisposable

	'DECLARACAO DE VARIAVEIS LOCAIS PARA ARMAZENAR VALORES DE PROPRIEDADES
	Private mvarChaveExiste As Boolean = False 'Local copy
	''' <summary>
	''' Set only by BuscaChave. Salva refuses to run while this is False, and an error inside
	''' BuscaChave resets it to False.
	''' </summary>
	Private mvarBuscaChave As Boolean = False 'Local copy
	Private mvarCn As ADODB.Connection = Nothing 'Local copy
	''' <summary>
	''' Recordset opened by MontaSet and walked by LeProximo. It is closed before each new MontaSet
	''' and released on Dispose.
	''' </summary>
	Private mvarDset As ADODB.Recordset = Nothing 'Local copy
	''' <summary>
	''' Result code of the last operation: 0 ok, 1 no row or end of set, 2 error, 15 insert on an
	''' existing key, 45 update on a missing key.
	''' </summary>
	Private mvarRetorno As Short 'Local copy
	Private mvarTotalSet As Boolean 'Local copy
	Private mvarOrdemSet As Short 'Local copy
	''' <summary>
	''' -1 means not informed. MontaSet and BuscaChave stop with a message while it is still -1.
	''' MontaSet passes it to CR_FormatData so the date literal is built for that database.
	''' </summary>
	Private mvarTipoBanco As Short = -1 'Local copy
	''' <summary>
	''' Schema prefix placed before the TERMO_RESC_DETALHE table name. The BDEsquema setter
	''' guarantees it is either empty or ends with a dot.
	''' </summary>
	Private mvarBDEsquema As String = "" 'Local copy

	'DECLARACAO DAS PROPRIEDADES
	Private mtrdNroEstacao As Integer
	''' <summary>
	''' The station, company, person, page and line fields form the key used by BuscaChave and by
	''' the UPDATE WHERE clause. The remaining trd fields are the column values written by Salva.
	''' </summary>
	Private mtrdCodEmpresa As String = ""
	Private mtrdCodPessoa As Integer
	Private mtrdNroPagina As Short
	Private mtrdNroLinha As Short
	Private mtrdTituloQuadro As String = ""
	Private mtrdCodRubrica1 As Short
	Private mtrdReferencia1 As Double
	Private mtrdValor1 As Double
	Private mtrdCodRubrica2 As Short
	Private mtrdReferencia2 As Double
	Private mtrdValor2 As Double

	'DECLARACAO DE PROPRIEDADES COM PARAMETROS
	Private mvarCompetencia As Integer
	''' <summary>
	''' Competencia, TpFolha, DtIniVig and FolhaComplem are write-only and feed only the MontaSet
	''' query.
	''' </summary>
	Private mvarTpFolha As String = ""
	Private mvarDtIniVig As Object
	Private mvarFolhaComplem As Short

	'39.477
	Private mfinCodigoRubrica As Short
	''' <summary>
	''' Values of the current recordset row, copied by sMoveDados. A NULL column becomes 0 or an
	''' empty string.
	''' </summary>
	Private mfinValorReferencia As Double
	Private mfinValorMonetario As Double
	Private mrubTipo As String = ""
	Private mrubVinculacao As String = ""

	Public ReadOnly Property Tipo() As String
		Get
			Tipo = mrubTipo
		End Get
	End Property

	Public ReadOnly Property Vinculacao() As String
		Get
			Vinculacao = mrubVinculacao
		End Get
	End Property

	Public ReadOnly Property CodigoRubrica() As Short
		Get
			CodigoRubrica = mfinCodigoRubrica
		End Get
	End Property

	Public ReadOnly Property ValorMonetario() As Double
		Get
			ValorMonetario = mfinValorMonetario
		End Get
	End Property

	Public ReadOnly Property ValorReferencia() As Double
		Get
			ValorReferencia = mfinValorReferencia
		End Get
	End Property

	Public WriteOnly Property Competencia() As Integer
		Set(ByVal Value As Integer)
			mvarCompetencia = Value
		End Set
	End Property

	Public WriteOnly Property DtIniVig() As Object
		Set(ByVal Value As Object)
			mvarDtIniVig = Value
		End Set
	End Property

	Public WriteOnly Property FolhaComplem() As Short
		Set(ByVal Value As Short)
			mvarFolhaComplem = Value
		End Set
	End Property

	Public WriteOnly Property TpFolha() As String
		Set(ByVal Value As String)
			mvarTpFolha = Value
		End Set
	End Property

	Public Property NroEstacao() As Integer
		Get
			NroEstacao = mtrdNroEstacao
		End Get
		Set(ByVal Value As Integer)
			mtrdNroEstacao = Value
		End Set
	End Property

	Public Property CodEmpresa() As String
		Get
			CodEmpresa = mtrdCodEmpresa
		End Get
		Set(ByVal Value As String)
			mtrdCodEmpresa = Value
		End Set
	End Property

    Public Property TituloQuadro() As String
        Get
            TituloQuadro = mtrdTituloQuadro
        End Get
        Set(ByVal Value As String)
            mtrdTituloQuadro = Value
        End Set
    End Property


    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mtrdCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mtrdCodPessoa = Value
        End Set
    End Property

    Public Property NroPagina() As Short
        Get
            NroPagina = mtrdNroPagina
        End Get
        Set(ByVal Value As Short)
            mtrdNroPagina = Value
        End Set
    End Property

    Public Property NroLinha() As Short
        Get
            NroLinha = mtrdNroLinha
        End Get
        Set(ByVal Value As Short)
            mtrdNroLinha = Value
        End Set
    End Property

    Public Property CodRubrica1() As Short
        Get
            CodRubrica1 = mtrdCodRubrica1
        End Get
        Set(ByVal Value As Short)
            mtrdCodRubrica1 = Value
        End Set
    End Property

    Public Property Referencia1() As Double
        Get
            Referencia1 = mtrdReferencia1
        End Get
        Set(ByVal Value As Double)
            mtrdReferencia1 = Value
        End Set
    End Property

    Public Property Valor1() As Double
        Get
            Valor1 = mtrdValor1
        End Get
        Set(ByVal Value As Double)
            mtrdValor1 = Value
        End Set
    End Property

    Public Property CodRubrica2() As Short
        Get
            CodRubrica2 = mtrdCodRubrica2
        End Get
        Set(ByVal Value As Short)
            mtrdCodRubrica2 = Value
        End Set
    End Property

    Public Property Referencia2() As Double
        Get
            Referencia2 = mtrdReferencia2
        End Get
        Set(ByVal Value As Double)
            mtrdReferencia2 = Value
        End Set
    End Property

    Public Property Valor2() As Double
        Get
            Valor2 = mtrdValor2
        End Get
        Set(ByVal Value As Double)
            mtrdValor2 = Value
        End Set
    End Property

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
            mvarTotalSet = True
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

    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property

    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal Value As Short)
            mvarOrdemSet = Value
        End Set
    End Property

    Public WriteOnly Property BDEsquema() As String
        Set(ByVal Value As String)
            mvarBDEsquema = Value
            ' An empty schema stays empty so table names are unprefixed. Otherwise a dot is added
            ' only when missing: "dbo" becomes "dbo." and "dbo." is kept as is.
            If mvarBDEsquema <> "" Then
                If Right(mvarBDEsquema, 1) <> "." Then
                    mvarBDEsquema &= "."
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Opens the filtered rubric set and loads its first row into the read-only properties. Retorno
    ''' is 1 when no row matches.
    ''' </summary>
    Public Sub MontaSet()

        Dim SQL As String

        SQL = ""

        ' These checks run before On Error is armed, so they show a message box and set Retorno to
        ' 2 without going through CR_TrataErros.
        If mvarCn Is Nothing Then
            MsgBox6("oTermRescDetalh:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If
        If mvarTipoBanco = -1 Then
            MsgBox6("oTermRescDetalh:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If

        On Error GoTo Erro_MontaSet

        ' Closes a set left from an earlier call so repeated MontaSet calls do not keep old
        ' recordsets open.
        If Not mvarDset Is Nothing Then
            mvarDset.Close()
            mvarDset = Nothing
        End If


        ' Implicit join: the finCodigoRubrica = rubCodigoRubrica condition below links each detail
        ' line to its RUBRICA row, which supplies rubTipo and rubVinculacao.
        SQL = "SELECT FICHAFINANC_DETALHE.*, RUBRICA.rubTipo, RUBRICA.rubVinculacao FROM FICHAFINANC_DETALHE, RUBRICA "
        SQL = SQL & " WHERE finCodPessoa = " & mtrdCodPessoa
        SQL = SQL & " AND finDataCompet = " & mvarCompetencia
        ' Doubling apostrophes keeps the value inside the literal: A'B is sent as 'A''B'.
        SQL = SQL & " AND finTipoFolhaSecund = '" & Replace(mvarTpFolha, "'", "''") & "'"

        'as data do termo devem ser transformados
        SQL = SQL & " AND finDtInicVigencia >= " & CR_FormatData(mvarDtIniVig, mvarTipoBanco)
        ' The start-of-validity filter keeps rows whose finDtInicVigencia is on or after DtIniVig.
        SQL = SQL & " AND finCaracFolha = " & mvarFolhaComplem
        SQL = SQL & " AND finCodigoRubrica = rubCodigoRubrica"

        'QCP 11.698 - aceitando rubricas com Strings minusculas
        SQL = SQL & " AND (rubTipo = 'P' OR rubTipo = 'D'"
        ' A row qualifies when rubTipo is P or D, or when rubVinculacao is one of five link codes.
        ' Each code is listed in both mixed and upper case so either stored spelling matches.
        SQL = SQL & " OR rubVinculacao = 'TotProv' OR rubVinculacao = 'TOTPROV'"
        SQL = SQL & " OR rubVinculacao = 'TotDesc' OR rubVinculacao = 'TOTDESC'"
        SQL = SQL & " OR rubVinculacao = 'Liquido' OR rubVinculacao = 'LIQUIDO'"
        SQL = SQL & " OR rubVinculacao = 'MaiorRem' OR rubVinculacao = 'MAIORREM'"
        SQL = SQL & " OR rubVinculacao = 'RemCaged' OR rubVinculacao = 'REMCAGED')"


        ' The rubric-code order is the order in which LeProximo steps through the rows.
        SQL = SQL & " ORDER BY finCodigoRubrica ASC"


        mvarDset = mvarCn.Execute(SQL, , 0)

        ' With no rows, the read-only properties keep whatever values they held before and Retorno
        ' is 1.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        ' Loads the first row. sMoveDados sets Retorno to 0, or to 2 on failure.
        sMoveDados()
        Exit Sub

Erro_MontaSet:
        CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
        mvarRetorno = 2
        Exit Sub

    End Sub

    ''' <summary>
    ''' Checks whether a TERMO_RESC_DETALHE row exists for the current five-part key. It returns the
    ''' answer and records it for Salva.
    ''' </summary>
    Public Function BuscaChave() As Boolean

        Dim SQL As String
        Dim rst As ADODB.Recordset

        SQL = ""


        If mvarTipoBanco = -1 Then
            MsgBox6("oTermRescDetalh:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: BuscaChave")
            Exit Function
        End If

        On Error GoTo Erro_BuscaChave

        ' The key must be set through NroEstacao, CodEmpresa, CodPessoa, NroPagina and NroLinha
        ' before this call. Only the presence of a row matters; its columns are not read.
        SQL = "SELECT * FROM " & mvarBDEsquema & "TERMO_RESC_DETALHE"
        SQL = SQL & " WHERE "
        SQL = SQL & " trdNroEstacao = " & mtrdNroEstacao
        SQL = SQL & " AND trdCodEmpresa ='" & Replace(mtrdCodEmpresa, "'", "''") & "'"
        SQL = SQL & " AND trdCodPessoa = " & mtrdCodPessoa
        SQL = SQL & " AND trdNroPagina = " & mtrdNroPagina
        SQL = SQL & " AND trdNroLinha = " & mtrdNroLinha


        rst = mvarCn.Execute(SQL, , 0)

        If rst.EOF Then
            mvarChaveExiste = False
            BuscaChave = False
        Else
            mvarChaveExiste = True
            BuscaChave = True
        End If

        ' Reached only on success, this marks the lookup as done and unlocks Salva.
        mvarBuscaChave = True

Erro_BuscaChave_Fim:
        ' Runs on both the success path and the error path. rst can still be Nothing here when
        ' Execute itself failed.
        If Not rst Is Nothing Then rst.Close()
        rst = Nothing

        Exit Function

' On failure, Salva is blocked again and the result is False even if a key exists.
Erro_BuscaChave:
        CR_TrataErros(Err.Number, Err.Description, 0, "Método: BuscaChave")
        mvarBuscaChave = False
        BuscaChave = False
        Resume Erro_BuscaChave_Fim

    End Function

    ''' <summary>
    ''' Writes the current row. pModo 1 requests an insert and any other value an update. On update,
    ''' pColRub 1 writes the first rubric columns and any other value the second.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short, ByVal pColRub As Short)

        Dim SQL As String
        Dim intModo As Short

        SQL = ""

        If mvarBuscaChave = False Then
            MsgBox6("oTermRescDetalh:Método BuscaChave não executado!", MsgBoxStyle.Critical, "Método: Salva")
            mvarRetorno = 2
            Exit Sub
        End If

        On Error GoTo Erro_Salva


        ' Decision by key state and mode. Key missing with pModo 1 inserts; key missing with pModo
        ' 2 gives Retorno 45. Key present with pModo 1 gives Retorno 15; key present with pModo 2
        ' updates. No SQL runs in the two conflict cases.
        If mvarChaveExiste = False Then
            If pModo = 1 Then
                intModo = 1
            Else
                mvarRetorno = 45
                Exit Sub
            End If
        Else
            If pModo = 1 Then
                mvarRetorno = 15
                Exit Sub
            Else
                intModo = 0
            End If
        End If

' The error handler resumes here when CR_TrataErros returns 4, so the whole statement is rebuilt
' and executed again.
Salva_Monta:
        If intModo = 1 Then
            ' The insert writes all twelve columns. Numbers go through CR_DesformatVlr and the
            ' title through CR_fCheckTexto before being placed in the SQL text.
            SQL = "INSERT INTO " & mvarBDEsquema & "TERMO_RESC_DETALHE("
            SQL = SQL & "trdNroEstacao,"
            SQL = SQL & "trdCodEmpresa,"
            SQL = SQL & "trdCodPessoa,"
            SQL = SQL & "trdNroPagina,"
            SQL = SQL & "trdNroLinha,"
            SQL = SQL & "trdTituloQuadro,"
            SQL = SQL & "trdCodRubrica1,"
            SQL = SQL & "trdReferencia1,"
            SQL = SQL & "trdValor1,"
            SQL = SQL & "trdCodRubrica2,"
            SQL = SQL & "trdReferencia2,"
            SQL = SQL & "trdValor2)"
            SQL = SQL & " VALUES ("

            'trdNroEstacao
            SQL = SQL & mtrdNroEstacao & ","

            'trdCodEmpresa
            SQL = SQL & "'" & Replace(mtrdCodEmpresa, "'", "''") & "',"

            'trdCodPessoa
            SQL = SQL & mtrdCodPessoa & ","

            'trdNroPagina
            SQL = SQL & mtrdNroPagina & ","

            'trdNroLinha
            SQL = SQL & mtrdNroLinha & ","

            'trdTituloQuadro
            SQL = SQL & "'" & CR_fCheckTexto(mtrdTituloQuadro) & "',"

            'trdCodRubrica1
            SQL = SQL & mtrdCodRubrica1 & ","

            'trdReferencia1
            SQL = SQL & CR_DesformatVlr(mtrdReferencia1) & ","

            'trdValor1
            SQL = SQL & CR_DesformatVlr(mtrdValor1) & ","

            'trdCodRubrica2
            SQL = SQL & mtrdCodRubrica2 & ","

            'trdReferencia2
            SQL = SQL & CR_DesformatVlr(mtrdReferencia2) & ","

            'trdValor2
            SQL = SQL & CR_DesformatVlr(mtrdValor2) & ")"
        Else
            ' The update always rewrites the title but only one of the two code/reference/value
            ' groups. The other group keeps its stored values.
            SQL = "UPDATE " & mvarBDEsquema & "TERMO_RESC_DETALHE SET "

            'trdTituloQuadro
            SQL = SQL & "trdTituloQuadro ='" & CR_fCheckTexto(mtrdTituloQuadro) & "',"

            If pColRub = 1 Then
                'trdCodRubrica1
                SQL = SQL & "trdCodRubrica1 = " & mtrdCodRubrica1 & ","

                'trdReferencia1
                SQL = SQL & "trdReferencia1 = " & CR_DesformatVlr(mtrdReferencia1) & ","

                'trdValor1
                SQL = SQL & "trdValor1 = " & CR_DesformatVlr(mtrdValor1)
            Else
                'trdCodRubrica2
                SQL = SQL & "trdCodRubrica2 = " & mtrdCodRubrica2 & ","

                'trdReferencia2
                SQL = SQL & "trdReferencia2 = " & CR_DesformatVlr(mtrdReferencia2) & ","

                'trdValor2
                SQL = SQL & "trdValor2 = " & CR_DesformatVlr(mtrdValor2)
            End If

            ' Same five-part key as BuscaChave, so the update targets the row whose existence was
            ' checked.
            SQL = SQL & " WHERE "
            SQL = SQL & " trdNroEstacao = " & mtrdNroEstacao
            SQL = SQL & " AND trdCodEmpresa ='" & Replace(mtrdCodEmpresa, "'", "''") & "'"
            SQL = SQL & " AND trdCodPessoa = " & mtrdCodPessoa
            SQL = SQL & " AND trdNroPagina = " & mtrdNroPagina
            SQL = SQL & " AND trdNroLinha = " & mtrdNroLinha

        End If

        mvarCn.Execute(SQL)
        ' After an insert the key now exists. A later Salva with pModo 1 on this object then
        ' returns 15, and any other mode updates.
        If intModo = 1 Then mvarChaveExiste = True
        mvarRetorno = 0

Erro_Salva_Fim:
        Exit Sub

Erro_Salva:
        ' A CR_TrataErros result of 4 retries the statement from Salva_Monta. Any other result
        ' ends with Retorno 2.
        If CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva") = 4 Then Resume Salva_Monta

        mvarRetorno = 2
        Resume Erro_Salva_Fim

    End Sub

    ''' <summary>
    ''' Copies the current recordset row into the read-only properties. It is shared by MontaSet for
    ''' the first row and LeProximo for the rest.
    ''' </summary>
    Private Sub sMoveDados()

        'dção: Move os dados do Set para objeto
        On Error GoTo Erro_MoveDados

        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If


        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        ' Each column is tested for DBNull before assignment, because a NULL would fail on
        ' conversion into the Short, Double and String fields.
        If IsDBNull(mvarDset.Fields("finCodigoRubrica").Value) Then
            mfinCodigoRubrica = 0
        Else
            mfinCodigoRubrica = mvarDset.Fields("finCodigoRubrica").Value
        End If

        If IsDBNull(mvarDset.Fields("finValorReferencia").Value) Then
            mfinValorReferencia = 0
        Else
            ' Monetary and reference values pass through CR_fFormataValor before being stored as
            ' Double.
            mfinValorReferencia = CR_fFormataValor(mvarDset.Fields("finValorReferencia").Value)
        End If

        If IsDBNull(mvarDset.Fields("finValorMonetario").Value) Then
            mfinValorMonetario = 0
        Else
            mfinValorMonetario = CR_fFormataValor(mvarDset.Fields("finValorMonetario").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubTipo").Value) Then
            mrubTipo = ""
        Else
            mrubTipo = mvarDset.Fields("rubTipo").Value
        End If

        If IsDBNull(mvarDset.Fields("rubVinculacao").Value) Then
            mrubVinculacao = ""
        Else
            mrubVinculacao = mvarDset.Fields("rubVinculacao").Value
        End If

        mvarRetorno = 0
        Exit Sub

Erro_MoveDados:
        Dim iResp As Short
        iResp = CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
        ' A result of 5 resumes at the statement after the failing one. The failing field keeps
        ' its previous value, the remaining fields still load, and Retorno ends as 0.
        If iResp = 5 Then Resume Next

        mvarRetorno = 2
        Exit Sub

    End Sub

    ''' <summary>
    ''' Deletes every TERMO_RESC_DETALHE row of the current station number, whatever its company,
    ''' person, page or line.
    ''' </summary>
    Public Sub Exclui()

        Dim SQL As String

        SQL = ""

        'TRATA ERRO
        On Error GoTo Erro_Exclui


        SQL = "DELETE FROM " & mvarBDEsquema & "TERMO_RESC_DETALHE"
        SQL = SQL & " WHERE "
        SQL = SQL & " trdNroEstacao = " & mtrdNroEstacao

        mvarCn.Execute(SQL)
        mvarRetorno = 0

Erro_Exclui_Fim:
        Exit Sub

Erro_Exclui:
        CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
        mvarRetorno = 2
        Resume Erro_Exclui_Fim

    End Sub


    ''' <summary>
    ''' Errors are not raised here. Callers stop when Retorno is 1, which happens at the end of the
    ''' set or when MontaSet never ran, or 2 when MoveNext fails.
    ''' </summary>
    Public Sub LeProximo()
        'dção: Move para o proximo do Set

        On Error Resume Next

        ' Without a prior MontaSet there is nothing to advance, so the caller sees the end-of-set
        ' code 1.
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        ' Under Resume Next, clearing first makes the following check reflect only the MoveNext
        ' call.
        Err.Clear()
        mvarDset.MoveNext()
        If Err.Number <> 0 Then
            mvarRetorno = 2
            Exit Sub
        End If

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        ' Sets Retorno to 0 when the row loads, or to 2 when sMoveDados fails.
        sMoveDados()

    End Sub

    Private Sub Class_Initialize_VB6()

        'INTERVENCAO NO EVENTO INITIALIZE

    End Sub

    ''' <summary>
    ''' Releases only the recordset. The connection received through BD is left open.
    ''' </summary>
    Private Sub Class_Terminate_VB6()

        'INTERVENCAO NO EVENTO TERMINATE

        'libera set
        On Error Resume Next
        ' Resume Next keeps a release failure from escaping Dispose.
        CR77Lib.CR_ReleaseObject(mvarDset)
        mvarDset = Nothing

    End Sub

    ''' <summary>
    ''' Runs the initialize routine, which has no statements.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The disposing flag is ignored, so both paths run the same release of the recordset.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
End Class
