' Declares the MDI form's toolbar, status-bar, image-list and tray-icon objects as public
' WithEvents fields, so the class's methods can handle their events through Handles clauses and
' other code can reach them directly.
Partial Friend Class MDILantalia
    Inherits VBLibrary.VB6MdiForm

    Public WithEvents Toolbar_Button11 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button12 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Despite its button-style name, this field is a ToolStripSeparator, so code that treats every
    ''' Toolbar_Button field as a ToolStripButton must skip it.
    ''' </summary>
    Public WithEvents Toolbar_Button13 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Toolbar_Button14 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button15 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button16 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button17 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button18 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button19 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button20 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The numbering jumps from 20 to 99, so a loop over consecutive button numbers would not reach
    ''' this field.
    ''' </summary>
    Public WithEvents Toolbar_Button99 As System.Windows.Forms.ToolStripButton
    Public WithEvents ImageList1_Control As System.Windows.Forms.ImageList
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' The panel numbers skip 3 and 7.
    ''' </summary>
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel4 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel5 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel6 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel8 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' NotifyIcon is a component, not a control, so it appears in the notification area rather than
    ''' on the form.
    ''' </summary>
    Public WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
End Class
