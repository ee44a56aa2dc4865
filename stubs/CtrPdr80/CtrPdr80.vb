' Stand-in for the maker's calculation engine CtrPdr80.exe ("Controle PDR V.8.0"), which the
' calculation dialog f77DialogoCalculoSelEmp starts as BIN\CtrPdr80.exe with
' "\DSN \station \user \level \<company>CTR_77". It computes no payroll: it reads the request that
' the dialog wrote (o77PDRControle.SetControle) in the station's row of REM_CONTROLE_CALCULO, walks
' the registrations the request selects while marking the progress there, and ends the row with
' ConcluidoSucesso (or ConcluidoErro with the reason). A cancel request of the dialog (status 2)
' stops it before the next registration and ends the row with ConcluidoCancel.
Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.Threading

Module Principal

    ' Status codes of REM_CONTROLE_CALCULO: 0 and 2 are written by the program (request waiting,
    ' cancel requested), the others are the values of CRPDR80.enumPDRStatus.
    Private Const STATUS_AGUARDANDO As Integer = 0
    Private Const STATUS_EM_PROCESSO As Integer = 1
    Private Const STATUS_CANCELAMENTO_SOLICITADO As Integer = 2
    Private Const STATUS_SUCESSO As Integer = 3
    Private Const STATUS_ERRO As Integer = 4
    Private Const STATUS_CANCELADO As Integer = 5

    Private mCn As ADODB.Connection
    Private mEstacao As Integer

    Function Main(ByVal args() As String) As Integer
        Dim arg As ArgumentosLantalia = LeArgumentos(args, "CTR_77")
        mEstacao = arg.NroEstacao
        Registra("Iniciado: argumentos [" & String.Join(" ", args) & "] estação " & arg.NroEstacao & ", usuário " & arg.UserID & ", empresa " & arg.CodEmpresa)
        Try
            mCn = AbreConexao()
        Catch ex As Exception
            Registra("Sem conexão com o banco de dados: " & ex.Message)
            Return 2
        End Try

        Try
            Return Executa(arg)
        Catch ex As Exception
            Registra("Erro: " & ex.Message)
            Try
                Comando(mCn, "UPDATE REM_CONTROLE_CALCULO SET Status = ?, ErroCodigo = ?, ErroMensagem = ?, ErroOndeOcorreu = ?, DataAtualizacao = NOW() WHERE NroEstacao = ? AND Status IN (?, ?)",
                        STATUS_ERRO, 1, Left(ex.Message, 1000), "CtrPdr80 (programa substituto)", mEstacao, STATUS_AGUARDANDO, STATUS_EM_PROCESSO).Execute()
            Catch ex2 As Exception
                Registra("Erro ao registrar o erro: " & ex2.Message)
            End Try
            Return 1
        Finally
            mCn.Close()
        End Try
    End Function

    Private Function Executa(ByVal arg As ArgumentosLantalia) As Integer
        Dim rs As ADODB.Recordset = Comando(mCn, "SELECT * FROM REM_CONTROLE_CALCULO WHERE NroEstacao = ?", mEstacao).Execute()
        If rs.EOF Then
            Registra("Nenhuma solicitação para a estação " & mEstacao & ".")
            Return 3
        End If
        If Inteiro(rs.Fields("Status").Value) <> STATUS_AGUARDANDO Then
            Registra("A solicitação da estação " & mEstacao & " não está aguardando (situação " & Inteiro(rs.Fields("Status").Value) & ").")
            Return 3
        End If

        Dim operacao As Integer = Inteiro(rs.Fields("Operacao").Value)
        Dim nomeOperacao As String = If(operacao = 1, "Cancelamento do cálculo", If(operacao = 2, "Verificação de totalidade", "Cálculo"))
        Dim empresas As New List(Of String)
        If Inteiro(rs.Fields("ModoChamada").Value) = 1 Then
            For Each e As String In Texto(rs.Fields("Empresas").Value).Split(";"c)
                If e.Trim() <> "" Then empresas.Add(e.Trim())
            Next
        Else
            empresas.Add(Texto(rs.Fields("CodEmpresa").Value))
        End If
        Dim nroFilial As Integer = Inteiro(rs.Fields("NroFilial").Value)
        Dim tipoPessoa As String = Texto(rs.Fields("TipoPessoa").Value)
        Dim agrup As String = Texto(rs.Fields("CodAgrupMatr").Value)
        Dim matrIni As Integer = Inteiro(rs.Fields("SelMatrInicial").Value)
        Dim matrFim As Integer = Inteiro(rs.Fields("SelMatrFinal").Value)
        Dim pessoas As New List(Of Integer)
        For Each p As String In Texto(rs.Fields("SelMatriculas01").Value).Split(";"c)
            Dim c As Integer
            If Integer.TryParse(p.Trim(), c) Then pessoas.Add(c)
        Next
        Registra(nomeOperacao & " da folha " & Texto(rs.Fields("CodFolha").Value) & " competência " & Inteiro(rs.Fields("Competencia").Value) &
                 ", empresas " & String.Join(",", empresas.ToArray()) & ", filial " & nroFilial & ", tipo de pessoa '" & tipoPessoa & "'")
        rs.Close()

        If Not Progresso(STATUS_AGUARDANDO, "Iniciando: " & nomeOperacao, "", 0, 0) Then Return Cancelado()

        Dim total As Integer = 0
        For i As Integer = 0 To empresas.Count - 1
            Dim lista As List(Of String) = Matriculas(empresas(i), nroFilial, tipoPessoa, agrup, matrIni, matrFim, pessoas)
            Dim fase As String = "Empresa " & empresas(i) & " (" & (i + 1) & "/" & empresas.Count & ")"
            If Not Progresso(STATUS_EM_PROCESSO, fase, lista.Count & " matrícula(s)", 0, i * 100 \ empresas.Count) Then Return Cancelado()
            ' Paced so that the dialog's timer can show the steps; a long list takes about 2 s.
            Dim pausa As Integer = If(lista.Count = 0, 0, Math.Min(50, 2000 \ lista.Count))
            For j As Integer = 0 To lista.Count - 1
                Dim local As Integer = (j + 1) * 100 \ lista.Count
                Dim geral As Integer = (i * 100 + local) \ empresas.Count
                If Not Progresso(STATUS_EM_PROCESSO, fase, lista(j), local, geral) Then Return Cancelado()
                total += 1
                Thread.Sleep(pausa)
            Next
        Next

        Dim feito As Object = Nothing
        Comando(mCn, "UPDATE REM_CONTROLE_CALCULO SET Status = ?, ProgFase = ?, ProgProcesso = ?, ProgPercLocal = 100, ProgPercGlobal = 100, DataAtualizacao = NOW() WHERE NroEstacao = ? AND Status = ?",
                STATUS_SUCESSO, nomeOperacao & " concluído", total & " matrícula(s) percorrida(s); nenhum cálculo efetuado (CtrPdr80 é um programa substituto)",
                mEstacao, STATUS_EM_PROCESSO).Execute(feito)
        If Inteiro(feito) = 0 Then Return Cancelado()
        Registra(nomeOperacao & " concluído: " & total & " matrícula(s) percorrida(s), nenhum cálculo efetuado.")
        Return 0
    End Function

    ''' <summary>
    ''' Marks the progress while the row is in the expected state (waiting for the first mark, in
    ''' process after it); False when the dialog cancelled meanwhile.
    ''' </summary>
    Private Function Progresso(ByVal statusAtual As Integer, ByVal fase As String, ByVal processo As String, ByVal local As Integer, ByVal geral As Integer) As Boolean
        Dim feito As Object = Nothing
        Comando(mCn, "UPDATE REM_CONTROLE_CALCULO SET Status = ?, ProgFase = ?, ProgProcesso = ?, ProgPercLocal = ?, ProgPercGlobal = ?, DataAtualizacao = NOW() WHERE NroEstacao = ? AND Status = ?",
                STATUS_EM_PROCESSO, Left(fase, 200), Left(processo, 200), local, geral, mEstacao, statusAtual).Execute(feito)
        Return Inteiro(feito) > 0
    End Function

    Private Function Cancelado() As Integer
        Comando(mCn, "UPDATE REM_CONTROLE_CALCULO SET Status = ?, ErroCodigo = ?, ErroMensagem = ?, ErroOndeOcorreu = ?, DataAtualizacao = NOW() WHERE NroEstacao = ? AND Status = ?",
                STATUS_CANCELADO, 2, "Operação cancelada pelo usuário", "CtrPdr80 (programa substituto)", mEstacao, STATUS_CANCELAMENTO_SOLICITADO).Execute()
        Registra("Operação cancelada pelo usuário.")
        Return 4
    End Function

    ''' <summary>Registrations (number - name) of one company that the request selects.</summary>
    Private Function Matriculas(ByVal empresa As String, ByVal nroFilial As Integer, ByVal tipoPessoa As String, ByVal agrup As String,
                                ByVal matrIni As Integer, ByVal matrFim As Integer, ByVal pessoas As List(Of Integer)) As List(Of String)
        Dim sql As String = "SELECT M.mteNroMatrExterno, M.mteNomeExtenso FROM MATRICULA_EXTERNA M LEFT JOIN PESSOA_PESS P ON P.pesCodPessoa = M.mteCodPessoa" &
                            " WHERE M.mteCodEmpresa = ? AND (M.mteCandidato = 0 OR M.mteCandidato IS NULL)"
        Dim valores As New List(Of Object) From {empresa}
        If nroFilial > 0 Then
            sql &= " AND M.mteNroFilial = ?"
            valores.Add(nroFilial)
        End If
        If tipoPessoa <> "" Then
            sql &= " AND P.pesTipoPessoa = ?"
            valores.Add(tipoPessoa)
        End If
        If agrup <> "" Then
            sql &= " AND M.mteCodAgrupMatr = ?"
            valores.Add(agrup)
        End If
        If matrIni > 0 Then
            sql &= " AND M.mteNroMatrExterno BETWEEN ? AND ?"
            valores.Add(matrIni)
            valores.Add(Math.Max(matrIni, matrFim))
        End If
        If pessoas.Count > 0 Then
            Dim marcas As New List(Of String)
            For Each p As Integer In pessoas
                marcas.Add("?")
                valores.Add(p)
            Next
            sql &= " AND M.mteCodPessoa IN (" & String.Join(", ", marcas.ToArray()) & ")"
        End If
        sql &= " ORDER BY M.mteNroMatrExterno"

        Dim lista As New List(Of String)
        Dim rs As ADODB.Recordset = Comando(mCn, sql, valores.ToArray()).Execute()
        Do While Not rs.EOF
            lista.Add("Matrícula " & Texto(rs.Fields("mteNroMatrExterno").Value) & " - " & Texto(rs.Fields("mteNomeExtenso").Value))
            rs.MoveNext()
        Loop
        rs.Close()
        Return lista
    End Function

End Module
