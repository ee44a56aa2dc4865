' Builds a filter dialog at run time: for each visible entry of a filter array it adds a tab to
' the form's TabStrip1 and loads a frame holding a label, a list, two bulk-selection buttons and a
' checkbox, then reshapes that set by the entry's Dados code. The form is passed late bound as
' Object, so every control touched must exist on it, both control arrays such as fraDados and
' lstDados and single controls such as msfFolha, mskCompetencia, lblTexto and the bank and rubric
' frames. Through ByRef arguments it also reports which filter indices carry codes 9, 8 and 10.
' Errors go to a shared handler that relies on the numeric line labels.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary

Partial Module B_FiltrosNovo77

	''' <summary>
	''' Array elements are loaded at index j, which counts only visible filters, so tab j and
	''' controls with index j belong together while the filter sits at f; with filters 1 and 3
	''' visible, filter 3 gets tab 2 and fraDados(2). Element 0 of pFiltros is never read because
	''' the loop starts at 1. The rIdx outputs hold filter indices, not tab numbers, and stay -1
	''' when no visible filter has the code. Buttons sit bottom-right: a frame 8000 wide with
	''' 1200-wide buttons puts cmdTodSel at Left 6680 and cmdTodDes at 5360.
	''' </summary>
	Public Sub sAjustaControles77(ByRef pFrm As Object, ByRef pFiltros() As TEstruturaFiltros77, ByRef rIdxFolha As Short, ByRef rIdxBanco As Short, ByRef rIdxRubri As Short)
10000:	On Error GoTo TrataErro
10005:	Dim j As Short
10010:	Dim f As Short
10015:	Dim iResp As Short
10020:	pFrm.TabStrip1.Tabs.Clear()
		
10025:	rIdxFolha = -1
10030:	rIdxBanco = -1
10035:	rIdxRubri = -1
10040:	For f = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
10045:		If pFiltros(f).Visivel Then
10050:			pFrm.TabStrip1.Tabs.Add(, , pFiltros(f).Guia)

				'Indica Tabcerta
				'se o tipo do filtro for ledados
10055:			If pFiltros(f).Dados = 10 Then
10060:				rIdxRubri = f
10065:			End If
				
10070:			j = j + 1
10075:			With pFrm.TabStrip1
10080:				pFrm.fraDados.Load(j)
				
10085:				With pFrm.fraDados(j)
10090:					.Visible = True
10095:					.Caption = ""
10100:					.Container = pFrm.TabStrip1.Tabs.Item(j).Object
					End With
10105:				pFrm.fraDados(j).Move(0, 0, .ClientWidth, .ClientHeight)

10110:				pFrm.lblDados.Load(j)
				
10115:				With pFrm.lblDados(j)
10120:					.Container = pFrm.fraDados(j)
10125:					.Visible = True
10130:					.Top = 300
10135:					.Left = 120
10140:					.Caption = pFiltros(f).Label
10145:				End With
				
10150:				pFrm.lstDados.Load(j)
				
10155:				With pFrm.lstDados(j)
10160:					.Container = pFrm.fraDados(j)
10165:					.Visible = True
10170:					.Top = 600
10175:					.Left = 120
10180:					.Height = pFrm.fraDados(j).Height - 1100
10185:					.Width = pFrm.fraDados(j).Width - 240
10190:				End With
				
10195:				pFrm.cmdTodSel.Load(j)
				
10200:				With pFrm.cmdTodSel(j)
10205:					.Container = pFrm.fraDados(j)
10210:					.Visible = True
10215:					.Top = pFrm.fraDados(j).Height - (.Height + 120)
10220:					.Left = pFrm.fraDados(j).Width - (.Width + 120)
10225:				End With
				
10230:				pFrm.cmdTodDes.Load(j)

10235:				With pFrm.cmdTodDes(j)
10240:					.Container = pFrm.fraDados(j)
10245:					.Visible = True
10250:					.Top = pFrm.fraDados(j).Height - (.Height + 120)
10255:					.Left = pFrm.cmdTodSel(j).Left - (.Width + 120)
10260:				End With
					'----------------------------------------------
				
10265:				pFrm.ChkHabilitado.Load(j)
				
10270:				With pFrm.ChkHabilitado(j)
10275:					.Container = pFrm.fraDados(j)
10280:					.Visible = If(pFiltros(f).Habilitado, -1S, 0S)
10285:					.Top = pFrm.fraDados(j).Height - (.Height + 120)
10290:					.Left = 120
10295:					.Caption = ""
10300:				End With
					'---------------------------------------
10305:				Select Case pFiltros(f).Dados
					
						' Codes 3, 4 and 5 only relabel the generic checkbox and check it; whether
						' it shows still follows the filter's Habilitado flag set above.
						Case 3
10310:							With pFrm.ChkHabilitado(j)
10315:								.Caption = "Visualiza Lotações desabilitadas"
10320:								.Value = 1
10325:							End With
						Case 4
10330:							With pFrm.ChkHabilitado(j)
10335:								.Caption = "Visualiza Cargos desabilitados"
10340:								.Value = 1
10345:							End With
						Case 5
10350:							With pFrm.ChkHabilitado(j)
10355:								.Caption = "Visualiza GPS desabilitadas"
10360:								.Value = 1
10365:							End With
						' The list is shortened to frame height minus 1700 instead of 1100, so a
						' 4000-high frame gives 2300 rather than 2900, freeing the bottom strip
						' for the company, bank-type and checkbox controls. fraGrupoBancario,
						' fraDadosEmpresa and fraTipoBanco are single controls moved into this
						' tab's frame, so a second code 8 filter would take them from the first.
						' fraDadosEmpresa is skipped on frmGeraCNAB240, and the first bank-type
						' option is always selected.
						Case 8
10370:							rIdxBanco = f
						
10375:							If pFiltros(f).Grupo Then
10380:								With pFrm.fraGrupoBancario
10385:									.Container = pFrm.fraDados(j)
10390:									.Visible = True
10395:									.BorderStyle = 0
10400:									.Top = 140
10405:									.Left = 2250
10410:								End With
10415:							End If

10420:							With pFrm.lstDados(j)
10425:								.Container = pFrm.fraDados(j)
10430:								.Visible = True
10435:								.Top = 600
10440:								.Left = 120
10445:								.Height = pFrm.fraDados(j).Height - 1700
10450:								.Width = pFrm.fraDados(j).Width - 240
10455:							End With
						
							'Tipo de Banco
10460:							If pFrm.Name <> "frmGeraCNAB240" Then
10465:								If pFiltros(f).Grupo Then
10470:									With pFrm.fraDadosEmpresa
10475:										.Container = pFrm.fraDados(j)
10480:										.Visible = True
10485:										.Top = pFrm.fraDados(j).Height - (.Height + 120)
10490:										.Left = 120
10495:									End With
10500:								End If
10505:							End If
						
							'**********************************************************************
							'* Frame optTipoBanco
							'
10510:							With pFrm.fraTipoBanco
10515:								.Container = pFrm.fraDados(j)
10520:								.Visible = True
10525:								.Top = pFrm.fraDados(j).Height - (.Height + 120)
10530:								.Left = 6600
						
10535:								pFrm.optTipoBanco(0).Value = True
10540:							End With
							'
							'**********************************************************************
						
							'---------------------------------------
							'ChkHabilitado (Checkbox Geral para Habilitar e Desabilitar)
							'****************************************************************
10545:							With pFrm.ChkHabilitado(j)
10550:								.Container = pFrm.fraDados(j)
10555:								.Top = pFrm.fraDados(j).Height - (1100)
10560:								.Left = pFrm.fraDados(j).Width - 3200
10565:								.Caption = "Visualiza Bancos desabilitados"
10570:								.Value = 1
10575:							End With
							'---------------------------------------
						Case 9
10580:							rIdxFolha = f

10585:							pFrm.lstDados.UnLoad(j)


							'------------------------------------------------------------------------------------
							'Ref. Competência
10590:							With pFrm.mskCompetencia
10595:								.Container = pFrm.fraDados(j)
10600:								.Visible = True
10605:								.Top = 240
10610:								.Left = pFrm.lblDados(j).Left + pFrm.lblDados(j).Width + 75
10615:							End With
							'------------------------------------------------------------------------------------


10620:							With pFrm.msfFolha
10625:								.Container = pFrm.fraDados(j)
10630:								.Visible = True
10635:								.Top = 600
10640:								.Left = 120
10645:								.Height = pFrm.fraDados(j).Height - 1200
10650:								.Width = pFrm.fraDados(j).Width - 240
10655:							End With
						
10660:							sMontaGridFolha77(pFrm.msfFolha)
						' The rubric group frame and lblTexto appear only when Grupo is set;
						' lblTexto is a single control, so a code 23 tab built later would move it
						' and change its caption.
						Case 10
10665:							rIdxRubri = f

10670:							With pFrm.fraGrupoRubrica
10675:								.Container = pFrm.fraDados(j)
10680:								.Visible = If(pFiltros(f).Grupo, -1S, 0S)
10685:								.BorderStyle = 0
10690:								.Top = 90
10695:								.Left = 2700
10700:							End With


10705:							With pFrm.lblTexto
10710:								.Container = pFrm.fraDados(j)
10715:								.Visible = If(pFiltros(f).Grupo, -1S, 0S)
10720:								.Top = pFrm.fraDados(j).Height - (.Height + 120)
10725:								.Left = 120
10730:							End With
							'---------------------------------------
10735:							With pFrm.ChkHabilitado(j)
10740:								.Caption = "Visualiza Rubricas desabilitadas"
10745:								.Value = 1
10750:							End With
						
							' On f77BancoHoras this tab keeps only label, list and group frame;
							' the text, checkbox and both bulk buttons are hidden after being set
							' up above, so this block must stay after that setup. These lines have
							' no numeric label, so Erl reports an error here as 10750.
							If pFrm.Name = "f77BancoHoras" Then
								With pFrm.lblTexto
									.Visible = False
								End With
								With pFrm.ChkHabilitado(j)
									.Visible = False
								End With
							
								With pFrm.cmdTodSel(j)
									.Visible = False
								End With
							
								With pFrm.cmdTodDes(j)
									.Visible = False
								End With
							End If
						' The list becomes frame height minus 1300 and the checkbox moves to Left
						' 3000 so fraOrdemEmissao fits in the bottom-left corner.
						Case 11
10755:							With pFrm.lstDados(j)
10760:								.Height = pFrm.fraDados(j).Height - 1300
10765:							End With


10770:							With pFrm.ChkHabilitado(j)
10775:								.Caption = "Visualiza Demitidos"
10780:								.Value = 1
10785:								.Left = 3000
10790:							End With

						
10795:							With pFrm.fraOrdemEmissao
10800:								.Container = pFrm.fraDados(j)
10805:								.Top = pFrm.fraDados(j).Height - (.Height + 120)
10810:								.Left = 120
								' Only the caption changes for this form; the frame's Visible is
								' not set here, so it keeps whatever state it already had.
								If pFrm.Name = "f77BancoHoras" Then
									.Caption = "Ordem"
								End If
10815:							End With
						
10820:							Select Case pFrm.Name
							
								' These forms start with the checkbox cleared, overriding the
								' Value 1 set above, while frmInterOdonto hides it instead; both
								' preselect optOrdem(0), and other forms keep the checked box.
								Case "frm15351", "frmArqGrcBnf"
									'---------------------------------------
									'Label
10825:									pFrm.ChkHabilitado(j).Value = 0
								
									'Ordem
10830:									pFrm.optOrdem(0).Value = True
									'---------------------------------------
								Case "frmInterOdonto"
									'---------------------------------------
									'Label
10835:									pFrm.ChkHabilitado(j).Visible = False
								
									'Ordem
10840:									pFrm.optOrdem(0).Value = True
									'---------------------------------------
10845:							End Select
						' Same pattern as codes 3 to 5, with the cost-centre caption.
						Case 12
10850:							With pFrm.ChkHabilitado(j)
10855:								.Caption = "Visualiza Centro de Custos desabilitados"
10860:								.Value = 1
10865:							End With
						' Same pattern, with the benefits caption.
						Case 20
10870:							With pFrm.ChkHabilitado(j)
10875:								.Caption = "Visualiza Benefícios desabilitados"
10880:								.Value = 1
10885:							End With
						' mskCompetencia moves to the bottom with lblTexto as its caption at Left
						' 120; both are the single controls also used by codes 9 and 10, so
						' whichever of these tabs is built last holds them.
						Case 23
10890:							With pFrm.mskCompetencia
10895:								.Container = pFrm.fraDados(j)
10900:								.Visible = True
10905:								.Top = pFrm.fraDados(j).Height - (.Height + 120)
10910:								.Left = 1200
10915:							End With

10920:							With pFrm.lblTexto
10925:								.Container = pFrm.fraDados(j)
10930:								.Caption = "Ano/Mês Ref."
10935:								.Visible = True
10940:								.Top = pFrm.fraDados(j).Height - (.Height + 120)
10945:								.Left = 120
10950:							End With
10955:
							'---------------------------------------
						Case 1
						
						
						' Codes 1 and 2, and any code not listed, keep the generic layout built
						' above.
						Case 2
						
						
						
					End Select
10960:			End With
10965:		End If
10970:	Next
10975:
' Single exit point, reached after the loop ends or from the handler through Resume Sair.
Sair:
10980:	Exit Sub
		
10985:
' The error and the label from Erl go to CR_TrataErros; a reply of 5 resumes at the statement
' after the failing one so the remaining tabs can still be built, and any other reply leaves with
' the tabs built so far.
TrataErro:
10990:	iResp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "sAjustaControles77 - Linha: " & CStr(Erl))
10995:	If iResp = 5 Then Resume Next
11000:	Resume Sair
	End Sub
End Module
