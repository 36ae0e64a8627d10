<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMudaSenha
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
        Me.pnlMudaSenha = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnAlterar = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.txtSenhaNova2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSenhaNova1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSenhaAtual = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlMudaSenha.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMudaSenha
        '
        Me.pnlMudaSenha.Controls.Add(Me.PictureBox1)
        Me.pnlMudaSenha.Controls.Add(Me.btnAlterar)
        Me.pnlMudaSenha.Controls.Add(Me.btnCancel)
        Me.pnlMudaSenha.Controls.Add(Me.txtSenhaNova2)
        Me.pnlMudaSenha.Controls.Add(Me.Label4)
        Me.pnlMudaSenha.Controls.Add(Me.txtSenhaNova1)
        Me.pnlMudaSenha.Controls.Add(Me.Label3)
        Me.pnlMudaSenha.Controls.Add(Me.txtSenhaAtual)
        Me.pnlMudaSenha.Controls.Add(Me.Label2)
        Me.pnlMudaSenha.Controls.Add(Me.Label1)
        Me.pnlMudaSenha.Location = New System.Drawing.Point(12, 3)
        Me.pnlMudaSenha.Name = "pnlMudaSenha"
        Me.pnlMudaSenha.Size = New System.Drawing.Size(424, 208)
        Me.pnlMudaSenha.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.CBancoDados.My.Resources.Resources.mudar_senha
        Me.PictureBox1.Location = New System.Drawing.Point(320, 42)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(87, 95)
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'btnAlterar
        '
        Me.btnAlterar.Location = New System.Drawing.Point(198, 167)
        Me.btnAlterar.Name = "btnAlterar"
        Me.btnAlterar.Size = New System.Drawing.Size(75, 23)
        Me.btnAlterar.TabIndex = 3
        Me.btnAlterar.Text = "Alterar"
        Me.btnAlterar.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(53, 167)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancelar"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'txtSenhaNova2
        '
        Me.txtSenhaNova2.Location = New System.Drawing.Point(134, 117)
        Me.txtSenhaNova2.MaxLength = 10
        Me.txtSenhaNova2.Name = "txtSenhaNova2"
        Me.txtSenhaNova2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenhaNova2.Size = New System.Drawing.Size(100, 20)
        Me.txtSenhaNova2.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(7, 124)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Redigite a Nova Senha:"
        '
        'txtSenhaNova1
        '
        Me.txtSenhaNova1.Location = New System.Drawing.Point(134, 91)
        Me.txtSenhaNova1.MaxLength = 10
        Me.txtSenhaNova1.Name = "txtSenhaNova1"
        Me.txtSenhaNova1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenhaNova1.Size = New System.Drawing.Size(100, 20)
        Me.txtSenhaNova1.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(58, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Nova Senha:"
        '
        'txtSenhaAtual
        '
        Me.txtSenhaAtual.Location = New System.Drawing.Point(134, 57)
        Me.txtSenhaAtual.MaxLength = 10
        Me.txtSenhaAtual.Name = "txtSenhaAtual"
        Me.txtSenhaAtual.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenhaAtual.Size = New System.Drawing.Size(100, 20)
        Me.txtSenhaAtual.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(60, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Senha Atual:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(57, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Alterar Senha"
        '
        'frmMudaSenha
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 219)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlMudaSenha)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMudaSenha"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "...::: Alterar Senha :::..."
        Me.pnlMudaSenha.ResumeLayout(False)
        Me.pnlMudaSenha.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMudaSenha As System.Windows.Forms.Panel
    Friend WithEvents txtSenhaNova2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSenhaNova1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSenhaAtual As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnAlterar As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
