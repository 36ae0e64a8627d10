Namespace Dll_User
''' <summary>
''' Holds one user's data and reads or writes table_user and table_userproj; login fills the fields
''' from the row matching the entered credentials, logout clears them, and the edit and insert
''' methods write the current field values back.
''' </summary>
Public Class CUser
    ''' <summary>
    ''' strSql is overwritten by each method and holds only the last statement built.
    ''' </summary>
    Dim strSql, strConn As String
    ''' <summary>
    ''' intIDuser stays 0 until login or CadastroUser sets it; logout and a failed CadastroUser both
    ''' put it back to 0.
    ''' </summary>
    Dim intIDuser As Integer = 0
    Dim strNomeUser, strUsuario, strEmailUser, strSenhaUser As String
    Dim DtInscricaouser, DtAcesso As Date
    Dim strTelefoneuser As String
    Dim intAcessouser As Integer = 0

    Public Sub New()
        strConn = "Data Source=" & Application.StartupPath & "\BDados\DBProgrefv4.mdb; Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=<DB_PASSWORD>;"
        strNomeUser = ""
        strEmailUser = ""
        strSenhaUser = ""
        ' 1/1/1900 serves as the empty registration date; with day and month both 1 the parse
        ' gives the same date whatever the culture's day/month order.
        DtInscricaouser = Convert.ToDateTime("1/1/1900")

    End Sub

    Public ReadOnly Property IDNum() As Integer
        Get
            Return intIDuser
        End Get
    End Property

    Public Property PermissaoAcesso() As Integer
        Get
            Return intAcessouser
        End Get
        Set(ByVal value As Integer)
            intAcessouser = value
        End Set
    End Property

    Public Property Nome() As String
        Get
            Return strNomeUser
        End Get
        Set(ByVal value As String)
            strNomeUser = value
        End Set
    End Property
    Public Property Telefone() As String
        Get
            Return strTelefoneuser
        End Get
        Set(ByVal value As String)
            strTelefoneuser = value
        End Set
    End Property
    Public Property Email() As String
        Get
            Return strEmailUser
        End Get
        Set(ByVal value As String)
            strEmailUser = value
        End Set
    End Property
    Public Property Senha() As String
        Get
            Return strSenhaUser
        End Get
        Set(ByVal value As String)
            strSenhaUser = value
        End Set
    End Property
    Public Property Usuario() As String
        Get
            Return strUsuario
        End Get
        Set(ByVal value As String)
            strUsuario = value
        End Set
    End Property
    Public Property DtInsc() As Date
        Get
            Return DtInscricaouser
        End Get
        Set(ByVal value As Date)
            DtInscricaouser = value
        End Set
    End Property

    ''' <summary>
    ''' Puts the fields back to the same empty values the constructor sets, and also clears Usuario
    ''' and Telefone, which the constructor leaves as Nothing.
    ''' </summary>
    Sub logout()
        Try
            intIDuser = 0
            intAcessouser = 0
            strNomeUser = ""
            strEmailUser = ""
            strSenhaUser = ""
            strUsuario = ""
            strTelefoneuser = ""
            DtInscricaouser = Convert.ToDateTime("1/1/1900")
            Microsoft.VisualBasic.MsgBox("Logout realizado com sucesso! ", MsgBoxStyle.Information, "...::: Logout ::...")
        Catch ex As Exception
            Microsoft.VisualBasic.MsgBox("Erro " + Chr(13) + Chr(10) + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub

    '-----------------------------------------------------------------------------------------------------------------'
    'Função para login de usuário
    Sub login()
        Dim strNome, strSenha As String
        Dim frm As New frmLogin
        Dim Conn As New OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim Dr As OleDb.OleDbDataReader = Nothing
        ' The query runs only when the login dialog returns OK and reports no error; on Cancel no
        ' field changes. And evaluates both sides here, which works because LoginError is read
        ' after the dialog has closed.
        If frm.ShowDialog = DialogResult.OK And frm.LoginError = False Then
            strSenha = frm.strSenhafrm
            strNome = frm.strUserfrm

            Conn.ConnectionString = strConn
            cmd = Conn.CreateCommand

            'select
            strSql = "Select * From table_user Where [usuario_user]= @user and [senha_user]= @senha "
            ' The database compares user and password in the WHERE clause; parameters bind in the
            ' order added, user first and then password.
            cmd.CommandText = strSql
            cmd.Parameters.AddWithValue("@user", strNome)
            cmd.Parameters.AddWithValue("@senha", strSenha)
            Try
                Conn.Open()

                Dr = cmd.ExecuteReader()
                If Dr.Read Then
                    'varre até encontrar os dados.
                    intIDuser = Dr(0).ToString  'id
                    strNomeUser = Dr(1).ToString    'nome
                    strEmailUser = Dr(2).ToString   'email
                    strTelefoneuser = Dr(3).ToString   'telefone
                    strUsuario = Dr(4).ToString 'usuário
                    strSenhaUser = Dr(5).ToString   'senha
                    ' The date goes through ToString and Convert.ToDateTime, both using the
                    ' current culture, so the round trip keeps the value.
                    DtInscricaouser = Convert.ToDateTime(Dr(6).ToString)    'data de inscrição
                    intAcessouser = Dr(7).ToString  'grupo user

                    ' The same connection is closed here and then reopened to record the login in
                    ' table_login.
                    Conn.Close()

                    Dim cmdData As OleDb.OleDbCommand = Conn.CreateCommand
                    strSql = "INSERT INTO table_login([iduser_login], [data_login]) VALUES (@iduser, @data);"
                    cmdData.CommandText = strSql
                    cmdData.Parameters.AddWithValue("@iduser", intIDuser)
                    ' The timestamp is sent as text in a fixed year-first, 24-hour format that
                    ' does not depend on the current culture.
                    cmdData.Parameters.AddWithValue("@data", Date.Now.ToString("yyyy-MM-dd HH:mm:ss"))   'formatação para insert no banco de dados.

                    Conn.Open()
                    Dim dbCount As Integer = cmdData.ExecuteNonQuery()  'Executa consulta
                    If dbCount < 1 Then
                        MessageBox.Show("Ocorreu um erro ao cadastrar o registro de login do usuário.")
                    End If
                    Conn.Close()

                    ' Setting Conn to Nothing makes the Finally skip its Close on this path.
                    Conn = Nothing
                    cmdData = Nothing

                Else
                    ' A failed match only resets the access level; the other fields keep whatever
                    ' they held before.
                    intAcessouser = 0
                    Microsoft.VisualBasic.MsgBox("Senha ou Usuário não confere! ", MsgBoxStyle.Critical, "...::: Error Login ::...")

                End If

                Dr.Close()
            Catch ex As Exception
                Microsoft.VisualBasic.MsgBox("Erro " + Chr(13) + Chr(10) + ex.ToString, MsgBoxStyle.Critical, "Erro")
            Finally
                If Dr IsNot Nothing Then Dr.Close()
                If Conn IsNot Nothing Then Conn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes the current name, email, phone, user, password and access level to the row with id
    ''' intId, leaving the registration date untouched; Nothing strings are sent as empty strings.
    ''' </summary>
    Sub EditaUser(ByVal intId As Integer)
        Try
            Dim ConnUpdate As New OleDb.OleDbConnection
            ConnUpdate.ConnectionString = strConn
            Dim CommUpdate As OleDb.OleDbCommand

            CommUpdate = ConnUpdate.CreateCommand
            CommUpdate.Parameters.Clear()

            strSql = "UPDATE table_user SET Nome_user= @nome, email_user= @email, telefone_user= @telefone, "
                strSql += " usuario_user= @usuario, Senha_user=@senha, acesso_user= @acesso"
                strSql += " WHERE ID_user = @id"

            ' Parameters are added in the same order as the placeholders because OleDb binds them
            ' by position.
            CommUpdate.Parameters.AddWithValue("@nome", If(strNomeUser, ""))
            CommUpdate.Parameters.AddWithValue("@email", If(strEmailUser, ""))
            CommUpdate.Parameters.AddWithValue("@telefone", If(strTelefoneuser, ""))
            CommUpdate.Parameters.AddWithValue("@usuario", If(strUsuario, ""))
            CommUpdate.Parameters.AddWithValue("@senha", If(strSenhaUser, ""))
            CommUpdate.Parameters.AddWithValue("@acesso", intAcessouser)
            CommUpdate.Parameters.AddWithValue("@id", intId)

            CommUpdate.CommandText = strSql
            ConnUpdate.Open()
            CommUpdate.ExecuteNonQuery()
            CommUpdate.Cancel()
            ConnUpdate.Close()
            CommUpdate = Nothing
            ConnUpdate = Nothing

            Microsoft.VisualBasic.MsgBox("Registro Alterado com Sucesso !", MsgBoxStyle.Information, "Alteração dos dados do Usuário")
        Catch ex As Exception
            Microsoft.VisualBasic.MsgBox("Erro " + Chr(13) + Chr(10) + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub
    ''' <summary>
    ''' Changes only the stored password for intId; the object's Senha field keeps its old value.
    ''' </summary>
    Sub EditaSenhaUser(ByVal intId As Integer, ByVal NewSenha As String)
        Try
            Dim ConnUpdate As New OleDb.OleDbConnection
            ConnUpdate.ConnectionString = strConn
            Dim CommUpdate As OleDb.OleDbCommand

            CommUpdate = ConnUpdate.CreateCommand
            CommUpdate.Parameters.Clear()

            strSql = "UPDATE table_user SET Senha_user=@senha WHERE ID_user = @id"

            CommUpdate.Parameters.AddWithValue("@senha", If(NewSenha, ""))
            CommUpdate.Parameters.AddWithValue("@id", intId)

            CommUpdate.CommandText = strSql
            ConnUpdate.Open()
            CommUpdate.ExecuteNonQuery()
            CommUpdate.Cancel()
            ConnUpdate.Close()
            CommUpdate = Nothing
            ConnUpdate = Nothing

            Microsoft.VisualBasic.MsgBox("Senha Alterada com Sucesso !", MsgBoxStyle.Information, "Alteração de senha do Usuário")
        Catch ex As Exception
            Microsoft.VisualBasic.MsgBox("Erro " + Chr(13) + Chr(10) + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a new user from the current fields and leaves the new id in IDNum; on any error
    ''' IDNum is set back to 0, so callers can check it for success.
    ''' </summary>
    Sub CadastroUser()

        Try

            'identifica o ID
            Dim Conn As New OleDb.OleDbConnection
            Conn.ConnectionString = strConn
            Dim cmd As OleDb.OleDbCommand = Conn.CreateCommand

            ' The next id is the highest ID_user plus one, for example 41 when the highest is 40;
            ' an empty table gives NULL and the id 1.
            strSql = "SELECT MAX(ID_user) FROM table_user"
            cmd.CommandText = strSql
            Conn.Open()
            Dim Data As OleDb.OleDbDataReader = cmd.ExecuteReader
            If Data.Read And Not Data.IsDBNull(0) Then
                intIDuser = Data.GetInt32(0) + 1
            Else
                intIDuser = 1
            End If
            cmd.Cancel()
            Conn.Close()
            Data.Close()

            'grava os dados
            cmd.Parameters.Clear()
            ' The registration date column is not in this list. Some parameter names below differ
            ' from the placeholders, but OleDb binds by position, so only the order of the calls
            ' counts.
            strSql = "INSERT INTO table_user ([ID_user], [nome_user], [email_user], [telefone_user], [usuario_user], [senha_user], [acesso_user]) Values (@id, @NomeUser, @EmailUser, @Telefoneuser, @Usuario, @SenhaUser, @Acessouser)"
            cmd.CommandText = strSql
            cmd.Parameters.AddWithValue("@id", intIDuser)
            cmd.Parameters.AddWithValue("@NomeUser", strNomeUser)
            cmd.Parameters.AddWithValue("@EmailUser", strEmailUser)
            cmd.Parameters.AddWithValue("@TelefoneUser", strTelefoneuser)
            cmd.Parameters.AddWithValue("@strUsuario", strUsuario)
            cmd.Parameters.AddWithValue("@SenhaUser", strSenhaUser)
            cmd.Parameters.AddWithValue("@AcessoUser", intAcessouser)
            cmd.CommandText = strSql
            Conn.Open()
            cmd.ExecuteNonQuery()
            Conn.Close()

        Catch ex As Exception
            intIDuser = 0
            Microsoft.VisualBasic.MsgBox("Erro " + Chr(13) + Chr(10) + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when at least one row matches all four values; argument strings with no
    ''' wildcard characters make LIKE act as an equality test. With no Try block, errors from Open
    ''' or ExecuteReader reach the caller.
    ''' </summary>
    Function BuscaUser(ByVal nome As String, ByVal user As String, ByVal senha As String, ByVal acesso As Integer) As Boolean
        Dim ConnBuscaUSer As New OleDb.OleDbConnection
        ConnBuscaUSer.ConnectionString = strConn
        Dim cmdBuscaUser As OleDb.OleDbCommand = ConnBuscaUSer.CreateCommand
        Dim DataUser As OleDb.OleDbDataReader

        strSql = "SELECT * FROM table_user WHERE (nome_user like @nome) and (usuario_user like @user) and (senha_user like @senha) and (acesso_user = @acesso)"
        cmdBuscaUser.CommandText = strSql
        cmdBuscaUser.Parameters.AddWithValue("@Nome", nome)
        cmdBuscaUser.Parameters.AddWithValue("@user", user)
        cmdBuscaUser.Parameters.AddWithValue("@senha", senha)
        cmdBuscaUser.Parameters.AddWithValue("@acesso", acesso)

        ConnBuscaUSer.Open()
        DataUser = cmdBuscaUser.ExecuteReader

        If DataUser.Read Then

            DataUser.Close()
            ConnBuscaUSer.Close()

            Return True
        Else
            DataUser.Close()
            ConnBuscaUSer.Close()
            Return False
        End If

    End Function

    ''' <summary>
    ''' Links a user to a project under a new link id computed as the highest id plus one, or 1 on
    ''' an empty table; parameters go in as id, user and project to match the column list.
    ''' </summary>
    Sub CadastraUserProj(ByVal IDProj As Integer, ByVal IDUSer As Integer)

        Try

            Dim intId As Integer

            'identifica o ID
            Dim Conn As New OleDb.OleDbConnection
            Conn.ConnectionString = strConn
            Dim cmd As OleDb.OleDbCommand = Conn.CreateCommand

            strSql = "SELECT MAX(id) FROM table_userproj"
            cmd.CommandText = strSql
            Conn.Open()
            Dim Data As OleDb.OleDbDataReader = cmd.ExecuteReader
            If Data.Read And Not Data.IsDBNull(0) Then
                intId = Data.GetInt32(0) + 1
            Else
                intId = 1
            End If
            cmd.Cancel()
            Conn.Close()
            Data.Close()

            'grava os dados
            cmd.Parameters.Clear()
            strSql = "INSERT INTO table_userproj ([id], [IDuser_userProj], [Idproj_userproj]) Values (@id, @iduser, @idproj)"
            cmd.CommandText = strSql
            cmd.Parameters.AddWithValue("@id", intId)
            cmd.Parameters.AddWithValue("@idser", IDUSer)
            cmd.Parameters.AddWithValue("@idproj", IDProj)
            cmd.CommandText = strSql
            Conn.Open()
            cmd.ExecuteNonQuery()
            Conn.Close()

        Catch ex As Exception
            Microsoft.VisualBasic.MsgBox("Erro " + Chr(13) + Chr(10) + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub

    ''' <summary>
    ''' Removes user-project links for IDUSer: a negative IDProj removes every link of that user,
    ''' any other value only the link to that project, so DeletaUserProj(-1, 12) clears all links of
    ''' user 12.
    ''' </summary>
    Sub DeletaUserProj(ByVal IDProj As Integer, ByVal IDUSer As Integer)

        Try
            Dim ConnDeleteNota As New OleDb.OleDbConnection
            ConnDeleteNota.ConnectionString = strConn
            Dim CommDeleteNota As OleDb.OleDbCommand = ConnDeleteNota.CreateCommand
            CommDeleteNota.Parameters.Clear()

            ' The user id is added before the statement is chosen because it is the first
            ' placeholder in both forms; the project id is added only when the second form needs
            ' it.
            CommDeleteNota.Parameters.AddWithValue("@idser", IDUSer)
            If IDProj < 0 Then
                strSql = "DELETE * FROM table_userproj WHERE (IDuser_userproj = @iduser)"
            Else
                strSql = "DELETE * FROM table_userproj WHERE (IDuser_userproj = @iduser) and (Idproj_userproj = @idproj)"
                CommDeleteNota.Parameters.AddWithValue("@idproj", IDProj)
            End If
            CommDeleteNota.CommandText = strSql

            ConnDeleteNota.Open()
            CommDeleteNota.ExecuteNonQuery()
            ConnDeleteNota.Close()

        Catch ex As Exception
            Microsoft.VisualBasic.MsgBox("Erro ao DELETAR USER - Projeto " + Chr(13) + Chr(10) + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the user row first and then all of that user's project links; if the first delete
    ''' throws, the Catch skips the second call and the links stay.
    ''' </summary>
    Sub DeletaUser(ByVal IDUSer As Integer)
        Try
            Dim ConnUser As New OleDb.OleDbConnection
            ConnUser.ConnectionString = strConn
            Dim commUser As OleDb.OleDbCommand = ConnUser.CreateCommand

            strSql = "DELETE * FROM table_user WHERE (ID_user = @iduser)"
            commUser.CommandText = strSql

            commUser.Parameters.Clear()
            commUser.Parameters.AddWithValue("@idser", IDUSer)
            commUser.CommandText = strSql
            ConnUser.Open()
            commUser.ExecuteNonQuery()
            ConnUser.Close()

            ' DeletaUserProj catches its own errors, so a failure there shows its own message and
            ' does not reach the Catch below.
            DeletaUserProj(-1, IDUSer)

        Catch ex As Exception
            Microsoft.VisualBasic.MsgBox("Erro ao DELETAR Usuario: " + Chr(13) + Chr(10) + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when table_user holds at least one row of any kind, with no column checked.
    ''' Like BuscaUser it has no Try block, so connection errors reach the caller.
    ''' </summary>
    Function BuscaAdm() As Boolean
        Dim ConnBuscaUSer As New OleDb.OleDbConnection
        ConnBuscaUSer.ConnectionString = strConn
        Dim cmdBuscaUser As OleDb.OleDbCommand = ConnBuscaUSer.CreateCommand
        Dim DataUser As OleDb.OleDbDataReader

        strSql = "SELECT * FROM table_user"
        cmdBuscaUser.CommandText = strSql

        ConnBuscaUSer.Open()
        DataUser = cmdBuscaUser.ExecuteReader

        If DataUser.Read Then

            cmdBuscaUser.Cancel()
            DataUser.Close()
            ConnBuscaUSer.Close()

            Return True
        Else
            cmdBuscaUser.Cancel()
            DataUser.Close()
            ConnBuscaUSer.Close()
            Return False
        End If

    End Function

End Class
End Namespace
