' Stand-in for the maker's help library CR77LibHHelp. Help is not rebuilt: CR_s77ObtemAjuda opens
' the help file when it exists, and otherwise says that no help file is present.
Option Strict Off
Option Explicit On

Imports System.IO

Namespace Global.CR77LibHHelp

    Public Module CR77LibHHelpGlobais

        ''' <summary>Opens help file pArquivo with the system's viewer, or says that it is missing.</summary>
        Public Sub CR_s77ObtemAjuda(ByVal pArquivo As String)
            Dim sArq As String = Trim(pArquivo & "")
            If sArq = "" OrElse Not File.Exists(sArq) Then
                CR77Lib.CR_fMsgBoxCR("Não há arquivo de ajuda instalado" & If(sArq = "", ".", ": " & sArq), MsgBoxStyle.Information, "Ajuda")
                Exit Sub
            End If
            Try
                System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo(sArq) With {.UseShellExecute = True})
            Catch ex As Exception
                CR77Lib.CR_fMsgBoxCR("Não foi possível abrir o arquivo de ajuda " & sArq & ":" & vbNewLine & ex.Message, MsgBoxStyle.Information, "Ajuda")
            End Try
        End Sub

    End Module

End Namespace
