<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackup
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
        Me.pnlBackup = New System.Windows.Forms.Panel()
        Me.gbBackup = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnFechar = New System.Windows.Forms.Button()
        Me.btnRestaurarBackUp = New System.Windows.Forms.Button()
        Me.btnBackUp = New System.Windows.Forms.Button()
        Me.btnFolderBrowserDialog = New System.Windows.Forms.Button()
        Me.txtDirBackUp = New System.Windows.Forms.TextBox()
        Me.chkbData = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.pnlBackup.SuspendLayout()
        Me.gbBackup.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBackup
        '
        Me.pnlBackup.Controls.Add(Me.gbBackup)
        Me.pnlBackup.Location = New System.Drawing.Point(12, 12)
        Me.pnlBackup.Name = "pnlBackup"
        Me.pnlBackup.Size = New System.Drawing.Size(648, 163)
        Me.pnlBackup.TabIndex = 0
        '
        'gbBackup
        '
        Me.gbBackup.Controls.Add(Me.Label2)
        Me.gbBackup.Controls.Add(Me.btnFechar)
        Me.gbBackup.Controls.Add(Me.btnRestaurarBackUp)
        Me.gbBackup.Controls.Add(Me.btnBackUp)
        Me.gbBackup.Controls.Add(Me.btnFolderBrowserDialog)
        Me.gbBackup.Controls.Add(Me.txtDirBackUp)
        Me.gbBackup.Controls.Add(Me.chkbData)
        Me.gbBackup.Controls.Add(Me.Label1)
        Me.gbBackup.Location = New System.Drawing.Point(3, 3)
        Me.gbBackup.Name = "gbBackup"
        Me.gbBackup.Size = New System.Drawing.Size(612, 157)
        Me.gbBackup.TabIndex = 0
        Me.gbBackup.TabStop = False
        Me.gbBackup.Text = "BackUp"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(6, 134)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(428, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "* Para habilitar o Botão ""Restaurar BackUp"" pressione as teclas < Alt > + < Ctrl >" & _
    " + < R > "
        '
        'btnFechar
        '
        Me.btnFechar.Location = New System.Drawing.Point(421, 98)
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.Size = New System.Drawing.Size(130, 23)
        Me.btnFechar.TabIndex = 6
        Me.btnFechar.Text = "Fechar"
        Me.btnFechar.UseVisualStyleBackColor = True
        '
        'btnRestaurarBackUp
        '
        Me.btnRestaurarBackUp.Enabled = False
        Me.btnRestaurarBackUp.Location = New System.Drawing.Point(216, 98)
        Me.btnRestaurarBackUp.Name = "btnRestaurarBackUp"
        Me.btnRestaurarBackUp.Size = New System.Drawing.Size(152, 23)
        Me.btnRestaurarBackUp.TabIndex = 5
        Me.btnRestaurarBackUp.Text = "Restaurar BackUp *"
        Me.btnRestaurarBackUp.UseVisualStyleBackColor = True
        '
        'btnBackUp
        '
        Me.btnBackUp.Location = New System.Drawing.Point(30, 98)
        Me.btnBackUp.Name = "btnBackUp"
        Me.btnBackUp.Size = New System.Drawing.Size(152, 23)
        Me.btnBackUp.TabIndex = 4
        Me.btnBackUp.Text = "BackUp"
        Me.btnBackUp.UseVisualStyleBackColor = True
        '
        'btnFolderBrowserDialog
        '
        Me.btnFolderBrowserDialog.Location = New System.Drawing.Point(443, 43)
        Me.btnFolderBrowserDialog.Name = "btnFolderBrowserDialog"
        Me.btnFolderBrowserDialog.Size = New System.Drawing.Size(43, 23)
        Me.btnFolderBrowserDialog.TabIndex = 3
        Me.btnFolderBrowserDialog.Text = "..."
        Me.btnFolderBrowserDialog.UseVisualStyleBackColor = True
        '
        'txtDirBackUp
        '
        Me.txtDirBackUp.Location = New System.Drawing.Point(9, 43)
        Me.txtDirBackUp.Name = "txtDirBackUp"
        Me.txtDirBackUp.Size = New System.Drawing.Size(428, 20)
        Me.txtDirBackUp.TabIndex = 2
        '
        'chkbData
        '
        Me.chkbData.AutoSize = True
        Me.chkbData.Location = New System.Drawing.Point(9, 72)
        Me.chkbData.Name = "chkbData"
        Me.chkbData.Size = New System.Drawing.Size(196, 17)
        Me.chkbData.TabIndex = 1
        Me.chkbData.Text = "Adicionar Data no Nome do Arquivo"
        Me.chkbData.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Escolha o Diretório para Destino: "
        '
        'frmBackup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(672, 190)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlBackup)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBackup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "...::: BackUp :::..."
        Me.pnlBackup.ResumeLayout(False)
        Me.gbBackup.ResumeLayout(False)
        Me.gbBackup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBackup As System.Windows.Forms.Panel
    Friend WithEvents gbBackup As System.Windows.Forms.GroupBox
    Friend WithEvents btnFolderBrowserDialog As System.Windows.Forms.Button
    Friend WithEvents txtDirBackUp As System.Windows.Forms.TextBox
    Friend WithEvents chkbData As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnBackUp As System.Windows.Forms.Button
    Friend WithEvents btnRestaurarBackUp As System.Windows.Forms.Button
    Friend WithEvents btnFechar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
