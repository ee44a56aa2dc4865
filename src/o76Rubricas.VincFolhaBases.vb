' Keeps payroll rubric data in a database through ADO commands. A part of o76Rubricas reads rule
' data from a loaded row, replaces a rubric's payroll-type links in TIPOFOLHA_RUBRICA and updates
' its priority. o76RubricasBases manages BASE rows, each linking a base rubric to an incidence
' rubric for a company. A caller first assigns the connection through BD and sets the key
' properties. MontaSet or BuscaBases then loads a recordset and copies its first row into the
' fields through sMoveDados, and LeProximo advances it. Salva and Exclui write by the key triple,
' and Retorno reports 0 for success, 1 for no more rows and 2 for failure.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Partial Friend Class o76Rubricas
    Implements IDisposable
#Region "client Variables"
    Dim mvarTipoBanco As Short = -1

#End Region
    '
    '------------------------------------------------------------------------------------------------------------
    Private mrubCodEmpresa As String = ""
    Private mrubDenominacao As String = ""
    Private mrubNomeReduzido As String = ""
    Private mrubTipo As String = ""
    Private mrubComposicao As String = ""
    Private mrubTipoReferencia As String = ""
    Private mrubVinculacao As String = ""
    Private mrubCodigoRegra As String = ""
    Private mtfrCodFolha As String = ""
    Private mtfrDenomRotina As String = ""
    Private mvarNomeRegra As String = ""
    Private mrubCodEmpLocal As String = ""
    ''' <summary>
    ''' Process-number fields for each tax code: INSS has an unnumbered slot and slots 1 to 15,
    ''' while IRRF, FGTS, SIND and RPPS have an unnumbered slot and slots 1 to 9; all start as empty
    ''' strings.
    ''' </summary>
    Private mrubESNroProcessoINSS As String = ""
    Private mrubESNroProcessoIRRF As String = ""
    Private mrubESNroProcessoFGTS As String = ""
    Private mrubESNroProcessoSIND As String = ""
    Private mrubESObservacao As String = ""
    Private mrubESNroProcesso1INSS As String = ""
    Private mrubESNroProcesso1IRRF As String = ""
    Private mrubESNroProcesso1FGTS As String = ""
    Private mrubESNroProcesso1SIND As String = ""
    Private mrubESNroProcesso2INSS As String = ""
    Private mrubESNroProcesso2IRRF As String = ""
    Private mrubESNroProcesso2FGTS As String = ""
    Private mrubESNroProcesso2SIND As String = ""
    Private mrubESNroProcesso3INSS As String = ""
    Private mrubESNroProcesso3IRRF As String = ""
    Private mrubESNroProcesso3FGTS As String = ""
    Private mrubESNroProcesso3SIND As String = ""
    Private mrubESNroProcesso4INSS As String = ""
    Private mrubESNroProcesso4IRRF As String = ""
    Private mrubESNroProcesso4FGTS As String = ""
    Private mrubESNroProcesso4SIND As String = ""
    Private mrubESNroProcesso5INSS As String = ""
    Private mrubESNroProcesso5IRRF As String = ""
    Private mrubESNroProcesso5FGTS As String = ""
    Private mrubESNroProcesso5SIND As String = ""
    Private mrubESNroProcesso6INSS As String = ""
    Private mrubESNroProcesso6IRRF As String = ""
    Private mrubESNroProcesso6FGTS As String = ""
    Private mrubESNroProcesso6SIND As String = ""
    Private mrubESNroProcesso7INSS As String = ""
    Private mrubESNroProcesso7IRRF As String = ""
    Private mrubESNroProcesso7FGTS As String = ""
    Private mrubESNroProcesso7SIND As String = ""
    Private mrubESNroProcesso8INSS As String = ""
    Private mrubESNroProcesso8IRRF As String = ""
    Private mrubESNroProcesso8FGTS As String = ""
    Private mrubESNroProcesso8SIND As String = ""
    Private mrubESNroProcesso9INSS As String = ""
    Private mrubESNroProcesso9IRRF As String = ""
    Private mrubESNroProcesso9FGTS As String = ""
    Private mrubESNroProcesso9SIND As String = ""
    Private mrubESNroProcesso10INSS As String = ""
    Private mrubESNroProcesso11INSS As String = ""
    Private mrubESNroProcesso12INSS As String = ""
    Private mrubESNroProcesso13INSS As String = ""
    Private mrubESNroProcesso14INSS As String = ""
    Private mrubESNroProcesso15INSS As String = ""
    Private mrubESNroProcessoRPPS As String = ""
    Private mrubESNroProcesso1RPPS As String = ""
    Private mrubESNroProcesso2RPPS As String = ""
    Private mrubESNroProcesso3RPPS As String = ""
    Private mrubESNroProcesso4RPPS As String = ""
    Private mrubESNroProcesso5RPPS As String = ""
    Private mrubESNroProcesso6RPPS As String = ""
    Private mrubESNroProcesso7RPPS As String = ""
    Private mrubESNroProcesso8RPPS As String = ""
    Private mrubESNroProcesso9RPPS As String = ""
    '
    '------------------------------------------------------------------------------------------------------------
    Private Sub sMoveDadosRegra()

        ' Copies the current row of mvarDset into the rubric and rule fields, so mvarDset must
        ' already sit on a row that has RubCodigoRubrica, rubDenominacao, rubCodigoRegra and
        ' regDenominacao. A missing column or EOF goes to the handler, which sets Retorno to 1
        ' here rather than the 2 used elsewhere; success leaves Retorno as it was.
        On Error GoTo erro_Renamed

        mrubCodigoRubrica = mvarDset.Fields("RubCodigoRubrica").Value
        mrubDenominacao = mvarDset.Fields("rubDenominacao").Value
        ' Prefixing "" turns a null rule code or rule name into an empty string. The other two
        ' fields are not guarded, so a null there goes to the handler.
        mrubCodigoRegra = "" & mvarDset.Fields("rubCodigoRegra").Value
        mvarNomeRegra = "" & mvarDset.Fields("regDenominacao").Value
        Exit Sub

erro_Renamed:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Busca Dados")
        mvarRetorno = 1

    End Sub
    '
    '------------------------------------------------------------------------------------------------------------
    Public Sub LimpaTfr()
        Dim vSQl As String

        On Error GoTo erro_Renamed

        ' Removes every payroll-type link of the rubric for the company, whatever the type code,
        ' so it clears the whole set before new links are written.
        vSQl = "DELETE FROM TIPOFOLHA_RUBRICA WHERE"
        '## 28/06/204
        vSQl = vSQl & " ttrCodEmpresa='" & Replace(mrubCodEmpresa, "'", "''") & "'"
        ' The rubric code goes into the SQL unquoted, so it must hold a numeric value; an empty or
        ' non-numeric code makes the statement fail and Retorno becomes 2.
        vSQl = vSQl & " AND ttrCodigoRubrica=" & CStr(mrubCodigoRubrica)
        mvarCn.Execute(vSQl)
        mvarRetorno = 0
        Exit Sub

erro_Renamed:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: LimpaTfr")
        mvarRetorno = 2

    End Sub

    ''' <summary>
    ''' Inserts one link between the company, the type code in mtfrCodFolha and the rubric, and
    ''' checks nothing first. Calling it twice with the same values tries a second identical row, so
    ''' a caller replacing the links runs LimpaTfr first and then calls this once for each type
    ''' code.
    ''' </summary>
    Public Sub SalvaVincFolha()


        Dim vSQl As String

        On Error GoTo erro_Renamed

        vSQl = "INSERT INTO TIPOFOLHA_RUBRICA"
        vSQl = vSQl & "(ttrCodEmpresa,ttrTipoFolha,ttrCodigoRubrica)"
        vSQl = vSQl & " VALUES ("
        vSQl = vSQl & "'" & Replace(CStr(mrubCodEmpresa), "'", "''") & "',"
        '-----
        vSQl = vSQl & "'" & Replace(CStr(mtfrCodFolha), "'", "''") & "',"
        '-----
        vSQl = vSQl & CStr(mrubCodigoRubrica) & ")"
        mvarCn.Execute(vSQl)
        mvarRetorno = 0
        Exit Sub

erro_Renamed:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: SalvaVincFolha", 0)
        mvarRetorno = 2

    End Sub
    '------------------------------------------------------------------------------------------------------------

    Public Function AlteraPrioridade() As Boolean

        ' Writes mrubPrioridade to the rubric row chosen by company and rubric code and returns
        ' True. On error it returns False, unless the error routine answers vbRetry; then the
        ' statement is rebuilt from the current fields and run again.
        Dim vSQl As String
        On Error GoTo ErrorHandler

Inicio:
        vSQl = "UPDATE RUBRICA"
        ' The priority is concatenated as it stands, without quotes or escaping, so it must format
        ' as a number the database accepts.
        vSQl = vSQl & " SET rubPrioridade=" & mrubPrioridade

        vSQl = vSQl & " WHERE rubCodEmpresa='" & Replace(mrubCodEmpresa, "'", "''") & "'"
        vSQl = vSQl & " AND rubCodigoRubrica=" & CStr(mrubCodigoRubrica)
        mvarCn.Execute(vSQl)

        Return True

ErrorHandler:
        ' Resume Inicio jumps back above the string build, so a retry starts from a fresh SQL text
        ' and not from the failed one.
        If CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Altera Prioridade") = vbRetry Then
            Resume Inicio
        End If

        Return False
    End Function

#Region "client Operations"

    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub

    Private Sub Class_Initialize_VB6()
    End Sub
    Private Sub Class_Terminate_VB6()
        On Error Resume Next

        ' Closes the recordset that sMoveDadosRegra reads from; On Error Resume Next keeps
        ' teardown going if it is already closed.
        If Not mvarDset Is Nothing Then
            mvarDset.Close()
        End If
        mvarDset = Nothing

    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The disposing flag is ignored by the overload, so passing False still runs
        ' Class_Terminate_VB6.
        Dispose(False)
        GC.SuppressFinalize(Me)
    End Sub

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

#End Region


End Class
''' <summary>
''' Holds one BASE link between a base rubric and an incidence rubric, together with its multiply
''' and divide factors, reference value and operation code. The same fields serve as query input, as
''' the current row of a loaded list and as the values that Salva writes.
''' </summary>
Friend Class o76RubricasBases
    Implements IDisposable

#Region "client Variables"
    ''' <summary>
    ''' Connection used by every query and command, supplied through BD. Nothing in this class
    ''' closes it, so its lifetime stays with whoever assigned it.
    ''' </summary>
    Dim mvarCn As ADODB.Connection = Nothing
    Dim mvarDset As ADODB.Recordset = Nothing
    Dim mvarBase As ADODB.Recordset
    ''' <summary>
    ''' Result of the last operation: 0 success, 1 no rows or end of the list reached, 2 error
    ''' already reported to the user.
    ''' </summary>
    Dim mvarRetorno As Short
    Dim mvarNroRegs As Integer
    ''' <summary>
    ''' Records which query filled mvarDset (0 or 1 from MontaSet, 2 from BuscaBases), so that
    ''' sMoveDados knows which columns map to which fields.
    ''' </summary>
    Dim mvarModoSet As Short
#End Region

    '
    '------------------------------------------------------------------------------------------------------------
    '
    Private mbasCodEmpresa As String = ""
    ''' <summary>
    ''' Together with mbasCodEmpresa and mbasCodigoRubricaIncid this forms the key that Salva and
    ''' Exclui use to find a single BASE row.
    ''' </summary>
    Private mbasCodigoRubricaBase As Short
    Private mbasCodigoRubricaIncid As Short
    Private mbasFatorMultipl As Single
    Private mbasFatorDivisao As Single
    Private mbasReferValor As Short
    Private mbasOperacao As Short
    Private mrubDenominacao As String = ""
    '
    '------------------------------------------------------------------------------------------------------------
    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mbasCodEmpresa
        End Get
        Set(ByVal Value As String)
            mbasCodEmpresa = Value
        End Set
    End Property
    Public Property CodigoRubricaBase() As Short
        Get
            CodigoRubricaBase = mbasCodigoRubricaBase
        End Get
        Set(ByVal Value As Short)
            mbasCodigoRubricaBase = Value
        End Set
    End Property
    Public Property CodigoRubricaIncid() As Short
        Get
            CodigoRubricaIncid = mbasCodigoRubricaIncid
        End Get
        Set(ByVal Value As Short)
            mbasCodigoRubricaIncid = Value
        End Set
    End Property
    Public Property FatorMultipl() As Single
        Get
            FatorMultipl = mbasFatorMultipl
        End Get
        Set(ByVal Value As Single)
            mbasFatorMultipl = Value
        End Set
    End Property
    Public Property FatorDivisao() As Single
        Get
            FatorDivisao = mbasFatorDivisao
        End Get
        Set(ByVal Value As Single)
            mbasFatorDivisao = Value
        End Set
    End Property
    Public Property ReferValor() As Short
        Get
            ReferValor = mbasReferValor
        End Get
        Set(ByVal Value As Short)
            mbasReferValor = Value
        End Set
    End Property
    Public Property Operacao() As Short
        Get
            Operacao = mbasOperacao
        End Get
        Set(ByVal Value As Short)
            mbasOperacao = Value
        End Set
    End Property
    ''' <summary>
    ''' Read-only because only sMoveDados fills it, taking the rubric name from the current row.
    ''' </summary>
    Public ReadOnly Property Denominacao() As String
        Get
            Denominacao = mrubDenominacao
        End Get
    End Property
    '
    '------------------------------------------------------------------------------------------------------------
    '
    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
        End Set
    End Property
    '
    '------------------------------------------------------------------------------------------------------------
    '
    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property
    '
    '------------------------------------------------------------------------------------------------------------
    '
    Public ReadOnly Property NroRegistros() As Integer
        Get
            NroRegistros = mvarNroRegs
        End Get
    End Property
    '
    '------------------------------------------------------------------------------------------------------------
    '
    Public Sub MontaSet(ByVal pModo As Short)

        ' Lists the company's enabled rubrics, meaning rubHabilitada is 0 or null, each paired
        ' with its BASE link when one exists, and then loads the first row. The SQL is written
        ' with the markers used by CR_Traduz, which produces the final text in CR_SQLGerado.
        Dim vSQl As String
        Dim v As CRSql80.CRSql

        On Error GoTo erro_Renamed

        If mvarCn Is Nothing Then
            Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If

        ' Releases any earlier recordset first, so an error later in the method leaves no stale
        ' list that LeProximo could walk.
        CR77Lib.CR_ReleaseObject(mvarDset)
'        Cria o recordset que vai conter as rubricas cadastradas
        If pModo = 0 Then
            ' Mode 0 lists every rubric as a possible incidence and left-joins the BASE row whose
            ' base is mbasCodigoRubricaBase. Rubrics without that link still appear, with all B
            ' columns null.
            vSQl = "SELECT DISTINCT R.rubCodigoRubrica, R.rubDenominacao, B.* "
            vSQl = vSQl & " FROM (RUBRICA R LEFT JOIN BASE B "
            vSQl = vSQl & "    ON (R.rubCodigoRubrica=B.basCodigoRubricaIncid@"
            vSQl = vSQl & "    AND B.basCodigoRubricaBase NULL =%" & CStr(mbasCodigoRubricaBase)
            vSQl = vSQl & ")) WHERE R.rubCodEmpresa =$[" & mbasCodEmpresa & "]"
            vSQl = vSQl & " AND (R.rubHabilitada=%0 OR R.rubHabilitada is Null)"
        Else
            ' Any other mode lists only rubrics of type B as possible bases and left-joins the
            ' BASE row whose incidence is mbasCodigoRubricaIncid.
            vSQl = "SELECT DISTINCT R.rubCodigoRubrica, R.rubDenominacao, B.*"
            vSQl = vSQl & " FROM (RUBRICA R LEFT JOIN BASE B "
            vSQl = vSQl & "   ON (R.rubCodigoRubrica=B.basCodigoRubricaBase@"
            vSQl = vSQl & "   AND B.basCodigoRubricaIncid NULL =%" & CStr(mbasCodigoRubricaIncid)
            vSQl = vSQl & ")) WHERE R.rubCodEmpresa =$[" & mbasCodEmpresa & "]"
            vSQl = vSQl & " AND R.rubTipo =$[B] AND (R.rubHabilitada=%0 OR R.rubHabilitada IS NULL)"
        End If
        vSQl = vSQl & " ORDER BY rubCodigoRubrica ASC"

        v = CR77Lib.oSQL
        If Not v.CR_Traduz(vSQl, False) Then
            ' A failed translation is reported together with the generated text, which lets the
            ' user see the SQL as it was rewritten.
            Call CR77Lib.oErr.CR_TrataErros(1019, v.CR_MsgErro & Chr(13) & Chr(10) & v.CR_SQLGerado, 16, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If

        mvarDset = mvarCn.Execute(v.CR_SQLGerado, , 0)
        v = Nothing

        ' An empty result sets Retorno to 1 and leaves mvarModoSet and the fields from the
        ' previous load unchanged.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        ' The mode is stored before sMoveDados runs, because that routine picks its column mapping
        ' from it; Retorno for a non-empty result comes from sMoveDados.
        mvarModoSet = pModo
        Call sMoveDados()

        Exit Sub

erro_Renamed:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
        mvarRetorno = 2

    End Sub
    '
    '------------------------------------------------------------------------------------------------------------
    '
    Public Sub BuscaBases()

        ' Lists the enabled type-B rubrics that are already linked as bases to
        ' mbasCodigoRubricaIncid. This is an inner join, so only existing links appear.
        Dim vSQl As String
        Dim v As CRSql80.CRSql

        On Error GoTo erro_Renamed

        If mvarCn Is Nothing Then
            Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: BuscaBases", 1)
            mvarRetorno = 2
            Exit Sub
        End If

        CR77Lib.CR_ReleaseObject(mvarDset)

        vSQl = "SELECT R.rubCodigoRubrica, R.rubDenominacao"
        vSQl = vSQl & " FROM RUBRICA R, BASE B "
        vSQl = vSQl & " WHERE R.rubCodigoRubrica=B.basCodigoRubricaBase"
        vSQl = vSQl & " AND B.basCodigoRubricaIncid =%" & CStr(mbasCodigoRubricaIncid)
        vSQl = vSQl & " AND R.rubCodEmpresa =$[" & mbasCodEmpresa & "]"
        vSQl = vSQl & " AND R.rubTipo =$[B] AND (R.rubHabilitada=%0 OR R.rubHabilitada IS NULL)"
        vSQl = vSQl & " ORDER BY R.rubCodigoRubrica ASC"

        v = CR77Lib.oSQL
        If Not v.CR_Traduz(vSQl, False) Then
            Call CR77Lib.oErr.CR_TrataErros(1019, v.CR_MsgErro & Chr(13) & Chr(10) & v.CR_SQLGerado, 16, "Método: BuscaBases")
            mvarRetorno = 2
            Exit Sub
        End If

        mvarDset = mvarCn.Execute(v.CR_SQLGerado, , 0)
        v = Nothing

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        ' Mode 2 makes sMoveDados fill only the base code and the name; factors, reference and
        ' operation keep whatever they held before.
        mvarModoSet = 2
        Call sMoveDados()

        Exit Sub

erro_Renamed:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: BuscaBases", 0)
        mvarRetorno = 2

    End Sub
    '
    '------------------------------------------------------------------------------------------------------------
    '
    Public Sub Salva()

        Dim vSQl As String
        Dim vModo As Short

        On Error GoTo erro_Renamed

        ' Looks for the key triple first and then chooses between INSERT and UPDATE. This makes
        ' Salva an upsert, so calling it again with the same key rewrites the row instead of
        ' adding one.
        vSQl = "SELECT * FROM BASE"
        vSQl = vSQl & " WHERE "
        vSQl = vSQl & " basCodEmpresa ='" & Replace(mbasCodEmpresa, "'", "''") & "'"
        vSQl = vSQl & " AND basCodigoRubricaBase = " & CStr(mbasCodigoRubricaBase)
        vSQl = vSQl & " AND basCodigoRubricaIncid = " & CStr(mbasCodigoRubricaIncid)

        Dim rsExiste As ADODB.Recordset = mvarCn.Execute(vSQl, , 0)
        If rsExiste.EOF Then
            vModo = 1
        Else
            vModo = 0
        End If
        rsExiste.Close()

        If vModo = 1 Then
            vSQl = "INSERT INTO BASE("
            vSQl = vSQl & " basCodEmpresa,"
            vSQl = vSQl & " basCodigoRubricaBase,"
            vSQl = vSQl & " basCodigoRubricaIncid,"
            vSQl = vSQl & " basFatorMultipl,"
            vSQl = vSQl & " basFatorDivisao,"
            vSQl = vSQl & " basReferValor,"
            vSQl = vSQl & "basOperacao)"
            vSQl = vSQl & " VALUES ("
            vSQl = vSQl & "'" & Replace(mbasCodEmpresa, "'", "''") & "',"
            vSQl = vSQl & CStr(mbasCodigoRubricaBase) & ","
            vSQl = vSQl & CStr(mbasCodigoRubricaIncid) & ","
            ' Each factor is turned to text with CStr and passed through CR_DesformatVlr before
            ' going into the SQL, while the Short codes go in as plain CStr digits.
            vSQl = vSQl & CR77Lib.oLib.CR_DesformatVlr(CStr(mbasFatorMultipl)) & ","
            vSQl = vSQl & CR77Lib.oLib.CR_DesformatVlr(CStr(mbasFatorDivisao)) & ","
            vSQl = vSQl & CStr(mbasReferValor) & ","
            vSQl = vSQl & CStr(mbasOperacao) & ")"

        Else
            ' The update changes only the four value columns and never the key columns, so
            ' re-keying a link means Exclui on the old key followed by Salva on the new one.
            vSQl = "UPDATE BASE SET "
            vSQl = vSQl & "basFatorMultipl = " & CR77Lib.oLib.CR_DesformatVlr(CStr(mbasFatorMultipl)) & ","
            vSQl = vSQl & "basFatorDivisao = " & CR77Lib.oLib.CR_DesformatVlr(CStr(mbasFatorDivisao)) & ","
            vSQl = vSQl & "basReferValor = " & CStr(mbasReferValor) & ","
            vSQl = vSQl & "basOperacao = " & CStr(mbasOperacao)
            vSQl = vSQl & " WHERE "
            vSQl = vSQl & " basCodEmpresa ='" & Replace(mbasCodEmpresa, "'", "''") & "'"
            vSQl = vSQl & " AND basCodigoRubricaBase = " & CStr(mbasCodigoRubricaBase)
            vSQl = vSQl & " AND basCodigoRubricaIncid = " & CStr(mbasCodigoRubricaIncid)
        End If

        mvarCn.Execute(vSQl)
        mvarRetorno = 0
Fim:
        Exit Sub

erro_Renamed:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Salva", 0)
        mvarRetorno = 2
        ' Resume Fim clears the error state and leaves through the normal exit, with Retorno left
        ' at 2.
        Resume Fim

    End Sub

    ''' <summary>
    ''' Copies the current recordset row into the fields according to mvarModoSet and sets Retorno
    ''' to 0. A null in an unguarded column, such as rubDenominacao, goes to the handler and sets
    ''' Retorno to 2.
    ''' </summary>
    Private Sub sMoveDados()
        On Error GoTo erro_Renamed

        If mvarModoSet = 2 Then
            mbasCodigoRubricaBase = mvarDset.Fields("rubCodigoRubrica").Value
            mrubDenominacao = mvarDset.Fields("rubDenominacao").Value
        Else
            ' Example for mode 0 with mbasCodigoRubricaBase = 10: a rubric 5 row without a link
            ' gives Incid 5, Base 0 and zero factors, while a linked rubric 7 row gives Incid 7,
            ' Base 10 and the stored factors.
            If mvarModoSet = 0 Then
                mbasCodigoRubricaIncid = mvarDset.Fields("rubCodigoRubrica").Value
                If IsDBNull(mvarDset.Fields("basCodigoRubricaBase").Value) Then
                    mbasCodigoRubricaBase = 0
                Else
                    mbasCodigoRubricaBase = mvarDset.Fields("basCodigoRubricaBase").Value
                End If
            ElseIf mvarModoSet = 1 Then
                mbasCodigoRubricaBase = mvarDset.Fields("rubCodigoRubrica").Value
                If IsDBNull(mvarDset.Fields("basCodigoRubricaIncid").Value) Then
                    mbasCodigoRubricaIncid = 0
                Else
                    mbasCodigoRubricaIncid = mvarDset.Fields("basCodigoRubricaIncid").Value
                End If
            End If
            mrubDenominacao = mvarDset.Fields("rubDenominacao").Value


            ' With no link row every BASE column is null, so factors, reference and operation
            ' fall back to 0, and the company keeps the code the query was run for.
            If Not IsDBNull(mvarDset.Fields("basCodEmpresa").Value) Then
                mbasCodEmpresa = mvarDset.Fields("basCodEmpresa").Value
            End If
            If IsDBNull(mvarDset.Fields("basFatorMultipl").Value) Then
                mbasFatorMultipl = 0
            Else
                mbasFatorMultipl = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("basFatorMultipl").Value)
            End If
            If IsDBNull(mvarDset.Fields("basFatorDivisao").Value) Then
                mbasFatorDivisao = 0
            Else
                mbasFatorDivisao = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("basFatorDivisao").Value)
            End If
            If IsDBNull(mvarDset.Fields("basReferValor").Value) Then
                mbasReferValor = 0
            Else
                ' The formatted reference value is stored in a Short, and Option Strict Off allows
                ' that narrowing conversion to happen at run time.
                mbasReferValor = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("basReferValor").Value)
            End If
            If IsDBNull(mvarDset.Fields("basOperacao").Value) Then
                mbasOperacao = 0
            Else
                mbasOperacao = mvarDset.Fields("basOperacao").Value
            End If
        End If
        mvarRetorno = 0
        Exit Sub

erro_Renamed:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MoveDados", 0)
        mvarRetorno = 2

    End Sub
    '
    '------------------------------------------------------------------------------------------------------------
    '
    Public Sub Exclui()
        ' Deletes at most the one link matched by company, base and incidence; if no row matches,
        ' Retorno is still 0.
        Dim vSQl As String

        On Error GoTo erro_Renamed

        vSQl = "DELETE FROM BASE"
        vSQl = vSQl & " WHERE basCodEmpresa='" & Replace(mbasCodEmpresa, "'", "''") & "'"
        vSQl = vSQl & " AND basCodigoRubricaBase=" & CStr(mbasCodigoRubricaBase)
        vSQl = vSQl & " AND basCodigoRubricaIncid=" & CStr(mbasCodigoRubricaIncid)
        mvarCn.Execute(vSQl)
        mvarRetorno = 0
        Exit Sub

erro_Renamed:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", 0)
        mvarRetorno = 2

    End Sub
    '
    '------------------------------------------------------------------------------------------------------------
    '
    Public Sub LeProximo()

        ' On Error Resume Next means errors raised here are never reported. sMoveDados still
        ' reports its own, so a caller can loop while Retorno is 0 and stop at 1 or 2.
        On Error Resume Next

        If mvarDset Is Nothing Then
            mvarRetorno = 1
        Else
            ' After MontaSet returns 1, the empty recordset is still held, and MoveNext at EOF
            ' then raises an error that is ignored; EOF is true, so Retorno stays 1.
            mvarDset.MoveNext()
            If mvarDset.EOF Then
                mvarRetorno = 1
            Else
                Call sMoveDados()
            End If
        End If

    End Sub
    '
    '------------------------------------------------------------------------------------------------------------
    '
    '                               R O T I N A S   I N T E R N A S
    '
    '------------------------------------------------------------------------------------------------------------
    '
#Region "client Operations"

    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub

    Private Sub Class_Initialize_VB6()
    End Sub
    Private Sub Class_Terminate_VB6()
        On Error Resume Next

        ' Releases only the recordset; the connection from BD is left open for its owner.
        CR77Lib.CR_ReleaseObject(mvarDset)
        mvarDset = Nothing

    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Passes True here, while o76Rubricas passes False, but both overloads run the same
        ' cleanup whatever the flag.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

#End Region

End Class
