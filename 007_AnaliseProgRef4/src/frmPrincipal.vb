Imports CBancoDados.Dll_Projeto

Public Class frmPrincipal

    ''' <summary>
    ''' objLogin holds the current user's state. Its PermissaoAcesso decides the whole login branch,
    ''' and its IDNum is passed to FillTreeViewNodes to choose the user's projects.
    ''' </summary>
    Public objLogin As New CBancoDados.Dll_User.CUser
    ''' <summary>
    ''' objProjeto is reused for every project and group lookup, so its properties reflect only the
    ''' last BuscaProjeto or BuscaGrupo call.
    ''' </summary>
    Public objProjeto As New CBancoDados.Dll_Projeto.CProjeto
    Public objParticipante As New CBancoDados.Dll_Participante.CParticipante

    ''' <summary>
    ''' blnAdm becomes True only when PermissaoAcesso equals 1. It is passed to FillTreeViewNodes
    ''' and cleared by ResetForm.
    ''' </summary>
    Dim blnAdm As Boolean
    ''' <summary>
    ''' Ids taken from the Tag of the selected tree node, one for each tree level.
    ''' </summary>
    Dim intIDProjeto, intIDGrupo, intIDParticipante As Integer
    ''' <summary>
    ''' Key of the single session analysed when multi-session mode has no entries.
    ''' </summary>
    Dim intIdCfgSessao As Integer
    ''' <summary>
    ''' Maps session keys to their history text, kept sorted by key. chklstDiversasSessoes mirrors
    ''' its order, so index i in the checked list matches GetKey(i) here.
    ''' </summary>
    Dim lstDiversasSessoes As New SortedList

    ''' <summary>
    ''' Clearing first stops nodes from an earlier fill from staying alongside the new ones.
    ''' </summary>
    Private Sub RefreshTreeFill()

        treeProjetos.Nodes.Clear()
        objProjeto.FillTreeViewNodes(
            objLogin.IDNum,
            treeProjetos,
            blnAdm)
        treeProjetos.Refresh()

    End Sub

    ''' <summary>
    ''' Hides every info and analysis panel and drops admin rights, returning the form to its
    ''' logged-out look.
    ''' </summary>
    Private Sub ResetForm()
        pnlInfoTreeViewGrupo.Visible = False
        pnlInfoTreeViewProjeto.Visible = False
        pnlInfoTreeViewParticipante.Visible = False
        pnlAnalise.Visible = False
        pnlLogado.Visible = False
        pctLogout.Visible = True
        blnAdm = False
    End Sub

    ''' <summary>
    ''' Calls login or logout depending on the button Tag. It then repaints the form from
    ''' PermissaoAcesso alone, so a failed login ends in the same branch as a logout.
    ''' </summary>
    Private Sub btnLogin_Click(
        ByVal sender As System.Object,
        ByVal e As System.EventArgs) Handles btnLogin.Click

        If btnLogin.Tag Is "0" Then
            objLogin.login()
        Else
            objLogin.logout()
        End If


        ' Any permission above zero counts as logged in. For example, 1 also sets admin, while 2
        ' logs in without admin rights.
        If objLogin.PermissaoAcesso > 0 Then
            lblInfoLogin.Text = "Login Realizado."
            lblInfoUserNome.Text = "Nome: " & objLogin.Nome
            btnLogin.Tag = "1"
            btnLogin.Text = "Logout"
            pnlBackUpSemLogin.Visible = False
            pctLogin.Visible = True
            pctLogout.Visible = False
            pnlLogin.Visible = True
            pnlLogado.Visible = True
            pnlProjetos.Visible = True

            If objLogin.PermissaoAcesso = 1 Then
                blnAdm = True
            Else
                blnAdm = False
            End If

            ' blnAdm must be computed above before this call, since it is passed along with the
            ' user id.
            objProjeto.FillTreeViewNodes(objLogin.IDNum, treeProjetos, blnAdm)

        Else
            ' Resetting the Tag to "0" makes the next click call login again.
            lblInfoLogin.Text = "Fazer Login."
            lblInfoUserNome.Text = "Nome:"
            btnLogin.Tag = "0"
            btnLogin.Text = "Login"
            pctLogout.Visible = True
            pctLogin.Visible = False
            pnlLogado.Visible = False
            pnlBackUpSemLogin.Visible = True


        End If

    End Sub

    Private Sub frmPrincipal_Load(
        ByVal sender As System.Object,
        ByVal e As System.EventArgs) Handles MyBase.Load

        ' Tag "0" marks the logged-out state. btnLogin_Click and Close_Click both read it to
        ' choose their action.
        btnLogin.Tag = "0"
        pnlLogado.Visible = False
        pnlAnalise.Visible = False
        ResetForm()

    End Sub

    ''' <summary>
    ''' Hides all detail panels first, so only the one for the selected node's level is shown.
    ''' </summary>
    Private Sub treeProjetos_AfterSelect(
        ByVal sender As System.Object,
        ByVal e As System.Windows.Forms.TreeViewEventArgs) _
        Handles treeProjetos.AfterSelect


        pnlAnalise.Visible = False
        pnlInfoTreeViewProjeto.Visible = False
        pnlInfoTreeViewParticipante.Visible = False
        pnlInfoTreeViewGrupo.Visible = False

        ' Level 0 is a project, 1 a group under it, and 2 a participant under a group. Any deeper
        ' node matches no case and leaves every panel hidden.
        Select Case treeProjetos.SelectedNode.Level
            Case 0          ' Projetos

                ' The node Tag holds the record id and is converted implicitly to Integer.
                intIDProjeto = treeProjetos.SelectedNode.Tag

                objProjeto.BuscaProjeto(intIDProjeto)

                lblTituloProj.Text = objProjeto.TituloProjeto
                lblAgFinProj.Text = objProjeto.AgenciaFinanciadora
                lblDescProj.Text = objProjeto.Descricao
                ' ShortDate uses the current culture's short date format.
                lblDataCadProj.Text = FormatDateTime(objProjeto.DataCadastroProjeto, DateFormat.ShortDate)

                pnlInfoTreeViewProjeto.BringToFront()
                pnlInfoTreeViewProjeto.Visible = True

            Case 1          ' Grupos

                intIDGrupo = treeProjetos.SelectedNode.Tag

                objProjeto.BuscaGrupo(intIDGrupo)

                lblNickGrupo.Text = objProjeto.Grupo
                lblDescricaoGrupo.Text = objProjeto.DescricaoGrupo

                pnlInfoTreeViewGrupo.Visible = True
                pnlInfoTreeViewGrupo.BringToFront()

            Case 2          ' Participantes

                intIDParticipante = treeProjetos.SelectedNode.Tag

                objParticipante.IDParticipante = intIDParticipante

                ' Labels change only when the participant is found; otherwise they keep the
                ' previous participant's values.
                If objParticipante.BuscaParticipante() Then
                    lblNomePart.Text = objParticipante.Nome
                    If objParticipante.Genero Then
                        lblGenero.Text = "Feminino"
                    Else
                        lblGenero.Text = "Masculino"
                    End If
                    lblTelefone.Text = objParticipante.Telefone
                    lblCellular.Text = objParticipante.Celular
                End If

                ' Cleared before loading so the previous participant's history does not remain.
                lstHistorico.Items.Clear()

                If objParticipante.BuscaSessaoRealizada() Then

                    If objParticipante.ListaSessoesRealizadas.Count > 0 Then

                        ' Items are added in the SortedList's key order, so lstHistorico index i
                        ' matches ListaSessoesRealizadas.GetKey(i). btnTabelas_Click and
                        ' btnAddList_Click rely on this.
                        For i As Integer = 0 To objParticipante.ListaSessoesRealizadas.Count - 1
                            lstHistorico.Items.Add(objParticipante.ListaSessoesRealizadas.GetByIndex(i))
                        Next
                    End If
                End If

                pnlInfoTreeViewParticipante.Visible = True
                pnlAnalise.Visible = True
                pnlAnalise.BringToFront()

        End Select

    End Sub


    ''' <summary>
    ''' The add and clear buttons work only with a history entry selected and multi-session mode
    ''' checked.
    ''' </summary>
    Private Sub lstHistorico_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstHistorico.SelectedIndexChanged
        If lstHistorico.SelectedIndex > -1 And chkMultiplasSessoes.Checked = True Then
            btnAddList.Enabled = True
            btnLimparLista.Enabled = True
        Else
            btnAddList.Enabled = False
            btnLimparLista.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Builds CBDAnalise objects for frmAnalise. If the multi-session list has items, one is built
    ''' per checked item; if it is empty, only the selected history entry is used.
    ''' </summary>
    Private Sub btnTabelas_Click(sender As Object, e As EventArgs) Handles btnTabelas.Click
        Dim lstColecao As New ArrayList
        Try
            If chklstDiversasSessoes.Items.Count > 0 Then
                For i As Integer = 0 To chklstDiversasSessoes.Items.Count - 1
                    If chklstDiversasSessoes.GetItemChecked(i) Then
                        ' Index i maps to lstDiversasSessoes.GetKey(i) because btnAddList_Click
                        ' inserts each item at its key's sorted position.
                        Dim objFT As New CBancoDadosAnalise.CBancoDadosAnalise.CBDAnalise(lstDiversasSessoes.GetKey(i))
                        lstColecao.Add(objFT)
                    End If
                Next
            Else
                ' With nothing selected, SelectedIndex is -1, so GetKey throws and the Catch shows
                ' the error message.
                intIdCfgSessao = objParticipante.ListaSessoesRealizadas.GetKey(lstHistorico.SelectedIndex)
                Dim objFT As New CBancoDadosAnalise.CBancoDadosAnalise.CBDAnalise(intIdCfgSessao)
                lstColecao.Add(objFT)
            End If
            ' The collection and mode are set on frmAnalise before Show so the form has them when
            ' it opens.
            frmAnalise.ColecaoObj = lstColecao
            frmAnalise.VariasSessoes = chkMultiplasSessoes.Checked
            frmAnalise.Show()
        Catch ex As Exception
            MsgBox("Erro ao iniciar a análise." & ex.ToString, MsgBoxStyle.Critical, "...::: Erro :::...")
        End Try


    End Sub


    ''' <summary>
    ''' Toggling the mode always empties the collected list, so each switch starts a fresh
    ''' selection.
    ''' </summary>
    Private Sub chkMultiplasSessoes_CheckedChanged_1(sender As Object, e As EventArgs) Handles chkMultiplasSessoes.CheckedChanged
        btnAddList.Visible = chkMultiplasSessoes.Checked
        btnLimparLista.Visible = chkMultiplasSessoes.Checked

        If lstHistorico.SelectedIndex > -1 Then
            btnAddList.Enabled = True
            btnLimparLista.Enabled = True
        Else
            btnAddList.Enabled = False
            btnLimparLista.Enabled = False
        End If


        chklstDiversasSessoes.Items.Clear()
        lstDiversasSessoes.Clear()

        pnlAnaliseDiversasSessoes.Visible = chkMultiplasSessoes.Checked

    End Sub

    Private Sub btnAddList_Click(sender As Object, e As EventArgs) Handles btnAddList.Click
        Try
            ' A repeated key is refused with a message instead, since SortedList.Add would throw
            ' on a duplicate key.
            If lstDiversasSessoes.IndexOfKey(objParticipante.ListaSessoesRealizadas.GetKey(lstHistorico.SelectedIndex)) >= 0 Then
                MsgBox("A sessão: " & vbNewLine & lstHistorico.Items.Item(lstHistorico.SelectedIndex).ToString _
                       & vbNewLine & "Já foi inserida na lista")
            Else

                lstDiversasSessoes.Add(objParticipante.ListaSessoesRealizadas.GetKey(lstHistorico.SelectedIndex), lstHistorico.Items.Item(lstHistorico.SelectedIndex))
                ' This is the key's sorted position after adding. For example, with keys 5 and 9
                ' present, adding 7 gives index 1, so the checked list inserts at that same spot
                ' and stays aligned.
                Dim intPosicao As Integer = lstDiversasSessoes.IndexOfKey(objParticipante.ListaSessoesRealizadas.GetKey(lstHistorico.SelectedIndex))
                chklstDiversasSessoes.Items.Insert(intPosicao, lstHistorico.Items.Item(lstHistorico.SelectedIndex))
                ' New entries start checked, so they are analysed unless the user unchecks them.
                chklstDiversasSessoes.SetItemChecked(intPosicao, True)

            End If
        Catch x As Exception
            MsgBox("Erro: Escolha da Sessão Experimental para Análise." & x.ToString _
                   , MsgBoxStyle.Critical, "...::: Erro :::...")
        End Try


    End Sub

    ''' <summary>
    ''' Logs out first only when the Tag shows a logged-in state.
    ''' </summary>
    Private Sub Close_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        If btnLogin.Tag Is "1" Then
            objLogin.logout()
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the backup dialog before any login, filling its user fields with fixed values and
    ''' access level 1.
    ''' </summary>
    Private Sub btnBackUpBeforeLogin_Click(sender As Object, e As EventArgs) Handles btnBackUpBeforeLogin.Click
        Dim Back As New CBancoDados.frmBackup

        Try

            Back.NomeUsuario = "nono"
            Back.EmailUsuario = "nono"
            Back.TelefoneUsuario = "nono"
            Back.LoginUsuario = "nono"
            Back.SenhaUsuario = "nono"
            Back.AcessoUsuario = 1
            Back.ShowDialog()

        Catch ex As Exception
            MsgBox("Erro " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub


    ''' <summary>
    ''' Opens the database update dialog before login, with user id 0, fixed credentials and
    ''' permission 1.
    ''' </summary>
    Private Sub BtnAtualizaBeforeLogin_Click(sender As Object, e As EventArgs) Handles BtnAtualizaBeforeLogin.Click
        Dim objAtBD As New CBancoDados.frmAtualizaBD
        objAtBD.IDUser = 0
        objAtBD.Usuario = "nono"
        objAtBD.Senha = "nono"
        objAtBD.Permissao = 1
        objAtBD.ShowDialog()
    End Sub

    ''' <summary>
    ''' Both lists are cleared together so the index mapping between them stays intact.
    ''' </summary>
    Private Sub btnLimparLista_Click(sender As Object, e As EventArgs) Handles btnLimparLista.Click
        chklstDiversasSessoes.Items.Clear()
        lstDiversasSessoes.Clear()

    End Sub
End Class
