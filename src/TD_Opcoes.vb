Imports System.Runtime.InteropServices

''' <summary>
''' Booleans marshal as VARIANT_BOOL, with True as -1. Other options are Short or String codes.
''' </summary>
Structure TD_Opcoes

    <MarshalAs(UnmanagedType.VariantBool)> Dim DesprezaMovOriginal As Boolean
    <MarshalAs(UnmanagedType.VariantBool)> Dim LancFutSemParCalc As Boolean
    <MarshalAs(UnmanagedType.VariantBool)> Dim DeducPAFeriasPerdido As Boolean 'Dedução do PA de Férias Não Gozadas (No Semestre)

    <MarshalAs(UnmanagedType.VariantBool)> Dim ProcGfipFolhaEncerrada As Boolean

    Dim CodRubricaImportacao As Short

    <MarshalAs(UnmanagedType.VariantBool)> Dim PermiteRescApropCalc As Boolean

    <MarshalAs(UnmanagedType.VariantBool)> Dim PermiteExclProgSemCancel As Boolean

    <MarshalAs(UnmanagedType.VariantBool)> Dim RetencaoGpsCompet As Boolean

    Dim MetodoRateio As Short

    <MarshalAs(UnmanagedType.VariantBool)> Dim AvisaLancDuplo As Boolean
    <MarshalAs(UnmanagedType.VariantBool)> Dim VincEspFolhaUsr As Boolean

    ''' <summary>
    ''' Whole days only, at most 32767.
    ''' </summary>
    Dim DiasMensFerias As Short

    Dim TpPessoaMensFerias As String

    Dim TpSituacaoMensFerias As String

    <MarshalAs(UnmanagedType.VariantBool)> Dim TrctUtilizaRubPreDeter As Boolean
    Dim TrctNroGrupoRubPreDeter As Short

    Dim TipoRemFinsRescisorios As Short

    'Conteúdo de causas da rescisão para cálculo de aviso prévio proporcional.
    '"1" = para o campo de dispensa sem justa causa por iniciativa do empregador, e; "7" para a opção de dispensa sem justa causa por iniciativa do empregador, sem correspondencia a Justa Causa.
    Dim CausasRescAvisoProporcional As String

    'Se marcado comp 3 dias para os funcionários que completaram 12 meses, mas não tem 3 anos.
    Dim TresDiasAvisoPrevioSegundoAno As Short

    Dim HomologNetNroGrupoRubricas As Short

    ''' <summary>
    ''' A second group number, separate from TrctNroGrupoRubPreDeter.
    ''' </summary>
    Dim TrctNroGrupoRubPreDeterP2685 As Short

    ''' <summary>
    ''' Contract type codes are String, so leading zeros are kept.
    ''' </summary>
    Dim CodTipoContratoAnterior As String
    Dim CodTipoContratoNovo As String

    Dim ApurSalReqDesemprego As Short

    <MarshalAs(UnmanagedType.VariantBool)> Dim CancelamentoCalcSupervisor As Boolean

    Dim ESNroGrupoMultiplosVinculos As Short

    Dim ESNroGrupoPensaoAlimenticia As Short

    <MarshalAs(UnmanagedType.VariantBool)> Dim CadRubFixasEstrut As Boolean

    <MarshalAs(UnmanagedType.VariantBool)> Dim DataRetornoPosTerminoFerias As Boolean 'Permitir trabalhar com férias em DSR

End Structure
