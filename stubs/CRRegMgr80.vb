' Stand-in for the maker's registry manager CRRegMgr80: the class CRRegistro (the type of
' CR77Lib.oRegistry), which reads and writes values under
' <hive>\<CR_PermanentKey>\<CR_SubKey>\<section> through Microsoft.Win32.Registry (kept in files
' under Mono), and the enums of hives and of the user's access restriction (none, by company, by
' branch, by department: the scale oSegMgr.CR_TipoRestricao answers in).
Option Strict Off
Option Explicit On

Imports Microsoft.Win32

Namespace Global.CRRegMgr80

    Public Enum crEnumTipoHKEY
        crHKCU = &H80000001
        crHKEY_CURRENT_USER = &H80000001
        HKEY_LOCAL_MACHINE = &H80000002
        crHKEY_LOCAL_MACHINE = &H80000002
        crkHKEY_LOCAL_MACHINE = &H80000002
    End Enum

    Public Enum crEnumTipoRestricao
        crTrNenhuma = 0
        crTrEmpresa = 1
        crTrFilial = 2
        crTrLotacao = 3
    End Enum

    Public Class CRRegistro

        Public Property CR_HKEY() As Integer = crEnumTipoHKEY.crHKEY_CURRENT_USER
        Public Property CR_PermanentKey() As String = ""
        Public Property CR_SubKey() As String = ""

        ''' <summary>Writes pValor as value pNome of section pSecao; 0 when written, else the error number.</summary>
        Public Function CR_GravaValor(ByVal pSecao As String, ByVal pNome As String, ByVal pValor As String) As Short
            Try
                Using k As RegistryKey = fRaiz().CreateSubKey(fCaminho(pSecao))
                    k.SetValue(pNome, If(pValor, ""))
                End Using
                Return 0
            Catch ex As Exception
                System.Diagnostics.Trace.WriteLine("CR_GravaValor " & fCaminho(pSecao) & "\" & pNome & ": " & ex.Message)
                Return CShort(If(TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is Security.SecurityException, 5, 1))
            End Try
        End Function

        ''' <summary>Reads value pNome of section pSecao; "" when it is not there.</summary>
        Public Function CR_LeValor(ByVal pSecao As String, ByVal pNome As String) As String
            Try
                Using k As RegistryKey = fRaiz().OpenSubKey(fCaminho(pSecao), False)
                    If k Is Nothing Then Return ""
                    Dim v As Object = k.GetValue(pNome)
                    Return If(v Is Nothing, "", CStr(v))
                End Using
            Catch ex As Exception
                System.Diagnostics.Trace.WriteLine("CR_LeValor " & fCaminho(pSecao) & "\" & pNome & ": " & ex.Message)
                Return ""
            End Try
        End Function

        Private Function fRaiz() As RegistryKey
            Select Case CR_HKEY
                Case crEnumTipoHKEY.crHKEY_LOCAL_MACHINE
                    Return Registry.LocalMachine
                Case &H80000000
                    Return Registry.ClassesRoot
                Case &H80000003
                    Return Registry.Users
                Case Else
                    Return Registry.CurrentUser
            End Select
        End Function

        Private Function fCaminho(ByVal pSecao As String) As String
            Dim partes As New System.Collections.Generic.List(Of String)
            For Each p As String In New String() {CR_PermanentKey, CR_SubKey, pSecao}
                If Trim(p & "") <> "" Then partes.Add(Trim(p).Trim("\"c))
            Next
            Return String.Join("\", partes.ToArray())
        End Function

    End Class

End Namespace
