' Stand-in for the maker's rules editor LDRMgr80.exe ("Gerenciador de Regras V.8.0"), which
' Cadastros > Regras (and the toolbar button LDR) starts as BIN\LDRMgr80.exe with
' "\DSN \station \user \level \company". The editor is not rebuilt: this program shows what it was
' asked for (data source, station, user, level, company) and the calculation rules of the
' database (REM_REGRA), records the call in LDRMgr80.log beside it, and ends when the window is
' closed. With the environment variable LANTALIA_SEM_JANELA=1 (tests) it shows no window.
Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.Drawing
Imports System.Windows.Forms

Module Principal

    Private Const TITULO As String = "Gerenciador de Regras V.8.0"

    Function Main(ByVal args() As String) As Integer
        Dim arg As ArgumentosLantalia = LeArgumentos(args, "")
        Dim linhas As New List(Of String)
        linhas.Add("Solicitado por Lantalia: fonte de dados '" & arg.FonteDados & "', estação " & arg.NroEstacao &
                   ", usuário '" & arg.UserID & "', nível " & arg.UsrNivel & ", empresa '" & arg.CodEmpresa & "'")
        Dim regras As New List(Of String)
        Dim erro As String = ""
        Try
            Dim cn As ADODB.Connection = AbreConexao()
            Try
                Dim rs As ADODB.Recordset = Comando(cn, "SELECT regCodRegra, regDenominacao, regTipo FROM REM_REGRA ORDER BY regCodRegra").Execute()
                Do While Not rs.EOF
                    regras.Add(Texto(rs.Fields("regCodRegra").Value) & " - " & Texto(rs.Fields("regDenominacao").Value) &
                               If(Inteiro(rs.Fields("regTipo").Value) = 1, " (tipo 1)", ""))
                    rs.MoveNext()
                Loop
                rs.Close()
            Finally
                cn.Close()
            End Try
        Catch ex As Exception
            erro = "Regras não lidas: " & ex.Message
        End Try
        linhas.Add(If(erro <> "", erro, regras.Count & " regra(s) de cálculo cadastrada(s)."))
        linhas.Add("O editor de regras não está disponível nesta instalação (programa substituto): nenhuma regra é alterada.")

        Registra(String.Join(" | ", linhas.ToArray()) & If(regras.Count > 0, " | " & String.Join("; ", regras.ToArray()), ""))

        If Environment.GetEnvironmentVariable("LANTALIA_SEM_JANELA") <> "1" Then
            Application.EnableVisualStyles()
            Application.Run(Janela(linhas, regras))
        End If
        Return If(erro = "", 0, 1)
    End Function

    ''' <summary>The request and the list of rules in a plain window with a close button.</summary>
    Private Function Janela(ByVal linhas As List(Of String), ByVal regras As List(Of String)) As Form
        Dim frm As New Form With {.Text = TITULO, .Size = New Size(640, 480), .StartPosition = FormStartPosition.CenterScreen}
        Dim cabecalho As New Label With {.Dock = DockStyle.Top, .Height = 72, .Text = String.Join(Environment.NewLine, linhas.ToArray()), .Padding = New Padding(6)}
        Dim lista As New ListBox With {.Dock = DockStyle.Fill, .IntegralHeight = False}
        lista.Items.AddRange(regras.ToArray())
        Dim fechar As New Button With {.Text = "Fechar", .Dock = DockStyle.Bottom, .Height = 32}
        AddHandler fechar.Click, Sub(s, e) frm.Close()
        frm.Controls.Add(lista)
        frm.Controls.Add(cabecalho)
        frm.Controls.Add(fechar)
        frm.AcceptButton = fechar
        frm.CancelButton = fechar
        Return frm
    End Function

End Module
