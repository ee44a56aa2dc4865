Partial Class MDILantalia
    Inherits VBLibrary.VB6MdiForm

    Public WithEvents mnuPagOpcFol_001 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuPagOpcLicP_001 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuPagOpc_008 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuOpcoes As VBLibrary.VB6Menu
    Public WithEvents mnuRelat As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_014 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuRelatOpc_017 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuRelatOpc_019 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuRelatOpc_021 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuRelatOpc_024 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuCustom As VBLibrary.VB6Menu
    Public WithEvents mnuAjuda As VBLibrary.VB6Menu
    Public WithEvents mnuAjuOpc_001 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Toolbar_Control As System.Windows.Forms.ToolStrip
    Public WithEvents Toolbar_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button2 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Toolbar_Button4 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button6 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button7 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Toolbar_Button8 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button9 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button10 As System.Windows.Forms.ToolStripButton

End Class
