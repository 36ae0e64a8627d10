' Stand-in for System.Windows.Forms.DataVisualization.Charting.Chart (the .NET Framework's chart
' control, System.Windows.Forms.DataVisualization.dll): Mono's copy throws NotImplementedException
' as soon as a ChartArea is added. It keeps what 004_CBancoDadosAnalise sets and draws a plain plot
' of it: axes, FastLine and Point series, custom labels, line annotations and axis titles.

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public ReadOnly Property ChartAreas As New ChartAreaCollection
        Public ReadOnly Property Series As New SeriesCollection
        ''' <summary>
        ''' Legends are only stored here and never drawn, while the real Chart draws a legend
        ''' listing each series whose IsVisibleInLegend is true.
        ''' </summary>
        Public ReadOnly Property Legends As New LegendCollection
        Public ReadOnly Property Annotations As New AnnotationCollection

        Public Sub New()
            BackColor = Color.White
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Sub SaveImage(ByVal imageFileName As String, ByVal format As ChartImageFormat)
            Using bmp As Bitmap = Imagem()
                bmp.Save(imageFileName, FormatoImagem(format))
            End Using
        End Sub

        Public Sub SaveImage(ByVal imageStream As IO.Stream, ByVal format As Imaging.ImageFormat)
            Using bmp As Bitmap = Imagem()
                bmp.Save(imageStream, format)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Desenha(e.Graphics)
        End Sub

        Private Function Imagem() As Bitmap
            Dim bmp As New Bitmap(Width, Height)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(BackColor)
                Desenha(g)
            End Using
            Return bmp
        End Function

        Private Shared Function FormatoImagem(ByVal formato As ChartImageFormat) As Imaging.ImageFormat
            Select Case formato
                Case ChartImageFormat.Jpeg : Return Imaging.ImageFormat.Jpeg
                Case ChartImageFormat.Png : Return Imaging.ImageFormat.Png
                Case ChartImageFormat.Tiff : Return Imaging.ImageFormat.Tiff
                Case ChartImageFormat.Gif : Return Imaging.ImageFormat.Gif
                Case ChartImageFormat.Emf : Return Imaging.ImageFormat.Emf
                Case Else : Return Imaging.ImageFormat.Bmp
            End Select
        End Function

        ' Rectangle of pos (percent) inside ret.
        Private Shared Function Retangulo(ByVal pos As ElementPosition, ByVal ret As RectangleF) As RectangleF
            Return New RectangleF(ret.X + ret.Width * pos.X / 100, ret.Y + ret.Height * pos.Y / 100, ret.Width * pos.Width / 100, ret.Height * pos.Height / 100)
        End Function

        ' Step of about five labels over the range.
        Private Shared Function Passo(ByVal faixa As Double) As Double
            Dim bruto As Double = faixa / 5
            Dim mag As Double = Math.Pow(10, Math.Floor(Math.Log10(bruto)))
            Dim n As Double = bruto / mag
            If n <= 1 Then Return mag
            If n <= 2 Then Return 2 * mag
            If n <= 5 Then Return 5 * mag
            Return 10 * mag
        End Function

        Private Shared Function Caneta(ByVal estilo As ChartDashStyle) As Pen
            Dim p As New Pen(Color.Gray)
            Select Case estilo
                Case ChartDashStyle.Dash : p.DashStyle = Drawing2D.DashStyle.Dash
                Case ChartDashStyle.DashDot : p.DashStyle = Drawing2D.DashStyle.DashDot
                Case ChartDashStyle.DashDotDot : p.DashStyle = Drawing2D.DashStyle.DashDotDot
                Case ChartDashStyle.Dot : p.DashStyle = Drawing2D.DashStyle.Dot
            End Select
            Return p
        End Function

        Private Sub Desenha(ByVal g As Graphics)
            For Each area As ChartArea In ChartAreas
                Dim intA As Integer = ChartAreas.IndexOf(area)
                ' Automatic areas share the chart's height.
                Dim retArea As New RectangleF(0, Height * intA / ChartAreas.Count, Width, Height / ChartAreas.Count)
                If Not area.Position.Auto Then retArea = Retangulo(area.Position, New RectangleF(0, 0, Width, Height))
                ' An automatic inner plot keeps fixed pixel margins here (60 left, 10 top, 10
                ' right, 50 below), while the real Chart sizes its margins from the measured
                ' labels and titles.
                Dim retPlot As New RectangleF(retArea.X + 60, retArea.Y + 10, retArea.Width - 70, retArea.Height - 60)
                If Not area.InnerPlotPosition.Auto Then retPlot = Retangulo(area.InnerPlotPosition, retArea)
                If retPlot.Width <= 0 OrElse retPlot.Height <= 0 Then Continue For

                Dim lstSeries = Series.Where(Function(s) s.ChartArea = area.Name OrElse (s.ChartArea = "" AndAlso intA = 0)).ToList()
                Dim pontos = lstSeries.SelectMany(Function(s) s.Points).ToList()

                Dim xMin As Double = area.AxisX.Minimum, xMax As Double = area.AxisX.Maximum
                Dim yMin As Double = area.AxisY.Minimum, yMax As Double = area.AxisY.Maximum
                If Double.IsNaN(xMin) Then xMin = If(pontos.Count > 0, Math.Min(0, pontos.Min(Function(p) p.XValue)), 0)
                If Double.IsNaN(xMax) Then xMax = If(pontos.Count > 0, pontos.Max(Function(p) p.XValue), 1)
                If Double.IsNaN(yMin) Then yMin = If(pontos.Count > 0, Math.Min(0, pontos.Min(Function(p) p.YValor)), 0)
                If Double.IsNaN(yMax) Then yMax = If(pontos.Count > 0, pontos.Max(Function(p) p.YValor), 1)
                If xMax <= xMin Then xMax = xMin + 1
                If yMax <= yMin Then yMax = yMin + 1

                Dim px As Func(Of Double, Single) = Function(x) CSng(retPlot.Left + (x - xMin) / (xMax - xMin) * retPlot.Width)
                Dim py As Func(Of Double, Single) = Function(y) CSng(retPlot.Bottom - (y - yMin) / (yMax - yMin) * retPlot.Height)

                Dim fonteX As Font = area.AxisX.LabelStyle.Font
                Dim fonteY As Font = area.AxisY.LabelStyle.Font
                Dim altLinha As Single = fonteX.GetHeight(g) + 4
                Dim centro As New StringFormat With {.Alignment = StringAlignment.Center}
                Dim direita As New StringFormat With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center}

                ' Y axis: automatic labels, ticks and grid.
                Dim largLabelY As Single = 0
                Dim passoY As Double = Passo(yMax - yMin)
                For intI As Integer = 0 To CInt(Math.Floor((yMax - yMin) / passoY))
                    Dim y As Double = yMin + intI * passoY
                    Dim texto As String = y.ToString("G10")
                    largLabelY = Math.Max(largLabelY, g.MeasureString(texto, fonteY).Width)
                    If area.AxisY.MajorGrid.Enabled AndAlso area.AxisY.MajorGrid.LineDashStyle <> ChartDashStyle.NotSet Then
                        Using p As Pen = Caneta(area.AxisY.MajorGrid.LineDashStyle)
                            g.DrawLine(p, retPlot.Left, py(y), retPlot.Right, py(y))
                        End Using
                    End If
                    If area.AxisY.MajorTickMark.Enabled Then g.DrawLine(Pens.Black, retPlot.Left - 4, py(y), retPlot.Left, py(y))
                    g.DrawString(texto, fonteY, Brushes.Black, retPlot.Left - 5, py(y), direita)
                Next

                ' X axis: the custom labels, or automatic ones when there are none.
                Dim intLinhas As Integer = 1
                If area.AxisX.CustomLabels.Count > 0 Then
                    For Each cl As CustomLabel In area.AxisX.CustomLabels
                        Dim xCentro As Single = px((cl.De + cl.Ate) / 2)
                        If xCentro < retPlot.Left - 1 OrElse xCentro > retPlot.Right + 1 Then Continue For
                        If cl.GridTicks = GridTickTypes.All AndAlso area.AxisX.MajorGrid.Enabled AndAlso area.AxisX.MajorGrid.LineDashStyle <> ChartDashStyle.NotSet Then
                            Using p As Pen = Caneta(area.AxisX.MajorGrid.LineDashStyle)
                                g.DrawLine(p, xCentro, retPlot.Top, xCentro, retPlot.Bottom)
                            End Using
                        End If
                        If cl.GridTicks <> GridTickTypes.None AndAlso area.AxisX.MajorTickMark.Enabled Then g.DrawLine(Pens.Black, xCentro, retPlot.Bottom, xCentro, retPlot.Bottom + 4)
                        Dim yTexto As Single = retPlot.Bottom + 5 + cl.Linha * altLinha
                        If cl.Marca = LabelMarkStyle.LineSideMark Then
                            Dim x1 As Single = Math.Max(px(cl.De), retPlot.Left), x2 As Single = Math.Min(px(cl.Ate), retPlot.Right)
                            g.DrawLine(Pens.Black, x1, yTexto, x2, yTexto)
                            g.DrawLine(Pens.Black, x1, yTexto - 3, x1, yTexto)
                            g.DrawLine(Pens.Black, x2, yTexto - 3, x2, yTexto)
                        End If
                        g.DrawString(cl.Texto, fonteX, Brushes.Black, xCentro, yTexto, centro)
                        intLinhas = Math.Max(intLinhas, cl.Linha + 1)
                    Next
                Else
                    Dim passoX As Double = Passo(xMax - xMin)
                    For intI As Integer = 0 To CInt(Math.Floor((xMax - xMin) / passoX))
                        Dim x As Double = xMin + intI * passoX
                        If area.AxisX.MajorGrid.Enabled AndAlso area.AxisX.MajorGrid.LineDashStyle <> ChartDashStyle.NotSet Then
                            Using p As Pen = Caneta(area.AxisX.MajorGrid.LineDashStyle)
                                g.DrawLine(p, px(x), retPlot.Top, px(x), retPlot.Bottom)
                            End Using
                        End If
                        If area.AxisX.MajorTickMark.Enabled Then g.DrawLine(Pens.Black, px(x), retPlot.Bottom, px(x), retPlot.Bottom + 4)
                        g.DrawString(x.ToString("G10"), fonteX, Brushes.Black, px(x), retPlot.Bottom + 5, centro)
                    Next
                End If

                g.DrawLine(Pens.Black, retPlot.Left, retPlot.Top, retPlot.Left, retPlot.Bottom)
                g.DrawLine(Pens.Black, retPlot.Left, retPlot.Bottom, retPlot.Right, retPlot.Bottom)

                ' Axis titles: X under the label rows, Y turned, left of the labels.
                If area.AxisX.Title <> "" Then
                    g.DrawString(area.AxisX.Title, Font, Brushes.Black, retPlot.Left + retPlot.Width / 2, retPlot.Bottom + 5 + intLinhas * altLinha, centro)
                End If
                If area.AxisY.Title <> "" Then
                    Dim estado = g.Save()
                    g.TranslateTransform(Math.Max(0, retPlot.Left - 7 - largLabelY - Font.GetHeight(g)), retPlot.Top + retPlot.Height / 2)
                    g.RotateTransform(-90)
                    g.DrawString(area.AxisY.Title, Font, Brushes.Black, 0, 0, centro)
                    g.Restore(estado)
                End If

                ' Series and annotations, kept inside the plot.
                Dim clipAnterior As Region = g.Clip
                g.SetClip(retPlot)
                For Each s In lstSeries
                    If s.ChartType = SeriesChartType.FastLine Then
                        If s.Points.Count > 1 Then
                            Using p As New Pen(s.Color, s.BorderWidth)
                                g.DrawLines(p, s.Points.Select(Function(d) New PointF(px(d.XValue), py(d.YValor))).ToArray())
                            End Using
                        End If
                    ElseIf s.MarkerSize > 0 Then
                        Using b As New SolidBrush(If(s.MarkerColor.IsEmpty, s.Color, s.MarkerColor))
                            For Each d As DataPoint In s.Points
                                g.FillEllipse(b, px(d.XValue) - s.MarkerSize / 2.0!, py(d.YValor) - s.MarkerSize / 2.0!, s.MarkerSize, s.MarkerSize)
                            Next
                        End Using
                    End If
                Next
                For Each a As LineAnnotation In Annotations
                    If a.AnchorDataPoint Is Nothing OrElse Not lstSeries.Contains(a.AnchorDataPoint.Serie) Then Continue For
                    Dim x0 As Single = px(a.AnchorDataPoint.XValue), y0 As Single = py(a.AnchorDataPoint.YValor)
                    Using p As New Pen(Color.Black, a.LineWidth)
                        g.DrawLine(p, x0, y0, CSng(x0 + a.Width * Width / 100), CSng(y0 + a.Height * Height / 100))
                    End Using
                Next
                g.Clip = clipAnterior
            Next
        End Sub

    End Class

End Namespace
