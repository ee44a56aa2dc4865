''' <summary>
''' Declares four independent value types with no logic, which are passed between routines as
''' records. TD_Situacao carries the same lCodPess Integer as TD_ParamPessoa, so its rows can be
''' tied to a person by that code. TD_Proventos is a bare code, reference and value triple.
''' </summary>
Friend Structure TD_ParamPessoa
    Dim lCodPess As Integer
    Dim sNomePessoa As String
    Dim lNroMatr As Integer
    Dim lNroReg As Integer
    Dim iSituacao As Short
    Dim dtAdmis As String
    Dim dtIniAqs As String
    Dim dtIniAqsLP As String
    Dim dtTCtr As String
    Dim dtTProCtr As String
    Dim iNroFilial As Short
    ''' <summary>
    ''' This field is declared As String despite its prefix, so compare and store it as text.
    ''' </summary>
    Dim iCodCargo As String
    Dim sCodSindicato As String
    Dim sCodLotacao As String
    Dim TpBenef As String
    Dim DtNasc As String
    Dim CdMObra As String
    Dim CdAgMatr As String
    Dim DtOpcao As String
    Dim Horario As TD_CargaHoraria
End Structure

Friend Structure TD_Situacao
    Dim lCodPess As Integer
    Dim dtIniSit As Object
    Dim dtFimSit As Object
    Dim iSituacao As Short
    Dim iRISit As Short
    Dim iTpMvto As Short
    Dim DirMax As Single
    Dim Saldo As Single
    Dim Antecip As Single
End Structure

Friend Structure TD_Proventos
    Dim Rub As Short
    Dim Refer As Double
    Dim Valor As Double
End Structure

''' <summary>
''' Its four fields match the last four fields of TD_RegHistSal in name and type.
''' </summary>
Friend Structure TD_RegHistGrat
    Dim Empresa As String
    Dim Filial As Short
    Dim Matricula As Integer
    Dim Registro As Integer
End Structure
