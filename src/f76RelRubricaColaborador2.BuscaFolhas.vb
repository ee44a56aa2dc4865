Option Strict Off
Option Explicit On

Imports VBLibrary

Partial Friend Class f76RelRubricaColaborador2

    ''' <summary>
    ''' "Busca Folhas" (joined by AddHandler in New): lists in grCot the payrolls with calculation
    ''' parameters of the company in the competence typed in txeCompet, one row each: code as
    ''' "0#.0#", name, the tick column (2), start and end of validity and the characteristic.
    ''' sImprime reads the ticked rows back in this layout.
    ''' </summary>
    Private Sub cmdBuscaFolhas_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim o As New o77ParametroCalculo
        Dim k As Short
        Dim TipoFolha As Short
        Dim iRes As Short

        If oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)) <> 0 Then
            iRes = oErr.CR_Msg(535, 16, "Crítica")
            txeCompet.SetFocus()
            Exit Sub
        End If

        On Error GoTo TrataErro
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        With grCot
            ' One row drops the previous search, then the grid is refilled to its height.
            .Rows = 1
            .Rows = CInt(.Height / 235)
        End With
        With o
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
            .CodEmpresa = HSIS.CodEmpresa
            .DataCompetencia = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet))
            .IntervCompet = 0
            .ValidFolha = 0
            .MontaSet()
            k = 1
            Do While .Retorno = 0
                ' Users restricted to their own payrolls see only those.
                If F_REM.F_Opcoes.VincEspFolhaUsr Then
                    If Not oModObj.CR_f76VerifPerfilFolha(.CodFolha) Then GoTo pula
                End If
                grCot.Row = k
                grCot.Col = 0
                grCot.Text = VB6Methods.Format6(.CodFolha, "0#\.0#", 0, 0)
                grCot.Col = 1
                grCot.Text = oModObj.CR_fGetNomeFolha(P_EmpTpFolha, .CodFolha)
                TipoFolha = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, .CodFolha)
                grCot.Col = 2
                grCot.Text = ""
                grCot.CellPicture = VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
                grCot.Col = 3
                grCot.Text = VB6Methods.Format6(.DtInicVigencia, "dd/mm/yyyy", 0, 0)
                grCot.Col = 4
                grCot.Text = VB6Methods.Format6(.DtFimVigencia, "dd/mm/yyyy", 0, 0)
                grCot.Col = 5
                grCot.Text = CR_fCaracFolhaLit(.CaracFolha, TipoFolha)
                k = k + 1
                If k > grCot.Rows - 1 Then grCot.Rows = k + 1
pula:
                .LeProximo()
            Loop
        End With

        If k = 1 Then
            grCot.Row = 1
            grCot.Col = 1
            grCot.Text = "<tabela vazia>"
        End If
        grCot.Enabled = True

fim:
        o = Nothing
        grCot.Row = 1
        grCot.Col = 0
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        iRes = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
        If iRes = 5 Then Resume Next
        Resume fim
    End Sub

End Class
