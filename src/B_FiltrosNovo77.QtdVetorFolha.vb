' Returns the upper bound of the first dimension of the array vFolha as a Short.
Imports CrystalWrapper
Imports System.Data.OleDb
Imports BasesExternasLinx.FAD
Imports ConsigaLinx.API
Imports System.Xml.XPath
Imports Enumeradores.Emprestimo
Imports Lantalia.ConstantesProvSal
Imports CRFunctions80
Imports Microsoft.Reporting.WinForms
Imports B_LoadRPT78
Imports CRCadPes80.CadastroPessoal
Imports CREmpMgr80.EmpresasMgr
Imports CRLicMgr80.LicencasMgr
Imports CRLibFAD80
Imports CRProcesso80.Processo

Partial Module B_FiltrosNovo77
    Public Function fQtdVetorFolha77() As Short
        ' If UBound6 or CShort raises an error, for example on a bound above 32767, the assignment
        ' is skipped and the function returns 0.
        On Error Resume Next
        fQtdVetorFolha77 = CShort(VBLibrary.VB6ArrayMethods.UBound6(vFolha, 1))
    End Function
End Module
