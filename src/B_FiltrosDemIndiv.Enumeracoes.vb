Option Strict Off
Option Explicit On

Partial Module B_FiltrosDemIndiv

    ''' <summary>
    ''' Identificação (Dados) das guias de filtro do demonstrativo, na numeração de
    ''' fMontaEstruturaFiltros: 1 empresa, 2 filial, 3 lotação, 4 cargo, 5 GPS, 6 tipo de pessoa,
    ''' 7 situação, 8 banco, 9 folha, 10 rubrica, 11 colaborador. sAjustaControles ajusta cada guia
    ''' por este número (3 "Visualiza Lotações desabilitadas", 11 "Visualiza Demitidos"...); os
    ''' nomes dos valores não correspondem às guias, só a numeração conta.
    ''' </summary>
    Public Enum eNFiltro As Short
        eFTLLotacao = 1
        eFTLRefCC = 2
        eFTLCentroCusto = 3
        eFTLReferencia = 4
        eFTLReferenciaGrupo = 5
        eFTLEmpresa = 6
        eFTLNivelAprov = 7
        eFTLHistorico = 8
        eFTLFolha = 9
        eFTLRubrica = 10
        eFTLFuncionario = 11
    End Enum

    ''' <summary>
    ''' Tipo de cálculo da folha (oModObj.CR_fGetTipoFolha): 3 é a folha de rescisão, a que o menu
    ''' de cálculo de rescisão exige.
    ''' </summary>
    Public Enum TTPFolha As Short
        Rescisao = 3
    End Enum

End Module
