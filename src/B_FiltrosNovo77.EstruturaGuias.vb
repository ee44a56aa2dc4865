' Builds the list of filter tabs a form shows. It fills a fixed table of 23 filter entries in the
' module-level vFiltros array, then uses the calling form's Name to mark which entries are visible
' and in what order. A few rules that tie entries together then adjust visibility, enablement and
' labels. A copy of the table is sorted by Ordem, and only the visible entries are copied out,
' renumbered from 1. Before returning, it calls one of two FROM-building routines chosen by
' pUsaCRSql and leaves the module flags bUsaCrSql and bUsaSisEFL set; vFiltros itself keeps its
' fixed index order with its final flags, and only the returned array is sorted.
Option Explicit On

Imports CRCalUnv80
Imports CRCfgMgr80
Imports CREmpMgr80
Imports CRDater80
Imports CRErro80
Imports CRLib80
Imports CRPlst80
Imports CRProg80
Imports CRPDR80
Imports CRRelMgr80
Imports CRRegMgr80
Imports CRResMgr80
Imports CRSelMat80
Imports CRSql80
Imports CRSegMgr80
Imports CRToolBar80
Imports CRHstSal80
Imports CRCadPes80
Imports CRLibFAD80

Partial Module B_FiltrosNovo77

    ''' <summary>
    ''' Returns a 1-based array whose index 0 is never filled. pFrm must expose a Name property,
    ''' read late-bound. A form name not listed in the Select Case leaves every entry hidden, so
    ''' vListaSel is never dimensioned before it is cloned. pUsaCRSql is passed ByRef but only read.
    ''' </summary>
    Public Function fMontaEstruturaGuias77(ByRef pFrm As Object, Optional ByRef pUsaCRSql As Boolean = False) As TEstruturaFiltros77()
        'On Error GoTo L31
        Dim vListaSel() As TEstruturaFiltros77
        ' iContIndAux counts the visible entries copied to vListaSel and becomes each one's new
        ' Ordem; it starts at 0, so the first copy lands at index 1.
        Dim iContIndAux As Short
        ' Set True only for frmGeraBnf and f77BancoHoras. It takes effect only where entry 10
        ' stays visible alongside entry 9, which of those two happens only for f77BancoHoras.
        Dim bUsaSubGrupo As Boolean
        Dim iContSel As Short
        Dim lDado As Short
        Dim sVer As String = ""

        ' sAux2 to sAux9 hold one entry's eight fields during a swap; every field passes through a
        ' String, so Boolean and numeric fields rely on implicit conversion to text and back.
        Dim sAux2 As String
        Dim sAux3 As String
        Dim sAux4 As String
        Dim sAux5 As String
        Dim sAux6 As String
        Dim sAux7 As String
        Dim sAux8 As String
        Dim sAux9 As String

        Dim bUsaOdonto As Boolean
        ' Both flags are module state set on every call: bUsaCrSql mirrors the parameter and picks
        ' the FROM builder at the end, and bUsaSisEFL starts True so that only the two forms that
        ' clear it below leave it False.
        bUsaCrSql = pUsaCRSql
        bUsaSisEFL = True

        ' The value returned by CR_fGetOpcaoModulo is overwritten at once; bUsaOdonto ends True
        ' only when sVer, filled by the call, trims to "1" or "2". It decides whether entry 15
        ' (Time) is shown on the export forms.
        bUsaOdonto = CR77Lib.oFAD.CR_fGetOpcaoModulo(6, 13, sVer)
        If Trim(sVer) = "1" Or Trim(sVer) = "2" Then
            bUsaOdonto = True
        Else
            bUsaOdonto = False
        End If


        lDado = 21
        ' The array is sized to 22, then each block below uses ReDim Preserve to set the upper
        ' bound to the index it is about to fill; the ReDim to 2 shrinks it, keeping indexes 0 to
        ' 2. The final upper bound is 23, one entry per filter, and index 0 is never filled.
        ReDim vFiltros(lDado)
        ReDim Preserve vFiltros(lDado + 1)
        vFiltros(1).Empresa = False
        ' Dados carries the entry's own index, so it still identifies the filter after the copy is
        ' sorted and renumbered.
        vFiltros(1).Dados = 1
        vFiltros(1).Grupo = False
        vFiltros(1).Habilitado = False
        vFiltros(1).Guia = "Empresa"
        vFiltros(1).Label = "Empresa - Denominação"
        ReDim Preserve vFiltros(2)
        vFiltros(2).Empresa = True
        vFiltros(2).Dados = 2
        vFiltros(2).Grupo = False
        vFiltros(2).Habilitado = False
        vFiltros(2).Guia = "Filial"
        vFiltros(2).Label = "Empresa - Filial - Denominação"
        ReDim Preserve vFiltros(3)
        ' Entries 3, 4, 12, 19, 20 and 21 depend on a P_Emp setting: when it is anything other
        ' than "000", the entry is flagged Empresa and its label gains a leading "Empresa - "
        ' column.
        vFiltros(3).Empresa = (P_EmpLotac <> "000")
        vFiltros(3).Dados = 3
        vFiltros(3).Grupo = False
        vFiltros(3).Habilitado = True
        vFiltros(3).Guia = "Lotação"
        vFiltros(3).Label = If(P_EmpLotac <> "000", "Empresa - Lotação - Denominação", "Lotação - Denominação")
        ReDim Preserve vFiltros(4)
        vFiltros(4).Empresa = (P_EmpCargo <> "000")
        vFiltros(4).Dados = 4
        vFiltros(4).Grupo = False
        vFiltros(4).Habilitado = True
        vFiltros(4).Guia = "Cargo"
        vFiltros(4).Label = If(P_EmpCargo <> "000", "Empresa - Cargo - Denominação", "Cargo - Denominação")
        ReDim Preserve vFiltros(5)
        vFiltros(5).Empresa = True
        vFiltros(5).Dados = 5
        vFiltros(5).Grupo = False
        vFiltros(5).Habilitado = True
        vFiltros(5).Guia = "GPS"
        vFiltros(5).Label = "Empresa - GPS - Denominação"
        ReDim Preserve vFiltros(6)
        vFiltros(6).Empresa = False
        vFiltros(6).Dados = 6
        vFiltros(6).Grupo = False
        vFiltros(6).Habilitado = False
        vFiltros(6).Guia = "Tipo de Pessoa"
        vFiltros(6).Label = "Tipo de Pessoa - Denominação"
        ReDim Preserve vFiltros(7)
        vFiltros(7).Empresa = False
        vFiltros(7).Dados = 7
        vFiltros(7).Grupo = False
        vFiltros(7).Habilitado = False
        vFiltros(7).Guia = "Situação"
        vFiltros(7).Label = "Situação - Denominação"
        ReDim Preserve vFiltros(8)
        vFiltros(8).Empresa = False
        vFiltros(8).Dados = 8
        vFiltros(8).Grupo = True
        vFiltros(8).Habilitado = True
        vFiltros(8).Guia = "Banco"
        vFiltros(8).Label = "Banco - Denominação"
        ReDim Preserve vFiltros(9)
        vFiltros(9).Empresa = True
        vFiltros(9).Dados = 9
        vFiltros(9).Grupo = False
        vFiltros(9).Habilitado = False
        vFiltros(9).Guia = "Folha"
        vFiltros(9).Label = "Ano/Mês Ref."
        ReDim Preserve vFiltros(10)
        vFiltros(10).Empresa = False
        vFiltros(10).Dados = 10
        vFiltros(10).Grupo = False
        vFiltros(10).Habilitado = True
        vFiltros(10).Guia = "Rubrica"
        vFiltros(10).Label = "Rubrica - Denominação"
        ReDim Preserve vFiltros(11)
        vFiltros(11).Empresa = False
        vFiltros(11).Dados = 11
        vFiltros(11).Grupo = False
        vFiltros(11).Habilitado = True
        vFiltros(11).Guia = "Colaborador"
        vFiltros(11).Label = "Empresa - Filial - Matrícula - Nome - Situação"
        ReDim Preserve vFiltros(12)
        vFiltros(12).Empresa = (P_EmpCCusto <> "000")
        vFiltros(12).Dados = 12
        vFiltros(12).Grupo = False
        vFiltros(12).Habilitado = True
        vFiltros(12).Guia = "Centro de Custo"
        vFiltros(12).Label = If(P_EmpCCusto <> "000", "Empresa - Centro de Custo - Denominação", "Centro de Custo - Denominação")
        ReDim Preserve vFiltros(13)
        vFiltros(13).Empresa = False
        vFiltros(13).Dados = 13
        vFiltros(13).Grupo = False
        vFiltros(13).Habilitado = False
        vFiltros(13).Guia = "Código de Recebimento"
        vFiltros(13).Label = "Código - Denominação"
        ReDim Preserve vFiltros(14)
        vFiltros(14).Empresa = False
        vFiltros(14).Dados = 14
        vFiltros(14).Grupo = False
        vFiltros(14).Habilitado = False
        vFiltros(14).Guia = "Mão de Obra"
        vFiltros(14).Label = "Código - Denominação"
        ReDim Preserve vFiltros(15)
        vFiltros(15).Empresa = False
        vFiltros(15).Dados = 15
        vFiltros(15).Grupo = False
        vFiltros(15).Habilitado = False
        vFiltros(15).Guia = "Time"
        vFiltros(15).Label = "Código - Denominação"
        ReDim Preserve vFiltros(16)
        vFiltros(16).Empresa = False
        vFiltros(16).Dados = 16
        vFiltros(16).Grupo = False
        vFiltros(16).Habilitado = False
        vFiltros(16).Guia = "Tipo de Dependente"
        vFiltros(16).Label = "Código - Denominação"
        ReDim Preserve vFiltros(17)
        vFiltros(17).Empresa = False
        vFiltros(17).Dados = 17
        vFiltros(17).Grupo = False
        vFiltros(17).Habilitado = False
        vFiltros(17).Guia = "Tipo de Beneficiário"
        vFiltros(17).Label = "Código - Denominação"
        ReDim Preserve vFiltros(18)
        vFiltros(18).Empresa = False
        vFiltros(18).Dados = 18
        vFiltros(18).Grupo = False
        vFiltros(18).Habilitado = False
        vFiltros(18).Guia = "Tipo de Benefício"
        vFiltros(18).Label = "Código - Denominação"
        ReDim Preserve vFiltros(19)
        vFiltros(19).Empresa = (P_EmpPrest <> "000")
        vFiltros(19).Dados = 19
        vFiltros(19).Grupo = False
        vFiltros(19).Habilitado = False
        vFiltros(19).Guia = "Fornecedor"
        vFiltros(19).Label = If(P_EmpPrest <> "000", "Empresa - Fornecedor - Denominação", "Fornecedor - Denominação")
        ReDim Preserve vFiltros(20)
        vFiltros(20).Empresa = (P_EmpBenef <> "000")
        vFiltros(20).Dados = 20
        vFiltros(20).Grupo = False
        vFiltros(20).Habilitado = True
        vFiltros(20).Guia = "Benefício"
        vFiltros(20).Label = If(P_EmpBenef <> "000", "Empresa - Benefício - Denominação", "Benefício - Denominação")
        ReDim Preserve vFiltros(21)
        vFiltros(21).Empresa = (P_EmpBenef <> "000")
        vFiltros(21).Dados = 21
        vFiltros(21).Grupo = False
        vFiltros(21).Habilitado = False
        vFiltros(21).Guia = "Plano"
        vFiltros(21).Label = If(P_EmpBenef <> "000", "Empresa - Benefício - Plano - Denominação", "Benefício - Plano - Denominação")
        ReDim Preserve vFiltros(22)
        vFiltros(22).Empresa = False
        vFiltros(22).Dados = 22
        vFiltros(22).Grupo = False
        vFiltros(22).Habilitado = False
        ' Entry 22 has the same Guia as entry 18; only frmGeraBnf shows it, and there it comes
        ' first.
        vFiltros(22).Guia = "Tipo de Benefício"
        vFiltros(22).Label = "Código - Denominação"
        ReDim Preserve vFiltros(23)
        vFiltros(23).Empresa = False
        vFiltros(23).Dados = 23
        vFiltros(23).Grupo = False
        vFiltros(23).Habilitado = False
        vFiltros(23).Guia = "Tipo de Folha"
        vFiltros(23).Label = "Código - Denominação"
        ' Every entry starts hidden; each Case below turns on only the entries that form uses, so
        ' the others never reach the returned array.
        vFiltros(1).Visivel = False
        vFiltros(2).Visivel = False
        vFiltros(3).Visivel = False
        vFiltros(4).Visivel = False
        vFiltros(5).Visivel = False
        vFiltros(6).Visivel = False
        vFiltros(7).Visivel = False
        vFiltros(8).Visivel = False
        vFiltros(9).Visivel = False
        vFiltros(10).Visivel = False
        vFiltros(11).Visivel = False
        vFiltros(12).Visivel = False
        vFiltros(13).Visivel = False
        vFiltros(14).Visivel = False
        vFiltros(15).Visivel = False
        vFiltros(16).Visivel = False
        vFiltros(17).Visivel = False
        vFiltros(18).Visivel = False
        vFiltros(19).Visivel = False
        vFiltros(20).Visivel = False
        vFiltros(21).Visivel = False
        vFiltros(22).Visivel = False
        vFiltros(23).Visivel = False
        ' Ordem only needs to rank entries: gaps, and values on hidden entries, do no harm,
        ' because the copy at the end renumbers the visible entries. For example, frmGeraBnf gives
        ' Ordem 1, 2, 3, 4, 10 and 12 to visible entries 22, 1, 2, 3, 9 and 11, and they come out
        ' numbered 1 to 6.
        Select Case pFrm.Name
            Case "f77ExpColaboradores", "f77ExpDependentes"
                vFiltros(1).Visivel = True
                vFiltros(2).Visivel = True
                vFiltros(3).Visivel = True
                vFiltros(4).Visivel = True
                vFiltros(5).Visivel = True
                vFiltros(6).Visivel = True
                vFiltros(7).Visivel = True
                vFiltros(11).Visivel = True
                vFiltros(12).Visivel = True
                vFiltros(13).Visivel = True
                vFiltros(14).Visivel = True
                vFiltros(15).Visivel = bUsaOdonto

                ' Dependents add entries 16 and 17 at positions 8 and 9 and push the later
                ' ordinals down by two, so entry 11 ends at position 14 here instead of 12.
                If pFrm.Name = "f77ExpDependentes" Then
                    vFiltros(16).Visivel = True
                    vFiltros(17).Visivel = True
                End If

                vFiltros(1).Ordem = 1
                vFiltros(2).Ordem = 2
                vFiltros(6).Ordem = 3
                vFiltros(3).Ordem = 4
                vFiltros(12).Ordem = 5
                vFiltros(5).Ordem = 6
                vFiltros(15).Ordem = 7

                If pFrm.Name = "f77ExpDependentes" Then
                    vFiltros(16).Ordem = 8
                    vFiltros(17).Ordem = 9
                    vFiltros(13).Ordem = 10
                    vFiltros(14).Ordem = 11
                    vFiltros(4).Ordem = 12
                    vFiltros(7).Ordem = 13
                    vFiltros(11).Ordem = 14
                Else
                    vFiltros(13).Ordem = 8
                    vFiltros(14).Ordem = 9
                    vFiltros(4).Ordem = 10
                    vFiltros(7).Ordem = 11
                    vFiltros(11).Ordem = 12
                End If

            Case "f77BaixadaRelatorio"
                vFiltros(1).Visivel = True
                vFiltros(2).Visivel = True
                vFiltros(3).Visivel = True
                vFiltros(4).Visivel = True
                vFiltros(5).Visivel = True
                vFiltros(6).Visivel = True
                vFiltros(7).Visivel = True
                vFiltros(11).Visivel = True
                vFiltros(14).Visivel = True
                vFiltros(18).Visivel = True
                vFiltros(1).Ordem = 1
                vFiltros(2).Ordem = 2
                vFiltros(6).Ordem = 3
                vFiltros(3).Ordem = 4
                vFiltros(5).Ordem = 5
                vFiltros(18).Ordem = 6
                vFiltros(14).Ordem = 7
                vFiltros(4).Ordem = 8
                vFiltros(7).Ordem = 9
                vFiltros(11).Ordem = 10

            Case "f77RelSalMat"
                vFiltros(1).Visivel = True
                vFiltros(2).Visivel = True
                vFiltros(3).Visivel = True
                vFiltros(4).Visivel = True
                vFiltros(6).Visivel = True
                vFiltros(7).Visivel = True
                vFiltros(11).Visivel = True
                vFiltros(1).Ordem = 1
                vFiltros(2).Ordem = 2
                vFiltros(6).Ordem = 3
                vFiltros(3).Ordem = 4
                vFiltros(4).Ordem = 5
                vFiltros(7).Ordem = 6
                vFiltros(11).Ordem = 7

            ' This form sets Ordem on entries it never shows (6, 4, 5, 12, 8), so those values
            ' have no effect. It sets bUsaSubGrupo, but entry 10 is not visible here, so the
            ' sub-group relabelling below does not apply.
            Case "frmGeraBnf"
                vFiltros(1).Visivel = True
                vFiltros(2).Visivel = True
                vFiltros(3).Visivel = True
                vFiltros(9).Visivel = True
                vFiltros(11).Visivel = True
                vFiltros(22).Visivel = True
                vFiltros(22).Ordem = 1
                vFiltros(1).Ordem = 2
                vFiltros(2).Ordem = 3
                vFiltros(3).Ordem = 4
                vFiltros(6).Ordem = 5
                vFiltros(4).Ordem = 6
                vFiltros(5).Ordem = 7
                vFiltros(12).Ordem = 8
                vFiltros(8).Ordem = 9
                vFiltros(9).Ordem = 10
                vFiltros(11).Ordem = 12
                bUsaSubGrupo = True

            Case "frmDBA000416"
                vFiltros(9).Visivel = True
                vFiltros(11).Visivel = True
                vFiltros(9).Ordem = 1
                vFiltros(11).Ordem = 2

            Case "f77ExpBnfColDep"
                vFiltros(1).Visivel = True
                vFiltros(2).Visivel = True
                vFiltros(3).Visivel = True
                vFiltros(4).Visivel = True
                vFiltros(5).Visivel = True
                vFiltros(6).Visivel = True
                vFiltros(7).Visivel = True
                vFiltros(11).Visivel = True
                vFiltros(12).Visivel = True
                vFiltros(13).Visivel = True
                vFiltros(14).Visivel = True
                vFiltros(15).Visivel = bUsaOdonto
                vFiltros(16).Visivel = True
                vFiltros(17).Visivel = True
                vFiltros(19).Visivel = True
                vFiltros(20).Visivel = True
                vFiltros(21).Visivel = True

                vFiltros(1).Ordem = 1
                vFiltros(2).Ordem = 2
                vFiltros(6).Ordem = 3
                vFiltros(3).Ordem = 4
                vFiltros(12).Ordem = 5
                vFiltros(5).Ordem = 6
                vFiltros(15).Ordem = 7
                vFiltros(13).Ordem = 8
                vFiltros(14).Ordem = 9
                vFiltros(4).Ordem = 10
                vFiltros(16).Ordem = 11
                vFiltros(17).Ordem = 12
                vFiltros(19).Ordem = 13
                vFiltros(20).Ordem = 14
                vFiltros(21).Ordem = 15
                vFiltros(7).Ordem = 16
                vFiltros(11).Ordem = 17

            Case "frmMELRENORChGrafi", "frmRALTAVELChGrafi"
                vFiltros(1).Visivel = True
                vFiltros(2).Visivel = True
                vFiltros(3).Visivel = True
                vFiltros(4).Visivel = True
                vFiltros(6).Visivel = True
                vFiltros(8).Visivel = True
                vFiltros(9).Visivel = True
                vFiltros(11).Visivel = True

                vFiltros(1).Ordem = 1
                vFiltros(2).Ordem = 2
                vFiltros(3).Ordem = 3
                vFiltros(6).Ordem = 4
                vFiltros(4).Ordem = 5
                vFiltros(8).Ordem = 6
                vFiltros(9).Ordem = 7
                vFiltros(11).Ordem = 8
                ' Banco (8) is normally a group entry; only these two chart forms clear Grupo for
                ' it.
                vFiltros(8).Grupo = False
            Case "frmGeraCNAB240"
                vFiltros(1).Visivel = True
                vFiltros(2).Visivel = True
                vFiltros(3).Visivel = True
                vFiltros(6).Visivel = True
                vFiltros(8).Visivel = True
                vFiltros(9).Visivel = True
                vFiltros(11).Visivel = True
                vFiltros(13).Visivel = True
                vFiltros(1).Ordem = 1
                vFiltros(2).Ordem = 2
                vFiltros(3).Ordem = 3
                vFiltros(6).Ordem = 4
                vFiltros(8).Ordem = 5
                vFiltros(13).Ordem = 6
                vFiltros(9).Ordem = 7
                vFiltros(11).Ordem = 8
            Case "frm15351"
                vFiltros(1).Visivel = True
                vFiltros(2).Visivel = True
                vFiltros(3).Visivel = True
                vFiltros(4).Visivel = True
                vFiltros(11).Visivel = True
                vFiltros(12).Visivel = True

                vFiltros(1).Ordem = 1
                vFiltros(2).Ordem = 2
                vFiltros(3).Ordem = 3

                vFiltros(12).Ordem = 4

                vFiltros(4).Ordem = 5
                vFiltros(11).Ordem = 6

            Case "frmArqGrcBnf"

                ' Benefício (20) is enabled in the base table; this form disables it before making
                ' it visible.
                vFiltros(20).Habilitado = False

                vFiltros(1).Visivel = True
                vFiltros(2).Visivel = True
                vFiltros(3).Visivel = True
                vFiltros(4).Visivel = True
                vFiltros(11).Visivel = True
                vFiltros(20).Visivel = True
                vFiltros(23).Visivel = True
                vFiltros(1).Ordem = 1
                vFiltros(2).Ordem = 2
                vFiltros(3).Ordem = 3
                vFiltros(4).Ordem = 4
                vFiltros(20).Ordem = 5
                vFiltros(23).Ordem = 6
                vFiltros(11).Ordem = 7

            ' Only two entries are shown, with Ordem 2 and 3 and no Ordem 1; renumbering turns
            ' them into 1 and 2. The Colaborador label gains two extra columns for this form only.
            Case "frmInterOdonto"
                vFiltros(2).Visivel = True
                vFiltros(11).Visivel = True
                vFiltros(11).Label = "Empresa - Filial - Matrícula - Nome - Situação - Nome Dependente - Nº"
                vFiltros(2).Ordem = 2
                vFiltros(11).Ordem = 3
            Case "frmGeraPdfsIndividuais"
                ' bUsaSisEFL is cleared only here and for f77ConsigaLinxRelatorio; every other
                ' form leaves it True.
                bUsaSisEFL = False
                vFiltros(9).Visivel = True
                vFiltros(11).Visivel = True
                vFiltros(9).Ordem = 1
                vFiltros(11).Ordem = 2
            Case "f77BancoHoras"
                ' The only form that shows entry 10 together with entry 9 while bUsaSubGrupo is
                ' set, so the rules below turn Rubrica into a disabled sub-group entry.
                bUsaSubGrupo = True
                vFiltros(1).Visivel = True
                vFiltros(2).Visivel = True
                vFiltros(3).Visivel = True
                vFiltros(9).Visivel = True
                vFiltros(10).Visivel = True
                vFiltros(11).Visivel = True
                vFiltros(1).Ordem = 1
                vFiltros(2).Ordem = 2
                vFiltros(3).Ordem = 3
                vFiltros(9).Ordem = 4
                vFiltros(10).Ordem = 5
                vFiltros(11).Ordem = 6
            Case "f77ConsigaLinxRelatorio"
                bUsaSisEFL = False
                vFiltros(1).Visivel = True
                vFiltros(2).Visivel = True
                vFiltros(6).Visivel = True
                vFiltros(1).Ordem = 1
                vFiltros(2).Ordem = 2
                vFiltros(6).Ordem = 3
        End Select

        ' These rules run after the per-form choices, so they override them. Without Folha (9),
        ' Rubrica (10) is always hidden, and if Situação (7) is shown, Colaborador (11) is
        ' disabled. With Folha shown, Situação is hidden instead. Example: f77ExpColaboradores
        ' shows 7 but not 9, so entry 11 ends disabled.
        If vFiltros(9).Visivel = False Then
            vFiltros(10).Visivel = False
            If vFiltros(7).Visivel = True Then
                vFiltros(11).Habilitado = False
            End If
        Else
            vFiltros(7).Visivel = False
            If vFiltros(10).Visivel = True Then
                ' Only with bUsaSubGrupo does entry 10 become a disabled group entry labelled as a
                ' sub-group; otherwise it stays the enabled Rubrica entry.
                If bUsaSubGrupo Then
                    vFiltros(10).Grupo = True
                    vFiltros(10).Habilitado = False
                    vFiltros(10).Label = "Sub Grupo - Denominação"
                End If
            End If
        End If

        ' Re-enables Colaborador whenever Situação is hidden, including when the rule above hid it
        ' because Folha is shown. As a result, entry 11 is disabled only when 7 is visible and 9
        ' is not.
        If vFiltros(7).Visivel = False Then
            vFiltros(11).Habilitado = True
        End If

        ' Sorting works on a clone, so vFiltros keeps its fixed index order for the FROM builders
        ' called below.
        Dim vListaAux() As TEstruturaFiltros77 = VBLibrary.VB6Support.CloneArray6(vFiltros, False)
        Dim bOrdenado As Boolean = False
        Dim iContOrdena As Short
        Dim iContInsere As Short

        ' Exchange sort by Ordem: each position from 1 is compared with every later one and
        ' swapped when its value is larger. One pass already leaves the copy sorted, and the Do
        ' loop stops after the following pass finds no swap. The test is strict, so entries with
        ' equal Ordem are never swapped with each other.
        Do While bOrdenado = False
            bOrdenado = True
            For iContOrdena = 1 To UBound(vListaAux)
                For iContInsere = iContOrdena + 1 To UBound(vListaAux)
                    ' Val makes the comparison numeric, so, for example, Ordem 10 sorts after 9.
                    If Val(vListaAux(iContOrdena).Ordem) > Val(vListaAux(iContInsere).Ordem) Then
                        sAux2 = vListaAux(iContOrdena).Empresa
                        sAux3 = vListaAux(iContOrdena).Dados
                        sAux4 = vListaAux(iContOrdena).Grupo
                        sAux5 = vListaAux(iContOrdena).Habilitado
                        sAux6 = vListaAux(iContOrdena).Guia
                        sAux7 = vListaAux(iContOrdena).Label
                        sAux8 = vListaAux(iContOrdena).Ordem
                        sAux9 = vListaAux(iContOrdena).Visivel

                        vListaAux(iContOrdena).Empresa = vListaAux(iContInsere).Empresa
                        vListaAux(iContOrdena).Dados = vListaAux(iContInsere).Dados
                        vListaAux(iContOrdena).Grupo = vListaAux(iContInsere).Grupo
                        vListaAux(iContOrdena).Habilitado = vListaAux(iContInsere).Habilitado
                        vListaAux(iContOrdena).Guia = vListaAux(iContInsere).Guia
                        vListaAux(iContOrdena).Label = vListaAux(iContInsere).Label
                        vListaAux(iContOrdena).Ordem = vListaAux(iContInsere).Ordem
                        vListaAux(iContOrdena).Visivel = vListaAux(iContInsere).Visivel

                        vListaAux(iContInsere).Empresa = sAux2
                        vListaAux(iContInsere).Dados = sAux3
                        vListaAux(iContInsere).Grupo = sAux4
                        vListaAux(iContInsere).Habilitado = sAux5
                        vListaAux(iContInsere).Guia = sAux6
                        vListaAux(iContInsere).Label = sAux7
                        vListaAux(iContInsere).Ordem = sAux8
                        vListaAux(iContInsere).Visivel = sAux9


                        bOrdenado = False
                    End If
                Next
            Next
        Loop

        ' Only visible entries are copied, in sorted order, into vListaSel from index 1, which
        ' ReDim Preserve grows by one per copy. Ordem is replaced by the running count, so the
        ' result is numbered 1 to n without gaps.
        For iContSel = 1 To UBound(vListaAux)
            If CBool(vListaAux(iContSel).Visivel) = True Then
                iContIndAux += 1
                ReDim Preserve vListaSel(iContIndAux)
                vListaSel(iContIndAux).Empresa = vListaAux(iContSel).Empresa
                vListaSel(iContIndAux).Dados = vListaAux(iContSel).Dados
                vListaSel(iContIndAux).Grupo = vListaAux(iContSel).Grupo
                vListaSel(iContIndAux).Habilitado = vListaAux(iContSel).Habilitado
                vListaSel(iContIndAux).Guia = vListaAux(iContSel).Guia
                vListaSel(iContIndAux).Label = vListaAux(iContSel).Label
                vListaSel(iContIndAux).Ordem = iContIndAux
                vListaSel(iContIndAux).Visivel = vListaAux(iContSel).Visivel
            End If
        Next

        ' Runs after vFiltros holds its final Visivel, Habilitado, Grupo and Label values; which
        ' builder runs depends only on the bUsaCrSql flag set at entry.
        If Not bUsaCrSql Then
            sMontaFROM77(pFrm)
        Else
            sMontaFROMCrSql77(pFrm)
        End If

        ' The caller receives a clone of vListaSel rather than the local array itself.
        fMontaEstruturaGuias77 = VBLibrary.VB6Support.CloneArray6(vListaSel, False)

L30:
        Exit Function

L31:
        iContSel = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "fMontaEstruturaGuias77 - Linha: " & Erl())
        If iContSel = 5 Then
            ' Resume Next
        End If
        ' Resume L30

    End Function

End Module
