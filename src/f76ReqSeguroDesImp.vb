Option Strict Off
Option Explicit On

Imports VB = VBLibrary.VB6.Support
Imports ADODB
Imports VBLibrary
#If Not NOCRYSTAL Then
Imports CRRelMgr80
#End If

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f76ReqSeguroDesImp
    Inherits VBLibrary.VB6Form

#Region " HEADER "

	''' <summary>
	''' Short limits this code to the range -32768 to 32767.
	''' </summary>
	Dim rubRemCaged As Short
	
	'VARIAVEIS UTLIZADAS NO SQL
	''' <summary>
	''' In VB.NET this declares both SalarAp and SalarPe as Double; the As clause applies to every
	''' name in the list.
	''' </summary>
	Dim SalarAp, SalarPe As Double
	''' <summary>
	''' Like SalarAp and SalarPe, SalarUl and SalarGn are Double fields that start at 0 when the
	''' form is created, so any read before an assignment sees zero.
	''' </summary>
	Dim SalarUl As Double
	Dim SalarGn As Double
	
	
	'Variável utilizada para gerar o arquivo texto
	
	
	'CARACTERÍSTICAS DO RELATÓRIO.
#End Region

#Region "Windows Form Designer generated code "
	
	
	''' <summary>
	''' Because these fields are declared WithEvents, any method of this class with a Handles clause
	''' naming one of them receives its events, and assigning a new instance to the field moves
	''' those handlers to it.
	''' </summary>
	Friend WithEvents CMDialog1_old As VBLibrary.VB6CommonDialog
	Friend WithEvents frRelatorio As VBLibrary.VB6Frame
    ''' <summary>
    ''' The five OpEstilo buttons are numbered 000 through 004, but they are declared in the order
    ''' 004, 003, 000, 001, 002, so the declaration order does not match the numbering.
    ''' </summary>
    Friend WithEvents OpEstilo_004 As VBLibrary.VB6OptionButton
    Friend WithEvents OpEstilo_003 As VBLibrary.VB6OptionButton
    Friend WithEvents OpEstilo_000 As VBLibrary.VB6OptionButton
    Friend WithEvents OpEstilo_001 As VBLibrary.VB6OptionButton
    Friend WithEvents OpEstilo_002 As VBLibrary.VB6OptionButton
    Friend WithEvents Picture1 As VBLibrary.VB6PictureBox
    Friend WithEvents Label11 As VBLibrary.VB6Label
    Friend WithEvents Label12 As VBLibrary.VB6Label
    ''' <summary>
    ''' These fields and CRTBAR1 use fully qualified type names, so they do not rely on the
    ''' CRRelMgr80 Imports that is dropped when NOCRYSTAL is defined.
    ''' </summary>
    Friend WithEvents CRMATR1 As CRSelMat80.CRMATR
    Friend WithEvents PL1 As CRPLst80.PL
    Friend WithEvents cbFilial As VBLibrary.VB6ComboBox
    ''' <summary>
    ''' SSTab1 is followed by three TabPage fields numbered 0 to 2, and the controls declared after
    ''' each page are grouped with it here; declaration order alone does not set a control's parent.
    ''' </summary>
    Friend WithEvents SSTab1 As VBLibrary.VB6SSTab
    Friend WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Friend WithEvents Frame9 As VBLibrary.VB6Frame
    Friend WithEvents chkGpsEsp As VBLibrary.VB6CheckBox
    Friend WithEvents txCodGRPS As VBLibrary.VB6TextBox
    Friend WithEvents cmdPLst_009 As VBLibrary.VB6CommandButton
    Friend WithEvents Label1 As VBLibrary.VB6Label
    Friend WithEvents lblGPS As VBLibrary.VB6Label
    Friend WithEvents Frame5 As VBLibrary.VB6Frame
    Friend WithEvents txIdProc As VBLibrary.VB6TextBox
    Friend WithEvents cmdPLst_001 As VBLibrary.VB6CommandButton
    Friend WithEvents Label10 As VBLibrary.VB6Label
    Friend WithEvents Frame3 As VBLibrary.VB6Frame
    ''' <summary>
    ''' opAprRem_000 and opAprRem_001 are numbered as a single pair.
    ''' </summary>
    Friend WithEvents opAprRem_001 As VBLibrary.VB6OptionButton
    Friend WithEvents opAprRem_000 As VBLibrary.VB6OptionButton
    Friend WithEvents Label5 As VBLibrary.VB6Label
    Friend WithEvents Frame1 As VBLibrary.VB6Frame
    ''' <summary>
    ''' Both dates are masked edit boxes, so they hold text shaped by the mask rather than parsed
    ''' date values.
    ''' </summary>
    Friend WithEvents txeDataInicio As VBLibrary.VB6MaskEdBox
    Friend WithEvents txeDataFinal As VBLibrary.VB6MaskEdBox
    Friend WithEvents Label3 As VBLibrary.VB6Label
    Friend WithEvents Label4 As VBLibrary.VB6Label
    Friend WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As VBLibrary.VB6Label
    ''' <summary>
    ''' The six ChkSelCmp check boxes, numbered 000 through 005, are declared out of order, starting
    ''' at 001, and any combination of them can be checked at once.
    ''' </summary>
    Friend WithEvents ChkSelCmp_001 As VBLibrary.VB6CheckBox
    Friend WithEvents ChkSelCmp_002 As VBLibrary.VB6CheckBox
    Friend WithEvents ChkSelCmp_003 As VBLibrary.VB6CheckBox
    Friend WithEvents ChkSelCmp_000 As VBLibrary.VB6CheckBox
    Friend WithEvents ChkSelCmp_004 As VBLibrary.VB6CheckBox
    Friend WithEvents ChkSelCmp_005 As VBLibrary.VB6CheckBox
    Friend WithEvents SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lblLotacao As VBLibrary.VB6Label
    Friend WithEvents Label2 As VBLibrary.VB6Label
    Friend WithEvents lblArea As VBLibrary.VB6Label
    ''' <summary>
    ''' optOpc runs from 000 to 003, but 003 is declared apart from the other three, after
    ''' cmdPLst_002.
    ''' </summary>
    Friend WithEvents optOpc_000 As VBLibrary.VB6OptionButton
    Friend WithEvents optOpc_001 As VBLibrary.VB6OptionButton
    Friend WithEvents optOpc_002 As VBLibrary.VB6OptionButton
    Friend WithEvents cmdPLst_000 As VBLibrary.VB6CommandButton
    Friend WithEvents txLotac As VBLibrary.VB6TextBox
    Friend WithEvents txQtdeMesUlt36 As VBLibrary.VB6TextBox
    Friend WithEvents txArea As VBLibrary.VB6TextBox
    Friend WithEvents cmdPLst_002 As VBLibrary.VB6CommandButton
    Friend WithEvents optOpc_003 As VBLibrary.VB6OptionButton
    Friend WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Friend WithEvents Label7 As VBLibrary.VB6Label
#End Region 
End Class
