' Each click on cbFilial stores the chosen entry's ItemData in iNroFilial, or -1 when nothing is
' selected.
Partial Friend Class f76ReqSeguroDesImp
	Inherits VBLibrary.VB6Form

	Dim iNroFilial As Short
	Private Sub cbFilial_Click() Handles cbFilial.Click
		If cbFilial.ListIndex = - 1 Then
			iNroFilial = - 1
		Else 
			iNroFilial = CShort(cbFilial.ItemData(cbFilial.ListIndex))
		End If
	End Sub
End Class
