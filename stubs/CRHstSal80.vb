' Stand-in for the maker's salary-history library CRHstSal80: the class CRHistoricoSalarial, which
' records a position/salary change of a person in RGL_HISTORICO_SALARIAL and applies it to the
' person's current position and salary (PESSOA_FIS_FUNC), and its enum of change kinds.
Option Strict Off
Option Explicit On

Namespace Global.CRHstSal80

    ''' <summary>Kind of a programmed change (CES_SALARIO_ALTPROG.CodServico).</summary>
    Public Enum crEnumAlteracao
        crCargoSalario = 1
        crSalario = 2
        crCargo = 3
        crPercentual = 4
    End Enum

    ''' <summary>Writes one salary-history row per change and updates the person's position and salary.</summary>
    Public Class CRHistoricoSalarial

        Private mCn As ADODB.Connection
        Private mClasseBD As Short = -1
        Private mIniciado As Boolean

        ''' <summary>Connection to write on.</summary>
        Public Property CR_iBDConexao As ADODB.Connection
            Get
                Return mCn
            End Get
            Set(ByVal value As ADODB.Connection)
                mCn = value
                mIniciado = False
            End Set
        End Property

        ''' <summary>Database class of the connection.</summary>
        Public Property CR_iBDClasse As Short
            Get
                Return mClasseBD
            End Get
            Set(ByVal value As Short)
                mClasseBD = value
            End Set
        End Property

        Public Property CR_aCodEmpresa As String = ""
        Public Property CR_aCodEmpresaCargo As String = ""
        Public Property CR_aCodMotivo As String = ""
        Public Property CR_aCodPessoa As Integer
        Public Property CR_aDataAlteracao As String = ""
        Public Property CR_aNroMatricula As Integer
        Public Property CR_aNroFilial As Short
        Public Property CR_aNroRegistro As Integer
        Public Property CR_aVariacaoPercentual As Double
        Public Property CR_aHSCodCargo As String = ""
        Public Property CR_aHSCodGrupo As String = ""
        Public Property CR_aHSCodClasse As String = ""
        Public Property CR_aHSCodTabela As String = ""
        Public Property CR_aHSDataVigencia As String = ""
        Public Property CR_aHSDenominacao As String = ""
        Public Property CR_aHSNroNivel As Short
        Public Property CR_aHSValorSalario As Double

        ''' <summary>True when the connection is open and the history table exists.</summary>
        Public ReadOnly Property CR_Inicializa As Boolean
            Get
                mIniciado = False
                If mCn Is Nothing OrElse mCn.State <> ADODB.ObjectStateEnum.adStateOpen Then
                    MsgBox6("Histórico salarial: conexão com o banco de dados não informada.", MsgBoxStyle.Critical, "Histórico Salarial")
                    Return False
                End If
                Try
                    Dim v As Object = CR77Lib.CRConsultaBD.PrimeiroEm(mCn, "SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = DATABASE() AND LOWER(table_name) = 'rgl_historico_salarial'")
                    mIniciado = CR77Lib.CRConsultaBD.Numero(v) > 0
                Catch ex As Exception
                    mIniciado = False
                End Try
                If Not mIniciado Then MsgBox6("Histórico salarial: tabela RGL_HISTORICO_SALARIAL não encontrada.", MsgBoxStyle.Critical, "Histórico Salarial")
                Return mIniciado
            End Get
        End Property

        ''' <summary>
        ''' Records the change described by the CR_a* properties (one row per person and change
        ''' date, replacing an earlier row of the same date) and applies it to PESSOA_FIS_FUNC:
        ''' salary always, position when given, group/class/level/table when given. The date of
        ''' the last raise moves to this change when the salary went up. False after a message
        ''' when the change cannot be written.
        ''' </summary>
        Public ReadOnly Property CR_AtualizaCargoSalario As Boolean
            Get
                If Not mIniciado AndAlso Not CR_Inicializa Then Return False
                Dim dAlt As Date? = CR77Lib.CRConsultaBD.ParaData(CR_aDataAlteracao)
                If CR_aCodPessoa <= 0 OrElse Not dAlt.HasValue Then
                    MsgBox6("Histórico salarial: pessoa ou data de alteração inválida.", MsgBoxStyle.Critical, "Histórico Salarial")
                    Return False
                End If
                Dim dVig As Date? = CR77Lib.CRConsultaBD.ParaData(CR_aHSDataVigencia)
                Try
                    Dim ultAumento As Object = DBNull.Value
                    If CR_aVariacaoPercentual > 0 Then
                        ultAumento = dAlt.Value
                    Else
                        Dim v As Object = CR77Lib.CRConsultaBD.PrimeiroEm(mCn, "SELECT MAX(DataUltimoAumento) FROM RGL_HISTORICO_SALARIAL WHERE CodPessoa = ? AND DataAlteracao < ?", CR_aCodPessoa, dAlt.Value)
                        If v IsNot Nothing Then ultAumento = v
                    End If
                    CR77Lib.CRConsultaBD.ExecutaEm(mCn, "DELETE FROM RGL_HISTORICO_SALARIAL WHERE CodPessoa = ? AND DataAlteracao = ?", CR_aCodPessoa, dAlt.Value)
                    CR77Lib.CRConsultaBD.ExecutaEm(mCn,
                        "INSERT INTO RGL_HISTORICO_SALARIAL (CodPessoa, DataAlteracao, CodMotivo, DataUltimoAumento, CodEmpresa, NroFilial, NroMatricula, NroRegistro," &
                        " CodEmpresaCargo, CodCargo, Denominacao, CodGrupo, CodClasse, CodTabela, DataVigencia, NroNivel, ValorSalario, VariacaoPercentual)" &
                        " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                        CR_aCodPessoa, dAlt.Value, Trim(CR_aCodMotivo), ultAumento, Trim(CR_aCodEmpresa), CInt(CR_aNroFilial), CR_aNroMatricula, CR_aNroRegistro,
                        Trim(CR_aCodEmpresaCargo), Trim(CR_aHSCodCargo), Trim(CR_aHSDenominacao), Trim(CR_aHSCodGrupo), Trim(CR_aHSCodClasse), Trim(CR_aHSCodTabela),
                        If(dVig.HasValue, CType(dVig.Value, Object), DBNull.Value), CInt(CR_aHSNroNivel), CR_aHSValorSalario, CR_aVariacaoPercentual)

                    CR77Lib.CRConsultaBD.ExecutaEm(mCn, "UPDATE PESSOA_FIS_FUNC SET pffValorSalario = ? WHERE pffCodPessoa = ?", CR_aHSValorSalario, CR_aCodPessoa)
                    If Trim(CR_aHSCodCargo) <> "" Then
                        CR77Lib.CRConsultaBD.ExecutaEm(mCn, "UPDATE PESSOA_FIS_FUNC SET pffCodCargo = ? WHERE pffCodPessoa = ?", Trim(CR_aHSCodCargo), CR_aCodPessoa)
                    End If
                    If Trim(CR_aHSCodTabela) <> "" Then
                        CR77Lib.CRConsultaBD.ExecutaEm(mCn, "UPDATE PESSOA_FIS_FUNC SET pffCodClasse = ?, pffNivelSalarial = ?, pffCodTabSalarial = ?, pffDtVigTabSal = ? WHERE pffCodPessoa = ?",
                            Trim(CR_aHSCodClasse), CInt(CR_aHSNroNivel), Trim(CR_aHSCodTabela), If(dVig.HasValue, CType(dVig.Value, Object), DBNull.Value), CR_aCodPessoa)
                    End If
                    Return True
                Catch ex As Exception
                    MsgBox6("Erro na gravação do histórico salarial: " & ex.Message, MsgBoxStyle.Critical, "Histórico Salarial")
                    Return False
                End Try
            End Get
        End Property

    End Class

End Namespace
