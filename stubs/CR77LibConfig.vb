' Stand-in for the maker's configuration library CR77LibConfig: CR_f77BuscaConfiguracao reads
' Lantalia.ini beside the exe into CR77LibLogin.HSIS and CR77Lib.CR_oRegConexao, and oCmdDialog
' is the program's common file dialog (VBLibrary's VB6CommonDialog).
' Lantalia.ini: [Conexao] FonteDados, Servidor, Porta, BancoDados, Usuario, Senha, ClasseBD;
' [Relatorios] Pasta (reports folder, relative to the exe folder); optional [Sistema] CustomID,
' DiretorioTemp, GeraTrilha (0/1), TipoPessoaPadrao.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports System.IO

Namespace Global.CR77LibConfig

    Public Module CR77LibConfigGlobais

        ''' <summary>The common file dialog (VB6 protocol: FileName, Filter, InitDir, CancelError, Action = 1 open / 2 save).</summary>
        Public oCmdDialog As New VBLibrary.VB6CommonDialog

        ''' <summary>oCmdDialog.Action value that shows the Save As dialog (1 shows Open).</summary>
        Public Const DLG_FILE_SAVE As Integer = 2

        ''' <summary>Name of the settings file, in the exe's folder.</summary>
        Public Const CR_ARQUIVO_INI As String = "Lantalia.ini"

        ''' <summary>
        ''' Reads Lantalia.ini into the session and the connection record. False, after a
        ''' message, when the file is missing or lacks a setting the connection needs.
        ''' </summary>
        Public Function CR_f77BuscaConfiguracao() As Boolean
            Dim sPastaExe As String = AppDomain.CurrentDomain.BaseDirectory
            Dim sArquivo As String = Path.Combine(sPastaExe, CR_ARQUIVO_INI)
            If Not File.Exists(sArquivo) Then
                CR77Lib.CR_fMsgBoxCR("Arquivo de configuração não encontrado:" & vbNewLine & sArquivo, MsgBoxStyle.Critical, "Configuração")
                Return False
            End If

            Dim ini As Dictionary(Of String, String)
            Try
                ini = fLeIni(sArquivo)
            Catch ex As Exception
                CR77Lib.CR_fMsgBoxCR("Não foi possível ler " & sArquivo & ":" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Configuração")
                Return False
            End Try

            Dim sFonte As String = fValor(ini, "Conexao", "FonteDados")
            Dim sServidor As String = fValor(ini, "Conexao", "Servidor")
            Dim sPorta As String = fValor(ini, "Conexao", "Porta")
            Dim sBanco As String = fValor(ini, "Conexao", "BancoDados")
            Dim sUsuario As String = fValor(ini, "Conexao", "Usuario")
            Dim sSenha As String = fValor(ini, "Conexao", "Senha")
            Dim sClasse As String = fValor(ini, "Conexao", "ClasseBD")

            Dim faltam As New List(Of String)
            If sServidor = "" Then faltam.Add("Servidor")
            If sBanco = "" Then faltam.Add("BancoDados")
            If sUsuario = "" Then faltam.Add("Usuario")
            If sClasse = "" OrElse Not IsNumeric(sClasse) Then faltam.Add("ClasseBD")
            If sPorta <> "" AndAlso Not IsNumeric(sPorta) Then faltam.Add("Porta")
            If faltam.Count > 0 Then
                CR77Lib.CR_fMsgBoxCR("Configuração incompleta em " & sArquivo & " (seção [Conexao]): " & String.Join(", ", faltam.ToArray()) & ".", MsgBoxStyle.Critical, "Configuração")
                Return False
            End If
            Dim iPorta As Integer = If(sPorta = "", 3306, CInt(sPorta))

            Dim sPasta As String = fValor(ini, "Relatorios", "Pasta")
            If sPasta = "" Then sPasta = "."
            If Not Path.IsPathRooted(sPasta) Then sPasta = Path.GetFullPath(Path.Combine(sPastaExe, sPasta))

            With CR77Lib.CR_oRegConexao
                .FonteDados = If(sFonte <> "", sFonte, sServidor)
                .Servidor = sServidor
                .Porta = iPorta
                .BancoDados = sBanco
                .UserID = sUsuario
                .UserPWD = sSenha
                .ClasseBD = CShort(sClasse)
                .PastaRelatorios = sPasta
            End With

            With CR77LibLogin.HSIS
                .BDClasse = CShort(sClasse)
                .BDCnxString = "Server=" & sServidor & ";Port=" & iPorta & ";Database=" & sBanco & ";User ID=" & sUsuario & ";Password=" & sSenha & ";Convert Zero Datetime=True;Allow Zero Datetime=False"
                .CustomID = fValor(ini, "Sistema", "CustomID")
                .TipoPessoaPadrao = fValor(ini, "Sistema", "TipoPessoaPadrao")
                Dim sTrilha As String = fValor(ini, "Sistema", "GeraTrilha")
                .GeraTrilha = (sTrilha = "" OrElse Val(sTrilha) <> 0)
                .DiretorioRoot = fComBarra(sPastaExe)
                Dim sTemp As String = fValor(ini, "Sistema", "DiretorioTemp")
                If sTemp = "" Then
                    sTemp = Path.GetTempPath()
                ElseIf Not Path.IsPathRooted(sTemp) Then
                    sTemp = Path.GetFullPath(Path.Combine(sPastaExe, sTemp))
                End If
                .DiretorioTemp = fComBarra(sTemp)
                Dim sRaiz As String = Path.GetPathRoot(sPastaExe)
                .Drive = If(sRaiz.Length >= 2 AndAlso sRaiz(1) = ":"c, sRaiz.Substring(0, 1), "")
                If .NomeEstacao = "" Then .NomeEstacao = Environment.MachineName
            End With
            Return True
        End Function

        Private Function fComBarra(ByVal p As String) As String
            If p.EndsWith(Path.DirectorySeparatorChar.ToString()) OrElse p.EndsWith(Path.AltDirectorySeparatorChar.ToString()) Then Return p
            Return p & Path.DirectorySeparatorChar
        End Function

        Private Function fValor(ByVal ini As Dictionary(Of String, String), ByVal pSecao As String, ByVal pChave As String) As String
            Dim v As String = Nothing
            If ini.TryGetValue(pSecao & "|" & pChave, v) Then Return v
            Return ""
        End Function

        ' Reads "[section]" and "key=value" lines; ';' and '#' start comments; names ignore case.
        Private Function fLeIni(ByVal pArquivo As String) As Dictionary(Of String, String)
            Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim sSecao As String = ""
            For Each sLinha As String In File.ReadAllLines(pArquivo)
                Dim s As String = sLinha.Trim()
                If s = "" OrElse s.StartsWith(";") OrElse s.StartsWith("#") Then Continue For
                If s.StartsWith("[") AndAlso s.EndsWith("]") Then
                    sSecao = s.Substring(1, s.Length - 2).Trim()
                    Continue For
                End If
                Dim p As Integer = s.IndexOf("="c)
                If p <= 0 Then Continue For
                d(sSecao & "|" & s.Substring(0, p).Trim()) = s.Substring(p + 1).Trim()
            Next
            Return d
        End Function

    End Module

End Namespace
