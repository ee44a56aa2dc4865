' Form code that keeps two breakdown checkboxes mutually exclusive and clears every selection in
' the lstTpFol list, alongside fields for selection state, group choices and a report manager
' object.
Imports VB6 = Microsoft.VisualBasic
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Friend Partial Class f76RetencaoIRRFImp
    Inherits VBLibrary.VB6Form

    Dim vrNroFilial As Short
    Dim vrNroGPSSelec As Short
    Dim vrNroFilialSelec As Short
    Dim vrNroFilialCentr As Short
    Dim vtTpFol() As Object
    Dim vtNmFol() As Object
    Dim wgCodGrupo As Short
    Dim wgCodGrupoDarf As Short
    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' DECLARACAO DO OBJETO REPORT1 CONFORME CRYSTAL REPORTS VERSAO 8
    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

	Dim Report1 As CRRelMgr80.CRGerenciadorRelatorios

#Region "Windows Form Designer generated code "
	'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
	Public optAbrangencia As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	Public opGrupo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opEmissao As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opTpRel As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opRegCaixaCompet As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opGrupoDarf As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opEmissaoDARF As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opTpCNPJ As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
#End Region

''' <summary>
''' Checking chkQuebraGPS unchecks chkQuebraLotac, so at most one of the two is checked; unchecking
''' it leaves the other box unchanged.
''' </summary>
Private Sub chkQuebraGPS_Click() Handles chkQuebraGPS.Click

    If chkQuebraGPS.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
       chkQuebraLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
    End If
End Sub
''' <summary>
''' Mirror of chkQuebraGPS_Click: when the other box's Value is set to unchecked and its Click
''' handler runs, that handler does nothing, so the two handlers cannot loop.
''' </summary>
Private Sub chkQuebraLotac_Click() Handles chkQuebraLotac.Click

    If chkQuebraLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
       chkQuebraGPS.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
    End If
End Sub
Private Sub cmdDesmTodos_Click() Handles cmdDesmTodos.Click

    Dim Xn As Short

    ' An empty list gives an upper bound of -1, so the loop body never runs; Xn is Short, so at
    ' most 32768 items can be indexed.
    For Xn = 0 To (lstTpFol.ListCount - 1)
        lstTpFol.Selected(Xn) = False
    Next



End Sub


End Class
