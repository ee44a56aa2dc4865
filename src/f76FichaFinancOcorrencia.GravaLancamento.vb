Option Strict Off
Option Explicit On

Imports VBLibrary.VB6Methods

Partial Class f76FichaFinancOcorrencia

    ''' <summary>
    ''' Grava a ocorrência digitada (rubrica, referência e valor) no detalhe da ficha financeira
    ''' da pessoa e folha correntes: inclui quando a rubrica ainda não está na ficha, altera quando
    ''' já está. Com rateio por projeto grava também a marca de movimento interno financeiro.
    ''' </summary>
    Private Sub sGravaLanc()
        On Error GoTo TrataErro

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' Campos em branco ou não numéricos valem zero.
        If Not IsNumeric6(txRef.Text) Then txRef.Text = "0"
        If Not IsNumeric6(txVal.Text) Then txVal.Text = "0"

        With oFFDet
            .CodPessoa = F_REM.F_finCodPessoa
            .TipoFolha = F_REM.F_sTpFolApr
            .TipoFolhaSecund = F_REM.F_sTpFolha
            .DataCompet = F_REM.F_lCompetencia
            .DtInicVigencia = F_REM.F_dDtIniVig
            .DtFimVigencia = F_REM.F_dDtFimVig
            .CaracFolha = F_REM.F_iFolhaComplem
            .CodigoRubrica = CShort(txRub.Text)
            .ValorReferencia = CDbl(txRef.Text)
            .ValorMonetario = CDbl(txVal.Text)
            If F_REM.F_TipoRateioProjeto <> 0 Then
                .ProcMovIntFin = If(chkProcMovIntFin.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 1, 0)
            Else
                .ProcMovIntFin = 0
            End If

            ' Modo -1: inclui a rubrica ausente ou altera a existente.
            .Salva(-1)

            If .Retorno > 2 Then
                oErr.CR_Msg(.Retorno, 16, "Gravação de Ocorrência")
            ElseIf .Retorno = 0 Then
                oAudit.CR_Registra("Ficha Financeira/Grava/Mov. da Matrícula:" & I_lNroMatricula & " (Rubr.:" & txRub.Text & ")")
            End If
        End With

Saida:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        Call oErr.CR_TrataErros(Err.Number, ErrorToString(), vbOKOnly, "Gravação de Ocorrência")
        Resume Saida
    End Sub

End Class
