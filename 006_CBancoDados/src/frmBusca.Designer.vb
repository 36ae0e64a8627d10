<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBusca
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnListaTudo = New System.Windows.Forms.Button()
        Me.txtBusca = New System.Windows.Forms.TextBox()
        Me.lblInfoBusca = New System.Windows.Forms.Label()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.lstboxListaDados = New System.Windows.Forms.ListBox()
        Me.gbTipo = New System.Windows.Forms.GroupBox()
        Me.rdbtnProjeto = New System.Windows.Forms.RadioButton()
        Me.rdbtnUser = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rtxtDetalhe = New System.Windows.Forms.RichTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.gbTipo.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnListaTudo)
        Me.Panel1.Controls.Add(Me.txtBusca)
        Me.Panel1.Controls.Add(Me.lblInfoBusca)
        Me.Panel1.Controls.Add(Me.btnPesquisar)
        Me.Panel1.Controls.Add(Me.lstboxListaDados)
        Me.Panel1.Controls.Add(Me.gbTipo)
        Me.Panel1.Location = New System.Drawing.Point(25, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(293, 503)
        Me.Panel1.TabIndex = 0
        '
        'btnListaTudo
        '
        Me.btnListaTudo.Location = New System.Drawing.Point(14, 144)
        Me.btnListaTudo.Name = "btnListaTudo"
        Me.btnListaTudo.Size = New System.Drawing.Size(75, 23)
        Me.btnListaTudo.TabIndex = 5
        Me.btnListaTudo.Text = "Listar Todos"
        Me.btnListaTudo.UseVisualStyleBackColor = True
        '
        'txtBusca
        '
        Me.txtBusca.Location = New System.Drawing.Point(14, 109)
        Me.txtBusca.Name = "txtBusca"
        Me.txtBusca.Size = New System.Drawing.Size(165, 20)
        Me.txtBusca.TabIndex = 4
        '
        'lblInfoBusca
        '
        Me.lblInfoBusca.AutoSize = True
        Me.lblInfoBusca.Location = New System.Drawing.Point(11, 93)
        Me.lblInfoBusca.Name = "lblInfoBusca"
        Me.lblInfoBusca.Size = New System.Drawing.Size(40, 13)
        Me.lblInfoBusca.TabIndex = 3
        Me.lblInfoBusca.Text = "Busca:"
        '
        'btnPesquisar
        '
        Me.btnPesquisar.Location = New System.Drawing.Point(185, 109)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(75, 23)
        Me.btnPesquisar.TabIndex = 2
        Me.btnPesquisar.Text = "Pesquisar"
        Me.btnPesquisar.UseVisualStyleBackColor = True
        '
        'lstboxListaDados
        '
        Me.lstboxListaDados.FormattingEnabled = True
        Me.lstboxListaDados.Location = New System.Drawing.Point(14, 194)
        Me.lstboxListaDados.Name = "lstboxListaDados"
        Me.lstboxListaDados.Size = New System.Drawing.Size(246, 264)
        Me.lstboxListaDados.TabIndex = 1
        '
        'gbTipo
        '
        Me.gbTipo.Controls.Add(Me.rdbtnProjeto)
        Me.gbTipo.Controls.Add(Me.rdbtnUser)
        Me.gbTipo.Location = New System.Drawing.Point(14, 14)
        Me.gbTipo.Name = "gbTipo"
        Me.gbTipo.Size = New System.Drawing.Size(246, 76)
        Me.gbTipo.TabIndex = 0
        Me.gbTipo.TabStop = False
        Me.gbTipo.Text = "Escolha os dados que queira Listar"
        '
        'rdbtnProjeto
        '
        Me.rdbtnProjeto.AutoSize = True
        Me.rdbtnProjeto.Location = New System.Drawing.Point(6, 42)
        Me.rdbtnProjeto.Name = "rdbtnProjeto"
        Me.rdbtnProjeto.Size = New System.Drawing.Size(63, 17)
        Me.rdbtnProjeto.TabIndex = 1
        Me.rdbtnProjeto.Text = "Projetos"
        Me.rdbtnProjeto.UseVisualStyleBackColor = True
        '
        'rdbtnUser
        '
        Me.rdbtnUser.AutoSize = True
        Me.rdbtnUser.Checked = True
        Me.rdbtnUser.Location = New System.Drawing.Point(6, 19)
        Me.rdbtnUser.Name = "rdbtnUser"
        Me.rdbtnUser.Size = New System.Drawing.Size(66, 17)
        Me.rdbtnUser.TabIndex = 0
        Me.rdbtnUser.TabStop = True
        Me.rdbtnUser.Text = "Usuários"
        Me.rdbtnUser.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rtxtDetalhe)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(335, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(390, 392)
        Me.Panel2.TabIndex = 1
        '
        'rtxtDetalhe
        '
        Me.rtxtDetalhe.Location = New System.Drawing.Point(40, 48)
        Me.rtxtDetalhe.Name = "rtxtDetalhe"
        Me.rtxtDetalhe.ReadOnly = True
        Me.rtxtDetalhe.Size = New System.Drawing.Size(330, 277)
        Me.rtxtDetalhe.TabIndex = 2
        Me.rtxtDetalhe.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(37, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Detalhes:"
        '
        'frmBusca
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(755, 548)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmBusca"
        Me.Text = "...::: Pesquisa :::..."
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gbTipo.ResumeLayout(False)
        Me.gbTipo.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lstboxListaDados As System.Windows.Forms.ListBox
    Friend WithEvents gbTipo As System.Windows.Forms.GroupBox
    Friend WithEvents rdbtnProjeto As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnUser As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rtxtDetalhe As System.Windows.Forms.RichTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBusca As System.Windows.Forms.TextBox
    Friend WithEvents lblInfoBusca As System.Windows.Forms.Label
    Friend WithEvents btnPesquisar As System.Windows.Forms.Button
    Friend WithEvents btnListaTudo As System.Windows.Forms.Button
End Class
