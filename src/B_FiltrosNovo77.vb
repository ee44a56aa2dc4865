' Holds module-level filter state, tests whether a view exists by running a one-row query on the
' current connection, and exposes the stored FROM clause.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Module B_FiltrosNovo77

    Private vFiltros() As TEstruturaFiltros77
    Private vFolha() As TFolha77
    Private SqlFrom As String = ""
    Private bUsaCrSql As Boolean
    Private bUsaSisEFL As Boolean

    '+-------------------------------------------------+
    '| Verifica a existencia de uma determinada View.  |
    '| True: existe a view, False: nao existe view.    |
    '+-------------------------------------------------+
    Function fExisteView77(ByRef pNomeView As String) As Boolean
        On Error GoTo TrataErro
        Dim sSql As String = ""
        Dim RsAux As ADODB.Recordset


        ' Oracle limits rows with ROWNUM = 1 instead of TOP; any other database class leaves sSql
        ' empty.
        Select Case CR77LibLogin.HSIS.BDClasse
            Case CR77BDClasse.CRACCESS, CR77BDClasse.CRSQLSERVER
                sSql = "SELECT TOP 1 *"
                sSql = sSql & " FROM "
                sSql = sSql & pNomeView
            Case CR77BDClasse.CRORACLE
                sSql = "SELECT *"
                sSql = sSql & " FROM "
                sSql = sSql & pNomeView
                sSql = sSql & " WHERE "
                sSql = sSql & "ROWNUM = 1"
        End Select

        ' Any error raised here, such as a missing view, jumps to TrataErro and yields False, so
        ' reaching the next line means the query ran.
        RsAux = CR77LibLogin.HSIS.BDConexao.Execute(sSql, , 0)
        fExisteView77 = True

Fim:
        If RsAux IsNot Nothing Then
            RsAux.Close()
        End If
        RsAux = Nothing
        Exit Function

TrataErro:
        fExisteView77 = False
        ' Sends the error path through the same recordset cleanup as success.
        Resume Fim
    End Function

    '+---------------------------------+
    '| Retorna o FROM gerado nos SQLs. |
    '+---------------------------------+
    Function fgetFROM77() As String
        ' Starts as an empty string unless SqlFrom is reassigned.
        Return SqlFrom
    End Function
End Module
