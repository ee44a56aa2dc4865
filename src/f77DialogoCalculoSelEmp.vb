Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
#If InternalNetLibrary Then
#End If

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class f77DialogoCalculoSelEmp
	Inherits VB6Form
	
	'---------------------------------------------------------------------
	' Variaveis de manipulação e teste de erro
	
	
	Private liTemAbono As Short
	''' <summary>
	''' Like liTemAbono, this Short field starts at 0 in each new instance of the form and keeps its
	''' value only for that instance, so code that reads it sees whatever was last assigned there.
	''' </summary>
	Private liTem13Sal As Short
	
	

    'Required by the Windows Form Designer

	''' <summary>
	''' Assigning a different control to a WithEvents field detaches its Handles-bound handlers from
	''' the old control and attaches them to the new one.
	''' </summary>
	Friend WithEvents Frame1 As VBLibrary.VB6Frame
	''' <summary>
	''' GlobalBar and ProgresBar are two separate progress bars, so code that reports progress must
	''' name the one it means to move.
	''' </summary>
	Friend WithEvents GlobalBar As VBLibrary.VB6ProgressBar
	Friend WithEvents ProgresBar As VBLibrary.VB6ProgressBar
	Friend WithEvents lblProcesso As VBLibrary.VB6Label
	Friend WithEvents lblOperacao As VBLibrary.VB6Label
	Friend WithEvents Slider1 As VBLibrary.VB6Slider
	Friend WithEvents Timer1 As VBLibrary.VB6Timer
	''' <summary>
	''' CRTBAR1 and PL1 are typed from CRToolBar80 and CRPLst80 rather than VBLibrary, so their
	''' members and events come from those libraries, not from the VB6 wrapper controls used for the
	''' rest of this form.
	''' </summary>
	Friend WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Friend WithEvents Picture1 As VBLibrary.VB6PictureBox
	Friend WithEvents Label4 As VBLibrary.VB6Label
	Friend WithEvents Label3 As VBLibrary.VB6Label
	Friend WithEvents stBar As VBLibrary.VB6StatusBar
	Friend WithEvents SSTab1 As VBLibrary.VB6SSTab
	''' <summary>
	''' Unlike the other controls, the two tab page fields are plain System.Windows.Forms.TabPage
	''' objects, so they expose the standard Windows Forms members rather than VBLibrary ones.
	''' </summary>
	Friend WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Friend WithEvents cmdCancela As VBLibrary.VB6CommandButton
	Friend WithEvents frProcessamento As VBLibrary.VB6Frame
	''' <summary>
	''' txeDataProcessamento and the other txe fields are VB6MaskEdBox controls, whose accepted
	''' input depends on the mask they are given; no mask is set in these declarations.
	''' </summary>
	Friend WithEvents txeDataProcessamento As VBLibrary.VB6MaskEdBox
	Friend WithEvents Label19 As VBLibrary.VB6Label
	Friend WithEvents chkDepura As VBLibrary.VB6CheckBox
	''' <summary>
	''' The numeric suffixes on the optCalculo and cmdPlist fields are only part of each name: each
	''' is a distinct field, so code must refer to each one by name rather than by an index.
	''' </summary>
	Friend WithEvents optCalculo_001 As VBLibrary.VB6OptionButton
	Friend WithEvents optCalculo_000 As VBLibrary.VB6OptionButton
	Friend WithEvents cbFilial As VBLibrary.VB6ComboBox
	Friend WithEvents cbTpPess As VBLibrary.VB6ComboBox
	Friend WithEvents txMatrF As VBLibrary.VB6TextBox
    Friend WithEvents txMatrI As VBLibrary.VB6TextBox
    ''' <summary>
    ''' Being Friend, these fields can be read and reassigned by any code in the same assembly, not
    ''' only by this form.
    ''' </summary>
    Friend WithEvents cmdPlist_003 As VBLibrary.VB6CommandButton
    Friend WithEvents cmdPlist_004 As VBLibrary.VB6CommandButton
	Friend WithEvents Label6 As VBLibrary.VB6Label
	Friend WithEvents Label5 As VBLibrary.VB6Label
	Friend WithEvents Label2 As VBLibrary.VB6Label
    Friend WithEvents PL1 As CRPLst80.PL
    Friend WithEvents Label14 As VBLibrary.VB6Label
	Friend WithEvents Label7 As VBLibrary.VB6Label
	Friend WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents cmdPlist_009 As VBLibrary.VB6CommandButton
	Friend WithEvents txRegional As VBLibrary.VB6TextBox
	Friend WithEvents cmdPlist_008 As VBLibrary.VB6CommandButton
	Friend WithEvents txLotacFinal As VBLibrary.VB6TextBox
	Friend WithEvents frFerRestr As VBLibrary.VB6Frame
	Friend WithEvents txeDataIniRestr As VBLibrary.VB6MaskEdBox
	Friend WithEvents txeDataFimRestr As VBLibrary.VB6MaskEdBox
	Friend WithEvents Label22 As VBLibrary.VB6Label
	Friend WithEvents Label21 As VBLibrary.VB6Label
	Friend WithEvents txCodGPS As VBLibrary.VB6TextBox
	Friend WithEvents cmdPlist_007 As VBLibrary.VB6CommandButton
	Friend WithEvents frFerias As VBLibrary.VB6Frame
	Friend WithEvents txFeriasMassa As VBLibrary.VB6TextBox
	Friend WithEvents cmdPlist_006 As VBLibrary.VB6CommandButton
	Friend WithEvents txeDataFimFer As VBLibrary.VB6MaskEdBox
	Friend WithEvents txeDataIniFer As VBLibrary.VB6MaskEdBox
	Friend WithEvents chkFerData As VBLibrary.VB6CheckBox
	Friend WithEvents Label18 As VBLibrary.VB6Label
	Friend WithEvents Label12 As VBLibrary.VB6Label
	Friend WithEvents Label11 As VBLibrary.VB6Label
	Friend WithEvents frRescisao As VBLibrary.VB6Frame
	Friend WithEvents cmdPlist_005 As VBLibrary.VB6CommandButton
	Friend WithEvents txExclColet As VBLibrary.VB6TextBox
	Friend WithEvents txeDataFimRsc As VBLibrary.VB6MaskEdBox
	Friend WithEvents txeDataIniRsc As VBLibrary.VB6MaskEdBox
	''' <summary>
	''' chkResData, like chkFerData and chkDepura, is a VB6CheckBox held in a WithEvents field, so a
	''' method with a Handles clause naming it can respond to its events.
	''' </summary>
	Friend WithEvents chkResData As VBLibrary.VB6CheckBox
End Class
