' Lets the user pick projects from a checklist filled from the Access database's project table,
' then delete them. On load and after each deletion, ListaProjetos refills the list with one title
' per row. The delete button passes each checked title to DeletaProj, which hands it to
' CProjeto.DeletaProjeto, then reloads the list and raises ProjetoDeletado so listeners can
' refresh.
Imports System.Data.OleDb
Public Class frmDelProjeto
    Private strSql As String
    Private strConn As String = "Data Source=" & Application.StartupPath & "\BDados\DBProgrefv4.mdb; Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=<password>;"
    ''' <summary>
    ''' Raised once per confirmed batch, after the list has been reloaded, even if no rows were
    ''' actually removed.
    ''' </summary>
    Public Event ProjetoDeletado()

    Private Sub frmDelProjeto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListaProjetos()

    End Sub
    Private Sub ListaProjetos()
        Dim Conn As New OleDbConnection
        Dim Reader As OleDbDataReader = Nothing
        Try

            Conn.ConnectionString = strConn
            Dim Cmmd As OleDbCommand = Conn.CreateCommand
            Dim Titulo As String
            strSql = "Select * FROM table_projeto"
            Cmmd.Parameters.Clear()
            Cmmd.CommandText = strSql

            Conn.Open()
            Reader = Cmmd.ExecuteReader()
            chcklstProj.Items.Clear()
            While Reader.Read
                ' Column index 1 is read as the title, and deletion later identifies projects only
                ' by this text.
                Titulo = Reader.GetString(1).ToString
                chcklstProj.Items.Add(Titulo, False)
            End While
            Cmmd.Cancel()
            Conn.Close()
            Reader.Close()

        Catch ex As Exception
            MsgBox("Erro " & vbNewLine & ex.ToString, MsgBoxStyle.Critical, "Erro")
        Finally
            ' Runs on both the normal and the failed path, so the connection and reader are closed
            ' even when reading throws.
            If Reader IsNot Nothing Then Reader.Close()
            Conn.Close()
        End Try

    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If chcklstProj.CheckedItems.Count > 0 Then
            Dim Resp As MsgBoxResult = MsgBox("Você deseja realmente DELETAR os projetos Selecionados?" & vbNewLine & _
                   "Essa ação DELETA em cascata os Grupos e os Participantes desse Projeto." & vbNewLine & _
                    "Também serão DELETADOS todos os dados coletados dos Participantes. " & vbNewLine & _
                   "Deseja continuar com a Exclusão?" & vbNewLine & vbNewLine & _
                   "Essa ação não poderá ser revertida!", MsgBoxStyle.YesNo, "..:: DELETAR PROJETOS ::..")

            If Resp = MsgBoxResult.Yes Then
                Dim i As Integer
                For i = 0 To chcklstProj.Items.Count - 1
                    ' Any state other than Unchecked (0), including Indeterminate, counts as
                    ' selected.
                    If Not chcklstProj.GetItemCheckState(i) = 0 Then
                        DeletaProj(chcklstProj.Items(i).ToString)
                    End If
                Next
                MsgBox("Operação Concluída", MsgBoxStyle.OkOnly, "Concluído")
                ' Reloading drops the deleted titles and leaves every remaining item unchecked.
                ListaProjetos()
                RaiseEvent ProjetoDeletado()
            End If
        Else
            MsgBox("Selecione ao menos um Projeto para ser DELETADO.")
        End If
    End Sub
    Private Sub DeletaProj(ByVal strTitulo As String)
        Dim Classe As New Dll_Projeto.CProjeto
        Classe.DeletaProjeto(strTitulo)
        Classe = Nothing
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub
End Class
