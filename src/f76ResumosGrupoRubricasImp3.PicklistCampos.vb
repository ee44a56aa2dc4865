' Handles the results of the PL1 picklist for this form and a few input-field behaviours.
' PL1_Change receives an index from 0 to 7 and a status: a False status clears the fields and form
' state tied to that index, and a True status fills them from Retorno1 and Retorno2. The lotation,
' cost-centre and GPS picks also build the accumulated lists sLotacAcm, sCCustAcm and sGPSAcm.
' Date and competence boxes get their masks on focus.
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports VBLibrary

Partial Friend Class f76ResumosGrupoRubricasImp3
    Inherits VB6Form

    ''' <summary>
    ''' Set from Val(Retorno1) when picklist 4 is chosen, and reset to 0 when it is cleared.
    ''' </summary>
    Dim wgCodGrupo As Short
    ''' <summary>
    ''' Set by picklist 1, and reset to 0 when picklist 0 or 1 is cleared.
    ''' </summary>
    Dim nroPrm As Short
    ''' <summary>
    ''' Set by picklist 5, and reset to 0 when that picklist is cleared.
    ''' </summary>
    Dim nroPrmCC As Short

    Public txDataPgto As VB6ControlArray(Of VB6MaskEdBox)
    Public txeCompet As VB6ControlArray(Of VB6MaskEdBox)
    Public opEstrCC As VB6ControlArray(Of VB6OptionButton)
    Public opEstrLot As VB6ControlArray(Of VB6OptionButton)

    Private Sub PL1_Change(ByVal Indice As Short,
                           ByVal Status As Boolean) Handles PL1.Change

        ' Clearing lotation or its subdivision returns opEstrLot to option 0 and disables option
        ' 1. Option 1 is enabled again only after a subdivision is picked at index 1.
        If Not Status Then
            If Indice = 0 Then
                sLotac = ""
                txNomeLotacao.Text = ""
                nroPrm = 0
                txSubDvLot.Text = ""
                opEstrLot(0).Value = True
                opEstrLot(1).Enabled = False
            ElseIf Indice = 1 Then
                nroPrm = 0
                txSubDvLot.Text = ""
                opEstrLot(0).Value = True
                opEstrLot(1).Enabled = False
            ElseIf Indice = 2 Then
                txNomeIndic.Text = ""
                cmdCotacao.Enabled = False
                txeDataCotac.Text = ""
                txValorCotac.Text = ""
                txMultiplCotac.Text = ""
                txDivisCotac.Text = ""
            ElseIf Indice = 3 Then
                txNomeCentroCusto.Text = ""
            ElseIf Indice = 4 Then
                wgCodGrupo = 0
                txDenomGrupo.Text = ""
            ElseIf Indice = 5 Then
                nroPrmCC = 0
                txSubDvCC.Text = ""
                opEstrCC(0).Value = True
                opEstrCC(1).Enabled = False
            ElseIf Indice = 6 Then
                txCodGRPS.Text = ""
            ElseIf Indice = 7 Then
                txtCodUnidade.Text = ""
            End If
        Else
            If Indice = 0 Then
                sLotac = PL1.Retorno1
                txNomeLotacao.Text = PL1.Retorno1

                ' If the access check fails, message 559 is shown and the lotation is cleared. The
                ' early exit skips accumulation, so it resets MousePointer itself.
                If Not CR_GetAcessoLotacao(HSIS.CodEmpresa, cbFilial.ItemData(cbFilial.ListIndex), sLotac, oModObj.CR_TipoRestricao) Then
                    oErr.CR_Msg(559, 16, "Crítica")
                    sLotac = ""
                    txNomeLotacao.Text = ""
                    MousePointer = 0
                    Exit Sub
                End If

                ' With chkSelLotac checked and a list already started, the quoted value is
                ' appended. For example, "'A'" plus B gives "'A','B'". Otherwise the list restarts
                ' with just this value.
                If chkSelLotac.Value = 1 And sLotacAcm <> "" Then
                    sLotacAcm = sLotacAcm & ",'" & Trim(PL1.Retorno1) & "'"
                Else
                    sLotacAcm = "'" & Trim(PL1.Retorno1) & "'"
                End If
                optOpc(2).Enabled = True
                optOpc(2).Value = True

            ElseIf Indice = 1 Then
                nroPrm = PL1.Retorno1
                txSubDvLot.Text = PL1.Retorno2
                opEstrLot(1).Enabled = True
            ElseIf Indice = 2 Then
                txCodIndic.Text = PL1.Retorno1
                txNomeIndic.Text = PL1.Retorno2
                cmdCotacao.Enabled = True
            ElseIf Indice = 3 Then
                txNomeCentroCusto.Text = PL1.Retorno1
                ' Cost centres build their quoted list under the same chkSelLotac checkbox as
                ' lotations.
                If chkSelLotac.Value = 1 And sCCustAcm <> "" Then
                    sCCustAcm = sCCustAcm & ",'" & Trim(PL1.Retorno1) & "'"
                Else
                    sCCustAcm = "'" & Trim(PL1.Retorno1) & "'"
                End If
                ' optOpc(2) is enabled and selected here only when opCriQbr(2) is the chosen
                ' option.
                If opCriQbr(2).Value Then
                    optOpc(2).Enabled = True
                    optOpc(2).Value = True
                End If

            ElseIf Indice = 4 Then
                wgCodGrupo = Val(PL1.Retorno1)
                txDenomGrupo.Text = PL1.Retorno2
            ElseIf Indice = 5 Then
                nroPrmCC = PL1.Retorno1
                txSubDvCC.Text = PL1.Retorno2
                opEstrCC(1).Enabled = True
            ElseIf Indice = 6 Then
                txCodGRPS.Text = PL1.Retorno1
                ' GPS codes are joined without quotes. For example, "10" plus 20 gives "10,20".
                If chkSelLotac.Value = 1 And sGPSAcm <> "" Then
                    sGPSAcm = sGPSAcm & "," & PL1.Retorno1
                Else
                    sGPSAcm = PL1.Retorno1
                End If
                If opCriQbr(1).Value Then
                    optOpc(2).Enabled = True
                    optOpc(2).Value = True
                End If

            ElseIf Indice = 7 Then
                txtCodUnidade.Text = PL1.Retorno1
            End If
        End If

        ' Reached on every path except the failed access check above, which resets the pointer
        ' before leaving.
        MousePointer = 0

    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short,
                              ByVal CodErro As Integer,
                              ByVal Descricao As String,
                              ByVal OndeOcorreu As String) Handles PL1.TrapError

        ' Picklist errors go to oErr with style 16 under the "Picklist" caption.
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = 0

    End Sub

    Private Sub subTitulo_Click() Handles subTitulo.Click
        subTitulo.SelStart = 0
        ' Clicking selects the whole title text.
        subTitulo.SelLength = VB6Methods.Len6(subTitulo.Text)
    End Sub

    Private Sub txDataPgto_GotFocus(ByRef Index As Short)
        ' The mask is applied only when the box gets focus: two digits, slash, two digits, slash,
        ' four digits.
        txDataPgto(Index).Mask = "##\/##\/####"
    End Sub

    Private Sub txeCompet_Change(ByRef Index As Short)
        If Index = 0 Then
            ' Each change to competence 0 is copied into competence 1. Changes to competence 1 are
            ' not copied back.
            txeCompet(1).Text = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet(0))
        End If
    End Sub

    Private Sub txeCompet_GotFocus(ByRef Index As Short)
        ' Four digits, a slash, then two digits.
        txeCompet(Index).Mask = "####\/##"
    End Sub

End Class
