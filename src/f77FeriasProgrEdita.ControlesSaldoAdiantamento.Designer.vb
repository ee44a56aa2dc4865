Partial Class f77FeriasProgrEdita
	Inherits VBLibrary.VB6Form


    Public WithEvents Label19 As VBLibrary.VB6Label
    Public WithEvents lblQHSemana As VBLibrary.VB6Label
    Public WithEvents lblJornada As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents lblDirReal As VBLibrary.VB6Label
    Public WithEvents lblDirPadrao As VBLibrary.VB6Label
    Public WithEvents Label17 As VBLibrary.VB6Label
    Public WithEvents Label15 As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents txAntec As VBLibrary.VB6Label
    Public WithEvents txSaldo As VBLibrary.VB6Label
    Public WithEvents Label14 As VBLibrary.VB6Label
    Public WithEvents Label13 As VBLibrary.VB6Label
    Public WithEvents txCompet As VBLibrary.VB6Label
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents fraAdiantamento As VBLibrary.VB6Frame
    Public WithEvents cbDescontoParcelas As VBLibrary.VB6ComboBox
    Public WithEvents txeCompetIniDesc As VBLibrary.VB6MaskEdBox
    Public WithEvents Label29 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents fraEdicaoLP As VBLibrary.VB6Frame
    Public WithEvents picOk As VBLibrary.VB6PictureBox
    Public WithEvents grCot As VBLibrary.VB6MSFlexGrid
    Public WithEvents Line1 As VBLibrary.VB6Line
    Public WithEvents Label28 As VBLibrary.VB6Label
    Public WithEvents Label27 As VBLibrary.VB6Label
    Public WithEvents Label26 As VBLibrary.VB6Label
    Public WithEvents Label25 As VBLibrary.VB6Label
    Public WithEvents lblAvisoLP As VBLibrary.VB6Label
    Public WithEvents chkAdiantamentoSalario As VBLibrary.VB6CheckBox
End Class
