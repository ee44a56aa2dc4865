Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Text.RegularExpressions

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Gives each test a fresh database lantalia made from db/lantalia.sql.</summary>
Public Module TestDb

    Private mSchema As List(Of String)

    Public ReadOnly Property CnxString As String = "Server=127.0.0.1;Port=3307;User ID=lantalia;Password=lantalia;Convert Zero Datetime=True"

    ''' <summary>The database the tests use: lantalia, as Lantalia.ini names it, unless LANTALIA_TESTDB names another.</summary>
    Public ReadOnly Property Banco As String = If(Environment.GetEnvironmentVariable("LANTALIA_TESTDB"), "lantalia")

    Private Function Schema() As List(Of String)
        If mSchema Is Nothing Then
            Dim text = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "lantalia.sql"))
            text = Regex.Replace(text, "^--.*$", "", RegexOptions.Multiline)
            mSchema = text.Split({";" & vbLf, ";" & vbCrLf}, StringSplitOptions.None).
                Select(Function(s) s.Trim()).Where(Function(s) s <> "").ToList()
        End If
        Return mSchema
    End Function

    ''' <summary>Drops and recreates the database, loads the schema and seed rows, then runs the test's own SQL.</summary>
    Public Sub Recria(ParamArray linhas() As String)
        Dim cn As New ADODB.Connection
        cn.Open(CnxString)
        cn.Execute("DROP DATABASE IF EXISTS " & Banco)
        cn.Execute("CREATE DATABASE " & Banco & " CHARACTER SET utf8mb4")
        cn.Execute("USE " & Banco)
        For Each s In Schema().Concat(linhas)
            cn.Execute(s)
        Next
        cn.Close()
    End Sub

    ''' <summary>Reads one value from the database (the first column of the first row, or Nothing).</summary>
    Public Function Valor(sql As String) As Object
        Dim cn As New ADODB.Connection
        cn.Open(CnxString & ";Database=" & Banco)
        Dim rs = cn.Execute(sql)
        Dim v As Object = Nothing
        If Not rs.EOF Then v = rs.Fields(0).Value
        cn.Close()
        Return v
    End Function
End Module
