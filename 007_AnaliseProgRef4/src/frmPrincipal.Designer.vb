<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.pnlLogin = New System.Windows.Forms.Panel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.pctLogout = New System.Windows.Forms.PictureBox()
        Me.pctLogin = New System.Windows.Forms.PictureBox()
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.lblInfoUserNome = New System.Windows.Forms.Label()
        Me.lblInfoLogin = New System.Windows.Forms.Label()
        Me.pnlLogado = New System.Windows.Forms.Panel()
        Me.pnlProjetos = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnAddList = New System.Windows.Forms.Button()
        Me.chkMultiplasSessoes = New System.Windows.Forms.CheckBox()
        Me.pnlAnaliseDiversasSessoes = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chklstDiversasSessoes = New System.Windows.Forms.CheckedListBox()
        Me.pnlResumoSessao = New System.Windows.Forms.Panel()
        Me.pnlInfoTreeViewParticipante = New System.Windows.Forms.Panel()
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
        Me.pnlInfoTreeViewProjeto = New System.Windows.Forms.Panel()
        Me.lblDataCadProj = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblAgFinProj = New System.Windows.Forms.Label()
        Me.lblDescProj = New System.Windows.Forms.Label()
        Me.lblInfoDescProj = New System.Windows.Forms.Label()
        Me.lblInfoAgFin = New System.Windows.Forms.Label()
        Me.lblTituloProj = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblInfotTituloProj = New System.Windows.Forms.Label()
        Me.pnlInfoTreeViewGrupo = New System.Windows.Forms.Panel()
        Me.lblDescricaoGrupo = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblNickGrupo = New System.Windows.Forms.Label()
        Me.LblInfoNickGrupo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlAnalise = New System.Windows.Forms.Panel()
        Me.btnTabelas = New System.Windows.Forms.Button()
        Me.treeProjetos = New System.Windows.Forms.TreeView()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlBackUp = New System.Windows.Forms.Panel()
        Me.pnlBackUpSemLogin = New System.Windows.Forms.Panel()
        Me.BtnAtualizaBeforeLogin = New System.Windows.Forms.Button()
        Me.btnBackUpBeforeLogin = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnLimparLista = New System.Windows.Forms.Button()
        Me.pnlLogin.SuspendLayout()
        CType(Me.pctLogout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLogado.SuspendLayout()
        Me.pnlProjetos.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlAnaliseDiversasSessoes.SuspendLayout()
        Me.pnlInfoTreeViewParticipante.SuspendLayout()
        Me.pnlInfoTreeViewProjeto.SuspendLayout()
        Me.pnlInfoTreeViewGrupo.SuspendLayout()
        Me.pnlAnalise.SuspendLayout()
        Me.pnlBackUpSemLogin.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlLogin
        '
        Me.pnlLogin.Controls.Add(Me.btnClose)
        Me.pnlLogin.Controls.Add(Me.pctLogout)
        Me.pnlLogin.Controls.Add(Me.pctLogin)
        Me.pnlLogin.Controls.Add(Me.btnLogin)
        Me.pnlLogin.Controls.Add(Me.lblInfoUserNome)
        Me.pnlLogin.Controls.Add(Me.lblInfoLogin)
        Me.pnlLogin.Location = New System.Drawing.Point(59, 30)
        Me.pnlLogin.Name = "pnlLogin"
        Me.pnlLogin.Size = New System.Drawing.Size(600, 79)
        Me.pnlLogin.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(470, 50)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(94, 25)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Fechar"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'pctLogout
        '
        Me.pctLogout.ErrorImage = Nothing
        Me.pctLogout.Image = My.Resources.Resources.logout
        Me.pctLogout.Location = New System.Drawing.Point(16, 15)
        Me.pctLogout.Name = "pctLogout"
        Me.pctLogout.Size = New System.Drawing.Size(50, 50)
        Me.pctLogout.TabIndex = 4
        Me.pctLogout.TabStop = False
        Me.pctLogout.Visible = False
        '
        'pctLogin
        '
        Me.pctLogin.Image = My.Resources.Resources.login
        Me.pctLogin.Location = New System.Drawing.Point(16, 15)
        Me.pctLogin.Name = "pctLogin"
        Me.pctLogin.Size = New System.Drawing.Size(50, 50)
        Me.pctLogin.TabIndex = 3
        Me.pctLogin.TabStop = False
        Me.pctLogin.Visible = False
        '
        'btnLogin
        '
        Me.btnLogin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLogin.Location = New System.Drawing.Point(288, 50)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(103, 26)
        Me.btnLogin.TabIndex = 2
        Me.btnLogin.Text = "Login"
        Me.btnLogin.UseVisualStyleBackColor = True
        '
        'lblInfoUserNome
        '
        Me.lblInfoUserNome.AutoSize = True
        Me.lblInfoUserNome.Location = New System.Drawing.Point(107, 28)
        Me.lblInfoUserNome.Name = "lblInfoUserNome"
        Me.lblInfoUserNome.Size = New System.Drawing.Size(38, 13)
        Me.lblInfoUserNome.TabIndex = 1
        Me.lblInfoUserNome.Text = "Nome:"
        '
        'lblInfoLogin
        '
        Me.lblInfoLogin.AutoSize = True
        Me.lblInfoLogin.Location = New System.Drawing.Point(76, 15)
        Me.lblInfoLogin.Name = "lblInfoLogin"
        Me.lblInfoLogin.Size = New System.Drawing.Size(69, 13)
        Me.lblInfoLogin.TabIndex = 0
        Me.lblInfoLogin.Text = "Faça o Login"
        '
        'pnlLogado
        '
        Me.pnlLogado.Controls.Add(Me.pnlProjetos)
        Me.pnlLogado.Location = New System.Drawing.Point(59, 112)
        Me.pnlLogado.Name = "pnlLogado"
        Me.pnlLogado.Size = New System.Drawing.Size(944, 551)
        Me.pnlLogado.TabIndex = 1
        '
        'pnlProjetos
        '
        Me.pnlProjetos.Controls.Add(Me.Label13)
        Me.pnlProjetos.Controls.Add(Me.Panel1)
        Me.pnlProjetos.Controls.Add(Me.pnlAnaliseDiversasSessoes)
        Me.pnlProjetos.Controls.Add(Me.pnlResumoSessao)
        Me.pnlProjetos.Controls.Add(Me.pnlInfoTreeViewParticipante)
        Me.pnlProjetos.Controls.Add(Me.pnlInfoTreeViewProjeto)
        Me.pnlProjetos.Controls.Add(Me.pnlInfoTreeViewGrupo)
        Me.pnlProjetos.Controls.Add(Me.pnlAnalise)
        Me.pnlProjetos.Controls.Add(Me.treeProjetos)
        Me.pnlProjetos.Location = New System.Drawing.Point(10, 3)
        Me.pnlProjetos.Name = "pnlProjetos"
        Me.pnlProjetos.Size = New System.Drawing.Size(896, 524)
        Me.pnlProjetos.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(129, 17)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Janela de Projetos"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnLimparLista)
        Me.Panel1.Controls.Add(Me.btnAddList)
        Me.Panel1.Controls.Add(Me.chkMultiplasSessoes)
        Me.Panel1.Location = New System.Drawing.Point(254, 372)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(297, 70)
        Me.Panel1.TabIndex = 17
        '
        'btnAddList
        '
        Me.btnAddList.Enabled = False
        Me.btnAddList.Image = My.Resources.Resources.note_add24x24
        Me.btnAddList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddList.Location = New System.Drawing.Point(24, 26)
        Me.btnAddList.Name = "btnAddList"
        Me.btnAddList.Size = New System.Drawing.Size(124, 31)
        Me.btnAddList.TabIndex = 4
        Me.btnAddList.Text = "Adicionar a Lista"
        Me.btnAddList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddList.UseVisualStyleBackColor = True
        Me.btnAddList.Visible = False
        '
        'chkMultiplasSessoes
        '
        Me.chkMultiplasSessoes.AutoSize = True
        Me.chkMultiplasSessoes.Location = New System.Drawing.Point(9, 3)
        Me.chkMultiplasSessoes.Name = "chkMultiplasSessoes"
        Me.chkMultiplasSessoes.Size = New System.Drawing.Size(163, 17)
        Me.chkMultiplasSessoes.TabIndex = 19
        Me.chkMultiplasSessoes.Text = "Analisar mais de uma Sessão"
        Me.chkMultiplasSessoes.UseVisualStyleBackColor = True
        '
        'pnlAnaliseDiversasSessoes
        '
        Me.pnlAnaliseDiversasSessoes.Controls.Add(Me.Label9)
        Me.pnlAnaliseDiversasSessoes.Controls.Add(Me.chklstDiversasSessoes)
        Me.pnlAnaliseDiversasSessoes.Location = New System.Drawing.Point(560, 76)
        Me.pnlAnaliseDiversasSessoes.Name = "pnlAnaliseDiversasSessoes"
        Me.pnlAnaliseDiversasSessoes.Size = New System.Drawing.Size(310, 362)
        Me.pnlAnaliseDiversasSessoes.TabIndex = 16
        Me.pnlAnaliseDiversasSessoes.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(181, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Lista de Sessões a serem Analisadas"
        '
        'chklstDiversasSessoes
        '
        Me.chklstDiversasSessoes.FormattingEnabled = True
        Me.chklstDiversasSessoes.Location = New System.Drawing.Point(6, 25)
        Me.chklstDiversasSessoes.Name = "chklstDiversasSessoes"
        Me.chklstDiversasSessoes.Size = New System.Drawing.Size(285, 304)
        Me.chklstDiversasSessoes.TabIndex = 3
        '
        'pnlResumoSessao
        '
        Me.pnlResumoSessao.Location = New System.Drawing.Point(560, 9)
        Me.pnlResumoSessao.Name = "pnlResumoSessao"
        Me.pnlResumoSessao.Size = New System.Drawing.Size(311, 61)
        Me.pnlResumoSessao.TabIndex = 15
        Me.pnlResumoSessao.Visible = False
        '
        'pnlInfoTreeViewParticipante
        '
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
        Me.pnlInfoTreeViewParticipante.Location = New System.Drawing.Point(253, 9)
        Me.pnlInfoTreeViewParticipante.Name = "pnlInfoTreeViewParticipante"
        Me.pnlInfoTreeViewParticipante.Size = New System.Drawing.Size(299, 357)
        Me.pnlInfoTreeViewParticipante.TabIndex = 12
        Me.pnlInfoTreeViewParticipante.Visible = False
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
        Me.lstHistorico.Size = New System.Drawing.Size(276, 186)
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
        'pnlInfoTreeViewProjeto
        '
        Me.pnlInfoTreeViewProjeto.Controls.Add(Me.lblDataCadProj)
        Me.pnlInfoTreeViewProjeto.Controls.Add(Me.Label2)
        Me.pnlInfoTreeViewProjeto.Controls.Add(Me.lblAgFinProj)
        Me.pnlInfoTreeViewProjeto.Controls.Add(Me.lblDescProj)
        Me.pnlInfoTreeViewProjeto.Controls.Add(Me.lblInfoDescProj)
        Me.pnlInfoTreeViewProjeto.Controls.Add(Me.lblInfoAgFin)
        Me.pnlInfoTreeViewProjeto.Controls.Add(Me.lblTituloProj)
        Me.pnlInfoTreeViewProjeto.Controls.Add(Me.Label10)
        Me.pnlInfoTreeViewProjeto.Controls.Add(Me.lblInfotTituloProj)
        Me.pnlInfoTreeViewProjeto.Location = New System.Drawing.Point(252, 8)
        Me.pnlInfoTreeViewProjeto.Name = "pnlInfoTreeViewProjeto"
        Me.pnlInfoTreeViewProjeto.Size = New System.Drawing.Size(300, 262)
        Me.pnlInfoTreeViewProjeto.TabIndex = 14
        Me.pnlInfoTreeViewProjeto.Visible = False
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
        Me.lblDescProj.Size = New System.Drawing.Size(245, 69)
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
        'pnlInfoTreeViewGrupo
        '
        Me.pnlInfoTreeViewGrupo.Controls.Add(Me.lblDescricaoGrupo)
        Me.pnlInfoTreeViewGrupo.Controls.Add(Me.Label6)
        Me.pnlInfoTreeViewGrupo.Controls.Add(Me.lblNickGrupo)
        Me.pnlInfoTreeViewGrupo.Controls.Add(Me.LblInfoNickGrupo)
        Me.pnlInfoTreeViewGrupo.Controls.Add(Me.Label1)
        Me.pnlInfoTreeViewGrupo.Location = New System.Drawing.Point(251, 7)
        Me.pnlInfoTreeViewGrupo.Name = "pnlInfoTreeViewGrupo"
        Me.pnlInfoTreeViewGrupo.Size = New System.Drawing.Size(303, 262)
        Me.pnlInfoTreeViewGrupo.TabIndex = 8
        Me.pnlInfoTreeViewGrupo.Visible = False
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
        'pnlAnalise
        '
        Me.pnlAnalise.Controls.Add(Me.btnTabelas)
        Me.pnlAnalise.Location = New System.Drawing.Point(254, 444)
        Me.pnlAnalise.Name = "pnlAnalise"
        Me.pnlAnalise.Size = New System.Drawing.Size(639, 77)
        Me.pnlAnalise.TabIndex = 2
        '
        'btnTabelas
        '
        Me.btnTabelas.Image = My.Resources.Resources.Analise_24x24
        Me.btnTabelas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTabelas.Location = New System.Drawing.Point(312, 17)
        Me.btnTabelas.Name = "btnTabelas"
        Me.btnTabelas.Size = New System.Drawing.Size(124, 33)
        Me.btnTabelas.TabIndex = 0
        Me.btnTabelas.Text = "Analisar"
        Me.btnTabelas.UseVisualStyleBackColor = True
        '
        'treeProjetos
        '
        Me.treeProjetos.ImageIndex = 0
        Me.treeProjetos.ImageList = Me.ImgList
        Me.treeProjetos.Location = New System.Drawing.Point(6, 34)
        Me.treeProjetos.Name = "treeProjetos"
        Me.treeProjetos.SelectedImageIndex = 0
        Me.treeProjetos.Size = New System.Drawing.Size(241, 408)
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
        'pnlBackUp
        '
        Me.pnlBackUp.Location = New System.Drawing.Point(665, 30)
        Me.pnlBackUp.Name = "pnlBackUp"
        Me.pnlBackUp.Size = New System.Drawing.Size(302, 79)
        Me.pnlBackUp.TabIndex = 2
        '
        'pnlBackUpSemLogin
        '
        Me.pnlBackUpSemLogin.Controls.Add(Me.BtnAtualizaBeforeLogin)
        Me.pnlBackUpSemLogin.Controls.Add(Me.btnBackUpBeforeLogin)
        Me.pnlBackUpSemLogin.Controls.Add(Me.Label17)
        Me.pnlBackUpSemLogin.Location = New System.Drawing.Point(60, 114)
        Me.pnlBackUpSemLogin.Name = "pnlBackUpSemLogin"
        Me.pnlBackUpSemLogin.Size = New System.Drawing.Size(157, 128)
        Me.pnlBackUpSemLogin.TabIndex = 3
        '
        'BtnAtualizaBeforeLogin
        '
        Me.BtnAtualizaBeforeLogin.Location = New System.Drawing.Point(16, 83)
        Me.BtnAtualizaBeforeLogin.Name = "BtnAtualizaBeforeLogin"
        Me.BtnAtualizaBeforeLogin.Size = New System.Drawing.Size(125, 38)
        Me.BtnAtualizaBeforeLogin.TabIndex = 10
        Me.BtnAtualizaBeforeLogin.Text = "Atualizar Dados"
        Me.BtnAtualizaBeforeLogin.UseVisualStyleBackColor = True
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
        'btnLimparLista
        '
        Me.btnLimparLista.Location = New System.Drawing.Point(159, 28)
        Me.btnLimparLista.Name = "btnLimparLista"
        Me.btnLimparLista.Size = New System.Drawing.Size(109, 27)
        Me.btnLimparLista.TabIndex = 20
        Me.btnLimparLista.Text = "Limpar Lista"
        Me.btnLimparLista.UseVisualStyleBackColor = True
        Me.btnLimparLista.Visible = False
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(992, 668)
        Me.Controls.Add(Me.pnlBackUpSemLogin)
        Me.Controls.Add(Me.pnlBackUp)
        Me.Controls.Add(Me.pnlLogado)
        Me.Controls.Add(Me.pnlLogin)
        Me.MaximizeBox = False
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "0"
        Me.Text = " ...::: ProgRef_DA v1 :::..."
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlLogin.ResumeLayout(False)
        Me.pnlLogin.PerformLayout()
        CType(Me.pctLogout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctLogin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLogado.ResumeLayout(False)
        Me.pnlProjetos.ResumeLayout(False)
        Me.pnlProjetos.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlAnaliseDiversasSessoes.ResumeLayout(False)
        Me.pnlAnaliseDiversasSessoes.PerformLayout()
        Me.pnlInfoTreeViewParticipante.ResumeLayout(False)
        Me.pnlInfoTreeViewParticipante.PerformLayout()
        Me.pnlInfoTreeViewProjeto.ResumeLayout(False)
        Me.pnlInfoTreeViewProjeto.PerformLayout()
        Me.pnlInfoTreeViewGrupo.ResumeLayout(False)
        Me.pnlInfoTreeViewGrupo.PerformLayout()
        Me.pnlAnalise.ResumeLayout(False)
        Me.pnlBackUpSemLogin.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlLogin As System.Windows.Forms.Panel
    Friend WithEvents btnLogin As System.Windows.Forms.Button
    Friend WithEvents lblInfoUserNome As System.Windows.Forms.Label
    Friend WithEvents lblInfoLogin As System.Windows.Forms.Label
    Friend WithEvents pnlLogado As System.Windows.Forms.Panel
    Friend WithEvents pnlProjetos As System.Windows.Forms.Panel
    Friend WithEvents treeProjetos As System.Windows.Forms.TreeView
    Friend WithEvents pnlAnalise As System.Windows.Forms.Panel
    Friend WithEvents pnlInfoTreeViewGrupo As System.Windows.Forms.Panel
    Friend WithEvents lblDescricaoGrupo As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblNickGrupo As System.Windows.Forms.Label
    Friend WithEvents LblInfoNickGrupo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents pnlInfoTreeViewParticipante As System.Windows.Forms.Panel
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
    Friend WithEvents pnlInfoTreeViewProjeto As System.Windows.Forms.Panel
    Friend WithEvents lblDataCadProj As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblAgFinProj As System.Windows.Forms.Label
    Friend WithEvents lblDescProj As System.Windows.Forms.Label
    Friend WithEvents lblInfoDescProj As System.Windows.Forms.Label
    Friend WithEvents lblInfoAgFin As System.Windows.Forms.Label
    Friend WithEvents lblTituloProj As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblInfotTituloProj As System.Windows.Forms.Label
    Friend WithEvents pnlResumoSessao As System.Windows.Forms.Panel
    Friend WithEvents btnTabelas As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnAddList As System.Windows.Forms.Button
    Friend WithEvents chkMultiplasSessoes As System.Windows.Forms.CheckBox
    Friend WithEvents pnlAnaliseDiversasSessoes As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chklstDiversasSessoes As System.Windows.Forms.CheckedListBox
    Friend WithEvents pctLogin As System.Windows.Forms.PictureBox
    Friend WithEvents pctLogout As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents pnlBackUp As System.Windows.Forms.Panel
    Friend WithEvents pnlBackUpSemLogin As System.Windows.Forms.Panel
    Friend WithEvents BtnAtualizaBeforeLogin As System.Windows.Forms.Button
    Friend WithEvents btnBackUpBeforeLogin As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnLimparLista As System.Windows.Forms.Button
End Class
