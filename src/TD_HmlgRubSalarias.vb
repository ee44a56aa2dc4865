''' <summary>
''' The lowercase note under each field gives the table and column its value maps to.
''' </summary>
Structure TD_HmlgRubSalarias

    Dim DataCompet As Integer
    'crhmlsal datacompet

    Dim TPFormacao As Short
    'crhmlsal tipoformacao
    '1 = RMU  2= rub

    Dim TPSalario As Short
    'crhmlsal tipo Salario

    Dim TipoRubrica As Short
    'CRMUN.RHR_ModeloRubr.RubRdModB
    '0=inativo - não exportar
    '1=Vencimentos (Rendimentos gerais)   
    '2=Vantagens
    '3=Descontos
    '4=Informativos não tributáveis
    '9 = Base INSS e ou FGTS (Empresa) 'Rubricas 9012 e 9024 9004

    Dim CodEspRubr As String

    ''' <summary>
    ''' The two codes differ in type: CodAgrupRubr is text, CDTipoRubrica is a Short.
    ''' </summary>
    Dim CodAgrupRubr As String
    'crhmlsalrub rubcodigext

    Dim CDTipoRubrica As Short
    'crhmlsalrub rubcodext 

    Dim VLRubrica As Double
    'crhmlsalrub valor 

    Dim NrSequencialProduto As Double
    'crhmlsalprodref seq

    Dim VLBaseCalculo As Double
    'crhmlsalprodref valbasecalc

    Dim NRQuantidadeProdutos As Double
    'crhmlsalprodref qtd

    Dim PCPercentualRubrica As Double
    'crhmlsalrubref percentual

    Dim NRHoras As Double
    'crhmlsalrubref horas


    Dim CDRubricaExterna As Short


    ''' <summary>
    ''' Amounts here are Double, so stored values carry binary fractions.
    ''' </summary>
    Dim VLVerbaRescisoria As Double 'For SEFIP

    Dim CDIncidenteTributacao As String 'For e-Social

    Dim CDIndicadorIntegracaoBaseCalculo As String 'For e-Social

    Dim DenominacaoCodigo As String

End Structure
