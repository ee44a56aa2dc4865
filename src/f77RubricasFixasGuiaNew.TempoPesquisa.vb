Option Strict Off
Option Explicit On

Imports VBLibrary

Partial Class f77RubricasFixasGuiaNew
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Instante, em milissegundos de GetCurrentTime, em que começou a última pesquisa do grid.
    ''' </summary>
    Dim vgTmpIni As Double

    ''' <summary>
    ''' Milissegundos decorridos desde o início da sessão do Windows (relógio do sistema), usados
    ''' para medir o tempo da pesquisa.
    ''' </summary>
    Private Function GetCurrentTime() As Double
        Return Environment.TickCount And Integer.MaxValue
    End Function

    ''' <summary>
    ''' Mostra a análise do tempo da última pesquisa: segundos, registros lidos e a média por
    ''' segundo.
    ''' </summary>
    Private Sub pAnaliseTempo(ByVal pSegundos As Integer, ByVal pRegistros As Integer)
        Dim sMsg As String

        On Error GoTo Trata_Erro

        sMsg = "Tempo de pesquisa: " & pSegundos & " segundo(s)" & vbCrLf
        sMsg = sMsg & "Registros exibidos: " & pRegistros & vbCrLf
        ' A pesquisa de menos de um segundo conta como um segundo, para não dividir por zero.
        sMsg = sMsg & "Média: " & VB6Methods.Format6(pRegistros / If(pSegundos < 1, 1, pSegundos), "#,##0.00", 0, 0) & " registro(s) por segundo"

        VB6Methods.MsgBox6(sMsg, MsgBoxStyle.Information, "Análise do Tempo de Pesquisa")
        Exit Sub

Trata_Erro:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Análise do Tempo")
    End Sub

End Class
