Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
#If InternalNetLibrary Then
#End If

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class f77DialogoCalculoSelEmp
	Inherits VB6Form
    ''' <summary>
    ''' These fields sit at form level, so an assigned instance stays reachable from every method of
    ''' this class until it is replaced.
    ''' </summary>
    Private oPDRControle As o77PDRControle ' SERINF-813 - 14/08/2015
    Private oPDRInterface As o77PDRInterface ' SERINF-813 - 14/08/2015
	Private oPDRStatus As o77PDRStatus ' #39390 - 30/07/2018
	
	'---------------------------------------------------------------------
	' Variaveis de manipulação e teste de erro
	Dim liContTempo As Short
	Dim lfCancela As Boolean ' Flag para cancelamento do processamento
	Dim lfNaoPodeFechar As Boolean
	Dim ERRO As TD_Erro
	
	Private SEL As TD_Selecao
	Dim lfFilMat As Short
	Dim lfPesMat As Short
	Dim lfSetMatr As Short
	Dim lfLoading As Short
	
	Private llCodPessoa As Integer
	Private TpFol As Short
	Private liTemAbono As Short
	Private liTem13Sal As Short
	Private liNroFilial As Short
	Private lsCdAgrMatr As String
	Private lsTpPessoa As String
	Private liCadNorRed As Short
	Private iMnuRegras As Short
	Private iMnuSelFolha As Short
	
	Private sMensRetorno As String ' SERINF-813 - 14/08/2015
	
	Private mCancela As Boolean

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These arrays are not declared WithEvents, so no handler can bind to them with a Handles
    ''' clause. The separate cmdPlist_NNN and optCalculo_NNN fields below are declared WithEvents.
    ''' </summary>
    Public cmdPlist As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public optCalculo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	''' <summary>
	''' Assigning a different control to a WithEvents field detaches its Handles-bound handlers from
	''' the old control and attaches them to the new one.
	''' </summary>
	Friend WithEvents Frame1 As VBLibrary.VB6Frame
	Friend WithEvents GlobalBar As VBLibrary.VB6ProgressBar
	Friend WithEvents ProgresBar As VBLibrary.VB6ProgressBar
	Friend WithEvents lblProcesso As VBLibrary.VB6Label
	Friend WithEvents lblOperacao As VBLibrary.VB6Label
	Friend WithEvents Slider1 As VBLibrary.VB6Slider
	Friend WithEvents Timer1 As VBLibrary.VB6Timer
	Friend WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Friend WithEvents Picture1 As VBLibrary.VB6PictureBox
	Friend WithEvents Label4 As VBLibrary.VB6Label
	Friend WithEvents Label3 As VBLibrary.VB6Label
	Friend WithEvents stBar As VBLibrary.VB6StatusBar
	Friend WithEvents SSTab1 As VBLibrary.VB6SSTab
	Friend WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Friend WithEvents cmdCancela As VBLibrary.VB6CommandButton
	Friend WithEvents frProcessamento As VBLibrary.VB6Frame
	Friend WithEvents txeDataProcessamento As VBLibrary.VB6MaskEdBox
	Friend WithEvents Label19 As VBLibrary.VB6Label
	Friend WithEvents chkDepura As VBLibrary.VB6CheckBox
	Friend WithEvents optCalculo_001 As VBLibrary.VB6OptionButton
	Friend WithEvents optCalculo_000 As VBLibrary.VB6OptionButton
	Friend WithEvents cbFilial As VBLibrary.VB6ComboBox
	Friend WithEvents cbTpPess As VBLibrary.VB6ComboBox
	Friend WithEvents txMatrF As VBLibrary.VB6TextBox
    Friend WithEvents txMatrI As VBLibrary.VB6TextBox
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
	Friend WithEvents chkResData As VBLibrary.VB6CheckBox
	Friend WithEvents Label16 As VBLibrary.VB6Label
	Friend WithEvents Label15 As VBLibrary.VB6Label
	Friend WithEvents Label13 As VBLibrary.VB6Label
	Friend WithEvents frFerCol As VBLibrary.VB6Frame
	Friend WithEvents chkAbono As VBLibrary.VB6CheckBox
	Friend WithEvents chk13Sal As VBLibrary.VB6CheckBox
	Friend WithEvents Label10 As VBLibrary.VB6Label
	Friend WithEvents txSind As VBLibrary.VB6TextBox
	Friend WithEvents txCargo As VBLibrary.VB6TextBox
	Friend WithEvents txLotac As VBLibrary.VB6TextBox
	Friend WithEvents cmdPlist_000 As VBLibrary.VB6CommandButton
	Friend WithEvents cmdPlist_001 As VBLibrary.VB6CommandButton
	Friend WithEvents cmdPlist_002 As VBLibrary.VB6CommandButton
	Friend WithEvents lblRegional As VBLibrary.VB6Label
	Friend WithEvents Label25 As VBLibrary.VB6Label
	Friend WithEvents Label23 As VBLibrary.VB6Label
	Friend WithEvents lblCdGrps As VBLibrary.VB6Label
	Friend WithEvents Label20 As VBLibrary.VB6Label
	Friend WithEvents lblSind As VBLibrary.VB6Label
	Friend WithEvents lblCargo As VBLibrary.VB6Label
	Friend WithEvents Label1 As VBLibrary.VB6Label
	Friend WithEvents Label8 As VBLibrary.VB6Label
	Friend WithEvents Label9 As VBLibrary.VB6Label
	Friend WithEvents SSTab1_TabPage2 As System.Windows.Forms.TabPage
	Friend WithEvents cmdDesmEmpTodos As VBLibrary.VB6CommandButton
	Friend WithEvents cmdSelEmpTodos As VBLibrary.VB6CommandButton
	Friend WithEvents lstEmpresa As VBLibrary.VB6CheckedListBox
	Friend WithEvents Label24 As VBLibrary.VB6Label
	Friend WithEvents SSTab1_TabPage3 As System.Windows.Forms.TabPage
	Friend WithEvents cmdSai As VBLibrary.VB6CommandButton
	Friend WithEvents List1 As VBLibrary.VB6ListBox
	Friend WithEvents Label17 As VBLibrary.VB6Label
	Friend WithEvents cmdCancelaCalc As VBLibrary.VB6CommandButton
	Friend WithEvents cmdCalcula As VBLibrary.VB6CommandButton
	Friend WithEvents cmdCancelaOperacao As VBLibrary.VB6CommandButton
	Friend WithEvents cmdVerifTotal As VBLibrary.VB6CommandButton
	Friend WithEvents lblTick As VBLibrary.VB6Label
	Friend WithEvents stBar_Control As System.Windows.Forms.StatusStrip
	Friend WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents stBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents stBar_Panel3 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents SSTab2 As VBLibrary.VB6SSTab
	Friend WithEvents SSTab7_TabPage0 As System.Windows.Forms.TabPage
	Friend WithEvents SSTab7_TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents cmdPlist_010 As VBLibrary.VB6CommandButton
    Friend WithEvents VB6Label1 As VBLibrary.VB6Label
    Friend WithEvents cmdLimparMatrs As VBLibrary.VB6CommandButton
	Friend WithEvents cmdRemoverMatr As VBLibrary.VB6CommandButton
	Friend WithEvents lstMatriculas As VBLibrary.VB6CheckedListBox
	Friend WithEvents txMatrEspec As VBLibrary.VB6TextBox
	Friend WithEvents VB6Label2 As VBLibrary.VB6Label
End Class
