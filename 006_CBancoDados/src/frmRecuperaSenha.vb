Public Class frmRecuperaSenha

    ''' <summary>
    ''' Login digitado; CRecuperaSenha.RecuperaSenha lê os três campos depois de OK.
    ''' </summary>
    Public ReadOnly Property Usuario() As String
        Get
            Return txtUsuario.Text
        End Get
    End Property

    Public ReadOnly Property Telefone() As String
        Get
            Return txtTelefone.Text
        End Get
    End Property

    Public ReadOnly Property Email() As String
        Get
            Return txtEmail.Text
        End Get
    End Property

End Class
