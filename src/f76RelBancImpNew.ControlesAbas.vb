' Declares the controls of a form built on the VBLibrary VB6Form base as public WithEvents fields,
' so the class's event handlers can bind to them with Handles clauses. The fields are listed in
' groups of frames, tab strips, tab pages, lists, check boxes, option buttons, text boxes and
' buttons. Declaring them creates no controls: each field stays Nothing until an instance is
' assigned. Option Strict Off allows late binding and implicit narrowing conversions anywhere in
' this class part.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Friend Class f76RelBancImpNew
	Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' A WithEvents field raises nothing while it is Nothing. Assigning a new control to it moves
    ''' its Handles subscriptions from the old instance to the new one.
    ''' </summary>
    Public WithEvents frQbrFilial As VBLibrary.VB6Frame
    Public WithEvents chkQbrFilial As VBLibrary.VB6CheckBox
    Public WithEvents frEmissaoGeral As VBLibrary.VB6Frame
    Public WithEvents SSTab3 As VBLibrary.VB6SSTab
    Public WithEvents SSTab3_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents frOpQbrSA As VBLibrary.VB6Frame
    ''' <summary>
    ''' The _000 and _001 suffixes name separate fields, not indexes into an array. Code that reads
    ''' a group of these buttons must check each field by name.
    ''' </summary>
    Public WithEvents OptAb_001 As VBLibrary.VB6OptionButton
    Public WithEvents OpSA_000 As VBLibrary.VB6OptionButton
    Public WithEvents frQbrPagAgencia As VBLibrary.VB6Frame
    Public WithEvents chkQbrPagAgencia As VBLibrary.VB6CheckBox
    Public WithEvents frBancos As VBLibrary.VB6Frame
    Public WithEvents SSTab1 As VBLibrary.VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents cmdDesmTodos As VBLibrary.VB6CommandButton
    Public WithEvents cmdSelTodos As VBLibrary.VB6CommandButton
    Public WithEvents lstBancos As VBLibrary.VB6ListBox
    Public WithEvents Label18 As VBLibrary.VB6Label
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Label19 As VBLibrary.VB6Label
    Public WithEvents lstDifBancos As VBLibrary.VB6ListBox
    Public WithEvents cmdSelDifTodos As VBLibrary.VB6CommandButton
    Public WithEvents cmdDesmDifTodos As VBLibrary.VB6CommandButton
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents cbFilial As VBLibrary.VB6ComboBox
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    ''' <summary>
    ''' These are three independent fields. To find which one is chosen, code has to test
    ''' opTpBanco_000, _001 and _002 one by one.
    ''' </summary>
    Public WithEvents opTpBanco_000 As VBLibrary.VB6OptionButton
    Public WithEvents opTpBanco_001 As VBLibrary.VB6OptionButton
    Public WithEvents opTpBanco_002 As VBLibrary.VB6OptionButton
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents chkGpsEsp As VBLibrary.VB6CheckBox
    Public WithEvents txCodGRPS As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_000 As VBLibrary.VB6CommandButton
    Public WithEvents lblGPS As VBLibrary.VB6Label
    Public WithEvents frOpQbrPrg As VBLibrary.VB6Frame
    Public WithEvents opRes_002 As VBLibrary.VB6OptionButton
    Public WithEvents opRes_001 As VBLibrary.VB6OptionButton
    Public WithEvents opRes_000 As VBLibrary.VB6OptionButton
    Public WithEvents frPgCx As VBLibrary.VB6Frame
    Public WithEvents opPgCx_000 As VBLibrary.VB6OptionButton
    Public WithEvents opPgCx_001 As VBLibrary.VB6OptionButton
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents SSTab3_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents chkQbrPagLot As VBLibrary.VB6CheckBox
    Public WithEvents Frame7 As VBLibrary.VB6Frame
    Public WithEvents OpSAGr_001 As VBLibrary.VB6OptionButton
    Public WithEvents OpSAGr_000 As VBLibrary.VB6OptionButton
    Public WithEvents Frame5 As VBLibrary.VB6Frame
    Public WithEvents opResGr_000 As VBLibrary.VB6OptionButton
    Public WithEvents opResGr_001 As VBLibrary.VB6OptionButton
    Public WithEvents opResGr_002 As VBLibrary.VB6OptionButton
    Public WithEvents Frame4 As VBLibrary.VB6Frame
    Public WithEvents cmdPLst_004 As VBLibrary.VB6CommandButton
    Public WithEvents txGrupoBancos As VBLibrary.VB6TextBox
    ''' <summary>
    ''' SSTab4 has three page fields, TabPage0 through TabPage2. The last one has no control fields
    ''' declared after it in this list.
    ''' </summary>
    Public WithEvents SSTab4 As VBLibrary.VB6SSTab
    Public WithEvents SSTab4_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents cmdDesmFilTodos As VBLibrary.VB6CommandButton
    Public WithEvents cmdSelFilTodos As VBLibrary.VB6CommandButton
    Public WithEvents SSTab4_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents cmdSelLotacTodos As VBLibrary.VB6CommandButton
    Public WithEvents cmdDesmLotacTodos As VBLibrary.VB6CommandButton
    Public WithEvents SSTab4_TabPage2 As System.Windows.Forms.TabPage
End Class
