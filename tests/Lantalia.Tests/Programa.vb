Option Strict Off
Option Explicit On

Imports CR77LibLogin

''' <summary>
''' The program's start as Main runs it up to the licence check (settings, connection, login),
''' and what follows the check (boot-up, the main window): the licence stand-in always refuses,
''' so tests begin behind it. Messages are recorded and answered from Respostas (default: Yes/OK).
''' </summary>
Public Module Programa

    Public ReadOnly Mensagens As New List(Of String)
    Public ReadOnly Respostas As New Queue(Of MsgBoxResult)

    Private Function Responde(texto As String, estilo As MsgBoxStyle, titulo As String) As MsgBoxResult
        Mensagens.Add(texto)
        If Respostas.Count > 0 Then Return Respostas.Dequeue()
        Select Case estilo And 7
            Case MsgBoxStyle.YesNo, MsgBoxStyle.YesNoCancel : Return MsgBoxResult.Yes
            Case MsgBoxStyle.OkCancel : Return MsgBoxResult.Ok
            Case MsgBoxStyle.RetryCancel : Return MsgBoxResult.Cancel
            Case MsgBoxStyle.AbortRetryIgnore : Return MsgBoxResult.Ignore
        End Select
        Return MsgBoxResult.Ok
    End Function

    ''' <summary>A fresh database with the test's rows; settings, connection and login as Main does them.</summary>
    Public Sub Entra(ParamArray linhas() As String)
        TestDb.Recria(linhas)
        VisualBasic6_Support.EnsureVB6LibraryInitialization()
        Mensagens.Clear()
        Respostas.Clear()
        VBLibrary.VB6Methods.MsgBoxHook = AddressOf Responde
        CRRelMgr80.CRGerenciadorRelatorios.ExibeJanela = False
        HSIS.NroModulo = ModCodigo.[REM]
        HConexLoginAtivo.FonteDados = "LANTALIA"
        HConexLoginAtivo.NroEstacao = 1
        HConexLoginAtivo.UserID = "ADMIN"
        HConexLoginAtivo.UsrNivel = 0
        Assert.True(CR77LibConfig.CR_f77BuscaConfiguracao())
        Assert.True(CR77Lib.CR_f77AbreConexao(0, False, 0, False, "", ""))
        Assert.True(CR77LibLogin.CR_f77Login(False, False, ""))
    End Sub

End Module
