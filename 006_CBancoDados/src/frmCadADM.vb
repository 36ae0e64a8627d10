''' <summary>
''' Collects the administrator's details and validates them, then saves them through Dll_User.CUser
''' as a user with access permission 1. The result of BuscaAdm is stored in CadastroAdm.
''' VerificaDados must pass before anything is saved, and its messages collect in strErro, which
''' btnCadAdm_Click shows. Cancel closes the form with CadastroAdm left False.
''' </summary>
Public Class frmCadADM
    Private strErro As String
    Private blnCadastroAdm As Boolean

    ''' <summary>
    ''' True depois que o Administrador foi gravado; Cancelar deixa False (frmPrincipal fecha).
    ''' </summary>
    Public ReadOnly Property CadastroAdm() As Boolean
        Get
            Return blnCadastroAdm
        End Get
    End Property

    ''' <summary>
    ''' Runs every check instead of stopping at the first, so strErro lists all the problems, one
    ''' per line. The confirmation is compared only when a password was typed.
    ''' </summary>
    Private Function VerificaDados() As Boolean
        strErro = Nothing

        If txtNome.Text = "" Then
            strErro &= "Digite um valor no campo Nome" & vbCrLf
        End If
        If txtUsuario.Text = "" Then
            strErro &= "Digite um valor no campo Usuário" & vbCrLf
        End If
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

    Private Sub btnCadAdm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCadAdm.Click
        If VerificaDados() Then
            Try
                Dim objUser As New Dll_User.CUser

                objUser.Nome = txtNome.Text
                objUser.Telefone = txtTelefone.Text
                objUser.Email = txtEmail.Text
                objUser.Usuario = txtUsuario.Text
                objUser.Senha = txtSenha.Text
                objUser.PermissaoAcesso = 1             'Administrador
                objUser.CadastroUser()

                ' CadastroUser só avisa os erros: o cadastro vale quando o banco já tem usuário.
                blnCadastroAdm = objUser.BuscaAdm()
                objUser = Nothing
                ' When BuscaAdm returns False, the form stays open with no message so the user can
                ' try again, and CadastroAdm stays False.
                If blnCadastroAdm Then
                    MsgBox("Administrador cadastrado com sucesso!")
                    Me.Close()
                End If
            Catch ex As Exception
                MsgBox("Erro " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
            End Try
        Else
            MsgBox(strErro)
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
