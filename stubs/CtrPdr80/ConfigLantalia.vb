' Shared by the stand-ins CtrPdr80 and LDRMgr80 (LDRMgr80.vbproj links this file): the command
' line the program passes, the connection settings of Lantalia.ini and a log beside the exe.
Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.IO

Module ConfigLantalia

    ''' <summary>The values Lantalia passes as "\DSN \station \user \level \company".</summary>
    Friend Structure ArgumentosLantalia
        Dim FonteDados As String
        Dim NroEstacao As Integer
        Dim UserID As String
        Dim UsrNivel As String
        Dim CodEmpresa As String
    End Structure

    ''' <summary>
    ''' Reads the arguments from the end: company, level, user, station, then the data source. Each
    ''' starts with a backslash on Windows; Mono's argument parser drops the backslashes and an empty
    ''' data source with them, so counting from the end keeps the order in both cases.
    ''' </summary>
    Friend Function LeArgumentos(ByVal args() As String, ByVal sufixoEmpresa As String) As ArgumentosLantalia
        Dim lista As New List(Of String)
        For Each a As String In args
            lista.Add(a.Trim().TrimStart("\"c).Trim())
        Next
        Dim r As New ArgumentosLantalia With {.FonteDados = "", .UserID = "", .UsrNivel = "", .CodEmpresa = ""}
        Dim n As Integer = lista.Count
        If n >= 1 Then
            r.CodEmpresa = lista(n - 1)
            If sufixoEmpresa <> "" AndAlso r.CodEmpresa.EndsWith(sufixoEmpresa, StringComparison.OrdinalIgnoreCase) Then
                r.CodEmpresa = r.CodEmpresa.Substring(0, r.CodEmpresa.Length - sufixoEmpresa.Length)
            End If
        End If
        If n >= 2 Then r.UsrNivel = lista(n - 2)
        If n >= 3 Then r.UserID = lista(n - 3)
        If n >= 4 Then Integer.TryParse(lista(n - 4), r.NroEstacao)
        If n >= 5 Then r.FonteDados = lista(n - 5)
        Return r
    End Function

    ''' <summary>
    ''' Folder of this exe (the program's BIN folder). Mono started with "...\BIN\X.exe" keeps the
    ''' backslashes in the file name and takes the program's folder as the application base, so the
    ''' folder is taken from the exe's own path.
    ''' </summary>
    Friend Function PastaExe() As String
        Dim exe As String = System.Reflection.Assembly.GetEntryAssembly().Location
        If Path.DirectorySeparatorChar = "/"c Then exe = exe.Replace("\"c, "/"c)
        Return Path.GetDirectoryName(Path.GetFullPath(exe))
    End Function

    ''' <summary>Lantalia.ini of the program: in the parent of BIN, else beside this exe.</summary>
    Friend Function ArquivoIni() As String
        Dim pasta As New DirectoryInfo(PastaExe())
        If pasta.Parent IsNot Nothing Then
            Dim ini As String = Path.Combine(pasta.Parent.FullName, "Lantalia.ini")
            If File.Exists(ini) Then Return ini
        End If
        Return Path.Combine(pasta.FullName, "Lantalia.ini")
    End Function

    ''' <summary>Keys of one section of an INI file (names without regard to case).</summary>
    Friend Function LeSecaoIni(ByVal arquivo As String, ByVal secao As String) As Dictionary(Of String, String)
        Dim valores As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        If Not File.Exists(arquivo) Then Throw New FileNotFoundException("Arquivo de configuração não encontrado: " & arquivo, arquivo)
        Dim atual As String = ""
        For Each linha0 As String In File.ReadAllLines(arquivo)
            Dim linha As String = linha0.Trim()
            If linha = "" OrElse linha.StartsWith(";") OrElse linha.StartsWith("#") Then Continue For
            If linha.StartsWith("[") AndAlso linha.EndsWith("]") Then
                atual = linha.Substring(1, linha.Length - 2).Trim()
            ElseIf String.Equals(atual, secao, StringComparison.OrdinalIgnoreCase) Then
                Dim p As Integer = linha.IndexOf("="c)
                If p > 0 Then valores(linha.Substring(0, p).Trim()) = linha.Substring(p + 1).Trim()
            End If
        Next
        Return valores
    End Function

    ''' <summary>Opens the program's database with the [Conexao] settings of Lantalia.ini.</summary>
    Friend Function AbreConexao() As ADODB.Connection
        Dim c As Dictionary(Of String, String) = LeSecaoIni(ArquivoIni(), "Conexao")
        Dim v = Function(k As String) As String
                    Dim s As String = Nothing
                    Return If(c.TryGetValue(k, s), s, "")
                End Function
        Dim cs As String = "Server=" & v("Servidor") & ";Port=" & If(v("Porta") = "", "3306", v("Porta")) &
                           ";Database=" & v("BancoDados") & ";User ID=" & v("Usuario") & ";Password=" & v("Senha") &
                           ";Convert Zero Datetime=True;Allow Zero Datetime=False"
        Dim cn As New ADODB.Connection
        cn.Open(cs)
        Return cn
    End Function

    ''' <summary>Appends a line to &lt;exe name&gt;.log beside the exe; a log that cannot be written is skipped.</summary>
    Friend Sub Registra(ByVal texto As String)
        Try
            Dim nome As String = Path.GetFileNameWithoutExtension(System.Reflection.Assembly.GetEntryAssembly().Location.Replace("\"c, "/"c))
            File.AppendAllText(Path.Combine(PastaExe(), nome & ".log"), Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & texto & Environment.NewLine)
        Catch ex As IOException
        Catch ex As UnauthorizedAccessException
        End Try
    End Sub

    ''' <summary>A command with ? markers and its values (Integer or String) as parameters.</summary>
    Friend Function Comando(ByVal cn As ADODB.Connection, ByVal sql As String, ByVal ParamArray valores() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command With {.ActiveConnection = cn, .CommandText = sql}
        For Each valor As Object In valores
            If TypeOf valor Is String Then
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, CStr(valor).Length + 1, valor))
            Else
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, valor))
            End If
        Next
        Return cmd
    End Function

    ''' <summary>Text of a field ("" for NULL).</summary>
    Friend Function Texto(ByVal v As Object) As String
        If v Is Nothing OrElse IsDBNull(v) Then Return ""
        Return Convert.ToString(v).Trim()
    End Function

    ''' <summary>Number of a field (0 for NULL or text that is not a number).</summary>
    Friend Function Inteiro(ByVal v As Object) As Integer
        If v Is Nothing OrElse IsDBNull(v) Then Return 0
        Dim r As Integer
        If TypeOf v Is String Then
            Integer.TryParse(CStr(v), r)
            Return r
        End If
        Return Convert.ToInt32(v)
    End Function

End Module
