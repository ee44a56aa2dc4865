' Fills in branch-related data for this form. One routine reads two branch parameter rows from
' PARAMETRO_FILIAL into the form-level fields inscr_empr and cod_ativ, and reports whether both
' were found. The branch combo's click handler stores the selected branch number in iNroFilial. It
' then fills the three representative text boxes, trying several parameter sources in turn for
' each one. Two lookup functions turn numeric item codes into fixed deduction and earning labels.
' A small helper trims trailing zero characters from numeric text.
Partial Friend Class f77TermoRescisaoP2685Imp
	Inherits VBLibrary.VB6Form

    ' Definição de Variáveis \


    ' Função que verifica a parametrização da Filial
    ' no menu de Parametros > FG0031 > Empresa/Filial
    '********************************************
    Private Function fPesqPrRmgFil(ByRef PNroFilial As Object) As Short
        ' no parFilNroSequencial, para pegar o valor da inscr_empr deve utilizar 1
        ' e para Cod_Ativ o parFilNroSequencial = 3

        Dim SQL As String = ""

        ' Any runtime error jumps to RotErro, which may retry the statement, skip it, or end the
        ' function with a failure result.
        On Error GoTo RotErro

        ' Cleared first so that a missing row leaves the field blank and trips the check below,
        ' instead of keeping a value from an earlier branch.
        inscr_empr = ""
        cod_ativ = ""

        SQL = "SELECT * FROM PARAMETRO_FILIAL WHERE parFilCodEmpresa = ?"

        SQL = SQL & " AND parFilNroFilial = ?"
        ' Sequence numbers 1 to 5 are fetched, but the loop keeps only 1 and 3 and ignores the
        ' rest.
        SQL = SQL & " AND parFilNroSequencial > 0 AND parFilNroSequencial < 6"
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = CR77LibLogin.HSIS.BDConexao
        Cmd.CommandText = SQL
        ' Company code and branch number are bound in the same order as the two placeholders in
        ' the SQL text.
        Cmd.Parameters.Append(Cmd.CreateParameter("parFilCodEmpresa", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, CR77LibLogin.HSIS.CodEmpresa))
        Cmd.Parameters.Append(Cmd.CreateParameter("parFilNroFilial", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , PNroFilial))
        Dim Rst As ADODB.Recordset = Cmd.Execute()
        Do While Not Rst.EOF
            ' If a sequence number appears on more than one row, the last row read overwrites the
            ' earlier value.
            Select Case Rst.Fields("parFilNroSequencial").Value
                Case 1
                    inscr_empr = Trim(Rst.Fields("parFilConteudoParam").Value)
                Case 3
                    cod_ativ = Trim(Rst.Fields("parFilConteudoParam").Value)
            End Select
            Rst.MoveNext()
        Loop

        ' Both values are required. If either is blank after trimming, an error message is shown
        ' and the function returns -1.
        If inscr_empr = "" Or cod_ativ = "" Then
            CR77Lib.oErr.CR_Msg(261, vbCritical + vbOKOnly, "Termo de Rescisão")
            fPesqPrRmgFil = -1
            GoTo Fim
        End If

        ' False converts to 0 in a Short, which means success. The True set in the error path
        ' converts to -1, the same result as a missing value.
        fPesqPrRmgFil = False
Fim:
        ' Rst stays Nothing if the error happened before Execute, so closing it is guarded.
        If Not Rst Is Nothing Then
            Rst.Close()
        End If
        Rst = Nothing
        SQL = ""
        Exit Function

RotErro:
        ' A handler result of 4 retries the failing statement and 5 continues after it. Any other
        ' result marks failure and goes to cleanup.
        Select Case CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Termo de Rescisão")
            Case 4
                Resume
            Case 5
                Resume Next
        End Select
        fPesqPrRmgFil = True
        Resume Fim

    End Function
    '***************************************
    Private Function fExtraiValor(ByVal pValTexto) As String
        '***************************************
        fExtraiValor = pValTexto
        ' Drops one trailing zero, so "12.50" becomes "12.5". The comparison converts the last
        ' character to a number.
        If Strings.Right(fExtraiValor, 1) = 0 Then
            fExtraiValor = Mid(fExtraiValor, 1, VBLibrary.VB6Methods.Len6(fExtraiValor) - 1)
        End If
        If Strings.Right(fExtraiValor, 1) = 0 Then
            fExtraiValor = Mid(fExtraiValor, 1, VBLibrary.VB6Methods.Len6(fExtraiValor) - 2)
        End If
    End Function

    Private Function fGeraNomeDesc(ByVal pCodRubrica) As String
        '***************************************
        fGeraNomeDesc = ""

        ' Codes not listed fall through and return an empty string.
        Select Case pCodRubrica
            Case 1000
                fGeraNomeDesc = "Pensão Alimentícia"
            Case 1010
                fGeraNomeDesc = "Adiantamento Salarial"
            Case 1020
                fGeraNomeDesc = "Adiantamento de 13º Salário"
            Case 1030
                fGeraNomeDesc = "Aviso-Prévio Indenizado"
            Case 1121
                fGeraNomeDesc = "Previdência Social"
            Case 1122
                fGeraNomeDesc = "Previdência Social 13º Salário"
            Case 1141
                fGeraNomeDesc = "IRRF"
            Case 1142
                fGeraNomeDesc = "IRRF sobre 13º Salário"
        End Select

    End Function

    Private Function fGeraNomeProv(ByVal pCodRubrica) As String
        '***************************************
        fGeraNomeProv = ""

        ' The underscore blanks are part of the returned text; for example, 6300 gives "13º
        ' Salário Proporcional ___/12 avos". Codes not listed return an empty string.
        Select Case pCodRubrica
            Case 5000
                fGeraNomeProv = "Saldo de Salário ___/dias      (líquido de ___/faltas e DSR)"
            Case 5100
                fGeraNomeProv = "Comissões"
            Case 5200
                fGeraNomeProv = "Gratificações"
            Case 5300
                fGeraNomeProv = "Adicional de Insalubridade ___%"
            Case 5400
                fGeraNomeProv = "Adicional de Periculosidade ___%"
            Case 5500
                fGeraNomeProv = "Adicional Noturno ___ horas a ___%"
            Case 5610
                fGeraNomeProv = "Horas Extras ___ horas a ___%"
            Case 5700
                fGeraNomeProv = "Gorjetas"
            Case 5800
                fGeraNomeProv = "Descanso Semanal Remunerado (DSR)"
            Case 5900
                fGeraNomeProv = "Reflexo do DSR sobre Salário Variável"
            Case 6000
                fGeraNomeProv = "Multa Art. 477, Par. 8º/CLT"
            Case 6200
                fGeraNomeProv = "Salário-Família"
            Case 6300
                fGeraNomeProv = "13º Salário Proporcional ___/12 avos"
            Case 6410
                fGeraNomeProv = "13º Salário Exercício _____ - __/12 avos"
            Case 6500
                fGeraNomeProv = "Férias Proporcionais ___/12 avos"
            Case 6610
                fGeraNomeProv = "Férias Venc.Per.Aquis. ___/___/____ a ___/___/____"
            Case 6800
                fGeraNomeProv = "Terço Constitucional de Férias"
            Case 6900
                fGeraNomeProv = "Aviso-Prévio Indenizado ___/dias"
            Case 7000
                fGeraNomeProv = "13º Salário (Aviso-Prévio Indenizado)"
            Case 7100
                fGeraNomeProv = "Férias (Aviso-Prévio Indenizado)"
        End Select

    End Function

    Private Sub cbFilial_Click() Handles cbFilial.Click
        Dim vAux As String = ""

        ' With no selection, ListIndex is -1 and the branch is stored as -1. Otherwise the item's
        ' data holds the branch number.
        If cbFilial.ListIndex = -1 Then
            iNroFilial = -1
        Else
            iNroFilial = cbFilial.ItemData(cbFilial.ListIndex)
        End If

        vAux = ""
        ' Each of the three text boxes falls back in order: first the call with argument 2 and the
        ' selected branch, then argument 1 with branch 0, then argument 0. Any blank result moves
        ' on to the next source.
        CR77Lib.oFAD.CR_fGetParamGEF(2, CR77LibLogin.HSIS.CodEmpresa, iNroFilial, 43, vAux) 'PSO3033 - Buscar o nome do preposto
        If Trim(vAux) = "" Then
            CR77Lib.oFAD.CR_fGetParamGEF(1, CR77LibLogin.HSIS.CodEmpresa, 0, 33, vAux)
            ' For these custom IDs, the value fetched with argument 1 is thrown away, so the
            ' lookup always goes on to the argument-0 call.
            If CR77LibLogin.HSIS.CustomID = "CST0038" Or CR77LibLogin.HSIS.CustomID = "CST0033" Or CR77LibLogin.HSIS.CustomID = "CST0019" Or CR77LibLogin.HSIS.CustomID = "CST0046" Then
                vAux = ""
            End If
        End If
        If Trim(vAux) = "" Then
            CR77Lib.oFAD.CR_fGetParamGEF(0, CR77LibLogin.HSIS.CodEmpresa, 0, 33, vAux)
        End If
        txNomePreposto.Text = vAux

        ' Reset so that the representative name just read cannot carry over into the RG lookup.
        vAux = ""
        CR77Lib.oFAD.CR_fGetParamGEF(2, CR77LibLogin.HSIS.CodEmpresa, iNroFilial, 44, vAux) 'PSO3034 - Buscar o RG do preposto
        If Trim(vAux) = "" Then
            CR77Lib.oFAD.CR_fGetParamGEF(1, CR77LibLogin.HSIS.CodEmpresa, 0, 34, vAux)
            If CR77LibLogin.HSIS.CustomID = "CST0038" Or CR77LibLogin.HSIS.CustomID = "CST0033" Or CR77LibLogin.HSIS.CustomID = "CST0019" Or CR77LibLogin.HSIS.CustomID = "CST0046" Then
                vAux = ""
            End If
        End If
        If Trim(vAux) = "" Then
            CR77Lib.oFAD.CR_fGetParamGEF(0, CR77LibLogin.HSIS.CodEmpresa, 0, 34, vAux)
        End If
        txRGPreposto.Text = vAux

        vAux = ""
        ' Same three-step fallback, using parameter codes 45 and then 35.
        CR77Lib.oFAD.CR_fGetParamGEF(2, CR77LibLogin.HSIS.CodEmpresa, iNroFilial, 45, vAux) 'PSO3035 - Buscar o CARGO do preposto
        If Trim(vAux) = "" Then
            CR77Lib.oFAD.CR_fGetParamGEF(1, CR77LibLogin.HSIS.CodEmpresa, 0, 35, vAux)
            If CR77LibLogin.HSIS.CustomID = "CST0038" Or CR77LibLogin.HSIS.CustomID = "CST0033" Or CR77LibLogin.HSIS.CustomID = "CST0019" Or CR77LibLogin.HSIS.CustomID = "CST0046" Then
                vAux = ""
            End If
        End If
        If Trim(vAux) = "" Then
            CR77Lib.oFAD.CR_fGetParamGEF(0, CR77LibLogin.HSIS.CodEmpresa, 0, 35, vAux)
        End If
        ' The text box gets whatever the last step returned, which may still be blank.
        txCargoPreposto.Text = vAux
    End Sub
End Class
