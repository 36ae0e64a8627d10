<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.pnlLogin = New System.Windows.Forms.Panel()
        Me.lblInfoRecuperaSenha = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.pctLogin = New System.Windows.Forms.PictureBox()
        Me.pctLogout = New System.Windows.Forms.PictureBox()
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.lblInfoUserNome = New System.Windows.Forms.Label()
        Me.lblInfoLogin = New System.Windows.Forms.Label()
        Me.pnlLogado = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnAlteraSenha = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnBackUp = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.pnlAdm = New System.Windows.Forms.Panel()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnInfoUser = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnDelProjeto = New System.Windows.Forms.Button()
        Me.BtnCadUser = New System.Windows.Forms.Button()
        Me.btnCadProjeto = New System.Windows.Forms.Button()
        Me.pnlProjetos = New System.Windows.Forms.Panel()
        Me.pnlExcluirSessao = New System.Windows.Forms.Panel()
        Me.btnExcluirSessao = New System.Windows.Forms.Button()
        Me.pnlInfoTreeViewParticipante = New System.Windows.Forms.Panel()
        Me.btnAlterarPart = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lstHistoricoCad = New System.Windows.Forms.ListBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lstHistorico = New System.Windows.Forms.ListBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblCellular = New System.Windows.Forms.Label()
        Me.lblTelefone = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblGenero = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblNomePart = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlInfoTreeViewGrupo = New System.Windows.Forms.Panel()
        Me.btnEditGrupo = New System.Windows.Forms.Button()
        Me.btnAddPart = New System.Windows.Forms.Button()
        Me.lblDescricaoGrupo = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblNickGrupo = New System.Windows.Forms.Label()
        Me.LblInfoNickGrupo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlResumoSessao = New System.Windows.Forms.Panel()
        Me.txtResumo = New System.Windows.Forms.TextBox()
        Me.lblInfoResumoCfgSessao = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.pnlInfoTreeViewProjeto = New System.Windows.Forms.Panel()
        Me.btnEditProj = New System.Windows.Forms.Button()
        Me.btnAddGrupo = New System.Windows.Forms.Button()
        Me.lblDataCadProj = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblAgFinProj = New System.Windows.Forms.Label()
        Me.lblDescProj = New System.Windows.Forms.Label()
        Me.lblInfoDescProj = New System.Windows.Forms.Label()
        Me.lblInfoAgFin = New System.Windows.Forms.Label()
        Me.lblTituloProj = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblInfotTituloProj = New System.Windows.Forms.Label()
        Me.pnlParticipante = New System.Windows.Forms.Panel()
        Me.btnResumo = New System.Windows.Forms.Button()
        Me.btnIniciarSessao = New System.Windows.Forms.Button()
        Me.btnRepetirCfgSessao = New System.Windows.Forms.Button()
        Me.btnCfgNewSessao = New System.Windows.Forms.Button()
        Me.treeProjetos = New System.Windows.Forms.TreeView()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlBackUpSemLogin = New System.Windows.Forms.Panel()
        Me.btnAtualizaBeforeLogin = New System.Windows.Forms.Button()
        Me.btnBackUpBeforeLogin = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.pnlLogin.SuspendLayout()
        CType(Me.pctLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctLogout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLogado.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlAdm.SuspendLayout()
        Me.pnlProjetos.SuspendLayout()
        Me.pnlExcluirSessao.SuspendLayout()
        Me.pnlInfoTreeViewParticipante.SuspendLayout()
        Me.pnlInfoTreeViewGrupo.SuspendLayout()
        Me.pnlResumoSessao.SuspendLayout()
        Me.pnlInfoTreeViewProjeto.SuspendLayout()
        Me.pnlParticipante.SuspendLayout()
        Me.pnlBackUpSemLogin.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlLogin
        '
        Me.pnlLogin.Controls.Add(Me.Button2)
        Me.pnlLogin.Controls.Add(Me.lblInfoRecuperaSenha)
        Me.pnlLogin.Controls.Add(Me.btnClose)
        Me.pnlLogin.Controls.Add(Me.pctLogin)
        Me.pnlLogin.Controls.Add(Me.pctLogout)
        Me.pnlLogin.Controls.Add(Me.btnLogin)
        Me.pnlLogin.Controls.Add(Me.lblInfoUserNome)
        Me.pnlLogin.Controls.Add(Me.lblInfoLogin)
        Me.pnlLogin.Location = New System.Drawing.Point(70, 12)
        Me.pnlLogin.Name = "pnlLogin"
        Me.pnlLogin.Size = New System.Drawing.Size(523, 95)
        Me.pnlLogin.TabIndex = 0
        '
        'lblInfoRecuperaSenha
        '
        Me.lblInfoRecuperaSenha.AutoSize = True
        Me.lblInfoRecuperaSenha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblInfoRecuperaSenha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoRecuperaSenha.ForeColor = System.Drawing.Color.Blue
        Me.lblInfoRecuperaSenha.Location = New System.Drawing.Point(73, 75)
        Me.lblInfoRecuperaSenha.Name = "lblInfoRecuperaSenha"
        Me.lblInfoRecuperaSenha.Size = New System.Drawing.Size(113, 13)
        Me.lblInfoRecuperaSenha.TabIndex = 6
        Me.lblInfoRecuperaSenha.Text = "Esqueceu sua senha?"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(337, 70)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Fechar"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'pctLogin
        '
        Me.pctLogin.Image = My.Resources.Resources.login
        Me.pctLogin.Location = New System.Drawing.Point(9, 17)
        Me.pctLogin.Name = "pctLogin"
        Me.pctLogin.Size = New System.Drawing.Size(50, 50)
        Me.pctLogin.TabIndex = 4
        Me.pctLogin.TabStop = False
        Me.pctLogin.Visible = False
        '
        'pctLogout
        '
        Me.pctLogout.Image = My.Resources.Resources.logout
        Me.pctLogout.Location = New System.Drawing.Point(9, 17)
        Me.pctLogout.Name = "pctLogout"
        Me.pctLogout.Size = New System.Drawing.Size(50, 50)
        Me.pctLogout.TabIndex = 3
        Me.pctLogout.TabStop = False
        '
        'btnLogin
        '
        Me.btnLogin.Location = New System.Drawing.Point(218, 70)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(75, 23)
        Me.btnLogin.TabIndex = 2
        Me.btnLogin.Text = "Login"
        Me.btnLogin.UseVisualStyleBackColor = True
        '
        'lblInfoUserNome
        '
        Me.lblInfoUserNome.AutoSize = True
        Me.lblInfoUserNome.Location = New System.Drawing.Point(73, 46)
        Me.lblInfoUserNome.Name = "lblInfoUserNome"
        Me.lblInfoUserNome.Size = New System.Drawing.Size(38, 13)
        Me.lblInfoUserNome.TabIndex = 1
        Me.lblInfoUserNome.Text = "Nome:"
        '
        'lblInfoLogin
        '
        Me.lblInfoLogin.AutoSize = True
        Me.lblInfoLogin.Location = New System.Drawing.Point(73, 17)
        Me.lblInfoLogin.Name = "lblInfoLogin"
        Me.lblInfoLogin.Size = New System.Drawing.Size(69, 13)
        Me.lblInfoLogin.TabIndex = 0
        Me.lblInfoLogin.Text = "Faça o Login"
        '
        'pnlLogado
        '
        Me.pnlLogado.Controls.Add(Me.Panel1)
        Me.pnlLogado.Controls.Add(Me.pnlAdm)
        Me.pnlLogado.Controls.Add(Me.pnlProjetos)
        Me.pnlLogado.Location = New System.Drawing.Point(70, 114)
        Me.pnlLogado.Name = "pnlLogado"
        Me.pnlLogado.Size = New System.Drawing.Size(1112, 505)
        Me.pnlLogado.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnAlteraSenha)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.btnBackUp)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Location = New System.Drawing.Point(5, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(158, 183)
        Me.Panel1.TabIndex = 3
        '
        'btnAlteraSenha
        '
        Me.btnAlteraSenha.Image = My.Resources.Resources.mudar_senhaBtn
        Me.btnAlteraSenha.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAlteraSenha.Location = New System.Drawing.Point(15, 134)
        Me.btnAlteraSenha.Name = "btnAlteraSenha"
        Me.btnAlteraSenha.Size = New System.Drawing.Size(124, 43)
        Me.btnAlteraSenha.TabIndex = 8
        Me.btnAlteraSenha.Text = "Alterar Senha"
        Me.btnAlteraSenha.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAlteraSenha.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(15, 83)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(125, 38)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Atualizar Dados"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnBackUp
        '
        Me.btnBackUp.Location = New System.Drawing.Point(14, 33)
        Me.btnBackUp.Name = "btnBackUp"
        Me.btnBackUp.Size = New System.Drawing.Size(126, 38)
        Me.btnBackUp.TabIndex = 6
        Me.btnBackUp.Text = "BackUp"
        Me.btnBackUp.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(11, 7)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(129, 23)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Banco de dados"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlAdm
        '
        Me.pnlAdm.Controls.Add(Me.btnExcluir)
        Me.pnlAdm.Controls.Add(Me.btnInfoUser)
        Me.pnlAdm.Controls.Add(Me.Label14)
        Me.pnlAdm.Controls.Add(Me.btnDelProjeto)
        Me.pnlAdm.Controls.Add(Me.BtnCadUser)
        Me.pnlAdm.Controls.Add(Me.btnCadProjeto)
        Me.pnlAdm.Location = New System.Drawing.Point(5, 191)
        Me.pnlAdm.Name = "pnlAdm"
        Me.pnlAdm.Size = New System.Drawing.Size(159, 292)
        Me.pnlAdm.TabIndex = 1
        '
        'btnExcluir
        '
        Me.btnExcluir.Enabled = False
        Me.btnExcluir.Location = New System.Drawing.Point(13, 230)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(124, 38)
        Me.btnExcluir.TabIndex = 6
        Me.btnExcluir.Text = "Excluir"
        Me.btnExcluir.UseVisualStyleBackColor = True
        '
        'btnInfoUser
        '
        Me.btnInfoUser.Image = My.Resources.Resources.part_find32x32
        Me.btnInfoUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInfoUser.Location = New System.Drawing.Point(13, 180)
        Me.btnInfoUser.Name = "btnInfoUser"
        Me.btnInfoUser.Size = New System.Drawing.Size(126, 38)
        Me.btnInfoUser.TabIndex = 5
        Me.btnInfoUser.Text = "Info Usuário"
        Me.btnInfoUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInfoUser.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(10, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(129, 23)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Administrador"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDelProjeto
        '
        Me.btnDelProjeto.Image = CType(resources.GetObject("btnDelProjeto.Image"), System.Drawing.Image)
        Me.btnDelProjeto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelProjeto.Location = New System.Drawing.Point(13, 86)
        Me.btnDelProjeto.Name = "btnDelProjeto"
        Me.btnDelProjeto.Size = New System.Drawing.Size(126, 38)
        Me.btnDelProjeto.TabIndex = 2
        Me.btnDelProjeto.Text = "Excluir Projeto"
        Me.btnDelProjeto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelProjeto.UseVisualStyleBackColor = True
        '
        'BtnCadUser
        '
        Me.BtnCadUser.Image = CType(resources.GetObject("BtnCadUser.Image"), System.Drawing.Image)
        Me.BtnCadUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCadUser.Location = New System.Drawing.Point(13, 133)
        Me.BtnCadUser.Name = "BtnCadUser"
        Me.BtnCadUser.Size = New System.Drawing.Size(126, 38)
        Me.BtnCadUser.TabIndex = 1
        Me.BtnCadUser.Text = "Cadastrar Usuário"
        Me.BtnCadUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCadUser.UseVisualStyleBackColor = True
        '
        'btnCadProjeto
        '
        Me.btnCadProjeto.Image = CType(resources.GetObject("btnCadProjeto.Image"), System.Drawing.Image)
        Me.btnCadProjeto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCadProjeto.Location = New System.Drawing.Point(13, 39)
        Me.btnCadProjeto.Name = "btnCadProjeto"
        Me.btnCadProjeto.Size = New System.Drawing.Size(126, 38)
        Me.btnCadProjeto.TabIndex = 0
        Me.btnCadProjeto.Text = "Cadastrar Projeto"
        Me.btnCadProjeto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCadProjeto.UseVisualStyleBackColor = True
        '
        'pnlProjetos
        '
        Me.pnlProjetos.Controls.Add(Me.pnlExcluirSessao)
        Me.pnlProjetos.Controls.Add(Me.pnlInfoTreeViewParticipante)
        Me.pnlProjetos.Controls.Add(Me.pnlInfoTreeViewGrupo)
        Me.pnlProjetos.Controls.Add(Me.pnlResumoSessao)
        Me.pnlProjetos.Controls.Add(Me.Label15)
        Me.pnlProjetos.Controls.Add(Me.pnlInfoTreeViewProjeto)
        Me.pnlProjetos.Controls.Add(Me.pnlParticipante)
        Me.pnlProjetos.Controls.Add(Me.treeProjetos)
        Me.pnlProjetos.Location = New System.Drawing.Point(168, 3)
        Me.pnlProjetos.Name = "pnlProjetos"
        Me.pnlProjetos.Size = New System.Drawing.Size(929, 487)
        Me.pnlProjetos.TabIndex = 2
        '
        'pnlExcluirSessao
        '
        Me.pnlExcluirSessao.Controls.Add(Me.btnExcluirSessao)
        Me.pnlExcluirSessao.Location = New System.Drawing.Point(560, 427)
        Me.pnlExcluirSessao.Name = "pnlExcluirSessao"
        Me.pnlExcluirSessao.Size = New System.Drawing.Size(118, 32)
        Me.pnlExcluirSessao.TabIndex = 14
        Me.pnlExcluirSessao.Visible = False
        '
        'btnExcluirSessao
        '
        Me.btnExcluirSessao.Location = New System.Drawing.Point(3, 3)
        Me.btnExcluirSessao.Name = "btnExcluirSessao"
        Me.btnExcluirSessao.Size = New System.Drawing.Size(102, 23)
        Me.btnExcluirSessao.TabIndex = 0
        Me.btnExcluirSessao.Text = "Excluir Sessão"
        Me.btnExcluirSessao.UseVisualStyleBackColor = True
        '
        'pnlInfoTreeViewParticipante
        '
        Me.pnlInfoTreeViewParticipante.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInfoTreeViewParticipante.Controls.Add(Me.btnAlterarPart)
        Me.pnlInfoTreeViewParticipante.Controls.Add(Me.Label9)
        Me.pnlInfoTreeViewParticipante.Controls.Add(Me.lstHistoricoCad)
        Me.pnlInfoTreeViewParticipante.Controls.Add(Me.Label13)
        Me.pnlInfoTreeViewParticipante.Controls.Add(Me.Label8)
        Me.pnlInfoTreeViewParticipante.Controls.Add(Me.lstHistorico)
        Me.pnlInfoTreeViewParticipante.Controls.Add(Me.Label7)
        Me.pnlInfoTreeViewParticipante.Controls.Add(Me.lblCellular)
        Me.pnlInfoTreeViewParticipante.Controls.Add(Me.lblTelefone)
        Me.pnlInfoTreeViewParticipante.Controls.Add(Me.Label12)
        Me.pnlInfoTreeViewParticipante.Controls.Add(Me.Label11)
        Me.pnlInfoTreeViewParticipante.Controls.Add(Me.lblGenero)
        Me.pnlInfoTreeViewParticipante.Controls.Add(Me.Label5)
        Me.pnlInfoTreeViewParticipante.Controls.Add(Me.lblNomePart)
        Me.pnlInfoTreeViewParticipante.Controls.Add(Me.Label4)
        Me.pnlInfoTreeViewParticipante.Controls.Add(Me.Label3)
        Me.pnlInfoTreeViewParticipante.Location = New System.Drawing.Point(252, 34)
        Me.pnlInfoTreeViewParticipante.Name = "pnlInfoTreeViewParticipante"
        Me.pnlInfoTreeViewParticipante.Size = New System.Drawing.Size(299, 354)
        Me.pnlInfoTreeViewParticipante.TabIndex = 11
        Me.pnlInfoTreeViewParticipante.Visible = False
        '
        'btnAlterarPart
        '
        Me.btnAlterarPart.Location = New System.Drawing.Point(143, 3)
        Me.btnAlterarPart.Name = "btnAlterarPart"
        Me.btnAlterarPart.Size = New System.Drawing.Size(119, 23)
        Me.btnAlterarPart.TabIndex = 21
        Me.btnAlterarPart.Text = "Alterar Dados"
        Me.btnAlterarPart.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 248)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(159, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Data   -   Título da Sessão"
        '
        'lstHistoricoCad
        '
        Me.lstHistoricoCad.FormattingEnabled = True
        Me.lstHistoricoCad.Location = New System.Drawing.Point(10, 266)
        Me.lstHistoricoCad.Name = "lstHistoricoCad"
        Me.lstHistoricoCad.Size = New System.Drawing.Size(276, 82)
        Me.lstHistoricoCad.TabIndex = 19
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(11, 232)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(204, 13)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Histórico de Sessões Cadastradas:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(13, 125)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(159, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Data   -   Título da Sessão"
        '
        'lstHistorico
        '
        Me.lstHistorico.FormattingEnabled = True
        Me.lstHistorico.Location = New System.Drawing.Point(10, 143)
        Me.lstHistorico.Name = "lstHistorico"
        Me.lstHistorico.Size = New System.Drawing.Size(276, 82)
        Me.lstHistorico.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(196, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Histórico de Sessões Realizadas:"
        '
        'lblCellular
        '
        Me.lblCellular.AutoSize = True
        Me.lblCellular.Location = New System.Drawing.Point(75, 89)
        Me.lblCellular.Name = "lblCellular"
        Me.lblCellular.Size = New System.Drawing.Size(45, 13)
        Me.lblCellular.TabIndex = 14
        Me.lblCellular.Text = "Label13"
        '
        'lblTelefone
        '
        Me.lblTelefone.AutoSize = True
        Me.lblTelefone.Location = New System.Drawing.Point(75, 67)
        Me.lblTelefone.Name = "lblTelefone"
        Me.lblTelefone.Size = New System.Drawing.Size(45, 13)
        Me.lblTelefone.TabIndex = 13
        Me.lblTelefone.Text = "Label13"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(22, 88)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 13)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Celular:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(11, 67)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 13)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Telefone:"
        '
        'lblGenero
        '
        Me.lblGenero.AutoSize = True
        Me.lblGenero.Location = New System.Drawing.Point(190, 31)
        Me.lblGenero.Name = "lblGenero"
        Me.lblGenero.Size = New System.Drawing.Size(45, 13)
        Me.lblGenero.TabIndex = 10
        Me.lblGenero.Text = "Label11"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(140, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Gênero:"
        '
        'lblNomePart
        '
        Me.lblNomePart.AutoSize = True
        Me.lblNomePart.Location = New System.Drawing.Point(11, 49)
        Me.lblNomePart.Name = "lblNomePart"
        Me.lblNomePart.Size = New System.Drawing.Size(39, 13)
        Me.lblNomePart.TabIndex = 8
        Me.lblNomePart.Text = "Label5"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Nome:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "PARTICIPANTE"
        '
        'pnlInfoTreeViewGrupo
        '
        Me.pnlInfoTreeViewGrupo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInfoTreeViewGrupo.Controls.Add(Me.btnEditGrupo)
        Me.pnlInfoTreeViewGrupo.Controls.Add(Me.btnAddPart)
        Me.pnlInfoTreeViewGrupo.Controls.Add(Me.lblDescricaoGrupo)
        Me.pnlInfoTreeViewGrupo.Controls.Add(Me.Label6)
        Me.pnlInfoTreeViewGrupo.Controls.Add(Me.lblNickGrupo)
        Me.pnlInfoTreeViewGrupo.Controls.Add(Me.LblInfoNickGrupo)
        Me.pnlInfoTreeViewGrupo.Controls.Add(Me.Label1)
        Me.pnlInfoTreeViewGrupo.Location = New System.Drawing.Point(251, 57)
        Me.pnlInfoTreeViewGrupo.Name = "pnlInfoTreeViewGrupo"
        Me.pnlInfoTreeViewGrupo.Size = New System.Drawing.Size(303, 262)
        Me.pnlInfoTreeViewGrupo.TabIndex = 8
        Me.pnlInfoTreeViewGrupo.Visible = False
        '
        'btnEditGrupo
        '
        Me.btnEditGrupo.Location = New System.Drawing.Point(3, 215)
        Me.btnEditGrupo.Name = "btnEditGrupo"
        Me.btnEditGrupo.Size = New System.Drawing.Size(129, 31)
        Me.btnEditGrupo.TabIndex = 13
        Me.btnEditGrupo.Text = "Alterar Dados do Grupo"
        Me.btnEditGrupo.UseVisualStyleBackColor = True
        '
        'btnAddPart
        '
        Me.btnAddPart.Image = My.Resources.Resources.addPart21x21
        Me.btnAddPart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddPart.Location = New System.Drawing.Point(138, 215)
        Me.btnAddPart.Name = "btnAddPart"
        Me.btnAddPart.Size = New System.Drawing.Size(160, 31)
        Me.btnAddPart.TabIndex = 12
        Me.btnAddPart.Text = "Adicionar Participante"
        Me.btnAddPart.UseVisualStyleBackColor = True
        '
        'lblDescricaoGrupo
        '
        Me.lblDescricaoGrupo.Location = New System.Drawing.Point(18, 78)
        Me.lblDescricaoGrupo.Name = "lblDescricaoGrupo"
        Me.lblDescricaoGrupo.Size = New System.Drawing.Size(245, 69)
        Me.lblDescricaoGrupo.TabIndex = 11
        Me.lblDescricaoGrupo.Text = "lbldescricao"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Descrição:"
        '
        'lblNickGrupo
        '
        Me.lblNickGrupo.AutoSize = True
        Me.lblNickGrupo.Location = New System.Drawing.Point(64, 33)
        Me.lblNickGrupo.Name = "lblNickGrupo"
        Me.lblNickGrupo.Size = New System.Drawing.Size(39, 13)
        Me.lblNickGrupo.TabIndex = 7
        Me.lblNickGrupo.Text = "Label3"
        '
        'LblInfoNickGrupo
        '
        Me.LblInfoNickGrupo.AutoSize = True
        Me.LblInfoNickGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfoNickGrupo.Location = New System.Drawing.Point(13, 33)
        Me.LblInfoNickGrupo.Name = "LblInfoNickGrupo"
        Me.LblInfoNickGrupo.Size = New System.Drawing.Size(45, 13)
        Me.LblInfoNickGrupo.TabIndex = 6
        Me.LblInfoNickGrupo.Text = "Título:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "GRUPO"
        '
        'pnlResumoSessao
        '
        Me.pnlResumoSessao.Controls.Add(Me.txtResumo)
        Me.pnlResumoSessao.Controls.Add(Me.lblInfoResumoCfgSessao)
        Me.pnlResumoSessao.Location = New System.Drawing.Point(570, 34)
        Me.pnlResumoSessao.Name = "pnlResumoSessao"
        Me.pnlResumoSessao.Size = New System.Drawing.Size(356, 354)
        Me.pnlResumoSessao.TabIndex = 13
        Me.pnlResumoSessao.Visible = False
        '
        'txtResumo
        '
        Me.txtResumo.Location = New System.Drawing.Point(3, 39)
        Me.txtResumo.Multiline = True
        Me.txtResumo.Name = "txtResumo"
        Me.txtResumo.Size = New System.Drawing.Size(350, 299)
        Me.txtResumo.TabIndex = 1
        '
        'lblInfoResumoCfgSessao
        '
        Me.lblInfoResumoCfgSessao.AutoSize = True
        Me.lblInfoResumoCfgSessao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoResumoCfgSessao.Location = New System.Drawing.Point(70, 12)
        Me.lblInfoResumoCfgSessao.Name = "lblInfoResumoCfgSessao"
        Me.lblInfoResumoCfgSessao.Size = New System.Drawing.Size(212, 13)
        Me.lblInfoResumoCfgSessao.TabIndex = 0
        Me.lblInfoResumoCfgSessao.Text = "Resumo da Configuração da Sessão"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(112, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Janela de Projetos"
        '
        'pnlInfoTreeViewProjeto
        '
        Me.pnlInfoTreeViewProjeto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInfoTreeViewProjeto.Controls.Add(Me.btnEditProj)
        Me.pnlInfoTreeViewProjeto.Controls.Add(Me.btnAddGrupo)
        Me.pnlInfoTreeViewProjeto.Controls.Add(Me.lblDataCadProj)
        Me.pnlInfoTreeViewProjeto.Controls.Add(Me.Label2)
        Me.pnlInfoTreeViewProjeto.Controls.Add(Me.lblAgFinProj)
        Me.pnlInfoTreeViewProjeto.Controls.Add(Me.lblDescProj)
        Me.pnlInfoTreeViewProjeto.Controls.Add(Me.lblInfoDescProj)
        Me.pnlInfoTreeViewProjeto.Controls.Add(Me.lblInfoAgFin)
        Me.pnlInfoTreeViewProjeto.Controls.Add(Me.lblTituloProj)
        Me.pnlInfoTreeViewProjeto.Controls.Add(Me.Label10)
        Me.pnlInfoTreeViewProjeto.Controls.Add(Me.lblInfotTituloProj)
        Me.pnlInfoTreeViewProjeto.Location = New System.Drawing.Point(253, 45)
        Me.pnlInfoTreeViewProjeto.Name = "pnlInfoTreeViewProjeto"
        Me.pnlInfoTreeViewProjeto.Size = New System.Drawing.Size(300, 262)
        Me.pnlInfoTreeViewProjeto.TabIndex = 10
        Me.pnlInfoTreeViewProjeto.Visible = False
        '
        'btnEditProj
        '
        Me.btnEditProj.Location = New System.Drawing.Point(5, 216)
        Me.btnEditProj.Name = "btnEditProj"
        Me.btnEditProj.Size = New System.Drawing.Size(131, 29)
        Me.btnEditProj.TabIndex = 13
        Me.btnEditProj.Text = "Editar Projeto"
        Me.btnEditProj.UseVisualStyleBackColor = True
        '
        'btnAddGrupo
        '
        Me.btnAddGrupo.Image = My.Resources.Resources.add_grupo21x21
        Me.btnAddGrupo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddGrupo.Location = New System.Drawing.Point(142, 214)
        Me.btnAddGrupo.Name = "btnAddGrupo"
        Me.btnAddGrupo.Size = New System.Drawing.Size(143, 31)
        Me.btnAddGrupo.TabIndex = 12
        Me.btnAddGrupo.Text = "Adicionar Grupo"
        Me.btnAddGrupo.UseVisualStyleBackColor = True
        '
        'lblDataCadProj
        '
        Me.lblDataCadProj.AutoSize = True
        Me.lblDataCadProj.Location = New System.Drawing.Point(205, 31)
        Me.lblDataCadProj.Name = "lblDataCadProj"
        Me.lblDataCadProj.Size = New System.Drawing.Size(65, 13)
        Me.lblDataCadProj.TabIndex = 11
        Me.lblDataCadProj.Text = "00/00/0000"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(107, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Data Cadastro:"
        '
        'lblAgFinProj
        '
        Me.lblAgFinProj.AutoSize = True
        Me.lblAgFinProj.Location = New System.Drawing.Point(19, 92)
        Me.lblAgFinProj.Name = "lblAgFinProj"
        Me.lblAgFinProj.Size = New System.Drawing.Size(40, 13)
        Me.lblAgFinProj.TabIndex = 7
        Me.lblAgFinProj.Text = "lblagfin"
        '
        'lblDescProj
        '
        Me.lblDescProj.Location = New System.Drawing.Point(19, 130)
        Me.lblDescProj.Name = "lblDescProj"
        Me.lblDescProj.Size = New System.Drawing.Size(245, 79)
        Me.lblDescProj.TabIndex = 9
        Me.lblDescProj.Text = "lbldescricao"
        '
        'lblInfoDescProj
        '
        Me.lblInfoDescProj.AutoSize = True
        Me.lblInfoDescProj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoDescProj.Location = New System.Drawing.Point(14, 113)
        Me.lblInfoDescProj.Name = "lblInfoDescProj"
        Me.lblInfoDescProj.Size = New System.Drawing.Size(68, 13)
        Me.lblInfoDescProj.TabIndex = 8
        Me.lblInfoDescProj.Text = "Descrição:"
        '
        'lblInfoAgFin
        '
        Me.lblInfoAgFin.AutoSize = True
        Me.lblInfoAgFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoAgFin.Location = New System.Drawing.Point(14, 72)
        Me.lblInfoAgFin.Name = "lblInfoAgFin"
        Me.lblInfoAgFin.Size = New System.Drawing.Size(161, 13)
        Me.lblInfoAgFin.TabIndex = 6
        Me.lblInfoAgFin.Text = "Agencia de Financiamento:"
        '
        'lblTituloProj
        '
        Me.lblTituloProj.AutoSize = True
        Me.lblTituloProj.Location = New System.Drawing.Point(19, 49)
        Me.lblTituloProj.Name = "lblTituloProj"
        Me.lblTituloProj.Size = New System.Drawing.Size(61, 13)
        Me.lblTituloProj.TabIndex = 5
        Me.lblTituloProj.Text = "lblTituloProj"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "PROJETO"
        '
        'lblInfotTituloProj
        '
        Me.lblInfotTituloProj.AutoSize = True
        Me.lblInfotTituloProj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfotTituloProj.Location = New System.Drawing.Point(14, 31)
        Me.lblInfotTituloProj.Name = "lblInfotTituloProj"
        Me.lblInfotTituloProj.Size = New System.Drawing.Size(45, 13)
        Me.lblInfotTituloProj.TabIndex = 3
        Me.lblInfotTituloProj.Text = "Título:"
        '
        'pnlParticipante
        '
        Me.pnlParticipante.Controls.Add(Me.btnResumo)
        Me.pnlParticipante.Controls.Add(Me.btnIniciarSessao)
        Me.pnlParticipante.Controls.Add(Me.btnRepetirCfgSessao)
        Me.pnlParticipante.Controls.Add(Me.btnCfgNewSessao)
        Me.pnlParticipante.Location = New System.Drawing.Point(252, 395)
        Me.pnlParticipante.Name = "pnlParticipante"
        Me.pnlParticipante.Size = New System.Drawing.Size(302, 64)
        Me.pnlParticipante.TabIndex = 2
        '
        'btnResumo
        '
        Me.btnResumo.Enabled = False
        Me.btnResumo.Location = New System.Drawing.Point(156, 9)
        Me.btnResumo.Name = "btnResumo"
        Me.btnResumo.Size = New System.Drawing.Size(136, 23)
        Me.btnResumo.TabIndex = 9
        Me.btnResumo.Text = "Resumo da Sessão"
        Me.btnResumo.UseVisualStyleBackColor = True
        '
        'btnIniciarSessao
        '
        Me.btnIniciarSessao.Location = New System.Drawing.Point(156, 38)
        Me.btnIniciarSessao.Name = "btnIniciarSessao"
        Me.btnIniciarSessao.Size = New System.Drawing.Size(136, 23)
        Me.btnIniciarSessao.TabIndex = 8
        Me.btnIniciarSessao.Text = "Iniciar Sessão"
        Me.btnIniciarSessao.UseVisualStyleBackColor = True
        '
        'btnRepetirCfgSessao
        '
        Me.btnRepetirCfgSessao.Location = New System.Drawing.Point(14, 38)
        Me.btnRepetirCfgSessao.Name = "btnRepetirCfgSessao"
        Me.btnRepetirCfgSessao.Size = New System.Drawing.Size(136, 23)
        Me.btnRepetirCfgSessao.TabIndex = 7
        Me.btnRepetirCfgSessao.Text = "Repetir Sessão"
        Me.btnRepetirCfgSessao.UseVisualStyleBackColor = True
        '
        'btnCfgNewSessao
        '
        Me.btnCfgNewSessao.Location = New System.Drawing.Point(12, 9)
        Me.btnCfgNewSessao.Name = "btnCfgNewSessao"
        Me.btnCfgNewSessao.Size = New System.Drawing.Size(138, 23)
        Me.btnCfgNewSessao.TabIndex = 0
        Me.btnCfgNewSessao.Text = "Configurar Nova Sessão"
        Me.btnCfgNewSessao.UseVisualStyleBackColor = True
        '
        'treeProjetos
        '
        Me.treeProjetos.ImageIndex = 1
        Me.treeProjetos.ImageList = Me.ImgList
        Me.treeProjetos.Location = New System.Drawing.Point(4, 31)
        Me.treeProjetos.Name = "treeProjetos"
        Me.treeProjetos.SelectedImageIndex = 0
        Me.treeProjetos.Size = New System.Drawing.Size(241, 395)
        Me.treeProjetos.TabIndex = 0
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "smile20x20.jpg")
        Me.ImgList.Images.SetKeyName(1, "projeto_20x20.png")
        Me.ImgList.Images.SetKeyName(2, "grupo32x32.png")
        Me.ImgList.Images.SetKeyName(3, "part32x32.png")
        '
        'pnlBackUpSemLogin
        '
        Me.pnlBackUpSemLogin.Controls.Add(Me.btnAtualizaBeforeLogin)
        Me.pnlBackUpSemLogin.Controls.Add(Me.btnBackUpBeforeLogin)
        Me.pnlBackUpSemLogin.Controls.Add(Me.Label17)
        Me.pnlBackUpSemLogin.Location = New System.Drawing.Point(77, 119)
        Me.pnlBackUpSemLogin.Name = "pnlBackUpSemLogin"
        Me.pnlBackUpSemLogin.Size = New System.Drawing.Size(157, 128)
        Me.pnlBackUpSemLogin.TabIndex = 2
        '
        'btnAtualizaBeforeLogin
        '
        Me.btnAtualizaBeforeLogin.Location = New System.Drawing.Point(16, 83)
        Me.btnAtualizaBeforeLogin.Name = "btnAtualizaBeforeLogin"
        Me.btnAtualizaBeforeLogin.Size = New System.Drawing.Size(125, 38)
        Me.btnAtualizaBeforeLogin.TabIndex = 10
        Me.btnAtualizaBeforeLogin.Text = "Atualizar Dados"
        Me.btnAtualizaBeforeLogin.UseVisualStyleBackColor = True
        '
        'btnBackUpBeforeLogin
        '
        Me.btnBackUpBeforeLogin.Location = New System.Drawing.Point(15, 33)
        Me.btnBackUpBeforeLogin.Name = "btnBackUpBeforeLogin"
        Me.btnBackUpBeforeLogin.Size = New System.Drawing.Size(126, 38)
        Me.btnBackUpBeforeLogin.TabIndex = 9
        Me.btnBackUpBeforeLogin.Text = "BackUp"
        Me.btnBackUpBeforeLogin.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(12, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(129, 23)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "Banco de dados"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(431, 69)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "About"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1194, 654)
        Me.Controls.Add(Me.pnlBackUpSemLogin)
        Me.Controls.Add(Me.pnlLogado)
        Me.Controls.Add(Me.pnlLogin)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "0"
        Me.Text = " ...::: ProgRef v4 :::..."
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlLogin.ResumeLayout(False)
        Me.pnlLogin.PerformLayout()
        CType(Me.pctLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctLogout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLogado.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pnlAdm.ResumeLayout(False)
        Me.pnlProjetos.ResumeLayout(False)
        Me.pnlProjetos.PerformLayout()
        Me.pnlExcluirSessao.ResumeLayout(False)
        Me.pnlInfoTreeViewParticipante.ResumeLayout(False)
        Me.pnlInfoTreeViewParticipante.PerformLayout()
        Me.pnlInfoTreeViewGrupo.ResumeLayout(False)
        Me.pnlInfoTreeViewGrupo.PerformLayout()
        Me.pnlResumoSessao.ResumeLayout(False)
        Me.pnlResumoSessao.PerformLayout()
        Me.pnlInfoTreeViewProjeto.ResumeLayout(False)
        Me.pnlInfoTreeViewProjeto.PerformLayout()
        Me.pnlParticipante.ResumeLayout(False)
        Me.pnlBackUpSemLogin.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlLogin As System.Windows.Forms.Panel
    Friend WithEvents btnLogin As System.Windows.Forms.Button
    Friend WithEvents lblInfoUserNome As System.Windows.Forms.Label
    Friend WithEvents lblInfoLogin As System.Windows.Forms.Label
    Friend WithEvents pnlLogado As System.Windows.Forms.Panel
    Friend WithEvents pnlAdm As System.Windows.Forms.Panel
    Friend WithEvents btnDelProjeto As System.Windows.Forms.Button
    Friend WithEvents BtnCadUser As System.Windows.Forms.Button
    Friend WithEvents btnCadProjeto As System.Windows.Forms.Button
    Friend WithEvents pnlProjetos As System.Windows.Forms.Panel
    Friend WithEvents treeProjetos As System.Windows.Forms.TreeView
    Friend WithEvents pnlParticipante As System.Windows.Forms.Panel
    Friend WithEvents btnCfgNewSessao As System.Windows.Forms.Button
    Friend WithEvents pnlInfoTreeViewGrupo As System.Windows.Forms.Panel
    Friend WithEvents btnAddPart As System.Windows.Forms.Button
    Friend WithEvents lblDescricaoGrupo As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblNickGrupo As System.Windows.Forms.Label
    Friend WithEvents LblInfoNickGrupo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnRepetirCfgSessao As System.Windows.Forms.Button
    Friend WithEvents btnIniciarSessao As System.Windows.Forms.Button
    Friend WithEvents pnlInfoTreeViewProjeto As System.Windows.Forms.Panel
    Friend WithEvents btnAddGrupo As System.Windows.Forms.Button
    Friend WithEvents lblDataCadProj As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblAgFinProj As System.Windows.Forms.Label
    Friend WithEvents lblDescProj As System.Windows.Forms.Label
    Friend WithEvents lblInfoDescProj As System.Windows.Forms.Label
    Friend WithEvents lblInfoAgFin As System.Windows.Forms.Label
    Friend WithEvents lblTituloProj As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblInfotTituloProj As System.Windows.Forms.Label
    Friend WithEvents pnlInfoTreeViewParticipante As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lstHistoricoCad As System.Windows.Forms.ListBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lstHistorico As System.Windows.Forms.ListBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblCellular As System.Windows.Forms.Label
    Friend WithEvents lblTelefone As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblGenero As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblNomePart As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents pctLogout As System.Windows.Forms.PictureBox
    Friend WithEvents pctLogin As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnBackUp As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnInfoUser As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents pnlResumoSessao As System.Windows.Forms.Panel
    Friend WithEvents txtResumo As System.Windows.Forms.TextBox
    Friend WithEvents lblInfoResumoCfgSessao As System.Windows.Forms.Label
    Friend WithEvents lblInfoRecuperaSenha As System.Windows.Forms.Label
    Friend WithEvents btnEditProj As System.Windows.Forms.Button
    Friend WithEvents btnEditGrupo As System.Windows.Forms.Button
    Friend WithEvents btnAlterarPart As System.Windows.Forms.Button
    Friend WithEvents btnAlteraSenha As System.Windows.Forms.Button
    Friend WithEvents btnResumo As System.Windows.Forms.Button
    Friend WithEvents btnExcluir As System.Windows.Forms.Button
    Friend WithEvents pnlBackUpSemLogin As System.Windows.Forms.Panel
    Friend WithEvents btnAtualizaBeforeLogin As System.Windows.Forms.Button
    Friend WithEvents btnBackUpBeforeLogin As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents pnlExcluirSessao As System.Windows.Forms.Panel
    Friend WithEvents btnExcluirSessao As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
