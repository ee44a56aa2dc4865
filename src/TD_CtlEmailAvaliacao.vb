''' <summary>
''' Element type of the vEmailAvaliacaoLiberacao and vEmailAvaliacaoAviso arrays in CR77Email.
''' Fields fall into blocks: dates as strings; Edicao, CodNivel, Periodo and the three Fim* Short
''' fields; the supervisor's code, number, name and Email; the same four for the person; then
''' company, filial, lotação and cargo codes, each beside its Den* text.
''' </summary>
Structure TD_CtlEmailAvaliacao
    Dim TipoEmail As Short ' 1=Liberação; 2=Avisos
    Dim DataProcesso As String
    Dim DataInicio As String
    Dim DataFim As String

    Dim Edicao As String
    Dim CodNivel As Short
    Dim Periodo As Short
    Dim FimAvalAuto As Short
    Dim FimAvalGestor As Short
    Dim FimAvalFinal As Short
    Dim CodPessoaSuperv As Integer
    Dim MatriculaSuperv As Integer
    Dim NomeSuperv As String
    Dim EmailSuperv As String

    Dim CodPessoa As Integer
    Dim Matricula As Integer
    Dim Nome As String
    Dim Email As String

    Dim CodEmpresa As String
    Dim DenEmpresa As String
    Dim NroFilial As Short
    Dim DenFilial As String
    Dim P_EmpLotac As String
    Dim CodLotacao As String
    Dim DenLotacao As String
    Dim P_EmpCargo As String
    Dim CodCargo As String
    Dim DenCargo As String

End Structure
