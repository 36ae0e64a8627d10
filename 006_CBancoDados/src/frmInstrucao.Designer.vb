<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInstrucao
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
        Me.pnlControlCfgInstrucao = New System.Windows.Forms.Panel()
        Me.btnCorFonte = New System.Windows.Forms.Button()
        Me.btnCorFundo = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtInstrucao = New System.Windows.Forms.TextBox()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCadastrar = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.pnlControlCfgInstrucao.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlControlCfgInstrucao
        '
        Me.pnlControlCfgInstrucao.Controls.Add(Me.btnCorFonte)
        Me.pnlControlCfgInstrucao.Controls.Add(Me.btnCorFundo)
        Me.pnlControlCfgInstrucao.Controls.Add(Me.Label1)
        Me.pnlControlCfgInstrucao.Location = New System.Drawing.Point(12, 12)
        Me.pnlControlCfgInstrucao.Name = "pnlControlCfgInstrucao"
        Me.pnlControlCfgInstrucao.Size = New System.Drawing.Size(570, 65)
        Me.pnlControlCfgInstrucao.TabIndex = 0
        '
        'btnCorFonte
        '
        Me.btnCorFonte.Location = New System.Drawing.Point(123, 25)
        Me.btnCorFonte.Name = "btnCorFonte"
        Me.btnCorFonte.Size = New System.Drawing.Size(99, 23)
        Me.btnCorFonte.TabIndex = 2
        Me.btnCorFonte.Text = "Cor da Fonte"
        Me.btnCorFonte.UseVisualStyleBackColor = True
        '
        'btnCorFundo
        '
        Me.btnCorFundo.Location = New System.Drawing.Point(9, 25)
        Me.btnCorFundo.Name = "btnCorFundo"
        Me.btnCorFundo.Size = New System.Drawing.Size(99, 23)
        Me.btnCorFundo.TabIndex = 1
        Me.btnCorFundo.Text = "Cor do Fundo"
        Me.btnCorFundo.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(331, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Configuração da Instrução que aparecerá antes do início da sessão."
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtInstrucao)
        Me.Panel2.Location = New System.Drawing.Point(12, 83)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(570, 288)
        Me.Panel2.TabIndex = 1
        '
        'txtInstrucao
        '
        Me.txtInstrucao.Location = New System.Drawing.Point(9, 7)
        Me.txtInstrucao.Multiline = True
        Me.txtInstrucao.Name = "txtInstrucao"
        Me.txtInstrucao.Size = New System.Drawing.Size(550, 266)
        Me.txtInstrucao.TabIndex = 0
        Me.txtInstrucao.Text = "Digite sua Instrução Aqui"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnCadastrar)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnReset)
        Me.Panel1.Location = New System.Drawing.Point(12, 377)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(570, 52)
        Me.Panel1.TabIndex = 2
        '
        'btnCadastrar
        '
        Me.btnCadastrar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnCadastrar.Location = New System.Drawing.Point(400, 15)
        Me.btnCadastrar.Name = "btnCadastrar"
        Me.btnCadastrar.Size = New System.Drawing.Size(75, 23)
        Me.btnCadastrar.TabIndex = 2
        Me.btnCadastrar.Text = "Cadastrar"
        Me.btnCadastrar.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(226, 15)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancelar"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(70, 15)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(75, 23)
        Me.btnReset.TabIndex = 0
        Me.btnReset.Text = "Reset"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'frmInstrucao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 441)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlControlCfgInstrucao)
        Me.Name = "frmInstrucao"
        Me.Text = "..::: Instrução :::..."
        Me.pnlControlCfgInstrucao.ResumeLayout(False)
        Me.pnlControlCfgInstrucao.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlControlCfgInstrucao As System.Windows.Forms.Panel
    Friend WithEvents btnCorFonte As System.Windows.Forms.Button
    Friend WithEvents btnCorFundo As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtInstrucao As System.Windows.Forms.TextBox
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCadastrar As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
End Class
