Option Strict Off
Option Explicit On

Imports VBLibrary

''' <summary>
''' Summary of a collective run, opened modal when the run logged occurrences. F_REM.F_iTipoResumo
''' says which: 2 the collective termination selection (log RSCnnnnn.LOG) and 3 the collective
''' vacation schedule (PRFnnnnn.LOG), both written per station (nnnnn) in the temporary folder.
''' </summary>
Friend Class f76Resumo
    Inherits VBLibrary.VB6Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Only the "SAI" key is handled here; any other toolbar key is ignored.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
        End Select
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Dim sPrefixo As String
        Dim sArquivo As String
        ' Starts at -1 so the error handler can tell whether a file number has been taken and must
        ' be closed.
        Dim iArq As Integer = -1
        ' Collects every line so the text box is assigned once, after the whole log has been read.
        Dim sb As New System.Text.StringBuilder

        setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        CR_s76CenterForm(Me)
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000000")

        ' Errors raised in the window setup above happen before this handler is set, so they do
        ' not reach TrataErro.
        On Error GoTo TrataErro

        Select Case F_REM.F_iTipoResumo
            Case 2
                sPrefixo = "RSC"
                Label15.Caption = "Rescisões Coletivas"
                Me.Caption = "Resumo - Programação Coletiva de Rescisões"
            Case 3
                sPrefixo = "PRF"
                Label15.Caption = "Férias em Massa"
                Me.Caption = "Resumo - Programação de Férias em Massa"
            ' For any other summary type, a fixed message is shown and no file is opened.
            Case Else
                txResumo.Text = "Não há resumo para o processamento."
                Exit Sub
        End Select

        ' Same name the run gave its log: station 7 -> RSC00007.LOG
        sArquivo = HSIS.DiretorioTemp & sPrefixo & VB6Methods.Format6(HSIS.NroEstacao, "0000#", 0, 0) & ".LOG"
        ' A missing log is shown in the text box rather than raised as an error, and the captions
        ' already set stay in place.
        If Not System.IO.File.Exists(sArquivo) Then
            txResumo.Text = "Arquivo de ocorrências não encontrado: " & sArquivo
            Exit Sub
        End If

        iArq = VB6FileMethods.FreeFile6(0)
        VB6FileMethods.FileOpen6(iArq, sArquivo, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        ' EOF6 is checked before each read, so an empty log leaves the text box empty.
        Do While Not VB6FileMethods.EOF6(iArq)
            sb.AppendLine(VB6FileMethods.FileLineInput6(iArq))
        Loop
        VB6FileMethods.FileClose6(iArq)
        txResumo.Text = sb.ToString()
        Exit Sub

TrataErro:
        ' Closes the file only when a file number was obtained, so an error during reading still
        ' releases it.
        If iArq <> -1 Then VB6FileMethods.FileClose6(iArq)
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Resumo")
    End Sub

End Class
