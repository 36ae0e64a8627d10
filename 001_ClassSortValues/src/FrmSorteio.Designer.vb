<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSorteio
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSorteio))
        Me.GBTipoDistribuicao = New System.Windows.Forms.GroupBox()
        Me.RBtnManual = New System.Windows.Forms.RadioButton()
        Me.RBtnCatania = New System.Windows.Forms.RadioButton()
        Me.RBtnFleshHoff = New System.Windows.Forms.RadioButton()
        Me.RBtnAleatorio = New System.Windows.Forms.RadioButton()
        Me.panelListaValores = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.btnRandomiza = New System.Windows.Forms.Button()
        Me.btnDesceValor = New System.Windows.Forms.Button()
        Me.btnSobeValor = New System.Windows.Forms.Button()
        Me.lstboxValores = New System.Windows.Forms.ListBox()
        Me.panelProgressao = New System.Windows.Forms.Panel()
        Me.lblInfoDistribuicao = New System.Windows.Forms.Label()
        Me.mtxtNElemento = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.mtxtValorMedio = New System.Windows.Forms.MaskedTextBox()
        Me.LblInfoVI = New System.Windows.Forms.Label()
        Me.btnAceitar = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnCalculaProgressao = New System.Windows.Forms.Button()
        Me.panelRandomico = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.mtxtMedioRandom = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.mtxtMinRandom = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mtxtMaxRandom = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.mtxtElementoRandom = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panelManual = New System.Windows.Forms.Panel()
        Me.lblManualMedio = New System.Windows.Forms.Label()
        Me.lblManualMin = New System.Windows.Forms.Label()
        Me.lblManualMax = New System.Windows.Forms.Label()
        Me.lblManualElementos = New System.Windows.Forms.Label()
        Me.btnDelValor = New System.Windows.Forms.Button()
        Me.btnAddValor = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.mtxManualValor = New System.Windows.Forms.MaskedTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblSomaValores = New System.Windows.Forms.Label()
        Me.GBTipoDistribuicao.SuspendLayout()
        Me.panelListaValores.SuspendLayout()
        Me.panelProgressao.SuspendLayout()
        Me.panelRandomico.SuspendLayout()
        Me.panelManual.SuspendLayout()
        Me.SuspendLayout()
        '
        'GBTipoDistribuicao
        '
        Me.GBTipoDistribuicao.Controls.Add(Me.RBtnManual)
        Me.GBTipoDistribuicao.Controls.Add(Me.RBtnCatania)
        Me.GBTipoDistribuicao.Controls.Add(Me.RBtnFleshHoff)
        Me.GBTipoDistribuicao.Controls.Add(Me.RBtnAleatorio)
        Me.GBTipoDistribuicao.Location = New System.Drawing.Point(12, 12)
        Me.GBTipoDistribuicao.Name = "GBTipoDistribuicao"
        Me.GBTipoDistribuicao.Size = New System.Drawing.Size(219, 114)
        Me.GBTipoDistribuicao.TabIndex = 0
        Me.GBTipoDistribuicao.TabStop = False
        Me.GBTipoDistribuicao.Text = "Sorteio da Distribuição"
        '
        'RBtnManual
        '
        Me.RBtnManual.AutoSize = True
        Me.RBtnManual.Location = New System.Drawing.Point(6, 88)
        Me.RBtnManual.Name = "RBtnManual"
        Me.RBtnManual.Size = New System.Drawing.Size(60, 17)
        Me.RBtnManual.TabIndex = 3
        Me.RBtnManual.TabStop = True
        Me.RBtnManual.Text = "Manual"
        Me.RBtnManual.UseVisualStyleBackColor = True
        '
        'RBtnCatania
        '
        Me.RBtnCatania.AutoSize = True
        Me.RBtnCatania.Location = New System.Drawing.Point(6, 65)
        Me.RBtnCatania.Name = "RBtnCatania"
        Me.RBtnCatania.Size = New System.Drawing.Size(208, 17)
        Me.RBtnCatania.TabIndex = 2
        Me.RBtnCatania.TabStop = True
        Me.RBtnCatania.Text = "Distribuição Catania e Reynolds (1968)"
        Me.RBtnCatania.UseVisualStyleBackColor = True
        '
        'RBtnFleshHoff
        '
        Me.RBtnFleshHoff.AutoSize = True
        Me.RBtnFleshHoff.Location = New System.Drawing.Point(6, 42)
        Me.RBtnFleshHoff.Name = "RBtnFleshHoff"
        Me.RBtnFleshHoff.Size = New System.Drawing.Size(204, 17)
        Me.RBtnFleshHoff.TabIndex = 1
        Me.RBtnFleshHoff.TabStop = True
        Me.RBtnFleshHoff.Text = "Distribuição Fleshler e Hoffman (1962)"
        Me.RBtnFleshHoff.UseVisualStyleBackColor = True
        '
        'RBtnAleatorio
        '
        Me.RBtnAleatorio.AutoSize = True
        Me.RBtnAleatorio.Location = New System.Drawing.Point(6, 19)
        Me.RBtnAleatorio.Name = "RBtnAleatorio"
        Me.RBtnAleatorio.Size = New System.Drawing.Size(66, 17)
        Me.RBtnAleatorio.TabIndex = 0
        Me.RBtnAleatorio.TabStop = True
        Me.RBtnAleatorio.Text = "Aleatório"
        Me.RBtnAleatorio.UseVisualStyleBackColor = True
        '
        'panelListaValores
        '
        Me.panelListaValores.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelListaValores.Controls.Add(Me.Button2)
        Me.panelListaValores.Controls.Add(Me.btnLimpar)
        Me.panelListaValores.Controls.Add(Me.btnRandomiza)
        Me.panelListaValores.Controls.Add(Me.btnDesceValor)
        Me.panelListaValores.Controls.Add(Me.btnSobeValor)
        Me.panelListaValores.Controls.Add(Me.lstboxValores)
        Me.panelListaValores.Enabled = False
        Me.panelListaValores.ForeColor = System.Drawing.SystemColors.WindowText
        Me.panelListaValores.Location = New System.Drawing.Point(237, 12)
        Me.panelListaValores.Name = "panelListaValores"
        Me.panelListaValores.Size = New System.Drawing.Size(211, 400)
        Me.panelListaValores.TabIndex = 2
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(143, 355)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(55, 40)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Editar"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnLimpar
        '
        Me.btnLimpar.Location = New System.Drawing.Point(3, 355)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(61, 40)
        Me.btnLimpar.TabIndex = 4
        Me.btnLimpar.Text = "Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = True
        '
        'btnRandomiza
        '
        Me.btnRandomiza.Image = CType(resources.GetObject("btnRandomiza.Image"), System.Drawing.Image)
        Me.btnRandomiza.Location = New System.Drawing.Point(70, 355)
        Me.btnRandomiza.Name = "btnRandomiza"
        Me.btnRandomiza.Size = New System.Drawing.Size(67, 40)
        Me.btnRandomiza.TabIndex = 3
        Me.btnRandomiza.UseVisualStyleBackColor = True
        '
        'btnDesceValor
        '
        Me.btnDesceValor.Image = CType(resources.GetObject("btnDesceValor.Image"), System.Drawing.Image)
        Me.btnDesceValor.Location = New System.Drawing.Point(114, 300)
        Me.btnDesceValor.Name = "btnDesceValor"
        Me.btnDesceValor.Size = New System.Drawing.Size(40, 40)
        Me.btnDesceValor.TabIndex = 2
        Me.btnDesceValor.UseVisualStyleBackColor = True
        '
        'btnSobeValor
        '
        Me.btnSobeValor.Image = CType(resources.GetObject("btnSobeValor.Image"), System.Drawing.Image)
        Me.btnSobeValor.Location = New System.Drawing.Point(59, 300)
        Me.btnSobeValor.Name = "btnSobeValor"
        Me.btnSobeValor.Size = New System.Drawing.Size(40, 40)
        Me.btnSobeValor.TabIndex = 1
        Me.btnSobeValor.UseVisualStyleBackColor = True
        '
        'lstboxValores
        '
        Me.lstboxValores.FormattingEnabled = True
        Me.lstboxValores.Location = New System.Drawing.Point(59, 3)
        Me.lstboxValores.Name = "lstboxValores"
        Me.lstboxValores.Size = New System.Drawing.Size(94, 290)
        Me.lstboxValores.TabIndex = 0
        '
        'panelProgressao
        '
        Me.panelProgressao.Controls.Add(Me.lblInfoDistribuicao)
        Me.panelProgressao.Controls.Add(Me.mtxtNElemento)
        Me.panelProgressao.Controls.Add(Me.Label2)
        Me.panelProgressao.Controls.Add(Me.mtxtValorMedio)
        Me.panelProgressao.Controls.Add(Me.LblInfoVI)
        Me.panelProgressao.Location = New System.Drawing.Point(12, 135)
        Me.panelProgressao.Name = "panelProgressao"
        Me.panelProgressao.Size = New System.Drawing.Size(210, 98)
        Me.panelProgressao.TabIndex = 1
        Me.panelProgressao.Visible = False
        '
        'lblInfoDistribuicao
        '
        Me.lblInfoDistribuicao.AutoSize = True
        Me.lblInfoDistribuicao.Location = New System.Drawing.Point(4, 7)
        Me.lblInfoDistribuicao.Name = "lblInfoDistribuicao"
        Me.lblInfoDistribuicao.Size = New System.Drawing.Size(62, 13)
        Me.lblInfoDistribuicao.TabIndex = 13
        Me.lblInfoDistribuicao.Text = "Distribuição"
        '
        'mtxtNElemento
        '
        Me.mtxtNElemento.Location = New System.Drawing.Point(99, 68)
        Me.mtxtNElemento.Mask = "00000"
        Me.mtxtNElemento.Name = "mtxtNElemento"
        Me.mtxtNElemento.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mtxtNElemento.Size = New System.Drawing.Size(39, 20)
        Me.mtxtNElemento.TabIndex = 3
        Me.mtxtNElemento.ValidatingType = GetType(Integer)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "N° de Elementos:"
        '
        'mtxtValorMedio
        '
        Me.mtxtValorMedio.Location = New System.Drawing.Point(99, 37)
        Me.mtxtValorMedio.Mask = "00000"
        Me.mtxtValorMedio.Name = "mtxtValorMedio"
        Me.mtxtValorMedio.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mtxtValorMedio.ShortcutsEnabled = False
        Me.mtxtValorMedio.Size = New System.Drawing.Size(39, 20)
        Me.mtxtValorMedio.TabIndex = 2
        '
        'LblInfoVI
        '
        Me.LblInfoVI.AutoSize = True
        Me.LblInfoVI.Location = New System.Drawing.Point(27, 40)
        Me.LblInfoVI.Name = "LblInfoVI"
        Me.LblInfoVI.Size = New System.Drawing.Size(66, 13)
        Me.LblInfoVI.TabIndex = 0
        Me.LblInfoVI.Text = "Valor Médio:"
        '
        'btnAceitar
        '
        Me.btnAceitar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAceitar.Enabled = False
        Me.btnAceitar.Image = CType(resources.GetObject("btnAceitar.Image"), System.Drawing.Image)
        Me.btnAceitar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceitar.Location = New System.Drawing.Point(345, 418)
        Me.btnAceitar.Name = "btnAceitar"
        Me.btnAceitar.Size = New System.Drawing.Size(91, 40)
        Me.btnAceitar.TabIndex = 6
        Me.btnAceitar.Tag = ""
        Me.btnAceitar.Text = "Aceitar"
        Me.btnAceitar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAceitar.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(248, 418)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(91, 40)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Tag = ""
        Me.btnCancel.Text = "Cancelar"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnCalculaProgressao
        '
        Me.btnCalculaProgressao.Image = CType(resources.GetObject("btnCalculaProgressao.Image"), System.Drawing.Image)
        Me.btnCalculaProgressao.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCalculaProgressao.Location = New System.Drawing.Point(67, 372)
        Me.btnCalculaProgressao.Name = "btnCalculaProgressao"
        Me.btnCalculaProgressao.Size = New System.Drawing.Size(91, 40)
        Me.btnCalculaProgressao.TabIndex = 9
        Me.btnCalculaProgressao.Tag = ""
        Me.btnCalculaProgressao.Text = "Calcular"
        Me.btnCalculaProgressao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCalculaProgressao.UseVisualStyleBackColor = True
        '
        'panelRandomico
        '
        Me.panelRandomico.Controls.Add(Me.Label6)
        Me.panelRandomico.Controls.Add(Me.mtxtMedioRandom)
        Me.panelRandomico.Controls.Add(Me.Label5)
        Me.panelRandomico.Controls.Add(Me.mtxtMinRandom)
        Me.panelRandomico.Controls.Add(Me.Label4)
        Me.panelRandomico.Controls.Add(Me.mtxtMaxRandom)
        Me.panelRandomico.Controls.Add(Me.Label3)
        Me.panelRandomico.Controls.Add(Me.mtxtElementoRandom)
        Me.panelRandomico.Controls.Add(Me.Label1)
        Me.panelRandomico.Location = New System.Drawing.Point(12, 132)
        Me.panelRandomico.Name = "panelRandomico"
        Me.panelRandomico.Size = New System.Drawing.Size(210, 197)
        Me.panelRandomico.TabIndex = 18
        Me.panelRandomico.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(119, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Distribuição Randômica"
        '
        'mtxtMedioRandom
        '
        Me.mtxtMedioRandom.Location = New System.Drawing.Point(119, 145)
        Me.mtxtMedioRandom.Mask = "00000"
        Me.mtxtMedioRandom.Name = "mtxtMedioRandom"
        Me.mtxtMedioRandom.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mtxtMedioRandom.Size = New System.Drawing.Size(39, 20)
        Me.mtxtMedioRandom.TabIndex = 11
        Me.mtxtMedioRandom.ValidatingType = GetType(Integer)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 149)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Valor Médio:"
        '
        'mtxtMinRandom
        '
        Me.mtxtMinRandom.Location = New System.Drawing.Point(119, 111)
        Me.mtxtMinRandom.Mask = "00000"
        Me.mtxtMinRandom.Name = "mtxtMinRandom"
        Me.mtxtMinRandom.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mtxtMinRandom.Size = New System.Drawing.Size(39, 20)
        Me.mtxtMinRandom.TabIndex = 9
        Me.mtxtMinRandom.ValidatingType = GetType(Integer)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Valor Mínimo"
        '
        'mtxtMaxRandom
        '
        Me.mtxtMaxRandom.Location = New System.Drawing.Point(119, 77)
        Me.mtxtMaxRandom.Mask = "00000"
        Me.mtxtMaxRandom.Name = "mtxtMaxRandom"
        Me.mtxtMaxRandom.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mtxtMaxRandom.Size = New System.Drawing.Size(39, 20)
        Me.mtxtMaxRandom.TabIndex = 7
        Me.mtxtMaxRandom.ValidatingType = GetType(Integer)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Valor Máximo:"
        '
        'mtxtElementoRandom
        '
        Me.mtxtElementoRandom.Location = New System.Drawing.Point(119, 43)
        Me.mtxtElementoRandom.Mask = "00000"
        Me.mtxtElementoRandom.Name = "mtxtElementoRandom"
        Me.mtxtElementoRandom.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mtxtElementoRandom.Size = New System.Drawing.Size(39, 20)
        Me.mtxtElementoRandom.TabIndex = 5
        Me.mtxtElementoRandom.ValidatingType = GetType(Integer)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "N° de Elementos:"
        '
        'panelManual
        '
        Me.panelManual.Controls.Add(Me.lblManualMedio)
        Me.panelManual.Controls.Add(Me.lblManualMin)
        Me.panelManual.Controls.Add(Me.lblManualMax)
        Me.panelManual.Controls.Add(Me.lblManualElementos)
        Me.panelManual.Controls.Add(Me.btnDelValor)
        Me.panelManual.Controls.Add(Me.btnAddValor)
        Me.panelManual.Controls.Add(Me.Label12)
        Me.panelManual.Controls.Add(Me.Label11)
        Me.panelManual.Controls.Add(Me.Label10)
        Me.panelManual.Controls.Add(Me.Label9)
        Me.panelManual.Controls.Add(Me.Label7)
        Me.panelManual.Controls.Add(Me.mtxManualValor)
        Me.panelManual.Controls.Add(Me.Label8)
        Me.panelManual.Location = New System.Drawing.Point(12, 134)
        Me.panelManual.Name = "panelManual"
        Me.panelManual.Size = New System.Drawing.Size(209, 200)
        Me.panelManual.TabIndex = 19
        Me.panelManual.Visible = False
        '
        'lblManualMedio
        '
        Me.lblManualMedio.AutoSize = True
        Me.lblManualMedio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblManualMedio.ForeColor = System.Drawing.Color.Blue
        Me.lblManualMedio.Location = New System.Drawing.Point(106, 173)
        Me.lblManualMedio.Name = "lblManualMedio"
        Me.lblManualMedio.Size = New System.Drawing.Size(23, 15)
        Me.lblManualMedio.TabIndex = 25
        Me.lblManualMedio.Text = "00"
        '
        'lblManualMin
        '
        Me.lblManualMin.AutoSize = True
        Me.lblManualMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblManualMin.ForeColor = System.Drawing.Color.Blue
        Me.lblManualMin.Location = New System.Drawing.Point(106, 146)
        Me.lblManualMin.Name = "lblManualMin"
        Me.lblManualMin.Size = New System.Drawing.Size(23, 15)
        Me.lblManualMin.TabIndex = 24
        Me.lblManualMin.Text = "00"
        '
        'lblManualMax
        '
        Me.lblManualMax.AutoSize = True
        Me.lblManualMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblManualMax.ForeColor = System.Drawing.Color.Blue
        Me.lblManualMax.Location = New System.Drawing.Point(106, 119)
        Me.lblManualMax.Name = "lblManualMax"
        Me.lblManualMax.Size = New System.Drawing.Size(23, 15)
        Me.lblManualMax.TabIndex = 23
        Me.lblManualMax.Text = "00"
        '
        'lblManualElementos
        '
        Me.lblManualElementos.AutoSize = True
        Me.lblManualElementos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblManualElementos.ForeColor = System.Drawing.Color.Blue
        Me.lblManualElementos.Location = New System.Drawing.Point(106, 92)
        Me.lblManualElementos.Name = "lblManualElementos"
        Me.lblManualElementos.Size = New System.Drawing.Size(23, 15)
        Me.lblManualElementos.TabIndex = 22
        Me.lblManualElementos.Text = "00"
        '
        'btnDelValor
        '
        Me.btnDelValor.Image = CType(resources.GetObject("btnDelValor.Image"), System.Drawing.Image)
        Me.btnDelValor.Location = New System.Drawing.Point(150, 40)
        Me.btnDelValor.Name = "btnDelValor"
        Me.btnDelValor.Size = New System.Drawing.Size(40, 40)
        Me.btnDelValor.TabIndex = 21
        Me.btnDelValor.UseVisualStyleBackColor = True
        '
        'btnAddValor
        '
        Me.btnAddValor.Image = CType(resources.GetObject("btnAddValor.Image"), System.Drawing.Image)
        Me.btnAddValor.Location = New System.Drawing.Point(98, 40)
        Me.btnAddValor.Name = "btnAddValor"
        Me.btnAddValor.Size = New System.Drawing.Size(40, 40)
        Me.btnAddValor.TabIndex = 20
        Me.btnAddValor.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(24, 173)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "Valor Médio:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(18, 146)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 13)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Valor Mínimo:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(17, 119)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Valor Máximo:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(1, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "N° de Elementos:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(143, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Inserir Valores Manualmente."
        '
        'mtxManualValor
        '
        Me.mtxManualValor.Location = New System.Drawing.Point(47, 44)
        Me.mtxManualValor.Mask = "00000"
        Me.mtxManualValor.Name = "mtxManualValor"
        Me.mtxManualValor.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mtxManualValor.Size = New System.Drawing.Size(39, 20)
        Me.mtxManualValor.TabIndex = 14
        Me.mtxManualValor.ValidatingType = GetType(Integer)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(1, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Valor:"
        '
        'lblSomaValores
        '
        Me.lblSomaValores.AutoSize = True
        Me.lblSomaValores.Location = New System.Drawing.Point(15, 349)
        Me.lblSomaValores.Name = "lblSomaValores"
        Me.lblSomaValores.Size = New System.Drawing.Size(98, 13)
        Me.lblSomaValores.TabIndex = 20
        Me.lblSomaValores.Text = "Soma dos Valores: "
        '
        'FrmSorteio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(518, 470)
        Me.Controls.Add(Me.lblSomaValores)
        Me.Controls.Add(Me.panelManual)
        Me.Controls.Add(Me.panelRandomico)
        Me.Controls.Add(Me.btnCalculaProgressao)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAceitar)
        Me.Controls.Add(Me.panelListaValores)
        Me.Controls.Add(Me.GBTipoDistribuicao)
        Me.Controls.Add(Me.panelProgressao)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSorteio"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "..:: Sorteio ::.."
        Me.GBTipoDistribuicao.ResumeLayout(False)
        Me.GBTipoDistribuicao.PerformLayout()
        Me.panelListaValores.ResumeLayout(False)
        Me.panelProgressao.ResumeLayout(False)
        Me.panelProgressao.PerformLayout()
        Me.panelRandomico.ResumeLayout(False)
        Me.panelRandomico.PerformLayout()
        Me.panelManual.ResumeLayout(False)
        Me.panelManual.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GBTipoDistribuicao As System.Windows.Forms.GroupBox
    Friend WithEvents RBtnManual As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnCatania As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnFleshHoff As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnAleatorio As System.Windows.Forms.RadioButton
    Friend WithEvents panelListaValores As System.Windows.Forms.Panel
    Friend WithEvents lstboxValores As System.Windows.Forms.ListBox
    Friend WithEvents btnSobeValor As System.Windows.Forms.Button
    Friend WithEvents btnDesceValor As System.Windows.Forms.Button
    Friend WithEvents btnRandomiza As System.Windows.Forms.Button
    Friend WithEvents panelProgressao As System.Windows.Forms.Panel
    Friend WithEvents lblInfoDistribuicao As System.Windows.Forms.Label
    Friend WithEvents mtxtNElemento As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents mtxtValorMedio As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LblInfoVI As System.Windows.Forms.Label
    Friend WithEvents btnAceitar As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnCalculaProgressao As System.Windows.Forms.Button
    Friend WithEvents panelRandomico As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents mtxtMedioRandom As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents mtxtMinRandom As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mtxtMaxRandom As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents mtxtElementoRandom As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panelManual As System.Windows.Forms.Panel
    Friend WithEvents lblManualMedio As System.Windows.Forms.Label
    Friend WithEvents lblManualMin As System.Windows.Forms.Label
    Friend WithEvents lblManualMax As System.Windows.Forms.Label
    Friend WithEvents lblManualElementos As System.Windows.Forms.Label
    Friend WithEvents btnDelValor As System.Windows.Forms.Button
    Friend WithEvents btnAddValor As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents mtxManualValor As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnLimpar As System.Windows.Forms.Button
    Friend WithEvents lblSomaValores As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
