' 006's classes and forms on a fresh database made from the shipped schema (BDados\DBProgrefv4.sql).
Public Class BancoDadosTests

    Public Sub New()
        Banco.Novo()
    End Sub

    <Fact>
    Public Sub CadastroUser_EncontraEExclui()
        Dim objUser As New CBancoDados.Dll_User.CUser
        Assert.False(objUser.BuscaAdm())
        Dim id = CadastraUsuario("Bruno", "bruno", "123", 3)
        Assert.True(objUser.BuscaAdm())
        Assert.True(objUser.BuscaUser("Bruno", "bruno", "123", 3))
        Assert.False(objUser.BuscaUser("Bruno", "bruno", "124", 3))
        Assert.Equal("bruno|(31) 5555-0000|3", Valor("SELECT usuario_user || '|' || telefone_user || '|' || acesso_user FROM table_user"))
        objUser.DeletaUser(id)
        Assert.False(objUser.BuscaUser("Bruno", "bruno", "123", 3))
        Assert.Empty(Ui.Mensagens)
    End Sub

    <Fact>
    Public Sub Login_RegistraEntradaERecusaSenhaErrada()
        Dim id = CadastraUsuario("Ana Lima", "ana", "segredo", 1)
        Dim objLogin As New CBancoDados.Dll_User.CUser
        Ui.Run(Sub() objLogin.login(), Sub(f) Entra(f, "ANA", "segredo"))
        Assert.Equal(id, objLogin.IDNum)
        Assert.Equal("Ana Lima", objLogin.Nome)
        Assert.Equal(1, objLogin.PermissaoAcesso)
        Assert.Equal(Date.Today, objLogin.DtInsc.Date)
        Assert.Equal("1", Valor("SELECT COUNT(*) FROM table_login WHERE iduser_login = " & id))

        Ui.Run(Sub() objLogin.logout())
        Assert.Equal(0, objLogin.PermissaoAcesso)
        Assert.Contains(Ui.Mensagens, Function(m) m.Contains("Logout realizado"))

        Dim objOutro As New CBancoDados.Dll_User.CUser
        Ui.Run(Sub() objOutro.login(), Sub(f) Entra(f, "ana", "errada"))
        Assert.Equal(0, objOutro.PermissaoAcesso)
        Assert.Contains(Ui.Mensagens, Function(m) m.Contains("Senha ou Usuário não confere"))
        Assert.Equal("1", Valor("SELECT COUNT(*) FROM table_login"))
    End Sub

    <Fact>
    Public Sub Projeto_CadastraEditaEApareceNaArvore()
        Dim idUser = CadastraUsuario("Carla", "carla", "1", 2)
        Dim objCadProj As New CBancoDados.frmCadProj
        Dim intCadastrados As Integer
        AddHandler objCadProj.ProjetoCadastrado, Sub() intCadastrados += 1
        objCadProj.limpaFrm()
        objCadProj.Usuario = idUser
        objCadProj.PermissaoUser = 2
        Ui.Run(Sub() objCadProj.ShowDialog(), Sub(f)
                                                                  Ui.Ctl(Of TextBox)(f, "txtTituloProj").Text = "Esquemas"
                                                                  Ui.Ctl(Of TextBox)(f, "txtAgFin").Text = "CNPq"
                                                                  Ui.Ctl(Of TextBox)(f, "txtDescProj").Text = "Estudo"
                                                                  Ui.Ctl(Of Button)(f, "btnCadProj").PerformClick()
                                                                  Ui.Ctl(Of Button)(f, "btnFecharCadProj").PerformClick()
                                                              End Sub)
        Assert.Equal(1, intCadastrados)
        Dim objProjeto As New CBancoDados.Dll_Projeto.CProjeto
        Dim tree As New TreeView
        objProjeto.FillTreeViewNodes(idUser, tree, False)
        Assert.Equal({"Esquemas"}, tree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))

        Dim objEditProj As New CBancoDados.frmCadProj
        objEditProj.IDProjetoEdit = CInt(tree.Nodes(0).Tag)
        Dim strCarregado As String = Nothing
        Ui.Run(Sub() objEditProj.ShowDialog(), Sub(f)
                                                                   strCarregado = Ui.Ctl(Of TextBox)(f, "txtAgFin").Text
                                                                   Ui.Ctl(Of TextBox)(f, "txtTituloProj").Text = "Esquemas de reforço"
                                                                   Ui.Ctl(Of Button)(f, "btnCadProj").PerformClick()
                                                               End Sub)
        Assert.Equal("CNPq", strCarregado)
        objProjeto.FillTreeViewNodes(idUser, tree, False)
        Assert.Equal({"Esquemas de reforço"}, tree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        Assert.DoesNotContain(Ui.Mensagens, Function(m) m.StartsWith("Erro"))
    End Sub

    <Fact>
    Public Sub GrupoEParticipante_AparecemNaArvore()
        Dim idAdm = CadastraUsuario("Ana", "ana", "1", 1)
        Dim idProj = CadastraProjeto("Esquemas")
        Dim objCadGrupo As New CBancoDados.frmCadGrupo
        objCadGrupo.ResetForm()
        objCadGrupo.IDProjeto = idProj
        Ui.Run(Sub() objCadGrupo.ShowDialog(), Sub(f)
                                                                   Ui.Ctl(Of TextBox)(f, "txtNome").Text = "Turma A"
                                                                   Ui.Ctl(Of TextBox)(f, "txtDescricao").Text = "manhã"
                                                                   Ui.Ctl(Of Button)(f, "btnCadGrupo").PerformClick()
                                                                   Ui.Ctl(Of Button)(f, "btnClose").PerformClick()
                                                               End Sub)
        Dim tree As New TreeView
        Dim objProjeto As New CBancoDados.Dll_Projeto.CProjeto
        objProjeto.FillTreeViewNodes(idAdm, tree, True)
        Dim idGrupo = CInt(tree.Nodes(0).Nodes(0).Tag)
        CadastraParticipante(idGrupo, "P01")

        objProjeto.FillTreeViewNodes(idAdm, tree, True)
        Assert.Equal("Esquemas", tree.Nodes(0).Text)
        Assert.Equal("Turma A", tree.Nodes(0).Nodes(0).Text)
        Assert.Equal("P01", tree.Nodes(0).Nodes(0).Nodes(0).Text)
        Dim objPart As New CBancoDados.Dll_Participante.CParticipante With {.IDParticipante = CInt(tree.Nodes(0).Nodes(0).Nodes(0).Tag)}
        Assert.True(objPart.BuscaParticipante())
        Assert.Equal("Paula", objPart.Nome)
        Assert.True(objPart.Genero)
        Assert.Equal({"Cadastro realizado com sucesso!"}, Ui.Mensagens.Select(Function(m) m.Substring(m.IndexOf(": ") + 2)))
    End Sub

    <Fact>
    Public Sub DeletaProjeto_ApagaEmCascata()
        CadastraUsuario("Ana", "ana", "1", 1)
        Dim idProj = CadastraProjeto("Apagar")
        CadastraProjeto("Manter")
        Dim objGrupo As New CBancoDados.Dll_Grupo.CGrupo With {.IDProjeto = idProj, .Nome = "G", .Descricao = ""}
        Ui.Run(Sub() objGrupo.CadastraGrupo())
        Dim idPart = CadastraParticipante(objGrupo.IDGrupo, "P01")
        Dim objSessao = NovaSessao(idPart, "S1")
        Ui.Run(Sub() objSessao.CadastroInstrucao())
        CadastraSessao(objSessao)
        Ui.Mensagens.Clear()

        Dim objDelProj As New CBancoDados.frmDelProjeto
        Ui.Run(Sub() objDelProj.ShowDialog(), Sub(f)
                                                                  Dim lista = Ui.Ctl(Of CheckedListBox)(f, "chcklstProj")
                                                                  lista.SetItemChecked(lista.Items.IndexOf("Apagar"), True)
                                                                  Ui.Ctl(Of Button)(f, "btnDel").PerformClick()
                                                                  Ui.Ctl(Of Button)(f, "btnClose").PerformClick()
                                                              End Sub, "Yes")
        Assert.Equal("Manter", Valor("SELECT group_concat(Titulo_proj) FROM table_projeto"))
        For Each tabela In {"grupo", "participante", "cfgsessao", "cfgprog", "seqcomp", "dados", "instrucao"}
            Assert.Equal(tabela & " 0", tabela & " " & Valor("SELECT COUNT(*) FROM table_" & tabela))
        Next
        Assert.Equal(2, Ui.Mensagens.Count)
    End Sub

    <Fact>
    Public Sub ExcluirSessao_ApagaAInstrucaoDaPropriaSessao()
        Dim objPrimeira = NovaSessao(1, "S1")
        Dim objSegunda = NovaSessao(1, "S2")
        Ui.Run(Sub() objPrimeira.CadastroInstrucao())
        Ui.Run(Sub() objSegunda.CadastroInstrucao())
        CadastraSessao(objSegunda)
        CadastraSessao(objPrimeira)
        Assert.Equal("2", Valor("SELECT instrucaoini_cfgsessao FROM table_cfgsessao WHERE id_cfgsessao = 1"))

        Dim objDel As New CBancoDados.Dll_Projeto.CProjeto
        Ui.Run(Sub() objDel.ExcluirSessao(1))
        Assert.Equal("1", Valor("SELECT group_concat(id_inst) FROM table_instrucao"))
        Assert.Equal("2", Valor("SELECT group_concat(idcfgsessao_seqcomp) FROM table_seqcomp"))
        Assert.Equal("2", Valor("SELECT group_concat(id_cfgsessao) FROM table_cfgsessao"))
        Assert.Empty(Ui.Mensagens)
    End Sub

    <Fact>
    Public Sub Busca_MostraUsuariosEProjetos()
        CadastraUsuario("Ana", "ana", "1", 1)
        CadastraUsuario("Bruno", "bruno", "2", 3)
        CadastraProjeto("Esquemas")
        Dim objBusca As New CBancoDados.frmBusca
        Dim lista As String = "", detalheUser As String = "", detalheProj As String = ""
        Ui.Run(Sub()
                   objBusca.Show()
                   Ui.Ctl(Of RadioButton)(objBusca, "rdbtnUser").Checked = True
                   Ui.Ctl(Of TextBox)(objBusca, "txtBusca").Text = "RUN"
                   Ui.Ctl(Of Button)(objBusca, "btnPesquisar").PerformClick()
                   lista = String.Join("|", Ui.Ctl(Of ListBox)(objBusca, "lstboxListaDados").Items.Cast(Of Object))
                   detalheUser = Ui.Ctl(Of RichTextBox)(objBusca, "rtxtDetalhe").Text
                   Ui.Ctl(Of RadioButton)(objBusca, "rdbtnProjeto").Checked = True
                   Ui.Ctl(Of Button)(objBusca, "btnListaTudo").PerformClick()
                   lista &= "|" & String.Join("|", Ui.Ctl(Of ListBox)(objBusca, "lstboxListaDados").Items.Cast(Of Object))
                   detalheProj = Ui.Ctl(Of RichTextBox)(objBusca, "rtxtDetalhe").Text
                   objBusca.Close()
               End Sub)
        Assert.Equal("Bruno|Esquemas", lista)
        Assert.Contains("Permissão: EXPERIMENTADOR", detalheUser)
        Assert.Contains("Data do Registro: " & Date.Today.ToShortDateString, detalheUser)
        Assert.Contains("Data do Cadastro: " & Date.Today.ToShortDateString, detalheProj)
        Assert.Empty(Ui.Mensagens)
    End Sub

    ' ---- setting up rows through 006's classes, and reading rows back ----

    Private Function CadastraUsuario(nome As String, usuario As String, senha As String, acesso As Integer) As Integer
        Dim objUser As New CBancoDados.Dll_User.CUser With {.Nome = nome, .Usuario = usuario, .Senha = senha,
            .Email = usuario & "@exemplo.org", .Telefone = "(31) 5555-0000", .PermissaoAcesso = acesso}
        Ui.Run(Sub() objUser.CadastroUser())
        Return objUser.IDNum
    End Function

    Private Function CadastraProjeto(titulo As String) As Integer
        Dim objProjeto As New CBancoDados.Dll_Projeto.CProjeto With {.ADM = True, .TituloProjeto = titulo, .AgenciaFinanciadora = "", .Descricao = ""}
        Ui.Run(Sub() objProjeto.CadastroProjeto(False))
        Return objProjeto.IDProj
    End Function

    Private Function CadastraParticipante(idGrupo As Integer, nick As String) As Integer
        Dim objPart As New CBancoDados.Dll_Participante.CParticipante With {.IDGrupo = idGrupo, .Nick = nick, .Nome = "Paula",
            .Genero = True, .Telefone = "", .Celular = "", .Email = "", .DataNascimento = #1/2/2000#, .Curso = "Psicologia", .AnoCurso = "2"}
        Ui.Run(Sub() objPart.CadastraParticipante(False))
        Return objPart.IDParticipante
    End Function

    Private Function NovaSessao(idPart As Integer, titulo As String) As CBancoDados.Dll_CadCfgSessao.CCfgSessao
        Return New CBancoDados.Dll_CadCfgSessao.CCfgSessao With {.Experimentador = 1, .Participante = idPart, .Titulo = titulo,
            .DuracaoTempo = 10, .DuracaoReforco = 500, .TipoPrograma = 3, .TextoInstrucaoInicial = "Instrução de " & titulo}
    End Function

    ' The session row, one program, the component sequence and one collected record.
    Private Sub CadastraSessao(objSessao As CBancoDados.Dll_CadCfgSessao.CCfgSessao)
        Ui.Run(Sub()
                   objSessao.CadastroConfiguracaoSessao()
                   objSessao.Componente = 1
                   objSessao.Programa = 3
                   objSessao.ValoresPrograma = "5"
                   objSessao.CadastroProgramasSessao()
                   objSessao.SequenciaComponentes = "1|2|"
                   objSessao.CadastroSequenciaComponentes()
                   objSessao.CadastraDadosSessao(objSessao.IDCfgSessao, Date.Now, "1|2|3")
               End Sub)
    End Sub

    Private Shared Sub Entra(f As Form, usuario As String, senha As String)
        Ui.Ctl(Of TextBox)(f, "txtUser").Text = usuario
        Ui.Ctl(Of TextBox)(f, "txtSenha").Text = senha
        Ui.Ctl(Of Button)(f, "btnLogin").PerformClick()
    End Sub

End Class
