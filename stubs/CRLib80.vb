' Stand-in for the maker's utility library CRLib80: the module CRBiblioteca (the value of a
' masked text box without its mask literals, a database value with NULL read as nothing, a
' string formatter) and its enums. crEnumTipoErro is the kind of an error record (TD_Erro), the
' display mode of CR77Lib.oErr.CR_ExibeErros. crEnumValCompetencia is the answer of
' CR77Lib.oLib.CR_fValidaCompetencia: the code compares it with 0 for a valid pay period, so
' every "valid" spelling is 0 and every "invalid" spelling 1. crEnumOpcoesTodas is the mode of
' oModObj.CR_sCarregaFiliais / CR_sCarregaTpPess: crTBTodos (3) puts the "TODAS"/"TODOS" entry
' first, crTBSel (2) lists the entries only. Trata_String writes text fields in upper case, so
' Trata_String(TS_STR, "Todas", ...) gives that entry's text.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms

Namespace Global.CRLib80

    Public Enum crEnumValCompetencia
        crOK = 0
        CompetenciaOK = 0
        CR_ValCompetencia_Success = 0
        CR_VC_OK = 0
        crValCompetCorreta = 0
        crValCompetenciaOK = 0
        crValCompetOk = 0
        crValOK = 0
        CompetMMAAAAok = 0
        crECompetenciaValida = 0
        crEnumValCompCorreta = 0
        CRENUMVALCOMPOK = 0
        ValCompetOK = 0
        COMP_INVALIDA = 1
        CompetInconsistente = 1
        CR_INVALIDA = 1
    End Enum

    ''' <summary>Kind of an error record (TD_Erro.Tipo), the mode CR77Lib.oErr.CR_ExibeErros takes as its last argument.</summary>
    Public Enum crEnumTipoErro
        crErroNormal = 0
        crErroSilencioso = 2
    End Enum

    Public Enum crEnumOpcoesTodas
        crTBSel = 2
        crTBTodos = 3
    End Enum

    Public Module CRBiblioteca

        ''' <summary>Kind argument of Trata_String: the value is text.</summary>
        Public Const TS_STR As Integer = 1
        ''' <summary>Size argument of Trata_String: keep the text's own length.</summary>
        Public Const TF_TAMANHO_VARIAVEL As Integer = 0

        ''' <summary>
        ''' The value typed in a (masked) text box, without the mask's literals and prompt
        ''' characters: "01/2024" in a "##/####" box gives "012024", an empty box "".
        ''' </summary>
        Public Function GetTextBoxValue(ByVal pCaixa As Object) As String
            If pCaixa Is Nothing Then Return ""
            If TypeOf pCaixa Is MaskedTextBox Then
                Dim m As MaskedTextBox = DirectCast(pCaixa, MaskedTextBox)
                ' Read from the mask's provider: switching TextMaskFormat raises TextChanged again
                ' and, inside a Change handler under Mono, still gives the literals.
                If m.Mask <> "" Then Return m.MaskedTextProvider.ToString(False, False).Trim()
                Return m.Text.Trim()
            End If
            If TypeOf pCaixa Is Control Then Return DirectCast(pCaixa, Control).Text.Trim()
            If TypeOf pCaixa Is String Then Return CStr(pCaixa).Trim()
            Return CStr(pCaixa.Text).Trim()
        End Function

        ''' <summary>
        ''' A database value (an ADODB.Field or its Value) with NULL given as Nothing, which reads
        ''' as 0 in a number and "" in a text.
        ''' </summary>
        Public Function GetDBValue(ByVal pCampo As Object) As Object
            Dim v As Object = pCampo
            If TypeOf v Is ADODB.Field Then v = DirectCast(v, ADODB.Field).Value
            If v Is Nothing OrElse IsDBNull(v) Then Return Nothing
            Return v
        End Function

        ''' <summary>
        ''' Formats pValor for a list entry or a fixed-width field: a text (TS_STR) trimmed and in
        ''' upper case, a number with pDecimais decimal places; with TF_TAMANHO_VARIAVEL at its own
        ''' length, otherwise cut or padded with spaces to pTamanho characters (pAlinhamento 1 =
        ''' right-aligned).
        ''' </summary>
        Public Function Trata_String(ByVal pTipo As Integer, ByVal pValor As Object, ByVal pTamanho As Integer, ByVal pAlinhamento As Integer, ByVal pDecimais As Integer) As String
            Dim s As String
            If pValor Is Nothing OrElse IsDBNull(pValor) Then
                s = ""
            ElseIf pTipo <> TS_STR AndAlso IsNumeric(pValor) Then
                s = Format(CDbl(pValor), If(pDecimais > 0, "0." & New String("0"c, pDecimais), "0"))
            Else
                s = CStr(pValor).ToUpper(VBLibrary.VB6Methods.PtBR)
            End If
            s = s.Trim()
            If pTamanho = TF_TAMANHO_VARIAVEL OrElse pTamanho <= 0 Then Return s
            If s.Length > pTamanho Then s = s.Substring(0, pTamanho)
            Return If(pAlinhamento = 1, s.PadLeft(pTamanho), s.PadRight(pTamanho))
        End Function

    End Module

End Namespace
