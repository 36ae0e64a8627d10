Public Class frmLogin

    Public strUserfrm As String
    Public strSenhafrm As String
    Private blnError As Boolean

    ''' <summary>
    ''' Propriedade para checar se ocorreu um erro validando usuário e senha.
    ''' </summary>
    ''' <value>
    ''' True se ocorreu erro e False se não ocorreu
    ''' </value>
    ''' <returns>
    ''' True se ocorreu erro e False se não ocorreu
    ''' </returns>
    ''' <remarks></remarks>
    Public Property LoginError() As Boolean
        Get
            Return blnError
        End Get
        Set(ByVal value As Boolean)
            blnError = value
        End Set
    End Property

    Private Sub btnLogin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLogin.Click
        'Validando os campos antes de executal o login
        If (Me.txtUser.Text.Trim() = "") And (txtSenha.Text.Trim() = "") Then
            MessageBox.Show("Informe o Usuário e a Senha!", "Usuário e Senha", _
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.txtUser.Focus()
            blnError = True
        ElseIf (Me.txtSenha.Text.Trim() = "") Then
            MessageBox.Show("Informe a sua senha !", "Senha", _
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtSenha.Focus()
            blnError = True
        ElseIf (Me.txtUser.Text.Trim = "") Then
            MessageBox.Show("Informe o Usuário!", "Usuário", _
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.txtUser.Focus()
            blnError = True
        End If

        ' This test is separate from the checks above. User name and password are kept as typed,
        ' spaces included. LoginError goes back to False only here.
        If (Me.txtSenha.Text.Trim <> "") And (Me.txtUser.Text.Trim <> "") Then
            strSenhafrm = Me.txtSenha.Text
            strUserfrm = Me.txtUser.Text
            blnError = False
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        'Fechando o formulário
        Me.Close()
    End Sub

    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'Foco no textbox do Usuário para iniciar imediatamente essa janela
        txtUser.Focus()
    End Sub

    Private Sub txtSenha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSenha.KeyPress
        'Tratamento do enter para acionar o login quando estiver digitando a senha.
        If e.KeyChar = Chr(13) Then
            ' Enter in the password box runs the same validation as the Login button.
            Me.btnLogin.PerformClick()
        End If
    End Sub
End Class
