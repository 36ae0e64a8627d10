<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInfoUser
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
        Me.pnlUser = New System.Windows.Forms.Panel()
        Me.lstboxUser = New System.Windows.Forms.ListBox()
        Me.lblInfo1 = New System.Windows.Forms.Label()
        Me.pnlInfoUser = New System.Windows.Forms.Panel()
        Me.btnAlterarUser = New System.Windows.Forms.Button()
        Me.btnExcluirUser = New System.Windows.Forms.Button()
        Me.lblPermissao = New System.Windows.Forms.Label()
        Me.lblinfoPermissao = New System.Windows.Forms.Label()
        Me.lblTelefone = New System.Windows.Forms.Label()
        Me.lblInfoTel = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.lblInfoEmail = New System.Windows.Forms.Label()
        Me.lblNome = New System.Windows.Forms.Label()
        Me.lblInfoNome = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlProjLogin = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tpgProj = New System.Windows.Forms.TabPage()
        Me.btnAtualizaProj = New System.Windows.Forms.Button()
        Me.lblListaProjetos = New System.Windows.Forms.Label()
        Me.chklstProjetos = New System.Windows.Forms.CheckedListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lblQtdLogin = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtGridLogin = New System.Windows.Forms.DataGridView()
        Me.clmConta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDataHoraLogin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.pnlUser.SuspendLayout()
        Me.pnlInfoUser.SuspendLayout()
        Me.pnlProjLogin.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tpgProj.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dtGridLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlUser
        '
        Me.pnlUser.Controls.Add(Me.lstboxUser)
        Me.pnlUser.Controls.Add(Me.lblInfo1)
        Me.pnlUser.Location = New System.Drawing.Point(12, 12)
        Me.pnlUser.Name = "pnlUser"
        Me.pnlUser.Size = New System.Drawing.Size(276, 351)
        Me.pnlUser.TabIndex = 0
        '
        'lstboxUser
        '
        Me.lstboxUser.FormattingEnabled = True
        Me.lstboxUser.Location = New System.Drawing.Point(6, 30)
        Me.lstboxUser.Name = "lstboxUser"
        Me.lstboxUser.Size = New System.Drawing.Size(259, 316)
        Me.lstboxUser.TabIndex = 1
        '
        'lblInfo1
        '
        Me.lblInfo1.AutoSize = True
        Me.lblInfo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo1.ForeColor = System.Drawing.Color.Blue
        Me.lblInfo1.Location = New System.Drawing.Point(3, 6)
        Me.lblInfo1.Name = "lblInfo1"
        Me.lblInfo1.Size = New System.Drawing.Size(134, 13)
        Me.lblInfo1.TabIndex = 0
        Me.lblInfo1.Text = "Usuários Cadastrados:"
        '
        'pnlInfoUser
        '
        Me.pnlInfoUser.Controls.Add(Me.btnAlterarUser)
        Me.pnlInfoUser.Controls.Add(Me.btnExcluirUser)
        Me.pnlInfoUser.Controls.Add(Me.lblPermissao)
        Me.pnlInfoUser.Controls.Add(Me.lblinfoPermissao)
        Me.pnlInfoUser.Controls.Add(Me.lblTelefone)
        Me.pnlInfoUser.Controls.Add(Me.lblInfoTel)
        Me.pnlInfoUser.Controls.Add(Me.lblEmail)
        Me.pnlInfoUser.Controls.Add(Me.lblInfoEmail)
        Me.pnlInfoUser.Controls.Add(Me.lblNome)
        Me.pnlInfoUser.Controls.Add(Me.lblInfoNome)
        Me.pnlInfoUser.Controls.Add(Me.Label1)
        Me.pnlInfoUser.Location = New System.Drawing.Point(295, 12)
        Me.pnlInfoUser.Name = "pnlInfoUser"
        Me.pnlInfoUser.Size = New System.Drawing.Size(443, 139)
        Me.pnlInfoUser.TabIndex = 1
        '
        'btnAlterarUser
        '
        Me.btnAlterarUser.Location = New System.Drawing.Point(306, 53)
        Me.btnAlterarUser.Name = "btnAlterarUser"
        Me.btnAlterarUser.Size = New System.Drawing.Size(105, 30)
        Me.btnAlterarUser.TabIndex = 12
        Me.btnAlterarUser.Text = "Alterar"
        Me.btnAlterarUser.UseVisualStyleBackColor = True
        '
        'btnExcluirUser
        '
        Me.btnExcluirUser.Location = New System.Drawing.Point(306, 90)
        Me.btnExcluirUser.Name = "btnExcluirUser"
        Me.btnExcluirUser.Size = New System.Drawing.Size(105, 32)
        Me.btnExcluirUser.TabIndex = 11
        Me.btnExcluirUser.Text = "Excluir"
        Me.btnExcluirUser.UseVisualStyleBackColor = True
        '
        'lblPermissao
        '
        Me.lblPermissao.AutoSize = True
        Me.lblPermissao.Location = New System.Drawing.Point(67, 99)
        Me.lblPermissao.Name = "lblPermissao"
        Me.lblPermissao.Size = New System.Drawing.Size(0, 13)
        Me.lblPermissao.TabIndex = 10
        '
        'lblinfoPermissao
        '
        Me.lblinfoPermissao.AutoSize = True
        Me.lblinfoPermissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblinfoPermissao.Location = New System.Drawing.Point(3, 99)
        Me.lblinfoPermissao.Name = "lblinfoPermissao"
        Me.lblinfoPermissao.Size = New System.Drawing.Size(68, 13)
        Me.lblinfoPermissao.TabIndex = 9
        Me.lblinfoPermissao.Text = "Permissão:"
        '
        'lblTelefone
        '
        Me.lblTelefone.AutoSize = True
        Me.lblTelefone.Location = New System.Drawing.Point(67, 76)
        Me.lblTelefone.Name = "lblTelefone"
        Me.lblTelefone.Size = New System.Drawing.Size(0, 13)
        Me.lblTelefone.TabIndex = 7
        '
        'lblInfoTel
        '
        Me.lblInfoTel.AutoSize = True
        Me.lblInfoTel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoTel.Location = New System.Drawing.Point(9, 76)
        Me.lblInfoTel.Name = "lblInfoTel"
        Me.lblInfoTel.Size = New System.Drawing.Size(61, 13)
        Me.lblInfoTel.TabIndex = 6
        Me.lblInfoTel.Text = "Telefone:"
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(67, 53)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(0, 13)
        Me.lblEmail.TabIndex = 5
        '
        'lblInfoEmail
        '
        Me.lblInfoEmail.AutoSize = True
        Me.lblInfoEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoEmail.Location = New System.Drawing.Point(26, 53)
        Me.lblInfoEmail.Name = "lblInfoEmail"
        Me.lblInfoEmail.Size = New System.Drawing.Size(41, 13)
        Me.lblInfoEmail.TabIndex = 4
        Me.lblInfoEmail.Text = "Email:"
        '
        'lblNome
        '
        Me.lblNome.AutoSize = True
        Me.lblNome.Location = New System.Drawing.Point(67, 30)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(0, 13)
        Me.lblNome.TabIndex = 3
        '
        'lblInfoNome
        '
        Me.lblInfoNome.AutoSize = True
        Me.lblInfoNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoNome.Location = New System.Drawing.Point(23, 30)
        Me.lblInfoNome.Name = "lblInfoNome"
        Me.lblInfoNome.Size = New System.Drawing.Size(43, 13)
        Me.lblInfoNome.TabIndex = 2
        Me.lblInfoNome.Text = "Nome:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Informações do Usuário:"
        '
        'pnlProjLogin
        '
        Me.pnlProjLogin.Controls.Add(Me.TabControl1)
        Me.pnlProjLogin.Location = New System.Drawing.Point(295, 157)
        Me.pnlProjLogin.Name = "pnlProjLogin"
        Me.pnlProjLogin.Size = New System.Drawing.Size(443, 302)
        Me.pnlProjLogin.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpgProj)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(6, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(425, 296)
        Me.TabControl1.TabIndex = 0
        '
        'tpgProj
        '
        Me.tpgProj.Controls.Add(Me.btnAtualizaProj)
        Me.tpgProj.Controls.Add(Me.lblListaProjetos)
        Me.tpgProj.Controls.Add(Me.chklstProjetos)
        Me.tpgProj.Location = New System.Drawing.Point(4, 22)
        Me.tpgProj.Name = "tpgProj"
        Me.tpgProj.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgProj.Size = New System.Drawing.Size(417, 270)
        Me.tpgProj.TabIndex = 0
        Me.tpgProj.Text = "Projetos"
        Me.tpgProj.UseVisualStyleBackColor = True
        '
        'btnAtualizaProj
        '
        Me.btnAtualizaProj.Location = New System.Drawing.Point(297, 183)
        Me.btnAtualizaProj.Name = "btnAtualizaProj"
        Me.btnAtualizaProj.Size = New System.Drawing.Size(114, 32)
        Me.btnAtualizaProj.TabIndex = 2
        Me.btnAtualizaProj.Text = "Atualizar"
        Me.btnAtualizaProj.UseVisualStyleBackColor = True
        '
        'lblListaProjetos
        '
        Me.lblListaProjetos.AutoSize = True
        Me.lblListaProjetos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListaProjetos.Location = New System.Drawing.Point(12, 10)
        Me.lblListaProjetos.Name = "lblListaProjetos"
        Me.lblListaProjetos.Size = New System.Drawing.Size(222, 13)
        Me.lblListaProjetos.TabIndex = 1
        Me.lblListaProjetos.Text = "Projetos que o USUÁRIO tem Acesso."
        '
        'chklstProjetos
        '
        Me.chklstProjetos.CheckOnClick = True
        Me.chklstProjetos.FormattingEnabled = True
        Me.chklstProjetos.Location = New System.Drawing.Point(25, 31)
        Me.chklstProjetos.Name = "chklstProjetos"
        Me.chklstProjetos.Size = New System.Drawing.Size(266, 229)
        Me.chklstProjetos.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lblQtdLogin)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.dtGridLogin)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(417, 270)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "LOGIN"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lblQtdLogin
        '
        Me.lblQtdLogin.AutoSize = True
        Me.lblQtdLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQtdLogin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblQtdLogin.Location = New System.Drawing.Point(314, 47)
        Me.lblQtdLogin.Name = "lblQtdLogin"
        Me.lblQtdLogin.Size = New System.Drawing.Size(29, 20)
        Me.lblQtdLogin.TabIndex = 4
        Me.lblQtdLogin.Text = "00"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(277, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Número de LOGIN"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(31, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Lista dos LOGIN realizados"
        '
        'dtGridLogin
        '
        Me.dtGridLogin.AllowUserToAddRows = False
        Me.dtGridLogin.AllowUserToDeleteRows = False
        Me.dtGridLogin.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtGridLogin.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmConta, Me.clmDataHoraLogin})
        Me.dtGridLogin.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dtGridLogin.Location = New System.Drawing.Point(34, 22)
        Me.dtGridLogin.Name = "dtGridLogin"
        Me.dtGridLogin.ReadOnly = True
        Me.dtGridLogin.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dtGridLogin.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtGridLogin.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtGridLogin.ShowEditingIcon = False
        Me.dtGridLogin.Size = New System.Drawing.Size(217, 242)
        Me.dtGridLogin.TabIndex = 0
        '
        'clmConta
        '
        Me.clmConta.HeaderText = "n"
        Me.clmConta.Name = "clmConta"
        Me.clmConta.ReadOnly = True
        Me.clmConta.Width = 30
        '
        'clmDataHoraLogin
        '
        Me.clmDataHoraLogin.HeaderText = "Data - Hora"
        Me.clmDataHoraLogin.Name = "clmDataHoraLogin"
        Me.clmDataHoraLogin.ReadOnly = True
        Me.clmDataHoraLogin.Width = 120
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Location = New System.Drawing.Point(12, 368)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(277, 87)
        Me.Panel1.TabIndex = 3
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(60, 27)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(137, 31)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Fechar"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmInfoUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(754, 471)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlProjLogin)
        Me.Controls.Add(Me.pnlInfoUser)
        Me.Controls.Add(Me.pnlUser)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInfoUser"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "...::: informações dos Usuários :::..."
        Me.pnlUser.ResumeLayout(False)
        Me.pnlUser.PerformLayout()
        Me.pnlInfoUser.ResumeLayout(False)
        Me.pnlInfoUser.PerformLayout()
        Me.pnlProjLogin.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tpgProj.ResumeLayout(False)
        Me.tpgProj.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.dtGridLogin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlUser As Panel
    Friend WithEvents lstboxUser As ListBox
    Friend WithEvents lblInfo1 As Label
    Friend WithEvents pnlInfoUser As Panel
    Friend WithEvents lblPermissao As Label
    Friend WithEvents lblinfoPermissao As Label
    Friend WithEvents lblTelefone As Label
    Friend WithEvents lblInfoTel As Label
    Friend WithEvents lblEmail As Label
    Friend WithEvents lblInfoEmail As Label
    Friend WithEvents lblNome As Label
    Friend WithEvents lblInfoNome As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents pnlProjLogin As Panel
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents tpgProj As TabPage
    Friend WithEvents lblListaProjetos As Label
    Friend WithEvents chklstProjetos As CheckedListBox
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Label2 As Label
    Friend WithEvents dtGridLogin As DataGridView
    Friend WithEvents clmConta As DataGridViewTextBoxColumn
    Friend WithEvents clmDataHoraLogin As DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnExcluirUser As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents btnAtualizaProj As Button
    Friend WithEvents lblQtdLogin As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents btnAlterarUser As Button
End Class
