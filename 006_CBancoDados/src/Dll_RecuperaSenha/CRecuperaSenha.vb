Imports System.Net.Mail

Namespace Dll_RecuperaSenha
    ''' <summary>
    ''' Holds one table_user record in private fields, exposed through properties. It also recovers
    ''' a password by e-mail, inserts users and user/project links, deletes them, and checks whether
    ''' users exist in the .mdb database. Each database method opens and closes its own connection.
    ''' </summary>
    Public Class CRecuperaSenha
        ''' <summary>
        ''' Holds the text of the query being prepared. Every method overwrites it before building
        ''' its command, so after a call it only holds the last statement that ran.
        ''' </summary>
        Private strSql As String
        ''' <summary>
        ''' Points the ACE OLEDB 12.0 provider at DBProgrefv4.mdb in the BDados folder under the
        ''' application's startup path, so the database file has to sit beside the executable.
        ''' </summary>
        Private strConn As String = "Data Source=" & Application.StartupPath & "\BDados\DBProgrefv4.mdb; Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=SENHA_BD;"
        ''' <summary>
        ''' Zero means no user is loaded. RecuperaSenha sets it from the database, CadastroUser sets
        ''' it to the next free ID, and logout resets it.
        ''' </summary>
        Private intIDuser As Integer = 0
        Private intAcessouser As Integer = 0
        Private strNomeUser As String = ""
        Private strUsuario As String
        Private strEmailUser As String = ""
        Private strSenhaUser As String = ""
        Private strTelefoneuser As String
        ''' <summary>
        ''' logout restores this 1/1/1900 value, the same one the field starts with.
        ''' </summary>
        Private DtInscricaouser As DateTime = Convert.ToDateTime("1/1/1900")

        '************************************PROPRIEDADES******************************************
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
        Public Property DtInsc() As DateTime
            Get
                Return DtInscricaouser
            End Get
            Set(ByVal value As DateTime)
                DtInscricaouser = value
            End Set
        End Property
        '*****************************************************************************************************
        'Zera o objeto para novo login
        Public Sub logout()
            Try
                intIDuser = 0
                intAcessouser = 0
                strNomeUser = ""
                strEmailUser = ""
                strSenhaUser = ""
                DtInscricaouser = Convert.ToDateTime("1/1/1900")

                MsgBox("Logout realizado com sucesso! ", MsgBoxStyle.Information, "...::: Logout ::...")
            Catch ex As Exception
                MsgBox("Erro " & vbNewLine & ex.ToString, MsgBoxStyle.Critical, "Erro")
            End Try
        End Sub

        ''' <summary>
        ''' Shows the recovery dialog and continues only when it closes with OK. It looks the user
        ''' up by user name plus either e-mail or phone. On a match it loads the whole row into the
        ''' fields and calls MontaEmail, which reads those fields to send the message.
        ''' </summary>
        Public Sub RecuperaSenha()
            Dim frmSenha As New frmRecuperaSenha
            Dim conn As New OleDb.OleDbConnection
            Try
                If frmSenha.ShowDialog() = DialogResult.OK Then
                    'Recuperando os dados do usuario existente
                    conn.ConnectionString = strConn
                    Dim command As OleDb.OleDbCommand = conn.CreateCommand
                    ' The typed values are stored in the fields before the query runs, so the
                    ' fields hold them even when no row matches.
                    strUsuario = frmSenha.Usuario
                    strTelefoneuser = frmSenha.Telefone
                    strEmailUser = frmSenha.Email

                    ' A row matches when the user name agrees and at least one of e-mail or phone
                    ' agrees. For example, user "ana" with a wrong e-mail but the right phone
                    ' still finds the row.
                    strSql = "Select * From table_user Where usuario_user = @user and (email_user = @email or telefone_user = @telefone)"
                    command.CommandText = strSql
                    ' OleDb binds parameters by position, so they must be added in the same order
                    ' as their placeholders in the query: user, e-mail, phone.
                    command.Parameters.AddWithValue("@user", strUsuario)
                    command.Parameters.AddWithValue("@email", strEmailUser)
                    command.Parameters.AddWithValue("@telefone", strTelefoneuser)
                    conn.Open()
                    Dim readerFormP As OleDb.OleDbDataReader = command.ExecuteReader()
                    ' Only the first matching row is used. Columns are read by ordinal, so this
                    ' block depends on table_user's column order: ID, name, e-mail, phone, user,
                    ' password, inscription date, access level.
                    If readerFormP.Read() Then
                        ' Each value goes through ToString before conversion. A NULL ID or access
                        ' level therefore becomes an empty string, the conversion throws, and the
                        ' Catch shows the error.
                        intIDuser = CInt(readerFormP(0).ToString)
                        strNomeUser = readerFormP(1).ToString
                        ' The e-mail is now replaced by the stored one. A row found through the
                        ' phone with an empty stored e-mail ends at the "no e-mail" message
                        ' instead of sending.
                        strEmailUser = readerFormP(2).ToString
                        strTelefoneuser = readerFormP(3).ToString
                        strUsuario = readerFormP(4).ToString
                        strSenhaUser = readerFormP(5).ToString
                        DtInscricaouser = Convert.ToDateTime(readerFormP(6).ToString)
                        intAcessouser = CInt(readerFormP(7).ToString)
                        conn.Close()
                        ' Setting conn to Nothing after closing it makes the Finally skip its
                        ' Close. On the no-match path the connection stays open until the Finally
                        ' closes it.
                        conn = Nothing

                        If strEmailUser <> "" Then
                            Me.MontaEmail()
                        Else
                            MsgBox("Não há e-mail cadastrado para esse usuário! ", MsgBoxStyle.Critical, "...::: Error - Recuperação de Senha ::...")
                        End If
                    Else
                        MsgBox("Não foi encontrado nenhum USUÁRIO com os dados fornecidos! ", MsgBoxStyle.Critical, "...::: Error - Recuperação de Senha ::...")
                    End If

                    readerFormP.Close()
                End If
                frmSenha = Nothing
            Catch ex As Exception
                MsgBox("Erro " & vbNewLine & ex.ToString, MsgBoxStyle.Critical, "Erro")
            Finally
                If conn IsNot Nothing Then conn.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Sends the loaded name, user name and password as an HTML body to strEmailUser, so
        ''' RecuperaSenha must have filled those fields first. Any failure, such as a malformed
        ''' address or an SMTP error, is caught and shown in a message box rather than passed to the
        ''' caller.
        ''' </summary>
        Private Sub MontaEmail()
            Try
                Dim mensagem As New MailMessage

                mensagem.From = New MailAddress("remetente@mail.example")
                ' The recipient text is parsed as an address here. An invalid one throws, the send
                ' is skipped, and the Catch reports it.
                mensagem.To.Add(strEmailUser)
                mensagem.Priority = MailPriority.High

                'Monta o corpo da mensagem
                Dim strBody As String = "<html> <body><h2> Recuperação de Senha - ProgRefv4 </h2>"

                strBody &= "<p><b>Nome:</b>" & strNomeUser & "</p>"
                strBody &= "<p><b>Usuário:</b>" & strUsuario & "</p>"
                strBody &= "<p><b>Senha:</b>" & strSenhaUser & "</p></body></html> "

                mensagem.Body = strBody
                mensagem.IsBodyHtml = True

                mensagem.Subject = "ProgRefv4-Senha"


                Dim smtp As New SmtpClient

                'Smtp Gmail
                smtp.Credentials = New System.Net.NetworkCredential("remetente@mail.example", "SENHA_SMTP")
                ' SSL is on. Host and port are read from the application settings, so the server
                ' can change without editing this method.
                smtp.EnableSsl = True
                smtp.Host = My.Settings.SmtpHost
                smtp.Port = My.Settings.SmtpPort

                smtp.Send(mensagem)
                MsgBox("Mensagem enviada com sucesso!" & vbNewLine & "Veja em: " & strEmailUser, MsgBoxStyle.Information, "Senha Enviada")
            Catch ex As Exception
                MsgBox("Erro " & vbNewLine & ex.ToString, MsgBoxStyle.Critical, "Erro")
            End Try
        End Sub

        ''' <summary>
        ''' Inserts the current field values as a new table_user row, so callers set the properties
        ''' first. The new ID is one more than the largest existing ID. Errors are shown in a
        ''' message box, and the Finally closes the connection.
        ''' </summary>
        Public Sub CadastroUser()
            Dim conn As New OleDb.OleDbConnection
            Try
                conn.ConnectionString = strConn
                Dim command1 As OleDb.OleDbCommand = conn.CreateCommand

                strSql = "SELECT MAX(ID_user) FROM table_user"

                command1.CommandText = strSql
                conn.Open()
                Dim readerUserAdd As OleDb.OleDbDataReader = command1.ExecuteReader()
                ' MAX returns one row even on an empty table, with NULL as its value, and that
                ' case starts numbering at 1. Otherwise a maximum of 7, for example, gives ID 8.
                If readerUserAdd.Read() = True And Not (readerUserAdd.IsDBNull(0)) Then
                    intIDuser = readerUserAdd.GetInt32(0) + 1
                Else
                    intIDuser = 1
                End If
                command1.Cancel()
                conn.Close()
                readerUserAdd.Close()

                ' The same command object is reused for the insert, so the parameters from the MAX
                ' query are cleared first.
                command1.Parameters.Clear()
                strSql = "INSERT INTO table_user ([ID_user], [nome_user], [email_user], [telefone_user], [usuario_user], [senha_user], [acesso_user]) Values (@id, @NomeUser, @EmailUser, @Telefoneuser, @Usuario, @SenhaUser, @Acessouser)"

                command1.CommandText = strSql
                ' OleDb binding is positional, so the add order has to follow the VALUES list: id,
                ' name, e-mail, phone, user, password, access.
                command1.Parameters.AddWithValue("@id", intIDuser)
                command1.Parameters.AddWithValue("@NomeUser", strNomeUser)
                command1.Parameters.AddWithValue("@EmailUser", strEmailUser)
                command1.Parameters.AddWithValue("@TelefoneUser", strTelefoneuser)
                command1.Parameters.AddWithValue("@strUsuario", strUsuario)
                command1.Parameters.AddWithValue("@SenhaUser", strSenhaUser)
                command1.Parameters.AddWithValue("@AcessoUser", intAcessouser)
                command1.CommandText = strSql
                conn.Open()
                command1.ExecuteNonQuery()
                conn.Close()
            Catch ex As Exception
                MsgBox("Erro " & vbNewLine & ex.ToString, MsgBoxStyle.Critical, "Erro")
            Finally
                conn.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Returns True when at least one row matches all four of name, user name, password and
        ''' access level. The connection is opened before the Try, so a failure to open reaches the
        ''' caller. Once inside the Try, the Finally closes the connection on both returns.
        ''' </summary>
        Public Function BuscaUser(ByVal nome As String, ByVal user As String, ByVal senha As String, ByVal acesso As Integer) As Boolean
            Dim conn As New OleDb.OleDbConnection
            conn.ConnectionString = strConn
            Dim command1 As OleDb.OleDbCommand = conn.CreateCommand

            strSql = "SELECT * FROM table_user WHERE (nome_user = @nome) and (usuario_user = @user) and (senha_user = @senha) and (acesso_user = @acesso)"

            command1.CommandText = strSql
            command1.Parameters.AddWithValue("@Nome", nome)
            command1.Parameters.AddWithValue("@user", user)
            command1.Parameters.AddWithValue("@senha", senha)
            command1.Parameters.AddWithValue("@acesso", acesso)
            conn.Open()
            Try
                Dim readerUserAdd As OleDb.OleDbDataReader = command1.ExecuteReader()
                If readerUserAdd.Read() Then
                    Return True
                Else
                    Return False
                End If
            Finally
                conn.Close()
            End Try
        End Function

        ''' <summary>
        ''' Links user IDUSer to project IDProj in table_userproj. The new row's id follows the same
        ''' MAX plus one rule as CadastroUser, giving 1 on an empty table. Errors go to a message
        ''' box.
        ''' </summary>
        Public Sub CadastraUserProj(ByVal IDProj As Integer, ByVal IDUSer As Integer)
            Try
                Dim intID As Integer
                Dim conn As New OleDb.OleDbConnection
                conn.ConnectionString = strConn
                Dim command1 As OleDb.OleDbCommand = conn.CreateCommand

                strSql = "SELECT MAX(id) FROM table_userproj"

                command1.CommandText = strSql
                conn.Open()
                Dim readerUserAdd As OleDb.OleDbDataReader = command1.ExecuteReader()
                If readerUserAdd.Read() = True And Not (readerUserAdd.IsDBNull(0)) Then
                    intID = readerUserAdd.GetInt32(0) + 1
                Else
                    intID = 1
                End If
                command1.Cancel()
                conn.Close()
                readerUserAdd.Close()

                command1.Parameters.Clear()
                strSql = "INSERT INTO table_userproj ([id], [IDuser_userProj], [Idproj_userproj]) Values (@id, @iduser, @idproj)"

                command1.CommandText = strSql
                ' Added in VALUES order: row id, then user, then project.
                command1.Parameters.AddWithValue("@id", intID)
                command1.Parameters.AddWithValue("@idser", IDUSer)
                command1.Parameters.AddWithValue("@idproj", IDProj)
                command1.CommandText = strSql
                conn.Open()
                command1.ExecuteNonQuery()
                conn.Close()
            Catch ex As Exception
                MsgBox("Erro " & vbNewLine & ex.ToString, MsgBoxStyle.Critical, "Erro")
            End Try
        End Sub
        ''' <summary>
        ''' A negative IDProj removes every project link of the user; otherwise only the link to
        ''' that one project is removed. For example, (-1, 5) clears all links of user 5, while (3,
        ''' 5) removes only user 5's link to project 3.
        ''' </summary>
        Public Sub DeletaUserProj(ByVal IDProj As Integer, ByVal IDUSer As Integer)
            Try
                Dim conn As New OleDb.OleDbConnection
                conn.ConnectionString = strConn
                Dim command1 As OleDb.OleDbCommand = conn.CreateCommand

                command1.Parameters.Clear()
                ' The user parameter is added first in both branches because it is the first
                ' placeholder in either query. The project parameter is only needed by the second
                ' query.
                command1.Parameters.AddWithValue("@idser", IDUSer)
                If IDProj < 0 Then
                    strSql = "DELETE * FROM table_userproj WHERE (IDuser_userproj = @iduser)"
                Else
                    strSql = "DELETE * FROM table_userproj WHERE (IDuser_userproj = @iduser) and (Idproj_userproj = @idproj)"
                    command1.Parameters.AddWithValue("@idproj", IDProj)
                End If
                command1.CommandText = strSql

                conn.Open()
                command1.ExecuteNonQuery()
                conn.Close()

            Catch ex As Exception
                MsgBox("Erro ao DELETAR USER - Projeto " & vbNewLine & ex.ToString, MsgBoxStyle.Critical, "Erro")
            End Try
        End Sub
        ''' <summary>
        ''' Deletes the user row first and its project links afterwards. If the first delete throws,
        ''' the links stay in place and this method's message box shows the error.
        ''' </summary>
        Public Sub DeletaUser(ByVal IDUSer As Integer)
            'deleta o usuario e todos os seus respectivos projetos
            Try
                Dim conn As New OleDb.OleDbConnection
                conn.ConnectionString = strConn
                Dim command1 As OleDb.OleDbCommand = conn.CreateCommand

                strSql = "DELETE * FROM table_user WHERE (ID_user = @iduser)"

                command1.CommandText = strSql
                command1.Parameters.Clear()
                command1.Parameters.AddWithValue("@idser", IDUSer)
                command1.CommandText = strSql

                conn.Open()
                command1.ExecuteNonQuery()
                conn.Close()
                ' Uses DeletaUserProj's negative-project rule to remove all links. Errors there
                ' are reported by that method's own handler, not this one.
                Me.DeletaUserProj(-1, IDUSer)
            Catch ex As Exception
                MsgBox("Erro ao DELETAR Usuario: " & vbNewLine & ex.ToString, MsgBoxStyle.Critical, "Erro")
            End Try
        End Sub
        ''' <summary>
        ''' Returns True if table_user holds any row at all, whatever its access level. There is no
        ''' Try, so a database error reaches the caller.
        ''' </summary>
        Public Function BuscaAdm() As Boolean
            Dim conn As New OleDb.OleDbConnection
            conn.ConnectionString = strConn
            Dim command1 As OleDb.OleDbCommand = conn.CreateCommand

            strSql = "SELECT * FROM table_user"

            command1.CommandText = strSql
            conn.Open()
            Dim readerUserAdd As OleDb.OleDbDataReader = command1.ExecuteReader()
            If readerUserAdd.Read() Then
                command1.Cancel()
                readerUserAdd.Close()
                conn.Close()
                Return True
            Else
                command1.Cancel()
                readerUserAdd.Close()
                conn.Close()
                Return False
            End If
        End Function

    End Class
End Namespace
