' Declares two public-field structures that share vCodFatorRisco as a key. TD_SSTCodRisco holds
' one factor's measurement, limit, unit and classification values. TD_SSTCodRiscoEpi holds one
' equipment entry for a factor, so several entries can carry the same factor code. With Option
' Strict Off, the Object date fields accept implicit late-bound conversions when they are assigned
' or compared.
Option Strict Off
Option Explicit On
Imports CRCadPes80
Imports VB = Microsoft.VisualBasic

Friend Structure TD_SSTCodRisco
    Public vCodFatorRisco As String
    Public vDataRegistroOrig As Object
    Public vDataRegistro As Object
    Public vtpaval As Short
    Public vIntConc As Double
    Public vlimTolerancia As Double
    Public vunMed As Short
    Public vTecMedicao As String
    Public vinsalubridade As String
    Public vpericulosidade As String
    Public vaposentEsp As String
    Public vUtilizaEPC As Short
    Public vEficaciaEPC As String
    Public vUtilizaEPI As Short
    Public vCodGrupoRisco As Short
    Public vCodRisco As Short
    Public vDenominacaoRisco As String
    ''' <summary>
    ''' This date is a String, unlike the two Object registration dates above, so treat it as text.
    ''' </summary>
    Public vDataEliminacaoRisco As String
    Public vdscFatRisc As String

End Structure

Friend Structure TD_SSTCodRiscoEpi
    Public vCodFatorRisco As String
    Public vCodEquipamento As String
    Public vtpEpiEpc As Short
    Public vcaEPI As String
    Public vEficaciaEPI As String
    Public vDscEpi1 As String
    Public vDscEpi2 As String
    Public vDscEpi3 As String
    Public vDscEpi4 As String
    Public vMedProtecao As String
    Public vCondFuncto As String
    Public vPrzValid As String
    Public vPeriodicTroca As String
    Public vHigienizacao As String
    Public vUsoIninterrupto As String
End Structure
