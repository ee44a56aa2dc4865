' Loads grouping data for the termination form from HSIS.BDConexao into the class arrays and sums
' one previous-month value. fCarregaSubGrupo fills vtSubGrupo by subgroup code and sizes vtRubGrv
' from the largest scaled grouping code. sCarregaSubGrupoRubricas sizes and fills a
' subgroup-by-rubric matrix and a rubric-to-subgroup lookup. fGetVlrGfipFichaMesAnt puts a
' weighted sum into the field RemMesAnt and uses the field wgCodGrupo, so wgCodGrupo must be set
' first. Errors go to oErr.CR_TrataErros, and each method then jumps to a cleanup label that
' releases the recordset.
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports CR77Sec86
Imports CR77Rel.oRelatorios_NT

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f77TermoRescisaoP2685Imp
    Inherits VBLibrary.VB6Form

#Region " Variáveis da Classe "

    Dim lCodPessoa As Integer
    Dim iNroFilial As Short

    'Estrutura para gravação do(s) subgrupo(s)
    Dim vtSubGrupo() As TD_SubGrupo 'subgrupos padrões
    Dim vtSubGrupoRubr(,) As TD_SubGrupoRubr 'subgrupos por rubrica relacionada
    'Estrutura de gravação das rubricas
    Dim vtRubGrv() As TD_RubGrava
    ' Vetor de rubricas usadas no Relatório
    Dim vtRubricaSubGrupo() As Short

    Private compet_ant As Integer
    Private wgCodGrupo As Short
    Private RemMesAnt As Double

#End Region

#Region "Windows Form Designer generated code "
    Private components As System.ComponentModel.IContainer
    Public opImpTrctTermo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opTermoQH As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opGrupo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public opAprRem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opTermResc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
#End Region

#Region " Eventos Form "


    ''' <summary>
    ''' Sums each detail value times grrFatorMultipl divided by grrFatorDivisao for one person and
    ''' competence, grouped by subgroups 3 and 4. The total goes into RemMesAnt rather than into the
    ''' return value, which is 0 on success and -1 after an error.
    ''' </summary>
    Private Function fGetVlrGfipFichaMesAnt(ByVal pCodPessoa As Object, ByVal pCompAnt As Integer) As Short

        Dim rs As Recordset ' ADO objeto de recordset
        Dim sSql As String ' Variável que conterá os comandos SQL
        Dim vlTmp As Double
        sSql = ""

        On Error GoTo Err_Renamed

        ' Cleared first so that a competence with no rows leaves zero rather than the previous
        ' call's total.
        RemMesAnt = 0
        ' Only when HSIS.BDClasse is 4 is the monetary value cast to double before the product;
        ' other classes multiply the column as stored.
        If HSIS.BDClasse = 4 Then
            sSql = "SELECT grrCodSubGrupo, sum(Cast(finValorMonetario as double) * grrFatorMultipl / grrFatorDivisao)  AS VLR"
        Else
            sSql = "SELECT grrCodSubGrupo, sum(finValorMonetario * grrFatorMultipl / grrFatorDivisao)  AS VLR"
        End If
        sSql = sSql & " FROM FICHAFINANC_HEADER,FICHAFINANC_DETALHE,GRUPAMENTO_RUBRICA"
        sSql = sSql & " WHERE fihCodPessoa=" & pCodPessoa
        sSql = sSql & " AND fihDataCompet=" & pCompAnt
        sSql = sSql & " AND fihCodPessoa=finCodPessoa"
        sSql = sSql & " AND fihDataCompet=finDataCompet"
        sSql = sSql & " AND fihTipoFolha=finTipoFolha"
        sSql = sSql & " AND fihTipoFolhaSecund=finTipoFolhaSecund"
        sSql = sSql & " AND fihDtInicVigencia=finDtInicVigencia"
        sSql = sSql & " AND fihCaracFolha=finCaracFolha"
        sSql = sSql & " AND grrCodGrupo = " & wgCodGrupo 'Não pode precisar empresa, 8 lotação
        sSql = sSql & " AND grrCodigoRubrica = finCodigoRubrica"
        ' The query returns subgroup 4, but the loop below adds only subgroup 3 to RemMesAnt.
        sSql = sSql & " AND (grrCodSubGrupo = 3 OR grrCOdSubGrupo = 4)"
        sSql = sSql & " GROUP BY grrCodSubGrupo"
        sSql = sSql & " ORDER BY grrCodSubGrupo"

        rs = HSIS.BDConexao.Execute(sSql)

        Do While Not rs.EOF
            vlTmp = 0
            ' A null sum counts as 0. For example, 1000 with multiplier 1 and divisor 2 sums to
            ' 500, and that 500 is added if the row is subgroup 3.
            vlTmp = If(Not IsDBNull(rs.Fields("Vlr").Value), oLib.CR_fFormataValor(rs.Fields("Vlr").Value), 0)
            If rs.Fields("grrcodsubgrupo").Value = 3 Then
                RemMesAnt = RemMesAnt + vlTmp
            End If
            rs.MoveNext()
            VBLibrary.VB6Methods.DoEvents6()
        Loop

        fGetVlrGfipFichaMesAnt = 0

Emds:

        ' rs is still Nothing if Execute raised, so it is checked before Close.
        If Not (rs Is Nothing) Then
            rs.Close()
        End If
        rs = Nothing

        Exit Function

Err_Renamed:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Busca Remuneração Mês Anterior")
        fGetVlrGfipFichaMesAnt = -1
        ' Resumes into cleanup. The -1 set above stays as the result.
        Resume Emds
    End Function

    ''' <summary>
    ''' Reads GRUPAMENTO rows for the group in subgroup order and stores each at the index equal to
    ''' its subgroup code. It checks the grouping code and scales it to at least three digits. The
    ''' largest scaled value sizes vtRubGrv. It returns False after showing a message for a null or
    ''' out-of-range code.
    ''' </summary>
    Private Function fCarregaSubGrupo(ByVal pCodGrupo As Short) As Boolean

        'cria RecordSet
        Dim rs As Recordset
        Dim sSql As String
        Dim iCodSubGrupo As Integer
        Dim iCodSubGrupoMax As Integer

        On Error GoTo Err_Renamed

        'armazena SQL no formulário
        sSql = "SELECT * FROM GRUPAMENTO WHERE gsgCodGrupo = " & pCodGrupo

        'garante que não tem lixo em grupamento()
        iCodSubGrupoMax = 0
        ' Shrinks the array to element 0 so that entries from an earlier group's larger codes are
        ' dropped.
        ReDim Preserve vtSubGrupo(0)

        sSql = sSql & " ORDER BY gsgCodSubGrupo"

        rs = HSIS.BDConexao.Execute(sSql)
        'se encontrou subgrupos neste grupo
        If Not rs.EOF Then

            Do While Not rs.EOF

                ' Rows come in ascending code order, so growing with Preserve to the current code
                ' keeps earlier entries. Skipped codes stay as default elements.
                ReDim Preserve vtSubGrupo(rs.Fields("gsgCodSubGrupo").Value)
                With vtSubGrupo(rs.Fields("gsgCodSubGrupo").Value)
                    .Denom = rs.Fields("gsgDenomGrupamento").Value
                    .CodSubGrupo = rs.Fields("gsgCodSubGrupo").Value
                    .CodGrupamento = "" & rs.Fields("gsgCodGrupamento").Value

                    iCodSubGrupo = 0

                    If Not IsDBNull(rs.Fields("gsgCodGrupamento").Value) Then

                        ' A blank or non-numeric code skips validation and leaves iCodSubGrupo at
                        ' 0. That 0 passes through scaling unchanged and cannot raise the maximum.
                        If Trim(rs.Fields("gsgCodGrupamento").Value) = "" OrElse Not VBLibrary.VB6Methods.IsNumeric6(rs.Fields("gsgCodGrupamento").Value) Then
                            GoTo proximoSubGrupo
                        Else
                            ' Abs6 turns a negative code positive. Only 1 to 12000 is accepted.
                            iCodSubGrupo = Val(VBLibrary.VB6Methods.Abs6(rs.Fields("gsgCodGrupamento").Value))

                            If iCodSubGrupo = 0 Or iCodSubGrupo > 12000 Then
                                VBLibrary.VB6Methods.MsgBox6("O código de agrupamento do subgrupo " & rs.Fields("gsgCodSubGrupo").Value & " é inválido(" & iCodSubGrupo & ")", MsgBoxStyle.Critical, "Crítica")
                                fCarregaSubGrupo = False
                                GoTo Emds
                            End If
                        End If
                    Else
                        ' A null grouping code stops the whole load. The message shows 0 because
                        ' iCodSubGrupo was reset above.
                        VBLibrary.VB6Methods.MsgBox6("O código de agrupamento do subgrupo " & rs.Fields("gsgCodSubGrupo").Value & " é inválido(" & iCodSubGrupo & ")", MsgBoxStyle.Critical, "Crítica")
                        fCarregaSubGrupo = False
                        GoTo Emds
                    End If
                End With

proximoSubGrupo:
                ' Scaling brings codes to at least three digits. For example, 7 becomes 700, 45
                ' becomes 4500 and 123 becomes 1230, while 2500 stays 2500.
                If iCodSubGrupo < 10 * 10 Then
                    iCodSubGrupo = iCodSubGrupo * 10 * 10
                ElseIf iCodSubGrupo < 10 * 10 * 10 Then
                    iCodSubGrupo = iCodSubGrupo * 10
                End If

                If iCodSubGrupo > iCodSubGrupoMax Then
                    iCodSubGrupoMax = iCodSubGrupo
                End If
                rs.MoveNext()

            Loop
        End If

        ' Without Preserve this clears vtRubGrv. A maximum of 4500 gives indexes 0 to 4500, and a
        ' group with no rows gives a single element.
        ReDim vtRubGrv(iCodSubGrupoMax)

        fCarregaSubGrupo = True

Emds:
        ' Reached on success, on a validation failure and from the error handler alike.
        CR77Lib.CR_ReleaseObject(rs)
        rs = Nothing

        Exit Function

Err_Renamed:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carga Subgrupos")
        fCarregaSubGrupo = False
        Resume Emds
    End Function

    'locais para gravação das rubricas
    Private Sub sCarregaSubGrupoRubricas(ByVal pCodGrupo As Short)

        ' Sizes vtRubricaSubGrupo by the highest rubric code and vtSubGrupoRubr by the group's
        ' highest subgroup code and that rubric maximum. It then fills both from the join,
        ' indexing directly by codes.
        Dim iMaxRubr, iMaxSubGr As Short
        Dim vsSQL As String
        Dim m_rs As Recordset
        On Error GoTo ErrorHandler

        'carrega vetor com os codigos de grupamentos padrões
        vsSQL = "SELECT MAX(rubCodigoRubrica) AS Rub"
        vsSQL = vsSQL & " FROM RUBRICA"

        'armazena SQL no formulário e abre o RecordSet
        m_rs = HSIS.BDConexao.Execute(vsSQL)
        If Not m_rs.EOF Then
            If Not IsDBNull(m_rs.Fields("Rub").Value) Then
                ' An empty RUBRICA table or a null MAX gives 0, which leaves a single element.
                iMaxRubr = m_rs.Fields("Rub").Value
            Else
                iMaxRubr = 0
            End If
        Else
            iMaxRubr = 0
        End If

        ReDim vtRubricaSubGrupo(iMaxRubr)

        'descobre maximo de subgrupos do grupo
        vsSQL = "SELECT MAX(gsgCodSubGrupo) AS SbGrp"
        vsSQL = vsSQL & " FROM GRUPAMENTO"
        vsSQL = vsSQL & " WHERE gsgCodGrupo = " & pCodGrupo

        'armazena SQL no formulário e abre o RecordSet
        m_rs.Close()
        m_rs = Nothing
        m_rs = HSIS.BDConexao.Execute(vsSQL)
        If Not m_rs.EOF Then
            If Not IsDBNull(m_rs.Fields("SbGrp").Value) Then
                iMaxSubGr = m_rs.Fields("SbGrp").Value
            Else
                iMaxSubGr = 0
            End If
        Else
            iMaxSubGr = 0
        End If

        ' Reallocated without Preserve, so a new group starts from an empty matrix.
        ReDim vtSubGrupoRubr(iMaxSubGr, iMaxRubr)

        'Carrega vetor com os SUBGRUPOS de rubricas
        vsSQL = "SELECT * FROM GRUPAMENTO, GRUPAMENTO_RUBRICA"
        vsSQL = vsSQL & " WHERE  gsgCodGrupo = " & pCodGrupo
        ' The join also requires the grouping and rubric rows to share a company code.
        vsSQL = vsSQL & " AND gsgCodEmpresa=grrCodEmpresa"
        vsSQL = vsSQL & " AND gsgCodGrupo=grrCodGrupo"
        vsSQL = vsSQL & " AND gsgCodSubGrupo = grrCodSubGrupo"
        vsSQL = vsSQL & " ORDER BY gsgCodSubGrupo, grrCodigoRubrica ASC"

        'armazena SQL no formulário e abre o RecordSet
        m_rs.Close()
        m_rs = Nothing
        m_rs = HSIS.BDConexao.Execute(vsSQL)

        Do While Not m_rs.EOF
            ' Both indexes are raw database codes, so a code above the maxima read earlier raises
            ' an error and ends the load in ErrorHandler.
            With vtSubGrupoRubr(m_rs.Fields("gsgCodSubGrupo").Value, _
             m_rs.Fields("grrCodigoRubrica").Value)
                .CodSubGrupo = m_rs.Fields("gsgCodSubGrupo").Value
                .CodRubrica = m_rs.Fields("grrCodigoRubrica").Value
                .CodGrupamento = "" & m_rs.Fields("gsgCodGrupamento").Value
                .FtMult = oLib.CR_fFormataValor(m_rs.Fields("grrFatorMultipl").Value)
                .FtDivisao = oLib.CR_fFormataValor(m_rs.Fields("grrFatorDivisao").Value)
                ' A rubric that appears in several subgroups ends up mapped to the last one read,
                ' which is the highest subgroup code because of the ORDER BY.
                vtRubricaSubGrupo(m_rs.Fields("grrCodigoRubrica").Value) = m_rs.Fields("gsgCodSubGrupo").Value
            End With
            m_rs.MoveNext()
        Loop

Emds:
        CR77Lib.CR_ReleaseObject(m_rs)
        m_rs = Nothing

        Exit Sub

ErrorHandler:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carga SubgruposRubricas")
        ' The Sub returns no status, so after an error the arrays hold whatever rows were loaded
        ' before it.
        Resume Emds
    End Sub
#End Region
End Class
