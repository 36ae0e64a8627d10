''' <summary>
''' Registers a new user or edits an existing one; the mode depends on whether IDEditUser is
''' positive. For an edit the caller fills the fields before showing, and Load only changes the
''' labels. The save button validates with VerificaDados and maps the radio choice to access level 1
''' or 3. It then either calls EditaUser and closes, or calls CadastroUser and looks the user up
''' again to confirm, clearing the form on success. Any exception raised during the save is shown in
''' a message box.
''' </summary>
Public Class frmCadUser
    Private strErro As String
    ''' <summary>
    ''' ID of the user being edited; zero or a negative value means a new user.
    ''' </summary>
    Private intIDEditUser As Integer

    Public Sub New()
        InitializeComponent()
        ' Zero: cadastro de novo usuário. frmInfoUser passa o ID (e preenche os campos) para editar.
        intIDEditUser = 0
    End Sub

    Public Property IDEditUser() As Integer
        Get
            Return intIDEditUser
        End Get
        Set(ByVal value As Integer)
            intIDEditUser = value
        End Set
    End Property

    Private Sub ResetForm()
        txtNome.Clear()
        txtTelefone.Clear()
        txtEmail.Clear()
        txtUsuario.Clear()
        txtSenha.Clear()
        txtSenha2.Clear()
        ' Defaults the access level to Experimentador, so a cleared form always has one level
        ' chosen.
        rbtnExperimentador.Checked = True
        strErro = Nothing
    End Sub

    ''' <summary>
    ''' Collects every message at once. The mismatch check runs only when Senha is filled, so an
    ''' empty Senha reports just the missing value.
    ''' </summary>
    Private Function VerificaDados() As Boolean
        strErro = Nothing

        If txtNome.Text = "" Then
            strErro &= "Digite um valor no campo Nome" & vbCrLf
        End If
        If txtUsuario.Text = "" Then
            strErro &= "Digite um valor no campo Usuário" & vbCrLf
        End If
        ' CUser.EditaUser também grava a senha, por isso ela é pedida ao editar.
        If txtSenha.Text = "" Then
            strErro &= "Digite um valor no campo Senha" & vbCrLf
        ElseIf txtSenha.Text <> txtSenha2.Text Then
            strErro &= "A confirmação não confere com a Senha" & vbCrLf
        End If

        If strErro = Nothing Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub btnCadUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCadUser.Click
        If VerificaDados() Then
            Try
                Dim objUser As New Dll_User.CUser

                objUser.Nome = txtNome.Text
                objUser.Telefone = txtTelefone.Text
                objUser.Email = txtEmail.Text
                objUser.Usuario = txtUsuario.Text
                objUser.Senha = txtSenha.Text
                ' Anything other than rbtnAdmin being checked gives level 3.
                If rbtnAdmin.Checked Then
                    objUser.PermissaoAcesso = 1         'Administrador
                Else
                    objUser.PermissaoAcesso = 3         'Experimentador
                End If

                If intIDEditUser > 0 Then
                    ' EditaUser mostra a mensagem de sucesso ou de erro.
                    objUser.EditaUser(intIDEditUser)
                    objUser = Nothing
                    Me.Close()
                Else
                    objUser.CadastroUser()
                    ' CadastroUser só avisa os erros: o cadastro é confirmado buscando o usuário.
                    If objUser.BuscaUser(txtNome.Text, txtUsuario.Text, txtSenha.Text, objUser.PermissaoAcesso) Then
                        MsgBox("Cadastro realizado com sucesso!")
                        ResetForm()
                    End If
                    objUser = Nothing
                End If
            Catch ex As Exception
                ' ex.ToString shows the exception type, message and stack trace.
                MsgBox("Erro " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
            End Try
        Else
            MsgBox(strErro)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnResetForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetForm.Click
        ResetForm()
    End Sub

    Private Sub frmCadUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Os campos de uma edição já chegam preenchidos por frmInfoUser; aqui só muda o texto.
        If intIDEditUser > 0 Then
            Me.Text = "...::: Editar Usuário :::..."
            btnCadUser.Text = "Alterar Dados"
            lblinfocaduser.Text = "Alterar dados do Usuário"
        Else
            Me.Text = "...::: Cadastrar Novo Usuário :::..."
            btnCadUser.Text = "Cadastrar"
            lblinfocaduser.Text = "Cadastrar Novo Usuário"
        End If
    End Sub
End Class
