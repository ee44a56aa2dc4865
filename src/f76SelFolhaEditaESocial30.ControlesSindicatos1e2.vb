' Declares the form's tab strips, tab pages, frames, labels and command buttons as public
' WithEvents fields. Because they are WithEvents, any method of this class that names one of them
' in a Handles clause receives that control's events.
Partial Friend Class f76SelFolhaEditaESocial30
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Like every field here, this starts as Nothing. Using one of its members before a control is
    ''' assigned throws NullReferenceException.
    ''' </summary>
    Public WithEvents SSTab3 As VBLibrary.VB6SSTab
    Public WithEvents SSTab3_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents SSTab3_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Frame4 As VBLibrary.VB6Frame
    Public WithEvents Label19 As VBLibrary.VB6Label
    Public WithEvents Label17 As VBLibrary.VB6Label
    Public WithEvents Label18 As VBLibrary.VB6Label
    Public WithEvents SSTab3_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents SSTab2_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents frComplRPPS As VBLibrary.VB6Frame
    Public WithEvents Label13 As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents SSTab4_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents SSTab5_TabPage0 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Being Public, these fields can be read or replaced from outside the form. Assigning a new
    ''' control to a WithEvents field moves any Handles-based event wiring from the old control to
    ''' the new one.
    ''' </summary>
    Public WithEvents cmdPList_005 As VBLibrary.VB6CommandButton
    Public WithEvents Frame7 As VBLibrary.VB6Frame
    Public WithEvents cmdPList_002 As VBLibrary.VB6CommandButton
    Public WithEvents Label56 As VBLibrary.VB6Label
    Public WithEvents SSTab5_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Frame11 As VBLibrary.VB6Frame
    Public WithEvents SSTab7 As VBLibrary.VB6SSTab
    Public WithEvents SSTab7_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents SSTab7_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Frame28 As VBLibrary.VB6Frame
    Public WithEvents Label48 As VBLibrary.VB6Label
    Public WithEvents Label47 As VBLibrary.VB6Label
    Public WithEvents Label46 As VBLibrary.VB6Label
    Public WithEvents SSTab7_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents SSTab5_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents Frame14 As VBLibrary.VB6Frame
    Public WithEvents Label32 As VBLibrary.VB6Label
    Public WithEvents Label31 As VBLibrary.VB6Label
    Public WithEvents Label30 As VBLibrary.VB6Label
    Public WithEvents SSTab4_TabPage3 As System.Windows.Forms.TabPage
End Class
