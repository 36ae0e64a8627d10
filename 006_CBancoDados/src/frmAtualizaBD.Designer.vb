<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAtualizaBD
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAtualizaBD))
        Me.pnlAtualizaBD = New System.Windows.Forms.Panel()
        Me.btnFechar = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.pnlListaProj = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAtualizaImport = New System.Windows.Forms.Button()
        Me.chkListAtualizar = New System.Windows.Forms.CheckedListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkListProjImport = New System.Windows.Forms.CheckedListBox()
        Me.btnSelecionar = New System.Windows.Forms.Button()
        Me.pnlAtualizaBD.SuspendLayout()
        Me.pnlListaProj.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlAtualizaBD
        '
        Me.pnlAtualizaBD.Controls.Add(Me.btnFechar)
        Me.pnlAtualizaBD.Controls.Add(Me.TextBox1)
        Me.pnlAtualizaBD.Controls.Add(Me.pnlListaProj)
        Me.pnlAtualizaBD.Controls.Add(Me.btnSelecionar)
        Me.pnlAtualizaBD.Location = New System.Drawing.Point(12, 12)
        Me.pnlAtualizaBD.Name = "pnlAtualizaBD"
        Me.pnlAtualizaBD.Size = New System.Drawing.Size(527, 401)
        Me.pnlAtualizaBD.TabIndex = 0
        '
        'btnFechar
        '
        Me.btnFechar.Location = New System.Drawing.Point(386, 326)
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.Size = New System.Drawing.Size(127, 30)
        Me.btnFechar.TabIndex = 4
        Me.btnFechar.Text = "Fechar"
        Me.btnFechar.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(6, 3)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(507, 93)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        '
        'pnlListaProj
        '
        Me.pnlListaProj.Controls.Add(Me.Label3)
        Me.pnlListaProj.Controls.Add(Me.Label1)
        Me.pnlListaProj.Controls.Add(Me.btnAtualizaImport)
        Me.pnlListaProj.Controls.Add(Me.chkListAtualizar)
        Me.pnlListaProj.Controls.Add(Me.Label2)
        Me.pnlListaProj.Controls.Add(Me.chkListProjImport)
        Me.pnlListaProj.Location = New System.Drawing.Point(33, 144)
        Me.pnlListaProj.Name = "pnlListaProj"
        Me.pnlListaProj.Size = New System.Drawing.Size(347, 229)
        Me.pnlListaProj.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(173, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Atualizar:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(4, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Importar:"
        '
        'btnAtualizaImport
        '
        Me.btnAtualizaImport.Enabled = False
        Me.btnAtualizaImport.Location = New System.Drawing.Point(91, 182)
        Me.btnAtualizaImport.Name = "btnAtualizaImport"
        Me.btnAtualizaImport.Size = New System.Drawing.Size(164, 30)
        Me.btnAtualizaImport.TabIndex = 3
        Me.btnAtualizaImport.Text = "Importar / Atualizar"
        Me.btnAtualizaImport.UseVisualStyleBackColor = True
        '
        'chkListAtualizar
        '
        Me.chkListAtualizar.CheckOnClick = True
        Me.chkListAtualizar.FormattingEnabled = True
        Me.chkListAtualizar.Location = New System.Drawing.Point(176, 50)
        Me.chkListAtualizar.Name = "chkListAtualizar"
        Me.chkListAtualizar.Size = New System.Drawing.Size(163, 124)
        Me.chkListAtualizar.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Lista de Projetos"
        '
        'chkListProjImport
        '
        Me.chkListProjImport.CheckOnClick = True
        Me.chkListProjImport.FormattingEnabled = True
        Me.chkListProjImport.Location = New System.Drawing.Point(7, 50)
        Me.chkListProjImport.Name = "chkListProjImport"
        Me.chkListProjImport.Size = New System.Drawing.Size(163, 124)
        Me.chkListProjImport.TabIndex = 0
        '
        'btnSelecionar
        '
        Me.btnSelecionar.Location = New System.Drawing.Point(33, 102)
        Me.btnSelecionar.Name = "btnSelecionar"
        Me.btnSelecionar.Size = New System.Drawing.Size(170, 27)
        Me.btnSelecionar.TabIndex = 1
        Me.btnSelecionar.Text = "Selecionar Banco de Dados"
        Me.btnSelecionar.UseVisualStyleBackColor = True
        '
        'frmAtualizaBD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(546, 419)
        Me.Controls.Add(Me.pnlAtualizaBD)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAtualizaBD"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "...::: Importar / Atualizar Banco de Dados :::..."
        Me.pnlAtualizaBD.ResumeLayout(False)
        Me.pnlAtualizaBD.PerformLayout()
        Me.pnlListaProj.ResumeLayout(False)
        Me.pnlListaProj.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlAtualizaBD As System.Windows.Forms.Panel
    Friend WithEvents btnSelecionar As System.Windows.Forms.Button
    Friend WithEvents pnlListaProj As System.Windows.Forms.Panel
    Friend WithEvents chkListAtualizar As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkListProjImport As System.Windows.Forms.CheckedListBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnAtualizaImport As System.Windows.Forms.Button
    Friend WithEvents btnFechar As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
