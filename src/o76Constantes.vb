Option Strict Off
Option Explicit On
''' <summary>
''' The program's own return codes, message styles, option numbers and small enums that the
''' o-classes and forms use. Values are those the code itself shows (comparisons, literals used in
''' the same place, comments); the others are chosen and noted as such.
''' </summary>
Module o76Constantes

    '--------------------------------------------------------------------------
    ' Nome do módulo nas mensagens das rotinas (o76Rubricas: MODULO_NOME & " - rotina ...")
    '--------------------------------------------------------------------------
    Public Const MODULO_NOME As String = "Lantalia"

    '--------------------------------------------------------------------------
    ' Retorno das rotinas de dados (o76Rubricas): 0 com dados, 1 sem dados, 2 erro, as in the
    ' other o-classes; the two others are chosen.
    '--------------------------------------------------------------------------
    Public Const ROTINA_COM_DADOS As Short = 0
    Public Const ROTINA_SEM_DADOS As Short = 1
    Public Const ROTINA_COM_ERRO As Short = 2
    Public Const ROTINA_CANCELADA As Short = 3
    Public Const ROTINA_COM_SQL_INVALIDO As Short = 4

    '--------------------------------------------------------------------------
    ' Filtro de o76Rubricas.MontaSet (OpcaoVisual): f76RubricaCadastro adds 1 for the type and
    ' 2 for the composition; opening every rubric of the company is chosen as 4.
    '--------------------------------------------------------------------------
    Public Const RUBRICA_VISUAL_TIPO As Short = 1
    Public Const RUBRICA_VISUAL_COMPOS As Short = 2
    Public Const RUBRICA_VISUAL_TIPO_COMPOS As Short = 3
    Public Const RUBRICA_ABERTURA_FOLHA As Short = 4

    '--------------------------------------------------------------------------
    ' Estilo das mensagens passadas a oErr (terceiro argumento)
    '--------------------------------------------------------------------------
    Public Const MSGBOX_ERRO_OKOPTION As Integer = MsgBoxStyle.OkOnly + MsgBoxStyle.Critical
    Public Const MSGBOX_ATENCAO_OKOPTION As Integer = MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation

    '--------------------------------------------------------------------------
    ' Códigos de erro: the numbers o77CalendHeader passes to CR_ExibeErros for the same cases
    ' (1002 no connection, 1020 no database class, 1019 SQL not translated).
    '--------------------------------------------------------------------------
    Public Const CR_ERRO_CRIACAO_OBJ As Integer = 1002
    Public Const CR_ERRO_PARAMS_INSUFICIENTES As Integer = 1020
    Public Const ERR_TRADUZSQL As Integer = 1019

    '--------------------------------------------------------------------------
    ' Retorno de o76FichaFinHeader: 0 ok, 1 registro não encontrado, 2 erro
    '--------------------------------------------------------------------------
    Public Const MSG_OK As Short = 0
    Public Const MSG_REGISTRO_NAO_CONST As Short = 1
    Public Const MSG_ERRO_DE_SISTEMA As Short = 2

    '--------------------------------------------------------------------------
    ' Estilo e modo de CR_ExibeErros (o76FolhaResumo): 16 and the last argument 1 for the
    ' silent checks (1002/1020) and 0 otherwise, as o77CalendHeader passes them; the answer that
    ' repeats the statement is vbRetry, as o77CalendHeader tests it.
    '--------------------------------------------------------------------------
    Public Const sdtErro As Integer = MsgBoxStyle.Critical
    Public Const sdtContinuar As Integer = MsgBoxResult.Retry
    Public Const smtNormal As Integer = 0
    Public Const smtSilenciosa As Integer = 1

    '--------------------------------------------------------------------------
    ' Modo de edição das telas (f76SelRescisaoEditaNewDP: 0 nenhum, 1 inclusão, 2 alteração)
    '--------------------------------------------------------------------------
    Public Const cprEDModoNula As Short = 0
    Public Const cprEDModoInc As Short = 1
    Public Const cprEDModoAlt As Short = 2

    '--------------------------------------------------------------------------
    ' Sim/Não como valor de CheckBox (f77ExpFichaFinancNewFlex)
    '--------------------------------------------------------------------------
    Public Const eNao As Short = 0
    Public Const eSim As Short = 1

    '--------------------------------------------------------------------------
    ' Tipos de pick-list de f76FichaFinancCabec: 0 is the plain table list and 3 the lotação list,
    ' as other forms write them; 1 (the code tables read by cadCodDetAssunto/cadDenominacao) is
    ' chosen.
    '--------------------------------------------------------------------------
    Public Const imTabelaCadastro As Integer = 0
    Public Const imTabelaPreDefinida As Integer = 1
    Public Const imLOTACAO As Integer = 3

    ''' <summary>Number of a module for oFAD.CR_fGetOpcaoModulo (F_REM.F_sCarregaOpcoes: options 20 to 39).</summary>
    Public Enum TP_MODULO As Integer
        REMUNERACAO = 6
    End Enum

    ''' <summary>Style passed to oErr.CR_TrataErros / CR_ExibeErros by F_REM.F_sBuscaTpPessFol, F_s76DisparaCalculo and F_fDiasVlTransp.</summary>
    Public Enum TP_MATRIZ_ERRO As Integer
        SQL = 0
        SISTEMA = 16
    End Enum

    ''' <summary>
    ''' Remuneration for termination purposes (F_Opcoes.TipoRemFinsRescisorios): 1 to 4 select
    ''' opAprRem 0 to 3 (4 = the month before, SEFIP, i.e. the charges basis); 5 selects none.
    ''' </summary>
    Public Enum TP_LANTALIA As Short
        ENCARGOS = 4
        TODOS = 5
    End Enum

    ''' <summary>Return of o76VersaoPrograma.</summary>
    Public Enum CLASSE_ERRO As Short
        OK = 0
        SEM_DADOS = 1
        ERRO_SQL = 2
    End Enum

    ''' <summary>Yes/no flag (f76SelRescisaoEditaNewDP: lfVerif, and the style argument 0).</summary>
    Public Enum An As Short
        Nao = 0
        Sim = 1
    End Enum

    ''' <summary>Module number for oFAD.CR_fGetOpcaoModulo; other forms pass 9 for the same options.</summary>
    Public Enum MODULOS As Integer
        mdlREMUNERACAO = 9
    End Enum

    ''' <summary>Option numbers of that module; other forms pass 15 and 16 for the same lists.</summary>
    Public Enum OPCOES_LANTALIA As Integer
        MOV_LISTA_RUBRICAS = 15
        MOV_LISTA_FOLHAS = 16
    End Enum

    ' Retorno dos métodos das classes de dados (f76RubricaEdita compara .Retorno com Retorno.Normal).
    Public Enum Retorno
        Normal = 0
    End Enum

End Module
