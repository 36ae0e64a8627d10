<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadParticipante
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
        Me.btnCadPart = New System.Windows.Forms.Button()
        Me.btnResetForm = New System.Windows.Forms.Button()
        Me.pnlDados = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAnoCurso = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCurso = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dtpDataNascimento = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCelular = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTelefone = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rbtnMasculino = New System.Windows.Forms.RadioButton()
        Me.rbtnFeminino = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNick = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblinfocadpart = New System.Windows.Forms.Label()
        Me.pnlcontrol.SuspendLayout()
        Me.pnlDados.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlcontrol
        '
        Me.pnlcontrol.Controls.Add(Me.btnClose)
        Me.pnlcontrol.Controls.Add(Me.btnCadPart)
        Me.pnlcontrol.Controls.Add(Me.btnResetForm)
        Me.pnlcontrol.Location = New System.Drawing.Point(2, 315)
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
        'btnCadPart
        '
        Me.btnCadPart.Location = New System.Drawing.Point(315, 28)
        Me.btnCadPart.Name = "btnCadPart"
        Me.btnCadPart.Size = New System.Drawing.Size(101, 23)
        Me.btnCadPart.TabIndex = 0
        Me.btnCadPart.Text = "Cadastrar"
        Me.btnCadPart.UseVisualStyleBackColor = True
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
        Me.pnlDados.Controls.Add(Me.txtAnoCurso)
        Me.pnlDados.Controls.Add(Me.Label11)
        Me.pnlDados.Controls.Add(Me.txtCurso)
        Me.pnlDados.Controls.Add(Me.Label10)
        Me.pnlDados.Controls.Add(Me.dtpDataNascimento)
        Me.pnlDados.Controls.Add(Me.Label9)
        Me.pnlDados.Controls.Add(Me.txtEmail)
        Me.pnlDados.Controls.Add(Me.Label8)
        Me.pnlDados.Controls.Add(Me.txtCelular)
        Me.pnlDados.Controls.Add(Me.Label7)
        Me.pnlDados.Controls.Add(Me.txtTelefone)
        Me.pnlDados.Controls.Add(Me.Label6)
        Me.pnlDados.Controls.Add(Me.rbtnMasculino)
        Me.pnlDados.Controls.Add(Me.rbtnFeminino)
        Me.pnlDados.Controls.Add(Me.Label4)
        Me.pnlDados.Controls.Add(Me.txtNome)
        Me.pnlDados.Controls.Add(Me.Label3)
        Me.pnlDados.Controls.Add(Me.txtNick)
        Me.pnlDados.Controls.Add(Me.Label2)
        Me.pnlDados.Controls.Add(Me.lblinfocadpart)
        Me.pnlDados.Location = New System.Drawing.Point(2, 3)
        Me.pnlDados.Name = "pnlDados"
        Me.pnlDados.Size = New System.Drawing.Size(435, 309)
        Me.pnlDados.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(10, 287)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "* Prenchimento obrigatório."
        '
        'txtAnoCurso
        '
        Me.txtAnoCurso.Location = New System.Drawing.Point(100, 256)
        Me.txtAnoCurso.MaxLength = 10
        Me.txtAnoCurso.Name = "txtAnoCurso"
        Me.txtAnoCurso.Size = New System.Drawing.Size(100, 20)
        Me.txtAnoCurso.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(67, 259)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 13)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Ano:"
        '
        'txtCurso
        '
        Me.txtCurso.Location = New System.Drawing.Point(100, 229)
        Me.txtCurso.MaxLength = 50
        Me.txtCurso.Name = "txtCurso"
        Me.txtCurso.Size = New System.Drawing.Size(223, 20)
        Me.txtCurso.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(59, 232)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Curso:"
        '
        'dtpDataNascimento
        '
        Me.dtpDataNascimento.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDataNascimento.Location = New System.Drawing.Point(100, 202)
        Me.dtpDataNascimento.Name = "dtpDataNascimento"
        Me.dtpDataNascimento.Size = New System.Drawing.Size(100, 20)
        Me.dtpDataNascimento.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(32, 205)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Nascimento:"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(100, 175)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(223, 20)
        Me.txtEmail.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(57, 178)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "E-mail:"
        '
        'txtCelular
        '
        Me.txtCelular.Location = New System.Drawing.Point(100, 148)
        Me.txtCelular.MaxLength = 20
        Me.txtCelular.Name = "txtCelular"
        Me.txtCelular.Size = New System.Drawing.Size(100, 20)
        Me.txtCelular.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(52, 151)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Celular:"
        '
        'txtTelefone
        '
        Me.txtTelefone.Location = New System.Drawing.Point(100, 121)
        Me.txtTelefone.MaxLength = 20
        Me.txtTelefone.Name = "txtTelefone"
        Me.txtTelefone.Size = New System.Drawing.Size(100, 20)
        Me.txtTelefone.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(44, 124)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Telefone:"
        '
        'rbtnMasculino
        '
        Me.rbtnMasculino.AutoSize = True
        Me.rbtnMasculino.Location = New System.Drawing.Point(180, 94)
        Me.rbtnMasculino.Name = "rbtnMasculino"
        Me.rbtnMasculino.Size = New System.Drawing.Size(73, 17)
        Me.rbtnMasculino.TabIndex = 3
        Me.rbtnMasculino.Text = "Masculino"
        Me.rbtnMasculino.UseVisualStyleBackColor = True
        '
        'rbtnFeminino
        '
        Me.rbtnFeminino.AutoSize = True
        Me.rbtnFeminino.Location = New System.Drawing.Point(100, 94)
        Me.rbtnFeminino.Name = "rbtnFeminino"
        Me.rbtnFeminino.Size = New System.Drawing.Size(67, 17)
        Me.rbtnFeminino.TabIndex = 2
        Me.rbtnFeminino.Text = "Feminino"
        Me.rbtnFeminino.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(46, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Gênero*:"
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(100, 67)
        Me.txtNome.MaxLength = 50
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(223, 20)
        Me.txtNome.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(54, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Nome*:"
        '
        'txtNick
        '
        Me.txtNick.Location = New System.Drawing.Point(100, 40)
        Me.txtNick.MaxLength = 20
        Me.txtNick.Name = "txtNick"
        Me.txtNick.Size = New System.Drawing.Size(223, 20)
        Me.txtNick.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(58, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Nick*:"
        '
        'lblinfocadpart
        '
        Me.lblinfocadpart.AutoSize = True
        Me.lblinfocadpart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblinfocadpart.Location = New System.Drawing.Point(10, 15)
        Me.lblinfocadpart.Name = "lblinfocadpart"
        Me.lblinfocadpart.Size = New System.Drawing.Size(170, 13)
        Me.lblinfocadpart.TabIndex = 10
        Me.lblinfocadpart.Text = "Cadastrar Novo Participante"
        '
        'frmCadParticipante
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(440, 397)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlcontrol)
        Me.Controls.Add(Me.pnlDados)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCadParticipante"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "...::: Cadastrar Novo Participante :::..."
        Me.pnlcontrol.ResumeLayout(False)
        Me.pnlDados.ResumeLayout(False)
        Me.pnlDados.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlcontrol As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnCadPart As System.Windows.Forms.Button
    Friend WithEvents btnResetForm As System.Windows.Forms.Button
    Friend WithEvents pnlDados As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAnoCurso As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtCurso As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dtpDataNascimento As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCelular As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTelefone As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents rbtnMasculino As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnFeminino As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNick As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblinfocadpart As System.Windows.Forms.Label
End Class
