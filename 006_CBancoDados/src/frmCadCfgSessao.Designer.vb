Partial Class frmCadCfgSessao
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadCfgSessao))
        Me.pnlInfoGeral = New System.Windows.Forms.Panel()
        Me.txtTitulo = New System.Windows.Forms.TextBox()
        Me.lblInfoTitulo = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblInfoParticipante = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblInfoExperimentador = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkbTreino = New System.Windows.Forms.CheckBox()
        Me.rbtnProgComp = New System.Windows.Forms.RadioButton()
        Me.rbtnProgSimples = New System.Windows.Forms.RadioButton()
        Me.pnlProgSimples = New System.Windows.Forms.Panel()
        Me.tabctrlProgramas = New System.Windows.Forms.TabControl()
        Me.tbpgProg1 = New System.Windows.Forms.TabPage()
        Me.pnlCorSessaoProg1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.chkbInstrucao1 = New System.Windows.Forms.CheckBox()
        Me.txtInstrucao1 = New System.Windows.Forms.TextBox()
        Me.btnFonteInstrucao1 = New System.Windows.Forms.Button()
        Me.btnCorFundoInstrucao1 = New System.Windows.Forms.Button()
        Me.pnlCustoResp1 = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.chkbCusto1 = New System.Windows.Forms.CheckBox()
        Me.txtCusto1 = New System.Windows.Forms.TextBox()
        Me.pnlRespConsumacao1 = New System.Windows.Forms.Panel()
        Me.btnListaImagens1 = New System.Windows.Forms.Button()
        Me.chkbImagemRC1 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtTempoLimiteRC1 = New System.Windows.Forms.TextBox()
        Me.chkbTempoLimiteRespCons1 = New System.Windows.Forms.CheckBox()
        Me.chkbOperandum1 = New System.Windows.Forms.CheckBox()
        Me.chkbCrono1 = New System.Windows.Forms.CheckBox()
        Me.pnlPonto1 = New System.Windows.Forms.Panel()
        Me.grpbValorPontos1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblInfotipoPontos1 = New System.Windows.Forms.Label()
        Me.txtIncrementoPontos1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.rbtnMonetario1 = New System.Windows.Forms.RadioButton()
        Me.rbtnPontos1 = New System.Windows.Forms.RadioButton()
        Me.btnFontePonto1 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnCorFundoPonto1 = New System.Windows.Forms.Button()
        Me.chkbPainelPonto1 = New System.Windows.Forms.CheckBox()
        Me.chkbRespostaConsumacao1 = New System.Windows.Forms.CheckBox()
        Me.btnCorOperandumSessao1 = New System.Windows.Forms.Button()
        Me.btnCorFundoSessao1 = New System.Windows.Forms.Button()
        Me.pnlTabpgProg1 = New System.Windows.Forms.Panel()
        Me.chkbTandem1 = New System.Windows.Forms.CheckBox()
        Me.pnlELOIniTand1 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btnGerarListaTandemIni1 = New System.Windows.Forms.Button()
        Me.cbProgEloIniTandem1 = New System.Windows.Forms.ComboBox()
        Me.txtValorProgFixoELOIniTand1 = New System.Windows.Forms.TextBox()
        Me.pnlLimitedHold1 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtLH1 = New System.Windows.Forms.TextBox()
        Me.chkbLH1 = New System.Windows.Forms.CheckBox()
        Me.pnlDRH1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDRHTempo1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDRHNresp1 = New System.Windows.Forms.TextBox()
        Me.rbtnDRH1 = New System.Windows.Forms.RadioButton()
        Me.pnlListaValoresVar1 = New System.Windows.Forms.Panel()
        Me.btnGeraListaVar1 = New System.Windows.Forms.Button()
        Me.pnlFixo1 = New System.Windows.Forms.Panel()
        Me.lblSegFixo1 = New System.Windows.Forms.Label()
        Me.txtValorFixo1 = New System.Windows.Forms.TextBox()
        Me.rbtnDRL1 = New System.Windows.Forms.RadioButton()
        Me.rbtnVR1 = New System.Windows.Forms.RadioButton()
        Me.rbtnVI1 = New System.Windows.Forms.RadioButton()
        Me.rbtnVT1 = New System.Windows.Forms.RadioButton()
        Me.rbtnFT1 = New System.Windows.Forms.RadioButton()
        Me.rbtnFI1 = New System.Windows.Forms.RadioButton()
        Me.rbtnFR1 = New System.Windows.Forms.RadioButton()
        Me.rbtnExtincao1 = New System.Windows.Forms.RadioButton()
        Me.rbtnCRF1 = New System.Windows.Forms.RadioButton()
        Me.tbpgProg2 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.chkbInstrucao2 = New System.Windows.Forms.CheckBox()
        Me.txtInstrucao2 = New System.Windows.Forms.TextBox()
        Me.btnFonteInstrucao2 = New System.Windows.Forms.Button()
        Me.btnCorFundoInstrucao2 = New System.Windows.Forms.Button()
        Me.pnlCustoResp2 = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.chkbCusto2 = New System.Windows.Forms.CheckBox()
        Me.txtCusto2 = New System.Windows.Forms.TextBox()
        Me.pnlRespConsumacao2 = New System.Windows.Forms.Panel()
        Me.btnListaImagens2 = New System.Windows.Forms.Button()
        Me.chkbImagemRC2 = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtTempoLimiteRC2 = New System.Windows.Forms.TextBox()
        Me.chkbTempoLimiteRespCons2 = New System.Windows.Forms.CheckBox()
        Me.chkbOperandum2 = New System.Windows.Forms.CheckBox()
        Me.chkbCrono2 = New System.Windows.Forms.CheckBox()
        Me.pnlPonto2 = New System.Windows.Forms.Panel()
        Me.grpbValorPontos2 = New System.Windows.Forms.GroupBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.lblInfotipoPontos2 = New System.Windows.Forms.Label()
        Me.txtIncrementoPontos2 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.rbtnMonetario2 = New System.Windows.Forms.RadioButton()
        Me.rbtnPontos2 = New System.Windows.Forms.RadioButton()
        Me.btnFontePonto2 = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.btnCorFundoPonto2 = New System.Windows.Forms.Button()
        Me.chkbPainelPonto2 = New System.Windows.Forms.CheckBox()
        Me.chkbRespostaConsumacao2 = New System.Windows.Forms.CheckBox()
        Me.btnCorOperandumSessao2 = New System.Windows.Forms.Button()
        Me.btnCorFundoSessao2 = New System.Windows.Forms.Button()
        Me.pnlTabpgProg2 = New System.Windows.Forms.Panel()
        Me.chkbTandem2 = New System.Windows.Forms.CheckBox()
        Me.pnlELOIniTand2 = New System.Windows.Forms.Panel()
        Me.cbProgEloIniTandem2 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btnGerarListaTandemIni2 = New System.Windows.Forms.Button()
        Me.txtValorProgFixoELOIniTand2 = New System.Windows.Forms.TextBox()
        Me.pnlLimitedHold2 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtLH2 = New System.Windows.Forms.TextBox()
        Me.chkbLH2 = New System.Windows.Forms.CheckBox()
        Me.pnlDRH2 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtDRHTempo2 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtDRHNresp2 = New System.Windows.Forms.TextBox()
        Me.rbtnDRH2 = New System.Windows.Forms.RadioButton()
        Me.pnlListaValoresVar2 = New System.Windows.Forms.Panel()
        Me.btnGeraListaVar2 = New System.Windows.Forms.Button()
        Me.pnlFixo2 = New System.Windows.Forms.Panel()
        Me.lblSegFixo2 = New System.Windows.Forms.Label()
        Me.txtValorFixo2 = New System.Windows.Forms.TextBox()
        Me.rbtnDRL2 = New System.Windows.Forms.RadioButton()
        Me.rbtnVR2 = New System.Windows.Forms.RadioButton()
        Me.rbtnVI2 = New System.Windows.Forms.RadioButton()
        Me.rbtnVT2 = New System.Windows.Forms.RadioButton()
        Me.rbtnFT2 = New System.Windows.Forms.RadioButton()
        Me.rbtnFI2 = New System.Windows.Forms.RadioButton()
        Me.rbtnFR2 = New System.Windows.Forms.RadioButton()
        Me.rbtnExtincao2 = New System.Windows.Forms.RadioButton()
        Me.rbtnCRF2 = New System.Windows.Forms.RadioButton()
        Me.tbpgTreinamento = New System.Windows.Forms.TabPage()
        Me.pnlCfgTreinamento = New System.Windows.Forms.Panel()
        Me.pnlTreino2 = New System.Windows.Forms.Panel()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtCriterioTreino2 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtIncTreino2 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtValorIniTreino2 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.lblInfoProgTreino2 = New System.Windows.Forms.Label()
        Me.pnlTreino1 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtCriterioTreino1 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtIncTreino1 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtValorIniTreino1 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblInfoProgTreino1 = New System.Windows.Forms.Label()
        Me.tbpgSequenciaComp = New System.Windows.Forms.TabPage()
        Me.pnlSeqComp = New System.Windows.Forms.Panel()
        Me.pnlLista = New System.Windows.Forms.Panel()
        Me.btnDesceValor = New System.Windows.Forms.Button()
        Me.btnSobeValor = New System.Windows.Forms.Button()
        Me.lstOrdemComponentes = New System.Windows.Forms.ListBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.lblInfoSegTO = New System.Windows.Forms.Label()
        Me.txtTO = New System.Windows.Forms.TextBox()
        Me.chkbTO = New System.Windows.Forms.CheckBox()
        Me.chkbCarryover = New System.Windows.Forms.CheckBox()
        Me.pnlManualTroca = New System.Windows.Forms.Panel()
        Me.lblInfoProgManualComp2 = New System.Windows.Forms.Label()
        Me.lblInfoProgManualComp1 = New System.Windows.Forms.Label()
        Me.btnAddComp2 = New System.Windows.Forms.Button()
        Me.btnAddComp1 = New System.Windows.Forms.Button()
        Me.lblDecComp2 = New System.Windows.Forms.Label()
        Me.lblDecComp1 = New System.Windows.Forms.Label()
        Me.chkbManualTroca = New System.Windows.Forms.CheckBox()
        Me.pnlSorteioTroca = New System.Windows.Forms.Panel()
        Me.lblNumTrocaAutoComp2 = New System.Windows.Forms.Label()
        Me.lblComp2 = New System.Windows.Forms.Label()
        Me.lblComp1 = New System.Windows.Forms.Label()
        Me.btnSorteioOrdem = New System.Windows.Forms.Button()
        Me.lblNumTrocaAutoComp1 = New System.Windows.Forms.Label()
        Me.lblInfoNumtroca = New System.Windows.Forms.Label()
        Me.btnAlternacaoSimples = New System.Windows.Forms.Button()
        Me.pnlCriterioTroca = New System.Windows.Forms.Panel()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.lblInfoCompatibilidade = New System.Windows.Forms.Label()
        Me.btnCompatibilidadeTroca = New System.Windows.Forms.Button()
        Me.txtCriterioTrocaReforco = New System.Windows.Forms.TextBox()
        Me.lblInfoTempoTroca = New System.Windows.Forms.Label()
        Me.txtCriterioTrocaTempo = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.pnlResumo = New System.Windows.Forms.Panel()
        Me.pnlResumoSimples = New System.Windows.Forms.Panel()
        Me.lblResLHSimples = New System.Windows.Forms.Label()
        Me.pnlPreviewSimples = New System.Windows.Forms.Panel()
        Me.lblPreviewInstrucaoSimples = New System.Windows.Forms.Label()
        Me.pnlPreviewRCSimples = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnPreviewRCSimples = New System.Windows.Forms.Button()
        Me.lblPreviewPontosSimples = New System.Windows.Forms.Label()
        Me.btnPreviewOpSimples = New System.Windows.Forms.Button()
        Me.lblResProgSimples = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblResInstrucaoIni = New System.Windows.Forms.Label()
        Me.lblInfoResInstrucaoIni = New System.Windows.Forms.Label()
        Me.lblResDuracaoReforco = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pnlResumoComp = New System.Windows.Forms.Panel()
        Me.lblResLHComp2 = New System.Windows.Forms.Label()
        Me.lblResLHComp1 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblResProgComp2 = New System.Windows.Forms.Label()
        Me.lblResProgComp1 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.pnlPreviewComp1 = New System.Windows.Forms.Panel()
        Me.lblPreviewInstrucaoComp1 = New System.Windows.Forms.Label()
        Me.pnlPreviewRCComp1 = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblPreviewPontosComp1 = New System.Windows.Forms.Label()
        Me.btnPreviewOpComp1 = New System.Windows.Forms.Button()
        Me.pnlPreviewComp2 = New System.Windows.Forms.Panel()
        Me.lblPreviewInstrucaoComp2 = New System.Windows.Forms.Label()
        Me.pnlPreviewRCComp2 = New System.Windows.Forms.Panel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.lblPreviewPontosComp2 = New System.Windows.Forms.Label()
        Me.btnPreviewOpComp2 = New System.Windows.Forms.Button()
        Me.lblResTipoProg = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblResDuracaoTempo = New System.Windows.Forms.Label()
        Me.lblinforesduracao = New System.Windows.Forms.Label()
        Me.lblResTitulo = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.pnlDuracao = New System.Windows.Forms.Panel()
        Me.pnlDurReforco = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtDurReforco = New System.Windows.Forms.TextBox()
        Me.pnlDurtempo = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblmin = New System.Windows.Forms.Label()
        Me.txtDurTempo = New System.Windows.Forms.TextBox()
        Me.lblOUdur = New System.Windows.Forms.Label()
        Me.chkbDurReforco = New System.Windows.Forms.CheckBox()
        Me.chkbTempoDur = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.pnlFim = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnCadSessao = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.btnCfgInstrucao = New System.Windows.Forms.Button()
        Me.pnlInfoGeral.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlProgSimples.SuspendLayout()
        Me.tabctrlProgramas.SuspendLayout()
        Me.tbpgProg1.SuspendLayout()
        Me.pnlCorSessaoProg1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pnlCustoResp1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRespConsumacao1.SuspendLayout()
        Me.pnlPonto1.SuspendLayout()
        Me.grpbValorPontos1.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTabpgProg1.SuspendLayout()
        Me.pnlELOIniTand1.SuspendLayout()
        Me.pnlLimitedHold1.SuspendLayout()
        Me.pnlDRH1.SuspendLayout()
        Me.pnlListaValoresVar1.SuspendLayout()
        Me.pnlFixo1.SuspendLayout()
        Me.tbpgProg2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pnlCustoResp2.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRespConsumacao2.SuspendLayout()
        Me.pnlPonto2.SuspendLayout()
        Me.grpbValorPontos2.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTabpgProg2.SuspendLayout()
        Me.pnlELOIniTand2.SuspendLayout()
        Me.pnlLimitedHold2.SuspendLayout()
        Me.pnlDRH2.SuspendLayout()
        Me.pnlListaValoresVar2.SuspendLayout()
        Me.pnlFixo2.SuspendLayout()
        Me.tbpgTreinamento.SuspendLayout()
        Me.pnlCfgTreinamento.SuspendLayout()
        Me.pnlTreino2.SuspendLayout()
        Me.pnlTreino1.SuspendLayout()
        Me.tbpgSequenciaComp.SuspendLayout()
        Me.pnlSeqComp.SuspendLayout()
        Me.pnlLista.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.pnlManualTroca.SuspendLayout()
        Me.pnlSorteioTroca.SuspendLayout()
        Me.pnlCriterioTroca.SuspendLayout()
        Me.pnlResumo.SuspendLayout()
        Me.pnlResumoSimples.SuspendLayout()
        Me.pnlPreviewSimples.SuspendLayout()
        Me.pnlPreviewRCSimples.SuspendLayout()
        Me.pnlResumoComp.SuspendLayout()
        Me.pnlPreviewComp1.SuspendLayout()
        Me.pnlPreviewRCComp1.SuspendLayout()
        Me.pnlPreviewComp2.SuspendLayout()
        Me.pnlPreviewRCComp2.SuspendLayout()
        Me.pnlDuracao.SuspendLayout()
        Me.pnlDurReforco.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDurtempo.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFim.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlInfoGeral
        '
        Me.pnlInfoGeral.Controls.Add(Me.txtTitulo)
        Me.pnlInfoGeral.Controls.Add(Me.lblInfoTitulo)
        Me.pnlInfoGeral.Controls.Add(Me.Label2)
        Me.pnlInfoGeral.Controls.Add(Me.lblInfoParticipante)
        Me.pnlInfoGeral.Controls.Add(Me.Label1)
        Me.pnlInfoGeral.Controls.Add(Me.lblInfoExperimentador)
        Me.pnlInfoGeral.Location = New System.Drawing.Point(6, 4)
        Me.pnlInfoGeral.Name = "pnlInfoGeral"
        Me.pnlInfoGeral.Size = New System.Drawing.Size(283, 85)
        Me.pnlInfoGeral.TabIndex = 0
        '
        'txtTitulo
        '
        Me.txtTitulo.Location = New System.Drawing.Point(11, 54)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(253, 20)
        Me.txtTitulo.TabIndex = 8
        '
        'lblInfoTitulo
        '
        Me.lblInfoTitulo.AutoSize = True
        Me.lblInfoTitulo.Location = New System.Drawing.Point(8, 40)
        Me.lblInfoTitulo.Name = "lblInfoTitulo"
        Me.lblInfoTitulo.Size = New System.Drawing.Size(91, 13)
        Me.lblInfoTitulo.TabIndex = 7
        Me.lblInfoTitulo.Text = "Título da Sessão:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Participante:"
        '
        'lblInfoParticipante
        '
        Me.lblInfoParticipante.AutoSize = True
        Me.lblInfoParticipante.Location = New System.Drawing.Point(101, 23)
        Me.lblInfoParticipante.Name = "lblInfoParticipante"
        Me.lblInfoParticipante.Size = New System.Drawing.Size(39, 13)
        Me.lblInfoParticipante.TabIndex = 2
        Me.lblInfoParticipante.Text = "Label1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Experimentador:"
        '
        'lblInfoExperimentador
        '
        Me.lblInfoExperimentador.AutoSize = True
        Me.lblInfoExperimentador.Location = New System.Drawing.Point(101, 6)
        Me.lblInfoExperimentador.Name = "lblInfoExperimentador"
        Me.lblInfoExperimentador.Size = New System.Drawing.Size(39, 13)
        Me.lblInfoExperimentador.TabIndex = 0
        Me.lblInfoExperimentador.Text = "Label1"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(300, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(566, 49)
        Me.Panel1.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkbTreino)
        Me.GroupBox1.Controls.Add(Me.rbtnProgComp)
        Me.GroupBox1.Controls.Add(Me.rbtnProgSimples)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(479, 44)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tipo de Programa:"
        '
        'chkbTreino
        '
        Me.chkbTreino.AutoSize = True
        Me.chkbTreino.Location = New System.Drawing.Point(389, 17)
        Me.chkbTreino.Name = "chkbTreino"
        Me.chkbTreino.Size = New System.Drawing.Size(56, 17)
        Me.chkbTreino.TabIndex = 4
        Me.chkbTreino.Text = "Treino"
        Me.chkbTreino.UseVisualStyleBackColor = True
        '
        'rbtnProgComp
        '
        Me.rbtnProgComp.AutoSize = True
        Me.rbtnProgComp.Location = New System.Drawing.Point(190, 19)
        Me.rbtnProgComp.Name = "rbtnProgComp"
        Me.rbtnProgComp.Size = New System.Drawing.Size(175, 17)
        Me.rbtnProgComp.TabIndex = 2
        Me.rbtnProgComp.TabStop = True
        Me.rbtnProgComp.Text = "Programa de Reforço Complexo"
        Me.rbtnProgComp.UseVisualStyleBackColor = True
        '
        'rbtnProgSimples
        '
        Me.rbtnProgSimples.AutoSize = True
        Me.rbtnProgSimples.Location = New System.Drawing.Point(9, 19)
        Me.rbtnProgSimples.Name = "rbtnProgSimples"
        Me.rbtnProgSimples.Size = New System.Drawing.Size(165, 17)
        Me.rbtnProgSimples.TabIndex = 0
        Me.rbtnProgSimples.TabStop = True
        Me.rbtnProgSimples.Text = "Programa de Reforço Simples"
        Me.rbtnProgSimples.UseVisualStyleBackColor = True
        '
        'pnlProgSimples
        '
        Me.pnlProgSimples.Controls.Add(Me.tabctrlProgramas)
        Me.pnlProgSimples.Location = New System.Drawing.Point(301, 54)
        Me.pnlProgSimples.Name = "pnlProgSimples"
        Me.pnlProgSimples.Size = New System.Drawing.Size(566, 644)
        Me.pnlProgSimples.TabIndex = 2
        '
        'tabctrlProgramas
        '
        Me.tabctrlProgramas.Controls.Add(Me.tbpgProg1)
        Me.tabctrlProgramas.Controls.Add(Me.tbpgProg2)
        Me.tabctrlProgramas.Controls.Add(Me.tbpgTreinamento)
        Me.tabctrlProgramas.Controls.Add(Me.tbpgSequenciaComp)
        Me.tabctrlProgramas.Location = New System.Drawing.Point(3, 7)
        Me.tabctrlProgramas.Name = "tabctrlProgramas"
        Me.tabctrlProgramas.SelectedIndex = 0
        Me.tabctrlProgramas.Size = New System.Drawing.Size(571, 628)
        Me.tabctrlProgramas.TabIndex = 0
        '
        'tbpgProg1
        '
        Me.tbpgProg1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpgProg1.Controls.Add(Me.pnlCorSessaoProg1)
        Me.tbpgProg1.Controls.Add(Me.pnlTabpgProg1)
        Me.tbpgProg1.Location = New System.Drawing.Point(4, 22)
        Me.tbpgProg1.Name = "tbpgProg1"
        Me.tbpgProg1.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpgProg1.Size = New System.Drawing.Size(563, 602)
        Me.tbpgProg1.TabIndex = 0
        Me.tbpgProg1.Text = "Componente 1"
        '
        'pnlCorSessaoProg1
        '
        Me.pnlCorSessaoProg1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlCorSessaoProg1.Controls.Add(Me.Panel4)
        Me.pnlCorSessaoProg1.Controls.Add(Me.pnlCustoResp1)
        Me.pnlCorSessaoProg1.Controls.Add(Me.pnlRespConsumacao1)
        Me.pnlCorSessaoProg1.Controls.Add(Me.pnlPonto1)
        Me.pnlCorSessaoProg1.Controls.Add(Me.chkbPainelPonto1)
        Me.pnlCorSessaoProg1.Controls.Add(Me.chkbRespostaConsumacao1)
        Me.pnlCorSessaoProg1.Controls.Add(Me.btnCorOperandumSessao1)
        Me.pnlCorSessaoProg1.Controls.Add(Me.btnCorFundoSessao1)
        Me.pnlCorSessaoProg1.Location = New System.Drawing.Point(6, 297)
        Me.pnlCorSessaoProg1.Name = "pnlCorSessaoProg1"
        Me.pnlCorSessaoProg1.Size = New System.Drawing.Size(542, 299)
        Me.pnlCorSessaoProg1.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.chkbInstrucao1)
        Me.Panel4.Controls.Add(Me.txtInstrucao1)
        Me.Panel4.Controls.Add(Me.btnFonteInstrucao1)
        Me.Panel4.Controls.Add(Me.btnCorFundoInstrucao1)
        Me.Panel4.Location = New System.Drawing.Point(182, 207)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(334, 86)
        Me.Panel4.TabIndex = 9
        '
        'chkbInstrucao1
        '
        Me.chkbInstrucao1.AutoSize = True
        Me.chkbInstrucao1.Location = New System.Drawing.Point(7, 3)
        Me.chkbInstrucao1.Name = "chkbInstrucao1"
        Me.chkbInstrucao1.Size = New System.Drawing.Size(221, 17)
        Me.chkbInstrucao1.TabIndex = 9
        Me.chkbInstrucao1.TabStop = False
        Me.chkbInstrucao1.Text = "Quadro com Instrução (durante a sessão)"
        Me.chkbInstrucao1.UseVisualStyleBackColor = True
        '
        'txtInstrucao1
        '
        Me.txtInstrucao1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInstrucao1.Location = New System.Drawing.Point(139, 21)
        Me.txtInstrucao1.Multiline = True
        Me.txtInstrucao1.Name = "txtInstrucao1"
        Me.txtInstrucao1.Size = New System.Drawing.Size(181, 48)
        Me.txtInstrucao1.TabIndex = 3
        Me.txtInstrucao1.Text = "Texto Para Instrução..."
        '
        'btnFonteInstrucao1
        '
        Me.btnFonteInstrucao1.Location = New System.Drawing.Point(3, 50)
        Me.btnFonteInstrucao1.Name = "btnFonteInstrucao1"
        Me.btnFonteInstrucao1.Size = New System.Drawing.Size(132, 23)
        Me.btnFonteInstrucao1.TabIndex = 2
        Me.btnFonteInstrucao1.Text = "Cor da Fonte"
        Me.btnFonteInstrucao1.UseVisualStyleBackColor = True
        '
        'btnCorFundoInstrucao1
        '
        Me.btnCorFundoInstrucao1.Location = New System.Drawing.Point(3, 21)
        Me.btnCorFundoInstrucao1.Name = "btnCorFundoInstrucao1"
        Me.btnCorFundoInstrucao1.Size = New System.Drawing.Size(132, 23)
        Me.btnCorFundoInstrucao1.TabIndex = 0
        Me.btnCorFundoInstrucao1.Text = "Cor de Fundo"
        Me.btnCorFundoInstrucao1.UseVisualStyleBackColor = True
        '
        'pnlCustoResp1
        '
        Me.pnlCustoResp1.Controls.Add(Me.PictureBox3)
        Me.pnlCustoResp1.Controls.Add(Me.chkbCusto1)
        Me.pnlCustoResp1.Controls.Add(Me.txtCusto1)
        Me.pnlCustoResp1.Location = New System.Drawing.Point(400, 5)
        Me.pnlCustoResp1.Name = "pnlCustoResp1"
        Me.pnlCustoResp1.Size = New System.Drawing.Size(139, 68)
        Me.pnlCustoResp1.TabIndex = 7
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.gold_bar_delete21x21
        Me.PictureBox3.Location = New System.Drawing.Point(87, 38)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox3.TabIndex = 4
        Me.PictureBox3.TabStop = False
        '
        'chkbCusto1
        '
        Me.chkbCusto1.AutoSize = True
        Me.chkbCusto1.Location = New System.Drawing.Point(16, 10)
        Me.chkbCusto1.Name = "chkbCusto1"
        Me.chkbCusto1.Size = New System.Drawing.Size(116, 17)
        Me.chkbCusto1.TabIndex = 3
        Me.chkbCusto1.Text = "Custo da Resposta"
        Me.chkbCusto1.UseVisualStyleBackColor = True
        '
        'txtCusto1
        '
        Me.txtCusto1.Location = New System.Drawing.Point(16, 33)
        Me.txtCusto1.Name = "txtCusto1"
        Me.txtCusto1.Size = New System.Drawing.Size(55, 20)
        Me.txtCusto1.TabIndex = 1
        Me.txtCusto1.Text = "01"
        '
        'pnlRespConsumacao1
        '
        Me.pnlRespConsumacao1.Controls.Add(Me.btnListaImagens1)
        Me.pnlRespConsumacao1.Controls.Add(Me.chkbImagemRC1)
        Me.pnlRespConsumacao1.Controls.Add(Me.Label11)
        Me.pnlRespConsumacao1.Controls.Add(Me.txtTempoLimiteRC1)
        Me.pnlRespConsumacao1.Controls.Add(Me.chkbTempoLimiteRespCons1)
        Me.pnlRespConsumacao1.Controls.Add(Me.chkbOperandum1)
        Me.pnlRespConsumacao1.Controls.Add(Me.chkbCrono1)
        Me.pnlRespConsumacao1.Location = New System.Drawing.Point(9, 118)
        Me.pnlRespConsumacao1.Name = "pnlRespConsumacao1"
        Me.pnlRespConsumacao1.Size = New System.Drawing.Size(169, 162)
        Me.pnlRespConsumacao1.TabIndex = 6
        '
        'btnListaImagens1
        '
        Me.btnListaImagens1.Location = New System.Drawing.Point(22, 132)
        Me.btnListaImagens1.Name = "btnListaImagens1"
        Me.btnListaImagens1.Size = New System.Drawing.Size(109, 23)
        Me.btnListaImagens1.TabIndex = 6
        Me.btnListaImagens1.Text = "Selecionar Imagens"
        Me.btnListaImagens1.UseVisualStyleBackColor = True
        '
        'chkbImagemRC1
        '
        Me.chkbImagemRC1.AutoSize = True
        Me.chkbImagemRC1.Location = New System.Drawing.Point(3, 109)
        Me.chkbImagemRC1.Name = "chkbImagemRC1"
        Me.chkbImagemRC1.Size = New System.Drawing.Size(138, 17)
        Me.chkbImagemRC1.TabIndex = 5
        Me.chkbImagemRC1.Text = "Usar Imagens como RC"
        Me.chkbImagemRC1.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(59, 84)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "segundos"
        '
        'txtTempoLimiteRC1
        '
        Me.txtTempoLimiteRC1.Location = New System.Drawing.Point(5, 77)
        Me.txtTempoLimiteRC1.Name = "txtTempoLimiteRC1"
        Me.txtTempoLimiteRC1.Size = New System.Drawing.Size(46, 20)
        Me.txtTempoLimiteRC1.TabIndex = 3
        Me.txtTempoLimiteRC1.Text = "01"
        '
        'chkbTempoLimiteRespCons1
        '
        Me.chkbTempoLimiteRespCons1.AutoSize = True
        Me.chkbTempoLimiteRespCons1.Location = New System.Drawing.Point(3, 54)
        Me.chkbTempoLimiteRespCons1.Name = "chkbTempoLimiteRespCons1"
        Me.chkbTempoLimiteRespCons1.Size = New System.Drawing.Size(131, 17)
        Me.chkbTempoLimiteRespCons1.TabIndex = 2
        Me.chkbTempoLimiteRespCons1.Text = "Tempo Limite para RC"
        Me.chkbTempoLimiteRespCons1.UseVisualStyleBackColor = True
        '
        'chkbOperandum1
        '
        Me.chkbOperandum1.AutoSize = True
        Me.chkbOperandum1.Checked = True
        Me.chkbOperandum1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbOperandum1.Location = New System.Drawing.Point(3, 31)
        Me.chkbOperandum1.Name = "chkbOperandum1"
        Me.chkbOperandum1.Size = New System.Drawing.Size(117, 17)
        Me.chkbOperandum1.TabIndex = 1
        Me.chkbOperandum1.Text = "Manter Operandum"
        Me.chkbOperandum1.UseVisualStyleBackColor = True
        Me.chkbOperandum1.Visible = False
        '
        'chkbCrono1
        '
        Me.chkbCrono1.AutoSize = True
        Me.chkbCrono1.Checked = True
        Me.chkbCrono1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbCrono1.Location = New System.Drawing.Point(3, 10)
        Me.chkbCrono1.Name = "chkbCrono1"
        Me.chkbCrono1.Size = New System.Drawing.Size(128, 17)
        Me.chkbCrono1.TabIndex = 0
        Me.chkbCrono1.Text = "Continuar Cronometro"
        Me.chkbCrono1.UseVisualStyleBackColor = True
        '
        'pnlPonto1
        '
        Me.pnlPonto1.Controls.Add(Me.grpbValorPontos1)
        Me.pnlPonto1.Controls.Add(Me.btnFontePonto1)
        Me.pnlPonto1.Controls.Add(Me.Label8)
        Me.pnlPonto1.Controls.Add(Me.btnCorFundoPonto1)
        Me.pnlPonto1.Location = New System.Drawing.Point(183, 5)
        Me.pnlPonto1.Name = "pnlPonto1"
        Me.pnlPonto1.Size = New System.Drawing.Size(211, 196)
        Me.pnlPonto1.TabIndex = 4
        '
        'grpbValorPontos1
        '
        Me.grpbValorPontos1.Controls.Add(Me.PictureBox6)
        Me.grpbValorPontos1.Controls.Add(Me.PictureBox5)
        Me.grpbValorPontos1.Controls.Add(Me.lblInfotipoPontos1)
        Me.grpbValorPontos1.Controls.Add(Me.txtIncrementoPontos1)
        Me.grpbValorPontos1.Controls.Add(Me.Label9)
        Me.grpbValorPontos1.Controls.Add(Me.rbtnMonetario1)
        Me.grpbValorPontos1.Controls.Add(Me.rbtnPontos1)
        Me.grpbValorPontos1.Location = New System.Drawing.Point(3, 79)
        Me.grpbValorPontos1.Name = "grpbValorPontos1"
        Me.grpbValorPontos1.Size = New System.Drawing.Size(200, 109)
        Me.grpbValorPontos1.TabIndex = 3
        Me.grpbValorPontos1.TabStop = False
        Me.grpbValorPontos1.Text = "Valor:"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.pontos_21x21
        Me.PictureBox6.Location = New System.Drawing.Point(127, 16)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox6.TabIndex = 6
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.money21x21
        Me.PictureBox5.Location = New System.Drawing.Point(160, 38)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 5
        Me.PictureBox5.TabStop = False
        '
        'lblInfotipoPontos1
        '
        Me.lblInfotipoPontos1.AutoSize = True
        Me.lblInfotipoPontos1.Location = New System.Drawing.Point(87, 92)
        Me.lblInfotipoPontos1.Name = "lblInfotipoPontos1"
        Me.lblInfotipoPontos1.Size = New System.Drawing.Size(106, 13)
        Me.lblInfotipoPontos1.TabIndex = 4
        Me.lblInfotipoPontos1.Text = "pontos/$ a cada Ref"
        '
        'txtIncrementoPontos1
        '
        Me.txtIncrementoPontos1.Location = New System.Drawing.Point(17, 82)
        Me.txtIncrementoPontos1.Name = "txtIncrementoPontos1"
        Me.txtIncrementoPontos1.Size = New System.Drawing.Size(59, 20)
        Me.txtIncrementoPontos1.TabIndex = 3
        Me.txtIncrementoPontos1.Text = "0,01"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 66)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Incrementar"
        '
        'rbtnMonetario1
        '
        Me.rbtnMonetario1.AutoSize = True
        Me.rbtnMonetario1.Location = New System.Drawing.Point(12, 38)
        Me.rbtnMonetario1.Name = "rbtnMonetario1"
        Me.rbtnMonetario1.Size = New System.Drawing.Size(142, 17)
        Me.rbtnMonetario1.TabIndex = 1
        Me.rbtnMonetario1.Text = "Monetário (ex. R$ 00,00)"
        Me.rbtnMonetario1.UseVisualStyleBackColor = True
        '
        'rbtnPontos1
        '
        Me.rbtnPontos1.AutoSize = True
        Me.rbtnPontos1.Checked = True
        Me.rbtnPontos1.Location = New System.Drawing.Point(12, 19)
        Me.rbtnPontos1.Name = "rbtnPontos1"
        Me.rbtnPontos1.Size = New System.Drawing.Size(96, 17)
        Me.rbtnPontos1.TabIndex = 0
        Me.rbtnPontos1.TabStop = True
        Me.rbtnPontos1.Text = "Pontos (ex. 00)"
        Me.rbtnPontos1.UseVisualStyleBackColor = True
        '
        'btnFontePonto1
        '
        Me.btnFontePonto1.Location = New System.Drawing.Point(3, 50)
        Me.btnFontePonto1.Name = "btnFontePonto1"
        Me.btnFontePonto1.Size = New System.Drawing.Size(132, 23)
        Me.btnFontePonto1.TabIndex = 2
        Me.btnFontePonto1.Text = "Cor da Fonte"
        Me.btnFontePonto1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Painel de Pontos"
        '
        'btnCorFundoPonto1
        '
        Me.btnCorFundoPonto1.Location = New System.Drawing.Point(3, 21)
        Me.btnCorFundoPonto1.Name = "btnCorFundoPonto1"
        Me.btnCorFundoPonto1.Size = New System.Drawing.Size(132, 23)
        Me.btnCorFundoPonto1.TabIndex = 0
        Me.btnCorFundoPonto1.Text = "Cor de Fundo"
        Me.btnCorFundoPonto1.UseVisualStyleBackColor = True
        '
        'chkbPainelPonto1
        '
        Me.chkbPainelPonto1.AutoSize = True
        Me.chkbPainelPonto1.Checked = True
        Me.chkbPainelPonto1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbPainelPonto1.Location = New System.Drawing.Point(11, 64)
        Me.chkbPainelPonto1.Name = "chkbPainelPonto1"
        Me.chkbPainelPonto1.Size = New System.Drawing.Size(106, 17)
        Me.chkbPainelPonto1.TabIndex = 3
        Me.chkbPainelPonto1.Text = "Painel de Pontos"
        Me.chkbPainelPonto1.UseVisualStyleBackColor = True
        '
        'chkbRespostaConsumacao1
        '
        Me.chkbRespostaConsumacao1.AutoSize = True
        Me.chkbRespostaConsumacao1.Checked = True
        Me.chkbRespostaConsumacao1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbRespostaConsumacao1.Location = New System.Drawing.Point(11, 88)
        Me.chkbRespostaConsumacao1.Name = "chkbRespostaConsumacao1"
        Me.chkbRespostaConsumacao1.Size = New System.Drawing.Size(160, 17)
        Me.chkbRespostaConsumacao1.TabIndex = 2
        Me.chkbRespostaConsumacao1.Text = "Resposta Consumação (RC)"
        Me.chkbRespostaConsumacao1.UseVisualStyleBackColor = True
        '
        'btnCorOperandumSessao1
        '
        Me.btnCorOperandumSessao1.Location = New System.Drawing.Point(9, 32)
        Me.btnCorOperandumSessao1.Name = "btnCorOperandumSessao1"
        Me.btnCorOperandumSessao1.Size = New System.Drawing.Size(157, 25)
        Me.btnCorOperandumSessao1.TabIndex = 1
        Me.btnCorOperandumSessao1.Text = "Cor do Botão de Resposta"
        Me.btnCorOperandumSessao1.UseVisualStyleBackColor = True
        '
        'btnCorFundoSessao1
        '
        Me.btnCorFundoSessao1.Location = New System.Drawing.Point(9, 5)
        Me.btnCorFundoSessao1.Name = "btnCorFundoSessao1"
        Me.btnCorFundoSessao1.Size = New System.Drawing.Size(158, 23)
        Me.btnCorFundoSessao1.TabIndex = 0
        Me.btnCorFundoSessao1.Text = "Cor de Fundo da Sessão"
        Me.btnCorFundoSessao1.UseVisualStyleBackColor = True
        '
        'pnlTabpgProg1
        '
        Me.pnlTabpgProg1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlTabpgProg1.Controls.Add(Me.chkbTandem1)
        Me.pnlTabpgProg1.Controls.Add(Me.pnlELOIniTand1)
        Me.pnlTabpgProg1.Controls.Add(Me.pnlLimitedHold1)
        Me.pnlTabpgProg1.Controls.Add(Me.pnlDRH1)
        Me.pnlTabpgProg1.Controls.Add(Me.rbtnDRH1)
        Me.pnlTabpgProg1.Controls.Add(Me.pnlListaValoresVar1)
        Me.pnlTabpgProg1.Controls.Add(Me.pnlFixo1)
        Me.pnlTabpgProg1.Controls.Add(Me.rbtnDRL1)
        Me.pnlTabpgProg1.Controls.Add(Me.rbtnVR1)
        Me.pnlTabpgProg1.Controls.Add(Me.rbtnVI1)
        Me.pnlTabpgProg1.Controls.Add(Me.rbtnVT1)
        Me.pnlTabpgProg1.Controls.Add(Me.rbtnFT1)
        Me.pnlTabpgProg1.Controls.Add(Me.rbtnFI1)
        Me.pnlTabpgProg1.Controls.Add(Me.rbtnFR1)
        Me.pnlTabpgProg1.Controls.Add(Me.rbtnExtincao1)
        Me.pnlTabpgProg1.Controls.Add(Me.rbtnCRF1)
        Me.pnlTabpgProg1.Location = New System.Drawing.Point(5, 6)
        Me.pnlTabpgProg1.Name = "pnlTabpgProg1"
        Me.pnlTabpgProg1.Size = New System.Drawing.Size(541, 286)
        Me.pnlTabpgProg1.TabIndex = 0
        '
        'chkbTandem1
        '
        Me.chkbTandem1.AutoSize = True
        Me.chkbTandem1.Location = New System.Drawing.Point(8, 3)
        Me.chkbTandem1.Name = "chkbTandem1"
        Me.chkbTandem1.Size = New System.Drawing.Size(65, 17)
        Me.chkbTandem1.TabIndex = 16
        Me.chkbTandem1.Text = "Tandem"
        Me.chkbTandem1.UseVisualStyleBackColor = True
        '
        'pnlELOIniTand1
        '
        Me.pnlELOIniTand1.Controls.Add(Me.Label14)
        Me.pnlELOIniTand1.Controls.Add(Me.Label20)
        Me.pnlELOIniTand1.Controls.Add(Me.btnGerarListaTandemIni1)
        Me.pnlELOIniTand1.Controls.Add(Me.cbProgEloIniTandem1)
        Me.pnlELOIniTand1.Controls.Add(Me.txtValorProgFixoELOIniTand1)
        Me.pnlELOIniTand1.Location = New System.Drawing.Point(246, 3)
        Me.pnlELOIniTand1.Name = "pnlELOIniTand1"
        Me.pnlELOIniTand1.Size = New System.Drawing.Size(209, 84)
        Me.pnlELOIniTand1.TabIndex = 15
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(3, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Programa:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(3, 4)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(164, 13)
        Me.Label20.TabIndex = 5
        Me.Label20.Text = "Escolha o ELO inicial do Tandem"
        '
        'btnGerarListaTandemIni1
        '
        Me.btnGerarListaTandemIni1.Location = New System.Drawing.Point(68, 54)
        Me.btnGerarListaTandemIni1.Name = "btnGerarListaTandemIni1"
        Me.btnGerarListaTandemIni1.Size = New System.Drawing.Size(75, 20)
        Me.btnGerarListaTandemIni1.TabIndex = 4
        Me.btnGerarListaTandemIni1.Text = "Gerar Lista"
        Me.btnGerarListaTandemIni1.UseVisualStyleBackColor = True
        '
        'cbProgEloIniTandem1
        '
        Me.cbProgEloIniTandem1.FormattingEnabled = True
        Me.cbProgEloIniTandem1.Items.AddRange(New Object() {"FR", "VR", "FI", "VI", "FT", "VT", "DRL"})
        Me.cbProgEloIniTandem1.Location = New System.Drawing.Point(68, 27)
        Me.cbProgEloIniTandem1.Name = "cbProgEloIniTandem1"
        Me.cbProgEloIniTandem1.Size = New System.Drawing.Size(73, 21)
        Me.cbProgEloIniTandem1.TabIndex = 2
        '
        'txtValorProgFixoELOIniTand1
        '
        Me.txtValorProgFixoELOIniTand1.Location = New System.Drawing.Point(155, 28)
        Me.txtValorProgFixoELOIniTand1.Name = "txtValorProgFixoELOIniTand1"
        Me.txtValorProgFixoELOIniTand1.Size = New System.Drawing.Size(44, 20)
        Me.txtValorProgFixoELOIniTand1.TabIndex = 0
        Me.txtValorProgFixoELOIniTand1.Visible = False
        '
        'pnlLimitedHold1
        '
        Me.pnlLimitedHold1.Controls.Add(Me.Label16)
        Me.pnlLimitedHold1.Controls.Add(Me.Label15)
        Me.pnlLimitedHold1.Controls.Add(Me.txtLH1)
        Me.pnlLimitedHold1.Controls.Add(Me.chkbLH1)
        Me.pnlLimitedHold1.Location = New System.Drawing.Point(320, 218)
        Me.pnlLimitedHold1.Name = "pnlLimitedHold1"
        Me.pnlLimitedHold1.Size = New System.Drawing.Size(164, 53)
        Me.pnlLimitedHold1.TabIndex = 13
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(95, 7)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 13)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "(VI, FI, DRL)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(66, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(12, 13)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "s"
        '
        'txtLH1
        '
        Me.txtLH1.Enabled = False
        Me.txtLH1.Location = New System.Drawing.Point(8, 25)
        Me.txtLH1.Name = "txtLH1"
        Me.txtLH1.Size = New System.Drawing.Size(52, 20)
        Me.txtLH1.TabIndex = 1
        Me.txtLH1.Text = "0"
        '
        'chkbLH1
        '
        Me.chkbLH1.AutoSize = True
        Me.chkbLH1.Location = New System.Drawing.Point(6, 6)
        Me.chkbLH1.Name = "chkbLH1"
        Me.chkbLH1.Size = New System.Drawing.Size(84, 17)
        Me.chkbLH1.TabIndex = 0
        Me.chkbLH1.Text = "Limited Hold"
        Me.chkbLH1.UseVisualStyleBackColor = True
        '
        'pnlDRH1
        '
        Me.pnlDRH1.Controls.Add(Me.Label7)
        Me.pnlDRH1.Controls.Add(Me.Label6)
        Me.pnlDRH1.Controls.Add(Me.txtDRHTempo1)
        Me.pnlDRH1.Controls.Add(Me.Label5)
        Me.pnlDRH1.Controls.Add(Me.txtDRHNresp1)
        Me.pnlDRH1.Location = New System.Drawing.Point(126, 219)
        Me.pnlDRH1.Name = "pnlDRH1"
        Me.pnlDRH1.Size = New System.Drawing.Size(186, 53)
        Me.pnlDRH1.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(90, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "s"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "em"
        '
        'txtDRHTempo1
        '
        Me.txtDRHTempo1.Location = New System.Drawing.Point(32, 28)
        Me.txtDRHTempo1.Name = "txtDRHTempo1"
        Me.txtDRHTempo1.Size = New System.Drawing.Size(52, 20)
        Me.txtDRHTempo1.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Número de respostas:"
        '
        'txtDRHNresp1
        '
        Me.txtDRHNresp1.Location = New System.Drawing.Point(119, 5)
        Me.txtDRHNresp1.Name = "txtDRHNresp1"
        Me.txtDRHNresp1.Size = New System.Drawing.Size(52, 20)
        Me.txtDRHNresp1.TabIndex = 0
        '
        'rbtnDRH1
        '
        Me.rbtnDRH1.AutoSize = True
        Me.rbtnDRH1.Location = New System.Drawing.Point(8, 224)
        Me.rbtnDRH1.Name = "rbtnDRH1"
        Me.rbtnDRH1.Size = New System.Drawing.Size(49, 17)
        Me.rbtnDRH1.TabIndex = 11
        Me.rbtnDRH1.TabStop = True
        Me.rbtnDRH1.Text = "DRH"
        Me.rbtnDRH1.UseVisualStyleBackColor = True
        '
        'pnlListaValoresVar1
        '
        Me.pnlListaValoresVar1.Controls.Add(Me.btnGeraListaVar1)
        Me.pnlListaValoresVar1.Location = New System.Drawing.Point(152, 164)
        Me.pnlListaValoresVar1.Name = "pnlListaValoresVar1"
        Me.pnlListaValoresVar1.Size = New System.Drawing.Size(174, 48)
        Me.pnlListaValoresVar1.TabIndex = 10
        '
        'btnGeraListaVar1
        '
        Me.btnGeraListaVar1.Image = My.Resources.Resources.lista_25x25
        Me.btnGeraListaVar1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGeraListaVar1.Location = New System.Drawing.Point(3, 9)
        Me.btnGeraListaVar1.Name = "btnGeraListaVar1"
        Me.btnGeraListaVar1.Size = New System.Drawing.Size(168, 31)
        Me.btnGeraListaVar1.TabIndex = 0
        Me.btnGeraListaVar1.Text = "Gerar Lista de Valores"
        Me.btnGeraListaVar1.UseVisualStyleBackColor = True
        '
        'pnlFixo1
        '
        Me.pnlFixo1.Controls.Add(Me.lblSegFixo1)
        Me.pnlFixo1.Controls.Add(Me.txtValorFixo1)
        Me.pnlFixo1.Location = New System.Drawing.Point(118, 125)
        Me.pnlFixo1.Name = "pnlFixo1"
        Me.pnlFixo1.Size = New System.Drawing.Size(90, 33)
        Me.pnlFixo1.TabIndex = 9
        Me.pnlFixo1.Visible = False
        '
        'lblSegFixo1
        '
        Me.lblSegFixo1.AutoSize = True
        Me.lblSegFixo1.Location = New System.Drawing.Point(65, 14)
        Me.lblSegFixo1.Name = "lblSegFixo1"
        Me.lblSegFixo1.Size = New System.Drawing.Size(12, 13)
        Me.lblSegFixo1.TabIndex = 1
        Me.lblSegFixo1.Text = "s"
        '
        'txtValorFixo1
        '
        Me.txtValorFixo1.Location = New System.Drawing.Point(9, 7)
        Me.txtValorFixo1.Name = "txtValorFixo1"
        Me.txtValorFixo1.Size = New System.Drawing.Size(52, 20)
        Me.txtValorFixo1.TabIndex = 0
        '
        'rbtnDRL1
        '
        Me.rbtnDRL1.AutoSize = True
        Me.rbtnDRL1.Location = New System.Drawing.Point(8, 136)
        Me.rbtnDRL1.Name = "rbtnDRL1"
        Me.rbtnDRL1.Size = New System.Drawing.Size(47, 17)
        Me.rbtnDRL1.TabIndex = 8
        Me.rbtnDRL1.TabStop = True
        Me.rbtnDRL1.Text = "DRL"
        Me.rbtnDRL1.UseVisualStyleBackColor = True
        '
        'rbtnVR1
        '
        Me.rbtnVR1.AutoSize = True
        Me.rbtnVR1.Location = New System.Drawing.Point(8, 202)
        Me.rbtnVR1.Name = "rbtnVR1"
        Me.rbtnVR1.Size = New System.Drawing.Size(121, 17)
        Me.rbtnVR1.TabIndex = 7
        Me.rbtnVR1.TabStop = True
        Me.rbtnVR1.Text = "Razão Variável (VR)"
        Me.rbtnVR1.UseVisualStyleBackColor = True
        '
        'rbtnVI1
        '
        Me.rbtnVI1.AutoSize = True
        Me.rbtnVI1.Location = New System.Drawing.Point(8, 180)
        Me.rbtnVI1.Name = "rbtnVI1"
        Me.rbtnVI1.Size = New System.Drawing.Size(129, 17)
        Me.rbtnVI1.TabIndex = 6
        Me.rbtnVI1.TabStop = True
        Me.rbtnVI1.Text = "Intervalo Variável (VI):"
        Me.rbtnVI1.UseVisualStyleBackColor = True
        '
        'rbtnVT1
        '
        Me.rbtnVT1.AutoSize = True
        Me.rbtnVT1.Location = New System.Drawing.Point(8, 158)
        Me.rbtnVT1.Name = "rbtnVT1"
        Me.rbtnVT1.Size = New System.Drawing.Size(125, 17)
        Me.rbtnVT1.TabIndex = 5
        Me.rbtnVT1.TabStop = True
        Me.rbtnVT1.Text = "Tempo Variável (VT):"
        Me.rbtnVT1.UseVisualStyleBackColor = True
        '
        'rbtnFT1
        '
        Me.rbtnFT1.AutoSize = True
        Me.rbtnFT1.Location = New System.Drawing.Point(8, 114)
        Me.rbtnFT1.Name = "rbtnFT1"
        Me.rbtnFT1.Size = New System.Drawing.Size(105, 17)
        Me.rbtnFT1.TabIndex = 4
        Me.rbtnFT1.TabStop = True
        Me.rbtnFT1.Text = "Tempo Fixo (FT):"
        Me.rbtnFT1.UseVisualStyleBackColor = True
        '
        'rbtnFI1
        '
        Me.rbtnFI1.AutoSize = True
        Me.rbtnFI1.Location = New System.Drawing.Point(8, 92)
        Me.rbtnFI1.Name = "rbtnFI1"
        Me.rbtnFI1.Size = New System.Drawing.Size(109, 17)
        Me.rbtnFI1.TabIndex = 3
        Me.rbtnFI1.TabStop = True
        Me.rbtnFI1.Text = "Intervalo Fixo (FI):"
        Me.rbtnFI1.UseVisualStyleBackColor = True
        '
        'rbtnFR1
        '
        Me.rbtnFR1.AutoSize = True
        Me.rbtnFR1.Location = New System.Drawing.Point(8, 70)
        Me.rbtnFR1.Name = "rbtnFR1"
        Me.rbtnFR1.Size = New System.Drawing.Size(104, 17)
        Me.rbtnFR1.TabIndex = 2
        Me.rbtnFR1.TabStop = True
        Me.rbtnFR1.Text = "Razão Fixa (FR):"
        Me.rbtnFR1.UseVisualStyleBackColor = True
        '
        'rbtnExtincao1
        '
        Me.rbtnExtincao1.AutoSize = True
        Me.rbtnExtincao1.Location = New System.Drawing.Point(8, 48)
        Me.rbtnExtincao1.Name = "rbtnExtincao1"
        Me.rbtnExtincao1.Size = New System.Drawing.Size(66, 17)
        Me.rbtnExtincao1.TabIndex = 1
        Me.rbtnExtincao1.TabStop = True
        Me.rbtnExtincao1.Text = "Extinção"
        Me.rbtnExtincao1.UseVisualStyleBackColor = True
        '
        'rbtnCRF1
        '
        Me.rbtnCRF1.AutoSize = True
        Me.rbtnCRF1.Location = New System.Drawing.Point(8, 26)
        Me.rbtnCRF1.Name = "rbtnCRF1"
        Me.rbtnCRF1.Size = New System.Drawing.Size(169, 17)
        Me.rbtnCRF1.TabIndex = 0
        Me.rbtnCRF1.TabStop = True
        Me.rbtnCRF1.Text = "Reforçamento Contínuo (CRF)"
        Me.rbtnCRF1.UseVisualStyleBackColor = True
        '
        'tbpgProg2
        '
        Me.tbpgProg2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpgProg2.Controls.Add(Me.Panel3)
        Me.tbpgProg2.Controls.Add(Me.pnlTabpgProg2)
        Me.tbpgProg2.Location = New System.Drawing.Point(4, 22)
        Me.tbpgProg2.Name = "tbpgProg2"
        Me.tbpgProg2.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpgProg2.Size = New System.Drawing.Size(563, 602)
        Me.tbpgProg2.TabIndex = 1
        Me.tbpgProg2.Text = "Componente 2"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.pnlCustoResp2)
        Me.Panel3.Controls.Add(Me.pnlRespConsumacao2)
        Me.Panel3.Controls.Add(Me.pnlPonto2)
        Me.Panel3.Controls.Add(Me.chkbPainelPonto2)
        Me.Panel3.Controls.Add(Me.chkbRespostaConsumacao2)
        Me.Panel3.Controls.Add(Me.btnCorOperandumSessao2)
        Me.Panel3.Controls.Add(Me.btnCorFundoSessao2)
        Me.Panel3.Location = New System.Drawing.Point(3, 290)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(542, 299)
        Me.Panel3.TabIndex = 2
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.chkbInstrucao2)
        Me.Panel5.Controls.Add(Me.txtInstrucao2)
        Me.Panel5.Controls.Add(Me.btnFonteInstrucao2)
        Me.Panel5.Controls.Add(Me.btnCorFundoInstrucao2)
        Me.Panel5.Location = New System.Drawing.Point(182, 207)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(334, 86)
        Me.Panel5.TabIndex = 9
        '
        'chkbInstrucao2
        '
        Me.chkbInstrucao2.AutoSize = True
        Me.chkbInstrucao2.Location = New System.Drawing.Point(7, 3)
        Me.chkbInstrucao2.Name = "chkbInstrucao2"
        Me.chkbInstrucao2.Size = New System.Drawing.Size(221, 17)
        Me.chkbInstrucao2.TabIndex = 9
        Me.chkbInstrucao2.Text = "Quadro com Instrução (durante a sessão)"
        Me.chkbInstrucao2.UseVisualStyleBackColor = True
        '
        'txtInstrucao2
        '
        Me.txtInstrucao2.Location = New System.Drawing.Point(140, 23)
        Me.txtInstrucao2.Multiline = True
        Me.txtInstrucao2.Name = "txtInstrucao2"
        Me.txtInstrucao2.Size = New System.Drawing.Size(181, 48)
        Me.txtInstrucao2.TabIndex = 3
        Me.txtInstrucao2.Text = "Texto Para Instrução..."
        '
        'btnFonteInstrucao2
        '
        Me.btnFonteInstrucao2.Location = New System.Drawing.Point(3, 50)
        Me.btnFonteInstrucao2.Name = "btnFonteInstrucao2"
        Me.btnFonteInstrucao2.Size = New System.Drawing.Size(132, 23)
        Me.btnFonteInstrucao2.TabIndex = 2
        Me.btnFonteInstrucao2.Text = "Cor da Fonte"
        Me.btnFonteInstrucao2.UseVisualStyleBackColor = True
        '
        'btnCorFundoInstrucao2
        '
        Me.btnCorFundoInstrucao2.Location = New System.Drawing.Point(3, 21)
        Me.btnCorFundoInstrucao2.Name = "btnCorFundoInstrucao2"
        Me.btnCorFundoInstrucao2.Size = New System.Drawing.Size(132, 23)
        Me.btnCorFundoInstrucao2.TabIndex = 0
        Me.btnCorFundoInstrucao2.Text = "Cor de Fundo"
        Me.btnCorFundoInstrucao2.UseVisualStyleBackColor = True
        '
        'pnlCustoResp2
        '
        Me.pnlCustoResp2.Controls.Add(Me.PictureBox4)
        Me.pnlCustoResp2.Controls.Add(Me.chkbCusto2)
        Me.pnlCustoResp2.Controls.Add(Me.txtCusto2)
        Me.pnlCustoResp2.Location = New System.Drawing.Point(400, 7)
        Me.pnlCustoResp2.Name = "pnlCustoResp2"
        Me.pnlCustoResp2.Size = New System.Drawing.Size(139, 71)
        Me.pnlCustoResp2.TabIndex = 7
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.gold_bar_delete21x21
        Me.PictureBox4.Location = New System.Drawing.Point(95, 38)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox4.TabIndex = 5
        Me.PictureBox4.TabStop = False
        '
        'chkbCusto2
        '
        Me.chkbCusto2.AutoSize = True
        Me.chkbCusto2.Location = New System.Drawing.Point(16, 10)
        Me.chkbCusto2.Name = "chkbCusto2"
        Me.chkbCusto2.Size = New System.Drawing.Size(116, 17)
        Me.chkbCusto2.TabIndex = 3
        Me.chkbCusto2.Text = "Custo da Resposta"
        Me.chkbCusto2.UseVisualStyleBackColor = True
        '
        'txtCusto2
        '
        Me.txtCusto2.Location = New System.Drawing.Point(16, 33)
        Me.txtCusto2.Name = "txtCusto2"
        Me.txtCusto2.Size = New System.Drawing.Size(55, 20)
        Me.txtCusto2.TabIndex = 1
        Me.txtCusto2.Text = "00"
        '
        'pnlRespConsumacao2
        '
        Me.pnlRespConsumacao2.Controls.Add(Me.btnListaImagens2)
        Me.pnlRespConsumacao2.Controls.Add(Me.chkbImagemRC2)
        Me.pnlRespConsumacao2.Controls.Add(Me.Label27)
        Me.pnlRespConsumacao2.Controls.Add(Me.txtTempoLimiteRC2)
        Me.pnlRespConsumacao2.Controls.Add(Me.chkbTempoLimiteRespCons2)
        Me.pnlRespConsumacao2.Controls.Add(Me.chkbOperandum2)
        Me.pnlRespConsumacao2.Controls.Add(Me.chkbCrono2)
        Me.pnlRespConsumacao2.Location = New System.Drawing.Point(9, 118)
        Me.pnlRespConsumacao2.Name = "pnlRespConsumacao2"
        Me.pnlRespConsumacao2.Size = New System.Drawing.Size(169, 162)
        Me.pnlRespConsumacao2.TabIndex = 6
        '
        'btnListaImagens2
        '
        Me.btnListaImagens2.Location = New System.Drawing.Point(22, 132)
        Me.btnListaImagens2.Name = "btnListaImagens2"
        Me.btnListaImagens2.Size = New System.Drawing.Size(109, 23)
        Me.btnListaImagens2.TabIndex = 6
        Me.btnListaImagens2.Text = "Selecionar Imagens"
        Me.btnListaImagens2.UseVisualStyleBackColor = True
        '
        'chkbImagemRC2
        '
        Me.chkbImagemRC2.AutoSize = True
        Me.chkbImagemRC2.Location = New System.Drawing.Point(3, 109)
        Me.chkbImagemRC2.Name = "chkbImagemRC2"
        Me.chkbImagemRC2.Size = New System.Drawing.Size(138, 17)
        Me.chkbImagemRC2.TabIndex = 5
        Me.chkbImagemRC2.Text = "Usar Imagens como RC"
        Me.chkbImagemRC2.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(59, 84)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(53, 13)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "segundos"
        '
        'txtTempoLimiteRC2
        '
        Me.txtTempoLimiteRC2.Location = New System.Drawing.Point(3, 77)
        Me.txtTempoLimiteRC2.Name = "txtTempoLimiteRC2"
        Me.txtTempoLimiteRC2.Size = New System.Drawing.Size(46, 20)
        Me.txtTempoLimiteRC2.TabIndex = 3
        Me.txtTempoLimiteRC2.Text = "00"
        '
        'chkbTempoLimiteRespCons2
        '
        Me.chkbTempoLimiteRespCons2.AutoSize = True
        Me.chkbTempoLimiteRespCons2.Location = New System.Drawing.Point(3, 54)
        Me.chkbTempoLimiteRespCons2.Name = "chkbTempoLimiteRespCons2"
        Me.chkbTempoLimiteRespCons2.Size = New System.Drawing.Size(131, 17)
        Me.chkbTempoLimiteRespCons2.TabIndex = 2
        Me.chkbTempoLimiteRespCons2.Text = "Tempo Limite para RC"
        Me.chkbTempoLimiteRespCons2.UseVisualStyleBackColor = True
        '
        'chkbOperandum2
        '
        Me.chkbOperandum2.AutoSize = True
        Me.chkbOperandum2.Checked = True
        Me.chkbOperandum2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbOperandum2.Location = New System.Drawing.Point(3, 28)
        Me.chkbOperandum2.Name = "chkbOperandum2"
        Me.chkbOperandum2.Size = New System.Drawing.Size(117, 17)
        Me.chkbOperandum2.TabIndex = 1
        Me.chkbOperandum2.Text = "Manter Operandum"
        Me.chkbOperandum2.UseVisualStyleBackColor = True
        Me.chkbOperandum2.Visible = False
        '
        'chkbCrono2
        '
        Me.chkbCrono2.AutoSize = True
        Me.chkbCrono2.Checked = True
        Me.chkbCrono2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbCrono2.Location = New System.Drawing.Point(3, 8)
        Me.chkbCrono2.Name = "chkbCrono2"
        Me.chkbCrono2.Size = New System.Drawing.Size(128, 17)
        Me.chkbCrono2.TabIndex = 0
        Me.chkbCrono2.Text = "Continuar Cronometro"
        Me.chkbCrono2.UseVisualStyleBackColor = True
        '
        'pnlPonto2
        '
        Me.pnlPonto2.Controls.Add(Me.grpbValorPontos2)
        Me.pnlPonto2.Controls.Add(Me.btnFontePonto2)
        Me.pnlPonto2.Controls.Add(Me.Label30)
        Me.pnlPonto2.Controls.Add(Me.btnCorFundoPonto2)
        Me.pnlPonto2.Location = New System.Drawing.Point(183, 5)
        Me.pnlPonto2.Name = "pnlPonto2"
        Me.pnlPonto2.Size = New System.Drawing.Size(211, 196)
        Me.pnlPonto2.TabIndex = 4
        '
        'grpbValorPontos2
        '
        Me.grpbValorPontos2.Controls.Add(Me.PictureBox8)
        Me.grpbValorPontos2.Controls.Add(Me.PictureBox7)
        Me.grpbValorPontos2.Controls.Add(Me.lblInfotipoPontos2)
        Me.grpbValorPontos2.Controls.Add(Me.txtIncrementoPontos2)
        Me.grpbValorPontos2.Controls.Add(Me.Label29)
        Me.grpbValorPontos2.Controls.Add(Me.rbtnMonetario2)
        Me.grpbValorPontos2.Controls.Add(Me.rbtnPontos2)
        Me.grpbValorPontos2.Location = New System.Drawing.Point(3, 79)
        Me.grpbValorPontos2.Name = "grpbValorPontos2"
        Me.grpbValorPontos2.Size = New System.Drawing.Size(186, 109)
        Me.grpbValorPontos2.TabIndex = 3
        Me.grpbValorPontos2.TabStop = False
        Me.grpbValorPontos2.Text = "Valor:"
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = My.Resources.Resources.money21x21
        Me.PictureBox8.Location = New System.Drawing.Point(160, 35)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox8.TabIndex = 6
        Me.PictureBox8.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = My.Resources.Resources.pontos_21x21
        Me.PictureBox7.Location = New System.Drawing.Point(113, 15)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox7.TabIndex = 5
        Me.PictureBox7.TabStop = False
        '
        'lblInfotipoPontos2
        '
        Me.lblInfotipoPontos2.AutoSize = True
        Me.lblInfotipoPontos2.Location = New System.Drawing.Point(76, 89)
        Me.lblInfotipoPontos2.Name = "lblInfotipoPontos2"
        Me.lblInfotipoPontos2.Size = New System.Drawing.Size(106, 13)
        Me.lblInfotipoPontos2.TabIndex = 4
        Me.lblInfotipoPontos2.Text = "pontos/$ a cada Ref"
        '
        'txtIncrementoPontos2
        '
        Me.txtIncrementoPontos2.Location = New System.Drawing.Point(15, 82)
        Me.txtIncrementoPontos2.Name = "txtIncrementoPontos2"
        Me.txtIncrementoPontos2.Size = New System.Drawing.Size(59, 20)
        Me.txtIncrementoPontos2.TabIndex = 3
        Me.txtIncrementoPontos2.Text = "0,01"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(13, 66)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(63, 13)
        Me.Label29.TabIndex = 2
        Me.Label29.Text = "Incrementar"
        '
        'rbtnMonetario2
        '
        Me.rbtnMonetario2.AutoSize = True
        Me.rbtnMonetario2.Location = New System.Drawing.Point(12, 38)
        Me.rbtnMonetario2.Name = "rbtnMonetario2"
        Me.rbtnMonetario2.Size = New System.Drawing.Size(142, 17)
        Me.rbtnMonetario2.TabIndex = 1
        Me.rbtnMonetario2.Text = "Monetário (ex. R$ 00,00)"
        Me.rbtnMonetario2.UseVisualStyleBackColor = True
        '
        'rbtnPontos2
        '
        Me.rbtnPontos2.AutoSize = True
        Me.rbtnPontos2.Checked = True
        Me.rbtnPontos2.Location = New System.Drawing.Point(12, 19)
        Me.rbtnPontos2.Name = "rbtnPontos2"
        Me.rbtnPontos2.Size = New System.Drawing.Size(96, 17)
        Me.rbtnPontos2.TabIndex = 0
        Me.rbtnPontos2.TabStop = True
        Me.rbtnPontos2.Text = "Pontos (ex. 00)"
        Me.rbtnPontos2.UseVisualStyleBackColor = True
        '
        'btnFontePonto2
        '
        Me.btnFontePonto2.Location = New System.Drawing.Point(3, 50)
        Me.btnFontePonto2.Name = "btnFontePonto2"
        Me.btnFontePonto2.Size = New System.Drawing.Size(132, 23)
        Me.btnFontePonto2.TabIndex = 2
        Me.btnFontePonto2.Text = "Cor da Fonte"
        Me.btnFontePonto2.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(12, 5)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(87, 13)
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "Painel de Pontos"
        '
        'btnCorFundoPonto2
        '
        Me.btnCorFundoPonto2.Location = New System.Drawing.Point(3, 21)
        Me.btnCorFundoPonto2.Name = "btnCorFundoPonto2"
        Me.btnCorFundoPonto2.Size = New System.Drawing.Size(132, 23)
        Me.btnCorFundoPonto2.TabIndex = 0
        Me.btnCorFundoPonto2.Text = "Cor de Fundo"
        Me.btnCorFundoPonto2.UseVisualStyleBackColor = True
        '
        'chkbPainelPonto2
        '
        Me.chkbPainelPonto2.AutoSize = True
        Me.chkbPainelPonto2.Checked = True
        Me.chkbPainelPonto2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbPainelPonto2.Location = New System.Drawing.Point(11, 64)
        Me.chkbPainelPonto2.Name = "chkbPainelPonto2"
        Me.chkbPainelPonto2.Size = New System.Drawing.Size(106, 17)
        Me.chkbPainelPonto2.TabIndex = 3
        Me.chkbPainelPonto2.Text = "Painel de Pontos"
        Me.chkbPainelPonto2.UseVisualStyleBackColor = True
        '
        'chkbRespostaConsumacao2
        '
        Me.chkbRespostaConsumacao2.AutoSize = True
        Me.chkbRespostaConsumacao2.Checked = True
        Me.chkbRespostaConsumacao2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbRespostaConsumacao2.Location = New System.Drawing.Point(11, 88)
        Me.chkbRespostaConsumacao2.Name = "chkbRespostaConsumacao2"
        Me.chkbRespostaConsumacao2.Size = New System.Drawing.Size(160, 17)
        Me.chkbRespostaConsumacao2.TabIndex = 2
        Me.chkbRespostaConsumacao2.Text = "Resposta Consumação (RC)"
        Me.chkbRespostaConsumacao2.UseVisualStyleBackColor = True
        '
        'btnCorOperandumSessao2
        '
        Me.btnCorOperandumSessao2.Location = New System.Drawing.Point(9, 32)
        Me.btnCorOperandumSessao2.Name = "btnCorOperandumSessao2"
        Me.btnCorOperandumSessao2.Size = New System.Drawing.Size(157, 25)
        Me.btnCorOperandumSessao2.TabIndex = 1
        Me.btnCorOperandumSessao2.Text = "Cor do Botão de Resposta"
        Me.btnCorOperandumSessao2.UseVisualStyleBackColor = True
        '
        'btnCorFundoSessao2
        '
        Me.btnCorFundoSessao2.Location = New System.Drawing.Point(9, 5)
        Me.btnCorFundoSessao2.Name = "btnCorFundoSessao2"
        Me.btnCorFundoSessao2.Size = New System.Drawing.Size(158, 23)
        Me.btnCorFundoSessao2.TabIndex = 0
        Me.btnCorFundoSessao2.Text = "Cor de Fundo da Sessão"
        Me.btnCorFundoSessao2.UseVisualStyleBackColor = True
        '
        'pnlTabpgProg2
        '
        Me.pnlTabpgProg2.Controls.Add(Me.chkbTandem2)
        Me.pnlTabpgProg2.Controls.Add(Me.pnlELOIniTand2)
        Me.pnlTabpgProg2.Controls.Add(Me.pnlLimitedHold2)
        Me.pnlTabpgProg2.Controls.Add(Me.pnlDRH2)
        Me.pnlTabpgProg2.Controls.Add(Me.rbtnDRH2)
        Me.pnlTabpgProg2.Controls.Add(Me.pnlListaValoresVar2)
        Me.pnlTabpgProg2.Controls.Add(Me.pnlFixo2)
        Me.pnlTabpgProg2.Controls.Add(Me.rbtnDRL2)
        Me.pnlTabpgProg2.Controls.Add(Me.rbtnVR2)
        Me.pnlTabpgProg2.Controls.Add(Me.rbtnVI2)
        Me.pnlTabpgProg2.Controls.Add(Me.rbtnVT2)
        Me.pnlTabpgProg2.Controls.Add(Me.rbtnFT2)
        Me.pnlTabpgProg2.Controls.Add(Me.rbtnFI2)
        Me.pnlTabpgProg2.Controls.Add(Me.rbtnFR2)
        Me.pnlTabpgProg2.Controls.Add(Me.rbtnExtincao2)
        Me.pnlTabpgProg2.Controls.Add(Me.rbtnCRF2)
        Me.pnlTabpgProg2.Location = New System.Drawing.Point(3, 3)
        Me.pnlTabpgProg2.Name = "pnlTabpgProg2"
        Me.pnlTabpgProg2.Size = New System.Drawing.Size(541, 285)
        Me.pnlTabpgProg2.TabIndex = 1
        '
        'chkbTandem2
        '
        Me.chkbTandem2.AutoSize = True
        Me.chkbTandem2.Location = New System.Drawing.Point(8, 3)
        Me.chkbTandem2.Name = "chkbTandem2"
        Me.chkbTandem2.Size = New System.Drawing.Size(65, 17)
        Me.chkbTandem2.TabIndex = 16
        Me.chkbTandem2.Text = "Tandem"
        Me.chkbTandem2.UseVisualStyleBackColor = True
        '
        'pnlELOIniTand2
        '
        Me.pnlELOIniTand2.Controls.Add(Me.cbProgEloIniTandem2)
        Me.pnlELOIniTand2.Controls.Add(Me.Label19)
        Me.pnlELOIniTand2.Controls.Add(Me.Label21)
        Me.pnlELOIniTand2.Controls.Add(Me.btnGerarListaTandemIni2)
        Me.pnlELOIniTand2.Controls.Add(Me.txtValorProgFixoELOIniTand2)
        Me.pnlELOIniTand2.Location = New System.Drawing.Point(246, 3)
        Me.pnlELOIniTand2.Name = "pnlELOIniTand2"
        Me.pnlELOIniTand2.Size = New System.Drawing.Size(215, 94)
        Me.pnlELOIniTand2.TabIndex = 15
        '
        'cbProgEloIniTandem2
        '
        Me.cbProgEloIniTandem2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbProgEloIniTandem2.FormattingEnabled = True
        Me.cbProgEloIniTandem2.Items.AddRange(New Object() {"FR", "VR", "FI", "VI", "FT", "VT", "DRL"})
        Me.cbProgEloIniTandem2.Location = New System.Drawing.Point(68, 27)
        Me.cbProgEloIniTandem2.Name = "cbProgEloIniTandem2"
        Me.cbProgEloIniTandem2.Size = New System.Drawing.Size(73, 21)
        Me.cbProgEloIniTandem2.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(3, 32)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(55, 13)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Programa:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(3, 4)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(164, 13)
        Me.Label21.TabIndex = 5
        Me.Label21.Text = "Escolha o ELO inicial do Tandem"
        '
        'btnGerarListaTandemIni2
        '
        Me.btnGerarListaTandemIni2.Location = New System.Drawing.Point(68, 54)
        Me.btnGerarListaTandemIni2.Name = "btnGerarListaTandemIni2"
        Me.btnGerarListaTandemIni2.Size = New System.Drawing.Size(73, 20)
        Me.btnGerarListaTandemIni2.TabIndex = 4
        Me.btnGerarListaTandemIni2.Text = "Gerar Lista"
        Me.btnGerarListaTandemIni2.UseVisualStyleBackColor = True
        '
        'txtValorProgFixoELOIniTand2
        '
        Me.txtValorProgFixoELOIniTand2.Location = New System.Drawing.Point(160, 28)
        Me.txtValorProgFixoELOIniTand2.Name = "txtValorProgFixoELOIniTand2"
        Me.txtValorProgFixoELOIniTand2.Size = New System.Drawing.Size(44, 20)
        Me.txtValorProgFixoELOIniTand2.TabIndex = 0
        Me.txtValorProgFixoELOIniTand2.Visible = False
        '
        'pnlLimitedHold2
        '
        Me.pnlLimitedHold2.Controls.Add(Me.Label22)
        Me.pnlLimitedHold2.Controls.Add(Me.Label23)
        Me.pnlLimitedHold2.Controls.Add(Me.txtLH2)
        Me.pnlLimitedHold2.Controls.Add(Me.chkbLH2)
        Me.pnlLimitedHold2.Location = New System.Drawing.Point(339, 172)
        Me.pnlLimitedHold2.Name = "pnlLimitedHold2"
        Me.pnlLimitedHold2.Size = New System.Drawing.Size(164, 53)
        Me.pnlLimitedHold2.TabIndex = 13
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(91, 7)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(63, 13)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "(VI, FI DRL)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(66, 32)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(12, 13)
        Me.Label23.TabIndex = 5
        Me.Label23.Text = "s"
        '
        'txtLH2
        '
        Me.txtLH2.Enabled = False
        Me.txtLH2.Location = New System.Drawing.Point(8, 25)
        Me.txtLH2.Name = "txtLH2"
        Me.txtLH2.Size = New System.Drawing.Size(52, 20)
        Me.txtLH2.TabIndex = 1
        Me.txtLH2.Text = "0"
        '
        'chkbLH2
        '
        Me.chkbLH2.AutoSize = True
        Me.chkbLH2.Location = New System.Drawing.Point(6, 6)
        Me.chkbLH2.Name = "chkbLH2"
        Me.chkbLH2.Size = New System.Drawing.Size(84, 17)
        Me.chkbLH2.TabIndex = 0
        Me.chkbLH2.Text = "Limited Hold"
        Me.chkbLH2.UseVisualStyleBackColor = True
        '
        'pnlDRH2
        '
        Me.pnlDRH2.Controls.Add(Me.Label24)
        Me.pnlDRH2.Controls.Add(Me.Label25)
        Me.pnlDRH2.Controls.Add(Me.txtDRHTempo2)
        Me.pnlDRH2.Controls.Add(Me.Label26)
        Me.pnlDRH2.Controls.Add(Me.txtDRHNresp2)
        Me.pnlDRH2.Location = New System.Drawing.Point(125, 223)
        Me.pnlDRH2.Name = "pnlDRH2"
        Me.pnlDRH2.Size = New System.Drawing.Size(186, 53)
        Me.pnlDRH2.TabIndex = 12
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(90, 31)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(12, 13)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "s"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 31)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(21, 13)
        Me.Label25.TabIndex = 3
        Me.Label25.Text = "em"
        '
        'txtDRHTempo2
        '
        Me.txtDRHTempo2.Location = New System.Drawing.Point(32, 28)
        Me.txtDRHTempo2.Name = "txtDRHTempo2"
        Me.txtDRHTempo2.Size = New System.Drawing.Size(52, 20)
        Me.txtDRHTempo2.TabIndex = 2
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(3, 8)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(110, 13)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Número de respostas:"
        '
        'txtDRHNresp2
        '
        Me.txtDRHNresp2.Location = New System.Drawing.Point(119, 5)
        Me.txtDRHNresp2.Name = "txtDRHNresp2"
        Me.txtDRHNresp2.Size = New System.Drawing.Size(52, 20)
        Me.txtDRHNresp2.TabIndex = 0
        '
        'rbtnDRH2
        '
        Me.rbtnDRH2.AutoSize = True
        Me.rbtnDRH2.Location = New System.Drawing.Point(9, 224)
        Me.rbtnDRH2.Name = "rbtnDRH2"
        Me.rbtnDRH2.Size = New System.Drawing.Size(49, 17)
        Me.rbtnDRH2.TabIndex = 11
        Me.rbtnDRH2.TabStop = True
        Me.rbtnDRH2.Text = "DRH"
        Me.rbtnDRH2.UseVisualStyleBackColor = True
        '
        'pnlListaValoresVar2
        '
        Me.pnlListaValoresVar2.Controls.Add(Me.btnGeraListaVar2)
        Me.pnlListaValoresVar2.Location = New System.Drawing.Point(144, 167)
        Me.pnlListaValoresVar2.Name = "pnlListaValoresVar2"
        Me.pnlListaValoresVar2.Size = New System.Drawing.Size(176, 42)
        Me.pnlListaValoresVar2.TabIndex = 10
        '
        'btnGeraListaVar2
        '
        Me.btnGeraListaVar2.Image = My.Resources.Resources.lista_25x25
        Me.btnGeraListaVar2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGeraListaVar2.Location = New System.Drawing.Point(4, 6)
        Me.btnGeraListaVar2.Name = "btnGeraListaVar2"
        Me.btnGeraListaVar2.Size = New System.Drawing.Size(168, 31)
        Me.btnGeraListaVar2.TabIndex = 0
        Me.btnGeraListaVar2.Text = "Gerar Lista de Valores"
        Me.btnGeraListaVar2.UseVisualStyleBackColor = True
        '
        'pnlFixo2
        '
        Me.pnlFixo2.Controls.Add(Me.lblSegFixo2)
        Me.pnlFixo2.Controls.Add(Me.txtValorFixo2)
        Me.pnlFixo2.Location = New System.Drawing.Point(131, 105)
        Me.pnlFixo2.Name = "pnlFixo2"
        Me.pnlFixo2.Size = New System.Drawing.Size(95, 34)
        Me.pnlFixo2.TabIndex = 9
        Me.pnlFixo2.Visible = False
        '
        'lblSegFixo2
        '
        Me.lblSegFixo2.AutoSize = True
        Me.lblSegFixo2.Location = New System.Drawing.Point(65, 14)
        Me.lblSegFixo2.Name = "lblSegFixo2"
        Me.lblSegFixo2.Size = New System.Drawing.Size(12, 13)
        Me.lblSegFixo2.TabIndex = 1
        Me.lblSegFixo2.Text = "s"
        '
        'txtValorFixo2
        '
        Me.txtValorFixo2.Location = New System.Drawing.Point(9, 7)
        Me.txtValorFixo2.Name = "txtValorFixo2"
        Me.txtValorFixo2.Size = New System.Drawing.Size(52, 20)
        Me.txtValorFixo2.TabIndex = 0
        '
        'rbtnDRL2
        '
        Me.rbtnDRL2.AutoSize = True
        Me.rbtnDRL2.Location = New System.Drawing.Point(9, 136)
        Me.rbtnDRL2.Name = "rbtnDRL2"
        Me.rbtnDRL2.Size = New System.Drawing.Size(47, 17)
        Me.rbtnDRL2.TabIndex = 8
        Me.rbtnDRL2.TabStop = True
        Me.rbtnDRL2.Text = "DRL"
        Me.rbtnDRL2.UseVisualStyleBackColor = True
        '
        'rbtnVR2
        '
        Me.rbtnVR2.AutoSize = True
        Me.rbtnVR2.Location = New System.Drawing.Point(9, 202)
        Me.rbtnVR2.Name = "rbtnVR2"
        Me.rbtnVR2.Size = New System.Drawing.Size(124, 17)
        Me.rbtnVR2.TabIndex = 7
        Me.rbtnVR2.TabStop = True
        Me.rbtnVR2.Text = "Razão Variável (VR):"
        Me.rbtnVR2.UseVisualStyleBackColor = True
        '
        'rbtnVI2
        '
        Me.rbtnVI2.AutoSize = True
        Me.rbtnVI2.Location = New System.Drawing.Point(9, 180)
        Me.rbtnVI2.Name = "rbtnVI2"
        Me.rbtnVI2.Size = New System.Drawing.Size(129, 17)
        Me.rbtnVI2.TabIndex = 6
        Me.rbtnVI2.TabStop = True
        Me.rbtnVI2.Text = "Intervalo Variável (VI):"
        Me.rbtnVI2.UseVisualStyleBackColor = True
        '
        'rbtnVT2
        '
        Me.rbtnVT2.AutoSize = True
        Me.rbtnVT2.Location = New System.Drawing.Point(9, 158)
        Me.rbtnVT2.Name = "rbtnVT2"
        Me.rbtnVT2.Size = New System.Drawing.Size(125, 17)
        Me.rbtnVT2.TabIndex = 5
        Me.rbtnVT2.TabStop = True
        Me.rbtnVT2.Text = "Tempo Variável (VT):"
        Me.rbtnVT2.UseVisualStyleBackColor = True
        '
        'rbtnFT2
        '
        Me.rbtnFT2.AutoSize = True
        Me.rbtnFT2.Location = New System.Drawing.Point(9, 114)
        Me.rbtnFT2.Name = "rbtnFT2"
        Me.rbtnFT2.Size = New System.Drawing.Size(105, 17)
        Me.rbtnFT2.TabIndex = 4
        Me.rbtnFT2.TabStop = True
        Me.rbtnFT2.Text = "Tempo Fixo (FT):"
        Me.rbtnFT2.UseVisualStyleBackColor = True
        '
        'rbtnFI2
        '
        Me.rbtnFI2.AutoSize = True
        Me.rbtnFI2.Location = New System.Drawing.Point(9, 92)
        Me.rbtnFI2.Name = "rbtnFI2"
        Me.rbtnFI2.Size = New System.Drawing.Size(109, 17)
        Me.rbtnFI2.TabIndex = 3
        Me.rbtnFI2.TabStop = True
        Me.rbtnFI2.Text = "Intervalo Fixo (FI):"
        Me.rbtnFI2.UseVisualStyleBackColor = True
        '
        'rbtnFR2
        '
        Me.rbtnFR2.AutoSize = True
        Me.rbtnFR2.Location = New System.Drawing.Point(9, 70)
        Me.rbtnFR2.Name = "rbtnFR2"
        Me.rbtnFR2.Size = New System.Drawing.Size(104, 17)
        Me.rbtnFR2.TabIndex = 2
        Me.rbtnFR2.TabStop = True
        Me.rbtnFR2.Text = "Razão Fixa (FR):"
        Me.rbtnFR2.UseVisualStyleBackColor = True
        '
        'rbtnExtincao2
        '
        Me.rbtnExtincao2.AutoSize = True
        Me.rbtnExtincao2.Location = New System.Drawing.Point(10, 48)
        Me.rbtnExtincao2.Name = "rbtnExtincao2"
        Me.rbtnExtincao2.Size = New System.Drawing.Size(66, 17)
        Me.rbtnExtincao2.TabIndex = 1
        Me.rbtnExtincao2.TabStop = True
        Me.rbtnExtincao2.Text = "Extinção"
        Me.rbtnExtincao2.UseVisualStyleBackColor = True
        '
        'rbtnCRF2
        '
        Me.rbtnCRF2.AutoSize = True
        Me.rbtnCRF2.Location = New System.Drawing.Point(9, 26)
        Me.rbtnCRF2.Name = "rbtnCRF2"
        Me.rbtnCRF2.Size = New System.Drawing.Size(169, 17)
        Me.rbtnCRF2.TabIndex = 0
        Me.rbtnCRF2.TabStop = True
        Me.rbtnCRF2.Text = "Reforçamento Contínuo (CRF)"
        Me.rbtnCRF2.UseVisualStyleBackColor = True
        '
        'tbpgTreinamento
        '
        Me.tbpgTreinamento.Controls.Add(Me.pnlCfgTreinamento)
        Me.tbpgTreinamento.Location = New System.Drawing.Point(4, 22)
        Me.tbpgTreinamento.Name = "tbpgTreinamento"
        Me.tbpgTreinamento.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpgTreinamento.Size = New System.Drawing.Size(563, 602)
        Me.tbpgTreinamento.TabIndex = 2
        Me.tbpgTreinamento.Text = "Treinamento"
        Me.tbpgTreinamento.UseVisualStyleBackColor = True
        '
        'pnlCfgTreinamento
        '
        Me.pnlCfgTreinamento.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlCfgTreinamento.Controls.Add(Me.pnlTreino2)
        Me.pnlCfgTreinamento.Controls.Add(Me.pnlTreino1)
        Me.pnlCfgTreinamento.Location = New System.Drawing.Point(5, 6)
        Me.pnlCfgTreinamento.Name = "pnlCfgTreinamento"
        Me.pnlCfgTreinamento.Size = New System.Drawing.Size(544, 336)
        Me.pnlCfgTreinamento.TabIndex = 0
        '
        'pnlTreino2
        '
        Me.pnlTreino2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlTreino2.Controls.Add(Me.Label43)
        Me.pnlTreino2.Controls.Add(Me.txtCriterioTreino2)
        Me.pnlTreino2.Controls.Add(Me.Label45)
        Me.pnlTreino2.Controls.Add(Me.txtIncTreino2)
        Me.pnlTreino2.Controls.Add(Me.Label46)
        Me.pnlTreino2.Controls.Add(Me.Label47)
        Me.pnlTreino2.Controls.Add(Me.txtValorIniTreino2)
        Me.pnlTreino2.Controls.Add(Me.Label48)
        Me.pnlTreino2.Controls.Add(Me.Label49)
        Me.pnlTreino2.Controls.Add(Me.lblInfoProgTreino2)
        Me.pnlTreino2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlTreino2.Location = New System.Drawing.Point(278, 11)
        Me.pnlTreino2.Name = "pnlTreino2"
        Me.pnlTreino2.Size = New System.Drawing.Size(247, 176)
        Me.pnlTreino2.TabIndex = 1
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(190, 125)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(46, 15)
        Me.Label43.TabIndex = 8
        Me.Label43.Text = "reforços"
        '
        'txtCriterioTreino2
        '
        Me.txtCriterioTreino2.Location = New System.Drawing.Point(117, 118)
        Me.txtCriterioTreino2.Name = "txtCriterioTreino2"
        Me.txtCriterioTreino2.Size = New System.Drawing.Size(67, 21)
        Me.txtCriterioTreino2.TabIndex = 7
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(68, 125)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(36, 15)
        Me.Label45.TabIndex = 6
        Me.Label45.Text = "a cada"
        '
        'txtIncTreino2
        '
        Me.txtIncTreino2.Location = New System.Drawing.Point(117, 93)
        Me.txtIncTreino2.Name = "txtIncTreino2"
        Me.txtIncTreino2.Size = New System.Drawing.Size(67, 21)
        Me.txtIncTreino2.TabIndex = 5
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(45, 100)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(64, 15)
        Me.Label46.TabIndex = 4
        Me.Label46.Text = "Incrementar"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(48, 100)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(64, 15)
        Me.Label47.TabIndex = 4
        Me.Label47.Text = "Incrementar"
        '
        'txtValorIniTreino2
        '
        Me.txtValorIniTreino2.Location = New System.Drawing.Point(117, 67)
        Me.txtValorIniTreino2.Name = "txtValorIniTreino2"
        Me.txtValorIniTreino2.Size = New System.Drawing.Size(67, 21)
        Me.txtValorIniTreino2.TabIndex = 3
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(20, 70)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(91, 15)
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "Iniciar com Valor:"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(10, 14)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(66, 15)
        Me.Label49.TabIndex = 1
        Me.Label49.Text = "Programa:"
        '
        'lblInfoProgTreino2
        '
        Me.lblInfoProgTreino2.AutoSize = True
        Me.lblInfoProgTreino2.Location = New System.Drawing.Point(20, 32)
        Me.lblInfoProgTreino2.Name = "lblInfoProgTreino2"
        Me.lblInfoProgTreino2.Size = New System.Drawing.Size(45, 15)
        Me.lblInfoProgTreino2.TabIndex = 0
        Me.lblInfoProgTreino2.Text = "Label31"
        '
        'pnlTreino1
        '
        Me.pnlTreino1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlTreino1.Controls.Add(Me.Label40)
        Me.pnlTreino1.Controls.Add(Me.txtCriterioTreino1)
        Me.pnlTreino1.Controls.Add(Me.Label38)
        Me.pnlTreino1.Controls.Add(Me.txtIncTreino1)
        Me.pnlTreino1.Controls.Add(Me.Label41)
        Me.pnlTreino1.Controls.Add(Me.Label36)
        Me.pnlTreino1.Controls.Add(Me.txtValorIniTreino1)
        Me.pnlTreino1.Controls.Add(Me.Label33)
        Me.pnlTreino1.Controls.Add(Me.Label31)
        Me.pnlTreino1.Controls.Add(Me.lblInfoProgTreino1)
        Me.pnlTreino1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlTreino1.Location = New System.Drawing.Point(13, 11)
        Me.pnlTreino1.Name = "pnlTreino1"
        Me.pnlTreino1.Size = New System.Drawing.Size(247, 176)
        Me.pnlTreino1.TabIndex = 0
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(190, 125)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(46, 15)
        Me.Label40.TabIndex = 8
        Me.Label40.Text = "reforços"
        '
        'txtCriterioTreino1
        '
        Me.txtCriterioTreino1.Location = New System.Drawing.Point(117, 118)
        Me.txtCriterioTreino1.Name = "txtCriterioTreino1"
        Me.txtCriterioTreino1.Size = New System.Drawing.Size(67, 21)
        Me.txtCriterioTreino1.TabIndex = 7
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(68, 125)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(36, 15)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "a cada"
        '
        'txtIncTreino1
        '
        Me.txtIncTreino1.Location = New System.Drawing.Point(117, 93)
        Me.txtIncTreino1.Name = "txtIncTreino1"
        Me.txtIncTreino1.Size = New System.Drawing.Size(67, 21)
        Me.txtIncTreino1.TabIndex = 5
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(45, 100)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(64, 15)
        Me.Label41.TabIndex = 4
        Me.Label41.Text = "Incrementar"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(48, 100)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(64, 15)
        Me.Label36.TabIndex = 4
        Me.Label36.Text = "Incrementar"
        '
        'txtValorIniTreino1
        '
        Me.txtValorIniTreino1.Location = New System.Drawing.Point(117, 67)
        Me.txtValorIniTreino1.Name = "txtValorIniTreino1"
        Me.txtValorIniTreino1.Size = New System.Drawing.Size(67, 21)
        Me.txtValorIniTreino1.TabIndex = 3
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(20, 70)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(91, 15)
        Me.Label33.TabIndex = 2
        Me.Label33.Text = "Iniciar com Valor:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(10, 14)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(66, 15)
        Me.Label31.TabIndex = 1
        Me.Label31.Text = "Programa:"
        '
        'lblInfoProgTreino1
        '
        Me.lblInfoProgTreino1.AutoSize = True
        Me.lblInfoProgTreino1.Location = New System.Drawing.Point(20, 32)
        Me.lblInfoProgTreino1.Name = "lblInfoProgTreino1"
        Me.lblInfoProgTreino1.Size = New System.Drawing.Size(45, 15)
        Me.lblInfoProgTreino1.TabIndex = 0
        Me.lblInfoProgTreino1.Text = "Label31"
        '
        'tbpgSequenciaComp
        '
        Me.tbpgSequenciaComp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpgSequenciaComp.Controls.Add(Me.pnlSeqComp)
        Me.tbpgSequenciaComp.Location = New System.Drawing.Point(4, 22)
        Me.tbpgSequenciaComp.Name = "tbpgSequenciaComp"
        Me.tbpgSequenciaComp.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpgSequenciaComp.Size = New System.Drawing.Size(563, 602)
        Me.tbpgSequenciaComp.TabIndex = 3
        Me.tbpgSequenciaComp.Text = "Sequência dos Componentes"
        '
        'pnlSeqComp
        '
        Me.pnlSeqComp.Controls.Add(Me.pnlLista)
        Me.pnlSeqComp.Controls.Add(Me.Panel8)
        Me.pnlSeqComp.Controls.Add(Me.pnlManualTroca)
        Me.pnlSeqComp.Controls.Add(Me.pnlSorteioTroca)
        Me.pnlSeqComp.Controls.Add(Me.pnlCriterioTroca)
        Me.pnlSeqComp.Location = New System.Drawing.Point(8, 10)
        Me.pnlSeqComp.Name = "pnlSeqComp"
        Me.pnlSeqComp.Size = New System.Drawing.Size(536, 509)
        Me.pnlSeqComp.TabIndex = 0
        '
        'pnlLista
        '
        Me.pnlLista.Controls.Add(Me.btnDesceValor)
        Me.pnlLista.Controls.Add(Me.btnSobeValor)
        Me.pnlLista.Controls.Add(Me.lstOrdemComponentes)
        Me.pnlLista.Location = New System.Drawing.Point(318, 3)
        Me.pnlLista.Name = "pnlLista"
        Me.pnlLista.Size = New System.Drawing.Size(211, 447)
        Me.pnlLista.TabIndex = 4
        '
        'btnDesceValor
        '
        Me.btnDesceValor.Image = CType(resources.GetObject("btnDesceValor.Image"), System.Drawing.Image)
        Me.btnDesceValor.Location = New System.Drawing.Point(98, 383)
        Me.btnDesceValor.Name = "btnDesceValor"
        Me.btnDesceValor.Size = New System.Drawing.Size(52, 49)
        Me.btnDesceValor.TabIndex = 2
        Me.btnDesceValor.UseVisualStyleBackColor = True
        '
        'btnSobeValor
        '
        Me.btnSobeValor.Image = CType(resources.GetObject("btnSobeValor.Image"), System.Drawing.Image)
        Me.btnSobeValor.Location = New System.Drawing.Point(24, 382)
        Me.btnSobeValor.Name = "btnSobeValor"
        Me.btnSobeValor.Size = New System.Drawing.Size(52, 49)
        Me.btnSobeValor.TabIndex = 1
        Me.btnSobeValor.UseVisualStyleBackColor = True
        '
        'lstOrdemComponentes
        '
        Me.lstOrdemComponentes.ForeColor = System.Drawing.Color.Black
        Me.lstOrdemComponentes.FormattingEnabled = True
        Me.lstOrdemComponentes.Location = New System.Drawing.Point(13, 7)
        Me.lstOrdemComponentes.Name = "lstOrdemComponentes"
        Me.lstOrdemComponentes.Size = New System.Drawing.Size(146, 355)
        Me.lstOrdemComponentes.TabIndex = 0
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.lblInfoSegTO)
        Me.Panel8.Controls.Add(Me.txtTO)
        Me.Panel8.Controls.Add(Me.chkbTO)
        Me.Panel8.Controls.Add(Me.chkbCarryover)
        Me.Panel8.Location = New System.Drawing.Point(3, 367)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(307, 84)
        Me.Panel8.TabIndex = 3
        '
        'lblInfoSegTO
        '
        Me.lblInfoSegTO.AutoSize = True
        Me.lblInfoSegTO.Location = New System.Drawing.Point(156, 55)
        Me.lblInfoSegTO.Name = "lblInfoSegTO"
        Me.lblInfoSegTO.Size = New System.Drawing.Size(53, 13)
        Me.lblInfoSegTO.TabIndex = 6
        Me.lblInfoSegTO.Text = "segundos"
        '
        'txtTO
        '
        Me.txtTO.Location = New System.Drawing.Point(98, 48)
        Me.txtTO.Name = "txtTO"
        Me.txtTO.Size = New System.Drawing.Size(52, 20)
        Me.txtTO.TabIndex = 2
        '
        'chkbTO
        '
        Me.chkbTO.AutoSize = True
        Me.chkbTO.Location = New System.Drawing.Point(18, 51)
        Me.chkbTO.Name = "chkbTO"
        Me.chkbTO.Size = New System.Drawing.Size(69, 17)
        Me.chkbTO.TabIndex = 1
        Me.chkbTO.Text = "Time Out"
        Me.chkbTO.UseVisualStyleBackColor = True
        '
        'chkbCarryover
        '
        Me.chkbCarryover.AutoSize = True
        Me.chkbCarryover.Location = New System.Drawing.Point(18, 13)
        Me.chkbCarryover.Name = "chkbCarryover"
        Me.chkbCarryover.Size = New System.Drawing.Size(76, 17)
        Me.chkbCarryover.TabIndex = 0
        Me.chkbCarryover.Text = "Carry Over"
        Me.chkbCarryover.UseVisualStyleBackColor = True
        '
        'pnlManualTroca
        '
        Me.pnlManualTroca.Controls.Add(Me.lblInfoProgManualComp2)
        Me.pnlManualTroca.Controls.Add(Me.lblInfoProgManualComp1)
        Me.pnlManualTroca.Controls.Add(Me.btnAddComp2)
        Me.pnlManualTroca.Controls.Add(Me.btnAddComp1)
        Me.pnlManualTroca.Controls.Add(Me.lblDecComp2)
        Me.pnlManualTroca.Controls.Add(Me.lblDecComp1)
        Me.pnlManualTroca.Controls.Add(Me.chkbManualTroca)
        Me.pnlManualTroca.Location = New System.Drawing.Point(3, 258)
        Me.pnlManualTroca.Name = "pnlManualTroca"
        Me.pnlManualTroca.Size = New System.Drawing.Size(307, 103)
        Me.pnlManualTroca.TabIndex = 2
        '
        'lblInfoProgManualComp2
        '
        Me.lblInfoProgManualComp2.AutoSize = True
        Me.lblInfoProgManualComp2.Location = New System.Drawing.Point(6, 74)
        Me.lblInfoProgManualComp2.Name = "lblInfoProgManualComp2"
        Me.lblInfoProgManualComp2.Size = New System.Drawing.Size(76, 13)
        Me.lblInfoProgManualComp2.TabIndex = 11
        Me.lblInfoProgManualComp2.Text = "Componente 2"
        Me.lblInfoProgManualComp2.Visible = False
        '
        'lblInfoProgManualComp1
        '
        Me.lblInfoProgManualComp1.AutoSize = True
        Me.lblInfoProgManualComp1.Location = New System.Drawing.Point(6, 39)
        Me.lblInfoProgManualComp1.Name = "lblInfoProgManualComp1"
        Me.lblInfoProgManualComp1.Size = New System.Drawing.Size(76, 13)
        Me.lblInfoProgManualComp1.TabIndex = 10
        Me.lblInfoProgManualComp1.Text = "Componente 1"
        Me.lblInfoProgManualComp1.Visible = False
        '
        'btnAddComp2
        '
        Me.btnAddComp2.Location = New System.Drawing.Point(152, 67)
        Me.btnAddComp2.Name = "btnAddComp2"
        Me.btnAddComp2.Size = New System.Drawing.Size(152, 23)
        Me.btnAddComp2.TabIndex = 9
        Me.btnAddComp2.Text = "Adicionar Componente 02"
        Me.btnAddComp2.UseVisualStyleBackColor = True
        Me.btnAddComp2.Visible = False
        '
        'btnAddComp1
        '
        Me.btnAddComp1.Location = New System.Drawing.Point(152, 27)
        Me.btnAddComp1.Name = "btnAddComp1"
        Me.btnAddComp1.Size = New System.Drawing.Size(152, 23)
        Me.btnAddComp1.TabIndex = 8
        Me.btnAddComp1.Text = "Adicionar Componente 01"
        Me.btnAddComp1.UseVisualStyleBackColor = True
        Me.btnAddComp1.Visible = False
        '
        'lblDecComp2
        '
        Me.lblDecComp2.AutoSize = True
        Me.lblDecComp2.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDecComp2.Location = New System.Drawing.Point(100, 68)
        Me.lblDecComp2.Name = "lblDecComp2"
        Me.lblDecComp2.Size = New System.Drawing.Size(30, 22)
        Me.lblDecComp2.TabIndex = 7
        Me.lblDecComp2.Text = "00"
        Me.lblDecComp2.Visible = False
        '
        'lblDecComp1
        '
        Me.lblDecComp1.AutoSize = True
        Me.lblDecComp1.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDecComp1.Location = New System.Drawing.Point(100, 33)
        Me.lblDecComp1.Name = "lblDecComp1"
        Me.lblDecComp1.Size = New System.Drawing.Size(30, 22)
        Me.lblDecComp1.TabIndex = 6
        Me.lblDecComp1.Text = "00"
        Me.lblDecComp1.Visible = False
        '
        'chkbManualTroca
        '
        Me.chkbManualTroca.AutoSize = True
        Me.chkbManualTroca.Location = New System.Drawing.Point(6, 9)
        Me.chkbManualTroca.Name = "chkbManualTroca"
        Me.chkbManualTroca.Size = New System.Drawing.Size(141, 17)
        Me.chkbManualTroca.TabIndex = 3
        Me.chkbManualTroca.Text = "Entrada Manual da Lista"
        Me.chkbManualTroca.UseVisualStyleBackColor = True
        '
        'pnlSorteioTroca
        '
        Me.pnlSorteioTroca.Controls.Add(Me.lblNumTrocaAutoComp2)
        Me.pnlSorteioTroca.Controls.Add(Me.lblComp2)
        Me.pnlSorteioTroca.Controls.Add(Me.lblComp1)
        Me.pnlSorteioTroca.Controls.Add(Me.btnSorteioOrdem)
        Me.pnlSorteioTroca.Controls.Add(Me.lblNumTrocaAutoComp1)
        Me.pnlSorteioTroca.Controls.Add(Me.lblInfoNumtroca)
        Me.pnlSorteioTroca.Controls.Add(Me.btnAlternacaoSimples)
        Me.pnlSorteioTroca.Location = New System.Drawing.Point(4, 175)
        Me.pnlSorteioTroca.Name = "pnlSorteioTroca"
        Me.pnlSorteioTroca.Size = New System.Drawing.Size(306, 77)
        Me.pnlSorteioTroca.TabIndex = 1
        '
        'lblNumTrocaAutoComp2
        '
        Me.lblNumTrocaAutoComp2.AutoSize = True
        Me.lblNumTrocaAutoComp2.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumTrocaAutoComp2.Location = New System.Drawing.Point(121, 45)
        Me.lblNumTrocaAutoComp2.Name = "lblNumTrocaAutoComp2"
        Me.lblNumTrocaAutoComp2.Size = New System.Drawing.Size(30, 22)
        Me.lblNumTrocaAutoComp2.TabIndex = 8
        Me.lblNumTrocaAutoComp2.Text = "00"
        '
        'lblComp2
        '
        Me.lblComp2.AutoSize = True
        Me.lblComp2.Location = New System.Drawing.Point(19, 50)
        Me.lblComp2.Name = "lblComp2"
        Me.lblComp2.Size = New System.Drawing.Size(76, 13)
        Me.lblComp2.TabIndex = 7
        Me.lblComp2.Text = "Componente 2"
        '
        'lblComp1
        '
        Me.lblComp1.AutoSize = True
        Me.lblComp1.Location = New System.Drawing.Point(19, 29)
        Me.lblComp1.Name = "lblComp1"
        Me.lblComp1.Size = New System.Drawing.Size(76, 13)
        Me.lblComp1.TabIndex = 6
        Me.lblComp1.Text = "Componente 1"
        '
        'btnSorteioOrdem
        '
        Me.btnSorteioOrdem.Location = New System.Drawing.Point(182, 42)
        Me.btnSorteioOrdem.Name = "btnSorteioOrdem"
        Me.btnSorteioOrdem.Size = New System.Drawing.Size(121, 23)
        Me.btnSorteioOrdem.TabIndex = 3
        Me.btnSorteioOrdem.Text = "Aleatório"
        Me.btnSorteioOrdem.UseVisualStyleBackColor = True
        '
        'lblNumTrocaAutoComp1
        '
        Me.lblNumTrocaAutoComp1.AutoSize = True
        Me.lblNumTrocaAutoComp1.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumTrocaAutoComp1.Location = New System.Drawing.Point(121, 23)
        Me.lblNumTrocaAutoComp1.Name = "lblNumTrocaAutoComp1"
        Me.lblNumTrocaAutoComp1.Size = New System.Drawing.Size(30, 22)
        Me.lblNumTrocaAutoComp1.TabIndex = 2
        Me.lblNumTrocaAutoComp1.Text = "00"
        '
        'lblInfoNumtroca
        '
        Me.lblInfoNumtroca.AutoSize = True
        Me.lblInfoNumtroca.Location = New System.Drawing.Point(3, 6)
        Me.lblInfoNumtroca.Name = "lblInfoNumtroca"
        Me.lblInfoNumtroca.Size = New System.Drawing.Size(98, 13)
        Me.lblInfoNumtroca.TabIndex = 1
        Me.lblInfoNumtroca.Text = "Número de Trocas:"
        '
        'btnAlternacaoSimples
        '
        Me.btnAlternacaoSimples.Location = New System.Drawing.Point(182, 13)
        Me.btnAlternacaoSimples.Name = "btnAlternacaoSimples"
        Me.btnAlternacaoSimples.Size = New System.Drawing.Size(121, 23)
        Me.btnAlternacaoSimples.TabIndex = 0
        Me.btnAlternacaoSimples.Text = "Alternação Simples"
        Me.btnAlternacaoSimples.UseVisualStyleBackColor = True
        '
        'pnlCriterioTroca
        '
        Me.pnlCriterioTroca.Controls.Add(Me.Label51)
        Me.pnlCriterioTroca.Controls.Add(Me.Label50)
        Me.pnlCriterioTroca.Controls.Add(Me.lblInfoCompatibilidade)
        Me.pnlCriterioTroca.Controls.Add(Me.btnCompatibilidadeTroca)
        Me.pnlCriterioTroca.Controls.Add(Me.txtCriterioTrocaReforco)
        Me.pnlCriterioTroca.Controls.Add(Me.lblInfoTempoTroca)
        Me.pnlCriterioTroca.Controls.Add(Me.txtCriterioTrocaTempo)
        Me.pnlCriterioTroca.Controls.Add(Me.Label39)
        Me.pnlCriterioTroca.Location = New System.Drawing.Point(3, 3)
        Me.pnlCriterioTroca.Name = "pnlCriterioTroca"
        Me.pnlCriterioTroca.Size = New System.Drawing.Size(307, 147)
        Me.pnlCriterioTroca.TabIndex = 0
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(15, 30)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(43, 13)
        Me.Label51.TabIndex = 10
        Me.Label51.Text = "Tempo:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(5, 59)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(53, 13)
        Me.Label50.TabIndex = 9
        Me.Label50.Text = "Reforços:"
        '
        'lblInfoCompatibilidade
        '
        Me.lblInfoCompatibilidade.AutoSize = True
        Me.lblInfoCompatibilidade.Location = New System.Drawing.Point(20, 116)
        Me.lblInfoCompatibilidade.Name = "lblInfoCompatibilidade"
        Me.lblInfoCompatibilidade.Size = New System.Drawing.Size(0, 13)
        Me.lblInfoCompatibilidade.TabIndex = 8
        '
        'btnCompatibilidadeTroca
        '
        Me.btnCompatibilidadeTroca.Location = New System.Drawing.Point(54, 88)
        Me.btnCompatibilidadeTroca.Name = "btnCompatibilidadeTroca"
        Me.btnCompatibilidadeTroca.Size = New System.Drawing.Size(155, 22)
        Me.btnCompatibilidadeTroca.TabIndex = 7
        Me.btnCompatibilidadeTroca.Text = "Verificar Compatibilidade"
        Me.btnCompatibilidadeTroca.UseVisualStyleBackColor = True
        '
        'txtCriterioTrocaReforco
        '
        Me.txtCriterioTrocaReforco.Location = New System.Drawing.Point(65, 57)
        Me.txtCriterioTrocaReforco.Name = "txtCriterioTrocaReforco"
        Me.txtCriterioTrocaReforco.Size = New System.Drawing.Size(55, 20)
        Me.txtCriterioTrocaReforco.TabIndex = 3
        Me.txtCriterioTrocaReforco.Text = "00"
        '
        'lblInfoTempoTroca
        '
        Me.lblInfoTempoTroca.AutoSize = True
        Me.lblInfoTempoTroca.Location = New System.Drawing.Point(127, 30)
        Me.lblInfoTempoTroca.Name = "lblInfoTempoTroca"
        Me.lblInfoTempoTroca.Size = New System.Drawing.Size(53, 13)
        Me.lblInfoTempoTroca.TabIndex = 2
        Me.lblInfoTempoTroca.Text = "segundos"
        '
        'txtCriterioTrocaTempo
        '
        Me.txtCriterioTrocaTempo.Location = New System.Drawing.Point(65, 27)
        Me.txtCriterioTrocaTempo.Name = "txtCriterioTrocaTempo"
        Me.txtCriterioTrocaTempo.Size = New System.Drawing.Size(55, 20)
        Me.txtCriterioTrocaTempo.TabIndex = 1
        Me.txtCriterioTrocaTempo.Text = "00"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(3, 4)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(213, 13)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Critério para troca dos Componentes"
        '
        'pnlResumo
        '
        Me.pnlResumo.Controls.Add(Me.pnlResumoSimples)
        Me.pnlResumo.Controls.Add(Me.lblResInstrucaoIni)
        Me.pnlResumo.Controls.Add(Me.lblInfoResInstrucaoIni)
        Me.pnlResumo.Controls.Add(Me.lblResDuracaoReforco)
        Me.pnlResumo.Controls.Add(Me.Label28)
        Me.pnlResumo.Controls.Add(Me.Label10)
        Me.pnlResumo.Controls.Add(Me.pnlResumoComp)
        Me.pnlResumo.Controls.Add(Me.lblResTipoProg)
        Me.pnlResumo.Controls.Add(Me.Label13)
        Me.pnlResumo.Controls.Add(Me.lblResDuracaoTempo)
        Me.pnlResumo.Controls.Add(Me.lblinforesduracao)
        Me.pnlResumo.Controls.Add(Me.lblResTitulo)
        Me.pnlResumo.Controls.Add(Me.Label12)
        Me.pnlResumo.Controls.Add(Me.Label4)
        Me.pnlResumo.Location = New System.Drawing.Point(6, 235)
        Me.pnlResumo.Name = "pnlResumo"
        Me.pnlResumo.Size = New System.Drawing.Size(283, 368)
        Me.pnlResumo.TabIndex = 3
        '
        'pnlResumoSimples
        '
        Me.pnlResumoSimples.Controls.Add(Me.lblResLHSimples)
        Me.pnlResumoSimples.Controls.Add(Me.pnlPreviewSimples)
        Me.pnlResumoSimples.Controls.Add(Me.lblResProgSimples)
        Me.pnlResumoSimples.Controls.Add(Me.Label3)
        Me.pnlResumoSimples.Location = New System.Drawing.Point(5, 148)
        Me.pnlResumoSimples.Name = "pnlResumoSimples"
        Me.pnlResumoSimples.Size = New System.Drawing.Size(273, 220)
        Me.pnlResumoSimples.TabIndex = 13
        Me.pnlResumoSimples.Visible = False
        '
        'lblResLHSimples
        '
        Me.lblResLHSimples.AutoSize = True
        Me.lblResLHSimples.Location = New System.Drawing.Point(10, 38)
        Me.lblResLHSimples.Name = "lblResLHSimples"
        Me.lblResLHSimples.Size = New System.Drawing.Size(27, 13)
        Me.lblResLHSimples.TabIndex = 13
        Me.lblResLHSimples.Text = "L.H."
        Me.lblResLHSimples.Visible = False
        '
        'pnlPreviewSimples
        '
        Me.pnlPreviewSimples.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPreviewSimples.Controls.Add(Me.lblPreviewInstrucaoSimples)
        Me.pnlPreviewSimples.Controls.Add(Me.pnlPreviewRCSimples)
        Me.pnlPreviewSimples.Controls.Add(Me.lblPreviewPontosSimples)
        Me.pnlPreviewSimples.Controls.Add(Me.btnPreviewOpSimples)
        Me.pnlPreviewSimples.Location = New System.Drawing.Point(70, 105)
        Me.pnlPreviewSimples.Name = "pnlPreviewSimples"
        Me.pnlPreviewSimples.Size = New System.Drawing.Size(118, 110)
        Me.pnlPreviewSimples.TabIndex = 8
        '
        'lblPreviewInstrucaoSimples
        '
        Me.lblPreviewInstrucaoSimples.AutoSize = True
        Me.lblPreviewInstrucaoSimples.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreviewInstrucaoSimples.Location = New System.Drawing.Point(3, 6)
        Me.lblPreviewInstrucaoSimples.Name = "lblPreviewInstrucaoSimples"
        Me.lblPreviewInstrucaoSimples.Size = New System.Drawing.Size(44, 12)
        Me.lblPreviewInstrucaoSimples.TabIndex = 3
        Me.lblPreviewInstrucaoSimples.Text = "Instrução"
        '
        'pnlPreviewRCSimples
        '
        Me.pnlPreviewRCSimples.Controls.Add(Me.Label18)
        Me.pnlPreviewRCSimples.Controls.Add(Me.btnPreviewRCSimples)
        Me.pnlPreviewRCSimples.Location = New System.Drawing.Point(78, 5)
        Me.pnlPreviewRCSimples.Name = "pnlPreviewRCSimples"
        Me.pnlPreviewRCSimples.Size = New System.Drawing.Size(37, 21)
        Me.pnlPreviewRCSimples.TabIndex = 2
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Wingdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(18, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(14, 12)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "J"
        '
        'btnPreviewRCSimples
        '
        Me.btnPreviewRCSimples.Location = New System.Drawing.Point(16, 1)
        Me.btnPreviewRCSimples.Name = "btnPreviewRCSimples"
        Me.btnPreviewRCSimples.Size = New System.Drawing.Size(17, 8)
        Me.btnPreviewRCSimples.TabIndex = 0
        Me.btnPreviewRCSimples.UseVisualStyleBackColor = True
        '
        'lblPreviewPontosSimples
        '
        Me.lblPreviewPontosSimples.AutoSize = True
        Me.lblPreviewPontosSimples.BackColor = System.Drawing.Color.Black
        Me.lblPreviewPontosSimples.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreviewPontosSimples.ForeColor = System.Drawing.Color.Blue
        Me.lblPreviewPontosSimples.Location = New System.Drawing.Point(48, 45)
        Me.lblPreviewPontosSimples.Name = "lblPreviewPontosSimples"
        Me.lblPreviewPontosSimples.Size = New System.Drawing.Size(21, 13)
        Me.lblPreviewPontosSimples.TabIndex = 1
        Me.lblPreviewPontosSimples.Text = "00"
        '
        'btnPreviewOpSimples
        '
        Me.btnPreviewOpSimples.Location = New System.Drawing.Point(31, 72)
        Me.btnPreviewOpSimples.Name = "btnPreviewOpSimples"
        Me.btnPreviewOpSimples.Size = New System.Drawing.Size(55, 18)
        Me.btnPreviewOpSimples.TabIndex = 0
        Me.btnPreviewOpSimples.UseVisualStyleBackColor = True
        '
        'lblResProgSimples
        '
        Me.lblResProgSimples.AutoSize = True
        Me.lblResProgSimples.Location = New System.Drawing.Point(67, 7)
        Me.lblResProgSimples.Name = "lblResProgSimples"
        Me.lblResProgSimples.Size = New System.Drawing.Size(94, 13)
        Me.lblResProgSimples.TabIndex = 7
        Me.lblResProgSimples.Text = "lblResProgSimples"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Programa:"
        '
        'lblResInstrucaoIni
        '
        Me.lblResInstrucaoIni.AutoSize = True
        Me.lblResInstrucaoIni.ForeColor = System.Drawing.Color.Blue
        Me.lblResInstrucaoIni.Location = New System.Drawing.Point(150, 125)
        Me.lblResInstrucaoIni.Name = "lblResInstrucaoIni"
        Me.lblResInstrucaoIni.Size = New System.Drawing.Size(51, 13)
        Me.lblResInstrucaoIni.TabIndex = 12
        Me.lblResInstrucaoIni.Text = "SIM/Não"
        '
        'lblInfoResInstrucaoIni
        '
        Me.lblInfoResInstrucaoIni.AutoSize = True
        Me.lblInfoResInstrucaoIni.ForeColor = System.Drawing.Color.Black
        Me.lblInfoResInstrucaoIni.Location = New System.Drawing.Point(10, 125)
        Me.lblInfoResInstrucaoIni.Name = "lblInfoResInstrucaoIni"
        Me.lblInfoResInstrucaoIni.Size = New System.Drawing.Size(137, 13)
        Me.lblInfoResInstrucaoIni.TabIndex = 11
        Me.lblInfoResInstrucaoIni.Text = "Instrução Antes da Sessão:"
        '
        'lblResDuracaoReforco
        '
        Me.lblResDuracaoReforco.AutoSize = True
        Me.lblResDuracaoReforco.ForeColor = System.Drawing.Color.Blue
        Me.lblResDuracaoReforco.Location = New System.Drawing.Point(120, 80)
        Me.lblResDuracaoReforco.Name = "lblResDuracaoReforco"
        Me.lblResDuracaoReforco.Size = New System.Drawing.Size(75, 13)
        Me.lblResDuracaoReforco.TabIndex = 10
        Me.lblResDuracaoReforco.Text = "lblResduracao"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(20, 80)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(97, 13)
        Me.Label28.TabIndex = 9
        Me.Label28.Text = "Critério REFORÇO:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(34, 63)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Critério TEMPO:"
        '
        'pnlResumoComp
        '
        Me.pnlResumoComp.Controls.Add(Me.lblResLHComp2)
        Me.pnlResumoComp.Controls.Add(Me.lblResLHComp1)
        Me.pnlResumoComp.Controls.Add(Me.Label34)
        Me.pnlResumoComp.Controls.Add(Me.lblResProgComp2)
        Me.pnlResumoComp.Controls.Add(Me.lblResProgComp1)
        Me.pnlResumoComp.Controls.Add(Me.Label35)
        Me.pnlResumoComp.Controls.Add(Me.pnlPreviewComp1)
        Me.pnlResumoComp.Controls.Add(Me.pnlPreviewComp2)
        Me.pnlResumoComp.Location = New System.Drawing.Point(7, 144)
        Me.pnlResumoComp.Name = "pnlResumoComp"
        Me.pnlResumoComp.Size = New System.Drawing.Size(273, 220)
        Me.pnlResumoComp.TabIndex = 10
        Me.pnlResumoComp.Visible = False
        '
        'lblResLHComp2
        '
        Me.lblResLHComp2.AutoSize = True
        Me.lblResLHComp2.Location = New System.Drawing.Point(146, 47)
        Me.lblResLHComp2.Name = "lblResLHComp2"
        Me.lblResLHComp2.Size = New System.Drawing.Size(27, 13)
        Me.lblResLHComp2.TabIndex = 13
        Me.lblResLHComp2.Text = "L.H."
        '
        'lblResLHComp1
        '
        Me.lblResLHComp1.AutoSize = True
        Me.lblResLHComp1.Location = New System.Drawing.Point(7, 47)
        Me.lblResLHComp1.Name = "lblResLHComp1"
        Me.lblResLHComp1.Size = New System.Drawing.Size(27, 13)
        Me.lblResLHComp1.TabIndex = 12
        Me.lblResLHComp1.Text = "L.H."
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(146, 8)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(92, 13)
        Me.Label34.TabIndex = 11
        Me.Label34.Text = "COMPONENTE 2"
        '
        'lblResProgComp2
        '
        Me.lblResProgComp2.AutoSize = True
        Me.lblResProgComp2.Location = New System.Drawing.Point(146, 27)
        Me.lblResProgComp2.Name = "lblResProgComp2"
        Me.lblResProgComp2.Size = New System.Drawing.Size(57, 13)
        Me.lblResProgComp2.TabIndex = 10
        Me.lblResProgComp2.Text = "programa2"
        '
        'lblResProgComp1
        '
        Me.lblResProgComp1.AutoSize = True
        Me.lblResProgComp1.Location = New System.Drawing.Point(7, 27)
        Me.lblResProgComp1.Name = "lblResProgComp1"
        Me.lblResProgComp1.Size = New System.Drawing.Size(57, 13)
        Me.lblResProgComp1.TabIndex = 7
        Me.lblResProgComp1.Text = "programa1"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(6, 7)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(92, 13)
        Me.Label35.TabIndex = 6
        Me.Label35.Text = "COMPONENTE 1"
        '
        'pnlPreviewComp1
        '
        Me.pnlPreviewComp1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPreviewComp1.Controls.Add(Me.lblPreviewInstrucaoComp1)
        Me.pnlPreviewComp1.Controls.Add(Me.pnlPreviewRCComp1)
        Me.pnlPreviewComp1.Controls.Add(Me.lblPreviewPontosComp1)
        Me.pnlPreviewComp1.Controls.Add(Me.btnPreviewOpComp1)
        Me.pnlPreviewComp1.Location = New System.Drawing.Point(7, 104)
        Me.pnlPreviewComp1.Name = "pnlPreviewComp1"
        Me.pnlPreviewComp1.Size = New System.Drawing.Size(118, 110)
        Me.pnlPreviewComp1.TabIndex = 8
        '
        'lblPreviewInstrucaoComp1
        '
        Me.lblPreviewInstrucaoComp1.AutoSize = True
        Me.lblPreviewInstrucaoComp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreviewInstrucaoComp1.Location = New System.Drawing.Point(3, 6)
        Me.lblPreviewInstrucaoComp1.Name = "lblPreviewInstrucaoComp1"
        Me.lblPreviewInstrucaoComp1.Size = New System.Drawing.Size(44, 12)
        Me.lblPreviewInstrucaoComp1.TabIndex = 3
        Me.lblPreviewInstrucaoComp1.Text = "Instrução"
        '
        'pnlPreviewRCComp1
        '
        Me.pnlPreviewRCComp1.Controls.Add(Me.Label32)
        Me.pnlPreviewRCComp1.Controls.Add(Me.Button1)
        Me.pnlPreviewRCComp1.Location = New System.Drawing.Point(78, 5)
        Me.pnlPreviewRCComp1.Name = "pnlPreviewRCComp1"
        Me.pnlPreviewRCComp1.Size = New System.Drawing.Size(37, 21)
        Me.pnlPreviewRCComp1.TabIndex = 2
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Wingdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(18, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(14, 12)
        Me.Label32.TabIndex = 1
        Me.Label32.Text = "J"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(16, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(17, 8)
        Me.Button1.TabIndex = 0
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblPreviewPontosComp1
        '
        Me.lblPreviewPontosComp1.AutoSize = True
        Me.lblPreviewPontosComp1.BackColor = System.Drawing.Color.Black
        Me.lblPreviewPontosComp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreviewPontosComp1.ForeColor = System.Drawing.Color.Blue
        Me.lblPreviewPontosComp1.Location = New System.Drawing.Point(48, 45)
        Me.lblPreviewPontosComp1.Name = "lblPreviewPontosComp1"
        Me.lblPreviewPontosComp1.Size = New System.Drawing.Size(21, 13)
        Me.lblPreviewPontosComp1.TabIndex = 1
        Me.lblPreviewPontosComp1.Text = "00"
        '
        'btnPreviewOpComp1
        '
        Me.btnPreviewOpComp1.Location = New System.Drawing.Point(31, 72)
        Me.btnPreviewOpComp1.Name = "btnPreviewOpComp1"
        Me.btnPreviewOpComp1.Size = New System.Drawing.Size(55, 18)
        Me.btnPreviewOpComp1.TabIndex = 0
        Me.btnPreviewOpComp1.UseVisualStyleBackColor = True
        '
        'pnlPreviewComp2
        '
        Me.pnlPreviewComp2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPreviewComp2.Controls.Add(Me.lblPreviewInstrucaoComp2)
        Me.pnlPreviewComp2.Controls.Add(Me.pnlPreviewRCComp2)
        Me.pnlPreviewComp2.Controls.Add(Me.lblPreviewPontosComp2)
        Me.pnlPreviewComp2.Controls.Add(Me.btnPreviewOpComp2)
        Me.pnlPreviewComp2.Location = New System.Drawing.Point(149, 104)
        Me.pnlPreviewComp2.Name = "pnlPreviewComp2"
        Me.pnlPreviewComp2.Size = New System.Drawing.Size(118, 110)
        Me.pnlPreviewComp2.TabIndex = 9
        '
        'lblPreviewInstrucaoComp2
        '
        Me.lblPreviewInstrucaoComp2.AutoSize = True
        Me.lblPreviewInstrucaoComp2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreviewInstrucaoComp2.Location = New System.Drawing.Point(3, 6)
        Me.lblPreviewInstrucaoComp2.Name = "lblPreviewInstrucaoComp2"
        Me.lblPreviewInstrucaoComp2.Size = New System.Drawing.Size(44, 12)
        Me.lblPreviewInstrucaoComp2.TabIndex = 3
        Me.lblPreviewInstrucaoComp2.Text = "Instrução"
        '
        'pnlPreviewRCComp2
        '
        Me.pnlPreviewRCComp2.Controls.Add(Me.Label37)
        Me.pnlPreviewRCComp2.Controls.Add(Me.Button3)
        Me.pnlPreviewRCComp2.Location = New System.Drawing.Point(78, 5)
        Me.pnlPreviewRCComp2.Name = "pnlPreviewRCComp2"
        Me.pnlPreviewRCComp2.Size = New System.Drawing.Size(37, 21)
        Me.pnlPreviewRCComp2.TabIndex = 2
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Wingdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(18, 8)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(14, 12)
        Me.Label37.TabIndex = 1
        Me.Label37.Text = "J"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(16, 1)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(17, 8)
        Me.Button3.TabIndex = 0
        Me.Button3.UseVisualStyleBackColor = True
        '
        'lblPreviewPontosComp2
        '
        Me.lblPreviewPontosComp2.AutoSize = True
        Me.lblPreviewPontosComp2.BackColor = System.Drawing.Color.Black
        Me.lblPreviewPontosComp2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreviewPontosComp2.ForeColor = System.Drawing.Color.Blue
        Me.lblPreviewPontosComp2.Location = New System.Drawing.Point(48, 45)
        Me.lblPreviewPontosComp2.Name = "lblPreviewPontosComp2"
        Me.lblPreviewPontosComp2.Size = New System.Drawing.Size(21, 13)
        Me.lblPreviewPontosComp2.TabIndex = 1
        Me.lblPreviewPontosComp2.Text = "00"
        '
        'btnPreviewOpComp2
        '
        Me.btnPreviewOpComp2.Location = New System.Drawing.Point(31, 72)
        Me.btnPreviewOpComp2.Name = "btnPreviewOpComp2"
        Me.btnPreviewOpComp2.Size = New System.Drawing.Size(55, 18)
        Me.btnPreviewOpComp2.TabIndex = 0
        Me.btnPreviewOpComp2.UseVisualStyleBackColor = True
        '
        'lblResTipoProg
        '
        Me.lblResTipoProg.AutoSize = True
        Me.lblResTipoProg.ForeColor = System.Drawing.Color.Blue
        Me.lblResTipoProg.Location = New System.Drawing.Point(107, 103)
        Me.lblResTipoProg.Name = "lblResTipoProg"
        Me.lblResTipoProg.Size = New System.Drawing.Size(79, 13)
        Me.lblResTipoProg.TabIndex = 6
        Me.lblResTipoProg.Text = "lblResTipoProg"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(7, 103)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(94, 13)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Tipo de Programa:"
        '
        'lblResDuracaoTempo
        '
        Me.lblResDuracaoTempo.AutoSize = True
        Me.lblResDuracaoTempo.ForeColor = System.Drawing.Color.Blue
        Me.lblResDuracaoTempo.Location = New System.Drawing.Point(120, 63)
        Me.lblResDuracaoTempo.Name = "lblResDuracaoTempo"
        Me.lblResDuracaoTempo.Size = New System.Drawing.Size(75, 13)
        Me.lblResDuracaoTempo.TabIndex = 4
        Me.lblResDuracaoTempo.Text = "lblResduracao"
        '
        'lblinforesduracao
        '
        Me.lblinforesduracao.AutoSize = True
        Me.lblinforesduracao.ForeColor = System.Drawing.Color.Black
        Me.lblinforesduracao.Location = New System.Drawing.Point(3, 45)
        Me.lblinforesduracao.Name = "lblinforesduracao"
        Me.lblinforesduracao.Size = New System.Drawing.Size(104, 13)
        Me.lblinforesduracao.TabIndex = 3
        Me.lblinforesduracao.Text = "Duração da Sessão:"
        '
        'lblResTitulo
        '
        Me.lblResTitulo.AutoSize = True
        Me.lblResTitulo.ForeColor = System.Drawing.Color.Blue
        Me.lblResTitulo.Location = New System.Drawing.Point(41, 25)
        Me.lblResTitulo.Name = "lblResTitulo"
        Me.lblResTitulo.Size = New System.Drawing.Size(62, 13)
        Me.lblResTitulo.TabIndex = 2
        Me.lblResTitulo.Text = "lblResTitulo"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(3, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Título:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(60, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "...:::  R E S U M O  :::..."
        '
        'pnlDuracao
        '
        Me.pnlDuracao.Controls.Add(Me.pnlDurReforco)
        Me.pnlDuracao.Controls.Add(Me.pnlDurtempo)
        Me.pnlDuracao.Controls.Add(Me.lblOUdur)
        Me.pnlDuracao.Controls.Add(Me.chkbDurReforco)
        Me.pnlDuracao.Controls.Add(Me.chkbTempoDur)
        Me.pnlDuracao.Controls.Add(Me.Label17)
        Me.pnlDuracao.Location = New System.Drawing.Point(5, 90)
        Me.pnlDuracao.Name = "pnlDuracao"
        Me.pnlDuracao.Size = New System.Drawing.Size(283, 97)
        Me.pnlDuracao.TabIndex = 4
        '
        'pnlDurReforco
        '
        Me.pnlDurReforco.Controls.Add(Me.PictureBox1)
        Me.pnlDurReforco.Controls.Add(Me.txtDurReforco)
        Me.pnlDurReforco.Location = New System.Drawing.Point(95, 57)
        Me.pnlDurReforco.Name = "pnlDurReforco"
        Me.pnlDurReforco.Size = New System.Drawing.Size(119, 36)
        Me.pnlDurReforco.TabIndex = 6
        Me.pnlDurReforco.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.gold_bar_add21x21
        Me.PictureBox1.Location = New System.Drawing.Point(94, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'txtDurReforco
        '
        Me.txtDurReforco.Location = New System.Drawing.Point(3, 5)
        Me.txtDurReforco.Name = "txtDurReforco"
        Me.txtDurReforco.Size = New System.Drawing.Size(56, 20)
        Me.txtDurReforco.TabIndex = 0
        Me.txtDurReforco.Text = "1"
        '
        'pnlDurtempo
        '
        Me.pnlDurtempo.Controls.Add(Me.PictureBox2)
        Me.pnlDurtempo.Controls.Add(Me.lblmin)
        Me.pnlDurtempo.Controls.Add(Me.txtDurTempo)
        Me.pnlDurtempo.Location = New System.Drawing.Point(95, 21)
        Me.pnlDurtempo.Name = "pnlDurtempo"
        Me.pnlDurtempo.Size = New System.Drawing.Size(151, 31)
        Me.pnlDurtempo.TabIndex = 5
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.relogio21x21
        Me.PictureBox2.Location = New System.Drawing.Point(94, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'lblmin
        '
        Me.lblmin.AutoSize = True
        Me.lblmin.Location = New System.Drawing.Point(65, 8)
        Me.lblmin.Name = "lblmin"
        Me.lblmin.Size = New System.Drawing.Size(26, 13)
        Me.lblmin.TabIndex = 2
        Me.lblmin.Text = "min."
        '
        'txtDurTempo
        '
        Me.txtDurTempo.Location = New System.Drawing.Point(3, 4)
        Me.txtDurTempo.Name = "txtDurTempo"
        Me.txtDurTempo.Size = New System.Drawing.Size(56, 20)
        Me.txtDurTempo.TabIndex = 0
        Me.txtDurTempo.Text = "1"
        '
        'lblOUdur
        '
        Me.lblOUdur.AutoSize = True
        Me.lblOUdur.Location = New System.Drawing.Point(35, 46)
        Me.lblOUdur.Name = "lblOUdur"
        Me.lblOUdur.Size = New System.Drawing.Size(23, 13)
        Me.lblOUdur.TabIndex = 4
        Me.lblOUdur.Text = "OU"
        Me.lblOUdur.Visible = False
        '
        'chkbDurReforco
        '
        Me.chkbDurReforco.AutoSize = True
        Me.chkbDurReforco.Location = New System.Drawing.Point(17, 65)
        Me.chkbDurReforco.Name = "chkbDurReforco"
        Me.chkbDurReforco.Size = New System.Drawing.Size(69, 17)
        Me.chkbDurReforco.TabIndex = 3
        Me.chkbDurReforco.Text = "Reforços"
        Me.chkbDurReforco.UseVisualStyleBackColor = True
        '
        'chkbTempoDur
        '
        Me.chkbTempoDur.AutoSize = True
        Me.chkbTempoDur.Checked = True
        Me.chkbTempoDur.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbTempoDur.Location = New System.Drawing.Point(17, 28)
        Me.chkbTempoDur.Name = "chkbTempoDur"
        Me.chkbTempoDur.Size = New System.Drawing.Size(59, 17)
        Me.chkbTempoDur.TabIndex = 2
        Me.chkbTempoDur.Text = "Tempo"
        Me.chkbTempoDur.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(104, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Duração da Sessão:"
        '
        'pnlFim
        '
        Me.pnlFim.Controls.Add(Me.btnCancel)
        Me.pnlFim.Controls.Add(Me.btnReset)
        Me.pnlFim.Controls.Add(Me.btnCadSessao)
        Me.pnlFim.Location = New System.Drawing.Point(6, 606)
        Me.pnlFim.Name = "pnlFim"
        Me.pnlFim.Size = New System.Drawing.Size(283, 83)
        Me.pnlFim.TabIndex = 5
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(10, 41)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(114, 34)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancelar"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Image = My.Resources.Resources.Cad_refresh21x21
        Me.btnReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReset.Location = New System.Drawing.Point(10, 4)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(115, 31)
        Me.btnReset.TabIndex = 1
        Me.btnReset.Text = "Reset"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'btnCadSessao
        '
        Me.btnCadSessao.Image = My.Resources.Resources.cadSessao_21x21
        Me.btnCadSessao.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCadSessao.Location = New System.Drawing.Point(131, 4)
        Me.btnCadSessao.Name = "btnCadSessao"
        Me.btnCadSessao.Size = New System.Drawing.Size(148, 34)
        Me.btnCadSessao.TabIndex = 0
        Me.btnCadSessao.Text = "Cadastrar Sessão"
        Me.btnCadSessao.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label44)
        Me.Panel2.Controls.Add(Me.Label42)
        Me.Panel2.Controls.Add(Me.btnCfgInstrucao)
        Me.Panel2.Location = New System.Drawing.Point(5, 190)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(283, 42)
        Me.Panel2.TabIndex = 6
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(8, 23)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(127, 13)
        Me.Label44.TabIndex = 2
        Me.Label44.Text = "Antes de Iniciar a Sessão"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(8, 8)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(54, 13)
        Me.Label42.TabIndex = 1
        Me.Label42.Text = "Instrução "
        '
        'btnCfgInstrucao
        '
        Me.btnCfgInstrucao.Location = New System.Drawing.Point(145, 10)
        Me.btnCfgInstrucao.Name = "btnCfgInstrucao"
        Me.btnCfgInstrucao.Size = New System.Drawing.Size(126, 23)
        Me.btnCfgInstrucao.TabIndex = 0
        Me.btnCfgInstrucao.Text = "Configurar Instrução "
        Me.btnCfgInstrucao.UseVisualStyleBackColor = True
        '
        'frmCadCfgSessao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 741)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlFim)
        Me.Controls.Add(Me.pnlDuracao)
        Me.Controls.Add(Me.pnlResumo)
        Me.Controls.Add(Me.pnlProgSimples)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlInfoGeral)
        Me.Name = "frmCadCfgSessao"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "...::: Cadastrar Nova Sessão Experimental :::..."
        Me.pnlInfoGeral.ResumeLayout(False)
        Me.pnlInfoGeral.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlProgSimples.ResumeLayout(False)
        Me.tabctrlProgramas.ResumeLayout(False)
        Me.tbpgProg1.ResumeLayout(False)
        Me.pnlCorSessaoProg1.ResumeLayout(False)
        Me.pnlCorSessaoProg1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.pnlCustoResp1.ResumeLayout(False)
        Me.pnlCustoResp1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRespConsumacao1.ResumeLayout(False)
        Me.pnlRespConsumacao1.PerformLayout()
        Me.pnlPonto1.ResumeLayout(False)
        Me.pnlPonto1.PerformLayout()
        Me.grpbValorPontos1.ResumeLayout(False)
        Me.grpbValorPontos1.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTabpgProg1.ResumeLayout(False)
        Me.pnlTabpgProg1.PerformLayout()
        Me.pnlELOIniTand1.ResumeLayout(False)
        Me.pnlELOIniTand1.PerformLayout()
        Me.pnlLimitedHold1.ResumeLayout(False)
        Me.pnlLimitedHold1.PerformLayout()
        Me.pnlDRH1.ResumeLayout(False)
        Me.pnlDRH1.PerformLayout()
        Me.pnlListaValoresVar1.ResumeLayout(False)
        Me.pnlFixo1.ResumeLayout(False)
        Me.pnlFixo1.PerformLayout()
        Me.tbpgProg2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.pnlCustoResp2.ResumeLayout(False)
        Me.pnlCustoResp2.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRespConsumacao2.ResumeLayout(False)
        Me.pnlRespConsumacao2.PerformLayout()
        Me.pnlPonto2.ResumeLayout(False)
        Me.pnlPonto2.PerformLayout()
        Me.grpbValorPontos2.ResumeLayout(False)
        Me.grpbValorPontos2.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTabpgProg2.ResumeLayout(False)
        Me.pnlTabpgProg2.PerformLayout()
        Me.pnlELOIniTand2.ResumeLayout(False)
        Me.pnlELOIniTand2.PerformLayout()
        Me.pnlLimitedHold2.ResumeLayout(False)
        Me.pnlLimitedHold2.PerformLayout()
        Me.pnlDRH2.ResumeLayout(False)
        Me.pnlDRH2.PerformLayout()
        Me.pnlListaValoresVar2.ResumeLayout(False)
        Me.pnlFixo2.ResumeLayout(False)
        Me.pnlFixo2.PerformLayout()
        Me.tbpgTreinamento.ResumeLayout(False)
        Me.pnlCfgTreinamento.ResumeLayout(False)
        Me.pnlTreino2.ResumeLayout(False)
        Me.pnlTreino2.PerformLayout()
        Me.pnlTreino1.ResumeLayout(False)
        Me.pnlTreino1.PerformLayout()
        Me.tbpgSequenciaComp.ResumeLayout(False)
        Me.pnlSeqComp.ResumeLayout(False)
        Me.pnlLista.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.pnlManualTroca.ResumeLayout(False)
        Me.pnlManualTroca.PerformLayout()
        Me.pnlSorteioTroca.ResumeLayout(False)
        Me.pnlSorteioTroca.PerformLayout()
        Me.pnlCriterioTroca.ResumeLayout(False)
        Me.pnlCriterioTroca.PerformLayout()
        Me.pnlResumo.ResumeLayout(False)
        Me.pnlResumo.PerformLayout()
        Me.pnlResumoSimples.ResumeLayout(False)
        Me.pnlResumoSimples.PerformLayout()
        Me.pnlPreviewSimples.ResumeLayout(False)
        Me.pnlPreviewSimples.PerformLayout()
        Me.pnlPreviewRCSimples.ResumeLayout(False)
        Me.pnlPreviewRCSimples.PerformLayout()
        Me.pnlResumoComp.ResumeLayout(False)
        Me.pnlResumoComp.PerformLayout()
        Me.pnlPreviewComp1.ResumeLayout(False)
        Me.pnlPreviewComp1.PerformLayout()
        Me.pnlPreviewRCComp1.ResumeLayout(False)
        Me.pnlPreviewRCComp1.PerformLayout()
        Me.pnlPreviewComp2.ResumeLayout(False)
        Me.pnlPreviewComp2.PerformLayout()
        Me.pnlPreviewRCComp2.ResumeLayout(False)
        Me.pnlPreviewRCComp2.PerformLayout()
        Me.pnlDuracao.ResumeLayout(False)
        Me.pnlDuracao.PerformLayout()
        Me.pnlDurReforco.ResumeLayout(False)
        Me.pnlDurReforco.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDurtempo.ResumeLayout(False)
        Me.pnlDurtempo.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFim.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlInfoGeral As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblInfoParticipante As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblInfoExperimentador As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnProgSimples As System.Windows.Forms.RadioButton
    Friend WithEvents pnlProgSimples As System.Windows.Forms.Panel
    Friend WithEvents tabctrlProgramas As System.Windows.Forms.TabControl
    Friend WithEvents tbpgProg1 As System.Windows.Forms.TabPage
    Friend WithEvents tbpgProg2 As System.Windows.Forms.TabPage
    Friend WithEvents pnlTabpgProg1 As System.Windows.Forms.Panel
    Friend WithEvents pnlListaValoresVar1 As System.Windows.Forms.Panel
    Friend WithEvents btnGeraListaVar1 As System.Windows.Forms.Button
    Friend WithEvents pnlFixo1 As System.Windows.Forms.Panel
    Friend WithEvents lblSegFixo1 As System.Windows.Forms.Label
    Friend WithEvents txtValorFixo1 As System.Windows.Forms.TextBox
    Friend WithEvents rbtnDRL1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnVR1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnVI1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnVT1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnFT1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnFI1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnFR1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnExtincao1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnCRF1 As System.Windows.Forms.RadioButton
    Friend WithEvents txtTitulo As System.Windows.Forms.TextBox
    Friend WithEvents lblInfoTitulo As System.Windows.Forms.Label
    Friend WithEvents pnlResumo As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents pnlCorSessaoProg1 As System.Windows.Forms.Panel
    Friend WithEvents chkbRespostaConsumacao1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnCorOperandumSessao1 As System.Windows.Forms.Button
    Friend WithEvents btnCorFundoSessao1 As System.Windows.Forms.Button
    Friend WithEvents pnlDRH1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDRHNresp1 As System.Windows.Forms.TextBox
    Friend WithEvents rbtnDRH1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDRHTempo1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pnlPonto1 As System.Windows.Forms.Panel
    Friend WithEvents btnFontePonto1 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnCorFundoPonto1 As System.Windows.Forms.Button
    Friend WithEvents chkbPainelPonto1 As System.Windows.Forms.CheckBox
    Friend WithEvents grpbValorPontos1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblInfotipoPontos1 As System.Windows.Forms.Label
    Friend WithEvents txtIncrementoPontos1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents rbtnMonetario1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnPontos1 As System.Windows.Forms.RadioButton
    Friend WithEvents pnlRespConsumacao1 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTempoLimiteRC1 As System.Windows.Forms.TextBox
    Friend WithEvents chkbTempoLimiteRespCons1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkbOperandum1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkbCrono1 As System.Windows.Forms.CheckBox
    Friend WithEvents pnlCustoResp1 As System.Windows.Forms.Panel
    Friend WithEvents txtCusto1 As System.Windows.Forms.TextBox
    Friend WithEvents pnlLimitedHold1 As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtLH1 As System.Windows.Forms.TextBox
    Friend WithEvents chkbLH1 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtInstrucao1 As System.Windows.Forms.TextBox
    Friend WithEvents btnFonteInstrucao1 As System.Windows.Forms.Button
    Friend WithEvents btnCorFundoInstrucao1 As System.Windows.Forms.Button
    Friend WithEvents pnlDuracao As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents rbtnProgComp As System.Windows.Forms.RadioButton
    Friend WithEvents chkbTandem1 As System.Windows.Forms.CheckBox
    Friend WithEvents pnlELOIniTand1 As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btnGerarListaTandemIni1 As System.Windows.Forms.Button
    Friend WithEvents cbProgEloIniTandem1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtValorProgFixoELOIniTand1 As System.Windows.Forms.TextBox
    Friend WithEvents chkbTempoDur As System.Windows.Forms.CheckBox
    Friend WithEvents lblOUdur As System.Windows.Forms.Label
    Friend WithEvents chkbDurReforco As System.Windows.Forms.CheckBox
    Friend WithEvents pnlDurtempo As System.Windows.Forms.Panel
    Friend WithEvents lblmin As System.Windows.Forms.Label
    Friend WithEvents txtDurTempo As System.Windows.Forms.TextBox
    Friend WithEvents pnlDurReforco As System.Windows.Forms.Panel
    Friend WithEvents txtDurReforco As System.Windows.Forms.TextBox
    Friend WithEvents chkbCusto1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkbInstrucao1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkbImagemRC1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnListaImagens1 As System.Windows.Forms.Button
    Friend WithEvents lblResTipoProg As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblResDuracaoTempo As System.Windows.Forms.Label
    Friend WithEvents lblinforesduracao As System.Windows.Forms.Label
    Friend WithEvents lblResTitulo As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents pnlFim As System.Windows.Forms.Panel
    Friend WithEvents btnCadSessao As System.Windows.Forms.Button
    Friend WithEvents pnlTabpgProg2 As System.Windows.Forms.Panel
    Friend WithEvents chkbTandem2 As System.Windows.Forms.CheckBox
    Friend WithEvents pnlELOIniTand2 As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btnGerarListaTandemIni2 As System.Windows.Forms.Button
    Friend WithEvents cbProgEloIniTandem2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtValorProgFixoELOIniTand2 As System.Windows.Forms.TextBox
    Friend WithEvents pnlLimitedHold2 As System.Windows.Forms.Panel

    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtLH2 As System.Windows.Forms.TextBox
    Friend WithEvents chkbLH2 As System.Windows.Forms.CheckBox
    Friend WithEvents pnlDRH2 As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtDRHTempo2 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtDRHNresp2 As System.Windows.Forms.TextBox
    Friend WithEvents rbtnDRH2 As System.Windows.Forms.RadioButton
    Friend WithEvents pnlListaValoresVar2 As System.Windows.Forms.Panel
    Friend WithEvents btnGeraListaVar2 As System.Windows.Forms.Button
    Friend WithEvents pnlFixo2 As System.Windows.Forms.Panel
    Friend WithEvents lblSegFixo2 As System.Windows.Forms.Label
    Friend WithEvents txtValorFixo2 As System.Windows.Forms.TextBox
    Friend WithEvents rbtnDRL2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnVR2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnVI2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnVT2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnFT2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnFI2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnFR2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnExtincao2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnCRF2 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents chkbInstrucao2 As System.Windows.Forms.CheckBox
    Friend WithEvents txtInstrucao2 As System.Windows.Forms.TextBox
    Friend WithEvents btnFonteInstrucao2 As System.Windows.Forms.Button
    Friend WithEvents btnCorFundoInstrucao2 As System.Windows.Forms.Button
    Friend WithEvents pnlCustoResp2 As System.Windows.Forms.Panel
    Friend WithEvents chkbCusto2 As System.Windows.Forms.CheckBox
    Friend WithEvents txtCusto2 As System.Windows.Forms.TextBox
    Friend WithEvents pnlRespConsumacao2 As System.Windows.Forms.Panel
    Friend WithEvents btnListaImagens2 As System.Windows.Forms.Button
    Friend WithEvents chkbImagemRC2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtTempoLimiteRC2 As System.Windows.Forms.TextBox
    Friend WithEvents chkbTempoLimiteRespCons2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkbOperandum2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkbCrono2 As System.Windows.Forms.CheckBox
    Friend WithEvents pnlPonto2 As System.Windows.Forms.Panel
    Friend WithEvents grpbValorPontos2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblInfotipoPontos2 As System.Windows.Forms.Label
    Friend WithEvents txtIncrementoPontos2 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents rbtnMonetario2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnPontos2 As System.Windows.Forms.RadioButton
    Friend WithEvents btnFontePonto2 As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnCorFundoPonto2 As System.Windows.Forms.Button
    Friend WithEvents chkbPainelPonto2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkbRespostaConsumacao2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnCorOperandumSessao2 As System.Windows.Forms.Button
    Friend WithEvents btnCorFundoSessao2 As System.Windows.Forms.Button
    Friend WithEvents tbpgTreinamento As System.Windows.Forms.TabPage
    Friend WithEvents pnlCfgTreinamento As System.Windows.Forms.Panel
    Friend WithEvents tbpgSequenciaComp As System.Windows.Forms.TabPage
    Friend WithEvents pnlSeqComp As System.Windows.Forms.Panel
    Friend WithEvents pnlResumoComp As System.Windows.Forms.Panel
    Friend WithEvents pnlPreviewComp2 As System.Windows.Forms.Panel
    Friend WithEvents lblPreviewInstrucaoComp2 As System.Windows.Forms.Label
    Friend WithEvents pnlPreviewRCComp2 As System.Windows.Forms.Panel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents lblPreviewPontosComp2 As System.Windows.Forms.Label
    Friend WithEvents btnPreviewOpComp2 As System.Windows.Forms.Button
    Friend WithEvents pnlPreviewComp1 As System.Windows.Forms.Panel
    Friend WithEvents lblPreviewInstrucaoComp1 As System.Windows.Forms.Label
    Friend WithEvents pnlPreviewRCComp1 As System.Windows.Forms.Panel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblPreviewPontosComp1 As System.Windows.Forms.Label
    Friend WithEvents btnPreviewOpComp1 As System.Windows.Forms.Button
    Friend WithEvents lblResProgComp1 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents pnlManualTroca As System.Windows.Forms.Panel
    Friend WithEvents btnAddComp2 As System.Windows.Forms.Button
    Friend WithEvents btnAddComp1 As System.Windows.Forms.Button
    Friend WithEvents lblDecComp2 As System.Windows.Forms.Label
    Friend WithEvents lblDecComp1 As System.Windows.Forms.Label
    Friend WithEvents chkbManualTroca As System.Windows.Forms.CheckBox
    Friend WithEvents pnlSorteioTroca As System.Windows.Forms.Panel
    Friend WithEvents btnSorteioOrdem As System.Windows.Forms.Button
    Friend WithEvents lblNumTrocaAutoComp1 As System.Windows.Forms.Label
    Friend WithEvents lblInfoNumtroca As System.Windows.Forms.Label
    Friend WithEvents btnAlternacaoSimples As System.Windows.Forms.Button
    Friend WithEvents pnlCriterioTroca As System.Windows.Forms.Panel
    Friend WithEvents txtCriterioTrocaReforco As System.Windows.Forms.TextBox
    Friend WithEvents lblInfoTempoTroca As System.Windows.Forms.Label
    Friend WithEvents txtCriterioTrocaTempo As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents pnlLista As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents lblInfoSegTO As System.Windows.Forms.Label
    Friend WithEvents txtTO As System.Windows.Forms.TextBox
    Friend WithEvents chkbTO As System.Windows.Forms.CheckBox
    Friend WithEvents chkbCarryover As System.Windows.Forms.CheckBox
    Friend WithEvents lstOrdemComponentes As System.Windows.Forms.ListBox
    Friend WithEvents btnDesceValor As System.Windows.Forms.Button
    Friend WithEvents btnSobeValor As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents lblResDuracaoReforco As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkbTreino As System.Windows.Forms.CheckBox
    Friend WithEvents lblNumTrocaAutoComp2 As System.Windows.Forms.Label
    Friend WithEvents lblComp2 As System.Windows.Forms.Label
    Friend WithEvents lblComp1 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lblResProgComp2 As System.Windows.Forms.Label
End Class
