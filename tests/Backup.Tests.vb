' Backing up, restoring and importing or updating the database file from ProgRefV4's main window: before
' login btnBackUpBeforeLogin and btnAtualizaBeforeLogin, after it btnBackUp and Button1 (006 frmBackup and
' frmAtualizaBD). The other machine's file is a copy of a database written through 006's classes.
Public Class BackupTests
    Implements IDisposable

    Private ReadOnly strPasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "ProgRefBackup")
    Private frm As ProgRefV4.frmPrincipal

    Public Sub New()
        Banco.Novo()
        If IO.Directory.Exists(strPasta) Then IO.Directory.Delete(strPasta, True)
        IO.Directory.CreateDirectory(strPasta)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If frm Is Nothing Then Return
        frm.Close()
        frm.Dispose()
    End Sub

    ' Before login: a backup into a new folder typed by the user, then, after more work, one into the same
    ' folder chosen with the folder dialog, over the first.
    <Fact>
    Public Sub BackupNumaPastaNovaEDepoisPorCima()
        NovoUser("Ana", "ana", 1)
        Inicia()
        Dim strDestino = IO.Path.Combine(strPasta, "copias")
        Dim strCopia = IO.Path.Combine(strDestino, "DBprogrefv4[" & Date.Today.ToString("d", New Globalization.CultureInfo("nl-NL")) & "].mdb")
        Backup(Sub(f) Ui.Ctl(Of TextBox)(f, "txtDirBackUp").Text = strDestino)
        NovoUser("Bia", "bia", 3)
        Backup(Sub(f)
                   Dim dlg As Object = f.GetType().GetProperty("FolderBrowserDialog", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                   dlg.SelectedPath = strDestino
                   Clica(f, "btnFolderBrowserDialog")
               End Sub)
        Assert.Equal({"CBancoDados: BackUp realizado com sucesso.", "Arquivo já Existe: O arquivo já existe." & vbNewLine & "Deseja sobrepor?",
                      "CBancoDados: BackUp realizado com sucesso."}, Ui.Mensagens)
        Assert.Equal(Linhas(Banco.Arquivo), Linhas(strCopia))
        Assert.Equal(2, Linhas(strCopia).Where(Function(l) l.StartsWith("table_user|")).Count())
    End Sub

    ' Logged in: Alt+Ctrl+R enables the restore, the chosen backup replaces the database, and after the
    ' restart it asks for its user logs in and sees the restored projects.
    <Fact>
    Public Sub RestauraBackupEEntraComOsDadosRestaurados()
        Dim idAna = NovoUser("Ana", "ana", 1)
        Participante(NovoProjeto("Projeto A", idAna), "G1", "X")
        Dim strCopia = IO.Path.Combine(strPasta, "DBprogrefv4[01-02-2026].mdb")
        IO.File.Copy(Banco.Arquivo, strCopia)
        NovoProjeto("Projeto B", idAna)
        NovoUser("Bia", "bia", 3)
        Inicia("ana")
        Restaura(strCopia)
        Assert.Equal({"...::: Restauração :::...: Restauração Realizada com sucesso." & vbCrLf & "REINICIE O PROGRAMA"}, Ui.Mensagens)
        Assert.Equal(Linhas(strCopia), Linhas(Banco.Arquivo))
        Inicia("ana")
        Assert.Equal({"Projeto A"}, Ui.Ctl(Of TreeView)(frm, "treeProjetos").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        ' The database itself chosen as the backup leaves it as it was.
        Dim lstAntes = Linhas(Banco.Arquivo)
        Restaura(Banco.Arquivo)
        Assert.Equal(lstAntes, Linhas(Banco.Arquivo))
    End Sub

    ' Before login: another machine's project comes in whole, into a database whose own project makes
    ' every id differ.
    <Fact>
    Public Sub ImportaProjetoDeOutroArquivo()
        Dim idAna = NovoUser("Ana", "ana", 2)
        Dim idPart = Participante(NovoProjeto("Projeto A", idAna), "G1", "X")
        Sessao(idPart, "S1", "Leia", idAna)
        Sessao(idPart, "S2", "Clique", idAna)
        Dim strOutro = IO.Path.Combine(strPasta, "DBprogrefv4.mdb")
        IO.File.Copy(Banco.Arquivo, strOutro)
        Banco.Novo()
        Dim idBia = NovoUser("Bia", "bia", 1)
        Sessao(Participante(NovoProjeto("Local", idBia), "GL", "L"), "SL", "Local", idBia)
        Inicia()
        Atualiza("btnAtualizaBeforeLogin", strOutro, "chkListProjImport")
        ' Before login the project is linked to no user (id 0).
        Assert.Equal(Projeto(strOutro, "Projeto A").Where(Function(l) Not l.StartsWith("table_userproj")),
                     Projeto(Banco.Arquivo, "Projeto A").Where(Function(l) Not l.StartsWith("table_userproj")))
    End Sub

    ' Logged in as a researcher: the other machine's file holds the same project with one more participant
    ' and session and the user who made it; the update brings them once, and the tree shows them.
    <Fact>
    Public Sub AtualizaProjetoQueOsDoisArquivosTem()
        Dim idAna = NovoUser("Ana", "ana", 2)
        Dim idBia = NovoUser("Bia", "bia", 2)
        Dim idProj = NovoProjeto("Projeto A", idAna)
        Ui.Run(Sub() Call New CBancoDados.Dll_User.CUser().CadastraUserProj(idProj, idBia))
        Sessao(Participante(idProj, "G1", "X"), "S1", "Leia", idAna)
        Sessao(Participante(idProj, "G1", "Y"), "S2", "Clique", idAna)
        Dim strOutro = IO.Path.Combine(strPasta, "DBprogrefv4.mdb")
        IO.File.Copy(Banco.Arquivo, strOutro)
        Banco.Novo()
        NovoUser("Carla", "carla", 1)
        idBia = NovoUser("Bia", "bia", 2)
        Sessao(Participante(NovoProjeto("Local", idBia), "GL", "L"), "SL", "Local", idBia)
        Sessao(Participante(NovoProjeto("Projeto A", idBia), "G1", "X"), "S1", "Leia", idAna)
        Inicia("bia")
        Atualiza("Button1", strOutro, "chkListAtualizar")
        Assert.Equal(Projeto(strOutro, "Projeto A"), Projeto(Banco.Arquivo, "Projeto A"))
        Dim no = Ui.Ctl(Of TreeView)(frm, "treeProjetos").Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "Projeto A")
        Assert.Equal({"X", "Y"}, no.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).OrderBy(Function(s) s))
    End Sub

    ' Logged in: the session configured here was run on the other machine; the update puts the done one in
    ' its place, with its initial instruction.
    <Fact>
    Public Sub AtualizaSessaoConfiguradaQueOOutroArquivoTemRealizada()
        Dim idAna = NovoUser("Ana", "ana", 2)
        Sessao(Participante(NovoProjeto("Projeto A", idAna), "G1", "X"), "S1", "Leia", idAna)
        Dim strOutro = IO.Path.Combine(strPasta, "DBprogrefv4.mdb")
        IO.File.Copy(Banco.Arquivo, strOutro)
        Banco.Valor("UPDATE table_cfgsessao SET coleta_cfgsessao = 0")
        Banco.Valor("DELETE FROM table_dados")
        Inicia("ana")
        Atualiza("Button1", strOutro, "chkListAtualizar")
        Assert.Equal(Projeto(strOutro, "Projeto A"), Projeto(Banco.Arquivo, "Projeto A"))
    End Sub

    ' ---- the program as the user drives it ----

    ' ProgRefV4 started again on the database (which has its administrator); logs in when given a login.
    Private Sub Inicia(Optional strLogin As String = Nothing)
        If frm IsNot Nothing Then Dispose()
        frm = New ProgRefV4.frmPrincipal
        frm.Show()
        If strLogin Is Nothing Then Return
        Ui.Run(Sub() Clica(frm, "btnLogin"), Sub(f)
                                                Ui.Ctl(Of TextBox)(f, "txtUser").Text = strLogin
                                                Ui.Ctl(Of TextBox)(f, "txtSenha").Text = "s" & strLogin
                                                Clica(f, "btnLogin")
                                            End Sub)
        Ui.Mensagens.Clear()
    End Sub

    ' btnBackUp, Alt+Ctrl+R, btnRestaurarBackUp with this file chosen.
    Private Sub Restaura(strArquivo As String)
        Ui.Run(Sub() Clica(frm, "btnBackUp"), Sub(f)
                                                 If TypeOf f IsNot CBancoDados.frmBackup Then
                                                     Arquivo(f, strArquivo)
                                                     Return
                                                 End If
                                                 f.GetType().GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New KeyEventArgs(Keys.R Or Keys.Control Or Keys.Alt)})
                                                 Clica(f, "btnRestaurarBackUp")
                                                 If f.Visible Then Clica(f, "btnFechar")
                                             End Sub)
    End Sub

    ' btnBackUpBeforeLogin, dated file name, folder chosen by escolhe; the folder dialog is answered OK.
    Private Sub Backup(escolhe As Action(Of Form))
        Ui.Run(Sub() Clica(frm, "btnBackUpBeforeLogin"), Sub(f)
                                                            If TypeOf f IsNot CBancoDados.frmBackup Then
                                                                Clica(f, "OK")
                                                                Return
                                                            End If
                                                            Ui.Ctl(Of CheckBox)(f, "chkbData").Checked = True
                                                            escolhe(f)
                                                            Clica(f, "btnBackUp")
                                                            Clica(f, "btnFechar")
                                                        End Sub)
    End Sub

    ' Opens frmAtualizaBD with botao, picks the other file, imports or updates what lista shows (one
    ' project), closes.
    Private Sub Atualiza(botao As String, strOrigem As String, lista As String)
        Dim lstListados As New List(Of String)
        Ui.Run(Sub() Clica(frm, botao), Sub(f)
                                            If TypeOf f IsNot CBancoDados.frmAtualizaBD Then
                                                Arquivo(f, strOrigem)
                                                Return
                                            End If
                                            Clica(f, "btnSelecionar")
                                            lstListados.AddRange(Ui.Ctl(Of CheckedListBox)(f, lista).CheckedItems.Cast(Of String))
                                            Clica(f, "btnAtualizaImport")
                                            Clica(f, "btnFechar")
                                        End Sub)
        Assert.Equal({"Projeto A"}, lstListados)
        Assert.Equal({"Importar/Exportar: Importação / Atualização - Realizada com sucessso."}, Ui.Mensagens)
    End Sub

    ' Clicks a button by name, or a dialog's button by its text.
    Private Shared Sub Clica(f As Control, strNome As String)
        Dim b = f.Controls.Find(strNome, True).Concat(f.Controls.OfType(Of Button).Where(Function(x) x.Text = strNome)).OfType(Of Button).First()
        b.PerformClick()
    End Sub

    ' Answers Mono's open-file dialog with this file, typed in its file name box.
    Private Shared Sub Arquivo(f As Form, strCaminho As String)
        Ui.Arquivo(f, strCaminho, "Open")
    End Sub

    ' ---- rows written through 006's classes, as the program writes them ----

    Private Shared Function NovoUser(strNome As String, strLogin As String, intAcesso As Integer) As Integer
        Dim u As New CBancoDados.Dll_User.CUser With {.Nome = strNome, .Email = strLogin & "@lab.br", .Telefone = "3333", .Usuario = strLogin, .Senha = "s" & strLogin, .PermissaoAcesso = intAcesso}
        Ui.Run(Sub() u.CadastroUser())
        Return u.IDNum
    End Function

    Private Shared Function NovoProjeto(strTitulo As String, idUser As Integer) As Integer
        Dim p As New CBancoDados.Dll_Projeto.CProjeto With {.TituloProjeto = strTitulo, .AgenciaFinanciadora = "CNPq", .Descricao = "Estudo", .Usuario = idUser, .DataCadastroProjeto = #1/2/2026 10:00:00 AM#}
        Ui.Run(Sub() p.CadastroProjeto(False))
        Return p.IDProj
    End Function

    ' A group of the project (made once) and a participant in it.
    Private Shared Function Participante(idProj As Integer, strGrupo As String, strNick As String) As Integer
        Dim g As New CBancoDados.Dll_Grupo.CGrupo With {.IDProjeto = idProj, .Nome = strGrupo, .Descricao = "Grupo"}
        Dim p As New CBancoDados.Dll_Participante.CParticipante With {.Nick = strNick, .Nome = strNick & " Souza", .Genero = True, .Telefone = "1",
            .Celular = "2", .Email = strNick & "@lab.br", .DataNascimento = #5/6/2000#, .Curso = "Psicologia", .AnoCurso = "2"}
        Ui.Run(Sub()
                   g.CadastraGrupo()
                   p.IDGrupo = g.IDGrupo
                   p.CadastraParticipante(False)
               End Sub)
        Return p.IDParticipante
    End Function

    ' A done session: its initial instruction, configuration, program, component sequence and data.
    Private Shared Sub Sessao(idPart As Integer, strTitulo As String, strInstrucao As String, idExp As Integer)
        Dim s As New CBancoDados.Dll_CadCfgSessao.CCfgSessao With {.TextoInstrucaoInicial = strInstrucao, .Experimentador = idExp, .Participante = idPart,
            .Titulo = strTitulo, .TipoPrograma = 1, .DuracaoTempo = 10, .DuracaoReforco = 20, .DataCadastro = #3/4/2026 9:00:00 AM#, .Coleta = 3,
            .Componente = 1, .Programa = 3, .ValoresPrograma = "5", .SequenciaComponentes = "1"}
        Ui.Run(Sub()
                   s.CadastroInstrucao()
                   s.CadastroConfiguracaoSessao()
                   s.CadastroProgramasSessao()
                   s.CadastroSequenciaComponentes()
                   s.CadastraDadosSessao(s.IDCfgSessao, #3/4/2026 9:30:00 AM#, strTitulo & "|12|3")
               End Sub)
    End Sub

    ' ---- reading the files back ----

    ' Each table's rows, in id order.
    Private Shared Function Tabelas(strArquivo As String) As Dictionary(Of String, List(Of Object()))
        Dim dic As New Dictionary(Of String, List(Of Object()))
        Using con As New Global.Mono.Data.Sqlite.SqliteConnection("Data Source=" & strArquivo), cmd = con.CreateCommand()
            con.Open()
            cmd.CommandText = "SELECT name FROM sqlite_master WHERE type = 'table' AND name LIKE 'table%' ORDER BY name"
            Using r = cmd.ExecuteReader()
                While r.Read()
                    dic(r.GetString(0)) = New List(Of Object())
                End While
            End Using
            For Each t In dic.Keys
                cmd.CommandText = "SELECT * FROM " & t & " ORDER BY 1"
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        Dim v(r.FieldCount - 1) As Object
                        r.GetValues(v)
                        dic(t).Add(v)
                    End While
                End Using
            Next
        End Using
        Return dic
    End Function

    Private Shared Function Linhas(strArquivo As String) As List(Of String)
        Return Tabelas(strArquivo).SelectMany(Function(t) t.Value.Select(Function(v) t.Key & "|" & String.Join("|", v))).ToList()
    End Function

    ' The table each id column points at.
    Private Shared ReadOnly Pais As New Dictionary(Of String, String()) From {
        {"table_userproj", {Nothing, "table_user", "table_projeto"}},
        {"table_grupo", {Nothing, "table_projeto"}},
        {"table_participante", {Nothing, "table_grupo"}},
        {"table_cfgsessao", {Nothing, Nothing, "table_participante", Nothing, Nothing, Nothing, Nothing, "table_instrucao"}},
        {"table_cfgprog", {Nothing, "table_cfgsessao"}},
        {"table_seqcomp", {Nothing, "table_cfgsessao"}},
        {"table_dados", {Nothing, "table_cfgsessao"}}}

    ' The project with this title and every row that hangs from it, each id replaced by the row it points
    ' at (a user without the registration date, which no copy keeps): two files holding the same project
    ' give the same list, whatever ids their inserts took.
    Private Shared Function Projeto(strArquivo As String, strTitulo As String) As List(Of String)
        Dim dic = Tabelas(strArquivo).ToDictionary(Function(t) t.Key, Function(t) t.Value.ToDictionary(Function(v) Convert.ToInt64(v(0))))
        Dim texto As Func(Of String, Long, String) = Nothing
        texto = Function(t, id)
                    If Not dic(t).ContainsKey(id) Then Return "-"
                    Dim v = dic(t)(id)
                    Dim p = If(Pais.ContainsKey(t), Pais(t), {})
                    Return "(" & String.Join("|", Enumerable.Range(1, v.Length - 1).Where(Function(i) Not (t = "table_user" AndAlso i = 6)).
                        Select(Function(i) If(i < p.Length AndAlso p(i) IsNot Nothing, texto(p(i), Convert.ToInt64(v(i))), Convert.ToString(v(i))))) & ")"
                End Function
        Dim strRaiz = texto("table_projeto", dic("table_projeto").Single(Function(x) x.Value(1).ToString() = strTitulo).Key)
        Return Pais.Keys.SelectMany(Function(t) dic(t).Keys.Select(Function(id) t & texto(t, id))).
            Where(Function(l) l.Contains(strRaiz)).Concat({strRaiz}).OrderBy(Function(l) l).ToList()
    End Function

End Class
