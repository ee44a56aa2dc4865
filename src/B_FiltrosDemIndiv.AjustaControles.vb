' Builds the tabbed filter screen at run time: each visible entry in the filter array gets one tab
' plus a frame, label, list, check box and two buttons loaded into the form's control arrays. The
' caller receives the filter indexes of the payroll and pay-item filters so it can find those tabs
' later. The payroll tab then has its list replaced by a competence mask and a grid, and the
' pay-item tab gets an extra group frame and text label. Errors go to a shared handler that
' decides whether to resume.
Imports VB = Microsoft.VisualBasic
Imports System
Imports ADODB
Imports VBLibrary

Module B_FiltrosDemIndiv

    ''' <summary>
    ''' Whatever tabs the form had before are replaced. Each output index is -1 when its filter kind
    ''' is not visible.
    ''' </summary>
    Public Sub sAjustaControles(ByRef pFrm As Object, ByRef pFiltros() As TEstruturaFiltros, ByRef rIdxFolha As Short, ByRef rIdxBanco As Short, ByRef rIdxRubri As Short)
        Dim I As Short
        Dim wIdx As Short
        Dim wRet As Short
        On Error GoTo TrataErro

        pFrm.TabStrip1.Tabs.Clear()
        rIdxFolha = -1
        rIdxBanco = -1
        rIdxRubri = -1

        ' Scanning starts at 1, so element 0 of pFiltros is never read. Hidden filters are skipped
        ' without using a slot.
        For I = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
            If pFiltros(I).Visivel Then
                pFrm.TabStrip1.Tabs.Add(, , pFiltros(I).Guia)
                If pFiltros(I).Dados = eNFiltro.eFTLFolha Then
                    rIdxFolha = I
                End If
                If pFiltros(I).Dados = eNFiltro.eFTLRubrica Then
                    rIdxRubri = I
                End If
                ' wIdx counts only visible filters, so tab and control-array positions can differ
                ' from I. For example, if filter 1 is hidden and filter 2 is visible, filter 2
                ' gets I = 2 but wIdx = 1.
                wIdx = wIdx + 1

                With pFrm.TabStrip1
                    pFrm.fraDados.Load(wIdx)
                    With pFrm.fraDados(wIdx)
                        .Visible = True
                        .Caption = ""
                        .Container = pFrm.TabStrip1.Tabs.Item(wIdx).Object
                    End With
                    ' The frame is stretched to fill the tab strip's client area, and every later
                    ' size is taken from this frame.
                    pFrm.fraDados(wIdx).Move(0, 0, .ClientWidth, .ClientHeight)
                    pFrm.lblDados.Load(wIdx)
                    With pFrm.lblDados(wIdx)
                        .Container = pFrm.fraDados(wIdx)
                        .Visible = True
                        .Top = 300
                        .Left = 120
                        .Caption = pFiltros(I).Label
                    End With
                    pFrm.lstDados.Load(wIdx)
                    With pFrm.lstDados(wIdx)
                        .Container = pFrm.fraDados(wIdx)
                        .Visible = True
                        .Top = 600
                        .Left = 120
                        ' Subtracting 1100 leaves space under the list for the bottom row of check
                        ' box and buttons. Subtracting 240 leaves a 120 margin on each side.
                        .Height = pFrm.fraDados(wIdx).Height - 1100
                        .Width = pFrm.fraDados(wIdx).Width - 240
                    End With
                    pFrm.ChkHabilitado.Load(wIdx)
                    With pFrm.ChkHabilitado(wIdx)
                        .Container = pFrm.fraDados(wIdx)
                        .Visible = CShort(pFiltros(wIdx).Habilitado)
                        .Top = pFrm.fraDados(I).Height - (.Height + 120)
                        .Left = 120
                        ' Only some filter kinds get a caption here. The cost-centre and employee
                        ' check boxes also start ticked.
                        Select Case pFiltros(I).Dados
                            Case eNFiltro.eFTLLotacao
                                .Caption = ""
                            Case eNFiltro.eFTLRefCC
                                .Caption = ""
                            Case eNFiltro.eFTLCentroCusto
                                .Caption = "Visualiza Lotações desabilitadas"
                                .Value = 1
                            Case eNFiltro.eFTLReferencia
                                .Caption = "Visualiza Cargos desabilitadas"
                            Case eNFiltro.eFTLReferenciaGrupo
                                .Caption = "Visualiza GPS desabilitadas"
                            Case eNFiltro.eFTLEmpresa
                                .Caption = ""
                            Case eNFiltro.eFTLNivelAprov
                                .Caption = ""
                            Case eNFiltro.eFTLHistorico
                            Case eNFiltro.eFTLFolha
                                .Caption = ""
                            Case eNFiltro.eFTLRubrica
                                .Caption = "Visualiza Rubricas desabilitadas"
                            Case eNFiltro.eFTLFuncionario
                                .Caption = "Visualiza Demitidos"
                                .Value = 1
                        End Select
                    End With
                    pFrm.cmdTodSel.Load(wIdx)
                    With pFrm.cmdTodSel(wIdx)
                        .Container = pFrm.fraDados(wIdx)
                        .Visible = True
                        .Top = pFrm.fraDados(wIdx).Height - (.Height + 120)
                        ' The button is right-aligned with a 120 margin. With a 5000-wide frame
                        ' and a 1000-wide button, Left = 5000 - 1120 = 3880.
                        .Left = pFrm.fraDados(wIdx).Width - (.Width + 120)
                    End With
                    pFrm.cmdTodDes.Load(wIdx)
                    With pFrm.cmdTodDes(wIdx)
                        .Container = pFrm.fraDados(wIdx)
                        .Visible = True
                        .Top = pFrm.fraDados(wIdx).Height - (.Height + 120)
                        ' The deselect-all button sits 120 to the left of the select-all button;
                        ' in the example above it gets Left = 3880 - 1120 = 2760.
                        .Left = pFrm.cmdTodSel(wIdx).Left - (.Width + 120)
                    End With
                    If pFiltros(I).Dados = eNFiltro.eFTLRubrica Then
                        pFrm.cmdTodSel(wIdx).Visible = False   'por causa da rubrica
                        pFrm.cmdTodDes(wIdx).Visible = False
                    End If
                End With
            End If
        Next
        ' The payroll tab shows a competence mask and a grid instead of the loaded list. Those
        ' single controls are moved into that tab's frame.
        If rIdxFolha > -1 Then
            I = rIdxFolha
            pFrm.lstDados.UnLoad(I)
            With pFrm.mskCompetencia
                .Container = pFrm.fraDados(I)
                .Visible = True
                .Top = 240
                ' The mask goes just to the right of the tab's label, with a 75 gap.
                .Left = pFrm.lblDados(I).Left + pFrm.lblDados(I).Width + 75
            End With
            With pFrm.msfFolha
                .Container = pFrm.fraDados(I)
                .Visible = True
                .Top = 600
                .Left = 120
                .Height = pFrm.fraDados(I).Height - 1200
                .Width = pFrm.fraDados(I).Width - 240
            End With

            sMontaGridFolha(pFrm.msfFolha)
        End If
        ' On the pay-item tab, the group frame and text label are visible only when the filter's
        ' Grupo flag is set.
        If rIdxRubri > -1 Then
            I = rIdxRubri
            With pFrm.fraGrupoRubrica
                .Container = pFrm.fraDados(I)
                .Visible = CShort(pFiltros(I).Grupo)
                .BorderStyle = 0
                .Top = 90
                .Left = 2960
            End With
            With pFrm.lblTexto
                .Container = pFrm.fraDados(I)
                .Visible = CShort(pFiltros(I).Grupo)
                .Top = pFrm.fraDados(I).Height - (.Height + 120)
                .Left = 120
            End With
        End If
Sair:
        Exit Sub
TrataErro:
        ' The shared handler chooses how to continue: a return of 5 resumes at the next statement,
        ' and any other value leaves the routine.
        wRet = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Sub: sAjustaControles")
        Select Case wRet
            Case 5
                Resume Next
        End Select
        Resume Sair
        Resume

    End Sub
End Module
