' Stand-in for the outside library ConsigaLinx.API, the client of the ConsigaLinx payroll-loan web
' service with its data classes. The models are plain data; ColaboradorBLL and
' InformePagamentoBLL read their rows from the program's database through the program's ADODB
' connection (MATRICULA_EXTERNA and the person tables, CONSIGALINX_COLABORADOR,
' CONSIGALINX_INFORME_HEADER / _PARCELA). ServicosConsigaLinx, the web service client, is not
' rebuilt: it sends nothing and answers that the service cannot be reached (Sucesso False and the
' reason in ListaErros).
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports System.Threading.Tasks

Namespace Global.ConsigaLinx.API

    ''' <summary>What the service is called for.</summary>
    Public Enum EOrigemServico
        Enviar = 1
        PRO = 2
        TabelaRubrica = 3
    End Enum

    ''' <summary>Discount state of an instalment in the payroll (0 = not processed yet).</summary>
    Public Enum EInformeStatusDesconto
        Descontado = 1
        DescontadoParcial = 2
        NaoDescontado = 3
    End Enum

    ''' <summary>A problem in an employee's register that keeps the record from being sent.</summary>
    Public Class NotificacaoModel
        Public Property Propriedade As String = ""
        Public Property Mensagem As String = ""
    End Class

    ''' <summary>One employee (registration) as offered to ConsigaLinx.</summary>
    Public Class ColaboradorModel
        Public Property CodPessoa As Integer
        Public Property NroMatricula As String = ""
        Public Property Nome As String = ""
        Public Property CPF As String = ""
        Public Property Email As String = ""
        Public Property DataAdmissao As Date?
        Public Property CodEmpresa As String = ""
        Public Property NomeEmpresa As String = ""
        Public Property CodFilial As Integer
        Public Property NomeFilial As String = ""
        Public Property CodTipoPessoa As String = ""
        Public Property NomeTipoPessoa As String = ""
        Public Property Gestor As Boolean
        Public Property PossuiOutroConsignado As Boolean
        Public Property IdConsigaLinx As String = ""
        ''' <summary>Last accepted send, "dd/MM/yyyy HH:mm", or "" when never sent.</summary>
        Public Property UltimoEnvio As String = ""
        ''' <summary>Why the employee cannot take part at all (candidate, terminated).</summary>
        Public Property MotivoInvalido As New List(Of String)
        ''' <summary>Register fields to mend before a send.</summary>
        Public Property Notificacoes As New List(Of NotificacaoModel)
    End Class

    ''' <summary>One instalment of a payment report.</summary>
    Public Class InformePagamentoParcelaModel
        Public Property Matricula As String = ""
        Public Property Nome As String = ""
        Public Property IdContrato As String = ""
        Public Property DataVencimento As Date?
        Public Property Valor As Decimal
        Public Property ValorIncluidoNaFolha As Decimal
        Public Property StatusDesconto As EInformeStatusDesconto
        Public Property StatusNotificacaoRepasse As Integer?
        Public Property PendenteRepasseConsigaLinx As Boolean
    End Class

    ''' <summary>Payment report (lot) of a company and competence.</summary>
    Public Class InformePagamentoModel
        Public Property IdLote As String = ""
        Public Property TotalPrevisto As Decimal
        Public Property Parcelas As New List(Of InformePagamentoParcelaModel)
    End Class

    ''' <summary>Notice to pass on to ConsigaLinx for one instalment.</summary>
    Public Class InformeNotificacaoModel
        Public Property CodPessoa As Integer
        Public Property IdLote As String = ""
        Public Property IdParcela As String = ""
        Public Property StatusNotificacao As Integer
        Public Property ValorIncluidoNaFolha As Decimal
    End Class

    ''' <summary>Body of a ConsigaLinx answer. The stand-in never receives one.</summary>
    Public Class ConsigaLinxResponseDTO
    End Class

    ''' <summary>Result of a call to the service.</summary>
    Public Class RetornoAPIDTO(Of T)
        Public Property Sucesso As Boolean
        Public Property ListaErros As New List(Of String)
    End Class

    Public NotInheritable Class Helpers
        Private Sub New()
        End Sub

        ''' <summary>The error list of a service answer as one text, one error per line.</summary>
        Public Shared Function FormataMensagemRetornoAPI(ByVal ListaErros As List(Of String)) As String
            If ListaErros Is Nothing Then Return ""
            Return String.Join(vbNewLine, ListaErros.FindAll(Function(e) Not String.IsNullOrEmpty(e)).ToArray())
        End Function
    End Class

    ''' <summary>Shared SQL helpers of the BLLs (ADODB.Command with ? parameters).</summary>
    Friend NotInheritable Class ConsigaBD
        Private Sub New()
        End Sub

        Friend Shared Function NovoComando(ByVal cn As ADODB.Connection, ByVal sql As String, ByVal ParamArray valores() As Object) As ADODB.Command
            If cn Is Nothing Then Throw New InvalidOperationException("ConsigaLinx: conexão com o banco de dados não informada.")
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = cn
            cmd.CommandText = sql
            For Each v As Object In valores
                If TypeOf v Is String Then
                    cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Len(v) + 1, v))
                Else
                    cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, v))
                End If
            Next
            Return cmd
        End Function

        Friend Shared Function Texto(ByVal v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Return Trim(CStr(v))
        End Function

        Friend Shared Function Inteiro(ByVal v As Object) As Integer
            If v Is Nothing OrElse IsDBNull(v) OrElse Not IsNumeric(v) Then Return 0
            Return CInt(v)
        End Function

        Friend Shared Function Valor(ByVal v As Object) As Decimal
            If v Is Nothing OrElse IsDBNull(v) OrElse Not IsNumeric(v) Then Return 0D
            Return CDec(v)
        End Function

        Friend Shared Function Data(ByVal v As Object) As Date?
            If v Is Nothing OrElse IsDBNull(v) Then Return Nothing
            If TypeOf v Is Date Then Return CDate(v)
            If IsDate(v) Then Return CDate(v)
            Return Nothing
        End Function

        ''' <summary>Competence typed as YYYYMM, YYYY/MM or MM/YYYY, as the number YYYYMM.</summary>
        Friend Shared Function Competencia(ByVal v As Object) As Integer
            Dim s As String = Texto(v)
            Dim digitos As String = ""
            For Each c As Char In s
                If Char.IsDigit(c) Then digitos &= c
            Next
            If digitos.Length = 6 Then
                ' MM/YYYY puts the month first.
                If s.IndexOf("/"c) = 2 Then digitos = digitos.Substring(2, 4) & digitos.Substring(0, 2)
                Dim mes As Integer = CInt(digitos.Substring(4, 2))
                If mes >= 1 And mes <= 12 Then Return CInt(digitos)
            End If
            Throw New ArgumentException("Competência inválida: '" & s & "'.")
        End Function
    End Class

    ''' <summary>Reads the employees offered to ConsigaLinx from the program's database.</summary>
    Public Class ColaboradorBLL
        Private ReadOnly mCn As ADODB.Connection
        Private ReadOnly mBDClasse As Integer

        Public Sub New(ByVal conexao As ADODB.Connection, ByVal BDClasse As Integer, ByVal origem As EOrigemServico)
            If conexao Is Nothing Then Throw New ArgumentNullException("conexao", "ConsigaLinx: conexão com o banco de dados não informada.")
            mCn = conexao
            mBDClasse = BDClasse
        End Sub

        ''' <summary>Every registration of the company, or of all companies when codEmpresa is "".</summary>
        Public Function BuscaColaboradores(Optional ByVal codEmpresa As String = "") As List(Of ColaboradorModel)
            If String.IsNullOrEmpty(codEmpresa) Then Return Busca("", New Object() {})
            Return Busca(" WHERE M.mteCodEmpresa = ?", New Object() {codEmpresa})
        End Function

        ''' <summary>The registrations of the given person codes.</summary>
        Public Function BuscaColaboradores(ByVal codPessoas As List(Of Integer)) As List(Of ColaboradorModel)
            If codPessoas Is Nothing OrElse codPessoas.Count = 0 Then Return New List(Of ColaboradorModel)
            Dim marcas As New List(Of String)
            Dim valores As New List(Of Object)
            For Each c As Integer In codPessoas
                marcas.Add("?")
                valores.Add(c)
            Next
            Return Busca(" WHERE M.mteCodPessoa IN (" & String.Join(", ", marcas.ToArray()) & ")", valores.ToArray())
        End Function

        Private Function Busca(ByVal filtro As String, ByVal valores() As Object) As List(Of ColaboradorModel)
            Dim lista As New List(Of ColaboradorModel)
            Dim sql As String = "SELECT M.mteCodPessoa, M.mteNroMatrExterno, M.mteNomeExtenso, M.mteCodEmpresa, M.mteNroFilial, M.mteCandidato," &
                " E.empRazaoSocial, F.filNomeFilial, P.pesTipoPessoa, P.pesEmail, T.tppDenominacao, PF.pfiCPFNumeroDigito," &
                " FU.pfuDtInicioContrato, FF.pffDtRescisao, C.clbIdConsigaLinx, C.clbDataUltimoEnvio, C.clbOutroConsignado," &
                " (SELECT COUNT(*) FROM PESSOA_FUNC S WHERE S.pfuCodPessoaSuperv = M.mteCodPessoa) AS QtdSubordinados" &
                " FROM MATRICULA_EXTERNA M" &
                " LEFT JOIN EMPRESA E ON E.empCodEmpresa = M.mteCodEmpresa" &
                " LEFT JOIN FILIAL F ON F.filCodEmpresa = M.mteCodEmpresa AND F.filNroFilial = M.mteNroFilial" &
                " LEFT JOIN PESSOA_PESS P ON P.pesCodPessoa = M.mteCodPessoa" &
                " LEFT JOIN TIPO_PESSOA T ON T.tppCodTipoPessoa = P.pesTipoPessoa" &
                " LEFT JOIN PESSOA_FISICA PF ON PF.pfiCodPessoa = M.mteCodPessoa" &
                " LEFT JOIN PESSOA_FUNC FU ON FU.pfuCodPessoa = M.mteCodPessoa" &
                " LEFT JOIN PESSOA_FIS_FUNC FF ON FF.pffCodPessoa = M.mteCodPessoa" &
                " LEFT JOIN CONSIGALINX_COLABORADOR C ON C.clbCodPessoa = M.mteCodPessoa" &
                filtro &
                " ORDER BY M.mteCodEmpresa, M.mteNroFilial, M.mteNomeExtenso"
            Dim rs As ADODB.Recordset = ConsigaBD.NovoComando(mCn, sql, valores).Execute()
            Do While Not rs.EOF
                Dim c As New ColaboradorModel
                c.CodPessoa = ConsigaBD.Inteiro(rs.Fields("mteCodPessoa").Value)
                c.NroMatricula = ConsigaBD.Texto(rs.Fields("mteNroMatrExterno").Value)
                c.Nome = ConsigaBD.Texto(rs.Fields("mteNomeExtenso").Value)
                c.CodEmpresa = ConsigaBD.Texto(rs.Fields("mteCodEmpresa").Value)
                c.NomeEmpresa = ConsigaBD.Texto(rs.Fields("empRazaoSocial").Value)
                c.CodFilial = ConsigaBD.Inteiro(rs.Fields("mteNroFilial").Value)
                c.NomeFilial = ConsigaBD.Texto(rs.Fields("filNomeFilial").Value)
                c.CodTipoPessoa = ConsigaBD.Texto(rs.Fields("pesTipoPessoa").Value)
                c.NomeTipoPessoa = ConsigaBD.Texto(rs.Fields("tppDenominacao").Value)
                c.Email = ConsigaBD.Texto(rs.Fields("pesEmail").Value)
                c.CPF = ConsigaBD.Texto(rs.Fields("pfiCPFNumeroDigito").Value)
                c.DataAdmissao = ConsigaBD.Data(rs.Fields("pfuDtInicioContrato").Value)
                c.Gestor = ConsigaBD.Inteiro(rs.Fields("QtdSubordinados").Value) > 0
                c.PossuiOutroConsignado = ConsigaBD.Inteiro(rs.Fields("clbOutroConsignado").Value) <> 0
                c.IdConsigaLinx = ConsigaBD.Texto(rs.Fields("clbIdConsigaLinx").Value)
                Dim envio As Date? = ConsigaBD.Data(rs.Fields("clbDataUltimoEnvio").Value)
                c.UltimoEnvio = If(envio.HasValue, envio.Value.ToString("dd/MM/yyyy HH:mm"), "")

                If ConsigaBD.Inteiro(rs.Fields("mteCandidato").Value) <> 0 Then c.MotivoInvalido.Add("Candidato: matrícula ainda não admitida")
                Dim rescisao As Date? = ConsigaBD.Data(rs.Fields("pffDtRescisao").Value)
                If rescisao.HasValue AndAlso rescisao.Value <= Today Then c.MotivoInvalido.Add("Desligado em " & rescisao.Value.ToString("dd/MM/yyyy"))

                If c.Nome = "" Then c.Notificacoes.Add(New NotificacaoModel With {.Propriedade = "Nome", .Mensagem = "Nome não informado"})
                If c.CPF = "" Then
                    c.Notificacoes.Add(New NotificacaoModel With {.Propriedade = "CPF", .Mensagem = "CPF não informado"})
                ElseIf Not CPFValido(c.CPF) Then
                    c.Notificacoes.Add(New NotificacaoModel With {.Propriedade = "CPF", .Mensagem = "CPF inválido: " & c.CPF})
                End If
                If c.Email = "" Then
                    c.Notificacoes.Add(New NotificacaoModel With {.Propriedade = "E-mail", .Mensagem = "E-mail não informado"})
                ElseIf c.Email.IndexOf("@"c) < 1 Then
                    c.Notificacoes.Add(New NotificacaoModel With {.Propriedade = "E-mail", .Mensagem = "E-mail inválido: " & c.Email})
                End If
                If Not c.DataAdmissao.HasValue Then c.Notificacoes.Add(New NotificacaoModel With {.Propriedade = "Data de Admissão", .Mensagem = "Data de admissão não informada"})

                lista.Add(c)
                rs.MoveNext()
            Loop
            rs.Close()
            Return lista
        End Function

        ''' <summary>11 digits whose two check digits match (formatting characters ignored).</summary>
        Private Shared Function CPFValido(ByVal cpf As String) As Boolean
            Dim d As New List(Of Integer)
            For Each ch As Char In cpf
                If Char.IsDigit(ch) Then d.Add(AscW(ch) - 48)
            Next
            If d.Count < 11 Then d.InsertRange(0, New Integer(10 - d.Count) {})
            If d.Count <> 11 OrElse d.TrueForAll(Function(x) x = d(0)) Then Return False
            For n As Integer = 9 To 10
                Dim soma As Integer = 0
                For i As Integer = 0 To n - 1
                    soma += d(i) * (n + 1 - i)
                Next
                Dim dv As Integer = (soma * 10) Mod 11
                If dv = 10 Then dv = 0
                If dv <> d(n) Then Return False
            Next
            Return True
        End Function
    End Class

    ''' <summary>Reads the ConsigaLinx payment reports (lot and instalments) from the program's database.</summary>
    Public Class InformePagamentoBLL
        Private ReadOnly mCn As ADODB.Connection
        Private ReadOnly mBDClasse As Integer

        Public Sub New(ByVal conexao As ADODB.Connection, ByVal BDClasse As Integer)
            If conexao Is Nothing Then Throw New ArgumentNullException("conexao", "ConsigaLinx: conexão com o banco de dados não informada.")
            mCn = conexao
            mBDClasse = BDClasse
        End Sub

        ''' <summary>The lot of the company and competence with its instalments; an empty report when there is none.</summary>
        Public Function BuscaInforme(ByVal codEmpresa As Object, ByVal competencia As Object) As InformePagamentoModel
            Dim informe As New InformePagamentoModel
            Dim rs As ADODB.Recordset = ConsigaBD.NovoComando(mCn, "SELECT iphIdLote, iphTotalPrevisto FROM CONSIGALINX_INFORME_HEADER WHERE IPHCODEMPRESA = ? AND IPHCOMPETENCIA = ? ORDER BY iphIdLote DESC",
                                                    ConsigaBD.Texto(codEmpresa), ConsigaBD.Competencia(competencia)).Execute()
            If Not rs.EOF Then
                informe.IdLote = ConsigaBD.Texto(rs.Fields("iphIdLote").Value)
                informe.TotalPrevisto = ConsigaBD.Valor(rs.Fields("iphTotalPrevisto").Value)
            End If
            rs.Close()
            If informe.IdLote = "" Then Return informe

            rs = ConsigaBD.NovoComando(mCn, "SELECT P.ipdIdContrato, P.ipdDataVencimento, P.ipdValor, P.ipdValorIncluidoNaFolha, P.ipdStatusDesconto," &
                             " P.ipdStatusNotifRepasse, P.ipdDataRepasse, M.mteNroMatrExterno, M.mteNomeExtenso" &
                             " FROM CONSIGALINX_INFORME_PARCELA P" &
                             " LEFT JOIN MATRICULA_EXTERNA M ON M.mteCodPessoa = P.ipdCodPessoa AND M.mteCodEmpresa = ?" &
                             " WHERE P.ipdIdLote = ? ORDER BY M.mteNomeExtenso, P.ipdIdParcela",
                             ConsigaBD.Texto(codEmpresa), informe.IdLote).Execute()
            Do While Not rs.EOF
                Dim p As New InformePagamentoParcelaModel
                p.Matricula = ConsigaBD.Texto(rs.Fields("mteNroMatrExterno").Value)
                p.Nome = ConsigaBD.Texto(rs.Fields("mteNomeExtenso").Value)
                p.IdContrato = ConsigaBD.Texto(rs.Fields("ipdIdContrato").Value)
                p.DataVencimento = ConsigaBD.Data(rs.Fields("ipdDataVencimento").Value)
                p.Valor = ConsigaBD.Valor(rs.Fields("ipdValor").Value)
                p.ValorIncluidoNaFolha = ConsigaBD.Valor(rs.Fields("ipdValorIncluidoNaFolha").Value)
                p.StatusDesconto = CType(ConsigaBD.Inteiro(rs.Fields("ipdStatusDesconto").Value), EInformeStatusDesconto)
                If Not IsDBNull(rs.Fields("ipdStatusNotifRepasse").Value) Then
                    p.StatusNotificacaoRepasse = ConsigaBD.Inteiro(rs.Fields("ipdStatusNotifRepasse").Value)
                    p.PendenteRepasseConsigaLinx = IsDBNull(rs.Fields("ipdDataRepasse").Value)
                End If
                informe.Parcelas.Add(p)
                rs.MoveNext()
            Loop
            rs.Close()
            Return informe
        End Function

        ''' <summary>True while an instalment of the lot has not been processed by the payroll yet.</summary>
        Public Function ExistemParcelasNaoProcessadas(ByVal idLote As String) As Boolean
            Dim rs As ADODB.Recordset = ConsigaBD.NovoComando(mCn, "SELECT COUNT(*) AS Qtd FROM CONSIGALINX_INFORME_PARCELA WHERE ipdIdLote = ? AND (ipdStatusDesconto = 0 OR ipdStatusDesconto IS NULL)", idLote & "").Execute()
            Dim qtd As Integer = ConsigaBD.Inteiro(rs.Fields("Qtd").Value)
            rs.Close()
            Return qtd > 0
        End Function

        ''' <summary>Instalments of the company's lots of the competence whose notice was not passed on yet.</summary>
        Public Function BuscarParcelasParaRepasseConsigaLinx(ByVal codEmpresa As Object, ByVal competencia As Object) As List(Of InformeNotificacaoModel)
            Dim lista As New List(Of InformeNotificacaoModel)
            Dim rs As ADODB.Recordset = ConsigaBD.NovoComando(mCn, "SELECT P.ipdIdLote, P.ipdIdParcela, P.ipdCodPessoa, P.ipdStatusNotifRepasse, P.ipdValorIncluidoNaFolha" &
                                                    " FROM CONSIGALINX_INFORME_PARCELA P INNER JOIN CONSIGALINX_INFORME_HEADER H ON H.iphIdLote = P.ipdIdLote" &
                                                    " WHERE H.IPHCODEMPRESA = ? AND H.IPHCOMPETENCIA = ? AND P.ipdStatusNotifRepasse IS NOT NULL AND P.ipdDataRepasse IS NULL" &
                                                    " ORDER BY P.ipdIdLote, P.ipdIdParcela",
                                                    ConsigaBD.Texto(codEmpresa), ConsigaBD.Competencia(competencia)).Execute()
            Do While Not rs.EOF
                lista.Add(New InformeNotificacaoModel With {
                    .IdLote = ConsigaBD.Texto(rs.Fields("ipdIdLote").Value),
                    .IdParcela = ConsigaBD.Texto(rs.Fields("ipdIdParcela").Value),
                    .CodPessoa = ConsigaBD.Inteiro(rs.Fields("ipdCodPessoa").Value),
                    .StatusNotificacao = ConsigaBD.Inteiro(rs.Fields("ipdStatusNotifRepasse").Value),
                    .ValorIncluidoNaFolha = ConsigaBD.Valor(rs.Fields("ipdValorIncluidoNaFolha").Value)})
                rs.MoveNext()
            Loop
            rs.Close()
            Return lista
        End Function
    End Class

    ''' <summary>
    ''' Client of the ConsigaLinx web service. Stand-in: no service is reachable from this program,
    ''' so every call sends nothing and answers Sucesso False with the reason.
    ''' </summary>
    Public Class ServicosConsigaLinx
        Implements IDisposable

        Private mCn As ADODB.Connection
        Private ReadOnly mToken As String
        Private ReadOnly mOrigem As EOrigemServico
        Private mDescartado As Boolean

        Public Sub New(ByVal conexao As ADODB.Connection, ByVal BDClasse As Integer, ByVal token As String, ByVal origem As EOrigemServico)
            mCn = conexao
            mToken = If(token, "")
            mOrigem = origem
        End Sub

        ''' <summary>Sends one employee's register; progress advances by 100 / total.</summary>
        Public Function ColaboradorEnviar(ByVal colaborador As ColaboradorModel, ByVal total As Integer, ByVal progresso As IProgress(Of Integer)) As Task(Of RetornoAPIDTO(Of ConsigaLinxResponseDTO))
            Dim retorno = Recusa("Colaborador " & If(colaborador Is Nothing, "(não informado)", colaborador.NroMatricula & " - " & colaborador.Nome) & " não enviado.")
            If progresso IsNot Nothing AndAlso total > 0 Then progresso.Report(Math.Max(1, 100 \ total))
            Return Task.FromResult(retorno)
        End Function

        ''' <summary>Passes on the payroll result of the instalments; progress advances by 100 / total per notice.</summary>
        Public Function InformePagamentoEnviaNotificacao(ByVal notificacoes As List(Of InformeNotificacaoModel), ByVal total As Integer, ByVal progresso As IProgress(Of Integer)) As Task(Of RetornoAPIDTO(Of ConsigaLinxResponseDTO))
            Dim qtd As Integer = If(notificacoes Is Nothing, 0, notificacoes.Count)
            Dim retorno = Recusa(qtd & " notificação(ões) de pagamento não enviada(s).")
            If progresso IsNot Nothing AndAlso total > 0 Then
                For i As Integer = 1 To qtd
                    progresso.Report(Math.Max(1, 100 \ total))
                Next
            End If
            Return Task.FromResult(retorno)
        End Function

        Private Function Recusa(ByVal naoEnviado As String) As RetornoAPIDTO(Of ConsigaLinxResponseDTO)
            If mDescartado Then Throw New ObjectDisposedException("ServicosConsigaLinx")
            Dim r As New RetornoAPIDTO(Of ConsigaLinxResponseDTO) With {.Sucesso = False}
            If mToken.Trim() = "" Then r.ListaErros.Add("Token de acesso ao ConsigaLinx não informado.")
            r.ListaErros.Add("Serviço ConsigaLinx não pode ser acessado: esta instalação não tem conexão com o serviço (" & mOrigem.ToString() & "). " & naoEnviado)
            Return r
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            mCn = Nothing
            mDescartado = True
        End Sub
    End Class

End Namespace
