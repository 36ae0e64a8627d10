Imports System.Data.OleDb
Namespace Dll_Grupo
''' <summary>
''' Creates a new group row for a project: the caller sets IDProjeto, Nome and Descricao, calls
''' CadastraGrupo, then reads ErroCadGrupo, MsgErroCadGrupo and IDGrupo for the outcome.
''' </summary>
Public Class CGrupo
    ''' <summary>
    ''' strSql is overwritten by every query method and holds only the last statement built; strConn
    ''' is set once in the constructor and points at the Access database under the application's
    ''' startup folder.
    ''' </summary>
    Dim strSql, strConn As String
    Dim intIDgrupo, intIDProj As Integer
    Dim strNome, strDescricao As String
    ''' <summary>
    ''' strErro and blnErro describe the last CadastraGrupo call; a successful insert resets the
    ''' message to Nothing and the flag to False.
    ''' </summary>
    Dim strErro As String
    Dim blnErro As Boolean

    Public Sub New()

        strConn = "Data Source=" & Application.StartupPath & "\BDados\DBProgrefv4.mdb; Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=<DB_PASSWORD>"

    End Sub
    ''' <summary>
    ''' After CadastraGrupo this is the new id on success, or the id of the clashing group when the
    ''' name already exists in the project.
    ''' </summary>
    Public ReadOnly Property IDGrupo() As Integer

        Get
            Return intIDgrupo
        End Get
    End Property

    Public ReadOnly Property MsgErroCadGrupo() As String

        Get
            Return strErro
        End Get
    End Property
    Public ReadOnly Property ErroCadGrupo() As Boolean
        Get
            Return blnErro
        End Get
    End Property
    Public Property IDProjeto() As Integer
        Get
            Return intIDProj
        End Get
        Set(ByVal value As Integer)
            intIDProj = value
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
    Public Property Descricao() As String
        Get
            Return strDescricao
        End Get
        Set(ByVal value As String)
            strDescricao = value
        End Set
    End Property

    '-----------------------------------------------------------------------------------------------------------------------------------'

    '--------------------------------------------- Grupo --------------------------------------------'

    Public Sub CadastraGrupo()
        Dim Conn As New OleDb.OleDbConnection
        Try

            ' The duplicate check has to come first, because on a clash ExistCadastro overwrites
            ' intIDgrupo with the existing row's id and the insert is skipped.
            If ExistCadastro() = False Then 'Verifica se já existe um grupo com esse nome no projeto

                Conn.ConnectionString = strConn
                Dim cmd As OleDb.OleDbCommand = Conn.CreateCommand

                'identifica o ID
                strSql = "SELECT MAX(id_grupo) FROM table_grupo"
                ' The next id is the highest id plus one, so with ids 3 and 7 present the new
                ' group gets 8; on an empty table MAX returns NULL, IsDBNull catches it and the id
                ' starts at 1.
                cmd.CommandText = strSql
                Conn.Open()
                Dim Data As OleDb.OleDbDataReader = cmd.ExecuteReader
                If Data.Read And Not Data.IsDBNull(0) Then
                    intIDgrupo = Data.GetInt32(0) + 1
                Else
                    intIDgrupo = 1
                End If
                ' The connection is closed between the two statements and reopened for the insert,
                ' and the same command object is reused after its parameters are cleared.
                cmd.Cancel()
                Conn.Close()
                Data.Close()

                'Cria novo grupo
                cmd.Parameters.Clear()
                ' OleDb binds these placeholders by position, not by name, so the AddWithValue
                ' calls below must stay in the same order as the column list.
                strSql = "INSERT INTO table_grupo([id_grupo], [idproj_grupo], [nick_grupo], [descricao_grupo]) VALUES (@id, @idproj, @nick, @descricao)"

                cmd.Parameters.AddWithValue("@id", intIDgrupo)
                cmd.Parameters.AddWithValue("@idproj", intIDProj)
                cmd.Parameters.AddWithValue("@nick", strNome)
                cmd.Parameters.AddWithValue("@descricao", strDescricao)

                cmd.CommandText = strSql
                Conn.Open()
                cmd.ExecuteNonQuery()
                Conn.Close()

                strErro = Nothing
                blnErro = False

            Else
                ' This branch is also reached when ExistCadastro throws, because it returns True
                ' then, and the exception text it stored is replaced by this duplicate message.
                strErro = "Favor escolher outro nome para o Grupo." & vbNewLine & "Já existe um Grupo com  esse nome no Projeto."
                blnErro = True
            End If

        Catch ex As Exception
            ' On an error the full exception text is both kept for the caller and shown in a
            ' message box.
            blnErro = True
            strErro = ex.ToString
            MsgBox("Erro " + Chr(13) + Chr(10) + ex.ToString, MsgBoxStyle.Critical, "Erro")
        Finally
            ' Closing here covers the paths where an exception leaves the connection open.
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when a group named strNome already exists in project intIDProj. It reads its
    ''' inputs from the fields, so IDProjeto and Nome must be set before the call. On any exception
    ''' it records the error and returns True, so CadastraGrupo refuses the insert.
    ''' </summary>
    Function ExistCadastro() As Boolean
        Try
            Dim connVerifica As New OleDb.OleDbConnection
            connVerifica.ConnectionString = strConn
            Dim cmdVerifica As OleDb.OleDbCommand = connVerifica.CreateCommand
            Dim DataVerifica As OleDb.OleDbDataReader

            '-- select
            strSql = "SELECT * FROM table_grupo WHERE (idproj_grupo = @idProj) and (nick_grupo = @nick)"
            ' The parameter names differ in case from the placeholders, which has no effect
            ' because OleDb matches parameters by order.
            cmdVerifica.Parameters.AddWithValue("@idproj", intIDProj)
            cmdVerifica.Parameters.AddWithValue("@nick", strNome)
            cmdVerifica.CommandText = strSql
            connVerifica.Open()
            DataVerifica = cmdVerifica.ExecuteReader()

            If DataVerifica.Read() Then
                ' Column 0 of SELECT * is read as the group id, which becomes what IDGrupo reports
                ' after the refused insert.
                intIDgrupo = DataVerifica.GetInt32(0)
                strErro = "Favor escolher outro nome para o Grupo." & vbNewLine & "Já existe um Grupo com  esse nome no Projeto."
                cmdVerifica.Cancel()
                connVerifica.Close()
                DataVerifica.Close()
                Return True

            End If
            cmdVerifica.Cancel()
            connVerifica.Close()
            DataVerifica.Close()
            Return False

        Catch ex As Exception
            blnErro = True
            strErro = ex.ToString
            Return True
        End Try
    End Function

End Class

''' <summary>
''' Loads and updates an existing group by id: BuscaGrupoEdit fills Nome and Descricao, the caller
''' changes them, ExisteNomeGrupoEdit checks the proposed name within the group's project, and
''' EditarGrupo writes the values back.
''' </summary>
Public Class CGrupoEdit
    Dim strSql, strConn As String
    Dim intIDgrupo, intIDProj As Integer
    Dim strNome, strDescricao As String
    Dim strErro As String
    Dim blnErro, blnBusca As Boolean

    Public Sub New()

        strConn = "Data Source=" & Application.StartupPath & "\BDados\DBProgrefv4.mdb; Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=<DB_PASSWORD>"

    End Sub
    Public ReadOnly Property IDGrupo() As Integer

        Get
            Return intIDgrupo
        End Get
    End Property

    Public ReadOnly Property MsgErroCadGrupo() As String

        Get
            Return strErro
        End Get
    End Property
    Public ReadOnly Property ErroCadGrupo() As Boolean
        Get
            Return blnErro
        End Get
    End Property

    ''' <summary>
    ''' True only if the last BuscaGrupoEdit read a row; it keeps its earlier value when that call
    ''' throws.
    ''' </summary>
    Public ReadOnly Property GrupoEncontrado() As Boolean

        Get
            Return blnBusca
        End Get
    End Property

    Public Property IDProjeto() As Integer
        Get
            Return intIDProj
        End Get
        Set(ByVal value As Integer)
            intIDProj = value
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
    Public Property Descricao() As String
        Get
            Return strDescricao
        End Get
        Set(ByVal value As String)
            strDescricao = value
        End Set
    End Property

    '--------------------------------------------- Grupo --------------------------------------------'
    'Busca grupo
    Public Sub BuscaGrupoEdit(ByVal intId As Integer)

        Dim ConnGrupo As New OleDb.OleDbConnection
        ConnGrupo.ConnectionString = strConn
        Dim cmdGrupo As OleDb.OleDbCommand = ConnGrupo.CreateCommand

        Try
            strSql = "SELECT * FROM table_grupo WHERE id_grupo= @id"

            cmdGrupo.Parameters.Clear()
            cmdGrupo.Parameters.AddWithValue("@id", intId)
            cmdGrupo.CommandText = strSql
            ConnGrupo.Open()
            Dim DataGrupo As OleDb.OleDbDataReader = cmdGrupo.ExecuteReader

            If DataGrupo.Read Then
                ' Columns 2 and 3 of SELECT * are read as name and description; GetString throws
                ' on a NULL column, which jumps to the Catch without changing blnBusca.
                strNome = DataGrupo.GetString(2)
                strDescricao = DataGrupo.GetString(3)
                blnBusca = True

            Else
                blnBusca = False

            End If

            DataGrupo.Close()
            cmdGrupo.Cancel()
            ConnGrupo.Close()

            ' Setting the locals to Nothing makes the Finally skip its second Close on the normal
            ' path.
            DataGrupo = Nothing
            cmdGrupo = Nothing
            ConnGrupo = Nothing

        Catch ex As Exception
            MsgBox("Erro " + Chr(13) + Chr(10) + ex.ToString, MsgBoxStyle.Critical, "Erro")
        Finally
            If ConnGrupo IsNot Nothing Then ConnGrupo.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when another group in the same project as group intId already uses strNome, so
    ''' Nome must hold the proposed name before the call. Any exception also returns True, so a
    ''' failed check blocks the edit instead of allowing it.
    ''' </summary>
    Public Function ExisteNomeGrupoEdit(ByVal intId As Integer) As Boolean '-- Verifica se já existe um grupo com esse nome

        Dim ConnGrupoValidacao As New OleDb.OleDbConnection
        ConnGrupoValidacao.ConnectionString = strConn
        Dim cmdGrupoValidacao As OleDb.OleDbCommand = ConnGrupoValidacao.CreateCommand

        Try
            ' The subquery finds the project of group intId and id_grupo <> @id leaves the group
            ' itself out: if group 5 in project 2 is named A, renaming it to A gives False, while
            ' a second group in project 2 named A gives True.
            strSql = "SELECT * FROM table_grupo WHERE id_grupo <> @id and nick_grupo = @nome and idproj_grupo = (SELECT idproj_grupo FROM table_grupo WHERE id_grupo = @idgrupo)"

            cmdGrupoValidacao.Parameters.Clear()
            ' The same id is added twice because OleDb binds by position and the statement has two
            ' separate placeholders that both need it.
            cmdGrupoValidacao.Parameters.AddWithValue("@id", intId)
            cmdGrupoValidacao.Parameters.AddWithValue("@nome", strNome)
            cmdGrupoValidacao.Parameters.AddWithValue("@idgrupo", intId)
            cmdGrupoValidacao.CommandText = strSql
            ConnGrupoValidacao.Open()

            Dim DataGrupoValidacao As OleDb.OleDbDataReader = cmdGrupoValidacao.ExecuteReader

            If DataGrupoValidacao.Read Then
                DataGrupoValidacao.Close()
                cmdGrupoValidacao.Cancel()
                ConnGrupoValidacao.Close()

                DataGrupoValidacao = Nothing
                cmdGrupoValidacao = Nothing
                ConnGrupoValidacao = Nothing

                Return True
            End If

            DataGrupoValidacao.Close()
            cmdGrupoValidacao.Cancel()
            ConnGrupoValidacao.Close()

            DataGrupoValidacao = Nothing
            cmdGrupoValidacao = Nothing
            ConnGrupoValidacao = Nothing

            Return False
        Catch ex As Exception
            Return True
        End Try

    End Function

    ''' <summary>
    ''' Writes Nome and Descricao to the row with id intId, with If() turning a Nothing field into
    ''' an empty string. The affected-row count is not read, so the success message appears even
    ''' when no row has that id.
    ''' </summary>
    Public Sub EditarGrupo(ByVal intId As Integer) 'edita o grupo
        Try
            Dim ConnUpdate As New OleDb.OleDbConnection
            ConnUpdate.ConnectionString = strConn
            Dim CommUpdate As OleDb.OleDbCommand = ConnUpdate.CreateCommand

            strSql = "UPDATE table_grupo SET nick_grupo= @nick, " & "descricao_grupo= @descricao WHERE id_grupo= @id"

            CommUpdate.Parameters.AddWithValue("@nick", If(strNome, ""))
            CommUpdate.Parameters.AddWithValue("@descricao", If(strDescricao, ""))
            CommUpdate.Parameters.AddWithValue("@id", intId)

            CommUpdate.CommandText = strSql
            ConnUpdate.Open()
            CommUpdate.ExecuteNonQuery()
            ConnUpdate.Close()
            CommUpdate.Cancel()

            CommUpdate = Nothing
            ConnUpdate = Nothing

            MsgBox("Grupo: " & strNome & vbNewLine & " Alterado com sucesso!", MsgBoxStyle.Information, "Alteração")
        Catch ex As Exception
            MsgBox("Erro " + Chr(13) + Chr(10) + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub

End Class
End Namespace
