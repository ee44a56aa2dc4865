' Maintains rows in four link tables that tie a company and payroll type to a code, with pTipo
' choosing the table: 0 TIPOFOLHA_TIPOPESSOA, 1 TIPOFOLHA_CODRECEB, 2 TIPOFOLHA_TIPOSALARIO, 3
' TIPOFOLHA_SITUACAO. A caller sets BD, CodEmpresa and CodFolha, then calls MontaSet to open an
' ordered recordset and load its first row into VCodigo and VDenominacao. It then calls LeProximo
' with the same pTipo to step row by row until Retorno becomes 1. Salva inserts VCodigo as a new
' link unless it already exists, and Exclui deletes the link passed as pVinc. Retorno reports the
' outcome of each operation: 0 success, 1 no row, 2 error or refused duplicate.
Option Strict Off
Option Explicit On

Imports ConsigaLinx.API
Friend Class oFolhaVinculos
    Implements System.IDisposable

    'local variable(s) to hold property value(s)
    Private mvarCn As ADODB.Connection 'local copy
    ''' <summary>
    ''' Cursor opened by MontaSet and shared with LeProximo and sMoveDados; it is closed before each
    ''' reopen and again on Dispose.
    ''' </summary>
    Private mvarDset As ADODB.Recordset 'local copy
    ''' <summary>
    ''' Status of the last operation: 0 success, 1 no (more) rows, 2 error, missing connection or
    ''' duplicate in Salva.
    ''' </summary>
    Private mvarRetorno As Short

    ''' <summary>
    ''' Filter keys used by every query; they are never overwritten by sMoveDados, so they stay as
    ''' the caller set them while rows are read.
    ''' </summary>
    Private mttpCodEmpresa As String
    Private mttpTipoFolha As String
    ''' <summary>
    ''' Code of the current link, filled per row by sMoveDados and also the value Salva inserts;
    ''' Exclui takes its code from pVinc instead.
    ''' </summary>
    Private mvinCodigo As String
    ''' <summary>
    ''' Description of the current row; for pTipo 3 it comes from oModObj.CR_fGetDescrCarac rather
    ''' than from the query.
    ''' </summary>
    Private mvinDenominacao As String

    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mttpCodEmpresa
        End Get
        Set(ByVal Value As String)
            mttpCodEmpresa = Value
        End Set
    End Property

    Public Property CodFolha() As String
        Get
            CodFolha = mttpTipoFolha
        End Get
        Set(ByVal Value As String)
            mttpTipoFolha = Value
        End Set
    End Property

    Public Property VCodigo() As String
        Get
            VCodigo = mvinCodigo
        End Get
        Set(ByVal Value As String)
            mvinCodigo = Value
        End Set
    End Property

    Public Property VDenominacao() As String
        Get
            VDenominacao = mvinDenominacao
        End Get
        Set(ByVal Value As String)
            mvinDenominacao = Value
        End Set
    End Property

    ''' <summary>
    ''' The connection must be set before MontaSet, which checks it; Salva and Exclui do not, so a
    ''' missing connection reaches their error handlers and gives Retorno 2.
    ''' </summary>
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

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, e.g. O'Neil becomes
    ''' O''Neil and the literal does not end early.
    ''' </summary>
    Private Function fSqlTexto(ByVal pValor As String) As String
        fSqlTexto = Replace(pValor, "'", "''")
    End Function

    ''' <summary>
    ''' Opens the links of the chosen pTipo for the current company and payroll type and loads the
    ''' first one; Retorno is 1 if there are none.
    ''' </summary>
    Public Sub MontaSet(ByVal pTipo As Short)
        Dim sSql As String

        sSql = ""

        ' Checked before On Error is armed, so a missing connection shows a message box instead of
        ' going through CR_TrataErros.
        If mvarCn Is Nothing Then
            VBLibrary.VB6Methods.MsgBox6("oFolhaVinculos:Banco de Dados não informado!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If

        On Error GoTo Trata_Erro

        ' Closing any earlier cursor first lets MontaSet be called again for another pTipo or
        ' filter without leaving the old recordset open.
        If Not mvarDset Is Nothing Then mvarDset.Close()
        mvarDset = Nothing

        ' Types 0 to 2 join the link table to a description table on the code; type 3 selects only
        ' the code, and its description is filled later in sMoveDados.
        Select Case pTipo
            Case 0
                sSql = "SELECT ttpTipoPessoa, tppDenominacao"
                sSql = sSql & " FROM TIPOFOLHA_TIPOPESSOA,TIPO_PESSOA "
                sSql = sSql & " WHERE "
                sSql = sSql & " ttpCodEmpresa='" & fSqlTexto(mttpCodEmpresa) & "'"
                sSql = sSql & " AND ttpTipoFolha='" & fSqlTexto(mttpTipoFolha) & "'"
                sSql = sSql & " AND ttpTipoPessoa=tppCodTipoPessoa"
                sSql = sSql & " ORDER BY ttpTipoPessoa ASC"
            Case 1
                sSql = "SELECT ttcCodrecebimento, cadDenominacao"
                sSql = sSql & " FROM TIPOFOLHA_CODRECEB,CODRECEB "
                sSql = sSql & " WHERE "
                sSql = sSql & " ttcCodEmpresa='" & fSqlTexto(mttpCodEmpresa) & "'"
                sSql = sSql & " AND ttcTipoFolha='" & fSqlTexto(mttpTipoFolha) & "'"
                sSql = sSql & " AND ttcCodrecebimento=cadCodDetAssunto"
                sSql = sSql & " ORDER BY ttcCodRecebimento ASC"
            Case 2
                sSql = "SELECT ttsTipoSalario, cadDenominacao"
                sSql = sSql & " FROM TIPOFOLHA_TIPOSALARIO,TIPOSAL "
                sSql = sSql & " WHERE "
                sSql = sSql & " ttsCodEmpresa='" & fSqlTexto(mttpCodEmpresa) & "'"
                sSql = sSql & " AND ttsTipoFolha='" & fSqlTexto(mttpTipoFolha) & "'"
                sSql = sSql & " AND ttsTipoSalario=cadCodDetAssunto"
                sSql = sSql & " ORDER BY ttsTipoSalario ASC"
            Case 3
                sSql = "SELECT tttTipoSituacao"
                sSql = sSql & " FROM TIPOFOLHA_SITUACAO "
                sSql = sSql & " WHERE tttCodEmpresa='" & fSqlTexto(mttpCodEmpresa) & "'"
                sSql = sSql & " AND tttTipoFolha='" & fSqlTexto(mttpTipoFolha) & "'"
                sSql = sSql & " ORDER BY tttTipoSituacao ASC"
        End Select

        mvarDset = mvarCn.Execute(sSql, , 0)

        ' EOF straight after opening means no links; VCodigo and VDenominacao then keep whatever
        ' values they held before.
        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            sMoveDados(pTipo)
        End If

        Exit Sub

Trata_Erro:
        ' Any error while building or running the query is reported here and leaves Retorno at 2.
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
        mvarRetorno = 2

    End Sub

    ''' <summary>
    ''' Inserts the link VCodigo into the pTipo table for the current company and payroll type,
    ''' first checking that the same triple is not already stored.
    ''' </summary>
    Public Sub Salva(ByVal pTipo As Short)
        Dim sSql As String
        Dim rdoAux As ADODB.Recordset
        Dim lRetorno As Short

        sSql = ""
        On Error GoTo Trata_Erro

        Select Case pTipo
            Case 0
                sSql = "SELECT * FROM TIPOFOLHA_TIPOPESSOA"
                sSql = sSql & " WHERE ttpCodEmpresa='" & fSqlTexto(mttpCodEmpresa) & "'"
                sSql = sSql & " AND ttpTipoFolha='" & fSqlTexto(mttpTipoFolha) & "'"
                sSql = sSql & " AND ttpTipoPessoa='" & fSqlTexto(mvinCodigo) & "'"
            Case 1
                sSql = "SELECT * FROM TIPOFOLHA_CODRECEB"
                sSql = sSql & " WHERE ttcCodEmpresa='" & fSqlTexto(mttpCodEmpresa) & "'"
                sSql = sSql & " AND ttcTipoFolha='" & fSqlTexto(mttpTipoFolha) & "'"
                sSql = sSql & " AND ttcCodRecebimento='" & fSqlTexto(mvinCodigo) & "'"
            Case 2
                sSql = "SELECT * FROM TIPOFOLHA_TIPOSALARIO"
                sSql = sSql & " WHERE ttsCodEmpresa='" & fSqlTexto(mttpCodEmpresa) & "'"
                sSql = sSql & " AND ttsTipoFolha='" & fSqlTexto(mttpTipoFolha) & "'"
                sSql = sSql & " AND ttsTipoSalario='" & fSqlTexto(mvinCodigo) & "'"
            Case 3
                sSql = "SELECT * FROM TIPOFOLHA_SITUACAO"
                sSql = sSql & " WHERE tttCodEmpresa='" & fSqlTexto(mttpCodEmpresa) & "'"
                sSql = sSql & " AND tttTipoFolha='" & fSqlTexto(mttpTipoFolha) & "'"
                sSql = sSql & " AND tttTipoSituacao='" & fSqlTexto(mvinCodigo) & "'"
        End Select

        ' This result is only an existence test for the triple; rdoAux is closed at Trata_Fim.
        rdoAux = mvarCn.Execute(sSql, , 0)

        Select Case pTipo
            Case 0
                If rdoAux.EOF Then
                    sSql = "INSERT INTO TIPOFOLHA_TIPOPESSOA"
                    sSql = sSql & "(ttpCodEmpresa,ttpTipoFolha,ttpTipoPessoa)"
                    sSql = sSql & " VALUES ("
                    sSql = sSql & "'" & fSqlTexto(mttpCodEmpresa) & "',"
                    sSql = sSql & "'" & fSqlTexto(mttpTipoFolha) & "',"
                    sSql = sSql & "'" & fSqlTexto(mvinCodigo) & "')"
                Else
                    ' 3022 marks that the triple already exists; it is only compared below and is
                    ' then replaced by the result of CR_Msg.
                    lRetorno = 3022
                End If
            Case 1
                If rdoAux.EOF Then
                    sSql = "INSERT INTO TIPOFOLHA_CODRECEB"
                    sSql = sSql & "(ttcCodEmpresa,ttcTipoFolha,ttcCodRecebimento)"
                    sSql = sSql & " VALUES ("
                    sSql = sSql & "'" & fSqlTexto(mttpCodEmpresa) & "',"
                    sSql = sSql & "'" & fSqlTexto(mttpTipoFolha) & "',"
                    sSql = sSql & "'" & fSqlTexto(mvinCodigo) & "')"
                Else
                    lRetorno = 3022
                End If
            Case 2
                If rdoAux.EOF Then
                    sSql = "INSERT INTO TIPOFOLHA_TIPOSALARIO"
                    sSql = sSql & "(ttsCodEmpresa,ttsTipoFolha,ttsTipoSalario)"
                    sSql = sSql & " VALUES ("
                    sSql = sSql & "'" & fSqlTexto(mttpCodEmpresa) & "',"
                    sSql = sSql & "'" & fSqlTexto(mttpTipoFolha) & "',"
                    sSql = sSql & "'" & fSqlTexto(mvinCodigo) & "')"
                Else
                    lRetorno = 3022
                End If
            Case 3
                If rdoAux.EOF Then
                    sSql = "INSERT INTO TIPOFOLHA_SITUACAO"
                    sSql = sSql & "(tttCodEmpresa,tttTipoFolha,tttTipoSituacao)"
                    sSql = sSql & " VALUES ("
                    sSql = sSql & "'" & fSqlTexto(mttpCodEmpresa) & "',"
                    sSql = sSql & "'" & fSqlTexto(mttpTipoFolha) & "',"
                    sSql = sSql & "'" & fSqlTexto(mvinCodigo) & "')"
                Else
                    lRetorno = 3022
                End If
        End Select

        ' A duplicate shows a message, sets Retorno 2 and writes nothing; otherwise sSql now holds
        ' the INSERT built above, and running it gives Retorno 0.
        If lRetorno = 3022 Then
            lRetorno = oErr.CR_Msg(15, 16, "Método: Salva")
            mvarRetorno = 2
        Else
            mvarCn.Execute(sSql, , -1)
            mvarRetorno = 0
        End If


' Reached both on normal completion and through Resume from the error handler, so rdoAux is closed
' on either path.
Trata_Fim:
        If Not rdoAux Is Nothing Then rdoAux.Close()
        rdoAux = Nothing
        Exit Sub

Trata_Erro:
        lRetorno = oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva")
        mvarRetorno = 2
        Resume Trata_Fim
    End Sub
    ''' <summary>
    ''' Copies the current row into VCodigo and VDenominacao; the column names read for each pTipo
    ''' must match those selected by MontaSet for the same pTipo.
    ''' </summary>
    Private Sub sMoveDados(ByVal pTipo As Short)

        On Error GoTo Trata_Erro

        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        Select Case pTipo
            Case 0
                ' DBNull is mapped to an empty string because assigning it to a String field would
                ' raise an error.
                If IsDBNull(mvarDset.Fields("ttpTipoPessoa").Value) Then
                    mvinCodigo = ""
                Else
                    mvinCodigo = mvarDset.Fields("ttpTipoPessoa").Value
                End If
                If IsDBNull(mvarDset.Fields("tppDenominacao").Value) Then
                    mvinDenominacao = ""
                Else
                    mvinDenominacao = mvarDset.Fields("tppDenominacao").Value
                End If
            Case 1
                If IsDBNull(mvarDset.Fields("ttcCodRecebimento").Value) Then
                    mvinCodigo = ""
                Else
                    mvinCodigo = mvarDset.Fields("ttcCodRecebimento").Value
                End If
                If IsDBNull(mvarDset.Fields("cadDenominacao").Value) Then
                    mvinDenominacao = ""
                Else
                    mvinDenominacao = mvarDset.Fields("cadDenominacao").Value
                End If
            Case 2
                If IsDBNull(mvarDset.Fields("ttsTipoSalario").Value) Then
                    mvinCodigo = ""
                Else
                    mvinCodigo = mvarDset.Fields("ttsTipoSalario").Value
                End If
                If IsDBNull(mvarDset.Fields("cadDenominacao").Value) Then
                    mvinDenominacao = ""
                Else
                    mvinDenominacao = mvarDset.Fields("cadDenominacao").Value
                End If
            Case 3
                If IsDBNull(mvarDset.Fields("tttTipoSituacao").Value) Then
                    mvinCodigo = ""
                Else
                    mvinCodigo = mvarDset.Fields("tttTipoSituacao").Value
                End If
                ' The type 3 query returns no description column, so the text is looked up from
                ' the code under the "SITUACAO" key.
                mvinDenominacao = oModObj.CR_fGetDescrCarac("SITUACAO", mvinCodigo)
        End Select

        ' Set only after every field is read; an error partway through jumps to Trata_Erro and
        ' leaves Retorno at 2.
        mvarRetorno = 0

        Exit Sub

Trata_Erro:
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
        mvarRetorno = 2

    End Sub
    ''' <summary>
    ''' Deletes the link pVinc from the pTipo table for the current company and payroll type;
    ''' VCodigo is neither used nor cleared.
    ''' </summary>
    Public Sub Exclui(ByVal pTipo As Short, ByVal pVinc As String)
        Dim sSql As String

        sSql = ""
        On Error GoTo Trata_Erro

        Select Case pTipo
            Case 0
                sSql = "DELETE FROM TIPOFOLHA_TIPOPESSOA"
                sSql = sSql & " WHERE ttpCodEmpresa='" & fSqlTexto(mttpCodEmpresa) & "'"
                sSql = sSql & " AND ttpTipoFolha='" & fSqlTexto(mttpTipoFolha) & "'"
                sSql = sSql & " AND ttpTipoPessoa='" & fSqlTexto(pVinc) & "'"
            Case 1
                sSql = "DELETE FROM TIPOFOLHA_CODRECEB"
                sSql = sSql & " WHERE ttcCodEmpresa='" & fSqlTexto(mttpCodEmpresa) & "'"
                sSql = sSql & " AND ttcTipoFolha='" & fSqlTexto(mttpTipoFolha) & "'"
                sSql = sSql & " AND ttcCodRecebimento='" & fSqlTexto(pVinc) & "'"
            Case 2
                sSql = "DELETE FROM TIPOFOLHA_TIPOSALARIO"
                sSql = sSql & " WHERE ttsCodEmpresa='" & fSqlTexto(mttpCodEmpresa) & "'"
                sSql = sSql & " AND ttsTipoFolha='" & fSqlTexto(mttpTipoFolha) & "'"
                sSql = sSql & " AND ttsTipoSalario='" & fSqlTexto(pVinc) & "'"
            Case 3
                sSql = "DELETE FROM TIPOFOLHA_SITUACAO"
                sSql = sSql & " WHERE tttCodEmpresa='" & fSqlTexto(mttpCodEmpresa) & "'"
                sSql = sSql & " AND tttTipoFolha='" & fSqlTexto(mttpTipoFolha) & "'"
                sSql = sSql & " AND tttTipoSituacao='" & fSqlTexto(pVinc) & "'"
        End Select

        ' A DELETE that matches no row raises no error here, so removing a link that does not
        ' exist still ends with Retorno 0.
        mvarCn.Execute(sSql, , -1)

        mvarRetorno = 0

        Exit Sub

Trata_Erro:
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
        mvarRetorno = 2

    End Sub

    ''' <summary>
    ''' Moves the cursor from MontaSet to the next row; pTipo must be the one given to MontaSet,
    ''' since sMoveDados chooses columns by it.
    ''' </summary>
    Public Sub LeProximo(ByVal pTipo As Short)

        On Error Resume Next

        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        mvarDset.MoveNext()
        ' Retorno 1 past the last row is the signal that lets a caller end its reading loop.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        Else
            sMoveDados(pTipo)
        End If


    End Sub

    Private Sub Class_Initialize_VB6()

    End Sub

    ''' <summary>
    ''' Starts with no connection or cursor and empty strings, so queries run before the properties
    ''' are set filter on empty values.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        mvarCn = Nothing
        mvarDset = Nothing

        mttpCodEmpresa = ""
        mttpTipoFolha = ""
        mvinCodigo = ""
        mvinDenominacao = ""
        Class_Initialize_VB6()
    End Sub
    ''' <summary>
    ''' Closes only the cursor, ignoring errors; mvarCn is left open for the caller who set BD.
    ''' </summary>
    Private Sub Class_Terminate_VB6()

        On Error Resume Next

        If Not mvarDset Is Nothing Then mvarDset.Close()
        mvarDset = Nothing

    End Sub

#Region "IDisposable Support"
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is not used; both paths run the same cleanup.
        Class_Terminate_VB6()
    End Sub

    Public Sub Dispose() Implements System.IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
