Imports System.Data.OleDb
Imports System.Windows.Forms

Namespace Dll_Participante
''' <summary>
''' Classe para Manipulação de Dados do Participante (EDIÇÃO)
''' </summary>
Public Class CParticipanteEdit

    ''' <summary>
    ''' Same fields as CParticipante, used for editing. Loading, the duplicate check and the update
    ''' each use a fresh connection.
    ''' </summary>
    Dim strSql, strConn As String
    Dim intIDPart, intIDGrupo As Integer
    Dim strNick, strNome As String
    Dim blnGenero As Boolean
    Dim strTelefone, strCelular, strEmail, strCurso, strAnoCurso As String
    Dim dtDataNascimento As Date
    Dim intUsoGeral As Integer
    Dim lstDados, lstDadosCad As New SortedList

#Region "PROPRIEDADES"
    Public Sub New()
        strConn = "Data Source=" & Application.StartupPath & "\BDados\DBProgrefv4.mdb; Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=<senha_do_banco>"
    End Sub

    Public Property IDParticipante() As Integer
        Get
            Return intIDPart
        End Get
        Set(ByVal value As Integer)
            intIDPart = value
        End Set
    End Property
    
    Public Property IDGrupo() As Integer
        Get
            Return intIDGrupo
        End Get
        Set(ByVal value As Integer)
            intIDGrupo = value
        End Set
    End Property
    
    Public Property Nick() As String
        Get
            Return strNick
        End Get
        Set(ByVal value As String)
            strNick = value
        End Set
    End Property
    
    Public Property Nome() As String
        Get
            Return strNome
        End Get
        Set(ByVal value As String)
            strNome = value
        End Set
    End Property
    
    Public Property Genero() As Boolean
        Get
            Return blnGenero
        End Get
        Set(ByVal value As Boolean)
            blnGenero = value
        End Set
    End Property
    
    Public Property Telefone() As String
        Get
            Return strTelefone
        End Get
        Set(ByVal value As String)
            strTelefone = value
        End Set
    End Property
    
    Public Property Celular() As String
        Get
            Return strCelular
        End Get
        Set(ByVal value As String)
            strCelular = value
        End Set
    End Property

    Public Property Email() As String
        Get
            Return strEmail
        End Get
        Set(ByVal value As String)
            strEmail = value
        End Set
    End Property

    Public Property DataNascimento() As Date
        Get
            Return dtDataNascimento
        End Get
        Set(ByVal value As Date)
            dtDataNascimento = value
        End Set
    End Property

    Public Property Curso() As String
        Get
            Return strCurso
        End Get
        Set(ByVal value As String)
            strCurso = value
        End Set
    End Property

    Public Property AnoCurso() As String
        Get
            Return strAnoCurso
        End Get
        Set(ByVal value As String)
            strAnoCurso = value
        End Set
    End Property

    Public ReadOnly Property ListaSessoesRealizadas() As SortedList
        Get
            Return lstDados
        End Get
    End Property

    Public ReadOnly Property ListaSessoesCadastradas() As SortedList
        Get
            Return lstDadosCad
        End Get
    End Property

#End Region

#Region "MÉTODOS"
    ''' <summary>
    ''' Busca dados do participante e carrega
    ''' </summary>
    ''' <param name="idPart">ID do participante</param>
    ''' <remarks>retorna True se encontrou e False caso não</remarks>
    Public Function BuscaPart(ByVal idPart As Integer) As Boolean
        Dim conexao As New OleDbConnection
        Dim comando As OleDbCommand
        Dim resultado As OleDbDataReader
        Try
            'Definir Conexão
            conexao.ConnectionString = strConn
            'Criar Comando
            comando = conexao.CreateCommand()
            strSql = "SELECT * FROM table_participante WHERE id_part = @id"
            With comando
                'Efetuar Leitura dos Dados do Participante Selecionado
                .Parameters.Clear()
                .Parameters.AddWithValue("@id", idPart)
                .CommandText = strSql
            End With
            'Abre Conexão com o Banco de Dados
            conexao.Open()
            'execução do comando sql parametrizado
            resultado = comando.ExecuteReader
            If resultado.Read Then
                'carrega as informações nas variáveis globais
                intIDPart = resultado.GetInt32(0)
                ' All columns are read by position, in the same order as the INSERT in
                ' CParticipante.
                intIDGrupo = resultado.GetInt32(1)
                strNick = resultado.GetString(2)
                strNome = resultado.GetString(3)
                blnGenero = resultado.GetBoolean(4)
                ' A NULL in any of these text columns loads as empty text, and a NULL date loads
                ' as 1/1/1900, the date the import gives a missing birth date.
                strTelefone = If(resultado.IsDBNull(5), "", resultado.GetString(5))
                strCelular = If(resultado.IsDBNull(6), "", resultado.GetString(6))
                strEmail = If(resultado.IsDBNull(7), "", resultado.GetString(7))
                dtDataNascimento = If(resultado.IsDBNull(8), #1/1/1900#, resultado.GetDateTime(8))
                strCurso = If(resultado.IsDBNull(9), "", resultado.GetString(9))
                strAnoCurso = If(resultado.IsDBNull(10), "", resultado.GetString(10))
                'Desligar Sql e Fechar Conexão
                comando.Cancel()
                conexao.Close()
                resultado.Close()
                conexao = Nothing
                comando = Nothing
                resultado = Nothing
                Return True
            Else
                'Desligar Sql e Fechar Conexão
                comando.Cancel()
                conexao.Close()
                resultado.Close()
                conexao = Nothing
                comando = Nothing
                resultado = Nothing
                Return False
            End If
        Catch ex As Exception
            If resultado IsNot Nothing Then resultado.Close()
            If conexao IsNot Nothing Then conexao.Close()
            ' Any error is shown and returns False.
            MsgBox("Erro " + vbNewLine _
                   + ex.ToString(), MsgBoxStyle.Critical, "Erro")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Edita as informações do Participante
    ''' </summary>
    ''' <param name="intIdPart">Id do participante</param>
    Public Sub EditarParticipante(ByVal intIdPart As Integer)

        Dim conexao As New OleDbConnection
        Dim comando As OleDbCommand
        'Insere as modificações no banco de dados
        Try
            'Definir Conexão
            conexao.ConnectionString = strConn
            'Criar Comando
            comando = conexao.CreateCommand()
            'Parametrização
            comando.Parameters.Clear()
            'Rotina para alterar informações do paciente
            'Criar Comando
            strSql = "UPDATE table_participante SET nick_part=@nick, nome_part=@nome, genero_part=@genero, tel_part=@tel, cel_part=@cel, email_part=@email,"
            ' The group is not part of the SET, so editing never moves a participant to another
            ' group.
            strSql += " datanasc_part=@datanasc, curso_part=@curso, ano_part=@ano WHERE id_part = @id"
            ' If(x, "") writes empty text in place of Nothing so every parameter carries a value.
            ' Parameters bind by position, so @id must stay last to match the WHERE.
            comando.Parameters.AddWithValue("@nick", If(strNick, ""))
            comando.Parameters.AddWithValue("@nome", If(strNome, ""))
            comando.Parameters.AddWithValue("@genero", blnGenero)
            comando.Parameters.AddWithValue("@tel", If(strTelefone, ""))
            comando.Parameters.AddWithValue("@cel", If(strCelular, ""))
            comando.Parameters.AddWithValue("@email", If(strEmail, ""))
            comando.Parameters.AddWithValue("@datanasc", dtDataNascimento)
            comando.Parameters.AddWithValue("@curso", If(strCurso, ""))
            comando.Parameters.AddWithValue("@ano", If(strAnoCurso, ""))
            ' The id comes from the argument, not from IDParticipante.
            comando.Parameters.AddWithValue("@id", intIdPart)
            comando.CommandText = strSql
            'Abre Conexão com o Banco de Dados
            conexao.Open()
            'execução do comando sql parametrizado
            comando.ExecuteNonQuery()
            'Desligar Sql e Fechar Conexão
            comando.Cancel()
            ' The success message appears even when no row has that id, since the affected row
            ' count is not checked.
            conexao.Close()
            conexao = Nothing
            comando = Nothing
            'caso funcione, mensagem na tela informo que o cadastro foi realizado com sucesso
            MsgBox("Registro Alterado com sucesso !", MsgBoxStyle.Information, "Participante Cadastrado")
        Catch ex As Exception
            If conexao IsNot Nothing Then conexao.Close()
            MsgBox("Erro " + vbNewLine _
                   + ex.ToString(), MsgBoxStyle.Critical, "Erro")
        End Try

    End Sub

    ''' <summary>
    ''' Verifica se já existe participante com o Nick fornecido
    ''' </summary>
    ''' <param name="intIdPart">Id do Participante</param>
    ''' <param name="intIDGrupo">Id do Projeto</param>
    ''' <remarks>True = Existe; False = Não Existe</remarks>
    Public Function ExisteNickPartEdit(ByVal intIdPart As Integer, ByVal intIDGrupo As Integer) As Boolean
        Dim conexao As New OleDbConnection
        Dim comando As OleDbCommand
        Dim resultado As OleDbDataReader
        Try
            'Definir Conexão
            conexao.ConnectionString = strConn
            'Criar Comando
            comando = conexao.CreateCommand()
            ' Leaving out the participant's own id lets it keep its nick without counting as a
            ' duplicate. The check is limited to one group.
            strSql = "SELECT * FROM table_participante WHERE (id_part <> @id) and (idgrupo_part = @idGrupo) and (nick_part = @nick)"
            With comando
                'Efetuar Leitura dos Dados do Participante Selecionado
                .Parameters.Clear()
                ' Id and group come from the arguments, which hide the fields of the same name.
                ' The nick comes from the Nick property, so set it before calling.
                .Parameters.AddWithValue("@id", intIdPart)
                .Parameters.AddWithValue("@idgrupo", intIDGrupo)
                .Parameters.AddWithValue("@nick", strNick)
                .CommandText = strSql
            End With
            'Abre Conexão com o Banco de Dados
            conexao.Open()
            'execução do comando sql parametrizado
            resultado = comando.ExecuteReader
            If resultado.Read Then
                'Desligar Sql e Fechar Conexão
                comando.Cancel()
                conexao.Close()
                resultado.Close()
                conexao = Nothing
                comando = Nothing
                resultado = Nothing
                Return True
            Else
                'Desligar Sql e Fechar Conexão
                comando.Cancel()
                conexao.Close()
                resultado.Close()
                conexao = Nothing
                comando = Nothing
                resultado = Nothing
                Return False
            End If
        Catch ex As Exception
            If resultado IsNot Nothing Then resultado.Close()
            If conexao IsNot Nothing Then conexao.Close()
            ' An error returns True, so the nick is not taken as free.
            Return True
        End Try
    End Function
#End Region

End Class
End Namespace
