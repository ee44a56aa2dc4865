Structure TD_LicPremio

    ''' <summary>
    ''' Integer here, but Short in TD_MITADEX and TD_ConexLoginAtivo. Values above 32767 do not fit
    ''' those.
    ''' </summary>
    Dim NroEstacao As Integer

    Dim CodPessoa As Integer

    ''' <summary>
    ''' Period dates are String fields, while CompetPagamento is an Integer.
    ''' </summary>
    Dim InicPerAquisitivo As String

    Dim FimPerAquisitivo As String

    Dim InicUsofruicao As String

    Dim FimUsofruicao As String
    Dim AbonoPecuniario As Short
    '*-------------------------------------------------
    '*- Variavel de campos do novo mdd de licenca premio
    '*-------------------------------------------------
    Dim TipoLicenca As String
    Dim CompetPagamento As Integer
    '// Inicio Inclusao Campos Historico Gozo
    Dim NroDias As Short
    Dim Status As String
    Dim Situacao As Short
    Dim Observacao As String
    Dim AlteracaoManual As Short
    '// Fim Inclusao Campos Historico Gozo
End Structure
