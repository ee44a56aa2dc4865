' Declares the controls for this part of the form as public WithEvents fields: frames, labels,
' check boxes, command buttons, a text box, a masked edit box, a picture box and a tab page, all
' VBLibrary VB6-style wrappers except the tab page.
Partial Friend Class f76SelRescisaoColetivaNew
    Inherits VBLibrary.VB6Form
#Region " VB6 / VB.NET form definitions "
    ''' <summary>
    ''' WithEvents lets handlers bind to these fields through Handles clauses, and assigning a new
    ''' control to a field moves those handlers to it.
    ''' </summary>
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents txIdProc As VBLibrary.VB6TextBox
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label31 As VBLibrary.VB6Label
    ''' <summary>
    ''' This is a standard Windows Forms TabPage, so code works with it through the usual TabPage
    ''' members.
    ''' </summary>
    Public WithEvents SSTab1_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents Label33 As VBLibrary.VB6Label
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents chkSalMesAntPago As VBLibrary.VB6CheckBox
    Public WithEvents chkTipoTrabUrbanoRural As VBLibrary.VB6CheckBox
    Public WithEvents chkContrTempoParcial As VBLibrary.VB6CheckBox
    Public WithEvents chkDispCumprAvPrevio As VBLibrary.VB6CheckBox
    Public WithEvents chkComprovNovoEmpr As VBLibrary.VB6CheckBox
    Public WithEvents chkJorSabCumprSemAfast As VBLibrary.VB6CheckBox
    Public WithEvents chkJorSemAfastCumpr As VBLibrary.VB6CheckBox
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label28 As VBLibrary.VB6Label
    Public WithEvents Label27 As VBLibrary.VB6Label
    ''' <summary>
    ''' Declaring these buttons gives them no action; their behavior comes from handlers that name
    ''' them in a Handles clause.
    ''' </summary>
    Public WithEvents cmdInicialParam As VBLibrary.VB6CommandButton
    Public WithEvents cmdDesmarcaTodos As VBLibrary.VB6CommandButton
    Public WithEvents cmdSelTodos As VBLibrary.VB6CommandButton
    Public WithEvents cmdInicialFiltros As VBLibrary.VB6CommandButton
    Public WithEvents cmdPrograma As VBLibrary.VB6CommandButton
    Public WithEvents cmdExecSelec As VBLibrary.VB6CommandButton
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    ''' <summary>
    ''' A masked edit box, so its input follows a mask, unlike the free text in txIdProc.
    ''' </summary>
    Public WithEvents txeDataAdmissao As VBLibrary.VB6MaskEdBox
    Public WithEvents Label30 As VBLibrary.VB6Label
    Public WithEvents Label29 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Label13 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label17 As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
#End Region
End Class
