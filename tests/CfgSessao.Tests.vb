' Configuring sessions from ProgRefV4's main window (btnCfgNewSessao -> frmCadCfgSessao), their summary
' (btnResumo) and the repetition of a done session (btnRepetirCfgSessao), both frmRepeatCadCfgSessao,
' on a fresh database with one administrator, project, group and participant.
Public Class CfgSessaoTests
    Implements IDisposable

    ''' <summary>
    ''' The main window for one test: shown and logged into by the constructor, then closed by
    ''' Dispose.
    ''' </summary>
    Private ReadOnly frm As ProgRefV4.frmPrincipal

    Public Sub New()
        Banco.Novo()
        Call New CBancoDados.Dll_User.CUser().BuscaAdm()    ' the stand-in makes the database from the schema
        ' The raw inserts give values by position, so they follow the column order of the shipped
        ' schema; using id 1 throughout leaves one node at each level of the tree.
        Executa("INSERT INTO table_user VALUES (1, 'Ana Lima', 'ana@lab.br', '3333', 'ana', '123', '2026-01-01 10:00:00', 1)")
        Executa("INSERT INTO table_projeto VALUES (1, 'Esquemas', 'CNPq', 'Estudo', '2026-01-01 10:00:00')")
        Executa("INSERT INTO table_grupo VALUES (1, 1, 'G1', 'Grupo 1')")
        ' The participant's code "P01" is what the session forms show in lblInfoParticipante.
        Executa("INSERT INTO table_participante VALUES (1, 1, 'P01', 'Pedro Souza', 0, '', '', 'p@lab.br', '2000-05-01 00:00:00', 'Psicologia', '2')")
        frm = New ProgRefV4.frmPrincipal
        frm.Show()
        ' The second lambda fills the login form with the credentials of the user row inserted
        ' above and submits it.
        Ui.Run(Sub() Clica(frm, "btnLogin"), Sub(f)
                                                  Digita(f, "txtUser", "ana")
                                                  Digita(f, "txtSenha", "123")
                                                  Clica(f, "btnLogin")
                                              End Sub)
        SelecionaParticipante()
    End Sub

    ' Selects the participant in the tree, which fills its lists of done and configured sessions.
    Private Sub SelecionaParticipante()
        Dim tree = Ui.Ctl(Of TreeView)(frm, "treeProjetos")
        ' Selecting the root before the leaf makes the leaf a real change of selection, so its
        ' lists reload even when tests call this again after inserting rows.
        tree.SelectedNode = tree.Nodes(0)
        ' The path runs project, then group, then participant, each the first node of its level.
        tree.SelectedNode = tree.Nodes(0).Nodes(0).Nodes(0)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Close()
        frm.Dispose()
    End Sub

    <Fact>
    Public Sub SessaoSimples_FR5_10Minutos_Pontos_ComInstrucaoInicial()
        Dim strParticipante As String = Nothing
        Configura(Sub(f)
                      strParticipante = Ui.Ctl(Of Label)(f, "lblInfoParticipante").Text
                      Marca(f, "rbtnProgSimples")
                      Digita(f, "txtTitulo", "Linha de base")
                      Digita(f, "txtDurTempo", "10")
                      ' FR with value 5 is saved as program 3 and value 5, and the summary prints
                      ' it as "FR 5".
                      Marca(f, "rbtnFR1")
                      Digita(f, "txtValorFixo1", "5")
                      ' The instruction dialog this opens is handled by the second lambda; saving
                      ' it creates instruction 1, which the session row then points to.
                      Clica(f, "btnCfgInstrucao")
                  End Sub,
                  Sub(g)
                      Digita(g, "txtInstrucao", "Clique no botão para ganhar pontos.")
                      Clica(g, "btnCadastrar")
                  End Sub)
        Assert.Equal("P01", strParticipante)
        ' This expects experimenter 1, participant 1, 10 minutes, no reinforcement limit (0),
        ' program type 1 for a simple program, instruction 1, and collection 0.
        Assert.Equal("1|1|Linha de base|10|0|1|1|0", Linhas("SELECT idexp_cfgsessao, Idpart_cfgsessao, titulo_cfgsessao, durtempo_cfgsessao, durreforco_cfgsessao, tipoprog_cfgsessao, instrucaoini_cfgsessao, coleta_cfgsessao FROM table_cfgsessao"))
        Assert.Equal("1|Clique no botão para ganhar pontos.", Linhas("SELECT id_inst, texto_inst FROM table_instrucao"))
        ' The points panel is saved on, with point type False and increment 1, which the summary
        ' prints as 1 point per reinforcement.
        Assert.Equal("1|0|3|5|True|False|1", Linhas("SELECT idcfgSessao_cfgprog, comp_cfgprog, programa_cfgprog, valor_cfgprog, painelpontos_cfgprog, tipopontos_cfgprog, incrementopontos_cfgprog FROM table_cfgprog"))
        Dim strResumo = Resumo("Linha de base")
        Assert.Contains("Tempo: 00 h 10 min", strResumo)
        Assert.Contains("Tipo: Programa Simples", strResumo)
        Assert.Contains("Programa: FR 5", strResumo)
        Assert.Contains("Painel de Pontos: SIM; 1 (pontos) a cada reforço", strResumo)
        Assert.Contains("Instrução Inicial: Clique no botão para ganhar pontos.", strResumo)
        Assert.Empty(Ui.Mensagens)
    End Sub

    <Fact>
    Public Sub SessaoTandem_TerminaPorReforcos_ComRespostaDeConsumacao()
        Dim strLH As String = Nothing
        Configura(Sub(f)
                      Marca(f, "rbtnProgSimples")
                      Digita(f, "txtTitulo", "Tandem")
                      ' Choosing reinforcements as the end criterion and clearing time saves
                      ' durtempo 0 and durreforco 20.
                      Marca(f, "chkbDurReforco")
                      Marca(f, "chkbTempoDur", False)
                      Digita(f, "txtDurReforco", "20")
                      Marca(f, "chkbTandem1")
                      ' Index 0 of the initial-link combo is saved as program 3, the same code FR
                      ' gets, and is summarised as "FR 3".
                      Ui.Ctl(Of ComboBox)(f, "cbProgEloIniTandem1").SelectedIndex = 0
                      Digita(f, "txtValorProgFixoELOIniTand1", "3")
                      Marca(f, "rbtnFI1")
                      ' The limited hold typed twice, its box left each time.
                      Marca(f, "chkbLH1")
                      Digita(f, "txtLH1", "2")
                      Digita(f, "txtValorFixo1", "10")
                      ' Moving to txtValorFixo1 validated 2; typing 3 replaces it and is validated
                      ' when focus moves on, so the label ends at 3.
                      Digita(f, "txtLH1", "3")
                      Marca(f, "chkbTempoLimiteRespCons1")
                      Digita(f, "txtTempoLimiteRC1", "5")
                      ' Chrono is cleared and saved False; manter operandum is left untouched yet
                      ' saved True.
                      Marca(f, "chkbCrono1", False)
                      strLH = Ui.Ctl(Of Label)(f, "lblResLHSimples").Text
                  End Sub)
        Assert.Equal("Limited Hold: 3", strLH)
        ' Tandem is program type 2, and a session configured without the instruction dialog stores
        ' -1 as its instruction.
        Assert.Equal("Tandem|0|20|2|-1", Linhas("SELECT titulo_cfgsessao, durtempo_cfgsessao, durreforco_cfgsessao, tipoprog_cfgsessao, instrucaoini_cfgsessao FROM table_cfgsessao"))
        ' Each link is its own row: comp 0 holds the initial FR 3 and comp 1 holds FI 10 (program
        ' 5), both with the consumption response and a 5 s limit.
        Assert.Equal("0|3|3|True|5|False|True;1|5|10|True|5|False|True", Linhas("SELECT comp_cfgprog, programa_cfgprog, valor_cfgprog, respconsumacao_cfgprog, tempolimiterc_cfgprog, chrono_cfgprog, manteroperandum_cfgprog FROM table_cfgprog ORDER BY comp_cfgprog"))
        Dim strResumo = Resumo("Tandem")
        Assert.Contains("Reforços: 20", strResumo)
        Assert.Contains("Programa - Elo Inicial: FR 3", strResumo)
        Assert.Contains("Programa - Segundo Elo: FI 10", strResumo)
        Assert.Contains("Resposta de Consumação: SIM; tempo limite: 5 s", strResumo)
        Assert.Contains("Continuar Cronometro: NÃO; Manter Operandum: SIM", strResumo)
        Assert.Empty(Ui.Mensagens)
    End Sub

    <Fact>
    Public Sub SessaoDoisComponentes_ListaVI_Sequencia_TrocaPorTempo_TimeOut()
        Dim strLH As String = Nothing
        Configura(Sub(f)
                      ' Multiple components are saved as program type 3.
                      Marca(f, "rbtnProgComp")
                      Digita(f, "txtTitulo", "Múltiplo")
                      Digita(f, "txtDurTempo", "10")
                      Marca(f, "rbtnFR1")
                      Digita(f, "txtValorFixo1", "5")
                      ' The second component's settings live on their own tab, so its controls are
                      ' reached only after switching.
                      Aba(f, "tbpgProg2")
                      Marca(f, "rbtnVI2")
                      ' The limited hold typed twice, its box left each time.
                      Marca(f, "chkbLH2")
                      Digita(f, "txtLH2", "4")
                      Aba(f, "tbpgSequenciaComp")
                      ' Leaving txtLH2 for another tab validates 4; coming back and typing 6
                      ' replaces it, so lblResLHComp2 shows 6.
                      Aba(f, "tbpgProg2")
                      Digita(f, "txtLH2", "6")
                      ' btnGeraListaVar2 opens the dialog the second lambda fills, which builds
                      ' the VI list.
                      Clica(f, "btnGeraListaVar2")
                      Aba(f, "tbpgSequenciaComp")
                      strLH = Ui.Ctl(Of Label)(f, "lblResLHComp2").Text
                      Digita(f, "txtCriterioTrocaTempo", "150")
                      Clica(f, "btnCompatibilidadeTroca")
                      ' Simple alternation over two components gives the sequence 1|2|1|2|.
                      Clica(f, "btnAlternacaoSimples")
                      Marca(f, "chkbTO")
                      Digita(f, "txtTO", "5")
                  End Sub,
                  Sub(g)
                      Clica(g, "RBtnFleshHoff")
                      ' An average of 30 over 5 elements yields five drawn values; they are
                      ' random, so the asserts check only the count and a band of 25 to 35 around
                      ' the mean.
                      Ui.Ctl(Of MaskedTextBox)(g, "mtxtValorMedio").Text = "30"
                      Ui.Ctl(Of MaskedTextBox)(g, "mtxtNElemento").Text = "5"
                      Clica(g, "btnCalculaProgressao")
                      Clica(g, "btnAceitar")
                  End Sub)
        Assert.Equal("Limited Hold: 6", strLH)
        Assert.Equal("Múltiplo|10|0|3", Linhas("SELECT titulo_cfgsessao, durtempo_cfgsessao, durreforco_cfgsessao, tipoprog_cfgsessao FROM table_cfgsessao"))
        ' For the VI component, valor_cfgprog holds the generator settings as key|value pairs
        ' instead of one number: AvgValue 30, NumElem 5, Distribuicao 2.
        Assert.Equal("0|3|5;1|6|AvgValue|30|NumElem|5|Distribuicao|2", Linhas("SELECT comp_cfgprog, programa_cfgprog, valor_cfgprog FROM table_cfgprog ORDER BY comp_cfgprog"))
        ' Splitting drops the empty entry after the trailing bar before parsing integers.
        Dim lstVI = Linhas("SELECT listavalores_cfgprog FROM table_cfgprog WHERE comp_cfgprog = 1").Split({"|"c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(v) CInt(v)).ToList()
        Assert.Equal(5, lstVI.Count)
        Assert.InRange(lstVI.Average(), 25, 35)
        ' One row: change every 150 s, none by reinforcement, carryover False, time-out 5, then
        ' the sequence, whose own bars make the string end in "|".
        Assert.Equal("150|0|False|5|1|2|1|2|", Linhas("SELECT tempotroca_seqcomp, reforcotroca_seqcomp, carryover_seqcomp, timeout_seqcomp, sequencia_seqcomp FROM table_seqcomp"))
        Dim strResumo = Resumo("Múltiplo")
        Assert.Contains("Componente 1: FR 5", strResumo)
        Assert.Contains("Componente 2: VI 30", strResumo)
        Assert.Contains("Sequência dos componentes: 1|2|1|2|", strResumo)
        Assert.Contains("Troca de componente a cada 150 s", strResumo)
        Assert.Contains("Time Out: 5 s", strResumo)
        Assert.Empty(Ui.Mensagens)
    End Sub

    <Fact>
    Public Sub SessaoDeTreino_GravaInicioIncrementoECriterio()
        Configura(Sub(f)
                      Marca(f, "rbtnProgSimples")
                      ' Ticking training makes the session type 7, summarised as "Treino: Programa
                      ' Simples".
                      Marca(f, "chkbTreino")
                      Digita(f, "txtTitulo", "Treino")
                      Marca(f, "rbtnFR1")
                      Digita(f, "txtValorFixo1", "2")
                      Aba(f, "tbpgTreinamento")
                      Digita(f, "txtValorIniTreino1", "2")
                      Digita(f, "txtIncTreino1", "2")
                      ' Start 2, increment 2 and criterion 10 go into listavalores_cfgprog as
                      ' "2|2|10", while valor_cfgprog keeps the FR value 2.
                      Digita(f, "txtCriterioTreino1", "10")
                  End Sub)
        ' Duration is saved as 1 though none was typed here.
        Assert.Equal("Treino|1|7", Linhas("SELECT titulo_cfgsessao, durtempo_cfgsessao, tipoprog_cfgsessao FROM table_cfgsessao"))
        Assert.Equal("3|2|2|2|10", Linhas("SELECT programa_cfgprog, valor_cfgprog, listavalores_cfgprog FROM table_cfgprog"))
        Dim strResumo = Resumo("Treino")
        Assert.Contains("Tipo: Treino: Programa Simples", strResumo)
        Assert.Contains("Programa: FR 2", strResumo)
        Assert.Contains("Valores: 2|2|10", strResumo)
        ' Mono validates every box of a closing form, so the empty training boxes of component 2 warn
        ' then ("O valor ... não é um número."); no error was shown.
        Assert.DoesNotContain(Ui.Mensagens, Function(m) m.StartsWith("Erro"))
    End Sub

    <Fact>
    Public Sub TituloQueOParticipanteJaTem_ERecusado()
        ' A session with this title already belongs to participant 1; selecting the participant
        ' again reloads the lists with it.
        Executa("INSERT INTO table_cfgsessao VALUES (1, 1, 1, 'Linha de base', 10, 0, 1, -1, '2026-01-02 10:00:00', 0)")
        SelecionaParticipante()
        Ui.Run(Sub() Clica(frm, "btnCfgNewSessao"), Sub(f)
                                                         Marca(f, "rbtnProgSimples")
                                                         ' The title is typed in upper case, so the refusal
                                                         ' shows that the title check ignores case.
                                                         Digita(f, "txtTitulo", "LINHA DE BASE")
                                                         Digita(f, "txtDurTempo", "10")
                                                         Marca(f, "rbtnCRF1")
                                                         Clica(f, "btnCadSessao")
                                                         ' btnCancel closes the form after the refused save,
                                                         ' so nothing else is written.
                                                         Clica(f, "btnCancel")
                                                     End Sub, "Yes")
        Assert.Contains("Erro: Título já cadastrado. Escolha outro." & vbCrLf, Ui.Mensagens)
        ' Only the original row remains.
        Assert.Equal("Linha de base", Linhas("SELECT titulo_cfgsessao FROM table_cfgsessao ORDER BY id_cfgsessao"))
    End Sub

    <Fact>
    Public Sub RepetirSessaoRealizada_GravaCopiaComInstrucaoPropria()
        Executa("INSERT INTO table_instrucao VALUES (1, '#000000', '#F5F5F5', 'Responda rápido.')")
        ' Collection 3 plus one row in table_dados make this a done session, so it is listed in
        ' lstHistorico.
        Executa("INSERT INTO table_cfgsessao VALUES (1, 1, 1, 'Sessão A', 10, 0, 1, 1, '2026-01-02 10:00:00', 3)")
        Executa("INSERT INTO table_cfgprog VALUES (1, 1, 0, 3, '5', '', '#F5F5F5', '#F5F5F5', 1, '#000000', '#0000FF', 0, 0, '', '', '', 1, 1, 0, 0, 1, 0, '', 1)")
        Executa("INSERT INTO table_dados VALUES (1, 1, '2026-01-03 10:00:00', '1|1|2|2026-01-03 10:00:00|15|600000|3|600000|')")
        SelecionaParticipante()
        Dim lst = Ui.Ctl(Of ListBox)(frm, "lstHistorico")
        lst.SelectedIndex = 0
        Dim strResumo As String = Nothing, strParticipante As String = Nothing
        Ui.Run(Sub() Clica(frm, "btnRepetirCfgSessao"), Sub(f)
                                                             strResumo = Ui.Ctl(Of TextBox)(f, "txtResumo").Text
                                                             strParticipante = Ui.Ctl(Of Label)(f, "lblInfoParticipante").Text
                                                             ' The first save keeps the copied title, which the
                                                             ' participant already has, so it is refused; the
                                                             ' title is then changed and saved again.
                                                             Clica(f, "btnCadastrar")
                                                             Digita(f, "txtTitulo", "Sessão A2")
                                                             Clica(f, "btnCadastrar")
                                                         End Sub)
        Assert.Equal("P01", strParticipante)
        Assert.Contains("Programa: FR 5", strResumo)
        Assert.Contains("Instrução Inicial: Responda rápido.", strResumo)
        ' The refusal from the repeat form is prefixed "CBancoDados:", while frmCadCfgSessao's
        ' starts with "Erro:".
        Assert.Equal({"CBancoDados: Título já cadastrado. Escolha outro."}, Ui.Mensagens)
        ' The copy gets id 2, collection back to 0, and its own instruction 2 instead of sharing
        ' instruction 1.
        Assert.Equal("2|1|1|Sessão A2|10|0|1|2|0", Linhas("SELECT id_cfgsessao, idexp_cfgsessao, Idpart_cfgsessao, titulo_cfgsessao, durtempo_cfgsessao, durreforco_cfgsessao, tipoprog_cfgsessao, instrucaoini_cfgsessao, coleta_cfgsessao FROM table_cfgsessao WHERE id_cfgsessao = 2"))
        Assert.Equal("2|#000000|#F5F5F5|Responda rápido.", Linhas("SELECT * FROM table_instrucao WHERE id_inst = 2"))
        ' The program rows of both sessions must match on these columns.
        Assert.Equal(Linhas("SELECT comp_cfgprog, programa_cfgprog, valor_cfgprog, painelpontos_cfgprog, chrono_cfgprog, respconsumacao_cfgprog FROM table_cfgprog WHERE idcfgSessao_cfgprog = 1"),
                     Linhas("SELECT comp_cfgprog, programa_cfgprog, valor_cfgprog, painelpontos_cfgprog, chrono_cfgprog, respconsumacao_cfgprog FROM table_cfgprog WHERE idcfgSessao_cfgprog = 2"))
        Assert.Contains(Ui.Ctl(Of ListBox)(frm, "lstHistoricoCad").Items.Cast(Of Object), Function(i) i.ToString.EndsWith(" - Sessão A2"))
    End Sub

    ' Opens frmCadCfgSessao from the main window, fills it with preencher and saves it (btnCadSessao);
    ' the dialogs it opens (frmInstrucao, FrmSorteio) go to outros.
    Private Sub Configura(preencher As Action(Of Form), Optional outros As Action(Of Form) = Nothing)
        ' The session form is told apart from its dialogs by type; a test whose filling opens a
        ' dialog must pass outros.
        Ui.Run(Sub() Clica(frm, "btnCfgNewSessao"), Sub(f)
                                                         If TypeOf f Is CBancoDados.frmCadCfgSessao Then
                                                             preencher(f)
                                                             ' Focus moves to the save button before the click,
                                                             ' so the last box typed into is validated first.
                                                             Ui.Ctl(Of Button)(f, "btnCadSessao").Focus()
                                                             Clica(f, "btnCadSessao")
                                                         Else
                                                             outros(f)
                                                         End If
                                                     End Sub)
    End Sub

    ' The summary (btnResumo) of the configured session with this title, as frmRepeatCadCfgSessao shows it.
    Private Function Resumo(strTitulo As String) As String
        Dim lst = Ui.Ctl(Of ListBox)(frm, "lstHistoricoCad")
        ' FindIndex gives -1 when no item ends with " - " and the title, which the assert then
        ' rejects; if several match, the first is used.
        lst.SelectedIndex = lst.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString.EndsWith(" - " & strTitulo))
        Assert.NotEqual(-1, lst.SelectedIndex)
        Dim strResumo As String = Nothing, blnGrava As Boolean = True
        Ui.Run(Sub() Clica(frm, "btnResumo"), Sub(f)
                                                   ' The summary opens read-only: btnCadastrar must be
                                                   ' hidden, unlike on the repeat path, where it saves.
                                                   blnGrava = Ui.Ctl(Of Button)(f, "btnCadastrar").Visible
                                                   strResumo = Ui.Ctl(Of TextBox)(f, "txtResumo").Text
                                                   Clica(f, "btnFechar")
                                               End Sub)
        Assert.False(blnGrava)
        Return strResumo
    End Function

    Private Shared Sub Clica(f As Control, strNome As String)
        ' Late binding through Object lets one helper click both buttons and radio buttons.
        Dim b As Object = Ui.Ctl(Of Control)(f, strNome)
        b.PerformClick()
    End Sub

    ' Ticks (or clears) a radio button or check box.
    Private Shared Sub Marca(f As Control, strNome As String, Optional blnValor As Boolean = True)
        Dim c As Object = Ui.Ctl(Of Control)(f, strNome)
        ' Checked is late bound as well, so the helper serves both RadioButton and CheckBox.
        c.Checked = blnValor
    End Sub

    ' Types into a text box; focus moves there first, so the box left before is validated.
    Private Shared Sub Digita(f As Control, strNome As String, strTexto As String)
        Dim txt = Ui.Ctl(Of TextBox)(f, strNome)
        txt.Focus()
        txt.Text = strTexto
    End Sub

    ' Shows a tab of frmCadCfgSessao, as a click on it does.
    Private Shared Sub Aba(f As Control, strNome As String)
        Dim tab = Ui.Ctl(Of TabControl)(f, "tabctrlProgramas")
        ' The tab control takes focus before the page changes, so the box being left is validated
        ' first.
        tab.Focus()
        tab.SelectedTab = Ui.Ctl(Of TabPage)(f, strNome)
    End Sub

    Private Sub Executa(strSql As String)
        ' Each call opens and closes its own connection to Banco.Arquivo, so none stays open
        ' between steps.
        Using con As New Global.Mono.Data.Sqlite.SqliteConnection("Data Source=" & Banco.Arquivo), cmd = con.CreateCommand()
            con.Open()
            cmd.CommandText = strSql
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' The rows of a query, columns joined by "|", rows by ";".
    Private Function Linhas(strSql As String) As String
        Dim lstLinhas As New List(Of String)
        Using con As New Global.Mono.Data.Sqlite.SqliteConnection("Data Source=" & Banco.Arquivo), cmd = con.CreateCommand()
            con.Open()
            cmd.CommandText = strSql
            Using r = cmd.ExecuteReader()
                While r.Read()
                    ' The invariant culture keeps numbers and dates the same in any locale, and
                    ' booleans read "True" or "False", as the asserts expect.
                    lstLinhas.Add(String.Join("|", Enumerable.Range(0, r.FieldCount).Select(Function(i) Convert.ToString(r(i), Globalization.CultureInfo.InvariantCulture))))
                End While
            End Using
        End Using
        ' Two rows of two columns give "a|b;c|d".
        Return String.Join(";", lstLinhas)
    End Function

End Class
