''' <summary>
''' Declares two record structures. TD_VctoEPIColabs is one row per person and item, with DataVcto
''' kept as text, and TD_Privilegio holds one String value per named function.
''' </summary>
Friend Structure TD_VctoEPIColabs
    ''' <summary>
    ''' Declared Long here, which is wider than the Integer person codes in the other structures, so
    ''' assigning it to them narrows the value.
    ''' </summary>
    Public CodPessoa As Long
    Public Matricula As Long
    Public NomePessoa As String
    Public EPI As String
    Public DataVcto As String
    Public Situacao As String
End Structure

Friend Structure TD_Privilegio
    Dim AltSitCol As String
    Dim CadRubr As String
    Dim CadRubFix As String
    Dim CadGrupos As String
    Dim CadFolhas As String
    Dim CadTabFaixas As String
    Dim SelFolhas As String
    Dim Movimento As String
    Dim FerParam As String
    Dim FerProgr As String
    Dim LicParam As String
    Dim LicProgr As String
    Dim RscSelec As String
    Dim FichaFin As String
    Dim ControleAtividades As String
    Dim CalendarioPagamento As String
End Structure
