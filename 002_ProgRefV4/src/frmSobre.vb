''' <summary>
''' On load, labels the window with the application title and "Versão " plus its version.
''' </summary>
Public Class frmSobre

    Private Sub frmSobre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblNome.Text = My.Application.Info.Title
        lblVersao.Text = "Versão " & My.Application.Info.Version.ToString
    End Sub

End Class
