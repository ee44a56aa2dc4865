' Stand-in for the maker's Windows-API helpers CR77LibWAPI: CR_f76Executando tells whether a
' window with the given title is open, among this program's forms or the main windows of the
' machine's processes (Win32 FindWindow in the original; here through .NET, which also works
' under Mono, where other programs' window titles may be unknown).
Option Strict Off
Option Explicit On

Imports System.Diagnostics
Imports System.Windows.Forms

Namespace Global.CR77LibWAPI

    Public Module CR77LibWAPIGlobais

        ''' <summary>True when a window titled pTitulo (case ignored) is open.</summary>
        Public Function CR_f76Executando(ByVal pTitulo As String) As Boolean
            Dim sTitulo As String = Trim(pTitulo & "")
            If sTitulo = "" Then Return False
            For Each f As Form In Application.OpenForms
                If String.Equals(Trim(f.Text), sTitulo, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            For Each p As Process In Process.GetProcesses()
                Try
                    If String.Equals(Trim(p.MainWindowTitle), sTitulo, StringComparison.OrdinalIgnoreCase) Then Return True
                Catch ex As Exception
                    ' A process that ended or cannot be read is not the one sought.
                Finally
                    p.Dispose()
                End Try
            Next
            Return False
        End Function

    End Module

End Namespace
