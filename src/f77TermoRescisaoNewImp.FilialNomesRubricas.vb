' Supports the termination-term form by loading branch settings and mapping item codes to
' printable labels. fPesqPrRmgFil fills the shared fields inscr_empr and cod_ativ from the
' branch's parameter rows and reports success as 0 or failure as -1. cbFilial_Click stores the
' selected branch in iNroFilial and fills the three representative text boxes through tiered
' parameter lookups. fGeraNomeDesc and fGeraNomeProv turn deduction and earning codes into label
' text, and fExtraiValor trims trailing zeros from a value's text form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VB6
Partial Friend Class f77TermoRescisaoNewImp
	Inherits VB6Form

    ''' <summary>
    ''' Returns 0 when both inscr_empr and cod_ativ end up non-blank, and -1 when either is blank or
    ''' an error is not retried or ignored.
    ''' </summary>
    Private Function fPesqPrRmgFil(ByRef PNroFilial As Object) As Short
        Dim sSQL As String = "", rs As ADODB.Recordset = Nothing
        Dim cmd As ADODB.Command

        On Error GoTo L1

        ' Both fields are cleared first so that values left by an earlier branch cannot pass the
        ' blank check below.
        inscr_empr = ""
        cod_ativ = ""

        sSQL = "SELECT * FROM PARAMETRO_FILIAL WHERE parFilCodEmpresa = ?"
        sSQL = sSQL & " AND parFilNroFilial = ?"
        ' Rows with sequences 1 to 5 are fetched, but only sequences 1 and 3 are read; if a
        ' sequence appears twice, the last row read wins.
        sSQL = sSQL & " AND parFilNroSequencial > 0 AND parFilNroSequencial < 6"

        cmd = New ADODB.Command
        cmd.ActiveConnection = HSIS.BDConexao
        cmd.CommandText = sSQL
        ' The parameter size is the company code's length plus one, so the bound value is never
        ' cut short.
        cmd.Parameters.Append(cmd.CreateParameter("CodEmpresa", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Len(CStr(HSIS.CodEmpresa)) + 1, HSIS.CodEmpresa))
        cmd.Parameters.Append(cmd.CreateParameter("NroFilial", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , PNroFilial))

        rs = cmd.Execute()

        Do While rs.EOF = False

            Select Case rs.Fields("parFilNroSequencial").Value

                Case 1
                    inscr_empr = Trim(CStr(rs.Fields("parFilConteudoParam").Value))
                Case 3
                    cod_ativ = Trim(CStr(rs.Fields("parFilConteudoParam").Value))

            End Select

            rs.MoveNext()

        Loop

        ' Or in VB evaluates both sides, and a single blank field is enough to fail.
        If inscr_empr = "" Or cod_ativ = "" Then
            Call oErr.CR_Msg(261, 16, "Termo de Rescisão")
            fPesqPrRmgFil = -1
            GoTo FIM
        End If

        fPesqPrRmgFil = 0

L0:
FIM:
        ' FIM and L0 both lead to this cleanup, so the recordset is closed on success, on the
        ' blank-field failure and after an unhandled error.
        If rs IsNot Nothing Then
            rs.Close()
        End If
        rs = Nothing
        sSQL = ""
        Exit Function

L1:
        ' Retry runs the failing statement again and Ignore continues at the next statement; any
        ' other answer sets -1 and resumes at the cleanup.
        Select Case oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Termo de Rescisão")
            Case TrataErros.vbRetry
                Resume
            Case TrataErros.vbIgnore
                Resume Next
        End Select

        fPesqPrRmgFil = -1
        Resume L0

    End Function

    Private Function fExtraiValor(ByVal pValTexto As Object) As String
        Dim sVal As String

        sVal = CStr(pValTexto)

        ' Each check looks only at the last character, and CDbl raises an error if it is not
        ' numeric. For example, "12.50" loses one zero and becomes "12.5", while "12.00" becomes
        ' "12.0", and then the second check cuts two characters to give "12".
        If CDbl(VB.Right(sVal, 1)) = 0 Then
            sVal = Mid(sVal, 1, VB6Methods.Len6(sVal) - 1)
        End If
        If CDbl(VB.Right(sVal, 1)) = 0 Then
            sVal = Mid(sVal, 1, VB6Methods.Len6(sVal) - 2)
        End If

        fExtraiValor = sVal

    End Function

    ''' <summary>
    ''' Maps deduction codes to label text; any code not listed returns an empty string.
    ''' </summary>
    Private Function fGeraNomeDesc(ByVal pCodRubrica As Object) As String
        fGeraNomeDesc = ""

        Select Case pCodRubrica
            Case 1000
                fGeraNomeDesc = "Pensão Alimentícia"
            Case 1030
                fGeraNomeDesc = "Aviso-Prévio Indenizado"
            Case 1121
                fGeraNomeDesc = "Previdência Social"
            Case 1142
                fGeraNomeDesc = "IRRF sobre 13º Salário"

            Case 1010
                fGeraNomeDesc = "Adiantamento Salarial"
            Case 1040
                fGeraNomeDesc = "Multa Art. 480/CLT"
            Case 1122
                fGeraNomeDesc = "Previdência Social 13º Salário"

            Case 1020
                fGeraNomeDesc = "Adiantamento de 13º Salário"
            Case 1050
                fGeraNomeDesc = "Empréstimo em Consignação"
            Case 1141
                fGeraNomeDesc = "IRRF"

        End Select

    End Function

    ''' <summary>
    ''' Maps earning codes to label text, with an empty string for unlisted codes; placeholders such
    ''' as xx, aaa and __ are returned as-is.
    ''' </summary>
    Private Function fGeraNomeProv(ByVal pCodRubrica As Object) As String

        fGeraNomeProv = ""

        Select Case pCodRubrica

            'HRS - PROVENTOS
            Case 5000
                fGeraNomeProv = "Saldo de xx/dias Salário (líquido de yy/faltas acrescidas do DSR)"
            Case 5300
                fGeraNomeProv = "Adicional de Insalubridade"
            Case 5600
                fGeraNomeProv = "Horas Extras aaa horas xxx%"
            Case 5700
                fGeraNomeProv = "Gorjetas"

            Case 6000
                fGeraNomeProv = "Multa Art. 477, Par. 8º/CLT"
            Case 6300
                fGeraNomeProv = "13º Salário Proporcional __/12 avos"
            Case 6500
                fGeraNomeProv = "Férias Proporcionais __/12 avos"
            Case 6800
                fGeraNomeProv = "Terço Constitucional de Férias"
            Case 7100
                fGeraNomeProv = "Férias (Aviso-Prévio Indenizado)"

                'VAR - PROVENTOS
            Case 5100
                fGeraNomeProv = "Comissões"
            Case 5400
                fGeraNomeProv = "Adicional de Periculosidade"
            Case 5800
                fGeraNomeProv = "Descanso Semanal Remunerado (DSR)"

            Case 6100
                fGeraNomeProv = "Multa Art. 479/CLT"
            Case 6400
                fGeraNomeProv = "13º Salário Exercício AAAA1 __/12 avos"
            Case 6600
                fGeraNomeProv = "Férias Venc.Per.Aqs. dd/mm/AAAA1 a dd-1/mm/AAAA2 __/12 avos"
            Case 6900
                fGeraNomeProv = "Aviso-Prévio Indenizado"

                'ADC - PROVENTOS
            Case 5200
                fGeraNomeProv = "Gratificações"
            Case 5500
                fGeraNomeProv = "Adicional Noturno aaa horas xxx%"
            Case 5900
                fGeraNomeProv = "Reflexo do DSR sobre Salário Variável"
            Case 6200
                fGeraNomeProv = "Salário-Família"
            Case 7000
                fGeraNomeProv = "13º Salário (Aviso-Prévio Indenizado)"

        End Select

    End Function


    Private Sub sImprimeBkp()

    End Sub

    Private Sub cbFilial_Click() Handles cbFilial.Click

        Dim sValor As String = ""

        ' With no selection the branch is -1, and that value is still passed to the first lookup
        ' of each field.
        If Me.cbFilial.ListIndex = -1 Then
            iNroFilial = -1
        Else
            iNroFilial = Me.cbFilial.ItemData(Me.cbFilial.ListIndex)
        End If

        sValor = ""
        ' Each of the three fields uses the same chain: the branch-level parameter first, then the
        ' shared parameter at branch 0, then the same parameter number at tier 0. For the four
        ' custom IDs listed, any tier-1 result is discarded so the tier-0 value is used. For
        ' example, with a blank branch value and CustomID "CST0033", the tier-1 value is dropped
        ' and tier 0 supplies the text.
        Call CR77Lib.oFAD.CR_fGetParamGEF(2, HSIS.CodEmpresa, iNroFilial, 43, sValor)
        If Trim(sValor) = "" Then
            Call CR77Lib.oFAD.CR_fGetParamGEF(1, HSIS.CodEmpresa, 0, 33, sValor)
            If HSIS.CustomID = "CST0038" Or HSIS.CustomID = "CST0033" Or HSIS.CustomID = "CST0019" Or HSIS.CustomID = "CST0046" Then
                sValor = ""
            End If
        End If
        If Trim(sValor) = "" Then
            Call CR77Lib.oFAD.CR_fGetParamGEF(0, HSIS.CodEmpresa, 0, 33, sValor)
        End If
        txNomePreposto.Text = sValor

        ' sValor is reset before each field so a value from the previous field cannot carry over.
        sValor = ""
        Call CR77Lib.oFAD.CR_fGetParamGEF(2, HSIS.CodEmpresa, iNroFilial, 44, sValor)
        If Trim(sValor) = "" Then
            Call CR77Lib.oFAD.CR_fGetParamGEF(1, HSIS.CodEmpresa, 0, 34, sValor)
            If HSIS.CustomID = "CST0038" Or HSIS.CustomID = "CST0033" Or HSIS.CustomID = "CST0019" Or HSIS.CustomID = "CST0046" Then
                sValor = ""
            End If
        End If
        If Trim(sValor) = "" Then
            Call CR77Lib.oFAD.CR_fGetParamGEF(0, HSIS.CodEmpresa, 0, 34, sValor)
        End If
        txRGPreposto.Text = sValor

        sValor = ""
        Call CR77Lib.oFAD.CR_fGetParamGEF(2, HSIS.CodEmpresa, iNroFilial, 45, sValor)
        If Trim(sValor) = "" Then
            Call CR77Lib.oFAD.CR_fGetParamGEF(1, HSIS.CodEmpresa, 0, 35, sValor)
            If HSIS.CustomID = "CST0038" Or HSIS.CustomID = "CST0033" Or HSIS.CustomID = "CST0019" Or HSIS.CustomID = "CST0046" Then
                sValor = ""
            End If
        End If
        If Trim(sValor) = "" Then
            Call CR77Lib.oFAD.CR_fGetParamGEF(0, HSIS.CodEmpresa, 0, 35, sValor)
        End If

        txCargoPreposto.Text = sValor

    End Sub


End Class
