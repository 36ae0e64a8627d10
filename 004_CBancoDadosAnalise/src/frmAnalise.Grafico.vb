Imports System.IO.StringReader

Imports System.Windows.Forms.DataVisualization.Charting

Imports CTextFunctions


Partial Public Class frmAnalise
    Inherits System.Windows.Forms.Form

    'Variáveis Globais Privadas


    Private Sub MontaGrafico(ByVal intTipoProg As Integer, ByVal intTempoSessao As Integer)
        'Função para montar o gráfico
        Try
            'Define as variáveis para salvar a quantidade do tempo adicional
            Dim intContDurPainel As Integer
            Dim intContDurRespCons As Integer

            'Marca Tempo
            Dim blnTiraTempoReforcoNO As Boolean    'Booleana para salvar a condição
            Dim blnMarcaTempoReforco As Boolean

            'Vetores
            Dim alSolicitado As New ArrayList   'Dado Solicitado
            Dim alSequencia As New ArrayList   'Tempos de mudanças das sequências

            Dim blnSequencia As Boolean  'Marca se possui seuencia, apara facilitar na função

            'Salva as variáveis para uso futuro
            If intTempoSessao > 60000 Then intTempoSessao = intTempoSessao \ 60000 Else intTempoSessao = 1 '1 minuto = 60s = 60.000 mls
            ' Filled only while still zero, so a value already set survives later calls.
            If intDurSessaoMin = 0 Then intDurSessaoMin = intTempoSessao
            intDurSessao = intTempoSessao

            'Zera os contadores
            intContDurPainel = 0
            intContDurRespCons = 0

            Dim intRespNum As Integer = 0           'Número de respostas

            'Inicializa o número de resposta
            blnTiraTempoReforcoNO = False
            blnMarcaTempoReforco = True

            'Limpa os pontos que existiam nos gráficos
            Chart.Series("serieResposta").Points.Clear()
            Chart.Series("serieReforco").Points.Clear()


            'Postando os pontos
            'Tem que considerar se há esquema, estado ou Sequencia para definir o Label do eixo X

            Dim strLabel As String  'String do Label
            Dim intJ As Integer     'Integer utilizado no For
            Dim intContSeq As Integer   'Contador da Sequencia para viabilizar a montagem do Label do Eixo X

            Dim cs As System.Windows.Forms.DataVisualization.Charting.CustomLabel   'CustomLabel a ser colocado no eixo X
            Select Case intTipoProg
                Case 3, 4, 5, 6, 8 'Estados
                    'É Estado
                    blnSequencia = True
                    alSequencia.Clear() 'Limpa o vetor
                    alSequencia.Add("0") 'Inicializa com a Sequencia Inicial

                Case Else   'Não usa Estado
                    alSequencia.Clear() 'Limpa o vetor
                    blnSequencia = False


            End Select

            ' This starting point means the last-point lookups below always find a point, even
            ' when no response rows exist.
            Chart.Series("serieResposta").Points.AddXY(0, 0)
            ' Each row holds a code in column 0 and a time in ms in column 1, and rows with a
            ' non-numeric code are skipped. intI is the class field that IntervaloGrid also loops
            ' with, so that call must stay outside this loop.
            For intI = LBound(VetorDados, 1) To UBound(VetorDados, 1)
                If IsNumeric(VetorDados(intI, 0)) Then  'Verifica se a Variável é um Código que possui tempo de vida
                    'Se for resposta, aponta
                    If CInt(VetorDados(intI, 0)) = 4 Or CInt(VetorDados(intI, 0)) = 5 Or CInt(VetorDados(intI, 0)) = 6 Or CInt(VetorDados(intI, 0)) = 7 Or CInt(VetorDados(intI, 0)) = 10 Or CInt(VetorDados(intI, 0)) = 13 Then  'Resposta

                        'Soma respota
                        If CInt(VetorDados(intI, 0)) <> 7 Then
                            ' Codes 4, 5, 6, 10 and 13 count as responses. Code 7 does not count;
                            ' it only re-arms the mark for a later code 6 or 9.
                            intRespNum += 1
                        Else
                            'é Reforço
                            blnMarcaTempoReforco = True
                        End If

                        'Condicional para marcar Reforço
                        If CInt(VetorDados(intI, 0)) = 4 Then     'Resposta NÃO REFORÇA
                            ' Code 4 cancels a pending mark, and codes 5 and 13 always mark. Code
                            ' 6 marks only when armed, that is at the start or after a code 7
                            ' since the last mark.
                            blnTiraTempoReforcoNO = False
                        ElseIf CInt(VetorDados(intI, 0)) = 5 Then     'Resposta
                            blnTiraTempoReforcoNO = True
                        ElseIf CInt(VetorDados(intI, 0)) = 6 And blnMarcaTempoReforco Then     'Resposta NÃO REFORÇA
                            blnTiraTempoReforcoNO = True
                        End If

                        If CInt(VetorDados(intI, 0)) = 13 Then blnTiraTempoReforcoNO = True 'Reforço Falso neste codigo

                        If blnTiraTempoReforcoNO Then    'Temos uma Resposta verdadeira, logo presumimos que foi reforçada
                            ' The mark is added before the Y reset below, so it sits at the top of
                            ' the step rather than at zero.
                            Chart.Series("serieReforco").Points.AddXY(CInt(VetorDados(intI, 1)), intRespNum)   'Tempo de duração considerando o Reforço
                            blnTiraTempoReforcoNO = False
                            blnMarcaTempoReforco = False

                        End If
                        Chart.Series("serieResposta").Points.AddXY(CInt(VetorDados(intI, 1)), intRespNum)   'Tempo de duração considerando o reforço

                        'Zera o contador se atingir o limite do eixo Y
                        If intRespNum Mod intNumMaxRespY = 0 Then
                            intRespNum = 0
                            ' Reaching a multiple of intNumMaxRespY adds a second point at the
                            ' same time with Y 0, which draws a vertical drop. With a maximum of
                            ' 50, the 50th response plots at 50 and then at 0. A code 7 while the
                            ' count is 0 also passes this test. intNumMaxRespY must be nonzero,
                            ' because zero makes Mod throw and the build ends in the Catch.
                            Chart.Series("serieResposta").Points.AddXY(CInt(VetorDados(intI, 1)), intRespNum)
                        End If

                        'Se for PausaDiscriminativanneto
                        If CInt(VetorDados(intI, 0)) = 10 Then
                            alSolicitado.Add(VetorDados(intI, 1))
                        End If


                    End If

                    'Se for NãoResposta
                    If CInt(VetorDados(intI, 0)) = 11 Then
                        alSolicitado.Add(VetorDados(intI, 1))
                    End If

                    'Se for Reforço
                    If CInt(VetorDados(intI, 0)) = 9 And blnMarcaTempoReforco Then  'Vamos marcar o reforço, uma vez que há uma resposta anterior
                        'é Reforço
                        'Marca Reforço Associando ao Ponto de Resposta anterior
                        Chart.Series("serieReforco").Points.AddXY(CInt(VetorDados(intI, 1)), intRespNum)
                        ' Code 9 marks at the current count once per arming. A second 9 without a
                        ' code 7 in between adds nothing.
                        blnMarcaTempoReforco = False

                    End If


                    'Pega o tempo das mudanças 
                    'Retirando os tempos de estado
                    If blnSequencia Then
                        ' Only state programs (types 3, 4, 5, 6, 8) collect change times. The list
                        ' already starts with "0", so the first label begins at the session start.
                        If CInt(VetorDados(intI, 0)) = 12 Then  'Tempo Mudempo de estado Verdadeiro para Falso
                            alSequencia.Add(VetorDados(intI, 1))
                        ElseIf CInt(VetorDados(intI, 0)) = 15 Then  'Tempo Mudempo de estado Falso para Verdadeiro
                            alSequencia.Add(VetorDados(intI, 1))
                        ElseIf CInt(VetorDados(intI, 0)) = 16 Then  'Tempo Mudempo de esquema Verdadeiro para Falso
                            alSequencia.Add(VetorDados(intI, 1))
                        ElseIf CInt(VetorDados(intI, 0)) = 17 Then  'Tempo Mudempo de esquema Falso para Verdadeiro
                            alSequencia.Add(VetorDados(intI, 1))
                        End If
                    End If

                    'Pega os Tempos de Adiccionar TempoInterReforço e TemplInterResposta
                    If CInt(VetorDados(intI, 0)) = 19 Then    'Adição 
                        ' Codes 19 and 20 carry added pause durations in ms, which are summed for
                        ' the label at the end and never plotted.
                        intContDurPainel += CInt(VetorDados(intI, 1))
                    End If

                    If CInt(VetorDados(intI, 0)) = 20 Then    'Adição 
                        intContDurRespCons += CInt(VetorDados(intI, 1))
                    End If


                End If

            Next

            'Põe o ponto do último evento caso o tempo da sessão seja maior que intDurSessao
            If intTempoSessao > 0 Then
                ' Extends the response line flat to the session end when the last event is
                ' earlier, so the axis and grid cover the whole session.
                If (CInt(Chart.Series("serieResposta").Points(Chart.Series("serieResposta").Points.Count - 1).XValue) < intTempoSessao * 60000) Then
                    Chart.Series("serieResposta").Points.AddXY(intTempoSessao * 60000, intRespNum)
                End If
            End If


            'Marca Reforço no Gráfico
            If blnMarcaReforco Then
                MarcaReforco() 'Novo (Ourobom...rs)
            Else
                ' Clearing both points and annotations keeps marks from an earlier build from
                ' showing.
                Chart.Series("serieReforco").Points.Clear()    'Limpa a Série de Reforço
                Chart.Annotations.Clear() 'Para prevenir quando não tem reforço
            End If


            'Inclui os tempos de Intervalo do eixo X
            IntervaloGrid(blnMarcaTempo, intDivisaoTempo, cdsLineStyle)

            'Coloca os titulos dos eixos
            ColocatituloEixos()

            'Largura da Linha
            Chart.Series("serieResposta").BorderWidth = intLarguraLinha

            'Preche os valores sa sequencia
            cs = New System.Windows.Forms.DataVisualization.Charting.CustomLabel()

            'Marcando o Label Sequência do Eixo X
            If alSequencia.Count > 1 Then
                ' Colocando o Label de Estado ou Sequencia, usar a Definição de Gauss de Somatório (Para cada valor marcado > Um01[marcador número 1] >> Gauss: 1+2=3 >> Vetor[0] + Vetor[1] = 0 + Um01[Valor marcado no Vetor[1]]
                intI = 0
                With cs
                    ' These labels must be added after IntervaloGrid, which clears every custom X
                    ' label. They go on row 1, without grid ticks. Each one spans two consecutive
                    ' change times, so the period after the last change gets no label. Names start
                    ' at "C" plus VetorSequencia(0) and then alternate: a start of 3 gives C3, C1,
                    ' C2, C1.
                    intContSeq = CInt(VetorSequencia(0))
                    For intJ = 1 To alSequencia.Count - 1
                        strLabel = "C" + intContSeq.ToString
                        Chart.ChartAreas("ChartArea1").AxisX.IsLabelAutoFit = False
                        Chart.ChartAreas("ChartArea1").AxisX.CustomLabels.Add(CInt(alSequencia.Item(intJ - 1)), CInt(alSequencia.Item(intJ)), strLabel, 1, LabelMarkStyle.LineSideMark, GridTickTypes.None)
                        'Usado apara quando não tem sequência, consequentemente não há duração na mudança de fase, colocando o valor nulo do valor da mudança de fase.
                        If intContSeq = 1 Then
                            intContSeq = 2
                        Else
                            intContSeq = 1

                        End If

                    Next
                End With

            End If

            'Adiciona Informações de tempo adicional
            If intContDurPainel > 0 Or intContDurRespCons > 0 Then
                lblInfoAddDur.Visible = True
                lblInfoAddDurValue.Visible = True
                ' Totals are shown in raw ms, each part only when above zero.
                lblInfoAddDurValue.Text = "Pausa: "

                If intContDurPainel > 0 Then
                    lblInfoAddDurValue.Text += "Painel: " & intContDurPainel.ToString & "mls "
                End If
                If intContDurRespCons > 0 Then
                    lblInfoAddDurValue.Text += "Resp Cons: " & intContDurRespCons.ToString & "mls."
                End If
            Else
                lblInfoAddDur.Visible = False
                lblInfoAddDurValue.Visible = False
            End If


        Catch ex As Exception
            ' Any failure shows the full exception and leaves the chart as far as it was built.
            MsgBox("Erro " & vbCrLf & ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub

    Private Sub ColocatituloEixos()
        'Coloca os títulos dos eixos definidos nas variáveis
        Chart.ChartAreas(0).AxisX.Title = strTituloEixoX
        Chart.ChartAreas(0).AxisY.Title = strTituloEixoY
    End Sub
    ''' <summary>
    ''' Annotations are cleared first, so each call leaves exactly one tick per point in
    ''' serieReforco.
    ''' </summary>
    Private Sub MarcaReforco()
        'Método para marcar Reforço

        Dim Linha As New LineAnnotation 'VerticalLineAnnotation
        'Limpa as marcas
        Chart.Annotations.Clear()

        'Cria marcas no eixo
        For Each punto As DataVisualization.Charting.DataPoint In Chart.Series.Item("serieReforco").Points
            AddReforco(punto)
        Next

    End Sub

    Private Sub AddReforco(ByVal p As DataVisualization.Charting.DataPoint)
        'Marca a anotação com a linha conforme os parâmetros na tela
        Dim FA As New LineAnnotation

        'Atribui ao ponto
        FA.AnchorDataPoint = p
        ' Equal Height and Width draw a slanted tick from the anchored reinforcement point, sized
        ' by intTamanhoReforco.
        FA.Height = intTamanhoReforco   'Tamanho da linha
        FA.Width = intTamanhoReforco 'Largura da linha = Tamanho da linha

        FA.LineWidth = intLarguraLinha  'Espessura da linha
        FA.AllowResizing = False    'Permitir redmensionar

        FA.StartCap = LineAnchorCapStyle.None
        FA.EndCap = LineAnchorCapStyle.None

        'Adiciona a anotação ao gráfico
        Chart.Annotations.Add(FA)

    End Sub


    Private Sub IntervaloGrid(ByVal blnLinha As Boolean, ByVal intIntervalo As Integer, ByVal cdsEstiloLinha As System.Windows.Forms.DataVisualization.Charting.ChartDashStyle)
        'Função para resetar o intervalo de marcação do gráfico
        'ATENÇÃO ERA "Version=10.1.0.0} do Charting


        'Inicialização
        Chart.ChartAreas("ChartArea1").AxisX.CustomLabels.Clear()

        'Limpa a linha Menor 
        Chart.ChartAreas("ChartArea1").AxisX.MinorGrid.Enabled = False
        Chart.ChartAreas("ChartArea1").AxisX.MinorTickMark.Enabled = False

        'Habilita a Maior 
        Chart.ChartAreas("ChartArea1").AxisX.MajorGrid.Enabled = True

        'Faz a Marca de Maior
        Chart.ChartAreas("ChartArea1").AxisX.MajorTickMark.Enabled = True

        'Inseri a Linha Tracejada conforme o Estilo Definido
        Chart.ChartAreas("ChartArea1").AxisX.MajorGrid.LineDashStyle = cdsEstiloLinha

        'Fazer aparecer os números
        Chart.ChartAreas("ChartArea1").AxisX.LabelStyle.Font = New System.Drawing.Font("Tahoma", 8)
        Chart.ChartAreas("ChartArea1").AxisX.IsLabelAutoFit = False

        Chart.ChartAreas("ChartArea1").AxisX.LabelStyle.TruncatedLabels = True

        'Limpa o Eixo Y
        Chart.ChartAreas("ChartArea1").AxisY.MinorGrid.Enabled = False
        Chart.ChartAreas("ChartArea1").AxisY.MajorGrid.Enabled = False
        Chart.ChartAreas("ChartArea1").AxisY.MajorTickMark.Enabled = True
        Chart.ChartAreas("ChartArea1").AxisY.MinorTickMark.Enabled = False

        'No tempo 0 zero
        Chart.ChartAreas("ChartArea1").AxisX.Minimum = 0


        'Anda de minuto em minuto colocando o tempo no grafico
        Dim intNumTempos As Integer

        'Define o Valor Máximo de Tempos
        intNumTempos = CInt(Chart.Series("serieResposta").Points(Chart.Series("serieResposta").Points.Count - 1).XValue) \ 60000
        ' Puts a label every intIntervalo minutes, each spanning 1000 ms either side of its
        ' minute. Example: a last point at 450000 ms gives 7, and with an interval of 2 the labels
        ' fall at 2, 4 and 6, with the check below adding 7.
        For intI = intIntervalo To intNumTempos Step intIntervalo
            'Coloca um breve seguimento de 2000ms no eixo X para confirmar o intervalo
            Chart.ChartAreas("ChartArea1").AxisX.CustomLabels.Add((intI * 60000) - 1000, (intI * 60000) + 1000, CStr(intI))

        Next intI
        If intNumTempos Mod intIntervalo <> 0 Then  'Garante que os tempos decimais, não gerem digitos contábeis desnecessários, como 7.5555555555555
            Chart.ChartAreas("ChartArea1").AxisX.CustomLabels.Add((intNumTempos * 60000) - 1000, (intNumTempos * 60000) + 1000, CStr(intNumTempos))

        End If
        ' Grid lines or plain ticks are applied only to the labels present now; sequence labels
        ' added afterwards keep their own setting.
        For intI = 0 To Chart.ChartAreas("ChartArea1").AxisX.CustomLabels.Count - 1
            'Formata as Linhas
            If blnLinha Then
                Chart.ChartAreas("ChartArea1").AxisX.CustomLabels(intI).GridTicks = GridTickTypes.All
            Else
                Chart.ChartAreas("ChartArea1").AxisX.CustomLabels(intI).GridTicks = GridTickTypes.TickMark
            End If

        Next intI

    End Sub

End Class
