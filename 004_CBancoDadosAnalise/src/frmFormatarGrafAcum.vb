' Runs a Windows Forms dialog that edits chart display options. The caller sets the public
' properties, Load copies them into the controls, and btnAceitar_Click validates the controls and
' writes them back into the same fields before closing, so the caller reads the results from the
' properties. The line style is also changed live by the combo box, so cdsLineStyleAceito keeps
' the last accepted style and btnCancel_Click restores it. The session duration box is parsed into
' intTempoAlterado by the Enter and Validated handlers, and Accept reads it from there rather than
' from the box.
Imports System.Windows.Forms.DataVisualization.Charting

Public Class frmFormatarGrafAcum


    Private intLarguraLinha As Integer

    Private blnMarcaTempo As Boolean
    Private intIncrementoTempo As Integer
    Private intDurSessao As Integer
    Private intDurSessaoMin As Integer
    Private intNovaDurSessao As Integer
    Private intRespMax As Integer


    'Títulos dos eixos
    Private blnTituloEixoX As Boolean
    Private blnTituloEixoY As Boolean
    'Marca de Reforço
    Private blnMarcaReforco As Boolean

    Private strTituloEixoX As String
    Private strTituloEixoY As String

    ''' <summary>
    ''' Last integer parsed from txtBoxDurSessao, or 0 when the text was not an integer; it is
    ''' compared against intDurSessaoMin and scaled by 60000 in btnAceitar_Click.
    ''' </summary>
    Private intTempoAlterado As Integer

    Private cdsLineStyle As DataVisualization.Charting.ChartDashStyle
    ''' <summary>
    ''' Style at the last accepted or externally set value; btnCancel_Click copies it back because
    ''' cbLineStyle_SelectedIndexChanged overwrites cdsLineStyle while the user browses the combo.
    ''' </summary>
    Private cdsLineStyleAceito As DataVisualization.Charting.ChartDashStyle
    Public Property HabilitaTituloEixoX() As Boolean
        Get
            Return blnTituloEixoX
        End Get
        Set(ByVal x As Boolean)
            blnTituloEixoX = x
        End Set
    End Property

    Public Property HabilitaTituloEixoY() As Boolean
        Get
            Return blnTituloEixoY
        End Get
        Set(ByVal y As Boolean)
            blnTituloEixoY = y
        End Set
    End Property


    Public Property TituloEixoX() As String
        Get
            Return strTituloEixoX
        End Get
        Set(ByVal titulox As String)
            strTituloEixoX = titulox
        End Set
    End Property


    Public Property TituloEixoY() As String
        Get
            Return strTituloEixoY
        End Get
        Set(ByVal titulexy As String)
            strTituloEixoY = titulexy
        End Set
    End Property


    Public Property RespostasMaximoY() As Integer
        Get
            Return intRespMax
        End Get
        Set(ByVal respostas As Integer)
            intRespMax = respostas
        End Set
    End Property

    Public Property LarguraLinha() As Integer
        Get
            Return intLarguraLinha
        End Get
        Set(ByVal largura As Integer)
            intLarguraLinha = largura
        End Set
    End Property


    Public Property DuracaoSessaoMinimo() As Integer
        Get
            Return intDurSessaoMin
        End Get
        Set(ByVal durmin As Integer)
            ' Zero or negative values are ignored and the previous minimum kept; a positive value
            ' is shown in whole units of 60000 with integer division, e.g. 1,800,000 shows as 30
            ' and 59,999 shows as 0.
            If durmin > 0 Then
                intDurSessaoMin = durmin
                lblInfoDur.Text = (intDurSessaoMin \ 60000).ToString
                Me.Refresh()
            End If
        End Set
    End Property

    Public Property DuracaoSessao() As Integer
        Get
            Return intDurSessao
        End Get
        Set(ByVal duracao As Integer)
            ' Zero or negative values are ignored, leaving the previous duration.
            If duracao > 0 Then
                intDurSessao = duracao
            End If
        End Set
    End Property

    Public Property MarcaTempo() As Boolean
        Get
            Return blnMarcaTempo
        End Get
        Set(ByVal marcatempo As Boolean)
            blnMarcaTempo = marcatempo
        End Set
    End Property

    Public Property incrementoTempo() As Integer
        Get
            Return intIncrementoTempo
        End Get
        Set(ByVal incrementoX As Integer)
            intIncrementoTempo = incrementoX
        End Set
    End Property

    Public Property NewDurSessao() As Integer
        Get
            Return intNovaDurSessao
        End Get
        Set(ByVal medicao As Integer)
            intNovaDurSessao = medicao
        End Set
    End Property

    Public Property EstiloLinhaTempo() As DataVisualization.Charting.ChartDashStyle

        Get
            Return cdsLineStyle

        End Get
        Set(ByVal linestyle As ChartDashStyle)
            ' Combo indexes 0 to 5 follow the same order used by cbLineStyle_SelectedIndexChanged
            ' and btnAceitar_Click; any other style leaves the index as it was. Changing the index
            ' raises SelectedIndexChanged, which assigns cdsLineStyle before the lines below do.
            Select Case linestyle
                Case ChartDashStyle.NotSet
                    cbLineStyle.SelectedIndex = 0
                Case ChartDashStyle.Dash
                    cbLineStyle.SelectedIndex = 1

                Case ChartDashStyle.DashDot
                    cbLineStyle.SelectedIndex = 2
                Case ChartDashStyle.DashDotDot
                    cbLineStyle.SelectedIndex = 3
                Case ChartDashStyle.Dot
                    cbLineStyle.SelectedIndex = 4
                Case ChartDashStyle.Solid
                    cbLineStyle.SelectedIndex = 5
            End Select
            cdsLineStyle = linestyle
            ' Setting the accepted copy too means a later Cancel returns to this value.
            cdsLineStyleAceito = linestyle
        End Set

    End Property

    Public Property HabilitaMarcaReforco() As Boolean
        Get
            Return blnMarcaReforco
        End Get
        Set(ByVal marcaref As Boolean)
            blnMarcaReforco = marcaref
        End Set
    End Property
    Private Sub btnAceitar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceitar.Click
        Dim mens As String = ""

        Try
            ' The text fields are converted before any field changes, so an empty or non-numeric
            ' entry, or an overflow, leaves every field as it was.
            Dim respMax As Integer = txtBoxRetornaResp.Text
            Dim incTempo As Integer = txtIncMarcaTempo.Text
            Dim novaDur As Integer = 0

            ' The typed value is compared as it stands against intDurSessaoMin and only then
            ' multiplied by 60000; e.g. intTempoAlterado 20 with minimum 15 gives 1,200,000, while
            ' 10 with minimum 15 gives 0.
            If txtBoxDurSessao.Text <> "" Then
                If intTempoAlterado >= intDurSessaoMin Then
                    novaDur = intTempoAlterado * 60000
                Else
                    novaDur = 0
                End If

            Else
                novaDur = 0
            End If

            intLarguraLinha = Convert.ToInt32(NumUpDownLargura.Value)
            blnTituloEixoX = ckbTituloEixoX.Checked

            ' A checked box with an empty title is not accepted, but the title is still cleared
            ' and the message collected so both axes are reported together.
            If ckbTituloEixoX.Checked Then
                If txtTituloEixoX.Text <> "" Then
                    strTituloEixoX = txtTituloEixoX.Text
                Else
                    strTituloEixoX = ""
                    mens = mens & "Digite um Título para o Eixo X" & Chr(13) & Chr(10)
                End If
            End If

            blnTituloEixoY = ckbTituloEixoY.Checked

            If ckbTituloEixoY.Checked Then
                If txtTituloEixoY.Text <> "" Then
                    strTituloEixoY = txtTituloEixoY.Text
                Else
                    strTituloEixoY = ""
                    mens = mens & "Digite um Título para o Eixo Y" & Chr(13) & Chr(10)
                End If
            End If

            blnMarcaReforco = ckbMarcaRef.Checked

            ' Converted at the top of the Try; empty or non-numeric text throws there.
            intRespMax = respMax

            Select Case cbLineStyle.SelectedIndex
                Case 0
                    cdsLineStyle = ChartDashStyle.NotSet
                Case 1
                    cdsLineStyle = ChartDashStyle.Dash
                Case 2
                    cdsLineStyle = ChartDashStyle.DashDot
                Case 3
                    cdsLineStyle = ChartDashStyle.DashDotDot
                Case 4
                    cdsLineStyle = ChartDashStyle.Dot
                Case 5
                    cdsLineStyle = ChartDashStyle.Solid
            End Select

            blnMarcaTempo = ckbLinhaMarcaTempo.Checked

            ' When the time mark line is off, the style is stored as NotSet whatever the combo
            ' shows.
            If blnMarcaTempo = False Then
                cdsLineStyle = ChartDashStyle.NotSet
            End If

            ' Converted at the top of the Try, like RespostasMaximoY.
            intIncrementoTempo = incTempo

            intNovaDurSessao = novaDur

            ' By this point every field has already been written; the form stays open, and only
            ' cdsLineStyleAceito is left unchanged, so a later Cancel restores just the line
            ' style.
            If mens <> "" Then
                MessageBox.Show(mens)
                Exit Sub
            End If

            cdsLineStyleAceito = cdsLineStyle
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Updates cdsLineStyle on every selection, including those made by the EstiloLinhaTempo setter
    ''' and by Load; an index of -1 leaves it unchanged.
    ''' </summary>
    Private Sub cbLineStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLineStyle.SelectedIndexChanged

        Select Case cbLineStyle.SelectedIndex
            Case 0
                cdsLineStyle = ChartDashStyle.NotSet
            Case 1
                cdsLineStyle = ChartDashStyle.Dash
            Case 2
                cdsLineStyle = ChartDashStyle.DashDot
            Case 3
                cdsLineStyle = ChartDashStyle.DashDotDot
            Case 4
                cdsLineStyle = ChartDashStyle.Dot
            Case 5
                cdsLineStyle = ChartDashStyle.Solid
        End Select
    End Sub

    Private Sub ckbLinhaMarcaTempo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        cbLineStyle.Enabled = ckbLinhaMarcaTempo.Checked

        If cbLineStyle.Enabled = False Then
            cbLineStyle.Text = ""
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Only the line style needs undoing, since the other fields are written only by
        ' btnAceitar_Click.
        cdsLineStyle = cdsLineStyleAceito
        Me.Close()
    End Sub

    Private Sub frmFormatarGrafAcum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Setting Checked raises ckbLinhaMarcaTempo_CheckedChanged_1, which sets the combo's
        ' Enabled state again from the same value.
        cbLineStyle.Enabled = blnMarcaTempo
        ckbLinhaMarcaTempo.Checked = blnMarcaTempo
        If blnMarcaTempo Then
            ' Setting SelectedIndex raises cbLineStyle_SelectedIndexChanged, which reassigns the
            ' same style to cdsLineStyle.
            Select Case cdsLineStyle
                Case ChartDashStyle.NotSet
                    cbLineStyle.SelectedIndex = 0
                Case ChartDashStyle.Dash
                    cbLineStyle.SelectedIndex = 1

                Case ChartDashStyle.DashDot
                    cbLineStyle.SelectedIndex = 2
                Case ChartDashStyle.DashDotDot
                    cbLineStyle.SelectedIndex = 3
                Case ChartDashStyle.Dot
                    cbLineStyle.SelectedIndex = 4
                Case ChartDashStyle.Solid
                    cbLineStyle.SelectedIndex = 5
            End Select


        Else
            cbLineStyle.Text = ""
        End If
        txtIncMarcaTempo.Text = intIncrementoTempo.ToString
        ' NumericUpDown rejects a value outside its Minimum and Maximum with an exception, so
        ' LarguraLinha must be set within the control's range before the form is shown.
        NumUpDownLargura.Value = intLarguraLinha
        ' Shows DuracaoSessao as the raw number, replacing the text set by the DuracaoSessaoMinimo
        ' setter.
        lblInfoDur.Text = intDurSessao.ToString
        ' The box starts at 0, so Accept gives a new duration of 0 unless the user types a value
        ' at least as large as the minimum.
        txtBoxDurSessao.Text = "0"
        txtBoxRetornaResp.Text = intRespMax.ToString
    End Sub

    Private Sub ckbTituloEixoY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbTituloEixoY.CheckedChanged
        txtTituloEixoY.Enabled = ckbTituloEixoY.Checked
    End Sub

    Private Sub ckbTituloEixoX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbTituloEixoX.CheckedChanged
        txtTituloEixoX.Enabled = ckbTituloEixoX.Checked
    End Sub

    ''' <summary>
    ''' Clicking Accept takes focus from the box, so this normally runs before btnAceitar_Click
    ''' reads intTempoAlterado.
    ''' </summary>
    Private Sub txtBoxDurSessao_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBoxDurSessao.Validated
        ' The conversion is implicit; text that is not an integer counts as 0.
        Try
            intTempoAlterado = txtBoxDurSessao.Text
        Catch ex As Exception
            intTempoAlterado = 0
        End Try

    End Sub

    ''' <summary>
    ''' Only toggles Enabled; the combo keeps its selection, and btnAceitar_Click applies NotSet
    ''' separately when the box is unchecked.
    ''' </summary>
    Private Sub ckbLinhaMarcaTempo_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckbLinhaMarcaTempo.CheckedChanged
        cbLineStyle.Enabled = ckbLinhaMarcaTempo.Checked


    End Sub

    ''' <summary>
    ''' Parsing on Enter as well gives intTempoAlterado the box's current value as soon as it gets
    ''' focus, in the same way as Validated: text that is not an integer counts as 0.
    ''' </summary>
    Private Sub txtBoxDurSessao_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBoxDurSessao.Enter
        Try
            intTempoAlterado = txtBoxDurSessao.Text
        Catch ex As Exception
            intTempoAlterado = 0
        End Try
    End Sub


End Class
