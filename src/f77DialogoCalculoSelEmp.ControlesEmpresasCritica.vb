' Declares the labels, command buttons, tab pages, list box and status strip of a form built on
' the VB6-style base form as WithEvents fields, so the class's handlers can bind to them with
' Handles clauses. It also defines an enum whose two values say which kind of PDR call is in
' progress.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class f77DialogoCalculoSelEmp
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Because each control field is WithEvents, assigning a new instance moves any Handles-bound
    ''' handlers to it, and setting it to Nothing detaches them.
    ''' </summary>
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents Label15 As VBLibrary.VB6Label
    Public WithEvents Label13 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents Label25 As VBLibrary.VB6Label
    Public WithEvents Label23 As VBLibrary.VB6Label
    Public WithEvents Label20 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    ''' <summary>
    ''' Tab pages and the status strip are plain Windows Forms types, not library wrappers like the
    ''' other controls here.
    ''' </summary>
    Public WithEvents SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents cmdDesmEmpTodos As VBLibrary.VB6CommandButton
    Public WithEvents cmdSelEmpTodos As VBLibrary.VB6CommandButton
    Public WithEvents Label24 As VBLibrary.VB6Label
    Public WithEvents SSTab1_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents cmdSai As VBLibrary.VB6CommandButton
    Public WithEvents List1 As VBLibrary.VB6ListBox
    Public WithEvents Label17 As VBLibrary.VB6Label
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    Public WithEvents SSTab7_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents SSTab7_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents VB6Label1 As VBLibrary.VB6Label
    Public WithEvents cmdLimparMatrs As VBLibrary.VB6CommandButton
    Public WithEvents cmdRemoverMatr As VBLibrary.VB6CommandButton
    Public WithEvents VB6Label2 As VBLibrary.VB6Label

    '============================================================================
    'VARIÁVEIS LOCAIS

    'Para identificação da chamada do PDR no modo de cancelamento de ano exec:
    Friend Enum crEnumChamadaPDR
        ''' <summary>
        ''' Zero is the default value of an unset field of this enum, so such a field reads as the
        ''' calculation mode.
        ''' </summary>
        cr0EnumCalculo = 0
        cr1EnumCancelamento = 1
    End Enum

    '============================================================================

End Class
