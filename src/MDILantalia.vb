' Declares part of an MDI parent form built on VBLibrary.VB6MdiForm, holding two form-level flags
' and menu item fields.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MDILantalia
	Inherits VBLibrary.VB6MdiForm

    ''' <summary>
    ''' Starts False, like any Boolean field, until code sets it.
    ''' </summary>
    Dim fModuloBloqueado As Boolean
    Dim fErroCargaMDI As Boolean

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive these menu items' events.
    ''' </summary>
    Friend WithEvents mnuPagOpc_010 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConsgLinxOpcLicP_001 As ToolStripMenuItem
    Friend WithEvents mnuConsgLinxOpcLicP_002 As ToolStripMenuItem
    Friend WithEvents mnuConsgLinxOpcLicP_003 As ToolStripMenuItem
#End Region
End Class
