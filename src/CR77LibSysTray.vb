''' <summary>
''' Shows, updates and hides a Windows Forms tray icon with status text and balloon pop-ups.
''' AddIconToTray makes the icon visible and pops a balloon; the update routines change text while
''' leaving visibility alone.
''' </summary>
Module CR77LibSysTray

    Public MDIHdl As Integer

    Public Sub AddIconToTray(ByRef pNotifyIcon As NotifyIcon, pMsg As String)
        pNotifyIcon.Visible = True
        pNotifyIcon.Text = pMsg
        callBalloonTip(pNotifyIcon, "Aviso", pMsg, 1)
    End Sub
    Private Sub callBalloonTip(ByRef pNotifyIcon As NotifyIcon, title As String, text As String, minutes As Short)
        pNotifyIcon.BalloonTipIcon = ToolTipIcon.None
        pNotifyIcon.BalloonTipTitle = title
        pNotifyIcon.BalloonTipText = text
        ' The value is multiplied by 1000, so passing 1 gives a 1000 ms timeout.
        pNotifyIcon.ShowBalloonTip(minutes * 1000) 'Milliseconds
    End Sub
    Public Sub AtuIconOnTray(ByRef pNotifyIcon As NotifyIcon, pMsg As String)
        pNotifyIcon.Text = pMsg
        callBalloonTip(pNotifyIcon, "Aviso de Cálculo", pMsg, 1)
    End Sub
    ''' <summary>
    ''' Sets the balloon title and text without calling ShowBalloonTip, so nothing pops up here.
    ''' </summary>
    Public Sub AtuConteudoOnTray(ByRef pNotifyIcon As NotifyIcon, pMsg As String)
        pNotifyIcon.Text = pMsg
        pNotifyIcon.BalloonTipTitle = "Aviso de Cálculo"
        pNotifyIcon.BalloonTipText = pMsg
    End Sub
    Public Sub DeleteIconFromTray(ByRef pNotifyIcon As NotifyIcon)
        pNotifyIcon.Visible = False
    End Sub
End Module
