' Runs searches through one shared CBusca object: Pesquisar fills the list box from Lista, and
' selecting an entry asks the same object for that entry's detail text.
Imports System.Windows.Forms
Imports System.Data.SqlClient

Public Class frmBusca
    Dim objBusca As New Dll_Busca.CBusca

    Private Sub lstboxListaDados_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstboxListaDados.SelectedIndexChanged

        ' The list box index works as the Lista position because items are added in Lista order
        ' into a cleared box; Detalhes must run before DetalheTexto is read.
        objBusca.Detalhes(lstboxListaDados.SelectedIndex)
        rtxtDetalhe.Text = objBusca.DetalheTexto

    End Sub

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        rtxtDetalhe.Clear()
        lstboxListaDados.Items.Clear()
        Pesquisar()

    End Sub

    Private Sub btnListaTudo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListaTudo.Click
        rtxtDetalhe.Clear()
        lstboxListaDados.Items.Clear()
        txtBusca.Clear()
        Pesquisar()
    End Sub

    Private Sub Pesquisar()
        Dim x As Integer

        objBusca.ListaUser = rdbtnUser.Checked
        objBusca.ListaProjeto = rdbtnProjeto.Checked
        objBusca.ListaDados(txtBusca.Text)
        If objBusca.Lista.Count > 0 Then
            For x = 0 To objBusca.Lista.Count - 1
                lstboxListaDados.Items.Add(objBusca.Lista.GetByIndex(x))
            Next
            ' Selecting the first item raises SelectedIndexChanged, so its detail shows without a
            ' click.
            lstboxListaDados.SetSelected(0, True)
        End If

    End Sub

    ''' <summary>
    ''' Handles both radio buttons, so switching search type drops stale results.
    ''' </summary>
    Private Sub rdbtnProjeto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbtnProjeto.CheckedChanged, rdbtnUser.CheckedChanged
        txtBusca.Clear()
        lstboxListaDados.Items.Clear()
        rtxtDetalhe.Clear()
    End Sub
End Class
