''' <summary>
''' Form for changing a password. The caller must set IDUser and pwatual first, because the typed
''' current password is compared with pwatual and the new one is saved for IDUser through
''' Dll_User.CUser.EditaSenhaUser. After a successful save, pwatual holds the new password, so the
''' caller can read it back once the form closes.
''' </summary>
Public Class frmMudaSenha

    Private intIdUser As Integer
    Private strSenhaAtual As String

    Public Property IDUser() As Integer
        Get
            Return intIdUser
        End Get
        Set(ByVal value As Integer)
            intIdUser = value
        End Set
    End Property

    Public Property pwatual() As String
        Get
            Return strSenhaAtual
        End Get
        Set(ByVal value As String)
            strSenhaAtual = value
        End Set
    End Property

    Private Sub btnAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterar.Click
        ' All three boxes must be non-empty before any comparison; an empty field only shows a
        ' message.
        If txtSenhaAtual.Text <> "" And txtSenhaNova1.Text <> "" And txtSenhaNova2.Text <> "" Then

            'Se a senha que esta no banco for igual a digitada
            If txtSenhaAtual.Text = strSenhaAtual Then

                'Se estiver igual a nova senha
                If txtSenhaNova1.Text = txtSenhaNova2.Text Then

                    'Atualiza senha

                    Dim obj_user As New Dll_User.CUser

                    ' Saves for the ID given through IDUser; if it was never set, the ID is 0.
                    obj_user.EditaSenhaUser(intIdUser, txtSenhaNova1.Text)

                    obj_user = Nothing

                    'Atualiza valor da senha atual
                    strSenhaAtual = txtSenhaNova1.Text

                    'fecha formulario
                    Me.Close()

                Else

                    ' On mismatch the confirmation is cleared and the first new password is
                    ' selected for retyping.
                    MsgBox("Digite novamente a nova senha.", MsgBoxStyle.Information, "ERRO")
                    txtSenhaNova2.Clear()
                    txtSenhaNova1.SelectAll()
                    txtSenhaNova1.Focus()

                End If

            Else
                ' A wrong current password leaves every field as typed.
                MsgBox("Senha antiga incorreta", MsgBoxStyle.Critical, "erro")
            End If
        Else
            MsgBox("Preencha todos os campos.", MsgBoxStyle.Information, "Erro")
        End If

    End Sub

    ''' <summary>
    ''' Closes without saving, so pwatual keeps its old value.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
