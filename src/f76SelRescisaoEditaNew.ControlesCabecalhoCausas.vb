Partial Class f76SelRescisaoEditaNew
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Every control field is declared WithEvents, so any Handles clause on it binds to whichever
    ''' instance the field currently holds; assigning a new control moves those handlers to it and
    ''' unhooks them from the old one.
    ''' </summary>
    Public WithEvents txDiasFimCtr As VBLibrary.VB6TextBox
    Public WithEvents txTServico As VBLibrary.VB6TextBox
    ''' <summary>
    ''' Because this button and the other controls are Public, code outside the form can read them
    ''' or replace them, and any replacement rewires Handles-based handlers.
    ''' </summary>
    Public WithEvents cmdIncProx As VBLibrary.VB6CommandButton
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents Label13 As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label17 As VBLibrary.VB6Label
    Public WithEvents Label28 As VBLibrary.VB6Label
    Public WithEvents Label29 As VBLibrary.VB6Label
    Public WithEvents Label30 As VBLibrary.VB6Label
    Public WithEvents Label58 As VBLibrary.VB6Label
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label27 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents SSTab1 As VBLibrary.VB6SSTab
    ''' <summary>
    ''' This field is a plain Windows Forms TabPage, not one of the VBLibrary wrappers, so it has
    ''' only the standard TabPage members.
    ''' </summary>
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents txCausaCAGED As VBLibrary.VB6TextBox
	''' <summary>
	''' The lowercase "as" and the tab indent change nothing, because Visual Basic ignores keyword
	''' case, so this declares the same kind of field as its neighbours.
	''' </summary>
	Public WithEvents Label14 as VBLibrary.VB6Label
    Public WithEvents txCausaFGTS As VBLibrary.VB6TextBox
    Public WithEvents Label46 As VBLibrary.VB6Label
    Public WithEvents txCausaRAIS As VBLibrary.VB6TextBox
    Public WithEvents lblCausaESocial As VBLibrary.VB6Label
    Public WithEvents txCausaResc As VBLibrary.VB6TextBox
    Public WithEvents txMotSaida As VBLibrary.VB6TextBox
    Public WithEvents Label44 As VBLibrary.VB6Label
    Public WithEvents Label43 As VBLibrary.VB6Label
    Public WithEvents Label42 As VBLibrary.VB6Label
    Public WithEvents Label26 As VBLibrary.VB6Label
    Public WithEvents Label18 As VBLibrary.VB6Label
    Public WithEvents Label21 As VBLibrary.VB6Label
    ''' <summary>
    ''' Assigning Nothing to a WithEvents field such as this one detaches its Handles-bound handlers
    ''' until another control is assigned.
    ''' </summary>
    Public WithEvents txCausaHomologNet As VBLibrary.VB6TextBox
    Public WithEvents Label15 As VBLibrary.VB6Label
    Public WithEvents Label20 As VBLibrary.VB6Label
    Public WithEvents Label19 As VBLibrary.VB6Label
End Class
