' ProgRefV4's main window, its jobs run as a new user would: frmPrincipal shown, its buttons clicked,
' its tree nodes selected and the dialogs it opens filled in.
Public Class PrincipalTests
    Implements IDisposable

    ''' <summary>
    ''' The main window under test. Clique, Texto, Visivel, No and Seleciona all look up controls in
    ''' it, so each test must set it first, either through Abre or with New frmPrincipal.
    ''' </summary>
    Private frm As frmPrincipal

    ' Each test starts on a new database, where the code opens it.
    Public Sub New()
        ' xUnit builds a new instance of the class for each test, so this runs before every test.
        ' It removes the database and session backup and clears Ui.Mensagens, so Mensagens.Last()
        ' and whole-list checks only see message boxes from the current test.
        Banco.Novo()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a copy first. Disposing a form removes it from Application.OpenForms, so
        ' iterating the live collection would fail partway through.
        For Each f In Application.OpenForms.Cast(Of Form).ToList() : f.Dispose() : Next
    End Sub

#Region "Passos"
    ' The database already holds the administrator Ana (ana / s1); the main window opens with the login.
    Private Sub Abre()
        ' The user is written through Dll_User before the window exists, so it is already in the
        ' database when frmPrincipal starts. Access level 1 is the one later read back as
        ' "Administrador" and shown with pnlAdm.
        NovoUsuario("Ana Souza", "ana", "s1", 1)
        frm = New frmPrincipal
        ' Show is called outside Ui.Run, so any message box or modal dialog opened here would go
        ' unanswered and block.
        frm.Show()
    End Sub

    ' Types into text boxes: pairs of name and text.
    Private Sub Preenche(f As Form, ParamArray pares() As String)
        ' The loop steps by two: pares(i) names a text box and pares(i + 1) is its text. For
        ' example, ("txtNick", "P1", "txtNome", "Carla") sets two boxes. An odd count runs past
        ' the end of the array on the last pair.
        For i = 0 To pares.Length - 1 Step 2
            ' Ctl searches nested containers, so boxes inside panels are found. An unknown name
            ' gives an empty Find result, and indexing it throws.
            Ctl(Of TextBox)(f, pares(i)).Text = pares(i + 1)
        Next
    End Sub

    Private Sub Clica(f As Form, ParamArray botoes() As String)
        For Each strBotao In botoes
            ' PerformClick runs the handler synchronously, so buttons are clicked strictly in the
            ' given order. Clica does not answer message boxes itself. It relies on an enclosing
            ' Ui.Run, which is why it is only called from onForm callbacks.
            Ctl(Of Button)(f, strBotao).PerformClick()
        Next
    End Sub

    ' A form the main window opened with Show.
    Private Function Aberto(Of T As Form)() As T
        ' This is for forms that stay open after the click returns, as opposed to dialogs handed
        ' to onForm. If more than one form of that type is open, Last picks the final entry, and
        ' it throws when none is open.
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    Private Sub Clique(strBotao As String, Optional onForm As Action(Of Form) = Nothing, Optional strResposta As String = Nothing)
        ' Wrapping the click in Ui.Run answers every message box and hands each new form to
        ' onForm. strResposta picks the answer by button text: "Yes" is used for delete
        ' confirmations, and with no text the first button is clicked.
        Ui.Run(Sub() Ctl(Of Button)(frm, strBotao).PerformClick(), onForm, strResposta)
    End Sub

    Private Sub Entra(strUsuario As String, strSenha As String)
        ' The same btnLogin logs out when someone is logged in (see EntraESai), so Entra is only
        ' called while logged out. CadastraUsuario and MudaSenha click it once first to log out.
        Clique("btnLogin", Sub(f)
                               ' onForm receives every new form, including message boxes' owners
                               ' and other windows, so anything other than the login form is
                               ' ignored.
                               If TypeOf f IsNot frmLogin Then Return
                               Preenche(f, "txtUser", strUsuario, "txtSenha", strSenha)
                               Clica(f, "btnLogin")
                           End Sub)
    End Sub

    Private Function No(ParamArray caminho() As String) As TreeNode
        Dim nos = Ctl(Of TreeView)(frm, "treeProjetos").Nodes
        Dim noAchado As TreeNode = Nothing
        ' Each text descends one level. No("Projeto A", "G1", "P1") finds the project at the root,
        ' the group under it, then the participant under that. Single throws if a level has no
        ' match or two nodes with the same text.
        For Each strTexto In caminho
            noAchado = nos.Cast(Of TreeNode).Single(Function(n) n.Text = strTexto)
            nos = noAchado.Nodes
        Next
        ' An empty path returns Nothing.
        Return noAchado
    End Function

    Private Sub Seleciona(ParamArray caminho() As String)
        ' Setting SelectedNode raises AfterSelect just as a user click does. This is what lets the
        ' window fill the info panels that the tests then read.
        Ctl(Of TreeView)(frm, "treeProjetos").SelectedNode = No(caminho)
    End Sub

    Private Function Texto(strNome As String) As String
        ' Typed as Control so that labels and buttons alike can be read, such as btnExcluir's
        ' caption in ExcluiGrupo.
        Return Ctl(Of Control)(frm, strNome).Text
    End Function

    Private Function Visivel(strNome As String) As Boolean
        ' Visible reads false when any parent container is hidden, not only when the control
        ' itself is.
        Return Ctl(Of Control)(frm, strNome).Visible
    End Function

    Private Function NovoUsuario(strNome As String, strUsuario As String, strSenha As String, intAcesso As Integer) As Integer
        ' Email and phone are left empty. intAcesso 1 reads back as "Administrador" and 3 as
        ' "Experimentador" in VeUsuariosComProjetosELogins.
        Dim objUser As New Dll_User.CUser With {.Nome = strNome, .Usuario = strUsuario, .Senha = strSenha,
                                                .Email = "", .Telefone = "", .PermissaoAcesso = intAcesso}
        objUser.CadastroUser()
        ' IDNum is read after CadastroUser. ExcluiProjeto passes it to CadastraUserProj as the
        ' user's id.
        Return objUser.IDNum
    End Function

    Private Function NovoProjeto(strTitulo As String) As Integer
        ' The agency and description match what CadastraProjeto types by hand.
        Dim objProj As New Dll_Projeto.CProjeto With {.ADM = True, .TituloProjeto = strTitulo,
                                                      .AgenciaFinanciadora = "CNPq", .Descricao = "Esquemas"}
        objProj.CadastroProjeto(False)
        ' The returned IDProj becomes the IDProjeto of groups made with NovoGrupo.
        Return objProj.IDProj
    End Function

    Private Function NovoGrupo(intProjeto As Integer, strNome As String) As Integer
        Dim objGrupo As New Dll_Grupo.CGrupo With {.IDProjeto = intProjeto, .Nome = strNome, .Descricao = "controle"}
        objGrupo.CadastraGrupo()
        Return objGrupo.IDGrupo
    End Function

    Private Function NovoParticipante(intGrupo As Integer, strNick As String) As Integer
        ' Everything except the nick is fixed. EditaParticipante expects the form to open with
        ' "Carla Dias" taken from here.
        Dim objPart As New Dll_Participante.CParticipante With {.IDGrupo = intGrupo, .Nick = strNick, .Nome = "Carla Dias",
            .Genero = True, .Telefone = "1111", .Celular = "2222", .Email = "c@d.br", .DataNascimento = #5/6/2001#,
            .Curso = "Psicologia", .AnoCurso = "3"}
        objPart.CadastraParticipante(False)
        Return objPart.IDParticipante
    End Function

    Private Function Usuario(strNome As String, strUsuario As String, strSenha As String, intAcesso As Integer) As Boolean
        ' All four fields must match, so a stale name, password or access level makes this false.
        ' That lets the tests check edits and deletions.
        Return New Dll_User.CUser().BuscaUser(strNome, strUsuario, strSenha, intAcesso)
    End Function

    Private Function Projeto(strTitulo As String) As Dll_Projeto.CProjeto
        Dim objProj As New Dll_Projeto.CProjeto With {.TituloProjeto = strTitulo}
        ' Returns Nothing when no project has the title, so Assert.Null can confirm a rename or
        ' deletion.
        Return If(objProj.ExisteTituloProj(), objProj, Nothing)
    End Function

    Private Function Grupo(intId As Integer) As Dll_Grupo.CGrupoEdit
        Dim objGrupo As New Dll_Grupo.CGrupoEdit
        objGrupo.BuscaGrupoEdit(intId)
        ' Nothing when the id finds no group. This is checked after deletions.
        Return If(objGrupo.GrupoEncontrado, objGrupo, Nothing)
    End Function

    Private Function Participante(intId As Integer) As Dll_Participante.CParticipanteEdit
        Dim objPart As New Dll_Participante.CParticipanteEdit
        Return If(objPart.BuscaPart(intId), objPart, Nothing)
    End Function
#End Region

    ' First start on an empty database: VerificaConexao asks for the administrator in frmCadADM.
    <Fact>
    Public Sub PrimeiroInicioCadastraAdministrador()
        ' No Abre here, so the database Banco.Novo removed is still empty when the window starts.
        frm = New frmPrincipal
        Dim blnPediu As Boolean
        ' Show goes through Ui.Run because starting on an empty database opens frmCadADM, which
        ' onForm fills in.
        Ui.Run(Sub() frm.Show(), Sub(f)
                                     If TypeOf f IsNot frmCadADM Then Return
                                     blnPediu = True
                                     Preenche(f, "txtNome", "Ana Souza", "txtUsuario", "ana", "txtSenha", "s1", "txtSenha2", "s1")
                                     Clica(f, "btnCadAdm")
                                 End Sub)
        Assert.True(blnPediu)
        Assert.Contains("Administrador cadastrado com sucesso!", Ui.Mensagens.Last())
        Assert.True(frm.Visible)
        ' The stored user carries access level 1.
        Assert.True(Usuario("Ana Souza", "ana", "s1", 1))
    End Sub

    ' Without an administrator the program closes, as VerificaConexao says.
    <Fact>
    Public Sub PrimeiroInicioSemAdministradorFecha()
        frm = New frmPrincipal
        Ui.Run(Sub() frm.Show(), Sub(f) If TypeOf f Is frmCadADM Then Clica(f, "btnCancel"))
        ' The window is expected to close after Show returns. Espera pumps messages for up to 2000
        ' ms and stops early once the form is disposed.
        Ui.Espera(2000, Function() frm.IsDisposed)
        Assert.True(frm.IsDisposed)
        Assert.False(New Dll_User.CUser().BuscaAdm())
    End Sub

    ' The login ignores letter case; a wrong password is refused and logs nothing.
    <Fact>
    Public Sub EntraESai()
        Abre()
        ' The upper-case "ANA" still matches the stored user name "ana".
        Entra("ANA", "s1")
        Assert.Equal("Login Realizado.", Texto("lblInfoLogin"))
        Assert.Equal("Nome: Ana Souza", Texto("lblInfoUserNome"))
        Assert.Equal("Logout", Texto("btnLogin"))
        Assert.True(Visivel("pnlAdm"))
        Clique("btnLogin")
        Assert.Contains("Logout realizado com sucesso!", Ui.Mensagens.Last())
        Assert.Equal("Fazer Login.", Texto("lblInfoLogin"))
        Assert.Equal("Login", Texto("btnLogin"))
        Assert.False(Visivel("pnlLogado"))
        Entra("ana", "s2")
        Assert.Contains("Senha ou Usuário não confere", Ui.Mensagens.Last())
        Assert.Equal("Fazer Login.", Texto("lblInfoLogin"))
        ' Only the one successful login is recorded; the refused attempt at 274 adds no row.
        Assert.Equal("1", Banco.Valor("SELECT COUNT(*) FROM table_login"))
    End Sub

    ' The administrator registers an experimenter in frmCadUser; the new user logs in without the admin panel.
    <Fact>
    Public Sub CadastraUsuario()
        Abre()
        Entra("ana", "s1")
        Clique("BtnCadUser")
        ' frmCadUser stays open after the click returns, so it is fetched with Aberto rather than
        ' handled in onForm.
        Dim f = Aberto(Of frmCadUser)()
        Preenche(f, "txtNome", "Bia Lima", "txtTelefone", "3333", "txtEmail", "bia@x.br", "txtUsuario", "bia",
                 "txtSenha", "s2", "txtSenha2", "s2")
        ' Experimentador is stored as access level 3, as checked two lines below.
        Ctl(Of RadioButton)(f, "rbtnExperimentador").Checked = True
        ' The click is on the child form, so it needs its own Ui.Run to have its message box
        ' answered.
        Ui.Run(Sub() Ctl(Of Button)(f, "btnCadUser").PerformClick())
        Assert.Contains("Cadastro realizado com sucesso!", Ui.Mensagens.Last())
        Assert.Equal("", Ctl(Of TextBox)(f, "txtNome").Text)
        Assert.True(Usuario("Bia Lima", "bia", "s2", 3))
        Assert.Equal("3333", Banco.Valor("SELECT telefone_user FROM table_user WHERE usuario_user = 'bia'"))
        ' The form is closed and the admin logged out before logging in as bia.
        f.Close()
        Clique("btnLogin")
        Entra("bia", "s2")
        Assert.Equal("Nome: Bia Lima", Texto("lblInfoUserNome"))
        Assert.False(Visivel("pnlAdm"))
    End Sub

    ' frmInfoUser lists the users with their projects and logins; ticking a project links it to the user.
    <Fact>
    Public Sub VeUsuariosComProjetosELogins()
        Abre()
        NovoProjeto("Projeto A")
        NovoProjeto("Projeto_A")
        NovoUsuario("Bia Lima", "bia", "s2", 3)
        Entra("ana", "s1")
        Clique("btnInfoUser")
        Dim f = Aberto(Of frmInfoUser)()
        Dim lst = Ctl(Of ListBox)(f, "lstboxUser")
        Dim chk = Ctl(Of CheckedListBox)(f, "chklstProjetos")
        ' The list shows login names, not full names.
        Assert.Equal({"ana", "bia"}, lst.Items.Cast(Of String).ToArray())
        lst.SelectedIndex = 0
        Assert.Equal("Ana Souza", Ctl(Of Label)(f, "lblNome").Text)
        Assert.Equal("Administrador", Ctl(Of Label)(f, "lblPermissao").Text)
        ' One login, from the Entra above.
        Assert.Equal("1", Ctl(Of Label)(f, "lblQtdLogin").Text)
        Assert.True(chk.GetItemChecked(0))
        lst.SelectedIndex = 1
        Assert.Equal("Experimentador", Ctl(Of Label)(f, "lblPermissao").Text)
        Assert.Equal("0", Ctl(Of Label)(f, "lblQtdLogin").Text)
        Assert.Equal("Projeto A", chk.Items(0))
        Assert.False(chk.GetItemChecked(0))
        chk.SetItemChecked(0, True)
        Ui.Run(Sub() Ctl(Of Button)(f, "btnAtualizaProj").PerformClick())
        Assert.Contains("Atualização Realizada com sucesso!", Ui.Mensagens.Last())
        ' Selecting another user and back reloads bia's data, so the ticks shown come from the
        ' database and not from what was clicked.
        lst.SelectedIndex = 0
        lst.SelectedIndex = 1
        Assert.True(chk.GetItemChecked(0))
        ' A title is matched as it is, so "Projeto_A" is the project given.
        Assert.Equal("Projeto_A", chk.Items(1))
        ' The second project is ticked while the first stays ticked, and both are saved together.
        chk.SetItemChecked(1, True)
        Ui.Run(Sub() Ctl(Of Button)(f, "btnAtualizaProj").PerformClick())
        lst.SelectedIndex = 0
        lst.SelectedIndex = 1
        Assert.True(chk.GetItemChecked(1))
    End Sub

    <Fact>
    Public Sub EditaUsuario()
        Abre()
        NovoUsuario("Bia Lima", "bia", "s2", 3)
        Entra("ana", "s1")
        Clique("btnInfoUser")
        Dim f = Aberto(Of frmInfoUser)()
        Dim lst = Ctl(Of ListBox)(f, "lstboxUser")
        ' Index 1 is bia, as the list order in VeUsuariosComProjetosELogins shows.
        lst.SelectedIndex = 1
        Dim strUsuario As String = Nothing
        ' btnAlterarUser opens frmCadUser through onForm. The user name read first shows the form
        ' opened loaded with bia's data.
        Ui.Run(Sub() Ctl(Of Button)(f, "btnAlterarUser").PerformClick(),
               Sub(e)
                   If TypeOf e IsNot frmCadUser Then Return
                   strUsuario = Ctl(Of TextBox)(e, "txtUsuario").Text
                   Preenche(e, "txtNome", "Bia Lima Costa", "txtSenha", "s3", "txtSenha2", "s3")
                   Clica(e, "btnCadUser")
               End Sub)
        Assert.Equal("bia", strUsuario)
        Assert.Contains("Registro Alterado com Sucesso !", Ui.Mensagens.Last())
        ' Name and password change while the access level stays 3.
        Assert.True(Usuario("Bia Lima Costa", "bia", "s3", 3))
        lst.SelectedIndex = 1
        Assert.Equal("Bia Lima Costa", Ctl(Of Label)(f, "lblNome").Text)
    End Sub

    <Fact>
    Public Sub ExcluiUsuario()
        Abre()
        NovoUsuario("Bia Lima", "bia", "s2", 3)
        Entra("ana", "s1")
        Clique("btnInfoUser")
        Dim f = Aberto(Of frmInfoUser)()
        Dim lst = Ctl(Of ListBox)(f, "lstboxUser")
        lst.SelectedIndex = 1
        ' "Yes" answers the confirmation box. Otherwise the first button would be clicked.
        Ui.Run(Sub() Ctl(Of Button)(f, "btnExcluirUser").PerformClick(), resposta:="Yes")
        Assert.Equal({"ana"}, lst.Items.Cast(Of String).ToArray())
        Assert.False(Usuario("Bia Lima", "bia", "s2", 3))
    End Sub

    ' frmMudaSenha stores the new password; the next login takes it.
    <Fact>
    Public Sub MudaSenha()
        Abre()
        Entra("ana", "s1")
        ' The current password must be typed along with the new one twice.
        Clique("btnAlteraSenha", Sub(f)
                                     If TypeOf f IsNot frmMudaSenha Then Return
                                     Preenche(f, "txtSenhaAtual", "s1", "txtSenhaNova1", "n1", "txtSenhaNova2", "n1")
                                     Clica(f, "btnAlterar")
                                 End Sub)
        Assert.Contains("Senha Alterada com Sucesso !", Ui.Mensagens.Last())
        Assert.True(Usuario("Ana Souza", "ana", "n1", 1))
        Clique("btnLogin")
        Entra("ana", "n1")
        Assert.Equal("Login Realizado.", Texto("lblInfoLogin"))
    End Sub

    ' A project made in frmCadProj appears in the tree; selecting it shows its details.
    <Fact>
    Public Sub CadastraProjeto()
        Abre()
        Entra("ana", "s1")
        Clique("btnCadProjeto", Sub(f)
                                    If TypeOf f IsNot frmCadProj Then Return
                                    Preenche(f, "txtTituloProj", "Projeto A", "txtAgFin", "CNPq", "txtDescProj", "Esquemas")
                                    ' Saving and closing happen in one callback, so the dialog is
                                    ' gone before the next click.
                                    Clica(f, "btnCadProj", "btnFecharCadProj")
                                End Sub)
        Assert.Contains("Cadastrado com sucesso!", Ui.Mensagens.Last())
        Seleciona("Projeto A")
        Assert.True(Visivel("pnlInfoTreeViewProjeto"))
        Assert.Equal("Projeto A", Texto("lblTituloProj"))
        Assert.Equal("CNPq", Texto("lblAgFinProj"))
        Assert.Equal("Esquemas", Texto("lblDescProj"))
        ' The date is compared in the current culture's short date format.
        Assert.Equal(FormatDateTime(Today, DateFormat.ShortDate), Texto("lblDataCadProj"))
        Assert.Equal("CNPq", Projeto("Projeto A").AgenciaFinanciadora)
    End Sub

    <Fact>
    Public Sub EditaProjeto()
        Abre()
        NovoProjeto("Projeto A")
        Entra("ana", "s1")
        Seleciona("Projeto A")
        Dim strTitulo As String = Nothing
        Clique("btnEditProj", Sub(f)
                                  If TypeOf f IsNot frmCadProj Then Return
                                  ' The title is read before typing to show the form opened with
                                  ' the selected project.
                                  strTitulo = Ctl(Of TextBox)(f, "txtTituloProj").Text
                                  Preenche(f, "txtTituloProj", "Projeto B", "txtDescProj", "Esquemas concorrentes")
                                  Clica(f, "btnCadProj")
                              End Sub)
        Assert.Equal("Projeto A", strTitulo)
        Seleciona("Projeto B")
        Assert.Equal("Esquemas concorrentes", Texto("lblDescProj"))
        Assert.Null(Projeto("Projeto A"))
        Assert.Equal("Esquemas concorrentes", Projeto("Projeto B").Descricao)
    End Sub

    <Fact>
    Public Sub CadastraGrupo()
        Abre()
        NovoProjeto("Projeto A")
        Entra("ana", "s1")
        Seleciona("Projeto A")
        Clique("btnAddGrupo", Sub(f)
                                  If TypeOf f IsNot frmCadGrupo Then Return
                                  Preenche(f, "txtNome", "G1", "txtDescricao", "linha de base")
                                  Clica(f, "btnCadGrupo")
                                  ' The second save reuses "G1" in the same project, so it must be
                                  ' refused.
                                  Preenche(f, "txtNome", "G1", "txtDescricao", "outro")
                                  Clica(f, "btnCadGrupo", "btnClose")
                              End Sub)
        ' Count - 2 is the first save's message, and the last one is the refusal.
        Assert.Contains("Cadastro realizado com sucesso!", Ui.Mensagens(Ui.Mensagens.Count - 2))
        Assert.Contains("Já existe um Grupo com  esse nome no Projeto.", Ui.Mensagens.Last())
        Assert.Single(No("Projeto A").Nodes)
        Seleciona("Projeto A", "G1")
        Assert.True(Visivel("pnlInfoTreeViewGrupo"))
        Assert.Equal("G1", Texto("lblNickGrupo"))
        Assert.Equal("linha de base", Texto("lblDescricaoGrupo"))
        ' The node's Tag holds the group id, which is used here to read the stored row.
        Assert.Equal("linha de base", Grupo(CInt(No("Projeto A", "G1").Tag)).Descricao)
    End Sub

    ' A name another group of the same project has is refused; one a group of another project has is not.
    <Fact>
    Public Sub EditaGrupo()
        Abre()
        Dim intProjeto = NovoProjeto("Projeto A")
        Dim intGrupo = NovoGrupo(intProjeto, "G1")
        NovoGrupo(intProjeto, "G3")
        NovoGrupo(NovoProjeto("Projeto B"), "G2")
        Entra("ana", "s1")
        Seleciona("Projeto A", "G1")
        Dim strNome As String = Nothing
        Clique("btnEditGrupo", Sub(f)
                                   If TypeOf f IsNot frmCadGrupo Then Return
                                   strNome = Ctl(Of TextBox)(f, "txtNome").Text
                                   ' G3 belongs to the same project, so it is refused. G2 belongs
                                   ' to Projeto B, so it is accepted.
                                   Preenche(f, "txtNome", "G3")
                                   Clica(f, "btnCadGrupo")
                                   Preenche(f, "txtNome", "G2")
                                   Clica(f, "btnCadGrupo", "btnClose")
                               End Sub)
        Assert.Equal("G1", strNome)
        ' The whole list is compared, so Abre and the login must raise no message box at all. Only
        ' the refusal and the renaming message appear.
        Assert.Equal({"CBancoDados: Já Existe outro Grupo com esse Nome no Projeto.", "Alteração: Grupo: G2" & vbCrLf & " Alterado com sucesso!"}, Ui.Mensagens)
        Seleciona("Projeto A", "G2")
        Assert.Equal("G2", Texto("lblNickGrupo"))
        ' The rename keeps the same row: the id from NovoGrupo now holds "G2".
        Assert.Equal("G2", Grupo(intGrupo).Nome)
    End Sub

    ' frmPrincipal reuses one frmCadParticipante: the second ShowDialog opens it empty again.
    <Fact>
    Public Sub CadastraParticipante()
        Abre()
        NovoGrupo(NovoProjeto("Projeto A"), "G1")
        Entra("ana", "s1")
        Seleciona("Projeto A", "G1")
        Dim strNickAberto As String = Nothing
        Clique("btnAddPart", Sub(f)
                                 If TypeOf f IsNot frmCadParticipante Then Return
                                 Preenche(f, "txtNick", "P1", "txtNome", "Carla Dias", "txtTelefone", "1111", "txtCelular", "2222",
                                          "txtEmail", "c@d.br", "txtCurso", "Psicologia", "txtAnoCurso", "3")
                                 Ctl(Of RadioButton)(f, "rbtnFeminino").Checked = True
                                 ' A VB date literal is month/day/year, so this is 6 May 2001.
                                 Ctl(Of DateTimePicker)(f, "dtpDataNascimento").Value = #5/6/2001#
                                 Clica(f, "btnCadPart", "btnClose")
                             End Sub)
        Assert.Contains("Registro incluido com sucesso !", Ui.Mensagens.Last())
        Clique("btnAddPart", Sub(f)
                                 If TypeOf f IsNot frmCadParticipante Then Return
                                 ' Read before typing, to show the second opening starts empty.
                                 strNickAberto = Ctl(Of TextBox)(f, "txtNick").Text
                                 Preenche(f, "txtNick", "P2", "txtNome", "Davi Reis")
                                 Ctl(Of RadioButton)(f, "rbtnMasculino").Checked = True
                                 Clica(f, "btnCadPart", "btnClose")
                             End Sub)
        Assert.Equal("", strNickAberto)
        ' Both participants are under G1, in the order they were added.
        Assert.Equal({"P1", "P2"}, No("Projeto A", "G1").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
        Seleciona("Projeto A", "G1", "P1")
        Assert.True(Visivel("pnlInfoTreeViewParticipante"))
        Assert.Equal("Carla Dias", Texto("lblNomePart"))
        Assert.Equal("Feminino", Texto("lblGenero"))
        Assert.Equal("1111", Texto("lblTelefone"))
        Assert.Equal("2222", Texto("lblCellular"))
        Dim objPart = Participante(CInt(No("Projeto A", "G1", "P1").Tag))
        Assert.Equal(#5/6/2001#, objPart.DataNascimento)
        Assert.Equal("Psicologia", objPart.Curso)
    End Sub

    ' The nick of another participant of the group is refused.
    <Fact>
    Public Sub EditaParticipante()
        Abre()
        Dim intGrupo = NovoGrupo(NovoProjeto("Projeto A"), "G1")
        Dim intPart = NovoParticipante(intGrupo, "P1")
        NovoParticipante(intGrupo, "P2")
        Entra("ana", "s1")
        Seleciona("Projeto A", "G1", "P1")
        Dim strNome As String = Nothing
        Clique("btnAlterarPart", Sub(f)
                                     If TypeOf f IsNot frmCadParticipante Then Return
                                     strNome = Ctl(Of TextBox)(f, "txtNome").Text
                                     Preenche(f, "txtNick", "P2", "txtNome", "Carlos Dias", "txtCelular", "9999")
                                     Ctl(Of RadioButton)(f, "rbtnMasculino").Checked = True
                                     Clica(f, "btnCadPart")
                                     Preenche(f, "txtNick", "P1")
                                     Clica(f, "btnCadPart", "btnClose")
                                 End Sub)
        Assert.Equal("Carla Dias", strNome)
        ' Count - 2 is the refused "P2", and the last message is the save with "P1" put back.
        Assert.Contains("Já Existe outro Participante com esse Nick no Grupo.", Ui.Mensagens(Ui.Mensagens.Count - 2))
        Assert.Contains("Registro Alterado com sucesso !", Ui.Mensagens.Last())
        Seleciona("Projeto A", "G1", "P1")
        Assert.Equal("Carlos Dias", Texto("lblNomePart"))
        Assert.Equal("Masculino", Texto("lblGenero"))
        Assert.Equal("9999", Participante(intPart).Celular)
    End Sub

    ' frmDelProjeto deletes the ticked projects with their groups, participants, sessions and user links.
    <Fact>
    Public Sub ExcluiProjeto()
        Abre()
        Dim intProjeto = NovoProjeto("Projeto A")
        Dim intGrupo = NovoGrupo(intProjeto, "G1")
        Dim intPart = NovoParticipante(intGrupo, "P1")
        ' This links bia to Projeto A, which fills table_userproj and is expected to be emptied by
        ' the deletion.
        Call New Dll_User.CUser().CadastraUserProj(intProjeto, NovoUsuario("Bia Lima", "bia", "s2", 2))
        Dim objSessao As New Dll_CadCfgSessao.CCfgSessao With {.Experimentador = 1, .Participante = intPart, .Titulo = "S1", .DuracaoTempo = 10,
            .TipoPrograma = 1, .TextoInstrucaoInicial = "Leia", .Componente = 1, .Programa = 3, .ValoresPrograma = "5", .SequenciaComponentes = "1"}
        ' The session calls go through Ui.Run so any message box they show is answered and logged
        ' instead of blocking. The last call uses the IDCfgSessao left on the object by the
        ' earlier calls.
        Ui.Run(Sub()
                   objSessao.CadastroInstrucao()
                   objSessao.CadastroConfiguracaoSessao()
                   objSessao.CadastroProgramasSessao()
                   objSessao.CadastroSequenciaComponentes()
                   objSessao.CadastraDadosSessao(objSessao.IDCfgSessao, Now, "1|2|3")
               End Sub)
        NovoProjeto("Projeto B")
        ' Its title is matched as it is, so "Projeto B" stays.
        NovoProjeto("Projeto_B")
        Entra("ana", "s1")
        Clique("btnDelProjeto", Sub(f)
                                    If TypeOf f IsNot frmDelProjeto Then Return
                                    Dim chk = Ctl(Of CheckedListBox)(f, "chcklstProj")
                                    ' Items are found by their text, so list order does not
                                    ' matter.
                                    chk.SetItemChecked(chk.Items.IndexOf("Projeto A"), True)
                                    chk.SetItemChecked(chk.Items.IndexOf("Projeto_B"), True)
                                    Clica(f, "btnDel", "btnClose")
                                End Sub, "Yes")
        Assert.Contains("Operação Concluída", Ui.Mensagens.Last())
        ' Projeto B is the only node left in the tree.
        Assert.Equal({"Projeto B"}, Ctl(Of TreeView)(frm, "treeProjetos").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
        Assert.Null(Projeto("Projeto A"))
        Assert.Null(Grupo(intGrupo))
        Assert.Null(Participante(intPart))
        For Each strTabela In {"cfgsessao", "cfgprog", "seqcomp", "dados", "instrucao", "userproj"}
            ' The table name is prefixed on both sides, so a failure names the table that still
            ' has rows.
            Assert.Equal(strTabela & " 0", strTabela & " " & Banco.Valor("SELECT COUNT(*) FROM table_" & strTabela))
        Next
    End Sub

    ' btnExcluir on a group deletes it with its participants.
    <Fact>
    Public Sub ExcluiGrupo()
        Abre()
        Dim intGrupo = NovoGrupo(NovoProjeto("Projeto A"), "G1")
        Dim intPart = NovoParticipante(intGrupo, "P1")
        Entra("ana", "s1")
        Seleciona("Projeto A", "G1")
        ' The delete button's caption names the selected node.
        Assert.Equal("Excluir: G1", Texto("btnExcluir"))
        Clique("btnExcluir", strResposta:="Yes")
        Assert.Contains("Operação Concluída", Ui.Mensagens.Last())
        ' The project node stays with no children.
        Assert.Empty(No("Projeto A").Nodes)
        Assert.Null(Grupo(intGrupo))
        Assert.Null(Participante(intPart))
    End Sub

    <Fact>
    Public Sub ExcluiParticipante()
        Abre()
        Dim intPart = NovoParticipante(NovoGrupo(NovoProjeto("Projeto A"), "G1"), "P1")
        Entra("ana", "s1")
        Seleciona("Projeto A", "G1", "P1")
        Assert.Equal("Excluir: P1", Texto("btnExcluir"))
        Clique("btnExcluir", strResposta:="Yes")
        Assert.Contains("Operação Concluída", Ui.Mensagens.Last())
        ' The group node stays with no children.
        Assert.Empty(No("Projeto A", "G1").Nodes)
        Assert.Null(Participante(intPart))
    End Sub

    <Fact>
    Public Sub Sobre()
        Abre()
        Dim strNome As String = Nothing
        ' "Button2" is the control's name as it stands.
        Clique("Button2", Sub(f)
                              If TypeOf f IsNot frmSobre Then Return
                              strNome = Ctl(Of Label)(f, "lblNome").Text
                              ' Closing the dialog lets the click, and with it Ui.Run, return.
                              f.Close()
                          End Sub)
        Assert.Equal("ProgRefV4", strNome)
    End Sub

End Class
