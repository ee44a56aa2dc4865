Imports System.Runtime.InteropServices

''' <summary>
''' Program-wide settings: the database connection, current company, workstation and logged-in user.
''' </summary>
Structure TD_MITADEX
    ''' <summary>
    ''' A reference field. Copies of this structure share one Connection, and closing it through any
    ''' copy closes it for all.
    ''' </summary>
    Dim BDConexao As ADODB.Connection 'Conexão com o Banco de Dados
    Dim BDCnxString As String
    Dim BDCnxStrRelat As String
    Dim BDClasse As Short 'Determina o tipo do Banco de dados (Acess,Oracle etc)
    Dim BDDSN As String 'DSN do Banco (atualmente não é mais conectado via ODBC)
    Dim BDModelo As String 'Determina qual o modelo do BD.
    ''' <summary>
    ''' VariantBool marshals the Boolean as a 16-bit VARIANT_BOOL, with True as -1, the form COM and
    ''' VB6 code expect.
    ''' </summary>
    <MarshalAs(UnmanagedType.VariantBool)> Dim BDAberto As Boolean 'Determina se o BD está aberto ou fechado
    Dim CodEmpresa As String ' Código de Empresa Corrente.

    Dim ConfEncModulo As Short 'Módulo CR_CalFol - Conf Encerramento = 4
    <MarshalAs(UnmanagedType.VariantBool)> Dim MostraTituloTBar As Boolean 'Informa se Título da Barra de Título deve ser exibido.
    <MarshalAs(UnmanagedType.VariantBool)> Dim Custom As Boolean 'Informa se a programa Corrente pode aceitar Customizações.
    Dim CustomID As String 'Identificador de Customização.
    Dim DadosPrograma As String 'Dados específico do Programa Corrente
    Dim DiretorioRoot As String
    Dim DiretorioTemp As String
    Dim DiretorioWindows As String
    Dim Drive As String 'Diretório- Default da Customização do Programa Corrente.
    <MarshalAs(UnmanagedType.VariantBool)> Dim GeraTrilha As Boolean 'Informa se a Trilha Principal será Gerada.
    Dim HelpFile As String 'String com o arquivo de Help-Default
    <MarshalAs(UnmanagedType.VariantBool)> Dim IndCandidato As Boolean
    Dim NomeEmpresa As String 'Nome da Empresa. Lida an Chamada do Login e usado no menu Principal e nas Trilhas
    Dim NroEstacao As Short 'Chave da Estação de Trabalho
    Dim NomeEstacao As String 'Nome da Estação de Trabalho
    Dim NroChaveModKey As Integer 'Apenas para Informação (Senha de Ativação)
    Dim NroModulo As Short 'NroModulo do Execultável. Obs: A partir de Jan/08 esta informação deixou de ser parametrizada após o Login
    Dim NroChaveEmpresa As Integer 'Chave da Empresa corrente
    Dim NroChaveModulo As Integer
    Dim NroPessoasCadastradas As Integer
    <MarshalAs(UnmanagedType.VariantBool)> Dim PrimeiroLogin As Boolean 'Indica se é o primeiro login efetuado no BD (Admin)
    <MarshalAs(UnmanagedType.VariantBool)> Dim SysAdmin As Boolean 'Indica se é um usuário PODEROSO
    Dim TipoPessoaPadrao As String 'Determina qual seria o tipo de pessoa básica usada "M" =Mensalista
    Dim DefaultUserName As String 'Determina o nome do usuário default
    Dim UsrNome As String 'Determina o nome do usuário Logado
    Dim UsrNivel As Short 'Determina o nível do usuário Logado
    Dim UsrNomeNivel As String 'Determina o Nome do Nivel do usuário Logado
    Dim UsrPrivilegioNivel As String 'Determina qual o Privilegio do Nível do Usuário Logado
    ''' <summary>
    ''' Held as text, while CT_VERSAO is a Short constant.
    ''' </summary>
    Dim VERSAO As String 'Determina a Versão de Programa

    Dim DiretorioComponentes As String
    Dim WithNolock As String

    Dim BDMetodo As Short
    ''' <summary>
    ''' A separate count from NroPessoasCadastradas. Do not mix the two.
    ''' </summary>
    Dim NroPessoasContratadas As Integer
    Dim TipoLicenca As Short

    ''' <summary>
    ''' Inside a structure, Public and Dim both give public fields.
    ''' </summary>
    Public NomeServidorUnidadeMapeada As String

End Structure
