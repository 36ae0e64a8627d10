Imports System.Data.OleDb
Imports System.Windows.Forms

Namespace Dll_Participante
''' <summary>
''' Classe para Manipulação de Dados do Participante
''' </summary>
Public Class CParticipante
    ''' <summary>
    ''' Holds one participant's fields between calls. Every method opens its own connection and
    ''' reads or writes these fields, so callers set the properties first and read them back
    ''' afterwards.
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

    ''' <summary>
    ''' The database file is looked up in a BDados folder beside the executable. Moving the file or
    ''' changing the password means changing this string in each class that builds it.
    ''' </summary>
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
    
    ''' <summary>
    ''' Keys are session ids as text, and the SortedList orders by that text rather than by the
    ''' query's date order. Key "10" therefore comes before key "9".
    ''' </summary>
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
    ''' Cadastra Participante
    ''' </summary>
    Public Sub CadastraParticipante(ByVal blnmsg As Boolean)
        'Declaração de Variáveis
        Dim comando As OleDbCommand
        Dim resultado As OleDbDataReader
        ' When the participant already exists nothing is inserted. IDParticipante then holds the
        ' existing id, and the success message still shows if blnmsg is True.
        Try
            If ExistParticipante() = False Then
                'cadastra o participante se não existir, alimenta a variável global
                'com o valor de id
                Dim conexao As New OleDbConnection
                'Definir Conexão
                conexao.ConnectionString = strConn
                'Criar Comando
                comando = conexao.CreateCommand()
                'Buscar o Id
                strSql = "SELECT MAX(id_part) FROM table_participante"
                comando.CommandText = strSql
                'Abre Conexão com o Banco de Dados
                conexao.Open()
                'execução do comando sql
                resultado = comando.ExecuteReader()
                ' MAX on an empty table returns one row holding NULL, so the null test gives the
                ' first participant id 1. Otherwise the id is the highest id plus one, e.g. 41
                ' becomes 42.
                If resultado.Read And resultado.IsDBNull(0) = False Then
                    intIDPart = resultado.GetInt32(0) + 1
                Else
                    intIDPart = 1
                End If
                'Desligar Sql e Fechar Conexão
                comando.Cancel()
                conexao.Close()
                resultado.Close()
                'Comando para Cadastrar Participante
                strSql = "INSERT INTO table_participante([id_part], [idgrupo_part], [nick_part], [nome_part], [genero_part], [tel_part], [cel_part], [email_part], [datanasc_part], [curso_part], [ano_part]) VALUES (@id, @idgrupo, @nick, @nome, @genero, @tel, @cel, @email, @datanasc, @curso, @ano)"
                'informações dos parametros 
                comando.Parameters.Clear()
                ' OLE DB binds parameters by position, not by name, so this order has to match the
                ' column list in the INSERT.
                comando.Parameters.AddWithValue("@id", intIDPart)
                comando.Parameters.AddWithValue("@idgrupo", intIDGrupo)
                comando.Parameters.AddWithValue("@nick", strNick)
                comando.Parameters.AddWithValue("@nome", strNome)
                comando.Parameters.AddWithValue("@genero", blnGenero)
                comando.Parameters.AddWithValue("@tel", strTelefone)
                comando.Parameters.AddWithValue("@cel", strCelular)
                comando.Parameters.AddWithValue("@email", strEmail)
                comando.Parameters.AddWithValue("@datanasc", dtDataNascimento)
                comando.Parameters.AddWithValue("@curso", strCurso)
                comando.Parameters.AddWithValue("@ano", strAnoCurso)
                'Executar Comando Sql
                comando.CommandText = strSql
                'Abre Conexão com o Banco de Dados
                conexao.Open()
                Try
                    'execução do comando sql parametrizado
                    comando.ExecuteNonQuery()
                Finally
                    'Fechar Conexão
                    conexao.Close()
                End Try
                comando = Nothing
                conexao = Nothing
                resultado = Nothing
            End If
            'caso funcione, mensagem na tela informo que o cadastro foi realizado com sucesso
            If blnmsg = True Then
                MsgBox("Registro incluido com sucesso !", MsgBoxStyle.Information, "Participante Cadastrado")
            End If
        Catch ex As Exception
            MsgBox("Erro " + vbNewLine _
                   + ex.ToString(), MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub

    ''' <summary>
    ''' Verifica se o participante já existe
    ''' </summary>
    Public Function ExistParticipante() As Boolean
        Dim conexao As New OleDbConnection
        Dim comando As OleDbCommand
        Dim resultado As OleDbDataReader

        'procura o user na base para verificar se existe, caso exista,
        'avisa e não tenta cadastrar o user denovo
        Try
            'Definir Conexão
            conexao.ConnectionString = strConn
            'Criar Comando
            comando = conexao.CreateCommand()
            ' Duplicates are checked only within the same group, so the same nick can exist in
            ' another group. The nick is compared as given, so wildcard characters in it match only
            ' themselves.
            strSql = "SELECT * FROM table_participante WHERE (idgrupo_part = @idGrupo) and (nick_part = @nick)"
            With comando
                'Efetuar Leitura dos Dados do Participante Selecionado
                .Parameters.Clear()
                ' The name differs in case from the one in the SQL; only the order of the
                ' parameters binds them.
                .Parameters.AddWithValue("@idgrupo", intIDGrupo)
                .Parameters.AddWithValue("@nick", strNick)
                .CommandText = strSql
            End With
            'Abre Conexão com o Banco de Dados
            conexao.Open()
            'execução do comando sql parametrizado
            resultado = comando.ExecuteReader
            If resultado.Read Then
                ' Keeps the id of the existing row so CadastraParticipante ends with that
                ' participant's id instead of a new one.
                intIDPart = resultado.GetInt32(0)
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
            ' A failed query counts as "does not exist", so CadastraParticipante will then attempt
            ' the insert.
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Busca Dados do Participante
    ''' </summary>
    Public Function BuscaParticipante() As Boolean
        'Declaração de Variáveis
        Dim conexao As New OleDbConnection
        Dim comando As OleDbCommand
        Dim resultado As OleDbDataReader
        'Procura o user na base para verificar se existe, caso exista,
        'com dados carrega as informações
        Try
            'Definir Conexão
            conexao.ConnectionString = strConn
            'Criar Comando
            comando = conexao.CreateCommand()
            comando.Cancel()
            conexao.Close()
            comando.Parameters.Clear()
            strSql = "SELECT * From table_participante where id_part=@id ORDER BY nick_part"
            comando.Parameters.AddWithValue("@id", intIDPart)
            comando.CommandText = strSql
            'Abre Conexão com o Banco de Dados
            conexao.Open()
            'execução do comando sql parametrizado
            resultado = comando.ExecuteReader
            ' Only nick, name, gender, phone and cell are loaded. E-mail, birth date, course and
            ' year keep whatever values they had before.
            If resultado.Read Then
                'carrega as informações nas variáveis globais
                strNick = resultado.GetString(2)
                strNome = resultado.GetString(3)
                blnGenero = resultado.GetBoolean(4)
                If resultado.IsDBNull(5) = False Then
                    strTelefone = resultado.GetString(5)
                Else
                    ' An empty phone or cell becomes this text in the field, and it is stored
                    ' as-is if the same object is later inserted.
                    strTelefone = "Não Informado"
                End If
                If resultado.IsDBNull(6) = False Then
                    strCelular = resultado.GetString(6)
                Else
                    strCelular = "Não Informado"
                End If
                'Desligar Sql e Fechar Conexão
                comando.Cancel()
                conexao.Close()
                resultado.Close()
                conexao = Nothing
                comando = Nothing
                resultado = Nothing
                Return True
            Else
                'caso o participante não exista, mensagem de erro que não encontrou o user na base
                comando.Cancel()
                conexao.Close()
                resultado.Close()
                conexao = Nothing
                comando = Nothing
                resultado = Nothing
                MsgBox("Não foi possível acessar os dados do participante.", MsgBoxStyle.Exclamation, "...::: Erro de acesso :::...")
                Return False
            End If
        Catch ex As Exception
            'caso o user não exista, mensagem de erro que não encontrou o user na base
            MsgBox("Erro " + vbNewLine _
                   + ex.ToString(), MsgBoxStyle.Critical, "Erro")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Busca a lista de Sessões que o Participante realizou
    ''' </summary>
    Public Function BuscaSessaoRealizada() As Boolean
        'declara variáveis
        Dim conexao As New OleDbConnection
        Dim comando As OleDbCommand
        Dim resultado As OleDbDataReader
        Try
            'Instancia conexão
            conexao.ConnectionString = strConn
            comando = conexao.CreateCommand()
            comando.Cancel()
            conexao.Close()
            'Parametros
            comando.Parameters.Clear()
            'SQL
            strSql = "SELECT table_cfgsessao.id_cfgsessao, table_cfgsessao.Idpart_cfgsessao, table_dados.data_dados, table_cfgsessao.titulo_cfgsessao FROM (table_cfgsessao INNER JOIN table_dados ON table_cfgsessao.id_cfgsessao = table_dados.idcfgsessao_dados) WHERE (((table_cfgsessao.Idpart_cfgsessao)=@idpart)) ORDER BY table_dados.data_dados;"
            comando.Parameters.AddWithValue("@idpart", intIDPart)
            comando.CommandText = strSql
            'Abre Conexão
            conexao.Open()
            Try
                'Lê dados
                resultado = comando.ExecuteReader
                'Executa
                lstDados.Clear()
                While resultado.Read = True
                    'popula o combo
                    lstDados.Add(resultado(0).ToString, FormatDateTime(resultado.GetDateTime(2), DateFormat.ShortDate) + " - " & resultado(3).ToString)
                End While
            Finally
                'Desativar comando
                comando.Cancel()
                If resultado IsNot Nothing Then resultado.Close()
                conexao.Close()
            End Try
            conexao = Nothing
            comando = Nothing
            resultado = Nothing

            ' True only when at least one session was found; an empty list and a failure both give
            ' False.
            If lstDados.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox("Erro " + vbNewLine _
                + ex.ToString(), MsgBoxStyle.Critical, "Erro")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Busca as Sessões Cadastradas para o Experimentador
    ''' </summary>
    Public Function BuscaSessaoCadastradas() As Boolean
        Dim conexao As New OleDbConnection
        Dim comando As OleDbCommand
        Dim resultado As OleDbDataReader
        Try
            'Instancia conexão
            conexao.ConnectionString = strConn
            comando = conexao.CreateCommand()
            comando.Cancel()
            conexao.Close()
            'Parametros
            comando.Parameters.Clear()
            'SQL
            strSql = "SELECT table_cfgsessao.id_cfgsessao, table_cfgsessao.Idpart_cfgsessao, table_cfgsessao.datacadsessao_cfgsessao, table_cfgsessao.titulo_cfgsessao FROM table_cfgsessao WHERE ((table_cfgsessao.Idpart_cfgsessao)=@idpart) AND (table_cfgsessao.id_cfgsessao NOT IN (SELECT table_dados.idcfgsessao_dados FROM table_dados)) ORDER BY table_cfgsessao.datacadsessao_cfgsessao;"
            comando.Parameters.AddWithValue("@idpart", intIDPart)
            comando.CommandText = strSql
            'Abre Conexão
            conexao.Open()
            'Lê dados
            resultado = comando.ExecuteReader
            'Executa
            lstDadosCad.Clear()
            While resultado.Read = True
                'popula o combo
                lstDadosCad.Add(resultado(0).ToString, FormatDateTime(resultado.GetDateTime(2), DateFormat.ShortDate) + " - " & resultado(3).ToString)
            End While
            'Desativar comando
            comando.Cancel()
            conexao.Close()
            resultado.Close()
            conexao = Nothing
            comando = Nothing
            resultado = Nothing

            If lstDadosCad.Count > 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            MsgBox("Erro " + vbNewLine _
                + ex.ToString(), MsgBoxStyle.Critical, "Erro")
            Return False
        End Try
    End Function
#End Region

End Class
End Namespace
