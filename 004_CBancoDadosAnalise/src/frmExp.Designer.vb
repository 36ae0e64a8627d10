<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExp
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
        Me.pnlcfg = New System.Windows.Forms.Panel()
        Me.pnlIRT = New System.Windows.Forms.Panel()
        Me.pnlTand = New System.Windows.Forms.Panel()
        Me.lblOutraTand = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMarcaTand = New System.Windows.Forms.TextBox()
        Me.chkbTand = New System.Windows.Forms.CheckBox()
        Me.txtMarcaRef = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtOutro = New System.Windows.Forms.TextBox()
        Me.rdBtnOutros = New System.Windows.Forms.RadioButton()
        Me.rdBtnEspaco = New System.Windows.Forms.RadioButton()
        Me.rdBtnVirgula = New System.Windows.Forms.RadioButton()
        Me.rdBtnPontoVirgula = New System.Windows.Forms.RadioButton()
        Me.rdBtnTab = New System.Windows.Forms.RadioButton()
        Me.pnlComando = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnExportar = New System.Windows.Forms.Button()
        Me.pnlDirSalvar = New System.Windows.Forms.Panel()
        Me.btnSelDir = New System.Windows.Forms.Button()
        Me.txtDir = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.pnlcfg.SuspendLayout()
        Me.pnlIRT.SuspendLayout()
        Me.pnlTand.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlComando.SuspendLayout()
        Me.pnlDirSalvar.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlcfg
        '
        Me.pnlcfg.Controls.Add(Me.pnlIRT)
        Me.pnlcfg.Controls.Add(Me.GroupBox1)
        Me.pnlcfg.Location = New System.Drawing.Point(12, 12)
        Me.pnlcfg.Name = "pnlcfg"
        Me.pnlcfg.Size = New System.Drawing.Size(475, 135)
        Me.pnlcfg.TabIndex = 0
        '
        'pnlIRT
        '
        Me.pnlIRT.Controls.Add(Me.pnlTand)
        Me.pnlIRT.Controls.Add(Me.txtMarcaRef)
        Me.pnlIRT.Controls.Add(Me.Label3)
        Me.pnlIRT.Location = New System.Drawing.Point(228, 3)
        Me.pnlIRT.Name = "pnlIRT"
        Me.pnlIRT.Size = New System.Drawing.Size(238, 129)
        Me.pnlIRT.TabIndex = 1
        Me.pnlIRT.Visible = False
        '
        'pnlTand
        '
        Me.pnlTand.Controls.Add(Me.lblOutraTand)
        Me.pnlTand.Controls.Add(Me.Label4)
        Me.pnlTand.Controls.Add(Me.txtMarcaTand)
        Me.pnlTand.Controls.Add(Me.chkbTand)
        Me.pnlTand.Location = New System.Drawing.Point(6, 43)
        Me.pnlTand.Name = "pnlTand"
        Me.pnlTand.Size = New System.Drawing.Size(229, 73)
        Me.pnlTand.TabIndex = 3
        Me.pnlTand.Visible = False
        '
        'lblOutraTand
        '
        Me.lblOutraTand.AutoSize = True
        Me.lblOutraTand.Location = New System.Drawing.Point(35, 49)
        Me.lblOutraTand.Name = "lblOutraTand"
        Me.lblOutraTand.Size = New System.Drawing.Size(36, 13)
        Me.lblOutraTand.TabIndex = 6
        Me.lblOutraTand.Text = "Outra:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(200, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Marca de Término do Primeiro ELO Tand"
        '
        'txtMarcaTand
        '
        Me.txtMarcaTand.Location = New System.Drawing.Point(80, 46)
        Me.txtMarcaTand.Name = "txtMarcaTand"
        Me.txtMarcaTand.Size = New System.Drawing.Size(51, 20)
        Me.txtMarcaTand.TabIndex = 4
        '
        'chkbTand
        '
        Me.chkbTand.AutoSize = True
        Me.chkbTand.Location = New System.Drawing.Point(3, 23)
        Me.chkbTand.Name = "chkbTand"
        Me.chkbTand.Size = New System.Drawing.Size(181, 17)
        Me.chkbTand.TabIndex = 3
        Me.chkbTand.Text = "Usar a mesma marca do Reforço"
        Me.chkbTand.UseVisualStyleBackColor = True
        '
        'txtMarcaRef
        '
        Me.txtMarcaRef.Location = New System.Drawing.Point(105, 12)
        Me.txtMarcaRef.Name = "txtMarcaRef"
        Me.txtMarcaRef.Size = New System.Drawing.Size(46, 20)
        Me.txtMarcaRef.TabIndex = 1
        Me.txtMarcaRef.Text = "*"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Marca do Reforço:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtOutro)
        Me.GroupBox1.Controls.Add(Me.rdBtnOutros)
        Me.GroupBox1.Controls.Add(Me.rdBtnEspaco)
        Me.GroupBox1.Controls.Add(Me.rdBtnVirgula)
        Me.GroupBox1.Controls.Add(Me.rdBtnPontoVirgula)
        Me.GroupBox1.Controls.Add(Me.rdBtnTab)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(199, 129)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Delimitadores:"
        '
        'txtOutro
        '
        Me.txtOutro.Enabled = False
        Me.txtOutro.Location = New System.Drawing.Point(73, 96)
        Me.txtOutro.Name = "txtOutro"
        Me.txtOutro.Size = New System.Drawing.Size(38, 20)
        Me.txtOutro.TabIndex = 5
        '
        'rdBtnOutros
        '
        Me.rdBtnOutros.AutoSize = True
        Me.rdBtnOutros.Location = New System.Drawing.Point(12, 97)
        Me.rdBtnOutros.Name = "rdBtnOutros"
        Me.rdBtnOutros.Size = New System.Drawing.Size(59, 17)
        Me.rdBtnOutros.TabIndex = 4
        Me.rdBtnOutros.Text = "Outros:"
        Me.rdBtnOutros.UseVisualStyleBackColor = True
        '
        'rdBtnEspaco
        '
        Me.rdBtnEspaco.AutoSize = True
        Me.rdBtnEspaco.Location = New System.Drawing.Point(12, 79)
        Me.rdBtnEspaco.Name = "rdBtnEspaco"
        Me.rdBtnEspaco.Size = New System.Drawing.Size(61, 17)
        Me.rdBtnEspaco.TabIndex = 3
        Me.rdBtnEspaco.Text = "Espaço"
        Me.rdBtnEspaco.UseVisualStyleBackColor = True
        '
        'rdBtnVirgula
        '
        Me.rdBtnVirgula.AutoSize = True
        Me.rdBtnVirgula.Location = New System.Drawing.Point(12, 61)
        Me.rdBtnVirgula.Name = "rdBtnVirgula"
        Me.rdBtnVirgula.Size = New System.Drawing.Size(59, 17)
        Me.rdBtnVirgula.TabIndex = 2
        Me.rdBtnVirgula.Text = "Vírgula"
        Me.rdBtnVirgula.UseVisualStyleBackColor = True
        '
        'rdBtnPontoVirgula
        '
        Me.rdBtnPontoVirgula.AutoSize = True
        Me.rdBtnPontoVirgula.Location = New System.Drawing.Point(12, 43)
        Me.rdBtnPontoVirgula.Name = "rdBtnPontoVirgula"
        Me.rdBtnPontoVirgula.Size = New System.Drawing.Size(99, 17)
        Me.rdBtnPontoVirgula.TabIndex = 1
        Me.rdBtnPontoVirgula.Text = "Ponto e Vírgula"
        Me.rdBtnPontoVirgula.UseVisualStyleBackColor = True
        '
        'rdBtnTab
        '
        Me.rdBtnTab.AutoSize = True
        Me.rdBtnTab.Checked = True
        Me.rdBtnTab.Location = New System.Drawing.Point(12, 25)
        Me.rdBtnTab.Name = "rdBtnTab"
        Me.rdBtnTab.Size = New System.Drawing.Size(76, 17)
        Me.rdBtnTab.TabIndex = 0
        Me.rdBtnTab.TabStop = True
        Me.rdBtnTab.Text = "Tabulação"
        Me.rdBtnTab.UseVisualStyleBackColor = True
        '
        'pnlComando
        '
        Me.pnlComando.Controls.Add(Me.btnCancel)
        Me.pnlComando.Controls.Add(Me.btnExportar)
        Me.pnlComando.Location = New System.Drawing.Point(12, 268)
        Me.pnlComando.Name = "pnlComando"
        Me.pnlComando.Size = New System.Drawing.Size(475, 57)
        Me.pnlComando.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(104, 18)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancelar"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnExportar
        '
        Me.btnExportar.Location = New System.Drawing.Point(296, 18)
        Me.btnExportar.Name = "btnExportar"
        Me.btnExportar.Size = New System.Drawing.Size(75, 23)
        Me.btnExportar.TabIndex = 0
        Me.btnExportar.Text = "Exportar"
        Me.btnExportar.UseVisualStyleBackColor = True
        '
        'pnlDirSalvar
        '
        Me.pnlDirSalvar.Controls.Add(Me.btnSelDir)
        Me.pnlDirSalvar.Controls.Add(Me.txtDir)
        Me.pnlDirSalvar.Controls.Add(Me.Label2)
        Me.pnlDirSalvar.Controls.Add(Me.txtName)
        Me.pnlDirSalvar.Controls.Add(Me.Label1)
        Me.pnlDirSalvar.Location = New System.Drawing.Point(12, 153)
        Me.pnlDirSalvar.Name = "pnlDirSalvar"
        Me.pnlDirSalvar.Size = New System.Drawing.Size(475, 109)
        Me.pnlDirSalvar.TabIndex = 2
        '
        'btnSelDir
        '
        Me.btnSelDir.Location = New System.Drawing.Point(377, 56)
        Me.btnSelDir.Name = "btnSelDir"
        Me.btnSelDir.Size = New System.Drawing.Size(75, 23)
        Me.btnSelDir.TabIndex = 5
        Me.btnSelDir.Text = "Selecionar"
        Me.btnSelDir.UseVisualStyleBackColor = True
        '
        'txtDir
        '
        Me.txtDir.Location = New System.Drawing.Point(104, 59)
        Me.txtDir.Name = "txtDir"
        Me.txtDir.Size = New System.Drawing.Size(267, 20)
        Me.txtDir.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(31, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Localização:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(104, 17)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(267, 20)
        Me.txtName.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Nome do Arquivo: "
        '
        'frmExp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(515, 340)
        Me.Controls.Add(Me.pnlDirSalvar)
        Me.Controls.Add(Me.pnlComando)
        Me.Controls.Add(Me.pnlcfg)
        Me.Name = "frmExp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "...::: Exportar para Arquivo Txt :::..."
        Me.pnlcfg.ResumeLayout(False)
        Me.pnlIRT.ResumeLayout(False)
        Me.pnlIRT.PerformLayout()
        Me.pnlTand.ResumeLayout(False)
        Me.pnlTand.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlComando.ResumeLayout(False)
        Me.pnlDirSalvar.ResumeLayout(False)
        Me.pnlDirSalvar.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlcfg As Panel
    Friend WithEvents pnlComando As Panel
    Friend WithEvents pnlDirSalvar As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents btnSelDir As Button
    Friend WithEvents txtDir As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtName As TextBox
    Friend WithEvents FolderBrowserDialog As FolderBrowserDialog
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnExportar As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents txtOutro As TextBox
    Friend WithEvents rdBtnOutros As RadioButton
    Friend WithEvents rdBtnEspaco As RadioButton
    Friend WithEvents rdBtnVirgula As RadioButton
    Friend WithEvents rdBtnPontoVirgula As RadioButton
    Friend WithEvents rdBtnTab As RadioButton
    Friend WithEvents pnlIRT As Panel
    Friend WithEvents pnlTand As Panel
    Friend WithEvents lblOutraTand As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtMarcaTand As TextBox
    Friend WithEvents chkbTand As CheckBox
    Friend WithEvents txtMarcaRef As TextBox
    Friend WithEvents Label3 As Label
End Class
