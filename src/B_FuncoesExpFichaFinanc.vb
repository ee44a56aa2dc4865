' Builds and serves the data for a per-person export screen. F_fCaracFolhaLit and F_fCaracFolhaNum
' convert a numeric characteristic code to a text label and back, and the mapping depends on a
' type argument. CR_sExpFFMarcaDesmarcaTodos selects or clears every item of a list control.
' CR_fExpFFMontaEstruturaCampos fills the module array vEstruturaCampos with the exportable
' columns (label, SQL field, order) for one form: fixed entries first, then user-defined fields
' read from ESTRUT_CAMPO_USUARIO. The remaining routines each run one query per person on the
' shared connection, return their answer as a string, and send errors to CR_TrataErros.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports VBLibrary
Imports System.Math
Module B_FuncoesExpFichaFinanc
	
	''' <summary>
	''' Module-level column table that CR_fExpFFMontaEstruturaCampos rebuilds on every call. Its
	''' ReDim discards earlier contents, so after a call the array holds only the columns for the
	''' last form name passed. That function never fills slot 0.
	''' </summary>
	Private vEstruturaCampos() As TEstruturaCampos

	
	''' <summary>
	''' Maps a numeric characteristic code to a label, and the meaning of the code depends on pTipo.
	''' For types 1, 3, 4 and 5, zero gives "Normal" and any other value gives "Compl.". For type 2,
	''' 3 gives "Normal" and any other value gives "Colet.". For any other pTipo no branch assigns a
	''' value, so the function returns Nothing. pCarac is an Object compared late-bound, so a
	''' numeric string also compares against the numbers here.
	''' </summary>
	Function F_fCaracFolhaLit(ByRef pCarac As Object, ByRef pTipo As Short) As String
		
		Select Case pTipo
			Case 1, 3, 4, 5
				If pCarac = 0 Then
					F_fCaracFolhaLit = "Normal"
				Else
					F_fCaracFolhaLit = "Compl."
				End If
			' Worked case: pTipo 2 with pCarac 3 returns "Normal"; with pCarac 0 or 4 it returns
			' "Colet.", because only 3 counts as normal for this type.
			Case 2
				If pCarac = 3 Then
					F_fCaracFolhaLit = "Normal"
				Else
					F_fCaracFolhaLit = "Colet."
				End If
		End Select
		
	End Function
	
	''' <summary>
	''' Reverses F_fCaracFolhaLit. For types 1, 3, 4 and 5, "Normal" gives 0 and any other text
	''' gives 1. For type 2, "Normal" gives 3 and any other text gives 4. So a round trip holds for
	''' the labels that F_fCaracFolhaLit produces. For example, type 2 with "Colet." gives 4, and
	''' passing 4 back gives "Colet.". The code 4 is mapped back to text only because it is not 3.
	''' </summary>
	Function F_fCaracFolhaNum(ByRef pCarac As String, ByRef pTipo As Short) As Short
		
		Select Case pTipo
			Case 1, 3, 4, 5
				If pCarac = "Normal" Then
					F_fCaracFolhaNum = 0
				Else
					F_fCaracFolhaNum = 1
				End If
			Case 2
				If pCarac = "Normal" Then
					F_fCaracFolhaNum = 3
				Else
					F_fCaracFolhaNum = 4
				End If
			' Unknown types fall back to 0, unlike F_fCaracFolhaLit, which returns Nothing for
			' them.
			Case Else
				F_fCaracFolhaNum = 0
		End Select
		
	End Function
	
	''' <summary>
	''' Sets the Selected state of every item in a late-bound list control to pSel. Any object that
	''' exposes Visible, ListCount, Selected and ListIndex works, because Option Strict Off resolves
	''' these members at run time.
	''' </summary>
	Public Sub CR_sExpFFMarcaDesmarcaTodos(ByRef pObj As Object, ByRef pSel As Boolean)
		Dim vPos As Short
		
		' Hiding the control while the loop runs means it is shown again only once, after all
		' items have been changed.
		pObj.Visible = False
		For vPos = 0 To pObj.ListCount - 1
			pObj.Selected(vPos) = pSel
		Next vPos
		pObj.Visible = True
		' The current item moves to the first entry only when the list has items, since an empty
		' list has no index 0 to select.
		If pObj.ListCount > 0 Then
			pObj.ListIndex = 0
		End If
		
	End Sub
	
	''' <summary>
	''' Returns the column table for the form named pFrm.Name, built through the module array
	''' vEstruturaCampos. Only the name "f77ExpFichaFinancNewFlex" produces entries. Any other name
	''' returns an array with just the unfilled slot 0. pOrdem is accepted but not read. For each
	''' entry, Indice and OrdemReal both equal the array position, so list order and export order
	''' start out the same.
	''' </summary>
	Public Function CR_fExpFFMontaEstruturaCampos(ByRef pFrm As VB6Form, Optional ByRef pOrdem As Short = 0) As TEstruturaCampos()
		On Error GoTo Trata_Erro
		
		Dim vRst As Recordset
		Dim vUltimoIndice As Short
		Dim vSql As String
		Dim vRetorno As Short
		
		vUltimoIndice = 0
		vSql = ""
		
		' Resets the shared array to a single slot before any entries are added, so calls for
		' different forms never mix their columns.
		ReDim vEstruturaCampos(vUltimoIndice)
		
		Select Case pFrm.Name
			Case "f77ExpFichaFinancNewFlex"
				
				' Each fixed entry follows the same pattern: grow the array with ReDim Preserve to
				' the new index, then set the label shown to the user (NomeColuna), the SQL column
				' it reads (CampoSql), and its order. Fixed entries run from 1 to 59 without gaps.
				vUltimoIndice = 1
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Cod.Empresa"
				vEstruturaCampos(vUltimoIndice).CampoSql = "fihCodEmpresa"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 1
				
				vUltimoIndice = 2
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Nome Empresa"
				vEstruturaCampos(vUltimoIndice).CampoSql = "empCodEmpresa"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 2
				
				vUltimoIndice = 3
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Nro.Filial"
				vEstruturaCampos(vUltimoIndice).CampoSql = "fihNroFilial"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 3
				
				vUltimoIndice = 4
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Nome Filial"
				vEstruturaCampos(vUltimoIndice).CampoSql = "filNomeFilial"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 4
				
				vUltimoIndice = 5
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Cod.Pessoa"
				vEstruturaCampos(vUltimoIndice).CampoSql = "fihCodPessoa"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 5
				
				vUltimoIndice = 6
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Matricula"
				vEstruturaCampos(vUltimoIndice).CampoSql = "fihNroMatrExterno"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 6
				
				vUltimoIndice = 7
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Nome Colaborador"
				vEstruturaCampos(vUltimoIndice).CampoSql = "fihNomeExtenso"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 7
				
				vUltimoIndice = 8
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Cod.Lotacao"
				vEstruturaCampos(vUltimoIndice).CampoSql = "fihCodLotacao"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 8
				
				vUltimoIndice = 9
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Denominacao Lotacao"
				vEstruturaCampos(vUltimoIndice).CampoSql = "lotDenominacao"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 9
				
				vUltimoIndice = 10
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Data Admissao"
				vEstruturaCampos(vUltimoIndice).CampoSql = "pfuDtInicioContrato"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 10
				
				vUltimoIndice = 11
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Cod.Cargo"
				vEstruturaCampos(vUltimoIndice).CampoSql = "fihCodCargo"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 11
				
				vUltimoIndice = 12
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Denominacao Cargo"
				vEstruturaCampos(vUltimoIndice).CampoSql = "Denominacao"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 12
				
				vUltimoIndice = 13
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Data Rescisao"
				vEstruturaCampos(vUltimoIndice).CampoSql = "pffDtRescisao"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 13
				
				vUltimoIndice = 14
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Cod.Mão de Obra"
				vEstruturaCampos(vUltimoIndice).CampoSql = "fihCodMaoObra"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 14
				
				vUltimoIndice = 15
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Denominacao Mao de Obra"
				vEstruturaCampos(vUltimoIndice).CampoSql = "cadDenominacao"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 15
				
				vUltimoIndice = 16
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Codigo Recebimento"
				vEstruturaCampos(vUltimoIndice).CampoSql = "fihCodRecebimento"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 16
				
				vUltimoIndice = 17
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Denominacao Recebimento"
				vEstruturaCampos(vUltimoIndice).CampoSql = "cadDenominacao"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 17
				
				vUltimoIndice = 18
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Denominacao Tipo Pessoa"
				vEstruturaCampos(vUltimoIndice).CampoSql = "tppDenominacao"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 18
				
				vUltimoIndice = 19
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "PIS"
				vEstruturaCampos(vUltimoIndice).CampoSql = "pfiPISNumeroDigito"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 19
				
				vUltimoIndice = 20
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "CPF"
				vEstruturaCampos(vUltimoIndice).CampoSql = "pfiCPFNumeroDigito"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 20
				
				vUltimoIndice = 21
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Data Nascimento"
				vEstruturaCampos(vUltimoIndice).CampoSql = "pfiDataNascim"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 21
				
				vUltimoIndice = 22
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Cod. Centro Custo"
				vEstruturaCampos(vUltimoIndice).CampoSql = "mapCodCentroCusto"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 22
				
				vUltimoIndice = 23
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Denominacao Centro Custo"
				vEstruturaCampos(vUltimoIndice).CampoSql = "ccuDenominacao"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 23
				
				vUltimoIndice = 24
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Codigo Time"
				vEstruturaCampos(vUltimoIndice).CampoSql = "pfuCodTime"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 24
				
				vUltimoIndice = 25
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Denominacao Time"
				vEstruturaCampos(vUltimoIndice).CampoSql = "Denominação"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 25
				
				vUltimoIndice = 26
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Sexo"
				vEstruturaCampos(vUltimoIndice).CampoSql = "pfiSexo"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 26
				
				vUltimoIndice = 27
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "ID Funcionario"
				vEstruturaCampos(vUltimoIndice).CampoSql = "pfuIDFuncionario"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 27
				
				vUltimoIndice = 28
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "ID Func. Data"
				vEstruturaCampos(vUltimoIndice).CampoSql = "pfuIDFuncionarioData"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 28
				
				vUltimoIndice = 29
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Chapeira"
				vEstruturaCampos(vUltimoIndice).CampoSql = "pffNroChapeira"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 29

                vUltimoIndice = 30
                ReDim Preserve vEstruturaCampos(vUltimoIndice)
                vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
                vEstruturaCampos(vUltimoIndice).NomeColuna = "Codigo GPS"
                vEstruturaCampos(vUltimoIndice).CampoSql = "fihCodGrps"
                vEstruturaCampos(vUltimoIndice).OrdemReal = 30

                vUltimoIndice = 31
                ReDim Preserve vEstruturaCampos(vUltimoIndice)
                vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
                vEstruturaCampos(vUltimoIndice).NomeColuna = "Denominacao GPS"
                vEstruturaCampos(vUltimoIndice).CampoSql = "grpDenominacao"
                vEstruturaCampos(vUltimoIndice).OrdemReal = 31

                vUltimoIndice = 32
                ReDim Preserve vEstruturaCampos(vUltimoIndice)
                vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
                vEstruturaCampos(vUltimoIndice).NomeColuna = "Cod.Banco BACEN"
                vEstruturaCampos(vUltimoIndice).CampoSql = "bcoCodBanco"
                vEstruturaCampos(vUltimoIndice).OrdemReal = 32
				
				vUltimoIndice = 33
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Nro.Agencia"
				vEstruturaCampos(vUltimoIndice).CampoSql = "bcoNroAgenciaDigito"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 33
				
				vUltimoIndice = 34
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Nome Agencia"
				vEstruturaCampos(vUltimoIndice).CampoSql = "bcoNomeAgencia"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 34
				
				vUltimoIndice = 35
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Data Pagamento"
				vEstruturaCampos(vUltimoIndice).CampoSql = "fihDataPagto"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 35
				
				vUltimoIndice = 36
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Conta Corrente"
				vEstruturaCampos(vUltimoIndice).CampoSql = "pfuNroDIgCCorrente"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 36
				
				vUltimoIndice = 37
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Nome Reduzido"
				vEstruturaCampos(vUltimoIndice).CampoSql = "pesNomeReduzido"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 37
				
				vUltimoIndice = 38
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Situacao"
				' This entry and the others below with an empty CampoSql (leave, vacation, notice
				' period, worker category and CTPS columns, and the lotação unit pair) name no SQL
				' column here, so their values must come from somewhere other than a CampoSql
				' lookup.
				vEstruturaCampos(vUltimoIndice).CampoSql = ""
				vEstruturaCampos(vUltimoIndice).OrdemReal = 38
				
				vUltimoIndice = 39
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Inicio Afast."
				vEstruturaCampos(vUltimoIndice).CampoSql = ""
				vEstruturaCampos(vUltimoIndice).OrdemReal = 39
				
				vUltimoIndice = 40
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Fim Afast."
				vEstruturaCampos(vUltimoIndice).CampoSql = ""
				vEstruturaCampos(vUltimoIndice).OrdemReal = 40
				
				vUltimoIndice = 41
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Inicio Férias"
				vEstruturaCampos(vUltimoIndice).CampoSql = ""
				vEstruturaCampos(vUltimoIndice).OrdemReal = 41
				
				vUltimoIndice = 42
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Fim Ferias"
				vEstruturaCampos(vUltimoIndice).CampoSql = ""
				vEstruturaCampos(vUltimoIndice).OrdemReal = 42
				
				vUltimoIndice = 43
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Inicio Av.Previo"
				vEstruturaCampos(vUltimoIndice).CampoSql = ""
				vEstruturaCampos(vUltimoIndice).OrdemReal = 43
				
				vUltimoIndice = 44
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Fim Av.Previo"
				vEstruturaCampos(vUltimoIndice).CampoSql = ""
				vEstruturaCampos(vUltimoIndice).OrdemReal = 44
				
				vUltimoIndice = 45
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Inic.Per.Aquis."
				vEstruturaCampos(vUltimoIndice).CampoSql = "pffPerAquisitivo"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 45
				
				vUltimoIndice = 46
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Categoria Trabalhador"
				vEstruturaCampos(vUltimoIndice).CampoSql = ""
				vEstruturaCampos(vUltimoIndice).OrdemReal = 46
				
				vUltimoIndice = 47
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Ocorrencia Trabalhador"
				vEstruturaCampos(vUltimoIndice).CampoSql = ""
				vEstruturaCampos(vUltimoIndice).OrdemReal = 47
				
				vUltimoIndice = 48
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "CTPS Numero"
				vEstruturaCampos(vUltimoIndice).CampoSql = ""
				vEstruturaCampos(vUltimoIndice).OrdemReal = 48
				
				vUltimoIndice = 49
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "CTPS Serie"
				vEstruturaCampos(vUltimoIndice).CampoSql = ""
				vEstruturaCampos(vUltimoIndice).OrdemReal = 49
				
				vUltimoIndice = 50
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "CTPS Data Emissao"
				vEstruturaCampos(vUltimoIndice).CampoSql = ""
				vEstruturaCampos(vUltimoIndice).OrdemReal = 50
				
				vUltimoIndice = 51
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "CTPS Estado"
				vEstruturaCampos(vUltimoIndice).CampoSql = ""
				vEstruturaCampos(vUltimoIndice).OrdemReal = 51
				
				vUltimoIndice = 52
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Cod. Supervisor"
				vEstruturaCampos(vUltimoIndice).CampoSql = "pfuCodPessoaSuperv"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 52
				
				vUltimoIndice = 53
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Nome Supervisor"
				vEstruturaCampos(vUltimoIndice).CampoSql = "pesNomeExtenso"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 53

                vUltimoIndice = 54
                ReDim Preserve vEstruturaCampos(vUltimoIndice)
                vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
                vEstruturaCampos(vUltimoIndice).NomeColuna = "Salário Cadastral"
                vEstruturaCampos(vUltimoIndice).CampoSql = "pffValorSalario"
                vEstruturaCampos(vUltimoIndice).OrdemReal = 54
				
				vUltimoIndice = 55
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Unidade de Lotação - Código"
				vEstruturaCampos(vUltimoIndice).CampoSql = ""
				vEstruturaCampos(vUltimoIndice).OrdemReal = 55
				
				vUltimoIndice = 56
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Unidade de Lotação - Denominação"
				vEstruturaCampos(vUltimoIndice).CampoSql = ""
				vEstruturaCampos(vUltimoIndice).OrdemReal = 56
				
				vUltimoIndice = 57
				ReDim Preserve vEstruturaCampos(vUltimoIndice)
				vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
				vEstruturaCampos(vUltimoIndice).NomeColuna = "Sindicato"
				vEstruturaCampos(vUltimoIndice).CampoSql = "fihCodSindicato"
				vEstruturaCampos(vUltimoIndice).OrdemReal = 57

                vUltimoIndice = 58
                ReDim Preserve vEstruturaCampos(vUltimoIndice)
                vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
                vEstruturaCampos(vUltimoIndice).NomeColuna = "Per.Aquisitivo Lic.Prêmio"
                vEstruturaCampos(vUltimoIndice).CampoSql = "pffPerAquisitivoLP"
                vEstruturaCampos(vUltimoIndice).OrdemReal = 58

                vUltimoIndice = 59
                ReDim Preserve vEstruturaCampos(vUltimoIndice)
                vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
                vEstruturaCampos(vUltimoIndice).NomeColuna = "Causa Rescisao"
                vEstruturaCampos(vUltimoIndice).CampoSql = "pffCausaResc"
                vEstruturaCampos(vUltimoIndice).OrdemReal = 59

                ' User-defined fields start after index 200, because the loop increments before
                ' storing. The first row lands at 201. Slots 60 to 200 are allocated by the first
                ' ReDim Preserve in the loop but are left unset by this function.
                vUltimoIndice = 200
                ' Reads every user-defined field in ascending sequence, so their array positions
                ' follow ecuUsuNroSeql order.
                vSql = "SELECT ecuUsuNroSeql, ecuUsuNomeCampo"
				vSql = vSql & " FROM " & "ESTRUT_CAMPO_USUARIO"
				vSql = vSql & " ORDER BY " & "ecuUsuNroSeql ASC"
				
				vRst = CR77LibLogin.HSIS.BDConexao.Execute(vSql)
				
				' With no rows in ESTRUT_CAMPO_USUARIO the loop never runs, and the array ends at
				' index 59.
				Do While vRst.EOF = False
					vUltimoIndice = vUltimoIndice + 1
					ReDim Preserve vEstruturaCampos(vUltimoIndice)
					vEstruturaCampos(vUltimoIndice).Indice = vUltimoIndice
					' The label pads the sequence number to four digits. For example, sequence 7
					' named "Bonus" becomes "0007 - Bonus".
					vEstruturaCampos(vUltimoIndice).NomeColuna = VB6Methods.Format6(vRst.Fields("ecuUsuNroSeql").Value, "0000", 0, 0) & " - " & vRst.Fields("ecuUsuNomeCampo").Value
					' Each user field selects mteCodPessoa under an alias built from its own
					' index, so the aliases stay distinct. For example, the first row gives
					' "mteCodPessoa AS CodPes201" and the second gives "CodPes202".
					vEstruturaCampos(vUltimoIndice).CampoSql = "mteCodPessoa AS CodPes" & vUltimoIndice
					vEstruturaCampos(vUltimoIndice).OrdemReal = vUltimoIndice
					
					vRst.MoveNext()
				Loop 
				
		End Select
		
		' Returns the result of CloneArray6 over the module array rather than the module field
		' itself.
		CR_fExpFFMontaEstruturaCampos = VB6Support.CloneArray6(vEstruturaCampos, False)
		
		' The success path jumps past the handler straight to cleanup.
		GoTo Sai_Funcao
		
Trata_Erro: 
		
		' The handler reports the error with the function name. If CR_TrataErros returns 5,
		' execution resumes at the statement after the one that failed. Any other value goes to
		' cleanup. If the failure happens before the return value is assigned, the function
		' returns Nothing.
		vRetorno = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "CR_fExpFFMontaEstruturaCampos - Linha: " & Erl)
		
		If vRetorno = 5 Then
			Resume Next
		End If
		
		Resume Sai_Funcao
		
Sai_Funcao: 
		
		
		' vRst stays Nothing if the query was never executed, so the recordset is closed only when
		' it exists.
		If vRst Is Nothing = False Then
			vRst.Close()
		End If
		vRst = Nothing
		
	End Function

    ''' <summary>
    ''' Returns "Sim" when the person has at least one mandate in SAU_CIPA_MEMBRO that ends today or
    ''' later, "Não" when none does, and "" when an error is handled without resuming. Only whether
    ''' a first row exists is checked, so the number of matching mandates does not affect the
    ''' result.
    ''' </summary>
    Function fParticipaCipa(ByRef pCodPessoa As Integer) As String
        On Error GoTo Trata_Erro

        Dim vRst As Recordset
        Dim vSql As String
        Dim vRetorno As Short

        vSql = "SELECT "
        vSql = vSql & "cipCodPessoa"
        vSql = vSql & " FROM " & "SAU_CIPA_MEMBRO"
        ' pCodPessoa is an Integer, so its value is placed directly in the SQL text without
        ' quotes.
        vSql = vSql & " WHERE " & "SAU_CIPA_MEMBRO.cipCodPessoa = " & pCodPessoa
        ' Today's date is formatted for the database class of the current connection, so the
        ' literal matches that engine's date syntax. Only mandates ending on or after today (still
        ' running) are counted.
        vSql = vSql & " AND " & "SAU_CIPA_MEMBRO.cipDataFimMandato >= " & CR77Lib.oLib.CR_fFormatData(Today, CR77LibLogin.HSIS.BDClasse)
        ' The descending sort puts the latest-ending mandate first, but the result depends only on
        ' whether any row exists.
        vSql = vSql & " ORDER BY " & "SAU_CIPA_MEMBRO.cipDataFimMandato DESC"

        vRst = CR77LibLogin.HSIS.BDConexao.Execute(vSql)

        If vRst.EOF = False Then
            fParticipaCipa = "Sim"
        Else
            fParticipaCipa = "Não"
        End If

Sai_Funcao:

        If vRst Is Nothing = False Then
            vRst.Close()
        End If
        vRst = Nothing

        ' Exit Function keeps the cleanup block from falling through into the error handler on the
        ' normal path.
        Exit Function

Trata_Erro:

        vRetorno = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Func: fParticipaCipa")

        If vRetorno = 5 Then
            Resume Next
        End If

        ' On an error that is not resumed, the empty string replaces any earlier answer before
        ' cleanup runs.
        fParticipaCipa = ""

        Resume Sai_Funcao

    End Function
	
	''' <summary>
	''' Reads the person's most recent leave record and returns one of its fields in rRetorno. pTipo
	''' 1 gives the start date, 2 gives the leave type code, and 3 gives the type's description. A
	''' person with no leave records gets "". For any other pTipo, rRetorno is left as the caller
	''' passed it even when a record exists.
	''' </summary>
	Sub sBuscaDadosHistoricoAfastamento(ByRef pTipo As Short, ByRef pCodPessoa As Integer, ByRef rRetorno As String)
		On Error GoTo Trata_Erro
		
		
		Dim vRst As Recordset
		Dim vSql As String
		Dim vRetorno As Short
		
		vSql = "SELECT hafDataInicioAfast, hafTipoAfastamento, tafDenominacao"
		' The LEFT JOIN keeps a leave record even when its type has no row in TIPO_AFASTAMENTO. In
		' that case tafDenominacao is Null for that record.
		vSql = vSql & " FROM " & "HIST_AFASTAMENTO LEFT JOIN TIPO_AFASTAMENTO ON HIST_AFASTAMENTO.hafTipoAfastamento = TIPO_AFASTAMENTO.tafTipoAfastamento"
        vSql = vSql & " WHERE " & "HIST_AFASTAMENTO.hafCodPessoa = " & pCodPessoa
		' Sorting by start date in descending order makes the first row the latest leave, and only
		' that row is read.
		vSql = vSql & " ORDER BY " & "HIST_AFASTAMENTO.hafDataInicioAfast DESC"
		
		vRst = CR77LibLogin.HSIS.BDConexao.Execute(vSql)
		
		If vRst.EOF = False Then
			Select Case pTipo
                Case 1
                    ' Prefixing "" makes the concatenation treat a Null field as an empty string,
                    ' so the caller gets text in every case.
                    rRetorno = "" & vRst.Fields("hafDataInicioAfast").Value
                Case 2
                    rRetorno = "" & vRst.Fields("hafTipoAfastamento").Value
                Case 3
                    rRetorno = "" & vRst.Fields("tafDenominacao").Value
			End Select
		Else
			rRetorno = ""
		End If
		
Sai_Funcao: 
		
		
		If vRst Is Nothing = False Then
			vRst.Close()
		End If
		vRst = Nothing
		
		Exit Sub
		
Trata_Erro: 
		
		vRetorno = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Sub: sBuscaDadosHistoricoAfastamento")
		
		If vRetorno = 5 Then
			Resume Next
		End If
		
		' When an error is not resumed, the caller receives "" instead of a partial value.
		rRetorno = ""
		
		Resume Sai_Funcao
		
	End Sub

    ''' <summary>
    ''' Finds the active salary table for a company and position (cargo) and returns its table code
    ''' (pTipo 1) or the position's class code (pTipo 2) in rRetorno. The group and union
    ''' (sindicato) filters apply only when their configuration switches read "1". No rows, or an
    ''' error that is not resumed, gives "".
    ''' </summary>
    Sub sBuscaDadosTabelaSalarial(ByRef pTipo As Short, ByRef pCodEmpresa As String, ByRef pCodCargo As String, ByRef pCodGupo As String, ByRef pCodSindicato As String, ByRef rRetorno As String)
        On Error GoTo Trata_Erro

        Dim vRetorno As Short
        Dim vRst As Recordset
        Dim vSelFrom As String
        Dim vSql As String
        Dim vValParametro As String

        vValParametro = ""
        vSelFrom = " FROM "

        vSql = ""

        ' The three opening parentheses nest the joins so that each INNER JOIN wraps the result of
        ' the previous one. Each ") " below closes one level.
        vSelFrom = vSelFrom & "("
        vSelFrom = vSelFrom & "("
        vSelFrom = vSelFrom & "("
        ' Position classes are matched through dcrCodEmpCargo, while the WHERE clause filters on
        ' dcrCodEmpresa. So the classes come from whichever company EMPRESA_DESCRITOR lists for
        ' pCodEmpresa, which need not be pCodEmpresa itself.
        vSelFrom = vSelFrom & "EMPRESA_DESCRITOR INNER JOIN CES_CLASSE_CARGO ON "
        vSelFrom = vSelFrom & "EMPRESA_DESCRITOR.dcrCodEmpCargo = CES_CLASSE_CARGO.CodEmpresa"
        vSelFrom = vSelFrom & ") "
        vSelFrom = vSelFrom & "INNER JOIN CES_TABSAL_VIGENCIA ON "
        vSelFrom = vSelFrom & "CES_CLASSE_CARGO.CodGrupo = CES_TABSAL_VIGENCIA.CodGrupo"
        vSelFrom = vSelFrom & " AND "
        vSelFrom = vSelFrom & "CES_CLASSE_CARGO.CodEmpresa = CES_TABSAL_VIGENCIA.CodEmpresa"
        vSelFrom = vSelFrom & ") "
        vSelFrom = vSelFrom & "INNER JOIN CES_TABSAL_HEADER ON "
        vSelFrom = vSelFrom & "CES_TABSAL_VIGENCIA.CodTabela = CES_TABSAL_HEADER.CodTabela"
        vSelFrom = vSelFrom & " AND "
        vSelFrom = vSelFrom & "CES_TABSAL_VIGENCIA.CodGrupo = CES_TABSAL_HEADER.CodGrupo"
        vSelFrom = vSelFrom & " AND "
        vSelFrom = vSelFrom & "CES_TABSAL_VIGENCIA.CodEmpresa = CES_TABSAL_HEADER.CodEmpresa"
        vSelFrom = vSelFrom & ") "

        'where
        vSelFrom = vSelFrom & " WHERE "
        ' Doubling each single quote keeps a quote inside the value from closing the SQL literal.
        ' For example, "D'Ávila" becomes 'D''Ávila'.
        vSelFrom = vSelFrom & "EMPRESA_DESCRITOR.dcrCodEmpresa = '" & Replace(pCodEmpresa, "'", "''") & "'"
        vSelFrom = vSelFrom & " AND "
        ' Each conditional clause ends with " AND ", and the fixed Ativa = 1 condition added last
        ' closes the chain. This way no combination of switches leaves a trailing AND.
        vSelFrom = vSelFrom & "CES_CLASSE_CARGO.CodCargo = '" & Replace(pCodCargo, "'", "''") & "'" & " AND "

        ' The group filter is added only when module option (3, 3) reads "1". Trim tolerates
        ' surrounding spaces in the stored value.
        Call CR77Lib.oFAD.CR_fGetOpcaoModulo(3, 3, vValParametro)
        If Trim(vValParametro) = "1" Then
            vSelFrom = vSelFrom & "CES_CLASSE_CARGO.CodGrupo = '" & Replace(pCodGupo, "'", "''") & "'" & " AND "
        End If

        ' Clearing the variable means the union check reads only what the system parameter call
        ' writes, not a "1" left from the module option.
        vValParametro = ""
        Call CR77Lib.oFAD.CR_fGetParametrosSistema(Nothing, "", 0, 4, vValParametro)

        If Trim(vValParametro) = "1" Then
            vSelFrom = vSelFrom & "CES_TABSAL_HEADER.CodSindicato = '" & Replace(pCodSindicato, "'", "''") & "'" & " AND "
        End If

        ' With both switches at "1", the WHERE reads: dcrCodEmpresa = '…' AND CodCargo = '…' AND
        ' CodGrupo = '…' AND CodSindicato = '…' AND Ativa = 1. With both off, only the company,
        ' position and active conditions remain.
        vSelFrom = vSelFrom & "CES_TABSAL_VIGENCIA.Ativa = 1"

        vSql = "SELECT CES_CLASSE_CARGO.CodClasse, CES_TABSAL_VIGENCIA.CodTabela"
        vSql = vSql & vSelFrom

        ' The query has no ORDER BY, so when several active tables match, the row read is
        ' whichever the database returns first.
        vRst = CR77LibLogin.HSIS.BDConexao.Execute(vSql)

        If vRst.EOF = False Then
            ' Any pTipo other than 1 or 2 leaves rRetorno as the caller passed it, even when a row
            ' was found.
            Select Case pTipo
                Case 1
                    rRetorno = "" & vRst.Fields("CodTabela").Value
                Case 2
                    rRetorno = "" & vRst.Fields("CodClasse").Value
            End Select
        Else
            rRetorno = ""
        End If

Sai_Funcao:

        If vRst Is Nothing = False Then
            vRst.Close()
        End If
        vRst = Nothing

        Exit Sub

Trata_Erro:

        vRetorno = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Sub: sBuscaDadosTabelaSalarial")

        If vRetorno = 5 Then
            Resume Next
        End If

        ' If an error is not resumed, the caller receives "" in rRetorno and cleanup still closes
        ' the recordset.
        rRetorno = ""

        Resume Sai_Funcao

    End Sub

End Module
