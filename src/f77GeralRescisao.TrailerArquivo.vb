' Builds the 300-character trailer record, typed "99", that carries a five-digit count.
Imports VB = Microsoft.VisualBasic
Imports CR77Lib

Partial Friend Class f77GeralRescisao
	Inherits VBLibrary.VB6Form
	
	'=======================================================
	Private Function f99Trailer(ByRef vContador As Integer) As Object
		On Error GoTo L1

		Dim RegArq As String = ""

		LayoutR99.C001.Value = "99"
		' Zero-pads the count: 42 becomes "00042"; counts above 99999 keep only their last five
		' digits.
		LayoutR99.C002.Value = VB.Right("00000" & vContador, 5)
		LayoutR99.C003.Value = VB.Space(293)
		RegArq = ""
		RegArq = RegArq & LayoutR99.C001.Value & LayoutR99.C002.Value & LayoutR99.C003.Value

		f99Trailer = RegArq
L0: 
		Exit Function
L1: 
		' A reply of 5 resumes at the next statement; any other reply makes the function return an
		' empty string.
		Select Case CShort(oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "f99Trailer - Linha: " & Erl, 0))
			Case 5
				Resume Next
		End Select
		f99Trailer = ""
		Resume L0
	End Function
End Class
