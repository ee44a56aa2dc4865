' Backs a record-header form: it validates the input, fills lookup lists and loads job and
' salary-table data. fCriticaOK checks fields tab by tab and stops at the first failure. On a
' failure it shows the page of SSTab1 that holds the field, reports the error and moves focus
' there. sBuscaDadosCargo fills the group, class, salary-table and level controls for the typed
' job code, and cbNiveis_Click copies a chosen level into lblNivel and txSalario, guarded by
' lfLoading. cmdPlist_Click configures PL1 for each lookup button. The toolbar handler validates
' before setting FF_iRetorno to -1 and unloading, while cancel sets 0 without validating.
Option Strict Off
Option Explicit On

Imports VBLibrary
Imports CRPLst80
Imports CRSegMgr80
Partial Friend Class f76FichaFinancCabec
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Returns True only after every applicable check passes. The order of the checks decides which
    ''' field the user is sent to first, and SSTab1.Tab is switched before each group so the control
    ''' that gets focus sits on the visible page.
    ''' </summary>
    Private Function fCriticaOK() As Boolean
        ' With Resume Next, a failing step such as a SetFocus is skipped and the following GoTo
        ' fim still runs.
        On Error Resume Next
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        ' Preset to False so that every jump to fim before the end reports a failed validation.
        fCriticaOK = False
        ' If the privilege check returns False, the function leaves at once and shows no message
        ' of its own.
        If CR_f76ChecaUsrPriv(F_REM.F_ffnUsrPriv, crFuncDesativada, 0) = False Then
            GoTo fim
        End If

        ' A closed payroll blocks the record before any field is checked.
        If PC_fFolhaFechada Then
            Call oErr.CR_Msg(462, 16, "Crítica")
            GoTo fim
        End If
        SSTab1.Tab = 0
        If VB6Methods.Len6(txNome.Text) = 0 Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            txNome.SetFocus()
            GoTo fim
        End If
        If VB6Methods.IsDate6(txeDataPagto.FormattedText) = False Then
            Call oErr.CR_Msg(22, 16, "Crítica")
            txeDataPagto.SetFocus()
            GoTo fim
        End If

        If VB6Methods.Len6(txCdReceb.Text) = 0 Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            cmdPlist(5).SetFocus()
            GoTo fim
        End If

        If VB6Methods.Len6(txCdMObra.Text) = 0 Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            cmdPlist(10).SetFocus()
            GoTo fim
        End If

        ' The GRPS code must be numeric and non-zero, so "0" is rejected just like an empty or
        ' non-numeric entry.
        If VB6Methods.IsNumeric6(txCdGRPS.Text) = False Or txCdGRPS.Text = 0 Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            cmdPlist(11).SetFocus()
            GoTo fim
        End If
        SSTab1.Tab = 1
        If VB6Methods.Len6(txTpSal.Text) = 0 Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            cmdPlist(3).SetFocus()
            GoTo fim
        End If
        SSTab1.Tab = 2
        If Trim(txCodEmpresa.Text) = "" Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            cmdPlist(0).SetFocus()
            GoTo fim
        End If
        If Trim(txNroFilial.Text) = "" Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            cmdPlist(12).SetFocus()
            GoTo fim
        End If

        ' The three tests reject blank, non-numeric and zero values; for example "00" is numeric
        ' and not blank, but Val gives 0, so it fails.
        If VB6Methods.IsNumeric6(txNroMatric.Text) = False Or Trim(txNroMatric.Text) = "" Or Val(txNroMatric.Text) = 0 Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            txNroMatric.SetFocus()
            GoTo fim
        End If

        'CS.007353 foram desabilitadas as críticas de Grupo/Cargo/Tabela para
        'clientes que não utilizam planos de cargos e salários
        'incluiu o "if" de acordo com o cliente (fOpcLantalia.vb, ler comentários cs.007353)
        If FF_iCadNorRed <> 1 Then
            ' Skips every check from the job code onward, including salary, dependents, schedule,
            ' hours, multicontract, beneficiary, lotação and sindicato, and accepts the record.
            fCriticaOK = True
            GoTo fim
        End If

        SSTab1.Tab = 1
        If Trim(txCdCargo.Text) = "" Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            cmdPlist(1).SetFocus()
            GoTo fim
        End If

        ' Caso exista uma Tabela Salarial vigente, os campos
        ' "Classe" e "Nível" serão obrigatórios.
        If Trim(Me.lblNivel.Caption) <> "" And Trim(lblNivel.Caption) <> "0" Then
            ' The level and table are labels the user cannot focus, so these two failures show a
            ' message without moving focus.
            If VB6Methods.Len6(lblTabSal.Caption) = 0 Then
                Call oErr.CR_Msg(179, 16, "Crítica")
                GoTo fim
            End If
            If VB6Methods.IsNumeric6(lblNivel.Caption) = False Then
                Call oErr.CR_Msg(24, 16, "Crítica")
                GoTo fim
            End If
        End If

        ' Salary is only required to be numeric; zero passes here, unlike the hour fields below.
        If VB6Methods.IsNumeric6(txSalario.Text) = False Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            txSalario.SetFocus()
            GoTo fim
        End If
        SSTab1.Tab = 2

        If VB6Methods.IsNumeric6(txDepSF.Text) = False Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            txDepSF.SetFocus()
            GoTo fim
        End If

        If VB6Methods.IsNumeric6(txDepIR.Text) = False Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            txDepIR.SetFocus()
            GoTo fim
        End If

        If Trim(txCdHor.Text) = "" Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            cmdPlist(2).SetFocus()
            GoTo fim
        End If

        ' Hours must be numeric and non-zero, as must the daily hours and the register number that
        ' follow.
        If VB6Methods.IsNumeric6(txHsFis.Text) = False Or txHsFis.Text = 0 Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            txHsFis.SetFocus()
            GoTo fim
        End If

        If VB6Methods.IsNumeric6(txHsDia.Text) = False Or txHsDia.Text = 0 Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            txHsDia.SetFocus()
            GoTo fim
        End If

        If VB6Methods.IsNumeric6(txNroReg.Text) = False Or txNroReg.Text = 0 Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            txNroReg.SetFocus()
            GoTo fim
        End If
        SSTab1.Tab = 0

        ' Applies only while the multicontract box is checked; chkMCtr_Click clears the number
        ' whenever the box is unchecked.
        If chkMCtr.Value And Not VB6Methods.IsNumeric6(txNroMltCtr.Text) Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            cmdPlist(9).SetFocus()
            GoTo fim
        End If

        If VB6Methods.Len6(txTpBenef.Text) = 0 Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            cmdPlist(4).SetFocus()
            GoTo fim
        End If
        If VB6Methods.Len6(txCdLotac.Text) = 0 Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            cmdPlist(6).SetFocus()
            GoTo fim
        End If
        If VB6Methods.Len6(txCdSind.Text) = 0 Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            cmdPlist(7).SetFocus()
            GoTo fim
        End If

        ' Reached only when no earlier check jumped to fim.
        fCriticaOK = True
fim:
        ' Runs on every exit path so the hourglass set at the start is always removed.
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Function

    End Function

    ''' <summary>
    ''' Looks up the job in oCargoClasse using P_EmpCargo and txCdCargo. A Retorno of 0 fills the
    ''' class and group labels, and 2 exits with them untouched. Any other value leaves sCodGrupo
    ''' empty, so the "not associated" text is shown. With a group, it finds the current salary
    ''' table, loads it into oTabSal and fills cbNiveis with that class's levels.
    ''' </summary>
    Private Sub sBuscaDadosCargo()
        On Error GoTo Tratar_Erro

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' Cleared first so a group or class from a previously looked-up job cannot carry over when
        ' the new lookup fails.
        sCodGrupo = ""
        sCodClasse = ""

        With oCargoClasse

            .CodEmpresa = P_EmpCargo
            .CodCargo = txCdCargo.Text
            .LocalizaCargo()

            If .Retorno = 0 Then
                sCodGrupo = .CodGrupo
                sCodClasse = .CodClasse
                Me.lblClasse.Caption = sCodClasse
                Me.lblGrupo.Caption = sCodGrupo & "-" & .Denominacao
            ElseIf .Retorno = 2 Then
                GoTo Sai
            End If
        End With
        ' The level combo stays disabled on every early exit and is enabled only after its levels
        ' load with Retorno 0.
        Me.cbNiveis.Enabled = False

        If sCodGrupo <> "" Then

            ' When this returns True, sCodTabela and dDataVigencia are read as the current table
            ' and its date; an empty code means no table is in force for the group.
            If oModObj.CR_fGetTabSalVigente(0, sCodGrupo, sCodTabela, dDataVigencia, 0, "") = True Then
                If sCodTabela = "" Then
                    Me.lblTabSalVig.Caption = "Não há Tabela Salarial vigente para este Grupo"
                    GoTo Sai
                End If

                Me.lblTabSalVig.Caption = "Vigência: " & dDataVigencia

                With oTabSal
                    .CodEmpresa = P_EmpCargo
                    .CodGrupo = sCodGrupo
                    .CodTabela = sCodTabela
                    .DataVigencia = dDataVigencia
                    .TotalSet = False
                    ' A nonzero Retorno from building the set exits before any table label is
                    ' filled.
                    .MontaSet(crEnumTBSModoMontaSet.e0tbsSemDatas)

                    If .Retorno <> 0 Then
                        GoTo Sai
                    End If

                    Me.lblTabSal.Caption = sCodTabela
                    Me.lblTabSalNome.Caption = .Denominacao
                    ' Fills cbNiveis from the table for the job's class. A Retorno of 1 shows
                    ' error 253 and leaves the combo disabled.
                    .CarregaNiveis(cbNiveis, sCodClasse)
                    If .Retorno = 1 Then
                        Call oErr.CR_ExibeErros(253, "", 16, "Crítica", 1)
                        GoTo Sai
                    ElseIf .Retorno = 0 Then
                        ' Raised so that cbNiveis_Click ignores the ListIndex change below and
                        ' keeps iNroNivel, lblNivel and the salary as they are.
                        lfLoading = True

                        Me.cbNiveis.Enabled = True
                        ' Restores the stored level only if it is a valid position. For example,
                        ' iNroNivel 3 with five items selects index 3, while 5 or 0 falls back to
                        ' index 0.
                        If iNroNivel > 0 And iNroNivel < Me.cbNiveis.ListCount Then
                            Me.cbNiveis.ListIndex = iNroNivel
                        Else
                            Me.cbNiveis.ListIndex = 0
                        End If
                        lfLoading = False

                    End If
                End With
            End If
        Else
            Me.lblGrupo.Caption = "Este Cargo não está associado a um Grupo de Atividades"
        End If

Sai:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Tratar_Erro:
        ' Shows the error, then resumes at Sai so the mouse pointer is still reset.
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Busca Dados do Cargo", 0)
        Resume Sai

    End Sub

    ''' <summary>
    ''' Ignored while loading and for position 0. Otherwise the level number is the list position:
    ''' picking position 2 sets iNroNivel to 2, lblNivel to "2" and the salary to the item text
    ''' formatted by Format6.
    ''' </summary>
    Private Sub cbNiveis_Click() Handles cbNiveis.Click
        If lfLoading = False AndAlso Me.cbNiveis.ListIndex <> 0 Then
            iNroNivel = Me.cbNiveis.ListIndex
            Me.lblNivel.Caption = iNroNivel
            Me.txSalario.Text = VB6Methods.Format6(Me.cbNiveis.Text, Nothing, 0, 0)
        End If

    End Sub

    ''' <summary>
    ''' A value of 1 enables the multicontract number and its lookup button. Any other value
    ''' disables both and empties the number, which keeps the multicontract check in fCriticaOK from
    ''' applying to an unchecked box.
    ''' </summary>
    Private Sub chkMCtr_Click() Handles chkMCtr.Click
        If Me.chkMCtr.Value = 1 Then
            Me.txNroMltCtr.Enabled = True
            Me.cmdPlist(9).Enabled = True
        Else
            Me.txNroMltCtr.Enabled = False
            Me.txNroMltCtr.Text = ""
            Me.cmdPlist(9).Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Sets the connection, the Indice and the list settings on PL1 for the pressed button, then
    ''' calls Ativa. Several indexes share one list, such as 0 and 16 for companies. An index with
    ''' no Case reaches Ativa with only DBClasse, the connection and Indice set here.
    ''' </summary>
    Private Sub cmdPlist_Click(ByRef Index As Short)

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)
        PL1.Indice = Index

        Select Case Index
            Case 0, 16
                PL1.Tipo = imTabelaCadastro
                PL1.Titulo = "Empresas"
                PL1.Campo1 = "empCodEmpresa"
                PL1.Campo2 = "EmpRazaoSocial"
                PL1.Sql = "EMPRESA"
                PL1.SqlOrdCod = "ORDER BY empCodEmpresa ASC"

            Case 1, 20
                PL1.Tipo = imTabelaCadastro
                PL1.Titulo = "Cargos"
                PL1.Campo1 = "CodCargo"
                PL1.Campo2 = "Denominacao"
                ' Single quotes in the company code are doubled so the value stays inside the SQL
                ' string literal. The list shows only jobs of P_EmpCargo with Habilitado=0.
                PL1.Sql = "CES_CARGO WHERE CodEmpresa='" & Replace(P_EmpCargo, "'", "''") & "' AND Habilitado=0"
                ' Numeric job codes are sorted as numbers, using each BDClasse's syntax: Val for
                ' 0, TO_NUMBER for 1 and others, and CAST for 2 to 4. As text, "10" would sort
                ' before "2"; the numeric order puts 2 first.
                If oModObj.CR_f76CodCargoNumerico = True Then
                    If HSIS.BDClasse = 0 Then
                        PL1.SqlOrdCod = "ORDER BY Val(Codcargo) ASC"
                    ElseIf HSIS.BDClasse = 1 Then
                        PL1.SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
                    ElseIf HSIS.BDClasse = 2 _
                    Or HSIS.BDClasse = 3 _
                    Or HSIS.BDClasse = 4 Then
                        PL1.SqlOrdCod = "ORDER BY Cast(Codcargo as int) ASC"
                    Else ' Se PostgreSQL ou desconhecido
                        'No PostgreSQL 8.1 a função CAST("Texto" as Int) não funcionou corretamente.
                        'para contornar essa situação utilizei a função TO_NUMBER conforme foi feito para o banco Oracle
                        PL1.SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
                    End If
                Else
                    ' Codes that are not numeric keep plain text ordering.
                    PL1.SqlOrdCod = "ORDER BY Codcargo ASC"
                End If
                PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"

            Case 2
                PL1.Tipo = imTabelaCadastro
                PL1.Titulo = "Horários"
                PL1.Campo1 = "CodHorario"
                PL1.Campo2 = "Descricao"
                PL1.Sql = "RGL_HORARIO WHERE CodEmpresa='" & Replace(P_EmpHorar, "'", "''") & "' AND (Habilitado = 0 OR Habilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY  CodHorario ASC"

            Case 3
                PL1.Tipo = imTabelaPreDefinida
                PL1.Titulo = "Tipos de Salário"
                PL1.Sql = "TIPOSAL"

            Case 4
                PL1.Tipo = imTabelaPreDefinida
                PL1.Titulo = "Tipos de Beneficiário"
                PL1.Sql = "TIPBENEF"

            Case 5
                PL1.Tipo = imTabelaPreDefinida
                PL1.Titulo = "Códigos de Recebimento"
                PL1.Sql = "CODRECEB"

            Case 19, 6
                PL1.Tipo = imLOTACAO
                PL1.Titulo = "Lotação"
                ' The lotação list is scoped by company, branch, restriction type and the user's
                ' level and name instead of by an SQL filter.
                PL1.CodEmpresa = HSIS.CodEmpresa
                PL1.NroFilial = FF_iNroFilial
                PL1.Restricao = oModObj.CR_TipoRestricao
                PL1.UserGrupo = HSIS.UsrNivel
                PL1.UserID = HSIS.UsrNome

            Case 8, 7
                PL1.Tipo = imTabelaCadastro
                PL1.Titulo = "Sindicatos"
                PL1.Campo1 = "sinCodSindicato"
                PL1.Campo2 = "sinNomeSindicato"
                PL1.Sql = "SINDICATO WHERE (sinHabilitado Is Null or sinHabilitado = 0)"
                PL1.SqlOrdCod = "ORDER BY  sinCodSindicato ASC"
                PL1.SqlOrdAlfa = "ORDER BY sinNomeSindicato ASC"

                'MULTICONTRATO
            Case 9
                PL1.Tipo = imTabelaCadastro
                PL1.Titulo = "Multicontratos"
                PL1.Campo1 = "mltCodMltContrato"
                PL1.Campo2 = "mltNroMatrExterno"
                PL1.Campo3 = "mltNomeExtenso"
                ' The person code is joined to the SQL without quotes, as a numeric value.
                PL1.Sql = "MULTI_CONTRATO WHERE mltCodPessoaInterno=" & FF_lCodPessoa 'RHREL-2721 Campo CodPessoa em FF_CABEC estah vindo nulo
                PL1.SqlOrdCod = "ORDER BY  mltCodMltContrato ASC"


            Case 10
                PL1.Tipo = imTabelaPreDefinida
                PL1.Titulo = "Cód. Mão de Obra"
                PL1.Sql = "MAOOBRA"


            Case 11, 18
                PL1.Tipo = imTabelaCadastro
                PL1.Titulo = "Cód. GRPS"
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"
                PL1.Sql = "GPRS WHERE grpCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY  grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"

            Case 12, 17
                PL1.Tipo = imTabelaCadastro
                PL1.Titulo = "Filiais"
                PL1.Campo1 = "filNroFilial"
                PL1.Campo2 = "filNomeFilial"
                ' Branches are filtered by the company currently typed in txCodEmpresa, so the
                ' list depends on that field being filled first.
                PL1.Sql = "FILIAL WHERE filCodEmpresa='" & Replace(txCodEmpresa.Text, "'", "''") & "' AND (filHabilitado Is Null OR filHabilitado = 0)"
                PL1.SqlOrdCod = "ORDER BY filNroFilial ASC"

            Case 13
                PL1.Tipo = imTabelaCadastro
                PL1.Titulo = "Times"
                PL1.Campo1 = "CodTime"
                PL1.Campo2 = "Denominacao"
                PL1.Sql = " PROJETO_TIME WHERE (Habilitado = 0 OR Habilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY CodTime ASC"
                PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"

            Case 14
                PL1.Tipo = imTabelaPreDefinida
                PL1.Titulo = "Situação"
                PL1.Sql = "SITUACAO"

            Case 39            'CS.005370 RES
                PL1.Tipo = imTabelaPreDefinida
                PL1.Sql = "CATTRAES"
                PL1.Titulo = "Categoria do Trabalhador"

            Case 40            'CS.005370 RES
                PL1.Tipo = imTabelaPreDefinida
                PL1.Sql = "TABOCESO"
                PL1.Titulo = "Graus de Exposição"

            Case 41            'CS.005370 RHU
                PL1.Tipo = imTabelaPreDefinida
                PL1.Sql = "CATTRAES"
                PL1.Titulo = "Categoria do Trabalhador"

            Case 42            'CS.005370 RHU
                PL1.Tipo = imTabelaPreDefinida
                PL1.Sql = "TABOCESO"
                PL1.Titulo = "Graus de Exposição"

        End Select
        PL1.Ativa()

    End Sub
    ''' <summary>
    ''' "SAI" accepts the form only when fCriticaOK passes: it then sets FF_iRetorno to -1 and
    ''' unloads, and otherwise leaves the form open. "CANCELA" sets 0 and unloads without
    ''' validating. Other keys do nothing.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        On Error GoTo Trata_Erro

        Select Case Button.Key

            Case "SAI"

                If fCriticaOK() = False Then
                    GoTo Fim
                End If
                FF_iRetorno = -1
                VB6Methods.Unload6(Me)

            Case "CANCELA"
                FF_iRetorno = 0
                VB6Methods.Unload6(Me)

        End Select

Fim:
        Exit Sub

Trata_Erro:
        ' Shows the error and resumes at Fim, which leaves the form loaded.
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume Fim

    End Sub

End Class
