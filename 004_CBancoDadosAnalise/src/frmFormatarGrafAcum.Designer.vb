<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFormatarGrafAcum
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
        Me.pnlFormatGraf = New System.Windows.Forms.Panel()
        Me.NumUpDownLargura = New System.Windows.Forms.NumericUpDown()
        Me.lblLarguraLinha = New System.Windows.Forms.Label()
        Me.grpbMarcaTempo = New System.Windows.Forms.GroupBox()
        Me.cbLineStyle = New System.Windows.Forms.ComboBox()
        Me.lblStyleLinhaGrid = New System.Windows.Forms.Label()
        Me.txtBoxDurSessao = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblInfoTempoSessao2 = New System.Windows.Forms.Label()
        Me.lblInfoDur = New System.Windows.Forms.Label()
        Me.lblInfoTempoSessao = New System.Windows.Forms.Label()
        Me.ckbLinhaMarcaTempo = New System.Windows.Forms.CheckBox()
        Me.txtIncMarcaTempo = New System.Windows.Forms.TextBox()
        Me.lblInfoMarcatempo = New System.Windows.Forms.Label()
        Me.grpbTituloEixos = New System.Windows.Forms.GroupBox()
        Me.txtTituloEixoX = New System.Windows.Forms.TextBox()
        Me.txtTituloEixoY = New System.Windows.Forms.TextBox()
        Me.ckbTituloEixoX = New System.Windows.Forms.CheckBox()
        Me.ckbTituloEixoY = New System.Windows.Forms.CheckBox()
        Me.ckbMarcaRef = New System.Windows.Forms.CheckBox()
        Me.txtBoxRetornaResp = New System.Windows.Forms.TextBox()
        Me.lblInfoRecuar = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnAceitar = New System.Windows.Forms.Button()
        Me.pnlFormatGraf.SuspendLayout()
        CType(Me.NumUpDownLargura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpbMarcaTempo.SuspendLayout()
        Me.grpbTituloEixos.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlFormatGraf
        '
        Me.pnlFormatGraf.Controls.Add(Me.NumUpDownLargura)
        Me.pnlFormatGraf.Controls.Add(Me.lblLarguraLinha)
        Me.pnlFormatGraf.Controls.Add(Me.grpbMarcaTempo)
        Me.pnlFormatGraf.Controls.Add(Me.grpbTituloEixos)
        Me.pnlFormatGraf.Controls.Add(Me.ckbMarcaRef)
        Me.pnlFormatGraf.Controls.Add(Me.txtBoxRetornaResp)
        Me.pnlFormatGraf.Controls.Add(Me.lblInfoRecuar)
        Me.pnlFormatGraf.Location = New System.Drawing.Point(12, 12)
        Me.pnlFormatGraf.Name = "pnlFormatGraf"
        Me.pnlFormatGraf.Size = New System.Drawing.Size(535, 236)
        Me.pnlFormatGraf.TabIndex = 0
        '
        'NumUpDownLargura
        '
        Me.NumUpDownLargura.Location = New System.Drawing.Point(430, 202)
        Me.NumUpDownLargura.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NumUpDownLargura.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumUpDownLargura.Name = "NumUpDownLargura"
        Me.NumUpDownLargura.Size = New System.Drawing.Size(39, 20)
        Me.NumUpDownLargura.TabIndex = 20
        Me.NumUpDownLargura.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblLarguraLinha
        '
        Me.lblLarguraLinha.AutoSize = True
        Me.lblLarguraLinha.Location = New System.Drawing.Point(266, 209)
        Me.lblLarguraLinha.Name = "lblLarguraLinha"
        Me.lblLarguraLinha.Size = New System.Drawing.Size(137, 13)
        Me.lblLarguraLinha.TabIndex = 19
        Me.lblLarguraLinha.Text = "Largura da Linha do gráfico"
        '
        'grpbMarcaTempo
        '
        Me.grpbMarcaTempo.Controls.Add(Me.cbLineStyle)
        Me.grpbMarcaTempo.Controls.Add(Me.lblStyleLinhaGrid)
        Me.grpbMarcaTempo.Controls.Add(Me.txtBoxDurSessao)
        Me.grpbMarcaTempo.Controls.Add(Me.Label1)
        Me.grpbMarcaTempo.Controls.Add(Me.lblInfoTempoSessao2)
        Me.grpbMarcaTempo.Controls.Add(Me.lblInfoDur)
        Me.grpbMarcaTempo.Controls.Add(Me.lblInfoTempoSessao)
        Me.grpbMarcaTempo.Controls.Add(Me.ckbLinhaMarcaTempo)
        Me.grpbMarcaTempo.Controls.Add(Me.txtIncMarcaTempo)
        Me.grpbMarcaTempo.Controls.Add(Me.lblInfoMarcatempo)
        Me.grpbMarcaTempo.Location = New System.Drawing.Point(259, 14)
        Me.grpbMarcaTempo.Name = "grpbMarcaTempo"
        Me.grpbMarcaTempo.Size = New System.Drawing.Size(261, 171)
        Me.grpbMarcaTempo.TabIndex = 16
        Me.grpbMarcaTempo.TabStop = False
        Me.grpbMarcaTempo.Text = "Marcação do Tempo (eixo x)"
        '
        'cbLineStyle
        '
        Me.cbLineStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLineStyle.FormattingEnabled = True
        Me.cbLineStyle.Items.AddRange(New Object() {"Nenhum", "Tracejado", "Traço ponto", "Traço ponto ponto", "Pontilhado", "Solido"})
        Me.cbLineStyle.Location = New System.Drawing.Point(92, 45)
        Me.cbLineStyle.Name = "cbLineStyle"
        Me.cbLineStyle.Size = New System.Drawing.Size(136, 21)
        Me.cbLineStyle.TabIndex = 25
        '
        'lblStyleLinhaGrid
        '
        Me.lblStyleLinhaGrid.AutoSize = True
        Me.lblStyleLinhaGrid.Location = New System.Drawing.Point(7, 53)
        Me.lblStyleLinhaGrid.Name = "lblStyleLinhaGrid"
        Me.lblStyleLinhaGrid.Size = New System.Drawing.Size(79, 13)
        Me.lblStyleLinhaGrid.TabIndex = 24
        Me.lblStyleLinhaGrid.Text = "Estilo da Linha:"
        '
        'txtBoxDurSessao
        '
        Me.txtBoxDurSessao.Location = New System.Drawing.Point(130, 138)
        Me.txtBoxDurSessao.Name = "txtBoxDurSessao"
        Me.txtBoxDurSessao.Size = New System.Drawing.Size(50, 20)
        Me.txtBoxDurSessao.TabIndex = 23
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(187, 141)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "min."
        '
        'lblInfoTempoSessao2
        '
        Me.lblInfoTempoSessao2.AutoSize = True
        Me.lblInfoTempoSessao2.Location = New System.Drawing.Point(7, 145)
        Me.lblInfoTempoSessao2.Name = "lblInfoTempoSessao2"
        Me.lblInfoTempoSessao2.Size = New System.Drawing.Size(121, 13)
        Me.lblInfoTempoSessao2.TabIndex = 21
        Me.lblInfoTempoSessao2.Text = "Aumentar duração para:"
        '
        'lblInfoDur
        '
        Me.lblInfoDur.AutoSize = True
        Me.lblInfoDur.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblInfoDur.Location = New System.Drawing.Point(185, 112)
        Me.lblInfoDur.Name = "lblInfoDur"
        Me.lblInfoDur.Size = New System.Drawing.Size(43, 13)
        Me.lblInfoDur.TabIndex = 20
        Me.lblInfoDur.Text = "XX min."
        '
        'lblInfoTempoSessao
        '
        Me.lblInfoTempoSessao.AutoSize = True
        Me.lblInfoTempoSessao.Location = New System.Drawing.Point(7, 112)
        Me.lblInfoTempoSessao.Name = "lblInfoTempoSessao"
        Me.lblInfoTempoSessao.Size = New System.Drawing.Size(172, 13)
        Me.lblInfoTempoSessao.TabIndex = 19
        Me.lblInfoTempoSessao.Text = "O tempo de duração da sessão foi:"
        '
        'ckbLinhaMarcaTempo
        '
        Me.ckbLinhaMarcaTempo.AutoSize = True
        Me.ckbLinhaMarcaTempo.Location = New System.Drawing.Point(10, 26)
        Me.ckbLinhaMarcaTempo.Name = "ckbLinhaMarcaTempo"
        Me.ckbLinhaMarcaTempo.Size = New System.Drawing.Size(155, 17)
        Me.ckbLinhaMarcaTempo.TabIndex = 16
        Me.ckbLinhaMarcaTempo.Text = "Linha para marcar o tempo."
        Me.ckbLinhaMarcaTempo.UseVisualStyleBackColor = True
        '
        'txtIncMarcaTempo
        '
        Me.txtIncMarcaTempo.Location = New System.Drawing.Point(181, 72)
        Me.txtIncMarcaTempo.Name = "txtIncMarcaTempo"
        Me.txtIncMarcaTempo.Size = New System.Drawing.Size(47, 20)
        Me.txtIncMarcaTempo.TabIndex = 15
        '
        'lblInfoMarcatempo
        '
        Me.lblInfoMarcatempo.AutoSize = True
        Me.lblInfoMarcatempo.Location = New System.Drawing.Point(10, 79)
        Me.lblInfoMarcatempo.Name = "lblInfoMarcatempo"
        Me.lblInfoMarcatempo.Size = New System.Drawing.Size(162, 13)
        Me.lblInfoMarcatempo.TabIndex = 14
        Me.lblInfoMarcatempo.Text = "Incremento da Marca do Tempo:"
        '
        'grpbTituloEixos
        '
        Me.grpbTituloEixos.Controls.Add(Me.txtTituloEixoX)
        Me.grpbTituloEixos.Controls.Add(Me.txtTituloEixoY)
        Me.grpbTituloEixos.Controls.Add(Me.ckbTituloEixoX)
        Me.grpbTituloEixos.Controls.Add(Me.ckbTituloEixoY)
        Me.grpbTituloEixos.Location = New System.Drawing.Point(6, 14)
        Me.grpbTituloEixos.Name = "grpbTituloEixos"
        Me.grpbTituloEixos.Size = New System.Drawing.Size(238, 156)
        Me.grpbTituloEixos.TabIndex = 15
        Me.grpbTituloEixos.TabStop = False
        Me.grpbTituloEixos.Text = "Título dos Eixos"
        '
        'txtTituloEixoX
        '
        Me.txtTituloEixoX.Enabled = False
        Me.txtTituloEixoX.Location = New System.Drawing.Point(19, 125)
        Me.txtTituloEixoX.Name = "txtTituloEixoX"
        Me.txtTituloEixoX.Size = New System.Drawing.Size(214, 20)
        Me.txtTituloEixoX.TabIndex = 3
        Me.txtTituloEixoX.Text = "Tempo (min.)"
        '
        'txtTituloEixoY
        '
        Me.txtTituloEixoY.Enabled = False
        Me.txtTituloEixoY.Location = New System.Drawing.Point(19, 62)
        Me.txtTituloEixoY.Name = "txtTituloEixoY"
        Me.txtTituloEixoY.Size = New System.Drawing.Size(214, 20)
        Me.txtTituloEixoY.TabIndex = 2
        Me.txtTituloEixoY.Text = "Respostas"
        '
        'ckbTituloEixoX
        '
        Me.ckbTituloEixoX.AutoSize = True
        Me.ckbTituloEixoX.Location = New System.Drawing.Point(6, 93)
        Me.ckbTituloEixoX.Name = "ckbTituloEixoX"
        Me.ckbTituloEixoX.Size = New System.Drawing.Size(183, 17)
        Me.ckbTituloEixoX.TabIndex = 1
        Me.ckbTituloEixoX.Text = "Habilitar Título Eixo de Tempo (x)"
        Me.ckbTituloEixoX.UseVisualStyleBackColor = True
        '
        'ckbTituloEixoY
        '
        Me.ckbTituloEixoY.AutoSize = True
        Me.ckbTituloEixoY.Location = New System.Drawing.Point(6, 31)
        Me.ckbTituloEixoY.Name = "ckbTituloEixoY"
        Me.ckbTituloEixoY.Size = New System.Drawing.Size(205, 17)
        Me.ckbTituloEixoY.TabIndex = 0
        Me.ckbTituloEixoY.Text = "Habilitar Título Eixo das Respostas (y)"
        Me.ckbTituloEixoY.UseVisualStyleBackColor = True
        '
        'ckbMarcaRef
        '
        Me.ckbMarcaRef.AutoSize = True
        Me.ckbMarcaRef.Checked = True
        Me.ckbMarcaRef.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckbMarcaRef.Location = New System.Drawing.Point(12, 182)
        Me.ckbMarcaRef.Name = "ckbMarcaRef"
        Me.ckbMarcaRef.Size = New System.Drawing.Size(103, 17)
        Me.ckbMarcaRef.TabIndex = 14
        Me.ckbMarcaRef.Text = "Marcar Reforço."
        Me.ckbMarcaRef.UseVisualStyleBackColor = True
        '
        'txtBoxRetornaResp
        '
        Me.txtBoxRetornaResp.Location = New System.Drawing.Point(205, 206)
        Me.txtBoxRetornaResp.Name = "txtBoxRetornaResp"
        Me.txtBoxRetornaResp.Size = New System.Drawing.Size(34, 20)
        Me.txtBoxRetornaResp.TabIndex = 11
        Me.txtBoxRetornaResp.Text = "300"
        '
        'lblInfoRecuar
        '
        Me.lblInfoRecuar.AutoSize = True
        Me.lblInfoRecuar.Location = New System.Drawing.Point(9, 209)
        Me.lblInfoRecuar.Name = "lblInfoRecuar"
        Me.lblInfoRecuar.Size = New System.Drawing.Size(192, 13)
        Me.lblInfoRecuar.TabIndex = 10
        Me.lblInfoRecuar.Text = "Número Máximo de Respostas eixo (Y):"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnAceitar)
        Me.Panel1.Location = New System.Drawing.Point(12, 254)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(535, 59)
        Me.Panel1.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(126, 16)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancelar"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnAceitar
        '
        Me.btnAceitar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAceitar.Location = New System.Drawing.Point(312, 16)
        Me.btnAceitar.Name = "btnAceitar"
        Me.btnAceitar.Size = New System.Drawing.Size(75, 23)
        Me.btnAceitar.TabIndex = 0
        Me.btnAceitar.Text = "Aceitar"
        Me.btnAceitar.UseVisualStyleBackColor = True
        '
        'frmFormatarGrafAcum
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(560, 332)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlFormatGraf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFormatarGrafAcum"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuração do Gráfico Cumulativo"
        Me.pnlFormatGraf.ResumeLayout(False)
        Me.pnlFormatGraf.PerformLayout()
        CType(Me.NumUpDownLargura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpbMarcaTempo.ResumeLayout(False)
        Me.grpbMarcaTempo.PerformLayout()
        Me.grpbTituloEixos.ResumeLayout(False)
        Me.grpbTituloEixos.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlFormatGraf As System.Windows.Forms.Panel
    Friend WithEvents txtBoxRetornaResp As System.Windows.Forms.TextBox
    Friend WithEvents lblInfoRecuar As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAceitar As System.Windows.Forms.Button
    Friend WithEvents ckbMarcaRef As System.Windows.Forms.CheckBox
    Friend WithEvents grpbTituloEixos As System.Windows.Forms.GroupBox
    Friend WithEvents txtTituloEixoX As System.Windows.Forms.TextBox
    Friend WithEvents txtTituloEixoY As System.Windows.Forms.TextBox
    Friend WithEvents ckbTituloEixoX As System.Windows.Forms.CheckBox
    Friend WithEvents ckbTituloEixoY As System.Windows.Forms.CheckBox
    Friend WithEvents grpbMarcaTempo As System.Windows.Forms.GroupBox
    Friend WithEvents cbLineStyle As System.Windows.Forms.ComboBox
    Friend WithEvents lblStyleLinhaGrid As System.Windows.Forms.Label
    Friend WithEvents txtBoxDurSessao As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblInfoTempoSessao2 As System.Windows.Forms.Label
    Friend WithEvents lblInfoDur As System.Windows.Forms.Label
    Friend WithEvents lblInfoTempoSessao As System.Windows.Forms.Label
    Friend WithEvents ckbLinhaMarcaTempo As System.Windows.Forms.CheckBox
    Friend WithEvents txtIncMarcaTempo As System.Windows.Forms.TextBox
    Friend WithEvents lblInfoMarcatempo As System.Windows.Forms.Label
    Friend WithEvents NumUpDownLargura As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLarguraLinha As System.Windows.Forms.Label
End Class
