' Shows the users stored in an Access database through OleDb, shows the details of the selected
' user, and lets the operator change which projects that user can access. The form loads a
' SortedList keyed by user ID. The list box shows that list's values in the same order, so a list
' box index leads back to an ID through GetKey. Choosing a user fills two checked lists with the
' same project states. chklstProjetos is edited on screen. chkListInicial keeps the last loaded or
' saved state, and comparing the two by index shows what to write through CUser.
Imports System.Data.OleDb

Public Class frmInfoUser
    ''' <summary>
    ''' Never shown on screen. It holds the baseline check state for each project, matched to
    ''' chklstProjetos by index, so both lists must keep the same items in the same order.
    ''' </summary>
    Private chkListInicial As New CheckedListBox
    ''' <summary>
    ''' Shared by every query method, and each one overwrites it before building its command.
    ''' </summary>
    Private strSql As String
    Private strConn As String = "Data Source=" + Application.StartupPath + "\BDados\DBProgrefv4.mdb; Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=<password>;"
    ''' <summary>
    ''' The key is the user ID as text (column 0) and the value is column 4. Because the keys are
    ''' strings, they sort as text: IDs 1, 2 and 10 are ordered "1", "10", "2".
    ''' </summary>
    Dim lstUser As New SortedList

    ''' <summary>
    ''' The ID of the user last chosen in the list box. The project queries, saves, delete and edit
    ''' actions all read it.
    ''' </summary>
    Dim intIDUser As Integer

    ''' <summary>
    ''' Rebuilds lstUser from every row of table_user, then refills the list box from it. Any
    ''' exception is reported in a message box, and the Finally block closes whatever is still open.
    ''' </summary>
    Private Sub CarregaListaUser()
        Dim dbuC As New OleDbConnection
        Dim dbuRead As OleDbDataReader = Nothing
        Try
            dbuC.ConnectionString = strConn
            Dim dbuCmd As OleDbCommand = dbuC.CreateCommand
            strSql = "Select * FROM table_user"
            dbuCmd.CommandText = strSql
            dbuCmd.Parameters.Clear()
            dbuC.Open()
            dbuRead = dbuCmd.ExecuteReader
            lstUser.Clear()
            Do While dbuRead.Read
                ' SortedList.Add throws on a duplicate key, so a repeated ID ends the load in the
                ' Catch block.
                lstUser.Add(dbuRead.Item(0).ToString, dbuRead.Item(4).ToString)

            Loop
            lstboxUser.Items.Clear()
            If lstUser.Count > 0 Then
                ' Items are added by sorted index. With keys "1", "10", "2", list box index 1 is
                ' the user whose ID is 10, which is what SelectedIndexChanged relies on.
                For n As Integer = 0 To lstUser.Count - 1
                    lstboxUser.Items.Add(lstUser.GetByIndex(n))
                Next

            End If
            dbuC.Close()
            dbuCmd.Cancel()
            dbuRead.Close()
            dbuC = Nothing
            dbuCmd = Nothing
            dbuRead = Nothing


        Catch ex As Exception
            MsgBox("Erro " + vbCrLf + ex.ToString, MsgBoxStyle.Critical, "Erro")
        Finally
            If dbuRead IsNot Nothing Then dbuRead.Close()
            If dbuC IsNot Nothing Then dbuC.Close()
        End Try
    End Sub 'CarregaListaUser

    Private Sub limpaForm()
        lblEmail.Text = ""
        lblNome.Text = ""
        lblNome.Text = ""
        lblTelefone.Text = ""
        lblEmail.Text = ""
        lblPermissao.Text = ""
        chklstProjetos.Items.Clear()
        dtGridLogin.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Each query opens its own connection, because the user reader stays open while the project
    ''' and login readers run. All three readers and connections are closed again in Finally.
    ''' </summary>
    Private Sub BuscaInfoUser(ByVal id As Integer)
        Dim dbuC As New OleDbConnection
        Dim dbuC2 As New OleDbConnection
        Dim dbuC3 As New OleDbConnection
        Dim dbuRead As OleDbDataReader = Nothing
        Dim dbuReadProj As OleDbDataReader = Nothing
        Dim dbuReadLogin As OleDbDataReader = Nothing
        Try
            Dim tempnum As Integer
            Dim dbuCmd As OleDbCommand
            ' Only the login count and grid are reset up front. When no row matches the ID, the
            ' other labels and the project lists keep what they showed before.
            lblQtdLogin.Text = "00"
            dtGridLogin.Rows.Clear()
            dbuC.ConnectionString = strConn
            dbuCmd = dbuC.CreateCommand
            strSql = "Select * FROM table_user WHERE ID_user = @id"
            dbuCmd.Parameters.Clear()
            dbuCmd.Parameters.AddWithValue("@id", id)
            dbuCmd.CommandText = strSql

            dbuC.Open()

            dbuRead = dbuCmd.ExecuteReader

            If dbuRead.Read Then
                lblNome.Text = dbuRead.Item(1).ToString
                lblEmail.Text = dbuRead.Item(2).ToString
                lblTelefone.Text = dbuRead.Item(3).ToString
                ' Column 7 is read through its text. A null or non-numeric value makes CInt throw,
                ' which ends in the Catch message.
                tempnum = CInt(dbuRead.Item(7).ToString)

                If tempnum = 1 Then
                    lblPermissao.Text = "Administrador"
                Else
                    lblPermissao.Text = "Experimentador"
                End If

                Dim dbuCmd2 As OleDbCommand
                dbuC2.ConnectionString = strConn
                dbuCmd2 = dbuC2.CreateCommand
                strSql = "Select * FROM table_projeto"
                dbuCmd2.Parameters.Clear()
                dbuCmd2.CommandText = strSql
                dbuC2.Open()
                dbuReadProj = dbuCmd2.ExecuteReader
                Dim strProj As String
                Dim blnExiste As Boolean
                chklstProjetos.Items.Clear()
                chkListInicial.Items.Clear()
                Do While dbuReadProj.Read
                    strProj = dbuReadProj.GetString(1).ToString
                    ' A level of 1 checks every project. Higher levels check a project only if a
                    ' link row exists for the selected user.
                    If tempnum > 1 Then
                        blnExiste = BuscaProjUser(CInt(dbuReadProj.GetInt32(0).ToString), intIDUser)
                    ElseIf tempnum = 1 Then
                        blnExiste = True
                    End If
                    ' The same value goes into both lists, so they start identical and
                    ' verificaMudanca returns True until a box is toggled.
                    chklstProjetos.Items.Add(strProj, blnExiste)
                    chkListInicial.Items.Add(strProj, blnExiste)
                Loop
                dbuCmd2.Cancel()
                dbuC2.Close()
                dbuReadProj.Close()

                'pesquisa login realizados pelo usuário
                Dim dbuCmd3 As OleDbCommand
                dbuC3.ConnectionString = strConn
                dbuCmd3 = dbuC3.CreateCommand
                ' Newest login first. The row number starts at 0, so the most recent login is row
                ' 0.
                strSql = "SELECT * FROM table_login WHERE (iduser_login = @iduser) ORDER BY data_login DESC"
                dbuCmd3.Parameters.Clear()
                dbuCmd3.Parameters.AddWithValue("@iduser", id)
                dbuCmd3.CommandText = strSql
                dbuC3.Open()
                dbuReadLogin = dbuCmd3.ExecuteReader
                Dim strLogin() As String
                Dim inCont As Integer = 0
                While dbuReadLogin.Read()
                    ' Column 2 must be a date, and it is shown in the current culture's format.
                    strLogin = {inCont.ToString, dbuReadLogin.GetDateTime(2).ToString}
                    dtGridLogin.Rows.Add(strLogin)
                    inCont += 1
                End While
                ' For example, three login rows show "3" and none show "0". The "00" set earlier
                ' stays only when the user row is missing.
                lblQtdLogin.Text = inCont.ToString
                dbuCmd3.Cancel()
                dbuC3.Close()
                dbuReadLogin.Close()
            End If
            dbuCmd.Cancel()
            dbuC.Close()
            dbuRead.Close()
        Catch ex As Exception
            MsgBox("Erro " + vbCrLf + ex.ToString, MsgBoxStyle.Critical, "Erro")
        Finally
            If dbuReadLogin IsNot Nothing Then dbuReadLogin.Close()
            If dbuReadProj IsNot Nothing Then dbuReadProj.Close()
            If dbuRead IsNot Nothing Then dbuRead.Close()
            dbuC3.Close()
            dbuC2.Close()
            dbuC.Close()
        End Try
    End Sub 'BuscaInfoUser

    ''' <summary>
    ''' Returns True when at least one table_userproj row links the user and the project. On an
    ''' error it shows the message and returns False, so that project appears unchecked.
    ''' </summary>
    Private Function BuscaProjUser(ByVal idProj As Integer, ByVal IdUser As Integer) As Boolean
        Try
            Dim dbuC As New OleDbConnection
            Dim dbuCmd As OleDbCommand
            Dim blnRetorno As Boolean
            dbuC.ConnectionString = strConn
            dbuCmd = dbuC.CreateCommand
            strSql = "Select * FROM table_userproj WHERE (IDuser_userProj = @iduser) and (Idproj_userproj = @idproj)"
            dbuCmd.Parameters.Clear()
            dbuCmd.Parameters.AddWithValue("@iduser", IdUser)
            dbuCmd.Parameters.AddWithValue("@idproj", idProj)
            dbuCmd.CommandText = strSql
            dbuC.Open()
            Dim dbuRead As OleDbDataReader = dbuCmd.ExecuteReader
            If dbuRead.Read Then
                blnRetorno = True
            Else
                blnRetorno = False
            End If
            dbuCmd.Cancel()
            dbuC.Close()
            dbuRead.Close()
            Return blnRetorno

        Catch ex As Exception
            MsgBox("Erro " + vbCrLf + ex.ToString, MsgBoxStyle.Critical, "Erro")
            Return False
        End Try
    End Function 'BuscaProjUser

    Private Sub frmInfoUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CarregaListaUser()
    End Sub 'frmInfoUser_Load


    Private Sub lstboxUser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstboxUser.SelectedIndexChanged
        If lstboxUser.SelectedIndex < 0 Then Exit Sub
        intIDUser = CInt(lstUser.GetKey(lstboxUser.SelectedIndex))
        BuscaInfoUser(intIDUser)
    End Sub 'lstboxUser_SelectedIndexChanged

    ''' <summary>
    ''' Returns True when nothing changed, despite what the name suggests. CBool maps Unchecked to
    ''' False, and both Checked and Indeterminate to True.
    ''' </summary>
    Private Function verificaMudanca() As Boolean
        Dim intCont As Integer
        For intCont = 0 To chklstProjetos.Items.Count - 1
            If (CBool(chklstProjetos.GetItemCheckState(intCont)) <> CBool(chkListInicial.GetItemCheckState(intCont))) Then
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub btnAtualizaProj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtualizaProj.Click
        ' A True result means every box still matches the baseline, so there is nothing to write.
        If verificaMudanca() Then
            MsgBox("Não há alterações para serem atualizadas.")
        Else
            CadUserProj()
        End If
    End Sub 'btnAtualizaProj_Click

    ''' <summary>
    ''' Writes only the items whose state differs from the baseline. A checked item adds a
    ''' user-project link, and an unchecked item deletes it. Items whose project ID cannot be found
    ''' are collected in lstFalha.
    ''' </summary>
    Private Sub CadUserProj()
        Try
            Dim Cont As Integer
            Dim strProj As String
            Dim intidproj As Integer
            Dim lstFalha As New List(Of Integer)

            For Cont = 0 To chklstProjetos.Items.Count - 1
                If CBool(chklstProjetos.GetItemCheckState(Cont)) <> CBool(chkListInicial.GetItemCheckState(Cont)) Then
                    strProj = chklstProjetos.Items(Cont).ToString
                    ' The title is matched exactly, so the first row read wins. A result of -1
                    ' means no row or an error, and that item is skipped and kept unsaved.
                    intidproj = BuscaIdProj(strProj)
                    If intidproj >= 0 Then
                        Dim cadProj As New CBancoDados.Dll_User.CUser
                        If (CBool(chklstProjetos.GetItemCheckState(Cont))) Then
                            cadProj.CadastraUserProj(intidproj, intIDUser)
                        Else
                            cadProj.DeletaUserProj(intidproj, intIDUser)
                        End If
                    Else
                        lstFalha.Add(Cont)
                    End If
                End If
            Next
            ' The baseline is moved forward only for items that were written. Failed items still
            ' differ from it, so a later check still reports them as changed. For example, with a
            ' baseline of F,T,F and a current state of T,T,F, only item 0 is written, and its
            ' baseline becomes Checked.
            For Cont = 0 To chklstProjetos.Items.Count - 1
                If CBool(chklstProjetos.GetItemCheckState(Cont)) <> CBool(chkListInicial.GetItemCheckState(Cont)) AndAlso Not lstFalha.Contains(Cont) Then
                    chkListInicial.SetItemCheckState(Cont, chklstProjetos.GetItemCheckState(Cont))
                End If
            Next
            ' A single failed lookup is enough to show the error message, even if other items were
            ' saved.
            If lstFalha.Count > 0 Then
                MsgBox("Não Foi possível Atualizar todos os projetos.", MsgBoxStyle.Critical, "Erro")
            Else
                MsgBox("Atualização Realizada com sucesso!.")
            End If
        Catch ex As Exception
            MsgBox("Não Foi possível Atualizar." + vbCrLf + "Erro " + vbCrLf + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub


    ''' <summary>
    ''' Returns column 0 of the first project whose title matches exactly. It returns -1 when no row
    ''' matches or the query fails.
    ''' </summary>
    Private Function BuscaIdProj(ByVal projeto As String) As Integer
        Try
            Dim dbuC As New OleDbConnection
            Dim dbuCmd As OleDbCommand
            Dim intCont As Integer
            dbuC.ConnectionString = strConn
            dbuCmd = dbuC.CreateCommand
            strSql = "Select * FROM table_projeto WHERE (Titulo_proj = @Titulo)"
            dbuCmd.Parameters.Clear()
            dbuCmd.Parameters.AddWithValue("@Titulo", projeto)
            dbuCmd.CommandText = strSql
            dbuC.Open()
            Dim dbuRead As OleDbDataReader = dbuCmd.ExecuteReader
            If dbuRead.Read Then
                intCont = dbuRead.GetInt32(0)
            Else
                intCont = -1
            End If
            dbuCmd.Cancel()
            dbuC.Close()
            dbuRead.Close()
            Return intCont

        Catch ex As Exception
            MsgBox("Erro " + vbCrLf + ex.ToString, MsgBoxStyle.Critical, "Erro")
            Return -1
        End Try
    End Function 'BuscaIdProj

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Asks about saving only when some project box differs from the baseline. The form closes
        ' whatever the answer, and CadUserProj handles its own errors.
        If Not verificaMudanca() Then
            If MsgBox("Você alterou os projetos que o usuário: " + lblNome.Text + vbCrLf + " tem acesso. " + vbCrLf + "Deseja Atualizar os dados?" + vbCrLf + "Clique [YES] para ATUALIZAR" + vbCrLf + "Clique [No] para ignorar alteração.", MsgBoxStyle.YesNo, "ATUALIZAÇãO :::...") = MsgBoxResult.Yes Then
                CadUserProj()
            End If
        End If
        Me.Close()
    End Sub 'btnClose_Click

    Private Sub btnExcluirUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluirUser.Click

        ' Deletes the user with the current intIDUser through CUser, then reloads the list box so
        ' the removed user disappears.
        If MsgBox("Você Deseja Excluir o usuário: " + lblNome.Text + " ?" + vbCrLf + "Clique [Sim] para Excluir" + vbCrLf + "Clique [Não] para ignorar.", MsgBoxStyle.YesNo, "..:: EXCLUSãO ::..") = MsgBoxResult.Yes Then
            Dim lastdel As New CBancoDados.Dll_User.CUser
            lastdel.DeletaUser(intIDUser)
            CarregaListaUser()
        End If
    End Sub 'btnExcluirUser_Click

    Private Sub btnAlterarUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterarUser.Click
        ' Fills the edit dialog from the labels on this form. The user name comes from
        ' lstboxUser.Text, which is column 4 of the chosen row.
        Dim formedit As New frmCadUser
        formedit.IDEditUser = intIDUser
        formedit.txtNome.Text = lblNome.Text
        formedit.txtTelefone.Text = lblTelefone.Text
        formedit.txtEmail.Text = lblEmail.Text
        formedit.txtUsuario.Text = lstboxUser.Text

        ' The radio button is chosen by comparing the label text, so it depends on the exact
        ' strings BuscaInfoUser writes.
        If lblPermissao.Text = "Administrador" Then
            formedit.rbtnAdmin.Checked = True
        Else
            formedit.rbtnExperimentador.Checked = True
        End If

        ' ShowDialog blocks until the dialog closes. Afterwards the details are cleared and the
        ' list is reloaded from the database, so any edits appear and the selection is dropped.
        formedit.ShowDialog()
        limpaForm()
        CarregaListaUser()
    End Sub
End Class
