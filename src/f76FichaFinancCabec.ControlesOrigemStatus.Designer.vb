Partial Class f76FichaFinancCabec
    Inherits VBLibrary.VB6Form

    Public WithEvents Label39 As VBLibrary.VB6Label
    Public WithEvents Label38 As VBLibrary.VB6Label
    Public WithEvents Label37 As VBLibrary.VB6Label
    Public WithEvents lblESGrauExpOrig As VBLibrary.VB6Label
    Public WithEvents Label35 As VBLibrary.VB6Label
    Public WithEvents lblESCodCategOrig As VBLibrary.VB6Label
    Public WithEvents Label33 As VBLibrary.VB6Label
    Public WithEvents Label32 As VBLibrary.VB6Label
    Public WithEvents Label31 As VBLibrary.VB6Label
    Public WithEvents stBar As VBLibrary.VB6StatusBar
    Public WithEvents stBarTopo_Control As System.Windows.Forms.StatusStrip
    Public WithEvents stBarTopo_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBarTopo_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBarTopo_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBarTopo_Panel4 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents frLantaliaSuc As VBLibrary.VB6Frame
    Public WithEvents chkESremunSuc As VBLibrary.VB6CheckBox
    Public WithEvents txeDtInicVigenciaOrig As VBLibrary.VB6MaskEdBox
    Public WithEvents Label36 As VBLibrary.VB6Label
End Class
