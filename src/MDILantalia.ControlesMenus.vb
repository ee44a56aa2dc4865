' Declares the MDI parent form's controls and menus as public WithEvents fields, so Handles
' clauses can bind their events, and assigning a new object to one of these fields moves those
' handlers to it.
Imports VBLibrary

Partial Friend Class MDILantalia
    Inherits VBLibrary.VB6MdiForm

#Region " Controls "
    Public WithEvents ImageList1 As VB6ImageList
    Public WithEvents cmdFecha As VB6CommandButton
    Public WithEvents cbEmpresa As VB6ComboBox
    Public WithEvents Label1 As VB6Label
    Public WithEvents stBar As VB6StatusBar
    Public WithEvents MenuStrip1 As VB6MainMenu
    Public WithEvents mnuArquivo As VB6Menu
    ''' <summary>
    ''' Each ToolStripSeparator field is only a divider line between groups of menu items and
    ''' carries no command of its own.
    ''' </summary>
    Public WithEvents mnuArqOpc_001 As ToolStripSeparator
    Public WithEvents mnuArqOpc_003 As ToolStripSeparator
    Public WithEvents mnuArqOpc_007 As ToolStripSeparator
    Public WithEvents mnuCadastros As VB6Menu
    Public WithEvents mnuCadOpc_003 As ToolStripSeparator
    Public WithEvents mnuCadOpc_005 As ToolStripSeparator
    Public WithEvents mnuCadOpc_008 As ToolStripSeparator
    Public WithEvents mnuPagto As VB6Menu
    Public WithEvents mnuPagOpc_001 As ToolStripSeparator
    Public WithEvents mnuPagOpc_003 As ToolStripSeparator
    ''' <summary>
    ''' The mnuPagOpcFer_ and mnuPagOpcRes_ separators are numbered separately from mnuPagOpc_.
    ''' </summary>
    Public WithEvents mnuPagOpcFer_001 As ToolStripSeparator
    Public WithEvents mnuPagOpcFer_003 As ToolStripSeparator
    Public WithEvents mnuPagOpcFer_005 As ToolStripSeparator
    Public WithEvents mnuPagOpcRes_001 As ToolStripSeparator
    Public WithEvents mnuPagOpcRes_003 As ToolStripSeparator
#End Region

End Class
