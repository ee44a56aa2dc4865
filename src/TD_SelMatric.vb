' Carries selection options, three of which are typed by CRSelMat80 enumerations.
Imports System.Runtime.InteropServices

Friend Structure TD_SelMatric
    Public Candidato As Short
    Public Cadastro As CRSelMat80.crEnumTipoCadastro
    Public Pessoa As CRSelMat80.crEnumTipoPessoa
    Public Situacao As CRSelMat80.crEnumUltimaSituacao
    ''' <summary>
    ''' Marshalled as VARIANT_BOOL, where True is -1, for COM callers.
    ''' </summary>
    <MarshalAs(UnmanagedType.VariantBool)> _
    Public PermiteSelecao As Boolean
    Public TituloQuadro As String
End Structure
