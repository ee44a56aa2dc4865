' Stand-in for the maker's library CR77Lib, part 3: its two dialog objects, oProgresso (the
' progress window, a CRProg80.CRProgresso) and oCalend (the date-picking calendar dialog).
Option Strict Off
Option Explicit On

Namespace Global.CR77Lib

    Public Module CR77LibControles
        ''' <summary>The shared progress window.</summary>
        Public oProgresso As New CRProg80.CRProgresso
        ''' <summary>The shared calendar dialog.</summary>
        Public oCalend As New CRCalendario
    End Module

    ''' <summary>The calendar dialog behind oCalend (and the CRDater buttons).</summary>
    Public Class CRCalendario
        ''' <summary>
        ''' Tests choose without a person: given the start date text (dd/mm/yyyy or ""), returns
        ''' the chosen date text, or Nothing to cancel. Nothing (the default) shows the dialog.
        ''' </summary>
        Public Shared Property EscolhaHook As Func(Of String, String)

        ''' <summary>Opens the calendar at the date given (today when it is not a date) and returns the chosen dd/mm/yyyy; on cancel, the text given.</summary>
        Public Function CR_GetData(ByVal Data As Object) As String
            Dim inicial As String = If(Data Is Nothing OrElse IsDBNull(Data), "", CStr(Data)).Trim()
            Dim escolhida As String = Escolhe(inicial)
            Return If(escolhida, inicial)
        End Function

        ''' <summary>The date chosen from inicial, or Nothing when cancelled.</summary>
        Friend Shared Function Escolhe(inicial As String) As String
            Dim hook As Func(Of String, String) = EscolhaHook
            If hook IsNot Nothing Then Return hook(inicial)
            Return CRCldar80.FCalendario.Escolhe(inicial)
        End Function
    End Class

End Namespace
