' Builds the FROM clause, with nested INNER JOINs, that the dependency filter screens use, and
' reports the upper bound of the array vFolha. fMontaLinks picks one of two fixed join chains by
' the pIdxFolha flag: payroll history or employee register. It returns only the FROM text,
' starting with a space. fQtdVetorFolha turns a subscript error into -1.
Imports VB = Microsoft.VisualBasic

Imports CR7980
Imports CR7910
Imports VBLibrary
Imports ADODB


Partial Module B_FiltrosDemIndiv

    '|---------------------------------------|
    '| FUNÇÃO fMontaLinks                    |
    '| Monta o texto do From Sql com Joins   |
    '| conforme links de tabelas da telinha  |
    '| de filtros de dependencias            |
    '| ENTRADA: pFrm (tela instanciada)      |
    '|          pIdxFolha (1=historico Folha)|
    Public Function fMontaLinks(ByRef pFrm As Object, ByRef pIdxFolha As Short) As String
        ' Any runtime error jumps to L1, where the shared handler decides whether to resume or
        ' exit.
        On Error GoTo L1

        Dim vSQL As String = ""

        ' Any positive pIdxFolha, such as 1, selects the payroll history chain. Zero or a negative
        ' value selects the employee register chain.
        If pIdxFolha > 0 Then
            vSQL = " FROM "
            ' Each opening parenthesis here is closed after one join, so the five joins nest left
            ' to right. Adding a join needs one more '(' here and one ') ' after it.
            vSQL += "("
            vSQL += "("
            vSQL += "("
            vSQL += "("
            ' Header and detail rows must match on all five key columns: person, payroll type,
            ' secondary payroll type, competence date and payroll character.
            vSQL += "FICHAFINANC_HEADER INNER JOIN FICHAFINANC_DETALHE ON "
            vSQL += "FICHAFINANC_HEADER.fihCodPessoa = FICHAFINANC_DETALHE.finCodPessoa"
            vSQL += " AND "
            vSQL += "FICHAFINANC_HEADER.fihTipoFolha = FICHAFINANC_DETALHE.finTipoFolha"
            vSQL += " AND "
            vSQL += "FICHAFINANC_HEADER.fihTipoFolhaSecund = FICHAFINANC_DETALHE.finTipoFolhaSecund"
            vSQL += " AND "
            vSQL += "FICHAFINANC_HEADER.fihDataCompet = FICHAFINANC_DETALHE.finDataCompet"
            vSQL += " AND "
            vSQL += "FICHAFINANC_HEADER.fihCaracFolha = FICHAFINANC_DETALHE.finCaracFolha"
            vSQL += ") "
            vSQL += "INNER JOIN EMPRESA_DESCRITOR ON "
            vSQL += "FICHAFINANC_HEADER.fihCodEmpresa = EMPRESA_DESCRITOR.dcrCodEmpresa"
            vSQL += ") "
            ' The rubric grouping table is joined to its accounting grouping inside its own
            ' parentheses first. The pair is then attached by rubric code and by the descriptor's
            ' rubric company.
            vSQL += "INNER JOIN "
            vSQL += "("
            vSQL += "GRUPAMENTO_RUBRICA INNER JOIN GRUPAMENTO_CONTABILIZACAO ON "
            vSQL += "GRUPAMENTO_RUBRICA.grrCodEmpresa = GRUPAMENTO_CONTABILIZACAO.gcoCodEmpresa"
            vSQL += " AND "
            vSQL += "GRUPAMENTO_RUBRICA.grrCodGrupo = GRUPAMENTO_CONTABILIZACAO.gcoCodGrupo"
            vSQL += " AND "
            vSQL += "GRUPAMENTO_RUBRICA.grrCodSubGrupo = GRUPAMENTO_CONTABILIZACAO.gcoCodSubGrupo"
            vSQL += ") "
            vSQL += "ON "
            vSQL += "FICHAFINANC_DETALHE.finCodigoRubrica = GRUPAMENTO_RUBRICA.grrCodigoRubrica"
            vSQL += " AND "
            vSQL += "EMPRESA_DESCRITOR.dcrCodEmpRubrica = GRUPAMENTO_RUBRICA.grrCodEmpresa"
            vSQL += ") "
            ' The account structure is reached through the descriptor's chart-of-accounts company
            ' plus the grouping's plan and master account codes.
            vSQL += "INNER JOIN CONTA_ESTRUTURA ON "
            vSQL += "EMPRESA_DESCRITOR.dcrCodEmpPlnContbl = CONTA_ESTRUTURA.cstCodEmpresa"
            vSQL += " AND "
            vSQL += "GRUPAMENTO_CONTABILIZACAO.gcoCodPlanoContas = CONTA_ESTRUTURA.cstCodPlanoContas"
            vSQL += " AND "
            vSQL += "GRUPAMENTO_CONTABILIZACAO.gcoCodContaEstrutMestra = CONTA_ESTRUTURA.cstCodContaEstrutMestra"
            vSQL += ") "
            ' The last join has no closing parenthesis, so the clause ends with it.
            vSQL += "INNER JOIN MATRICULA_EXTERNA ON "
            vSQL += "FICHAFINANC_HEADER.fihCodPessoa = MATRICULA_EXTERNA.mteCodPessoa"

        Else
            ' Eight opening parentheses match the eight ') ' closings that follow the first eight
            ' of the nine joins.
            vSQL = " FROM "
            vSQL += "("
            vSQL += "("
            vSQL += "("
            vSQL += "("
            vSQL += "("
            vSQL += "("
            vSQL += "("
            vSQL += "("
            vSQL += "MATRICULA_EXTERNA INNER JOIN FILIAL ON "
            vSQL += "MATRICULA_EXTERNA.mteNroFilial = FILIAL.filNroFilial"
            vSQL += " AND "
            vSQL += "MATRICULA_EXTERNA.mteCodEmpresa = FILIAL.filCodEmpresa"
            vSQL += ") "
            vSQL += "INNER JOIN EMPRESA ON "
            vSQL += "FILIAL.filCodEmpresa = EMPRESA.empCodEmpresa"
            vSQL += ") "
            vSQL += "INNER JOIN EMPRESA_DESCRITOR ON "
            vSQL += "EMPRESA.empCodEmpresa = EMPRESA_DESCRITOR.dcrCodEmpresa"
            vSQL += ") "
            vSQL += "INNER JOIN PESSOA_FIS_FUNC ON "
            vSQL += "MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FIS_FUNC.pffCodPessoa"
            vSQL += ") "
            ' Cargo and lotação are keyed by company codes taken from the descriptor, not by the
            ' employee's own company.
            vSQL += "INNER JOIN CES_CARGO ON "
            vSQL += "PESSOA_FIS_FUNC.pffCodCargo = CES_CARGO.CodCargo"
            vSQL += " AND "
            vSQL += "EMPRESA_DESCRITOR.dcrCodEmpCargo = CES_CARGO.CodEmpresa"
            vSQL += ") "
            vSQL += "INNER JOIN PESSOA_FISICA ON "
            vSQL += "MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FISICA.pfiCodPessoa"
            vSQL += ") "
            vSQL += "INNER JOIN PESSOA_FUNC ON "
            vSQL += "MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FUNC.pfuCodPessoa"
            vSQL += ") "
            vSQL += "INNER JOIN LOTACAO ON "
            vSQL += "PESSOA_FUNC.pfuCodLotacao = LOTACAO.lotCodlotacao"
            vSQL += " AND "
            vSQL += "EMPRESA_DESCRITOR.dcrCodEmpLotac = LOTACAO.lotCodEmpresa"
            vSQL += ") "
            vSQL += "INNER JOIN PESSOA_PESS ON "
            vSQL += "MATRICULA_EXTERNA.mteCodPessoa = PESSOA_PESS.pesCodPessoa"

        End If
        ' If the handler exits to L0 before this assignment, the function returns Nothing instead
        ' of a string.
        fMontaLinks = vSQL

L0:
        Exit Function

L1:
        Dim vRetErr As Short
        ' The handler returns an action code. A code of 5 resumes at the statement after the
        ' failing one, and any other code exits through L0.
        vRetErr = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Func: fMontaLinks")
        Select Case vRetErr
            Case 5 : Resume Next
            Case Else : Resume L0
        End Select

    End Function

    '|-------------------------------------|
    '| FUNÇÃO fQtdVetorFolha               |
    '| Faz a contagem dos elementos        |
    '| Cfme lista marcada da Folha         |
    '|                                     |
    Public Function fQtdVetorFolha() As Short
        ' Errors are checked inline, so a failed bound lookup does not stop the function.
        On Error Resume Next

        fQtdVetorFolha = CShort(VB6ArrayMethods.UBound6(vFolha, 1))
        ' Error 9 is subscript out of range, which UBound raises when the array has no bounds.
        If Err.Number = 9 Then
            Err.Clear()
            ' -1 tells callers that there are no elements to loop over.
            fQtdVetorFolha = -1
        Else
            ' Other errors are cleared too, so none is left pending in Err for the caller.
            Err.Clear()
        End If

    End Function

End Module
