<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSessao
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
        Me.lblInstrucaoInicial = New System.Windows.Forms.Label()
        Me.lblInstrucao = New System.Windows.Forms.Label()
        Me.pnlRC = New System.Windows.Forms.Panel()
        Me.picRC = New System.Windows.Forms.PictureBox()
        Me.btnRC = New System.Windows.Forms.Button()
        Me.lblPontos = New System.Windows.Forms.Label()
        Me.btnOperandum = New System.Windows.Forms.Button()
        Me.pnlRC.SuspendLayout()
        CType(Me.picRC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInstrucaoInicial
        '
        Me.lblInstrucaoInicial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInstrucaoInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstrucaoInicial.Location = New System.Drawing.Point(0, 0)
        Me.lblInstrucaoInicial.Name = "lblInstrucaoInicial"
        Me.lblInstrucaoInicial.Padding = New System.Windows.Forms.Padding(40)
        Me.lblInstrucaoInicial.Size = New System.Drawing.Size(800, 600)
        Me.lblInstrucaoInicial.TabIndex = 0
        Me.lblInstrucaoInicial.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblInstrucaoInicial.Visible = False
        '
        'lblInstrucao
        '
        Me.lblInstrucao.AutoSize = True
        Me.lblInstrucao.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstrucao.Location = New System.Drawing.Point(20, 30)
        Me.lblInstrucao.MaximumSize = New System.Drawing.Size(500, 0)
        Me.lblInstrucao.Name = "lblInstrucao"
        Me.lblInstrucao.Padding = New System.Windows.Forms.Padding(6)
        Me.lblInstrucao.Size = New System.Drawing.Size(90, 36)
        Me.lblInstrucao.TabIndex = 1
        Me.lblInstrucao.Text = "Instrução"
        Me.lblInstrucao.Visible = False
        '
        'pnlRC
        '
        Me.pnlRC.Controls.Add(Me.picRC)
        Me.pnlRC.Controls.Add(Me.btnRC)
        Me.pnlRC.Location = New System.Drawing.Point(530, 30)
        Me.pnlRC.Name = "pnlRC"
        Me.pnlRC.Size = New System.Drawing.Size(220, 200)
        Me.pnlRC.TabIndex = 2
        Me.pnlRC.Visible = False
        '
        'picRC
        '
        Me.picRC.Dock = System.Windows.Forms.DockStyle.Top
        Me.picRC.Location = New System.Drawing.Point(0, 0)
        Me.picRC.Name = "picRC"
        Me.picRC.Size = New System.Drawing.Size(220, 160)
        Me.picRC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRC.TabIndex = 0
        Me.picRC.TabStop = False
        Me.picRC.Visible = False
        '
        'btnRC
        '
        Me.btnRC.Location = New System.Drawing.Point(90, 170)
        Me.btnRC.Name = "btnRC"
        Me.btnRC.Size = New System.Drawing.Size(40, 20)
        Me.btnRC.TabIndex = 1
        Me.btnRC.TabStop = False
        Me.btnRC.UseVisualStyleBackColor = True
        '
        'lblPontos
        '
        Me.lblPontos.BackColor = System.Drawing.Color.Black
        Me.lblPontos.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPontos.ForeColor = System.Drawing.Color.Blue
        Me.lblPontos.Location = New System.Drawing.Point(266, 240)
        Me.lblPontos.Name = "lblPontos"
        Me.lblPontos.Size = New System.Drawing.Size(266, 60)
        Me.lblPontos.TabIndex = 3
        Me.lblPontos.Text = "0"
        Me.lblPontos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPontos.Visible = False
        '
        'btnOperandum
        '
        Me.btnOperandum.Location = New System.Drawing.Point(320, 390)
        Me.btnOperandum.Name = "btnOperandum"
        Me.btnOperandum.Size = New System.Drawing.Size(160, 75)
        Me.btnOperandum.TabIndex = 4
        Me.btnOperandum.TabStop = False
        Me.btnOperandum.UseVisualStyleBackColor = False
        Me.btnOperandum.Visible = False
        '
        'frmSessao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.lblInstrucaoInicial)
        Me.Controls.Add(Me.lblInstrucao)
        Me.Controls.Add(Me.pnlRC)
        Me.Controls.Add(Me.lblPontos)
        Me.Controls.Add(Me.btnOperandum)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmSessao"
        Me.ShowInTaskbar = False
        Me.Text = "Sessão"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlRC.ResumeLayout(False)
        CType(Me.picRC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblInstrucaoInicial As System.Windows.Forms.Label
    Friend WithEvents lblInstrucao As System.Windows.Forms.Label
    Friend WithEvents pnlRC As System.Windows.Forms.Panel
    Friend WithEvents picRC As System.Windows.Forms.PictureBox
    Friend WithEvents btnRC As System.Windows.Forms.Button
    Friend WithEvents lblPontos As System.Windows.Forms.Label
    Friend WithEvents btnOperandum As System.Windows.Forms.Button
End Class
