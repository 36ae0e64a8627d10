<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRepeatCadCfgSessao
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
        Me.pnlDados = New System.Windows.Forms.Panel()
        Me.txtResumo = New System.Windows.Forms.TextBox()
        Me.txtTitulo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblInfoParticipante = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblInfoExperimentador = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlcontrol = New System.Windows.Forms.Panel()
        Me.btnFechar = New System.Windows.Forms.Button()
        Me.btnCadastrar = New System.Windows.Forms.Button()
        Me.pnlDados.SuspendLayout()
        Me.pnlcontrol.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlDados
        '
        Me.pnlDados.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDados.Controls.Add(Me.txtResumo)
        Me.pnlDados.Controls.Add(Me.txtTitulo)
        Me.pnlDados.Controls.Add(Me.Label3)
        Me.pnlDados.Controls.Add(Me.lblInfoParticipante)
        Me.pnlDados.Controls.Add(Me.Label2)
        Me.pnlDados.Controls.Add(Me.lblInfoExperimentador)
        Me.pnlDados.Controls.Add(Me.Label1)
        Me.pnlDados.Location = New System.Drawing.Point(12, 12)
        Me.pnlDados.Name = "pnlDados"
        Me.pnlDados.Size = New System.Drawing.Size(496, 396)
        Me.pnlDados.TabIndex = 0
        '
        'txtResumo
        '
        Me.txtResumo.BackColor = System.Drawing.SystemColors.Window
        Me.txtResumo.Location = New System.Drawing.Point(10, 88)
        Me.txtResumo.Multiline = True
        Me.txtResumo.Name = "txtResumo"
        Me.txtResumo.ReadOnly = True
        Me.txtResumo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtResumo.Size = New System.Drawing.Size(474, 296)
        Me.txtResumo.TabIndex = 1
        '
        'txtTitulo
        '
        Me.txtTitulo.Location = New System.Drawing.Point(110, 58)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(374, 20)
        Me.txtTitulo.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.Text = "Título:"
        '
        'lblInfoParticipante
        '
        Me.lblInfoParticipante.AutoSize = True
        Me.lblInfoParticipante.Location = New System.Drawing.Point(107, 34)
        Me.lblInfoParticipante.Name = "lblInfoParticipante"
        Me.lblInfoParticipante.Size = New System.Drawing.Size(0, 13)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.Text = "Participante:"
        '
        'lblInfoExperimentador
        '
        Me.lblInfoExperimentador.AutoSize = True
        Me.lblInfoExperimentador.Location = New System.Drawing.Point(107, 10)
        Me.lblInfoExperimentador.Name = "lblInfoExperimentador"
        Me.lblInfoExperimentador.Size = New System.Drawing.Size(0, 13)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.Text = "Experimentador:"
        '
        'pnlcontrol
        '
        Me.pnlcontrol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlcontrol.Controls.Add(Me.btnFechar)
        Me.pnlcontrol.Controls.Add(Me.btnCadastrar)
        Me.pnlcontrol.Location = New System.Drawing.Point(12, 414)
        Me.pnlcontrol.Name = "pnlcontrol"
        Me.pnlcontrol.Size = New System.Drawing.Size(496, 40)
        Me.pnlcontrol.TabIndex = 1
        '
        'btnFechar
        '
        Me.btnFechar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnFechar.Location = New System.Drawing.Point(384, 7)
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.Size = New System.Drawing.Size(100, 25)
        Me.btnFechar.TabIndex = 1
        Me.btnFechar.Text = "Fechar"
        Me.btnFechar.UseVisualStyleBackColor = True
        '
        'btnCadastrar
        '
        Me.btnCadastrar.Location = New System.Drawing.Point(10, 7)
        Me.btnCadastrar.Name = "btnCadastrar"
        Me.btnCadastrar.Size = New System.Drawing.Size(130, 25)
        Me.btnCadastrar.TabIndex = 0
        Me.btnCadastrar.Text = "Cadastrar Sessão"
        Me.btnCadastrar.UseVisualStyleBackColor = True
        '
        'frmRepeatCadCfgSessao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnFechar
        Me.ClientSize = New System.Drawing.Size(520, 466)
        Me.Controls.Add(Me.pnlcontrol)
        Me.Controls.Add(Me.pnlDados)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRepeatCadCfgSessao"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "...::: Resumo da Sessão :::..."
        Me.pnlDados.ResumeLayout(False)
        Me.pnlDados.PerformLayout()
        Me.pnlcontrol.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlDados As System.Windows.Forms.Panel
    Friend WithEvents txtResumo As System.Windows.Forms.TextBox
    Friend WithEvents txtTitulo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblInfoParticipante As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblInfoExperimentador As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlcontrol As System.Windows.Forms.Panel
    Friend WithEvents btnFechar As System.Windows.Forms.Button
    Friend WithEvents btnCadastrar As System.Windows.Forms.Button
End Class
