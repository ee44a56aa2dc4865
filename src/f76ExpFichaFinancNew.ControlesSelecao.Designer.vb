Partial Class f76ExpFichaFinancNew
    Inherits VBLibrary.VB6Form

    Friend WithEvents cmdDesmFilTodos As VBLibrary.VB6CommandButton
    Friend WithEvents cmdSelFilTodos As VBLibrary.VB6CommandButton
    Friend WithEvents Label15 As VBLibrary.VB6Label
    Friend WithEvents SSTab1_TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents cmdDesmCrgTodos As VBLibrary.VB6CommandButton
    Friend WithEvents cmdSelCrgTodos As VBLibrary.VB6CommandButton
    Friend WithEvents SSTab1_TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents cmdDesmLotacTodos As VBLibrary.VB6CommandButton
    Friend WithEvents cmdSelLotacTodos As VBLibrary.VB6CommandButton
    Friend WithEvents SSTab1_TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents cmdDesmTpPess As VBLibrary.VB6CommandButton
    Friend WithEvents cmdSelTpPess As VBLibrary.VB6CommandButton
    Friend WithEvents SSTab1_TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents CmdDesTodos As VBLibrary.VB6CommandButton
    Friend WithEvents CmdSelTodos As VBLibrary.VB6CommandButton
    Friend WithEvents SSTab1_TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Label11 As VBLibrary.VB6Label
    Friend WithEvents Label12 As VBLibrary.VB6Label
    Friend WithEvents SSTab1_TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents cmdSelTimeTodos As VBLibrary.VB6CommandButton
    Friend WithEvents cmdDesmTimeTodos As VBLibrary.VB6CommandButton
    Friend WithEvents SSTab1_TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents cmdSelCodRecebTodos As VBLibrary.VB6CommandButton
    Friend WithEvents cmdDesmCodRecebTodos As VBLibrary.VB6CommandButton
    Friend WithEvents Label10 As VBLibrary.VB6Label
End Class
