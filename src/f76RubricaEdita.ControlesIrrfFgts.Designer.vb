Imports VBLibrary
Partial Friend Class f76RubricaEdita
	Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	Public WithEvents txESProcIRRF6 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_015 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcIRRF5 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_014 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcIRRF4 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_013 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcIRRF3 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_012 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcIRRF2 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_011 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcIRRF1 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_010 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcIRRF As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_006 As VBLibrary.VB6CommandButton
	Public WithEvents Label30_009 As VBLibrary.VB6Label
	Public WithEvents Label30_008 As VBLibrary.VB6Label
	Public WithEvents Label30_007 As VBLibrary.VB6Label
	Public WithEvents Label30_006 As VBLibrary.VB6Label
	Public WithEvents Label30_005 As VBLibrary.VB6Label
	Public WithEvents Label30_004 As VBLibrary.VB6Label
	Public WithEvents Label30_003 As VBLibrary.VB6Label
	Public WithEvents Label30_002 As VBLibrary.VB6Label
	Public WithEvents Label30_001 As VBLibrary.VB6Label
	Public WithEvents Label30_000 As VBLibrary.VB6Label
	Public WithEvents SSTab2_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents Frame6 As VBLibrary.VB6Frame
	Public WithEvents txESProcFGTS9 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_027 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcFGTS8 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_026 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcFGTS7 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_025 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcFGTS6 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_024 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcFGTS5 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_023 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcFGTS4 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_022 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcFGTS3 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_021 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcFGTS2 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_020 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcFGTS1 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_019 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcFGTS As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_008 As VBLibrary.VB6CommandButton
	Public WithEvents Label31_009 As VBLibrary.VB6Label
	Public WithEvents Label31_008 As VBLibrary.VB6Label
	Public WithEvents Label31_007 As VBLibrary.VB6Label
	Public WithEvents Label31_006 As VBLibrary.VB6Label
	Public WithEvents Label31_005 As VBLibrary.VB6Label
	Public WithEvents Label31_004 As VBLibrary.VB6Label
	Public WithEvents Label31_003 As VBLibrary.VB6Label
	Public WithEvents Label31_002 As VBLibrary.VB6Label
	Public WithEvents Label31_001 As VBLibrary.VB6Label
	Public WithEvents Label31_000 As VBLibrary.VB6Label
	Public WithEvents SSTab2_TabPage3 As System.Windows.Forms.TabPage
	Public WithEvents Frame8 As VBLibrary.VB6Frame
#End Region
End Class
