' Reads and writes rows of the CAD_ATIV_EXEC table and its CAD_ATIV_EXEC_LOG history through an
' ADODB connection the caller supplies. Callers must set BDConexao and BDClasse first, because
' every data method raises error 1002 or 1020 until both are set. Each statement is written as
' marked-up SQL, with text values inside $[ ], numbers after % and dates after @. That markup goes
' to oSQL.CR_Traduz, only the resulting CR_SQLGerado text is executed, and error 1019 is raised
' when translation fails. Carrega and Carrega2 both refill the mAtividade collection that
' Atividade, Item and Contador expose, so those always reflect whichever load ran last.
Option Strict Off
Option Explicit On
Imports VBLibrary

Class o77CadAtivExecuta
    Implements IDisposable
    '
    Const ctObj As String = "o77CadAtivExecuta:"
    ''' <summary>
    ''' Passed as the fourth Err.Raise argument, the HelpFile slot, on every error this class
    ''' raises.
    ''' </summary>
    Private Const ctErr As String = "MITADEX"
    '
    Private mCodErro As Integer
    Private mDescErro As String = ""
    Private mTipoErro As Short
    ''' <summary>
    ''' Connection set through BDConexao; while it is Nothing, every data method raises 1002.
    ''' </summary>
    Private mCnx As ADODB.Connection = Nothing
    ''' <summary>
    ''' Class-level recordset reused by GeraAtividade, Carrega and Carrega2; BuscaChave declares its
    ''' own local one instead.
    ''' </summary>
    Private mDset As ADODB.Recordset = Nothing
    ''' <summary>
    ''' Holds the o77AtivExecuta objects from the latest Carrega or Carrega2, in query order; it is
    ''' Nothing before the first load.
    ''' </summary>
    Private mAtividade As Collection
    Private mAtividade2 As Collection
    Private mOrdemSet As Short
    ''' <summary>
    ''' The value -1 marks that BDClasse has not been set yet; the data methods test for it and
    ''' raise 1020.
    ''' </summary>
    Private mTipoBanco As Short = -1


    Private Sub Class_Initialize_VB6()

    End Sub
    ''' <summary>
    ''' Called by both Finalize and Dispose. It only drops the two references, so the connection
    ''' object itself is not closed here, and On Error Resume Next keeps a failure during
    ''' finalization from surfacing.
    ''' </summary>
    Private Sub Class_Terminate_VB6()

        On Error Resume Next
        mDset = Nothing
        mCnx = Nothing

    End Sub


    ''' <summary>
    ''' Creates one CAD_ATIV_EXEC row per enabled catalogue activity for the competence and control
    ''' type in pObjeto, skipping activities that already have a row, so a second run over the same
    ''' competence adds nothing.
    ''' </summary>
    Public Sub GeraAtividade(ByVal pObjeto As o77AtivExecuta)

        Dim mSql As String = ""
        Dim oCadAtiv As New Lantalia.o77CadAtiv
        Dim lAtiv As New Lantalia.o77Atividade
        Dim lData As String = ""

        If mCnx Is Nothing Then
            ' Errors raised in this method report their Source as o77CadAtivExecuta:Inclui, not
            ' GeraAtividade.
            Err.Raise(1002, "o77CadAtivExecuta:Inclui", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, "o77CadAtivExecuta:Inclui", , ctErr)
        End If

        ' The catalogue loader gets its database class from HSIS, and its BDConexao is handed to
        ' SetaConexao before Carrega(0) fills oCadAtiv.Atividade.
        oCadAtiv.BDClasse = HSIS.BDClasse
        With oCadAtiv
            SetaConexao(.BDConexao)
        End With
        oCadAtiv.Carrega(0)

        For Each lAtiv In oCadAtiv.Atividade
            With pObjeto
                ' Only activities whose PesHabilitado is 0 are generated; any other value skips
                ' the activity.
                If lAtiv.PesHabilitado = 0 Then
                    If Not (BuscaChave(pObjeto.CodEmpresa, pObjeto.Competencia, pObjeto.TipoControle, lAtiv.CodAtividade)) Then
                        ' Builds the planned date as dd/MM/yyyy from the activity day and a yyyyMM
                        ' competence: day 5 with competence 202403 gives 05/03/2024. Right("00" &
                        ' day, 2) pads a single digit to two characters.
                        lData = Right("00" & lAtiv.DiaPrevistoAtiv, 2) & "/" &
                                       Right(pObjeto.Competencia, 2) & "/" &
                                  Left(pObjeto.Competencia, 4)

                        ' Queries the same key directly; the recordset it returns decides whether
                        ' the insert below runs.
                        mSql = "SELECT CodAtividade FROM CAD_ATIV_EXEC"
                        mSql = mSql & " WHERE CodEmpresa = $[" & .CodEmpresa & "]"
                        mSql = mSql & " AND Competencia =%" & CInt(.Competencia)
                        mSql = mSql & " AND TipoControle = %" & CShort(.TipoControle)
                        mSql = mSql & " AND CodAtividade = $[" & lAtiv.CodAtividade & "]"

                        With oSQL
                            If .CR_Traduz(mSql, False) Then
                                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
                            Else
                                Err.Raise(1019, "o77CadAtivExecuta:Inclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                            End If
                        End With


                        ' EOF means no row exists yet for this company, competence, control type
                        ' and activity, so the insert runs.
                        If mDset.EOF Then

                            mSql = "INSERT INTO CAD_ATIV_EXEC("
                            mSql = mSql & " CodEmpresa,"
                            mSql = mSql & " Competencia,"
                            mSql = mSql & " TipoControle,"
                            mSql = mSql & " CodAtividade,"
                            mSql = mSql & " AtivRealizada,"
                            mSql = mSql & " CodUsuario,"
                            mSql = mSql & " DataPrevista"
                            mSql = mSql & ") VALUES ("
                            ' The company and user for the new row come from HSIS, while the key
                            ' checks above use pObjeto.CodEmpresa. AtivRealizada is copied from
                            ' pObjeto into every generated row.
                            mSql = mSql & "$[" & HSIS.CodEmpresa & "],"
                            mSql = mSql & "%" & CInt(pObjeto.Competencia) & ","
                            mSql = mSql & "%" & CShort(pObjeto.TipoControle) & ","
                            mSql = mSql & "$[" & lAtiv.CodAtividade & "],"
                            mSql = mSql & "%" & CInt(pObjeto.AtivRealizada) & ","
                            mSql = mSql & "$[" & HSIS.UsrNome & "],"
                            mSql = mSql & "@" & lData & ")"

                            With oSQL
                                If .CR_Traduz(mSql, False) Then
                                    mCnx.Execute(.CR_SQLGerado)
                                Else
                                    Err.Raise(1019, "o77CadAtivExecuta:Inclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                                End If
                            End With
                        End If
                        ' Closed on each pass through this branch; the next activity's query
                        ' assigns mDset again from scratch.
                        mDset.Close()
                    End If

                End If
            End With
        Next

    End Sub
    ''' <summary>
    ''' Inserts one row for pObjeto's key. When the key already exists it does nothing and raises no
    ''' error.
    ''' </summary>
    Public Sub Inclui(ByVal pObjeto As o77AtivExecuta)

        Dim mSql As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, "o77CadAtivExecuta:Inclui", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, "o77CadAtivExecuta:Inclui", , ctErr)
        End If

        If Not (BuscaChave(pObjeto.CodEmpresa, pObjeto.Competencia, pObjeto.TipoControle, pObjeto.CodAtividade)) Then
            With pObjeto

                mSql = "INSERT INTO CAD_ATIV_EXEC"
                mSql = mSql & "("
                mSql = mSql & "CodEmpresa,"
                mSql = mSql & "Competencia,"
                mSql = mSql & "TipoControle,"
                mSql = mSql & "CodAtividade,"
                mSql = mSql & "DataPrevista,"
                mSql = mSql & "DataRealizacao,"
                mSql = mSql & "CodUsuario,"
                mSql = mSql & "AtivRealizada"
                mSql = mSql & ")"
                mSql = mSql & " VALUES "
                mSql = mSql & "("
                mSql = mSql & "$[" & .CodEmpresa & "],"
                mSql = mSql & "%" & CInt(.Competencia)
                mSql = mSql & ",%" & CShort(.TipoControle)
                mSql = mSql & ",$[" & .CodAtividade & "],"
                ' A missing or invalid planned date is replaced by today's date, so DataPrevista
                ' is always filled on insert.
                If Not (VB6Methods.IsDate6(.DataPrevista)) Then
                    mSql = mSql & "@" & Today & ","
                Else
                    mSql = mSql & "@" & .DataPrevista & ","
                End If
                ' A missing or invalid completion date is sent as a bare @ marker with no value
                ' after it.
                If Not (VB6Methods.IsDate6(.DataRealizacao)) Then
                    mSql = mSql & "@,"
                Else
                    mSql = mSql & "@" & .DataRealizacao & ","
                End If
                mSql = mSql & "$[" & .CodUsuario & "],"
                mSql = mSql & "%" & CInt(.AtivRealizada)
                mSql = mSql & ")"

                With oSQL
                    If .CR_Traduz(mSql, False) Then
                        mCnx.Execute(.CR_SQLGerado)
                    Else
                        Err.Raise(1019, "o77CadAtivExecuta:Inclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                    End If
                End With

            End With
        End If

    End Sub
    ''' <summary>
    ''' Appends a history row to CAD_ATIV_EXEC_LOG with no key check, so repeated calls add repeated
    ''' rows. DataOperacao, DataRealizacao and HoraOperacao are written exactly as given; only
    ''' DataPrevista falls back to today.
    ''' </summary>
    Public Sub IncluiLog(ByVal pObjeto As o77AtivExecuta)

        Dim mSql As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, "o77CadAtivExecuta:Inclui", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, "o77CadAtivExecuta:Inclui", , ctErr)
        End If

        With pObjeto

            mSql = "INSERT INTO CAD_ATIV_EXEC_LOG"
            mSql = mSql & "("
            mSql = mSql & "CodEmpresa,"
            mSql = mSql & "Competencia,"
            mSql = mSql & "TipoControle,"
            mSql = mSql & "CodAtividade,"
            mSql = mSql & "DataOperacao,"
            mSql = mSql & "DataPrevista,"
            mSql = mSql & "DataRealizacao,"
            mSql = mSql & "CodUsuario,"
            mSql = mSql & "HoraOperacao,"
            mSql = mSql & "AtivRealizada"
            mSql = mSql & ")"
            mSql = mSql & " VALUES "
            mSql = mSql & "("
            mSql = mSql & "$[" & .CodEmpresa & "],"
            mSql = mSql & "%" & CInt(.Competencia)
            mSql = mSql & ",%" & CShort(.TipoControle)
            mSql = mSql & ",$[" & .CodAtividade & "],"
            mSql = mSql & "@" & .DataOperacao & ","
            If Not (VB6Methods.IsDate6(.DataPrevista)) Then
                mSql = mSql & "@" & Today & ","
            Else
                mSql = mSql & "@" & .DataPrevista & ","
            End If
            mSql = mSql & "@" & .DataRealizacao & ","
            mSql = mSql & "$[" & .CodUsuario & "],"
            ' HoraOperacao is stored as a $[ ] text value; Carrega2 sorts by it after
            ' DataOperacao.
            mSql = mSql & "$[" & .HoraOperacao & "],"
            mSql = mSql & "%" & CInt(.AtivRealizada)
            mSql = mSql & ")"

            With oSQL
                If .CR_Traduz(mSql, False) Then
                    mCnx.Execute(.CR_SQLGerado)
                Else
                    Err.Raise(1019, "o77CadAtivExecuta:Inclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

        End With

    End Sub
    ''' <summary>
    ''' Updates the dates, user and completion flag of an existing row. The four key columns only
    ''' select the row and are never changed.
    ''' </summary>
    Public Sub Edita(ByVal pObjeto As o77AtivExecuta)

        Dim mSql As String = ""


        If mCnx Is Nothing Then
            Err.Raise(1002, "o77CadAtivExecuta:Edita", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, "o77CadAtivExecuta:Edita", , ctErr)
        End If
        ' A missing row raises error 45. The Exit Sub after it is reached only if the caller's
        ' error handling resumes past the raise.
        If Not (BuscaChave(pObjeto.CodEmpresa, pObjeto.Competencia, pObjeto.TipoControle, pObjeto.CodAtividade)) Then
            mCodErro = 45 'ocorrencia nao encontrada
            Err.Raise(mCodErro, "o77CadAtivExecuta:Edita", , ctErr)
            Exit Sub
        End If

        With pObjeto

            mSql = "UPDATE CAD_ATIV_EXEC SET "
            ' Unlike Inclui, an invalid date here sets the column to NULL instead of defaulting to
            ' today.
            If Not (VB6Methods.IsDate6(.DataPrevista)) Then
                mSql = mSql & "DataPrevista = NULL,"
            Else
                mSql = mSql & "DataPrevista = @" & .DataPrevista & ","
            End If
            If Not (VB6Methods.IsDate6(.DataRealizacao)) Then
                mSql = mSql & "DataRealizacao = NULL,"
            Else
                mSql = mSql & "DataRealizacao = @" & .DataRealizacao & ","
            End If
            mSql = mSql & "CodUsuario =$[" & .CodUsuario & "],"
            mSql = mSql & "AtivRealizada = %" & CInt(.AtivRealizada)
            mSql = mSql & " WHERE CodEmpresa =$[" & .CodEmpresa & "]"
            mSql = mSql & " AND Competencia =%" & CInt(.Competencia)
            mSql = mSql & " AND TipoControle = %" & CShort(.TipoControle)
            mSql = mSql & " AND CodAtividade =$[" & .CodAtividade & "]"

            With oSQL
                If .CR_Traduz(mSql, False) Then
                    mCnx.Execute(.CR_SQLGerado)
                Else
                    Err.Raise(1019, "o77CadAtivExecuta:Edita", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

        End With

    End Sub
    ''' <summary>
    ''' Returns True when at least one CAD_ATIV_EXEC row matches all four key values. pTipoControle
    ''' arrives as text and goes through CShort, so a non-numeric value raises a conversion error
    ''' before any query runs.
    ''' </summary>
    Private Function BuscaChave(ByVal pCodEmpresa As String,
                             ByVal pCompetencia As Integer,
                             ByVal pTipoControle As String,
                             ByVal pCodAtividade As String) As Boolean

        Dim mSql As String = ""
        ' Local recordset that shadows the field, so a key check inside GeraAtividade's loop
        ' leaves the class-level mDset untouched.
        Dim mDset As ADODB.Recordset
        '
        If mCnx Is Nothing Then
            Err.Raise(1002, "o77CadAtivExecuta:BuscaChave", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, "o77CadAtivExecuta:BuscaChave", , ctErr)
        End If
        mSql = "SELECT * FROM CAD_ATIV_EXEC"
        mSql = mSql & " WHERE CodEmpresa = $[" & pCodEmpresa & "]"
        mSql = mSql & " AND Competencia =%" & pCompetencia
        mSql = mSql & " AND TipoControle = %" & CShort(pTipoControle)
        mSql = mSql & " AND CodAtividade = $[" & pCodAtividade & "]"
        '
        With oSQL
            If .CR_Traduz(mSql, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, "o77CadAtivExecuta:BuscaChave", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With
        '
        If mDset.EOF Then
            BuscaChave = False
        Else
            BuscaChave = True
        End If
        '
        mDset.Close()
        mDset = Nothing

    End Function
    ''' <summary>
    ''' Deletes the row for pObjeto's key and then every log row with the same key. The two deletes
    ''' run as separate statements, so an error in the second comes after the main row is already
    ''' gone. A key with no rows raises nothing.
    ''' </summary>
    Public Sub Exclui(ByVal pObjeto As o77AtivExecuta)

        Dim mSql As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, "o77CadAtivExecuta:Exclui", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, "o77CadAtivExecuta:Exclui", , ctErr)
        End If

        mSql = "DELETE FROM CAD_ATIV_EXEC"
        mSql = mSql & " WHERE CodEmpresa =$[" & pObjeto.CodEmpresa & "]"
        mSql = mSql & " AND Competencia =%" & CInt(pObjeto.Competencia)
        mSql = mSql & " AND TipoControle = %" & CShort(pObjeto.TipoControle)
        mSql = mSql & " AND CodAtividade =$[" & pObjeto.CodAtividade & "]"

        With oSQL
            If .CR_Traduz(mSql, False) Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, "o77CadAtivExecuta:Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        mSql = "DELETE FROM CAD_ATIV_EXEC_LOG"
        mSql = mSql & " WHERE CodEmpresa =$[" & pObjeto.CodEmpresa & "]"
        mSql = mSql & " AND Competencia =%" & CInt(pObjeto.Competencia)
        mSql = mSql & " AND TipoControle = %" & CShort(pObjeto.TipoControle)
        mSql = mSql & " AND CodAtividade =$[" & pObjeto.CodAtividade & "]"

        With oSQL
            If .CR_Traduz(mSql, False) Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, "o77CadAtivExecuta:Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

    End Sub
    ''' <summary>
    ''' The stored value is the caller's connection object itself; the New Connection created first
    ''' is replaced at once.
    ''' </summary>
    Public Property BDConexao() As ADODB.Connection
        Set(ByVal pConexao As ADODB.Connection)
            mCnx = New ADODB.Connection
            mCnx = pConexao
        End Set
        Get
            BDConexao = mCnx
        End Get
    End Property
    ''' <summary>
    ''' Any value other than -1 unlocks the data methods. Setting -1 returns the class to the unset
    ''' state that raises 1020.
    ''' </summary>
    Public WriteOnly Property BDClasse() As Short
        Set(ByVal pValue As Short)
            mTipoBanco = pValue
        End Set
    End Property
    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal Value As Short)
            mOrdemSet = Value
        End Set
    End Property
    Public ReadOnly Property Atividade() As Collection
        Get
            Atividade = mAtividade
        End Get
    End Property
    ''' <summary>
    ''' Indexes mAtividade from 1, as a VB Collection does; before any Carrega or Carrega2,
    ''' mAtividade is Nothing and this fails.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77AtivExecuta
        Get
            Item = mAtividade.Item(pIndice)
        End Get
    End Property
    ''' <summary>
    ''' Counts the rows from the last load and, like Item, needs a prior Carrega or Carrega2.
    ''' </summary>
    ReadOnly Property Contador() As Short
        Get
            Contador = mAtividade.Count
        End Get
    End Property

#Region "Metodos_de_Acesso_a_Dados"

    ''' <summary>
    ''' Replaces mAtividade with the CAD_ATIV_EXEC rows for one company and control type, ordered by
    ''' planned date and then by activity code.
    ''' </summary>
    Public Sub Carrega(ByVal pCodAtividade As String, ByVal pCodEmpresa As String, ByVal pCompetencia As Integer, ByVal pTipoControle As Short)

        Dim mObj As o77AtivExecuta
        Dim mSql As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, "o77CadAtivExecuta:Carrega", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, "o77CadAtivExecuta:Carrega", , ctErr)
        End If

        mDset = Nothing
        mDset = New ADODB.Recordset
        If mAtividade Is Nothing = False Then
            mAtividade = Nothing
        End If
        mAtividade = New Collection

        Err.Clear()


        mSql = "SELECT * FROM CAD_ATIV_EXEC"
        mSql = mSql & " WHERE CodEmpresa =$[" & pCodEmpresa & "]"
        ' A competence of 0 or less drops the competence filter, and an empty activity code drops
        ' that filter, so Carrega("", emp, 0, t) loads every competence and activity for that
        ' company and type.
        If pCompetencia > 0 Then
            mSql = mSql & " AND Competencia =%" & pCompetencia
        End If
        mSql = mSql & " AND TipoControle = %" & pTipoControle
        If pCodAtividade <> "" Then
            mSql = mSql & " AND CodAtividade =$[" & pCodAtividade & "]"
        End If

        mSql = mSql & " Order By DataPrevista Asc, CodAtividade Asc"

        With oSQL
            If .CR_Traduz(mSql, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, "o77CadAtivExecuta:Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        Do While Not mDset.EOF

            mObj = New o77AtivExecuta
            ' Concatenating with "" turns a Null field into an empty string, so the assignment
            ' does not fail.
            mObj.CodAtividade = "" & mDset.Fields("CodAtividade").Value
            mObj.DataPrevista = "" & mDset.Fields("DataPrevista").Value
            ' 0 & value is string concatenation: a Null field gives "0" and a value of 1 gives
            ' "01", which is then assigned under Option Strict Off.
            mObj.AtivRealizada = 0 & mDset.Fields("AtivRealizada").Value
            mObj.DataRealizacao = "" & mDset.Fields("DataRealizacao").Value
            '
            mAtividade.Add(mObj)
            '
            mDset.MoveNext()
            '
            VB6Methods.DoEvents6()
            '
        Loop

        mDset.Close()
        mDset = Nothing
    End Sub

#End Region

    ''' <summary>
    ''' Applies the same filters as Carrega to CAD_ATIV_EXEC_LOG and also fills operation date, time
    ''' and user. It overwrites the same mAtividade that Carrega fills.
    ''' </summary>
    Public Sub Carrega2(ByVal pCodAtividade As String,
                        ByVal pCodEmpresa As String,
                        ByVal pCompetencia As Integer,
                        ByVal pTipoControle As Short)

        Dim mObj As o77AtivExecuta
        Dim mSql As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, "o77CadAtivExecuta:Carrega", , ctErr)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, "o77CadAtivExecuta:Carrega", , ctErr)
        End If

        mDset = Nothing
        mDset = New ADODB.Recordset
        If mAtividade Is Nothing = False Then
            mAtividade = Nothing
        End If
        mAtividade = New Collection

        Err.Clear()

        mSql = "SELECT * FROM CAD_ATIV_EXEC_LOG"
        mSql = mSql & " WHERE CodEmpresa =$[" & pCodEmpresa & "]"
        If pCompetencia > 0 Then
            mSql = mSql & " AND Competencia =%" & pCompetencia
        End If
        mSql = mSql & " AND TipoControle = %" & pTipoControle
        If pCodAtividade <> "" Then
            mSql = mSql & " AND CodAtividade =$[" & pCodAtividade & "]"
        End If

        ' Sorting by DataOperacao and then HoraOperacao, both descending, puts the latest log
        ' entry at index 1 of the collection.
        mSql = mSql & " Order By DataOperacao Desc, HoraOperacao Desc"

        With oSQL
            If .CR_Traduz(mSql, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, "o77CadAtivExecuta:Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
            End If
        End With

        Do While Not mDset.EOF

            mObj = New o77AtivExecuta
            mObj.CodAtividade = "" & mDset.Fields("CodAtividade").Value
            mObj.DataPrevista = "" & mDset.Fields("DataPrevista").Value
            mObj.AtivRealizada = 0 & mDset.Fields("AtivRealizada").Value
            mObj.DataRealizacao = "" & mDset.Fields("DataRealizacao").Value
            mObj.DataOperacao = "" & mDset.Fields("DataOperacao").Value
            mObj.HoraOperacao = "" & mDset.Fields("HoraOperacao").Value
            mObj.CodUsuario = "" & mDset.Fields("CodUsuario").Value
            '
            mAtividade.Add(mObj)
            '
            mDset.MoveNext()
            '
            VB6Methods.DoEvents6()
            '
        Loop

        mDset.Close()
        mDset = Nothing

    End Sub
    ''' <summary>
    ''' Runs the same reference cleanup as Dispose when the object is collected without being
    ''' disposed.
    ''' </summary>
    Protected Overrides Sub Finalize()
        Class_Terminate_VB6()
        MyBase.Finalize()
    End Sub
    ''' <summary>
    ''' Suppressing finalization after Dispose keeps the cleanup from running a second time.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The disposing flag is not used; both paths only release the recordset and connection
    ''' references.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)

        Class_Terminate_VB6()

    End Sub
    Public Sub New()

        MyBase.New()
        Class_Initialize_VB6()
    End Sub
End Class
