Imports System
Imports System.Runtime.InteropServices

''' <summary>
''' Fields declared with Dim inside a Structure are Public, so Denom and the members of the other
''' Dim-based structures below are visible anywhere the Friend type is.
''' </summary>
Friend Structure TD_TipoAfast
    Dim Denom As String
End Structure

Friend Structure TD_Selecao
    Public TipoCalculo As CRPDR80.crEnumTipoCalculo
    Public DtInicioIntervalo As String
    Public DtFinalIntervalo As String
    Public MatrInicial As Integer
    Public MatrFinal As Integer
    Public CodCargo As String
    Public CodSindicato As String
    Public CodLotacao As String
    Public CodGPS As Short
    ''' <summary>
    ''' VariantBool marshals this flag as a 16-bit VARIANT_BOOL, where True is -1 and False is 0,
    ''' when the structure crosses into COM or unmanaged code.
    ''' </summary>
    <MarshalAs(UnmanagedType.VariantBool)> _
    Public FeriasCoeltivas As Boolean
    <MarshalAs(UnmanagedType.VariantBool)> _
    Public TemAbono As Boolean
    <MarshalAs(UnmanagedType.VariantBool)> _
    Public Tem13Sal As Boolean
    Public IDRescColetiva As String 'Incluso para pagar a rescisao coletiva
    Public IDFeriasMassa As String
End Structure

Friend Structure TD_Selfolha
    Dim CodFolha As String
    Dim CodFolApr As String
    Dim Tipo As Short
    Dim Compet As Integer
    ''' <summary>
    ''' Being Object, these three fields can hold a value of any type, including Nothing.
    ''' </summary>
    Dim DtVigencia As Object
    Dim DtFimVig As Object
    Dim DataCompetComplem As Object
    Dim Carac As Short
    Dim Valid As Short
    ''' <summary>
    ''' Marshalled as a VARIANT_BOOL, like the flags in TD_Selecao.
    ''' </summary>
    <MarshalAs(UnmanagedType.VariantBool)> _
    Dim Fechada As Boolean
    <MarshalAs(UnmanagedType.VariantBool)> _
    Dim Edita As Boolean
    Dim UsrPriv As String
End Structure

Friend Structure TD_Subgrupos
    Dim SbGrp As Short
    Dim DenSbGrp As String
    Dim Valor As Double
    Dim IdNroColab As Short
End Structure
