' Stand-in for Microsoft ActiveX Data Objects (ADODB), which the program uses through COM.
' It keeps the ADO object model that the code calls (Connection, Recordset, Command, Parameter
' and their enums) and does the work over MariaDB with the MySqlConnector package: Execute gives
' a forward-only, read-only Recordset whose Fields are read by name, without regard to case.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports MySqlConnector

Namespace ADODB

    Public Enum CursorTypeEnum
        adOpenUnspecified = -1
        adOpenForwardOnly = 0
        adOpenKeyset = 1
        adOpenDynamic = 2
        adOpenStatic = 3
    End Enum

    Public Enum LockTypeEnum
        adLockUnspecified = -1
        adLockReadOnly = 1
        adLockPessimistic = 2
        adLockOptimistic = 3
        adLockBatchOptimistic = 4
    End Enum

    Public Enum CommandTypeEnum
        adCmdUnspecified = -1
        adCmdText = 1
        adCmdTable = 2
        adCmdStoredProc = 4
        adCmdUnknown = 8
    End Enum

    Public Enum ExecuteOptionEnum
        adOptionUnspecified = -1
        adExecuteNoRecords = 128
    End Enum

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Enum DataTypeEnum
        adSmallInt = 2
        adInteger = 3
        adDouble = 5
        adBigInt = 20
        adNumeric = 131
        adDBTimeStamp = 135
        adVarChar = 200
        adVarWChar = 202
    End Enum

    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum

    ''' <summary>The error a failing ADO call raises; HResult is the number that Err.Number shows.</summary>
    Public Class AdoException
        Inherits System.Runtime.InteropServices.COMException
        Public Sub New(message As String, hresult As Integer, inner As Exception)
            MyBase.New(message, hresult)
        End Sub
        ' Maps a server error to the ADO number the program tests: a missing table or view
        ' (MariaDB 1051, 1146, 4092) is adErrObjectNotFound's 0x80040E37; the rest 0x80004005.
        Friend Shared Function FromServer(ex As MySqlException) As AdoException
            Dim n As Integer = ex.Number
            Dim hr As Integer = &H80004005
            If n = 1051 OrElse n = 1146 OrElse n = 4092 Then hr = &H80040E37
            Return New AdoException(ex.Message, hr, ex)
        End Function
    End Class

    Public Class Connection
        Private mCn As MySqlConnection
        Private mTrans As MySqlTransaction
        Public Property ConnectionString As String = ""
        Public Property CommandTimeout As Integer = 0

        ''' <summary>
        ''' UserID, Password and Options are ignored here, and only ConnectionString reaches
        ''' MySqlConnection. ADO's Connection.Open passes UserID and Password on to the provider.
        ''' </summary>
        Public Sub Open(Optional ConnectionString As String = "", Optional UserID As String = "", Optional Password As String = "", Optional Options As Integer = -1)
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            Try
                mCn = New MySqlConnection(Me.ConnectionString)
                mCn.Open()
            Catch ex As MySqlException
                mCn = Nothing
                Throw AdoException.FromServer(ex)
            End Try
        End Sub

        Public ReadOnly Property State As Integer
            Get
                If mCn IsNot Nothing AndAlso mCn.State = System.Data.ConnectionState.Open Then Return ObjectStateEnum.adStateOpen
                Return ObjectStateEnum.adStateClosed
            End Get
        End Property

        Public Sub Close()
            If mCn IsNot Nothing Then mCn.Close()
            mCn = Nothing
            mTrans = Nothing
        End Sub

        Friend Function NewCommand(sql As String) As MySqlCommand
            If mCn Is Nothing Then Throw New AdoException("A conexão não está aberta.", &H800A0E78, Nothing)
            Dim cmd As New MySqlCommand(sql, mCn, mTrans)
            cmd.CommandTimeout = CommandTimeout
            Return cmd
        End Function

        ''' <summary>Runs the SQL; a statement that returns rows gives an open Recordset on its first row.</summary>
        Public Function Execute(CommandText As String, Optional ByRef RecordsAffected As Object = Nothing, Optional Options As Integer = -1) As Recordset
            Return Recordset.Run(NewCommand(CommandText), RecordsAffected)
        End Function

        Public Function BeginTrans() As Integer
            If mCn Is Nothing Then Throw New AdoException("A conexão não está aberta.", &H800A0E78, Nothing)
            mTrans = mCn.BeginTransaction()
            Return 1
        End Function

        Public Sub CommitTrans()
            If mTrans IsNot Nothing Then mTrans.Commit()
            mTrans = Nothing
        End Sub

        Public Sub RollbackTrans()
            If mTrans IsNot Nothing Then mTrans.Rollback()
            mTrans = Nothing
        End Sub
    End Class

    Public Class ConnectionClass
        Inherits Connection
    End Class

    Public Class Field
        Private ReadOnly mValue As Object
        Public ReadOnly Property Name As String
        ''' <summary>The column's type as ADO names it (text and other columns read as adVarChar).</summary>
        Public ReadOnly Property Type As DataTypeEnum
        Friend Sub New(name As String, value As Object, tipo As System.Type)
            Me.Name = name
            mValue = value
            Select Case System.Type.GetTypeCode(tipo)
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16 : Me.Type = DataTypeEnum.adSmallInt
                Case TypeCode.Int32, TypeCode.UInt32 : Me.Type = DataTypeEnum.adInteger
                Case TypeCode.Int64, TypeCode.UInt64 : Me.Type = DataTypeEnum.adBigInt
                Case TypeCode.Single, TypeCode.Double : Me.Type = DataTypeEnum.adDouble
                Case TypeCode.Decimal : Me.Type = DataTypeEnum.adNumeric
                Case TypeCode.DateTime : Me.Type = DataTypeEnum.adDBTimeStamp
                Case Else : Me.Type = DataTypeEnum.adVarChar
            End Select
        End Sub
        ''' <summary>The column's value; a NULL is DBNull.Value.</summary>
        Public ReadOnly Property Value As Object
            Get
                Return mValue
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return If(IsDBNull(mValue), "", CStr(mValue))
        End Function
    End Class

    Public Class Fields
        Private ReadOnly mRs As Recordset
        Friend Sub New(rs As Recordset)
            mRs = rs
        End Sub
        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                Return mRs.GetField(Index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return mRs.ColumnCount
            End Get
        End Property
    End Class

    ''' <summary>A forward-only, read-only set of rows, read whole when it is opened.</summary>
    Public Class Recordset
        Private mNames As New List(Of String)
        Private mTipos As New List(Of System.Type)
        Private mIndex As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        Private mRows As New List(Of Object())
        Private mPos As Integer
        Private mOpen As Boolean
        Public Property MaxRecords As Integer = 0

        Friend Shared Function Run(cmd As MySqlCommand, ByRef RecordsAffected As Object, Optional maxRecords As Integer = 0) As Recordset
            Dim rs As New Recordset
            Try
                Using rd = cmd.ExecuteReader()
                    If rd.FieldCount > 0 Then
                        For i As Integer = 0 To rd.FieldCount - 1
                            rs.mNames.Add(rd.GetName(i))
                            rs.mTipos.Add(rd.GetFieldType(i))
                            If Not rs.mIndex.ContainsKey(rd.GetName(i)) Then rs.mIndex.Add(rd.GetName(i), i)
                        Next
                        Do While rd.Read()
                            Dim row(rd.FieldCount - 1) As Object
                            rd.GetValues(row)
                            rs.mRows.Add(row)
                            If maxRecords > 0 AndAlso rs.mRows.Count >= maxRecords Then Exit Do
                        Loop
                        rs.mOpen = True
                    End If
                    RecordsAffected = rd.RecordsAffected
                End Using
            Catch ex As MySqlException
                Throw AdoException.FromServer(ex)
            End Try
            Return rs
        End Function

        ''' <summary>Opens the rows of Source on ActiveConnection, at most MaxRecords of them when it is set.</summary>
        Public Sub Open(Source As Object, ActiveConnection As Object, Optional CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified, Optional Options As Integer = -1)
            ' CursorType, LockType and Options are ignored, and every set opened this way is
            ' forward-only and read-only. ActiveConnection must be a Connection object. ADO also
            ' accepts a connection string here, but in this stub the CType of a string fails.
            Dim rs = Run(CType(ActiveConnection, Connection).NewCommand(CStr(Source)), Nothing, MaxRecords)
            mNames = rs.mNames : mTipos = rs.mTipos : mIndex = rs.mIndex : mRows = rs.mRows
            mPos = 0 : mOpen = True
        End Sub

        Public ReadOnly Property EOF As Boolean
            Get
                If Not mOpen Then Throw New AdoException("O objeto está fechado.", &H800A0E78, Nothing)
                Return mPos >= mRows.Count
            End Get
        End Property

        Public Sub MoveNext()
            If EOF Then Throw New AdoException("Não há registro atual.", &H800A0BCD, Nothing)
            mPos += 1
        End Sub

        Public Sub Close()
            If Not mOpen Then Throw New AdoException("O objeto está fechado.", &H800A0E78, Nothing)
            mOpen = False
        End Sub

        Public ReadOnly Property State As Integer
            Get
                Return If(mOpen, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property

        Public ReadOnly Property Fields As Fields
            Get
                Return New Fields(Me)
            End Get
        End Property

        ''' <summary>rs("name") and rs!name read a field as Fields does.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                Return GetField(Index)
            End Get
        End Property

        Friend ReadOnly Property ColumnCount As Integer
            Get
                Return mNames.Count
            End Get
        End Property

        Friend Function GetField(Index As Object) As Field
            Dim i As Integer
            If TypeOf Index Is String Then
                If Not mIndex.TryGetValue(CStr(Index), i) Then
                    Throw New AdoException("O item não pode ser encontrado na coleção: " & CStr(Index), &H800A0CC1, Nothing)
                End If
            Else
                ' A number outside the column range fails with the .NET list index error, not with
                ' an AdoException. ADO raises its item-not-found error for a bad ordinal as it
                ' does for a bad name.
                i = CInt(Index)
            End If
            If EOF Then Throw New AdoException("Não há registro atual.", &H800A0BCD, Nothing)
            Return New Field(mNames(i), mRows(mPos)(i), mTipos(i))
        End Function
    End Class

    Public Class RecordsetClass
        Inherits Recordset
    End Class

    Public Class Parameter
        Public Property Name As String
        Public Property Type As DataTypeEnum
        Public Property Direction As ParameterDirectionEnum
        Public Property Size As Integer
        Public Property Value As Object
    End Class

    Public Class Parameters
        Inherits List(Of Parameter)
        Public Sub Append(p As Parameter)
            Add(p)
        End Sub
    End Class

    ''' <summary>A statement with positional ? markers, filled from Parameters in order.</summary>
    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandText As String = ""
        ''' <summary>
        ''' CommandType is never read, and Execute always runs CommandText as plain SQL. ADO treats
        ''' adCmdStoredProc and adCmdTable differently.
        ''' </summary>
        Public Property CommandType As CommandTypeEnum = CommandTypeEnum.adCmdText
        Public ReadOnly Property Parameters As New Parameters

        Public Function CreateParameter(Optional Name As String = "", Optional Type As DataTypeEnum = DataTypeEnum.adVarChar, Optional Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, Optional Size As Integer = 0, Optional Value As Object = Nothing) As Parameter
            Return New Parameter With {.Name = Name, .Type = Type, .Direction = Direction, .Size = Size, .Value = Value}
        End Function

        Public Function Execute(Optional ByRef RecordsAffected As Object = Nothing) As Recordset
            Dim cmd = ActiveConnection.NewCommand(CommandText)
            For Each p In Parameters
                ' Only each parameter's Value is bound, by position, and Name, Type, Size and
                ' Direction are ignored. ADO passes Type and Size to the provider, so a value
                ' longer than Size is not checked here.
                cmd.Parameters.Add(New MySqlParameter With {.Value = If(p.Value Is Nothing, DBNull.Value, p.Value)})
            Next
            Return Recordset.Run(cmd, RecordsAffected)
        End Function
    End Class

End Namespace
