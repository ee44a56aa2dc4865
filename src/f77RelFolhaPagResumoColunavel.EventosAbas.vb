Option Strict Off
Option Explicit On

Imports VBLibrary

Partial Friend Class f77RelFolhaPagResumoColunavel

    ''' <summary>
    ''' Leaving the company tab after the company list was clicked reloads the lists that depend
    ''' on the companies checked: branch, department, job, GPS, person type and team. The
    ''' "Visualiza ... Desabilitadas" boxes decide whether disabled entries are listed.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        If Not bSelecionaEmpresa Then Exit Sub

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        sListaFilial()
        sListaLotacao(CShort(ChkHabilitado(0).Value))
        sListaCargo(CShort(ChkHabilitado(1).Value))
        sListaGPS(CShort(ChkHabilitado(2).Value))
        sListaTpPess()
        If SSTab1.TabVisible(7) Then sCarregaTime(lstTime)
        bSelecionaEmpresa = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>"Busca Folhas": lists the payrolls of the competence typed (sBuscaFolhas checks it).</summary>
    Private Sub cmdBuscaFolhas_Click() Handles cmdBuscaFolhas.Click
        sBuscaFolhas()
    End Sub

End Class
