<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadGrupo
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
        Me.pnlcontrol = New System.Windows.Forms.Panel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnCadGrupo = New System.Windows.Forms.Button()
        Me.btnResetForm = New System.Windows.Forms.Button()
        Me.pnlDados = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtDescricao = New System.Windows.Forms.TextBox()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblinfocadgrupo = New System.Windows.Forms.Label()
        Me.pnlcontrol.SuspendLayout()
        Me.pnlDados.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlcontrol
        '
        Me.pnlcontrol.Controls.Add(Me.btnClose)
        Me.pnlcontrol.Controls.Add(Me.btnCadGrupo)
        Me.pnlcontrol.Controls.Add(Me.btnResetForm)
        Me.pnlcontrol.Location = New System.Drawing.Point(2, 218)
        Me.pnlcontrol.Name = "pnlcontrol"
        Me.pnlcontrol.Size = New System.Drawing.Size(435, 80)
        Me.pnlcontrol.TabIndex = 3
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(35, 28)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Fechar"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnCadGrupo
        '
        Me.btnCadGrupo.Location = New System.Drawing.Point(315, 28)
        Me.btnCadGrupo.Name = "btnCadGrupo"
        Me.btnCadGrupo.Size = New System.Drawing.Size(101, 23)
        Me.btnCadGrupo.TabIndex = 1
        Me.btnCadGrupo.Text = "Cadastrar"
        Me.btnCadGrupo.UseVisualStyleBackColor = True
        '
        'btnResetForm
        '
        Me.btnResetForm.Location = New System.Drawing.Point(173, 28)
        Me.btnResetForm.Name = "btnResetForm"
        Me.btnResetForm.Size = New System.Drawing.Size(100, 23)
        Me.btnResetForm.TabIndex = 0
        Me.btnResetForm.Text = "Reset"
        Me.btnResetForm.UseVisualStyleBackColor = True
        '
        'pnlDados
        '
        Me.pnlDados.Controls.Add(Me.Label5)
        Me.pnlDados.Controls.Add(Me.PictureBox1)
        Me.pnlDados.Controls.Add(Me.txtDescricao)
        Me.pnlDados.Controls.Add(Me.txtNome)
        Me.pnlDados.Controls.Add(Me.Label3)
        Me.pnlDados.Controls.Add(Me.Label2)
        Me.pnlDados.Controls.Add(Me.lblinfocadgrupo)
        Me.pnlDados.Location = New System.Drawing.Point(2, 3)
        Me.pnlDados.Name = "pnlDados"
        Me.pnlDados.Size = New System.Drawing.Size(435, 209)
        Me.pnlDados.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(10, 187)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "* Prenchimento obrigatório."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.grupo64x64
        Me.PictureBox1.Location = New System.Drawing.Point(352, 15)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'txtDescricao
        '
        Me.txtDescricao.Location = New System.Drawing.Point(90, 67)
        Me.txtDescricao.MaxLength = 254
        Me.txtDescricao.Multiline = True
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(223, 117)
        Me.txtDescricao.TabIndex = 11
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(90, 40)
        Me.txtNome.MaxLength = 20
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(223, 20)
        Me.txtNome.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(26, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Descrição:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(46, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Nome*:"
        '
        'lblinfocadgrupo
        '
        Me.lblinfocadgrupo.AutoSize = True
        Me.lblinfocadgrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblinfocadgrupo.Location = New System.Drawing.Point(10, 15)
        Me.lblinfocadgrupo.Name = "lblinfocadgrupo"
        Me.lblinfocadgrupo.Size = New System.Drawing.Size(133, 13)
        Me.lblinfocadgrupo.TabIndex = 0
        Me.lblinfocadgrupo.Text = "Cadastrar Novo Grupo"
        '
        'frmCadGrupo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(440, 300)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlcontrol)
        Me.Controls.Add(Me.pnlDados)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCadGrupo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "...::: Cadastrar Novo Grupo :::..."
        Me.pnlcontrol.ResumeLayout(False)
        Me.pnlDados.ResumeLayout(False)
        Me.pnlDados.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlcontrol As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnCadGrupo As System.Windows.Forms.Button
    Friend WithEvents btnResetForm As System.Windows.Forms.Button
    Friend WithEvents pnlDados As System.Windows.Forms.Panel
    Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblinfocadgrupo As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
