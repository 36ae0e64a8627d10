' AnaliseProgRef4 (007) and its analysis windows (004), driven as a user would: log in, pick the
' participant in the tree, pick a done session in the history, Analisar. Each record is written into
' table_dados as 008_CSessao's frmSessao writes it, with its configuration rows, so every figure below
' is known in advance.
Public Class AnaliseTests
    Implements IDisposable

    ' Simple, FR 3, 2 min: 10 responses and 3 reinforcers, then one response and one reinforced
    ' response after the 2 min mark, before the end marker.
    Const Simples = "4|10000|4|20000|5|30000|4|40000|4|50000|5|60000|4|70000|4|80000|5|90000|4|100000|4|120002|5|120004|15|120010|3|120010|"
    ' Tandem FR 2 VR 1: every third response is reinforced.
    Const Tandem = "4|10000|4|20000|5|30000|4|40000|4|50000|5|60000|4|70000|4|80000|5|90000|15|120000|3|120000|"
    ' Two components changed every 60 s with a 10 s timeout (12 at its start and at its end), ended by
    ' its third reinforcer.
    Const DoisComp = "4|10000|5|20000|4|30000|5|40000|12|60000|12|70000|4|80000|4|90000|5|100000|15|100000|3|100000|"
    ' Two components changed every 2 reinforcers, sequence 1|2|1.
    Const DoisCompRef = "4|5000|5|10000|4|15000|5|20000|12|20000|4|30000|5|40000|4|50000|5|60000|12|60000|4|70000|5|80000|15|120000|3|120000|"
    ' Type 4 changed every reinforcer: changes at 40, 60 and 70 s, so the shortest component is 10 s;
    ' ended by its fourth reinforcer at 120.5 s.
    Const Tipo4 = "4|10000|4|20000|4|30000|5|40000|12|40000|4|50000|5|60000|12|60000|4|62500|4|65000|4|67500|5|70000|12|70000|4|80000|4|90000|5|120500|15|120500|3|120500|"
    ' Type 5 changed every 30 s.
    Const Tipo5 = "5|10000|4|20000|12|30000|4|40000|5|50000|12|60000|5|70000|12|90000|4|100000|5|110000|15|120000|3|120000|"
    ' FR 2 ended by its second reinforcer at 4.5 s, before the first minute.
    Const Curta = "4|1000|5|2000|4|3000|5|4500|15|4500|3|4500|"
    ' Type 4 changed every reinforcer, its first reinforcer at 36 min.
    Const Longa = "5|2160000|12|2160000|4|2165000|5|2170000|15|2170000|3|2170000|"
    ' Two components changed every 2 reinforcers, cut at 30 s and stored at the next start: no end record.
    Const Interrompida = "4|5000|5|10000|4|15000|5|20000|12|20000|4|30000|"

    Public Sub New()
        Banco.Novo()
        Sql(IO.File.ReadAllText(IO.Path.ChangeExtension(Banco.Arquivo, ".sql")),
            "INSERT INTO table_user VALUES (1,'Ana Experimentadora','ana@x','1','ana','123','2024-01-01 00:00:00',1)",
            "INSERT INTO table_projeto VALUES (1,'Projeto','','','2024-01-01 00:00:00')",
            "INSERT INTO table_grupo VALUES (1,1,'Grupo','')",
            "INSERT INTO table_participante VALUES (1,1,'P01','Paulo',0,'','','','2000-01-01 00:00:00','','')")
        Sessao(1, "Simples", 1, {"3,3"}, Simples)
        Sessao(2, "Tandem", 2, {"3,2", "4,AvgValue|1|NumElem|1|Distribuicao|4|"}, Tandem)
        Sessao(3, "DoisComp", 3, {"3,2", "3,3"}, DoisComp, "1|2|1|", 60, 0, 10)
        Sessao(4, "DoisCompRef", 3, {"3,2", "3,2"}, DoisCompRef, "1|2|1|", 0, 2, 0)
        Sessao(5, "Tipo4", 4, {"3,3", "3,1", "3,2"}, Tipo4, "1|2|1|2|", 0, 1, 0)
        Sessao(6, "Tipo5", 5, {"3,1", "3,1", "3,1"}, Tipo5, "1|2|1|2|", 30, 0, 0)
        Sessao(7, "Curta", 1, {"3,2"}, Curta)
        Sessao(8, "Interrompida", 3, {"3,2", "3,2"}, Interrompida, "1|2|1|", 0, 2, 0)
        Sessao(9, "Longa", 4, {"3,1", "3,1", "3,1"}, Longa, "1|2|1|2|", 0, 1, 0)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            If Not f.IsDisposed Then f.Close()
        Next
    End Sub

    Private Shared Sub Sql(ParamArray comandos As String())
        Using c As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Banco.Arquivo)
            c.Open()
            For Each s In comandos
                Using cmd = c.CreateCommand()
                    cmd.CommandText = s
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ' A 2 min session of participant 1: programs as "programa,valor" (3 = FR) in table_cfgprog order,
    ' the component sequence when given, and the record.
    Private Shared Sub Sessao(id As Integer, titulo As String, tipo As Integer, progs As String(), registro As String,
                              Optional sequencia As String = Nothing, Optional tempoTroca As Integer = 0, Optional reforcoTroca As Integer = 0, Optional timeOut As Integer = 0)
        Dim l As New List(Of String) From {$"INSERT INTO table_cfgsessao VALUES ({id},1,1,'{titulo}',2,0,{tipo},-1,'2024-03-01 09:00:00',3)"}
        For i = 0 To progs.Length - 1
            l.Add($"INSERT INTO table_cfgprog VALUES ({id * 10 + i},{id},{i + 1},{progs(i).Replace(",", ",'")}','','#FFFFFF','#0000FF',1,'#000000','#FFFFFF',0,0,'','','',1,0,0,0,1,0,'',0)")
        Next
        If sequencia IsNot Nothing Then l.Add($"INSERT INTO table_seqcomp VALUES ({id},{id},{tempoTroca},{reforcoTroca},0,{timeOut},'{sequencia}')")
        l.Add($"INSERT INTO table_dados VALUES ({id},{id},'2024-03-0{id} 10:00:00','1|{id}|2|2024-03-0{id} 10:00:00|{registro}')")
        Sql(l.ToArray())
    End Sub

    Private Shared Function Controle(f As Control, nome As String) As Object
        Return Ctl(Of Control)(f, nome)
    End Function

    ' Brings the button's tab to the front, as a user would, and clicks it.
    Private Shared Sub Clica(f As Control, nome As String, Optional onForm As Action(Of Form) = Nothing)
        Dim b As Button = Controle(f, nome)
        Dim aba = b.Parent
        Do Until aba Is Nothing OrElse TypeOf aba Is TabPage : aba = aba.Parent : Loop
        If aba IsNot Nothing Then CType(aba.Parent, TabControl).SelectedTab = aba
        Ui.Run(Sub() b.PerformClick(), onForm)
    End Sub

    ' The grid's rows, the given columns of each joined by spaces.
    Private Shared Function Linhas(f As Form, grade As String, ParamArray colunas As Integer()) As String()
        Return CType(Controle(f, grade), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", colunas.Select(Function(c) Convert.ToString(r.Cells(c).Value)))).ToArray()
    End Function

    ' A member the chart stand-in keeps to itself (the Y of a point, the text of a label).
    Private Shared Function Campo(o As Object, nome As String) As Object
        Return o.GetType().GetField(nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(o)
    End Function

    Private Shared Function Grafico(f As Form) As DataVisualization.Charting.Chart
        Return Controle(f, "Chart")
    End Function

    Private Shared Function Pontos(f As Form, serie As String) As String()
        Return Grafico(f).Series(serie).Points.Select(Function(p) p.XValue & "," & CStr(Campo(p, "YValor"))).ToArray()
    End Function

    ' Logs in on a new AnaliseProgRef4 main window and selects the participant in the tree.
    Private Shared Function Entra() As Form
        Dim p As New AnaliseProgRef4.frmPrincipal
        p.Show()
        Clica(p, "btnLogin", Sub(f)
                                 Controle(f, "txtUser").Text = "ana"
                                 Controle(f, "txtSenha").Text = "123"
                                 CType(Controle(f, "btnLogin"), Button).PerformClick()
                             End Sub)
        Dim arvore As TreeView = Controle(p, "treeProjetos")
        arvore.SelectedNode = arvore.Nodes(0).Nodes(0).Nodes(0)
        Return p
    End Function

    Private Shared Sub Escolhe(p As Form, titulo As String)
        Dim lst As ListBox = Controle(p, "lstHistorico")
        lst.SelectedIndex = lst.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString().EndsWith(" - " & titulo))
    End Sub

    Private Shared Function Mdi() As Form
        Return Application.OpenForms.Cast(Of Form).Last(Function(f) f.IsMdiContainer)
    End Function

    ' Logs in, picks the session titled titulo and clicks Analisar: its analysis window.
    Private Shared Function Analisa(titulo As String) As Form
        Dim p = Entra()
        Escolhe(p, titulo)
        Clica(p, "btnTabelas")
        Return Mdi().MdiChildren.Single()
    End Function

    <Fact>
    Public Sub SessaoSimples_ResumoTabelaIntervalosEGrafico()
        Dim a = Analisa("Simples")
        Dim resumo As String = Controle(a, "webResumo").DocumentText
        Assert.Contains("Experimentador:</td><td><span class=""dados"">Ana Experimentadora<", resumo)
        Assert.Contains("Participante:</td><td><span class=""dados"">P01<", resumo)
        Assert.Equal("FR(3)", Controle(a, "lblProg").Text)
        ' The response and the reinforced response after the 2 min mark go to the last row.
        Assert.Equal({"00:01:00 6 2", "00:02:00 6 2", "TOTAL 12 4"}, Linhas(a, "dtgridTabela", 0, 1, 2))
        Dim irt = Linhas(a, "dtgridIRT", 0, 1, 2)
        Assert.Equal(12, irt.Length)
        Assert.Equal({"3 00:10,000 True", "11 00:20,002 False", "12 00:00,002 True"}, {irt(2), irt(10), irt(11)})
        Assert.Equal({"1 00:30,000 3", "2 00:30,000 3", "3 00:30,000 3", "4 00:30,004 3"}, Linhas(a, "dtgridIRI", 0, 1, 4))
        Assert.Equal({"30000,3", "60000,6", "90000,9", "120004,12"}, Pontos(a, "serieReforco"))
        Assert.Equal({30000.0, 60000.0, 90000.0, 120004.0}, Grafico(a).Annotations.Select(Function(m) m.AnchorDataPoint.XValue))
        Assert.Equal("120004,12", Pontos(a, "serieResposta").Last())
    End Sub

    <Fact>
    Public Sub SessaoSimples_DepoisDos2Minutos_AdicaoDeElementoECusto()
        ' With a cost of 1 per response, and an element added (code 10) after the 2 min mark.
        Sql("UPDATE table_cfgprog SET custoresposta_cfgprog = 1 WHERE idcfgSessao_cfgprog = 1",
            "UPDATE table_dados SET resultado_dados = replace(resultado_dados, '15|120010|', '10|120006|15|120010|') WHERE id_dados = 1")
        Dim a = Analisa("Simples")
        ' The last row takes the three responses after the mark, and its cost is that of all its responses.
        Assert.Equal({"00:01:00 6 2 6", "00:02:00 7 2 7", "TOTAL 13 4 13"}, Linhas(a, "dtgridTabela", 0, 1, 2, 5))
    End Sub

    <Fact>
    Public Sub SessaoCurta_UmaLinhaParcial()
        Dim a = Analisa("Curta")
        ' Under a minute the whole session is one partial row, up to its end.
        Assert.Equal({"00:00:04 4 2", "TOTAL 4 2"}, Linhas(a, "dtgridTabela", 0, 1, 2))
    End Sub

    <Fact>
    Public Sub SessaoTandem_TabelaIrtEGrafico()
        Dim a = Analisa("Tandem")
        Assert.True(Controle(a, "gbComp1").Visible)
        Assert.Equal("Tand FR(2) VR(1)", Controle(a, "lblProg").Text)
        Dim resumo As String = Controle(a, "webResumo").DocumentText
        Assert.Equal(1, resumo.Split({"Segundo"}, StringSplitOptions.None).Length - 1)
        Assert.Equal({"00:01:00 6 2", "00:02:00 3 1", "TOTAL 9 3"}, Linhas(a, "dtgridTabela", 0, 1, 2))
        Dim irt = Linhas(a, "dtgridIRT", 0, 1, 2, 3)
        Assert.Equal(9, irt.Length)
        Assert.Equal("9 00:10,000 True False", irt(8))
        Assert.Equal({"1 00:30,000 3", "2 00:30,000 3", "3 00:30,000 3"}, Linhas(a, "dtgridIRI", 0, 1, 4))
        Assert.Equal({"30000,3", "60000,6", "90000,9"}, Pontos(a, "serieReforco"))
        Assert.Equal("120000,9", Pontos(a, "serieResposta").Last())
    End Sub

    <Fact>
    Public Sub SessaoDoisComponentes_ComTimeout()
        Dim a = Analisa("DoisComp")
        ' The 10 s timeout is taken out: component 2 runs from 60 s to the end at 90 s.
        Assert.Equal({"00:01:00 4 2 1", "00:01:30 3 1 2", "TOTAL 7 3 "}, Linhas(a, "dtgridTabela", 0, 1, 2, 7))
        Assert.Equal({"Comp-1 00:00,000", "1 00:10,000", "2 00:10,000", "3 00:10,000", "4 00:10,000",
                      "Comp-2 01:00,000", "5 00:10,000", "6 00:10,000", "7 00:10,000"}, Linhas(a, "dtgridIRT", 0, 1))
        Assert.Equal({"1 00:20,000 1", "2 00:20,000 1", "3 00:30,000 2"}, Linhas(a, "dtgridIRI", 0, 1, 6))
        Dim rotulos = Grafico(a).ChartAreas("ChartArea1").AxisX.CustomLabels
        Assert.Equal({"C1 0-60000", "C2 60000-90000"}, rotulos.Select(Function(r) Campo(r, "Texto") & " " & Campo(r, "De") & "-" & Campo(r, "Ate")).Where(Function(r) r.StartsWith("C")))
        Assert.Equal("90000,7", Pontos(a, "serieResposta").Last())
    End Sub

    <Fact>
    Public Sub MudaIntervaloDaTabela()
        Dim a = Analisa("Simples")
        Controle(a, "rdbtnTableSeg").Checked = True
        Controle(a, "numIntervalo").Value = 30
        Clica(a, "btnIntervalo")
        Assert.Equal({"00:00:30 3 1", "00:01:00 3 1", "00:01:30 3 1", "00:02:00 3 1", "TOTAL 12 4"}, Linhas(a, "dtgridTabela", 0, 1, 2))
        ' 50 s does not divide the session: a shorter last row, and lengths that do are offered.
        Ui.Mensagens.Clear()
        Controle(a, "numIntervalo").Value = 50
        Clica(a, "btnIntervalo")
        Assert.StartsWith("Informação de Erro: ", Ui.Mensagens.Single())
        Assert.Equal({"00:00:50 5 1", "00:01:40 5 2", "00:02:00 2 1", "TOTAL 12 4"}, Linhas(a, "dtgridTabela", 0, 1, 2))
        Dim sugestoes As ComboBox = Controle(a, "cbErro")
        sugestoes.SelectedItem = "00:00:40"
        Clica(a, "btnAlterarErro")
        Assert.Equal({"00:00:40 4 1", "00:01:20 4 1", "00:02:00 4 2", "TOTAL 12 4"}, Linhas(a, "dtgridTabela", 0, 1, 2))
        ' On a session whose components change by time the table is rebuilt as before.
        Dim p = Application.OpenForms.OfType(Of AnaliseProgRef4.frmPrincipal).Single()
        Escolhe(p, "DoisComp")
        Clica(p, "btnTabelas")
        Dim c = Mdi().MdiChildren.Last()
        Clica(c, "btnIntervalo")
        Assert.Equal({"00:01:00 4 2 1", "00:01:30 3 1 2", "TOTAL 7 3 "}, Linhas(c, "dtgridTabela", 0, 1, 2, 7))
    End Sub

    <Fact>
    Public Sub SessaoTipo4_ComponenteDe36Minutos()
        Dim a = Analisa("Longa")
        Assert.Equal("TOTAL 3 2 ", Linhas(a, "dtgridTabela", 0, 1, 2, 7).Last())
    End Sub

    <Fact>
    Public Sub ComponentePorLinha()
        Dim a = Analisa("DoisCompRef")
        Clica(a, "btnCompLinha")
        Assert.Equal({"00:00:20 4 2 1", "00:01:00 4 2 2", "00:02:00 2 1 1", "TOTAL 10 5 "}, Linhas(a, "dtgridTabela", 0, 1, 2, 7))
        ' A session without its end record gives the total alone.
        Dim p = Application.OpenForms.OfType(Of AnaliseProgRef4.frmPrincipal).Single()
        Escolhe(p, "Interrompida")
        Clica(p, "btnTabelas")
        Dim c = Mdi().MdiChildren.Last()
        Clica(c, "btnCompLinha")
        Assert.Equal({"TOTAL 0 0 "}, Linhas(c, "dtgridTabela", 0, 1, 2, 7))
    End Sub

    <Fact>
    Public Sub FormataGraficoEZoom()
        Dim a = Analisa("Simples")
        Clica(a, "btnFormatarGrafAcum", Sub(f)
                                            Controle(f, "ckbTituloEixoX").Checked = True
                                            Controle(f, "txtTituloEixoX").Text = "Tempo (min)"
                                            Controle(f, "txtBoxRetornaResp").Text = "5"
                                            CType(Controle(f, "btnAceitar"), Button).PerformClick()
                                        End Sub)
        Dim g = Grafico(a)
        Assert.Equal("Tempo (min)", g.ChartAreas(0).AxisX.Title)
        Assert.Equal(5.0, g.ChartAreas("ChartArea1").AxisY.Maximum)
        ' The count starts again from 0 after every 5 responses.
        Assert.Equal({"50000,5", "50000,0", "60000,1"}, Pontos(a, "serieResposta").Skip(5).Take(3))
        ' The form scales with the system font, so the chart's size and place at the start vary.
        Dim largura = g.Width
        Dim esquerda = g.Left
        For i = 1 To 3 : Clica(a, "btnMais") : Next
        Assert.Equal(largura + 15, g.Width)
        Assert.Equal(Format((largura + 15 - 805) / 805, "p"), Controle(a, "lblPorcentagem").Text)
        Clica(a, "btnRight")
        Clica(a, "btnRight")
        Assert.Equal(esquerda - 10, g.Left)
        Clica(a, "btnLeft")
        Clica(a, "btnLeft")
        Assert.Equal(esquerda, g.Left)
        Clica(a, "btnMenos")
        Assert.Equal(largura + 10, g.Width)
    End Sub

    <Fact>
    Public Sub SalvaECopiaGrafico()
        Dim a = Analisa("Simples")
        Dim arquivo = IO.Path.Combine(IO.Path.GetTempPath(), "grafico_analise.JPG")
        IO.File.Delete(arquivo)
        Clica(a, "btnSalvarGraf", Sub(d) Ui.Arquivo(d, arquivo, "Save"))
        Assert.Equal({&HFF, &HD8}, IO.File.ReadAllBytes(arquivo).Take(2).Select(Function(b) CInt(b)))
        ' Mono's clipboard gives no image back, so the copy is only run.
        Clica(a, "btnCopyClipBoard")
    End Sub

    <Fact>
    Public Sub ExportaTabelaIrtEIri()
        Dim a = Analisa("DoisComp")
        Dim pasta = IO.Path.Combine(IO.Path.GetTempPath(), "exporta_analise")
        If IO.Directory.Exists(pasta) Then IO.Directory.Delete(pasta, True)
        IO.Directory.CreateDirectory(pasta)
        For Each b In {"btnExpTxtTable", "btnExpTxtIRT", "btnExpTxtIRI"}
            Clica(a, b, Sub(f)
                            Controle(f, "txtDir").Text = pasta
                            CType(Controle(f, "btnExportar"), Button).PerformClick()
                            f.Close()
                        End Sub)
        Next
        Dim tabela = IO.File.ReadAllLines(IO.Path.Combine(pasta, "DoisComp[table].txt"))
        Assert.Equal("Tempo	Resposta	Contingência Cumprida	Resposta Consumação	Reforcos Recebidos	Custo	Pontos	Componente", tabela(0))
        Assert.Equal("00:01:30	3	1	0	1	0	1	2", tabela(2))
        Assert.Equal("Comp-2	01:00,000	False	", IO.File.ReadAllLines(IO.Path.Combine(pasta, "DoisComp[IRT].txt"))(6))
        Assert.EndsWith("	2", IO.File.ReadAllLines(IO.Path.Combine(pasta, "DoisComp[IRI].txt"))(3))
    End Sub

    <Fact>
    Public Sub ImprimeResumo()
        Dim a = Analisa("Simples")
        Dim previa As Form = Nothing
        Clica(a, "btnPrint", Sub(f)
                                 previa = f
                                 f.Close()
                             End Sub)
        Assert.IsType(Of PrintPreviewDialog)(previa)
    End Sub

    <Fact>
    Public Sub VariasSessoesEmCascataELadoALado()
        Dim p = Entra()
        Controle(p, "chkMultiplasSessoes").Checked = True
        For Each t In {"Tipo4", "Tipo5"}
            Escolhe(p, t)
            Clica(p, "btnAddList")
        Next
        Clica(p, "btnTabelas")
        Dim m = Mdi()
        Dim janelas = m.MdiChildren.OrderBy(Function(f) f.Text).ToArray()
        Assert.Equal({"Tipo4", "Tipo5"}, janelas.Select(Function(f) f.Text))
        ' Type 4: rows as long as its shortest component (10 s) and the last half second, IRT rows once.
        Dim t4 = Linhas(janelas(0), "dtgridTabela", 0, 1, 2, 7)
        Assert.Equal({"00:00:10 1 0 1", "00:01:00 1 1 2", "00:01:10 4 1 1", "00:02:00 1 1 2", "TOTAL 13 4 "}, {t4(0), t4(5), t4(6), t4(12), t4(13)})
        Assert.Equal(17, Linhas(janelas(0), "dtgridIRT", 0).Length)
        ' Type 5: rows of its 30 s components.
        Assert.Equal({"00:00:30 2 1 1", "00:01:00 2 1 2", "00:01:30 1 1 1", "00:02:00 2 1 2", "TOTAL 7 4 "}, Linhas(janelas(1), "dtgridTabela", 0, 1, 2, 7))
        Dim menu = CType(m.Controls.OfType(Of ToolStrip).Single().Items("btnOrganizaMdi"), ToolStripSplitButton)
        Dim layout = Sub(item As String) menu.DropDownItems(item).PerformClick()
        layout("TileVerticalToolStripMenuItem")
        Assert.Equal(janelas(0).Top, janelas(1).Top)
        Assert.NotEqual(janelas(0).Left, janelas(1).Left)
        layout("TileHorizontalToolStripMenuItem")
        Assert.Equal(janelas(0).Left, janelas(1).Left)
        Assert.NotEqual(janelas(0).Top, janelas(1).Top)
        layout("btnCascade")
        Assert.True(janelas(0).Left <> janelas(1).Left AndAlso janelas(0).Top <> janelas(1).Top)
    End Sub
End Class
