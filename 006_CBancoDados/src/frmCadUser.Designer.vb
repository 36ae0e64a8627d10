<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadUser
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
        Me.btnCadUser = New System.Windows.Forms.Button()
        Me.btnResetForm = New System.Windows.Forms.Button()
        Me.pnlDados = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rbtnExperimentador = New System.Windows.Forms.RadioButton()
        Me.rbtnAdmin = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSenha2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSenha = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtUsuario = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTelefone = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblinfocaduser = New System.Windows.Forms.Label()
        Me.pnlcontrol.SuspendLayout()
        Me.pnlDados.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlcontrol
        '
        Me.pnlcontrol.Controls.Add(Me.btnClose)
        Me.pnlcontrol.Controls.Add(Me.btnCadUser)
        Me.pnlcontrol.Controls.Add(Me.btnResetForm)
        Me.pnlcontrol.Location = New System.Drawing.Point(2, 261)
        Me.pnlcontrol.Name = "pnlcontrol"
        Me.pnlcontrol.Size = New System.Drawing.Size(435, 80)
        Me.pnlcontrol.TabIndex = 1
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
        'btnCadUser
        '
        Me.btnCadUser.Location = New System.Drawing.Point(315, 28)
        Me.btnCadUser.Name = "btnCadUser"
        Me.btnCadUser.Size = New System.Drawing.Size(101, 23)
        Me.btnCadUser.TabIndex = 0
        Me.btnCadUser.Text = "Cadastrar"
        Me.btnCadUser.UseVisualStyleBackColor = True
        '
        'btnResetForm
        '
        Me.btnResetForm.Location = New System.Drawing.Point(173, 28)
        Me.btnResetForm.Name = "btnResetForm"
        Me.btnResetForm.Size = New System.Drawing.Size(100, 23)
        Me.btnResetForm.TabIndex = 1
        Me.btnResetForm.Text = "Reset"
        Me.btnResetForm.UseVisualStyleBackColor = True
        '
        'pnlDados
        '
        Me.pnlDados.Controls.Add(Me.Label5)
        Me.pnlDados.Controls.Add(Me.rbtnExperimentador)
        Me.pnlDados.Controls.Add(Me.rbtnAdmin)
        Me.pnlDados.Controls.Add(Me.Label8)
        Me.pnlDados.Controls.Add(Me.txtSenha2)
        Me.pnlDados.Controls.Add(Me.Label7)
        Me.pnlDados.Controls.Add(Me.txtSenha)
        Me.pnlDados.Controls.Add(Me.Label6)
        Me.pnlDados.Controls.Add(Me.txtUsuario)
        Me.pnlDados.Controls.Add(Me.Label4)
        Me.pnlDados.Controls.Add(Me.txtEmail)
        Me.pnlDados.Controls.Add(Me.Label3)
        Me.pnlDados.Controls.Add(Me.txtTelefone)
        Me.pnlDados.Controls.Add(Me.Label1)
        Me.pnlDados.Controls.Add(Me.txtNome)
        Me.pnlDados.Controls.Add(Me.Label2)
        Me.pnlDados.Controls.Add(Me.lblinfocaduser)
        Me.pnlDados.Location = New System.Drawing.Point(2, 3)
        Me.pnlDados.Name = "pnlDados"
        Me.pnlDados.Size = New System.Drawing.Size(435, 255)
        Me.pnlDados.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(10, 233)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "* Prenchimento obrigatório."
        '
        'rbtnExperimentador
        '
        Me.rbtnExperimentador.AutoSize = True
        Me.rbtnExperimentador.Checked = True
        Me.rbtnExperimentador.Location = New System.Drawing.Point(214, 202)
        Me.rbtnExperimentador.Name = "rbtnExperimentador"
        Me.rbtnExperimentador.Size = New System.Drawing.Size(96, 17)
        Me.rbtnExperimentador.TabIndex = 7
        Me.rbtnExperimentador.TabStop = True
        Me.rbtnExperimentador.Text = "Experimentador"
        Me.rbtnExperimentador.UseVisualStyleBackColor = True
        '
        'rbtnAdmin
        '
        Me.rbtnAdmin.AutoSize = True
        Me.rbtnAdmin.Location = New System.Drawing.Point(120, 202)
        Me.rbtnAdmin.Name = "rbtnAdmin"
        Me.rbtnAdmin.Size = New System.Drawing.Size(88, 17)
        Me.rbtnAdmin.TabIndex = 6
        Me.rbtnAdmin.Text = "Administrador"
        Me.rbtnAdmin.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(58, 204)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Permissão:"
        '
        'txtSenha2
        '
        Me.txtSenha2.Location = New System.Drawing.Point(120, 175)
        Me.txtSenha2.MaxLength = 10
        Me.txtSenha2.Name = "txtSenha2"
        Me.txtSenha2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenha2.Size = New System.Drawing.Size(100, 20)
        Me.txtSenha2.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(23, 178)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Confirmar Senha*:"
        '
        'txtSenha
        '
        Me.txtSenha.Location = New System.Drawing.Point(120, 148)
        Me.txtSenha.MaxLength = 10
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenha.Size = New System.Drawing.Size(100, 20)
        Me.txtSenha.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(70, 151)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Senha*:"
        '
        'txtUsuario
        '
        Me.txtUsuario.Location = New System.Drawing.Point(120, 121)
        Me.txtUsuario.MaxLength = 20
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(100, 20)
        Me.txtUsuario.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(65, 124)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Usuário*:"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(120, 94)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(223, 20)
        Me.txtEmail.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(77, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "E-mail:"
        '
        'txtTelefone
        '
        Me.txtTelefone.Location = New System.Drawing.Point(120, 67)
        Me.txtTelefone.MaxLength = 20
        Me.txtTelefone.Name = "txtTelefone"
        Me.txtTelefone.Size = New System.Drawing.Size(100, 20)
        Me.txtTelefone.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(64, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Telefone:"
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(120, 40)
        Me.txtNome.MaxLength = 50
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(223, 20)
        Me.txtNome.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(74, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Nome*:"
        '
        'lblinfocaduser
        '
        Me.lblinfocaduser.AutoSize = True
        Me.lblinfocaduser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblinfocaduser.Location = New System.Drawing.Point(10, 15)
        Me.lblinfocaduser.Name = "lblinfocaduser"
        Me.lblinfocaduser.Size = New System.Drawing.Size(143, 13)
        Me.lblinfocaduser.TabIndex = 8
        Me.lblinfocaduser.Text = "Cadastrar Novo Usuário"
        '
        'frmCadUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(440, 343)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlcontrol)
        Me.Controls.Add(Me.pnlDados)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCadUser"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "...::: Cadastrar Novo Usuário :::..."
        Me.pnlcontrol.ResumeLayout(False)
        Me.pnlDados.ResumeLayout(False)
        Me.pnlDados.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlcontrol As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnCadUser As System.Windows.Forms.Button
    Friend WithEvents btnResetForm As System.Windows.Forms.Button
    Friend WithEvents pnlDados As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents rbtnExperimentador As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnAdmin As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSenha2 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSenha As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTelefone As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblinfocaduser As System.Windows.Forms.Label
End Class
