' Declares public Integer enumerations with no explicit values, so members are numbered from zero
' in declaration order. For example, crCalculo is 0, crCancelamento is 1 and crVerifTotalidade is
' 2. Inserting or reordering a member shifts every later value, including any number already
' stored.
Option Explicit On
Imports CRCadPes80
Imports VB = Microsoft.VisualBasic

'==========================================================================
'TYPEs para o modulo mdlPDR ( modulo que faz o calculo e o pagamento do PDR )
'==========================================================================
Public Enum crEnumPDROperacao As Integer
    crCalculo
    crCancelamento
    crVerifTotalidade
End Enum
Public Enum crEnumPDRChamada As Integer
    cr0ModoNormal
    cr1ModoGlobal
End Enum
''' <summary>
''' A newly declared variable of this type defaults to 0, which is crSemAvisoPrevio.
''' </summary>
Public Enum crTipoAvisoPrevio As Integer
    crSemAvisoPrevio
    crIndenizado
    crTrabalhado
End Enum
Public Enum crOrigemSolicitacao As Integer
    crDeptoRecursosHumanos
    crGestorViaPortal
End Enum
Public Enum crEnumTBSModoMontaSet As Integer
    e0tbsSemDatas
    e1tbsComDatas
End Enum
Public Enum crEnumOpRegistry As Integer
    cr0LeRegistry
    cr1GravaRegistry
End Enum
Public Enum crEnumTipoRestricao As Integer
    cr0RestricaoEmpresa
    cr1RestricaoFilial
    cr2RestricaoLotacao
End Enum
