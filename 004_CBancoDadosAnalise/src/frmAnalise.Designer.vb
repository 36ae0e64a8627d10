Partial Class frmAnalise
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.tbctrlAnalise = New System.Windows.Forms.TabControl()
        Me.tbpgResumo = New System.Windows.Forms.TabPage()
        Me.webResumo = New System.Windows.Forms.WebBrowser()
        Me.tbpagTabela = New System.Windows.Forms.TabPage()
        Me.pnlTableCompTrocaRef = New System.Windows.Forms.Panel()
        Me.btnCompLinha = New System.Windows.Forms.Button()
        Me.pnlErro = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnAlterarErro = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbErro = New System.Windows.Forms.ComboBox()
        Me.pnlTableComplexo = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblInfoTimeLinha = New System.Windows.Forms.Label()
        Me.cbFatoresComp = New System.Windows.Forms.ComboBox()
        Me.btnAlterarIntervalo = New System.Windows.Forms.Button()
        Me.rdbtnTableMin = New System.Windows.Forms.RadioButton()
        Me.rdbtnTableSeg = New System.Windows.Forms.RadioButton()
        Me.numIntervalo = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnIntervalo = New System.Windows.Forms.Button()
        Me.btnExpTxtTable = New System.Windows.Forms.Button()
        Me.dtgridTabela = New System.Windows.Forms.DataGridView()
        Me.clmTempo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmResposta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmReforco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmRespConsumacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmReforcoRecebido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmCusto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmTotalPontos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmComponente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tbpagIRT = New System.Windows.Forms.TabPage()
        Me.btnExpTxtIRT = New System.Windows.Forms.Button()
        Me.dtgridIRT = New System.Windows.Forms.DataGridView()
        Me.clmRespostaIRT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmTempoIRT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmMArcaReforco = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.clmEloIniTand = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.tbpgReforco = New System.Windows.Forms.TabPage()
        Me.btnExpTxtIRI = New System.Windows.Forms.Button()
        Me.dtgridIRI = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmQL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmComponenteIRI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tbpgGrafico = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnRight = New System.Windows.Forms.Button()
        Me.btnLeft = New System.Windows.Forms.Button()
        Me.lblPorcentagem = New System.Windows.Forms.Label()
        Me.btnMenos = New System.Windows.Forms.Button()
        Me.btnMais = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnCopyClipBoard = New System.Windows.Forms.Button()
        Me.btnSalvarGraf = New System.Windows.Forms.Button()
        Me.btnFormatarGrafAcum = New System.Windows.Forms.Button()
        Me.Chart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.pnlGrafDist = New System.Windows.Forms.Panel()
        Me.chartDist = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.pnlInfoSessao = New System.Windows.Forms.Panel()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.lblInfoAddDurValue = New System.Windows.Forms.Label()
        Me.lblInfoAddDur = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.gbComp2 = New System.Windows.Forms.GroupBox()
        Me.lblProg2 = New System.Windows.Forms.Label()
        Me.gbComp1 = New System.Windows.Forms.GroupBox()
        Me.lblProg = New System.Windows.Forms.Label()
        Me.lblData = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblDuracao = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbctrlAnalise.SuspendLayout()
        Me.tbpgResumo.SuspendLayout()
        Me.tbpagTabela.SuspendLayout()
        Me.pnlTableCompTrocaRef.SuspendLayout()
        Me.pnlErro.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnlTableComplexo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.numIntervalo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgridTabela, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpagIRT.SuspendLayout()
        CType(Me.dtgridIRT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpgReforco.SuspendLayout()
        CType(Me.dtgridIRI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpgGrafico.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Chart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.pnlGrafDist.SuspendLayout()
        CType(Me.chartDist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.pnlInfoSessao.SuspendLayout()
        Me.gbComp2.SuspendLayout()
        Me.gbComp1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbctrlAnalise
        '
        Me.tbctrlAnalise.Controls.Add(Me.tbpgResumo)
        Me.tbctrlAnalise.Controls.Add(Me.tbpagTabela)
        Me.tbctrlAnalise.Controls.Add(Me.tbpagIRT)
        Me.tbctrlAnalise.Controls.Add(Me.tbpgReforco)
        Me.tbctrlAnalise.Controls.Add(Me.tbpgGrafico)
        Me.tbctrlAnalise.Controls.Add(Me.TabPage1)
        Me.tbctrlAnalise.Controls.Add(Me.TabPage2)
        Me.tbctrlAnalise.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbctrlAnalise.Location = New System.Drawing.Point(6, 110)
        Me.tbctrlAnalise.Name = "tbctrlAnalise"
        Me.tbctrlAnalise.SelectedIndex = 0
        Me.tbctrlAnalise.Size = New System.Drawing.Size(827, 412)
        Me.tbctrlAnalise.TabIndex = 0
        '
        'tbpgResumo
        '
        Me.tbpgResumo.Controls.Add(Me.webResumo)
        Me.tbpgResumo.Location = New System.Drawing.Point(4, 22)
        Me.tbpgResumo.Name = "tbpgResumo"
        Me.tbpgResumo.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpgResumo.Size = New System.Drawing.Size(819, 386)
        Me.tbpgResumo.TabIndex = 3
        Me.tbpgResumo.Text = "Resumo"
        Me.tbpgResumo.UseVisualStyleBackColor = True
        '
        'webResumo
        '
        Me.webResumo.Location = New System.Drawing.Point(5, 11)
        Me.webResumo.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webResumo.Name = "webResumo"
        Me.webResumo.Size = New System.Drawing.Size(799, 363)
        Me.webResumo.TabIndex = 0
        '
        'tbpagTabela
        '
        Me.tbpagTabela.Controls.Add(Me.pnlTableCompTrocaRef)
        Me.tbpagTabela.Controls.Add(Me.pnlErro)
        Me.tbpagTabela.Controls.Add(Me.pnlTableComplexo)
        Me.tbpagTabela.Controls.Add(Me.rdbtnTableMin)
        Me.tbpagTabela.Controls.Add(Me.rdbtnTableSeg)
        Me.tbpagTabela.Controls.Add(Me.numIntervalo)
        Me.tbpagTabela.Controls.Add(Me.Label3)
        Me.tbpagTabela.Controls.Add(Me.btnIntervalo)
        Me.tbpagTabela.Controls.Add(Me.btnExpTxtTable)
        Me.tbpagTabela.Controls.Add(Me.dtgridTabela)
        Me.tbpagTabela.Location = New System.Drawing.Point(4, 22)
        Me.tbpagTabela.Name = "tbpagTabela"
        Me.tbpagTabela.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpagTabela.Size = New System.Drawing.Size(819, 386)
        Me.tbpagTabela.TabIndex = 0
        Me.tbpagTabela.Text = "Tabela"
        Me.tbpagTabela.UseVisualStyleBackColor = True
        '
        'pnlTableCompTrocaRef
        '
        Me.pnlTableCompTrocaRef.Controls.Add(Me.btnCompLinha)
        Me.pnlTableCompTrocaRef.Location = New System.Drawing.Point(670, 130)
        Me.pnlTableCompTrocaRef.Name = "pnlTableCompTrocaRef"
        Me.pnlTableCompTrocaRef.Size = New System.Drawing.Size(140, 60)
        Me.pnlTableCompTrocaRef.TabIndex = 11
        Me.pnlTableCompTrocaRef.Visible = False
        '
        'btnCompLinha
        '
        Me.btnCompLinha.Location = New System.Drawing.Point(5, 13)
        Me.btnCompLinha.Name = "btnCompLinha"
        Me.btnCompLinha.Size = New System.Drawing.Size(125, 33)
        Me.btnCompLinha.TabIndex = 0
        Me.btnCompLinha.Text = "Componente por Linha"
        Me.btnCompLinha.UseVisualStyleBackColor = True
        '
        'pnlErro
        '
        Me.pnlErro.Controls.Add(Me.Button1)
        Me.pnlErro.Controls.Add(Me.btnAlterarErro)
        Me.pnlErro.Controls.Add(Me.GroupBox2)
        Me.pnlErro.Location = New System.Drawing.Point(670, 129)
        Me.pnlErro.Name = "pnlErro"
        Me.pnlErro.Size = New System.Drawing.Size(140, 83)
        Me.pnlErro.TabIndex = 10
        Me.pnlErro.Visible = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Red
        Me.Button1.Location = New System.Drawing.Point(5, 56)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(32, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "?"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnAlterarErro
        '
        Me.btnAlterarErro.Location = New System.Drawing.Point(43, 56)
        Me.btnAlterarErro.Name = "btnAlterarErro"
        Me.btnAlterarErro.Size = New System.Drawing.Size(87, 23)
        Me.btnAlterarErro.TabIndex = 6
        Me.btnAlterarErro.Text = "Alterar"
        Me.btnAlterarErro.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.cbErro)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(129, 48)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Sugestão de valores"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(75, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "hh:mm:ss"
        '
        'cbErro
        '
        Me.cbErro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbErro.FormattingEnabled = True
        Me.cbErro.Location = New System.Drawing.Point(6, 20)
        Me.cbErro.Name = "cbErro"
        Me.cbErro.Size = New System.Drawing.Size(66, 21)
        Me.cbErro.TabIndex = 4
        '
        'pnlTableComplexo
        '
        Me.pnlTableComplexo.Controls.Add(Me.GroupBox1)
        Me.pnlTableComplexo.Controls.Add(Me.btnAlterarIntervalo)
        Me.pnlTableComplexo.Location = New System.Drawing.Point(671, 13)
        Me.pnlTableComplexo.Name = "pnlTableComplexo"
        Me.pnlTableComplexo.Size = New System.Drawing.Size(146, 113)
        Me.pnlTableComplexo.TabIndex = 9
        Me.pnlTableComplexo.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblInfoTimeLinha)
        Me.GroupBox1.Controls.Add(Me.cbFatoresComp)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(125, 48)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sugestão de valores"
        '
        'lblInfoTimeLinha
        '
        Me.lblInfoTimeLinha.AutoSize = True
        Me.lblInfoTimeLinha.Location = New System.Drawing.Point(75, 28)
        Me.lblInfoTimeLinha.Name = "lblInfoTimeLinha"
        Me.lblInfoTimeLinha.Size = New System.Drawing.Size(51, 13)
        Me.lblInfoTimeLinha.TabIndex = 5
        Me.lblInfoTimeLinha.Text = "hh:mm:ss"
        '
        'cbFatoresComp
        '
        Me.cbFatoresComp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFatoresComp.FormattingEnabled = True
        Me.cbFatoresComp.Location = New System.Drawing.Point(6, 20)
        Me.cbFatoresComp.Name = "cbFatoresComp"
        Me.cbFatoresComp.Size = New System.Drawing.Size(66, 21)
        Me.cbFatoresComp.TabIndex = 4
        '
        'btnAlterarIntervalo
        '
        Me.btnAlterarIntervalo.Location = New System.Drawing.Point(11, 68)
        Me.btnAlterarIntervalo.Name = "btnAlterarIntervalo"
        Me.btnAlterarIntervalo.Size = New System.Drawing.Size(108, 26)
        Me.btnAlterarIntervalo.TabIndex = 3
        Me.btnAlterarIntervalo.Text = "Alterar Intervalo"
        Me.btnAlterarIntervalo.UseVisualStyleBackColor = True
        '
        'rdbtnTableMin
        '
        Me.rdbtnTableMin.AutoSize = True
        Me.rdbtnTableMin.Checked = True
        Me.rdbtnTableMin.Location = New System.Drawing.Point(741, 54)
        Me.rdbtnTableMin.Name = "rdbtnTableMin"
        Me.rdbtnTableMin.Size = New System.Drawing.Size(41, 17)
        Me.rdbtnTableMin.TabIndex = 7
        Me.rdbtnTableMin.TabStop = True
        Me.rdbtnTableMin.Text = "min"
        Me.rdbtnTableMin.UseVisualStyleBackColor = True
        '
        'rdbtnTableSeg
        '
        Me.rdbtnTableSeg.AutoSize = True
        Me.rdbtnTableSeg.Location = New System.Drawing.Point(740, 36)
        Me.rdbtnTableSeg.Name = "rdbtnTableSeg"
        Me.rdbtnTableSeg.Size = New System.Drawing.Size(42, 17)
        Me.rdbtnTableSeg.TabIndex = 6
        Me.rdbtnTableSeg.Text = "seg"
        Me.rdbtnTableSeg.UseVisualStyleBackColor = True
        '
        'numIntervalo
        '
        Me.numIntervalo.Location = New System.Drawing.Point(678, 43)
        Me.numIntervalo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numIntervalo.Name = "numIntervalo"
        Me.numIntervalo.Size = New System.Drawing.Size(55, 20)
        Me.numIntervalo.TabIndex = 4
        Me.numIntervalo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(673, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Alterar valor do intervalo:"
        '
        'btnIntervalo
        '
        Me.btnIntervalo.Location = New System.Drawing.Point(673, 77)
        Me.btnIntervalo.Name = "btnIntervalo"
        Me.btnIntervalo.Size = New System.Drawing.Size(140, 33)
        Me.btnIntervalo.TabIndex = 2
        Me.btnIntervalo.TabStop = False
        Me.btnIntervalo.Text = "Alterar Intervalo"
        Me.btnIntervalo.UseVisualStyleBackColor = True
        '
        'btnExpTxtTable
        '
        Me.btnExpTxtTable.Image = My.Resources.Resources.export_25x25
        Me.btnExpTxtTable.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExpTxtTable.Location = New System.Drawing.Point(673, 319)
        Me.btnExpTxtTable.Name = "btnExpTxtTable"
        Me.btnExpTxtTable.Size = New System.Drawing.Size(140, 38)
        Me.btnExpTxtTable.TabIndex = 1
        Me.btnExpTxtTable.Text = "Exportar - Txt"
        Me.btnExpTxtTable.UseVisualStyleBackColor = True
        '
        'dtgridTabela
        '
        Me.dtgridTabela.AllowUserToAddRows = False
        Me.dtgridTabela.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgridTabela.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dtgridTabela.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgridTabela.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmTempo, Me.clmResposta, Me.clmReforco, Me.clmRespConsumacao, Me.clmReforcoRecebido, Me.clmCusto, Me.clmTotalPontos, Me.clmComponente})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgridTabela.DefaultCellStyle = DataGridViewCellStyle2
        Me.dtgridTabela.Location = New System.Drawing.Point(10, 10)
        Me.dtgridTabela.Name = "dtgridTabela"
        Me.dtgridTabela.ReadOnly = True
        Me.dtgridTabela.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgridTabela.Size = New System.Drawing.Size(657, 368)
        Me.dtgridTabela.TabIndex = 0
        '
        'clmTempo
        '
        Me.clmTempo.HeaderText = "Tempo"
        Me.clmTempo.Name = "clmTempo"
        Me.clmTempo.ReadOnly = True
        Me.clmTempo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmTempo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmTempo.Width = 80
        '
        'clmResposta
        '
        Me.clmResposta.HeaderText = "Resposta"
        Me.clmResposta.Name = "clmResposta"
        Me.clmResposta.ReadOnly = True
        Me.clmResposta.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmResposta.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmResposta.Width = 80
        '
        'clmReforco
        '
        Me.clmReforco.HeaderText = "Contingência Cumprida"
        Me.clmReforco.Name = "clmReforco"
        Me.clmReforco.ReadOnly = True
        Me.clmReforco.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmReforco.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmReforco.Width = 80
        '
        'clmRespConsumacao
        '
        Me.clmRespConsumacao.HeaderText = "Resposta Consumação"
        Me.clmRespConsumacao.Name = "clmRespConsumacao"
        Me.clmRespConsumacao.ReadOnly = True
        Me.clmRespConsumacao.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmRespConsumacao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmRespConsumacao.Width = 80
        '
        'clmReforcoRecebido
        '
        Me.clmReforcoRecebido.HeaderText = "Reforcos Recebidos"
        Me.clmReforcoRecebido.Name = "clmReforcoRecebido"
        Me.clmReforcoRecebido.ReadOnly = True
        Me.clmReforcoRecebido.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmReforcoRecebido.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmReforcoRecebido.Width = 80
        '
        'clmCusto
        '
        Me.clmCusto.HeaderText = "Custo"
        Me.clmCusto.Name = "clmCusto"
        Me.clmCusto.ReadOnly = True
        Me.clmCusto.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmCusto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmCusto.Width = 80
        '
        'clmTotalPontos
        '
        Me.clmTotalPontos.HeaderText = "Pontos"
        Me.clmTotalPontos.Name = "clmTotalPontos"
        Me.clmTotalPontos.ReadOnly = True
        Me.clmTotalPontos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmTotalPontos.Visible = False
        Me.clmTotalPontos.Width = 80
        '
        'clmComponente
        '
        Me.clmComponente.HeaderText = "Componente"
        Me.clmComponente.Name = "clmComponente"
        Me.clmComponente.ReadOnly = True
        Me.clmComponente.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmComponente.Visible = False
        Me.clmComponente.Width = 80
        '
        'tbpagIRT
        '
        Me.tbpagIRT.Controls.Add(Me.btnExpTxtIRT)
        Me.tbpagIRT.Controls.Add(Me.dtgridIRT)
        Me.tbpagIRT.Location = New System.Drawing.Point(4, 22)
        Me.tbpagIRT.Name = "tbpagIRT"
        Me.tbpagIRT.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpagIRT.Size = New System.Drawing.Size(819, 386)
        Me.tbpagIRT.TabIndex = 1
        Me.tbpagIRT.Text = "IRT"
        Me.tbpagIRT.UseVisualStyleBackColor = True
        '
        'btnExpTxtIRT
        '
        Me.btnExpTxtIRT.Image = My.Resources.Resources.export_25x25
        Me.btnExpTxtIRT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExpTxtIRT.Location = New System.Drawing.Point(500, 12)
        Me.btnExpTxtIRT.Name = "btnExpTxtIRT"
        Me.btnExpTxtIRT.Size = New System.Drawing.Size(140, 38)
        Me.btnExpTxtIRT.TabIndex = 2
        Me.btnExpTxtIRT.Text = "Exportar - Txt"
        Me.btnExpTxtIRT.UseVisualStyleBackColor = True
        '
        'dtgridIRT
        '
        Me.dtgridIRT.AllowUserToAddRows = False
        Me.dtgridIRT.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgridIRT.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dtgridIRT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgridIRT.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmRespostaIRT, Me.clmTempoIRT, Me.clmMArcaReforco, Me.clmEloIniTand})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgridIRT.DefaultCellStyle = DataGridViewCellStyle4
        Me.dtgridIRT.Location = New System.Drawing.Point(13, 12)
        Me.dtgridIRT.Name = "dtgridIRT"
        Me.dtgridIRT.ReadOnly = True
        Me.dtgridIRT.RowTemplate.ReadOnly = True
        Me.dtgridIRT.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgridIRT.Size = New System.Drawing.Size(458, 345)
        Me.dtgridIRT.TabIndex = 0
        '
        'clmRespostaIRT
        '
        Me.clmRespostaIRT.HeaderText = "Resposta"
        Me.clmRespostaIRT.Name = "clmRespostaIRT"
        Me.clmRespostaIRT.ReadOnly = True
        Me.clmRespostaIRT.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmRespostaIRT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'clmTempoIRT
        '
        Me.clmTempoIRT.HeaderText = "IRT"
        Me.clmTempoIRT.Name = "clmTempoIRT"
        Me.clmTempoIRT.ReadOnly = True
        Me.clmTempoIRT.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmTempoIRT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'clmMArcaReforco
        '
        Me.clmMArcaReforco.FalseValue = "False"
        Me.clmMArcaReforco.HeaderText = "Resposta Reforçada"
        Me.clmMArcaReforco.IndeterminateValue = "None"
        Me.clmMArcaReforco.Name = "clmMArcaReforco"
        Me.clmMArcaReforco.ReadOnly = True
        Me.clmMArcaReforco.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clmMArcaReforco.TrueValue = "True"
        '
        'clmEloIniTand
        '
        Me.clmEloIniTand.FalseValue = "False"
        Me.clmEloIniTand.HeaderText = "Elo Inicial Tand"
        Me.clmEloIniTand.IndeterminateValue = "None"
        Me.clmEloIniTand.Name = "clmEloIniTand"
        Me.clmEloIniTand.ReadOnly = True
        Me.clmEloIniTand.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmEloIniTand.TrueValue = "True"
        '
        'tbpgReforco
        '
        Me.tbpgReforco.Controls.Add(Me.btnExpTxtIRI)
        Me.tbpgReforco.Controls.Add(Me.dtgridIRI)
        Me.tbpgReforco.Location = New System.Drawing.Point(4, 22)
        Me.tbpgReforco.Name = "tbpgReforco"
        Me.tbpgReforco.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpgReforco.Size = New System.Drawing.Size(819, 386)
        Me.tbpgReforco.TabIndex = 4
        Me.tbpgReforco.Text = "IRI"
        Me.tbpgReforco.UseVisualStyleBackColor = True
        '
        'btnExpTxtIRI
        '
        Me.btnExpTxtIRI.Image = My.Resources.Resources.export_25x25
        Me.btnExpTxtIRI.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExpTxtIRI.Location = New System.Drawing.Point(683, 6)
        Me.btnExpTxtIRI.Name = "btnExpTxtIRI"
        Me.btnExpTxtIRI.Size = New System.Drawing.Size(130, 38)
        Me.btnExpTxtIRI.TabIndex = 2
        Me.btnExpTxtIRI.Text = "Exportar - Txt"
        Me.btnExpTxtIRI.UseVisualStyleBackColor = True
        '
        'dtgridIRI
        '
        Me.dtgridIRI.AllowUserToAddRows = False
        Me.dtgridIRI.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgridIRI.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dtgridIRI.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgridIRI.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn5, Me.clmQL, Me.clmComponenteIRI})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgridIRI.DefaultCellStyle = DataGridViewCellStyle6
        Me.dtgridIRI.Location = New System.Drawing.Point(6, 6)
        Me.dtgridIRI.Name = "dtgridIRI"
        Me.dtgridIRI.ReadOnly = True
        Me.dtgridIRI.RowTemplate.ReadOnly = True
        Me.dtgridIRI.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgridIRI.Size = New System.Drawing.Size(672, 363)
        Me.dtgridIRI.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Reforço"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "IRI"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "IRT(ref)"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "IRT(MD)"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "N Resp entre Ref"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'clmQL
        '
        Me.clmQL.HeaderText = "QL"
        Me.clmQL.Name = "clmQL"
        Me.clmQL.ReadOnly = True
        Me.clmQL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'clmComponenteIRI
        '
        Me.clmComponenteIRI.HeaderText = "Componente"
        Me.clmComponenteIRI.Name = "clmComponenteIRI"
        Me.clmComponenteIRI.ReadOnly = True
        Me.clmComponenteIRI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmComponenteIRI.Visible = False
        '
        'tbpgGrafico
        '
        Me.tbpgGrafico.Controls.Add(Me.Panel1)
        Me.tbpgGrafico.Controls.Add(Me.Chart)
        Me.tbpgGrafico.Location = New System.Drawing.Point(4, 22)
        Me.tbpgGrafico.Name = "tbpgGrafico"
        Me.tbpgGrafico.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpgGrafico.Size = New System.Drawing.Size(819, 386)
        Me.tbpgGrafico.TabIndex = 2
        Me.tbpgGrafico.Text = "Gráfico Acumulado"
        Me.tbpgGrafico.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.btnRight)
        Me.Panel1.Controls.Add(Me.btnLeft)
        Me.Panel1.Controls.Add(Me.lblPorcentagem)
        Me.Panel1.Controls.Add(Me.btnMenos)
        Me.Panel1.Controls.Add(Me.btnMais)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.btnCopyClipBoard)
        Me.Panel1.Controls.Add(Me.btnSalvarGraf)
        Me.Panel1.Controls.Add(Me.btnFormatarGrafAcum)
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(807, 39)
        Me.Panel1.TabIndex = 1
        '
        'btnRight
        '
        Me.btnRight.Enabled = False
        Me.btnRight.Location = New System.Drawing.Point(750, 7)
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(29, 23)
        Me.btnRight.TabIndex = 18
        Me.btnRight.Text = ">>"
        Me.btnRight.UseVisualStyleBackColor = True
        '
        'btnLeft
        '
        Me.btnLeft.Enabled = False
        Me.btnLeft.Location = New System.Drawing.Point(715, 7)
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(29, 23)
        Me.btnLeft.TabIndex = 17
        Me.btnLeft.Text = "<<"
        Me.btnLeft.UseVisualStyleBackColor = True
        '
        'lblPorcentagem
        '
        Me.lblPorcentagem.ForeColor = System.Drawing.Color.Blue
        Me.lblPorcentagem.Location = New System.Drawing.Point(599, 12)
        Me.lblPorcentagem.Name = "lblPorcentagem"
        Me.lblPorcentagem.Size = New System.Drawing.Size(48, 13)
        Me.lblPorcentagem.TabIndex = 16
        Me.lblPorcentagem.Text = "0%"
        Me.lblPorcentagem.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnMenos
        '
        Me.btnMenos.Enabled = False
        Me.btnMenos.Location = New System.Drawing.Point(565, 7)
        Me.btnMenos.Name = "btnMenos"
        Me.btnMenos.Size = New System.Drawing.Size(31, 23)
        Me.btnMenos.TabIndex = 15
        Me.btnMenos.Text = "-"
        Me.btnMenos.UseVisualStyleBackColor = True
        '
        'btnMais
        '
        Me.btnMais.Location = New System.Drawing.Point(653, 7)
        Me.btnMais.Name = "btnMais"
        Me.btnMais.Size = New System.Drawing.Size(31, 23)
        Me.btnMais.TabIndex = 14
        Me.btnMais.Text = "+"
        Me.btnMais.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(411, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(148, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Aumentar Tamanho do Eixo X"
        '
        'btnCopyClipBoard
        '
        Me.btnCopyClipBoard.Location = New System.Drawing.Point(276, 3)
        Me.btnCopyClipBoard.Name = "btnCopyClipBoard"
        Me.btnCopyClipBoard.Size = New System.Drawing.Size(129, 30)
        Me.btnCopyClipBoard.TabIndex = 11
        Me.btnCopyClipBoard.Text = "Copy To ClipBoard"
        Me.btnCopyClipBoard.UseVisualStyleBackColor = True
        '
        'btnSalvarGraf
        '
        Me.btnSalvarGraf.Location = New System.Drawing.Point(171, 3)
        Me.btnSalvarGraf.Name = "btnSalvarGraf"
        Me.btnSalvarGraf.Size = New System.Drawing.Size(99, 30)
        Me.btnSalvarGraf.TabIndex = 10
        Me.btnSalvarGraf.Text = "Salvar"
        Me.btnSalvarGraf.UseVisualStyleBackColor = True
        '
        'btnFormatarGrafAcum
        '
        Me.btnFormatarGrafAcum.Image = My.Resources.Resources.chart_line25x25
        Me.btnFormatarGrafAcum.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFormatarGrafAcum.Location = New System.Drawing.Point(17, 3)
        Me.btnFormatarGrafAcum.Name = "btnFormatarGrafAcum"
        Me.btnFormatarGrafAcum.Size = New System.Drawing.Size(148, 30)
        Me.btnFormatarGrafAcum.TabIndex = 9
        Me.btnFormatarGrafAcum.Text = "Formatar Gráfico"
        Me.btnFormatarGrafAcum.UseVisualStyleBackColor = True
        '
        'Chart
        '
        ChartArea1.AlignmentOrientation = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.None
        ChartArea1.AlignmentStyle = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentStyles.PlotPosition
        ChartArea1.AxisX.IsLabelAutoFit = False
        ChartArea1.AxisX.IsMarginVisible = False
        ChartArea1.AxisX.LabelAutoFitMaxFontSize = 9
        ChartArea1.AxisX.LabelAutoFitStyle = CType((((((System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.LabelsAngleStep30) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.LabelsAngleStep45) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.LabelsAngleStep90) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.WordWrap), System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles)
        ChartArea1.AxisX.LabelStyle.TruncatedLabels = True
        ChartArea1.AxisX2.IsLabelAutoFit = False
        ChartArea1.AxisX2.IsMarginVisible = False
        ChartArea1.AxisX2.LabelAutoFitMaxFontSize = 9
        ChartArea1.AxisX2.LabelAutoFitStyle = CType((((((System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.LabelsAngleStep30) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.LabelsAngleStep45) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.LabelsAngleStep90) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.WordWrap), System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles)
        ChartArea1.AxisX2.LabelStyle.TruncatedLabels = True
        ChartArea1.AxisY.IsLabelAutoFit = False
        ChartArea1.AxisY.LabelAutoFitMaxFontSize = 8
        ChartArea1.AxisY.LabelAutoFitMinFontSize = 5
        ChartArea1.AxisY.LabelStyle.TruncatedLabels = True
        ChartArea1.AxisY.Maximum = 200.0R
        ChartArea1.AxisY.Minimum = 0R
        ChartArea1.AxisY2.IsLabelAutoFit = False
        ChartArea1.AxisY2.LabelAutoFitMaxFontSize = 8
        ChartArea1.AxisY2.LabelAutoFitMinFontSize = 5
        ChartArea1.AxisY2.LabelStyle.TruncatedLabels = True
        ChartArea1.InnerPlotPosition.Auto = False
        ChartArea1.InnerPlotPosition.Height = 80.0!
        ChartArea1.InnerPlotPosition.Width = 94.0!
        ChartArea1.InnerPlotPosition.X = 2.0!
        ChartArea1.InnerPlotPosition.Y = 2.0!
        ChartArea1.Name = "ChartArea1"
        ChartArea1.Position.Auto = False
        ChartArea1.Position.Height = 94.0!
        ChartArea1.Position.Width = 94.0!
        ChartArea1.Position.X = 3.0!
        ChartArea1.Position.Y = 3.0!
        Me.Chart.ChartAreas.Add(ChartArea1)
        Me.Chart.Location = New System.Drawing.Point(5, 50)
        Me.Chart.Name = "Chart"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series1.Color = System.Drawing.Color.Black
        Series1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Series1.IsVisibleInLegend = False
        Series1.MarkerSize = 10
        Series1.Name = "serieResposta"
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Point
        Series2.IsVisibleInLegend = False
        Series2.MarkerColor = System.Drawing.Color.Black
        Series2.MarkerSize = 0
        Series2.Name = "serieReforco"
        Me.Chart.Series.Add(Series1)
        Me.Chart.Series.Add(Series2)
        Me.Chart.Size = New System.Drawing.Size(805, 320)
        Me.Chart.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.pnlGrafDist)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(819, 386)
        Me.TabPage1.TabIndex = 5
        Me.TabPage1.Text = "Gráfico Distribuição"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'pnlGrafDist
        '
        Me.pnlGrafDist.Controls.Add(Me.chartDist)
        Me.pnlGrafDist.Location = New System.Drawing.Point(3, 6)
        Me.pnlGrafDist.Name = "pnlGrafDist"
        Me.pnlGrafDist.Size = New System.Drawing.Size(801, 374)
        Me.pnlGrafDist.TabIndex = 0
        '
        'chartDist
        '
        ChartArea2.Name = "chartareaFreq"
        ChartArea3.Name = "chartareaDist"
        Me.chartDist.ChartAreas.Add(ChartArea2)
        Me.chartDist.ChartAreas.Add(ChartArea3)
        Legend1.Name = "Legend1"
        Me.chartDist.Legends.Add(Legend1)
        Me.chartDist.Location = New System.Drawing.Point(15, 15)
        Me.chartDist.Name = "chartDist"
        Series3.ChartArea = "chartareaFreq"
        Series3.Legend = "Legend1"
        Series3.Name = "Series1"
        Series4.ChartArea = "chartareaDist"
        Series4.Legend = "Legend1"
        Series4.Name = "Series2"
        Me.chartDist.Series.Add(Series3)
        Me.chartDist.Series.Add(Series4)
        Me.chartDist.Size = New System.Drawing.Size(747, 356)
        Me.chartDist.TabIndex = 0
        Me.chartDist.Text = "Chart1"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TextBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(819, 386)
        Me.TabPage2.TabIndex = 6
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(23, 25)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(763, 338)
        Me.TextBox1.TabIndex = 0
        '
        'pnlInfoSessao
        '
        Me.pnlInfoSessao.Controls.Add(Me.btnPrint)
        Me.pnlInfoSessao.Controls.Add(Me.lblInfoAddDurValue)
        Me.pnlInfoSessao.Controls.Add(Me.lblInfoAddDur)
        Me.pnlInfoSessao.Controls.Add(Me.btnClose)
        Me.pnlInfoSessao.Controls.Add(Me.gbComp2)
        Me.pnlInfoSessao.Controls.Add(Me.gbComp1)
        Me.pnlInfoSessao.Controls.Add(Me.lblData)
        Me.pnlInfoSessao.Controls.Add(Me.Label6)
        Me.pnlInfoSessao.Controls.Add(Me.lblTitulo)
        Me.pnlInfoSessao.Controls.Add(Me.Label4)
        Me.pnlInfoSessao.Controls.Add(Me.lblDuracao)
        Me.pnlInfoSessao.Controls.Add(Me.Label2)
        Me.pnlInfoSessao.Controls.Add(Me.Label1)
        Me.pnlInfoSessao.Location = New System.Drawing.Point(6, 4)
        Me.pnlInfoSessao.Name = "pnlInfoSessao"
        Me.pnlInfoSessao.Size = New System.Drawing.Size(823, 100)
        Me.pnlInfoSessao.TabIndex = 1
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(745, 32)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 15
        Me.btnPrint.Text = "Imprimir"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'lblInfoAddDurValue
        '
        Me.lblInfoAddDurValue.AutoSize = True
        Me.lblInfoAddDurValue.ForeColor = System.Drawing.Color.Red
        Me.lblInfoAddDurValue.Location = New System.Drawing.Point(10, 83)
        Me.lblInfoAddDurValue.Name = "lblInfoAddDurValue"
        Me.lblInfoAddDurValue.Size = New System.Drawing.Size(192, 13)
        Me.lblInfoAddDurValue.TabIndex = 14
        Me.lblInfoAddDurValue.Text = "T.O. 99min + P.S. 99min. + P.P. 99Min."
        '
        'lblInfoAddDur
        '
        Me.lblInfoAddDur.AutoSize = True
        Me.lblInfoAddDur.Location = New System.Drawing.Point(6, 69)
        Me.lblInfoAddDur.Name = "lblInfoAddDur"
        Me.lblInfoAddDur.Size = New System.Drawing.Size(118, 13)
        Me.lblInfoAddDur.TabIndex = 13
        Me.lblInfoAddDur.Text = "Acréscimo na Duração:"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(745, 69)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 12
        Me.btnClose.Text = "Fechar"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'gbComp2
        '
        Me.gbComp2.Controls.Add(Me.lblProg2)
        Me.gbComp2.Location = New System.Drawing.Point(489, 6)
        Me.gbComp2.Name = "gbComp2"
        Me.gbComp2.Size = New System.Drawing.Size(240, 90)
        Me.gbComp2.TabIndex = 11
        Me.gbComp2.TabStop = False
        Me.gbComp2.Text = "Programa Complexo"
        Me.gbComp2.Visible = False
        '
        'lblProg2
        '
        Me.lblProg2.AutoSize = True
        Me.lblProg2.ForeColor = System.Drawing.Color.Blue
        Me.lblProg2.Location = New System.Drawing.Point(10, 19)
        Me.lblProg2.Name = "lblProg2"
        Me.lblProg2.Size = New System.Drawing.Size(50, 13)
        Me.lblProg2.TabIndex = 8
        Me.lblProg2.Text = "schedule"
        '
        'gbComp1
        '
        Me.gbComp1.Controls.Add(Me.lblProg)
        Me.gbComp1.Location = New System.Drawing.Point(244, 8)
        Me.gbComp1.Name = "gbComp1"
        Me.gbComp1.Size = New System.Drawing.Size(240, 90)
        Me.gbComp1.TabIndex = 7
        Me.gbComp1.TabStop = False
        Me.gbComp1.Text = "Programa Simples:"
        Me.gbComp1.Visible = False
        '
        'lblProg
        '
        Me.lblProg.AutoSize = True
        Me.lblProg.ForeColor = System.Drawing.Color.Blue
        Me.lblProg.Location = New System.Drawing.Point(6, 17)
        Me.lblProg.Name = "lblProg"
        Me.lblProg.Size = New System.Drawing.Size(50, 13)
        Me.lblProg.TabIndex = 8
        Me.lblProg.Text = "schedule"
        '
        'lblData
        '
        Me.lblData.AutoSize = True
        Me.lblData.ForeColor = System.Drawing.Color.Blue
        Me.lblData.Location = New System.Drawing.Point(64, 22)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(65, 13)
        Me.lblData.TabIndex = 6
        Me.lblData.Text = "00/00/0000"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(24, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Data:"
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.ForeColor = System.Drawing.Color.Blue
        Me.lblTitulo.Location = New System.Drawing.Point(64, 37)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(84, 13)
        Me.lblTitulo.TabIndex = 4
        Me.lblTitulo.Text = "Titulo da sessao"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Título:"
        '
        'lblDuracao
        '
        Me.lblDuracao.AutoSize = True
        Me.lblDuracao.ForeColor = System.Drawing.Color.Blue
        Me.lblDuracao.Location = New System.Drawing.Point(64, 53)
        Me.lblDuracao.Name = "lblDuracao"
        Me.lblDuracao.Size = New System.Drawing.Size(96, 13)
        Me.lblDuracao.TabIndex = 2
        Me.lblDuracao.Text = "50 min. OU 100 ref"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Duração:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(209, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Informações Gerais Sobre a Sessão"
        '
        'frmAnalise
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(838, 529)
        Me.Controls.Add(Me.pnlInfoSessao)
        Me.Controls.Add(Me.tbctrlAnalise)
        Me.Name = "frmAnalise"
        Me.Text = "...::: Análise da Sessão :::.."
        Me.tbctrlAnalise.ResumeLayout(False)
        Me.tbpgResumo.ResumeLayout(False)
        Me.tbpagTabela.ResumeLayout(False)
        Me.tbpagTabela.PerformLayout()
        Me.pnlTableCompTrocaRef.ResumeLayout(False)
        Me.pnlErro.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.pnlTableComplexo.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.numIntervalo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgridTabela, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpagIRT.ResumeLayout(False)
        CType(Me.dtgridIRT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpgReforco.ResumeLayout(False)
        CType(Me.dtgridIRI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpgGrafico.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Chart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.pnlGrafDist.ResumeLayout(False)
        CType(Me.chartDist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.pnlInfoSessao.ResumeLayout(False)
        Me.pnlInfoSessao.PerformLayout()
        Me.gbComp2.ResumeLayout(False)
        Me.gbComp2.PerformLayout()
        Me.gbComp1.ResumeLayout(False)
        Me.gbComp1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dtgridIRT As System.Windows.Forms.DataGridView
    Friend WithEvents clmRespostaIRT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTempoIRT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmMArcaReforco As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents clmEloIniTand As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dtgridIRI As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmQL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmComponenteIRI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlInfoSessao As System.Windows.Forms.Panel
    Friend WithEvents lblDuracao As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents gbComp2 As System.Windows.Forms.GroupBox
    Friend WithEvents gbComp1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblProg As System.Windows.Forms.Label
    Friend WithEvents lblProg2 As System.Windows.Forms.Label
    Friend WithEvents Chart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents lblInfoAddDurValue As System.Windows.Forms.Label
    Friend WithEvents lblInfoAddDur As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnSalvarGraf As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnFormatarGrafAcum As System.Windows.Forms.Button
    Friend WithEvents chartDist As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents btnExpTxtTable As System.Windows.Forms.Button
    Friend WithEvents tbctrlAnalise As System.Windows.Forms.TabControl
    Friend WithEvents tbpgReforco As System.Windows.Forms.TabPage
    Friend WithEvents tbpagTabela As System.Windows.Forms.TabPage
    Friend WithEvents tbpagIRT As System.Windows.Forms.TabPage
    Friend WithEvents tbpgGrafico As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents clmTempo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmResposta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmReforco As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmRespConsumacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmReforcoRecebido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCusto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTotalPontos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmComponente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnExpTxtIRT As System.Windows.Forms.Button
    Friend WithEvents btnExpTxtIRI As System.Windows.Forms.Button
    Friend WithEvents pnlGrafDist As System.Windows.Forms.Panel
    Friend WithEvents btnIntervalo As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numIntervalo As System.Windows.Forms.NumericUpDown
    Friend WithEvents dtgridTabela As System.Windows.Forms.DataGridView
    Friend WithEvents webResumo As System.Windows.Forms.WebBrowser
    Friend WithEvents tbpgResumo As System.Windows.Forms.TabPage
    Friend WithEvents rdbtnTableSeg As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnTableMin As System.Windows.Forms.RadioButton
    Friend WithEvents btnMais As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnCopyClipBoard As System.Windows.Forms.Button
    Friend WithEvents lblPorcentagem As System.Windows.Forms.Label
    Friend WithEvents btnMenos As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblInfoTimeLinha As System.Windows.Forms.Label
    Friend WithEvents cbFatoresComp As System.Windows.Forms.ComboBox
    Friend WithEvents btnAlterarIntervalo As System.Windows.Forms.Button
    Friend WithEvents btnRight As System.Windows.Forms.Button
    Friend WithEvents btnLeft As System.Windows.Forms.Button
    Friend WithEvents pnlTableComplexo As System.Windows.Forms.Panel
    Friend WithEvents btnAlterarErro As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cbErro As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pnlErro As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents pnlTableCompTrocaRef As System.Windows.Forms.Panel
    Friend WithEvents btnCompLinha As System.Windows.Forms.Button
End Class
