<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadProj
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTituloProj = New System.Windows.Forms.TextBox
        Me.txtAgFin = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtDescProj = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnCadProj = New System.Windows.Forms.Button
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.btnFecharCadProj = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(76, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Título*:"
        '
        'txtTituloProj
        '
        Me.txtTituloProj.Location = New System.Drawing.Point(120, 36)
        Me.txtTituloProj.MaxLength = 80
        Me.txtTituloProj.Name = "txtTituloProj"
        Me.txtTituloProj.Size = New System.Drawing.Size(235, 20)
        Me.txtTituloProj.TabIndex = 0
        '
        'txtAgFin
        '
        Me.txtAgFin.Location = New System.Drawing.Point(120, 73)
        Me.txtAgFin.MaxLength = 50
        Me.txtAgFin.Name = "txtAgFin"
        Me.txtAgFin.Size = New System.Drawing.Size(235, 20)
        Me.txtAgFin.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Agencia Financiadora: "
        '
        'txtDescProj
        '
        Me.txtDescProj.Location = New System.Drawing.Point(120, 109)
        Me.txtDescProj.MaxLength = 254
        Me.txtDescProj.Multiline = True
        Me.txtDescProj.Name = "txtDescProj"
        Me.txtDescProj.Size = New System.Drawing.Size(235, 71)
        Me.txtDescProj.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(56, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Descrição:"
        '
        'btnCadProj
        '
        Me.btnCadProj.Location = New System.Drawing.Point(308, 195)
        Me.btnCadProj.Name = "btnCadProj"
        Me.btnCadProj.Size = New System.Drawing.Size(83, 23)
        Me.btnCadProj.TabIndex = 3
        Me.btnCadProj.Text = "Cadastrar"
        Me.btnCadProj.UseVisualStyleBackColor = True
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(180, 195)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelar.TabIndex = 4
        Me.btnCancelar.Text = "Reset"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnFecharCadProj
        '
        Me.btnFecharCadProj.Location = New System.Drawing.Point(58, 195)
        Me.btnFecharCadProj.Name = "btnFecharCadProj"
        Me.btnFecharCadProj.Size = New System.Drawing.Size(75, 23)
        Me.btnFecharCadProj.TabIndex = 5
        Me.btnFecharCadProj.Text = "Fechar"
        Me.btnFecharCadProj.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(27, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(139, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Cadastrar Novo Projeto"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.projeto64x64
        Me.PictureBox1.Location = New System.Drawing.Point(380, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(7, 223)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "* Prenchimento obrigatório."
        '
        'frmCadProj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(456, 241)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnFecharCadProj)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnCadProj)
        Me.Controls.Add(Me.txtDescProj)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtAgFin)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTituloProj)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCadProj"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "...::: Cadastro de Projeto :::..."
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTituloProj As System.Windows.Forms.TextBox
    Friend WithEvents txtAgFin As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDescProj As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnCadProj As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnFecharCadProj As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
