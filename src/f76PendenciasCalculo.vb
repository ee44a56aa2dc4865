Partial Class f76PendenciasCalculo

    Private Sub cmdCancela_Click() Handles cmdCancela.Click
        ' The result is set before Unload6 so it is already in place when QueryUnload runs and the
        ' form closes.
        F_iRetPendencia = 0

        VBLibrary.VB6Methods.Unload6(Me)
    End Sub

    Private Sub cmdContinua_Click() Handles cmdContinua.Click
        ' 1 means continue; 0 means cancel.
        F_iRetPendencia = 1

        VBLibrary.VB6Methods.Unload6(Me)
    End Sub

    Private Sub Form_Load() Handles Me.Load
        ' Help context and centering are applied before showing, and lblCompet is then blanked on
        ' every load.
        CR77Lib.setaHelpContextID(Me)
        CR77LibView.CR_s76CenterForm(Me)

        lblCompet.Caption = ""
    End Sub

    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles Me.QueryUnload
        ' Mode 1 is an unload from code, as both buttons do; any other close records cancel
        ' without overwriting their choice.
        If UnloadMode <> 1 Then
            F_iRetPendencia = 0
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        ' Errors raised while unloading are ignored, and the handler does nothing else.
        On Error Resume Next
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub
End Class
