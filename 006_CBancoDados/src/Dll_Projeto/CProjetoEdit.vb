Imports System.Data.OleDb
Imports System.Windows.Forms

Namespace Dll_Projeto
''' <summary>
''' Loads one project for editing, checks that its title is not used by another project, and writes
''' the changes back.
''' </summary>
Public Class CProjetoEdit
    Dim strSql, strConn As String
    Dim intIDproj As Integer
    Dim strTituloProj, strDescProj, strAgFin As String
    Dim DtCadProj As Date
    Dim intIDUser As Integer
    Dim blnBusca As Boolean = False

#Region "PROPRIEDADES"
    Public Sub New()
        strConn = "Data Source=" & Application.StartupPath & "\BDados\DBProgrefv4.mdb; Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=<senha_do_banco>"
        ' Nothing on an Integer gives 0. Usuario starts at -1 until a caller sets it.
        intIDproj = Nothing
        strTituloProj = Nothing
        strDescProj = Nothing
        strAgFin = Nothing
        intIDUser = -1
        DtCadProj = System.Convert.ToDateTime("1/1/1900 00:00:00")
    End Sub

    ''' <summary>
    ''' Set by BuscaProjetoEdit. After an exception there, it is False.
    ''' </summary>
    Public Property ProjetoEncontrado() As Boolean
        Get
            Return blnBusca
        End Get
        Set(ByVal value As Boolean)
            blnBusca = value
        End Set
    End Property

    Public Property Usuario() As Integer
        Get
            Return intIDUser
        End Get
        Set(ByVal value As Integer)
            intIDUser = value
        End Set
    End Property

    Public Property TituloProjeto() As String
        Get
            Return strTituloProj
        End Get
        Set(ByVal value As String)
            strTituloProj = value
        End Set
    End Property

    Public Property AgenciaFinanciadora() As String
        Get
            Return strAgFin
        End Get
        Set(ByVal value As String)
            strAgFin = value
        End Set
    End Property

    Public Property Descricao() As String
        Get
            Return strDescProj
        End Get
        Set(ByVal value As String)
            strDescProj = value
        End Set
    End Property

#End Region

#Region "MÉTODOS"
    ''' <summary>
    ''' faz a busca do projeto para edição
    ''' </summary>
    Public Sub BuscaProjetoEdit(ByVal intId As Integer)
        Dim conexao As New OleDbConnection
        conexao.ConnectionString = strConn
        Dim comando As OleDbCommand = conexao.CreateCommand
        Dim resultado As OleDbDataReader
        ' Columns 1 to 4 are read by position as title, funding agency, description and
        ' registration date. A NULL in any of them makes the Get call throw; the error box shows
        ' and ProjetoEncontrado is set to False.
        Try
            'fazer a consulta na base de dados
            strSql = "SELECT * FROM table_projeto WHERE ID_proj= @id"
            'Inserir parâmetros à estrutura SQL criada
            comando.Parameters.Clear()
            comando.Parameters.AddWithValue("@id", intId)
            comando.CommandText = strSql
            'Abrir conexão
            conexao.Open()
            'Obter Dados
            resultado = comando.ExecuteReader
            'ler dados
            If resultado.Read() Then
                'se existir topa os dados nas propriedades
                strTituloProj = resultado.GetString(1)
                strAgFin = resultado.GetString(2)
                strDescProj = resultado.GetString(3)
                DtCadProj = resultado.GetDateTime(4)
                blnBusca = True
            Else
                ' The fields keep the previous project's values when no row matches.
                blnBusca = False
            End If
            'simplesmei, é importante fechar e desalocar todo mundo
            resultado.Close()
            comando.Cancel()
            conexao.Close()
            resultado = Nothing
            comando = Nothing
            conexao = Nothing
        Catch ex As Exception
            blnBusca = False
            conexao.Close()
            MsgBox("Erro " + vbNewLine _
                   + ex.ToString(), MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub

    ''' <summary>
    ''' faz a busca para verificar se o projeto já foi cadastrado
    ''' </summary>
    Public Function ExisteTituloProjEdit(ByVal intId As Integer) As Boolean
        Dim conexao As New OleDbConnection
        conexao.ConnectionString = strConn
        Dim comando As OleDbCommand = conexao.CreateCommand
        Dim resultado As OleDbDataReader
        Try
            'fazer a consulta na base de dados
            strSql = "SELECT * FROM table_projeto WHERE ID_proj <> @id and Titulo_proj = @titulo"
            'Inserir parâmetros à estrutura SQL criada
            comando.Parameters.Clear()
            comando.Parameters.AddWithValue("@id", intId)
            comando.Parameters.AddWithValue("@titulo", strTituloProj)
            comando.CommandText = strSql
            'Abrir conexão
            conexao.Open()
            'Obter Dados
            resultado = comando.ExecuteReader
            'ler dados
            If resultado.Read Then
                'simplesmei, é importante fechar e desalocar todo mundo
                resultado.Close()
                comando.Cancel()
                conexao.Close()
                resultado = Nothing
                comando = Nothing
                conexao = Nothing
                Return True
            Else
                'simplesmei, é importante fechar e desalocar todo mundo
                resultado.Close()
                comando.Cancel()
                conexao.Close()
                resultado = Nothing
                comando = Nothing
                conexao = Nothing
                Return False
            End If
        Catch ex As Exception
            ' An error returns True, so the title is not taken as free.
            conexao.Close()
            Return True
        End Try

    End Function

    ''' <summary>
    ''' Edita o projeto escolhido
    ''' </summary>
    Public Sub EditarProjeto(ByVal intId As Integer)
        Dim conexao As New OleDbConnection
        Dim comando As OleDbCommand
        Try
            conexao.ConnectionString = strConn
            comando = conexao.CreateCommand()
            'Rotina principal
            'Criar Comando 
            strSql = "UPDATE table_projeto SET Titulo_proj= @titulo, AgFin_proj= @agfin, Descricao_proj= @descricao WHERE ID_proj= @id"
            ' Parameters bind by position: title, agency, description, then the id for the WHERE.
            ' The registration date and the user are not changed.
            comando.Parameters.AddWithValue("@titulo", If(strTituloProj, ""))
            comando.Parameters.AddWithValue("@agfin", If(strAgFin, ""))
            comando.Parameters.AddWithValue("@descricao", If(strDescProj, ""))
            comando.Parameters.AddWithValue("@id", intId)
            comando.CommandText = strSql
            'Executar Comando
            conexao.Open()
            comando.ExecuteNonQuery()
            ' The success message shows even if no project has that id, since the affected row
            ' count is not checked.
            conexao.Close()
            comando.Cancel()
            comando = Nothing
            conexao = Nothing
            MsgBox("Projeto: " & strTituloProj & vbNewLine & " Alterado com sucesso!", MsgBoxStyle.Information, "Alteração")
        Catch ex As Exception
            If conexao IsNot Nothing Then conexao.Close()
            MsgBox("Erro " + vbNewLine _
                   + ex.ToString(), MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub

#End Region

End Class
End Namespace
