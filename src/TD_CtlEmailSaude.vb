''' <summary>
''' Element type of the vEmailExameAusente, vEmailVencido15 and vEmailaVencer45 arrays in CR77Email.
''' It carries three Email strings, EmailSuperv, EmailSupervAlter and EmailMedico, and keeps
''' DataExame and DataProcesso as strings.
''' </summary>
Structure TD_CtlEmailSaude
    Dim P_EmpExMed As String
    Dim CodExameMedico As String
    Dim TipoEmail As Short
    Dim CodPessoaSuperv As Integer
    Dim CodPessoa As Integer
    Dim Matricula As Integer
    Dim Nome As String
    Dim Empresa As String
    Dim Filial As Short
    Dim P_EmpLotac As String
    Dim CodLotacao As String
    Dim DenLotacao As String
    Dim P_EmpCargo As String
    Dim CodCargo As String
    Dim DenCargo As String
    Dim EmailSuperv As String
    Dim EmailSupervAlter As String
    Dim EmailMedico As String
    Dim DataExame As String
    Dim DataProcesso As String
End Structure
