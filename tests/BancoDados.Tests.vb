' 006's classes and forms on a fresh database made from the shipped schema (BDados\DBProgrefv4.sql).
Public Class BancoDadosTests

    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so every test starts from Banco.Novo, and the ids
    ''' the asserts expect, such as 1 and 2, rely on no earlier rows.
    ''' </summary>
    Public Sub New()
        Banco.Novo()
    End Sub

    <Fact>
    Public Sub ExcluirSessao_ApagaAInstrucaoDaPropriaSessao()
        ' The two sessions differ only in title, and so in instruction text; both belong to
        ' experimenter 1 and participant 1.
        Dim objPrimeira = NovaSessao(1, "S1")
        Dim objSegunda = NovaSessao(1, "S2")
        ' The instructions are saved in this order, so the first object's instruction gets id 1
        ' and the second object's gets id 2.
        Ui.Run(Sub() objPrimeira.CadastroInstrucao())
        Ui.Run(Sub() objSegunda.CadastroInstrucao())
        ' Saving the second session first crosses the ids: session 1 points to instruction 2 and
        ' session 2 to instruction 1. Deleting session 1 must therefore follow its own link and
        ' not match the ids.
        CadastraSessao(objSegunda)
        CadastraSessao(objPrimeira)
        Assert.Equal("2", Valor("SELECT instrucaoini_cfgsessao FROM table_cfgsessao WHERE id_cfgsessao = 1"))

        Dim objDel As New CBancoDados.Dll_Projeto.CProjeto
        Ui.Run(Sub() objDel.ExcluirSessao(1))
        ' Only instruction 1, the one of session 2, is left; group_concat joins the remaining ids
        ' with commas, so a single survivor reads as a bare id.
        Assert.Equal("1", Valor("SELECT group_concat(id_inst) FROM table_instrucao"))
        ' The sequence row and the session row of session 1 are gone, while those of session 2
        ' stay.
        Assert.Equal("2", Valor("SELECT group_concat(idcfgsessao_seqcomp) FROM table_seqcomp"))
        Assert.Equal("2", Valor("SELECT group_concat(id_cfgsessao) FROM table_cfgsessao"))
        Assert.Empty(Ui.Mensagens)
    End Sub

    <Fact>
    Public Sub Busca_MostraUsuariosEProjetos()
        ' The search text "RUN" is part of the second user's name but not of the first, so one hit
        ' is expected, and it also shows that the search ignores case.
        CadastraUsuario("Ana", "ana", "1", 1)
        CadastraUsuario("Bruno", "bruno", "2", 3)
        CadastraProjeto("Esquemas")
        Dim objBusca As New CBancoDados.frmBusca
        Dim lista As String = "", detalheUser As String = "", detalheProj As String = ""
        Ui.Run(Sub()
                   objBusca.Show()
                   ' The radio button chooses which list the search covers: users first, then
                   ' projects.
                   Ui.Ctl(Of RadioButton)(objBusca, "rdbtnUser").Checked = True
                   Ui.Ctl(Of TextBox)(objBusca, "txtBusca").Text = "RUN"
                   Ui.Ctl(Of Button)(objBusca, "btnPesquisar").PerformClick()
                   lista = String.Join("|", Ui.Ctl(Of ListBox)(objBusca, "lstboxListaDados").Items.Cast(Of Object))
                   ' The detail is read straight after the search; the assert below expects access
                   ' level 3 printed as "Permissão: EXPERIMENTADOR".
                   detalheUser = Ui.Ctl(Of RichTextBox)(objBusca, "rtxtDetalhe").Text
                   Ui.Ctl(Of RadioButton)(objBusca, "rdbtnProjeto").Checked = True
                   ' btnListaTudo lists every project even though the box still holds "RUN", so
                   ' "Esquemas", the only project, is the only item.
                   Ui.Ctl(Of Button)(objBusca, "btnListaTudo").PerformClick()
                   lista &= "|" & String.Join("|", Ui.Ctl(Of ListBox)(objBusca, "lstboxListaDados").Items.Cast(Of Object))
                   detalheProj = Ui.Ctl(Of RichTextBox)(objBusca, "rtxtDetalhe").Text
                   objBusca.Close()
               End Sub)
        Assert.Equal("Bruno|Esquemas", lista)
        Assert.Contains("Permissão: EXPERIMENTADOR", detalheUser)
        ' The check compares with today's short date in the current culture, so it holds only if
        ' the row was written on the same day.
        Assert.Contains("Data do Registro: " & Date.Today.ToShortDateString, detalheUser)
        Assert.Contains("Data do Cadastro: " & Date.Today.ToShortDateString, detalheProj)
        Assert.Empty(Ui.Mensagens)
    End Sub

    ' ---- setting up rows through 006's classes, and reading rows back ----

    Private Function CadastraUsuario(nome As String, usuario As String, senha As String, acesso As Integer) As Integer
        ' The email is built from the login, so each user gets a distinct address.
        Dim objUser As New CBancoDados.Dll_User.CUser With {.Nome = nome, .Usuario = usuario, .Senha = senha,
            .Email = usuario & "@exemplo.org", .Telefone = "(31) 5555-0000", .PermissaoAcesso = acesso}
        Ui.Run(Sub() objUser.CadastroUser())
        ' Returns the id left on the object after the save; neither this value nor
        ' CadastraProjeto's is used by the tests above.
        Return objUser.IDNum
    End Function

    Private Function CadastraProjeto(titulo As String) As Integer
        Dim objProjeto As New CBancoDados.Dll_Projeto.CProjeto With {.ADM = True, .TituloProjeto = titulo, .AgenciaFinanciadora = "", .Descricao = ""}
        Ui.Run(Sub() objProjeto.CadastroProjeto(False))
        Return objProjeto.IDProj
    End Function

    Private Function NovaSessao(idPart As Integer, titulo As String) As CBancoDados.Dll_CadCfgSessao.CCfgSessao
        ' Only the participant and title vary; program type 3 and the timing values are the same
        ' for every session, and the instruction text embeds the title.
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
                   ' The sequence uses ids separated by "|" with a trailing bar, one per
                   ' component.
                   objSessao.SequenciaComponentes = "1|2|"
                   objSessao.CadastroSequenciaComponentes()
                   ' The collected record is filed under IDCfgSessao, so the session row must
                   ' already be saved by CadastroConfiguracaoSessao above.
                   objSessao.CadastraDadosSessao(objSessao.IDCfgSessao, Date.Now, "1|2|3")
               End Sub)
    End Sub

End Class
