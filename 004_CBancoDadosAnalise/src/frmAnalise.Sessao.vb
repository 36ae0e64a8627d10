' Loads a saved session into the analysis form when it is assigned to DadosSessao, then fills the
' form's labels, tables, IRT output and chart from it. The result string is read as alternating
' code/value entries and stored as string pairs in VetorDados. Each program type then takes its
' own path. Simple types (1, 7, 2) build a single table. Component types (3 to 6, 8) first
' collapse the component sequence into VetorSequencia and, when a timeout is set, remove the
' timeout time from the data. Shared form fields carry the state between steps: VetorDados,
' intLinha, intDuracaoReal, intTo, intContaTroca and intDivisaoMinuto. Each branch calls
' MontaResumo, then MontaTabela or MontaTabelaComplexo, then MontaIRT and MontaGrafico, and the
' setter ends by dumping VetorDados into TextBox1.
Imports System.Data.OleDb
Imports CBancoDadosAnalise.CBancoDadosAnalise
Partial Public Class frmAnalise
    Inherits System.Windows.Forms.Form

#Region "Parâmetros da nova sessão"

    ''' <summary>
    ''' Get returns the stored session. Assigning a session is the way to display it: the setter
    ''' reads the session, rewrites many form fields and controls, and runs every builder call
    ''' below, so each assignment rebuilds the whole view.
    ''' </summary>
    Public Property DadosSessao() As CBDAnalise
        Get
            Return objSessao
        End Get
        Set(value As CBDAnalise)
            ' A session whose IDCfgSessao is 0 is not stored and no label or table changes, but
            ' the dump into TextBox1 at the end still runs on whatever VetorDados already holds.
            If value.IDCfgSessao <> 0 Then
                objSessao = value
                lblData.Text = objSessao.DataDados.ToString("dd/MM/yyyy")
                lblTitulo.Text = objSessao.Titulo
                Me.Text = objSessao.Titulo
                ' Called once for each accepted session, before VetorDados is rebuilt and before
                ' any Monta call.
                LimpaVariaveisGrafico()
                ' TipoPrograma decides which ProgramasUtilizados entries are read and whether
                ' MontaTabela or MontaTabelaComplexo builds the table. Types outside 1 to 8 only
                ' update the date and title labels.
                Select Case objSessao.TipoPrograma
                    Case 1, 7
                        ' Needs at least one entry in ProgramasUtilizados. Only this program's
                        ' settings reach MontaTabela.
                        objProg1 = objSessao.ProgramasUtilizados(0)
                        ' ConvStrVetor turns this string into a flat list read as code, value,
                        ' code, value.
                        strResultados = objSessao.ResultadoDados ' le a string de resultados
                        ' The first bound is Count\2. For 6 entries the rows run from 0 to 3:
                        ' three pairs fill rows 0 to 2 and row 3 stays empty. The third column is
                        ' never written here, and every cell holds a string.
                        ReDim VetorDados((ConvStrVetor(strResultados).Count \ 2), 2)
                        intLinha = 0
                        ' intI grows by two per pass (the For step plus intI += 1 at the end), so
                        ' intI always points at a code and intI + 1 at its value.
                        For intI = 0 To ConvStrVetor(strResultados).Count - 1
                            VetorDados(intLinha, 0) = ConvStrVetor(strResultados)(intI).ToString()
                            ' The value comes from a new ConvStrVetor call on ResultadoDados,
                            ' which is the same text that strResultados holds.
                            VetorDados(intLinha, 1) = ConvStrVetor(objSessao.ResultadoDados)(intI + 1).ToString()

                            ' Reset on every pair, so after the loop it is True only when the last
                            ' pair read has code 17.
                            blnSessaoCancelada = False
                            ' The string code is compared with whole-number Case values through
                            ' VB's implicit conversion. Codes 15, 16 and 17 each put their value
                            ' in intDuracaoReal. If none of them occurs, intDuracaoReal keeps the
                            ' value it had before the loop.
                            Select Case VetorDados(intLinha, 0)
                                Case 15 ' --> Codificação de fim de sessao bem terminda
                                    intDuracaoReal = VetorDados(intLinha, 1)
                                Case 16 ' --> Codificação de fim de sessao finalizada manualmente
                                    intDuracaoReal = VetorDados(intLinha, 1)
                                Case 17 ' ---> Codificação de Sessao cancelada
                                    blnSessaoCancelada = True
                                    intDuracaoReal = VetorDados(intLinha, 1)
                                Case 9 ' --> Codificação de ciclo de tempo
                                    VetorDados(intLinha, 1) = ArredondaTempo(VetorDados(intLinha, 1)) ' Para codificação de IR (500 x 500) considerar a mediana
                            End Select

                            ' When the loop ends, intLinha is the number of pairs read.
                            ' MontaTabela receives it below as the row count.
                            intLinha += 1
                            intI += 1
                        Next

                        lblData.Text = objSessao.DataDados.ToString("dd/MM/yyyy")
                        lblTitulo.Text = objSessao.Titulo

                        ' With both limits set the label reads like "30 min. OU 50ref.". With one
                        ' limit set it shows only that one. With neither set the label keeps its
                        ' previous text.
                        If objSessao.DuracaoTempo > 0 And objSessao.DuracaoReforco > 0 Then
                            lblDuracao.Text = objSessao.DuracaoTempo.ToString() + " min. OU " + objSessao.DuracaoReforco.ToString() + "ref."
                        ElseIf objSessao.DuracaoTempo > 0 Then
                            lblDuracao.Text = objSessao.DuracaoTempo.ToString() + " min."
                        ElseIf objSessao.DuracaoReforco > 0 Then
                            lblDuracao.Text = objSessao.DuracaoReforco.ToString() + "ref."
                        End If

                        gbComp1.Visible = True
                        ' Inside this branch TipoPrograma is 1 or 7, so only Case 1 can match. For
                        ' type 7, gbComp1 is made visible but keeps its previous title.
                        Select Case objSessao.TipoPrograma
                            Case 1
                                gbComp1.Text = "Programa Simples"
                            Case 2
                                gbComp1.Text = "Programa Simples Tandem"
                            Case 3, 4, 5, 6, 8
                                gbComp1.Text = "Componente 1"
                                gbComp2.Visible = True
                                gbComp2.Text = "Componente 2"
                                gbComp2.Visible = True
                        End Select

                        ' MontaResumo is called before the table, IRT and chart builders in every
                        ' program-type branch.
                        MontaResumo(objSessao.IDCfgSessao)

                        ' Sets the table's bin width from the session length. A duration of 60000
                        ' or more uses 60000. A shorter one uses (5 + duration Mod 5) * 1000,
                        ' which is always between 5000 and 9000. For example, 42003 Mod 5 is 3,
                        ' giving 8000, and 30000 gives 5000.
                        If intDuracaoReal >= 60000 Then
                            intDivisaoMinuto = 60000
                        Else
                            intDivisaoMinuto = (5 + (intDuracaoReal Mod 5)) * 1000
                        End If

                        ' Passes the pair count in intLinha together with the response, cost,
                        ' increment and points settings of the first program only.
                        MontaTabela(intDivisaoMinuto, objProg1.RespConsumacao, objProg1.CustoResposta, intLinha, objProg1.IncCadaReforco, objProg1.TipoPontos)
                        ' MontaIRT and MontaGrafico take the program type as their first argument.
                        ' The chart gets the full duration because this type removes no timeout
                        ' time.
                        MontaIRT(1)
                        MontaGrafico(1, intDuracaoReal)
                    Case 2 ' Se este for multiplo ou encadeado
                        ' Type 2 reads two programs. Only objProg1's settings are passed to
                        ' MontaTabela below.
                        objProg1 = objSessao.ProgramasUtilizados(0)
                        objProg2 = objSessao.ProgramasUtilizados(1)

                        strResultados = objSessao.ResultadoDados ' le a string de resultados
                        ReDim VetorDados((ConvStrVetor(strResultados).Count \ 2), 2)
                        intLinha = 0

                        ' arrayListTemp is emptied and then replaced by ConvStrVetor's result,
                        ' which the loop indexes directly instead of calling ConvStrVetor for each
                        ' item.
                        arrayListTemp.Clear()
                        arrayListTemp = ConvStrVetor(strResultados)

                        ' Walks the pairs the same way as types 1 and 7, but code 9 values are not
                        ' rounded here.
                        For intI = 0 To arrayListTemp.Count - 1
                            VetorDados(intLinha, 0) = arrayListTemp(intI).ToString()
                            VetorDados(intLinha, 1) = arrayListTemp(intI + 1).ToString()

                            blnSessaoCancelada = False
                            Select Case VetorDados(intLinha, 0)
                                Case 15 ' --> Codificação de fim de sessao bem terminda
                                    intDuracaoReal = VetorDados(intLinha, 1)
                                Case 16 ' --> Codificação de fim de sessao finalizada manualmente
                                    intDuracaoReal = VetorDados(intLinha, 1)
                                Case 17 ' ---> Codificação de Sessao cancelada
                                    blnSessaoCancelada = True
                                    intDuracaoReal = VetorDados(intLinha, 1)
                            End Select

                            intLinha += 1
                            intI += 1
                        Next
                        Me.Text = objSessao.Titulo
                        lblData.Text = objSessao.DataDados.ToString("dd/MM/yyyy")
                        lblTitulo.Text = objSessao.Titulo

                        If objSessao.DuracaoTempo > 0 And objSessao.DuracaoReforco > 0 Then
                            lblDuracao.Text = objSessao.DuracaoTempo.ToString() + " min. OU " + objSessao.DuracaoReforco.ToString() + "ref."
                        ElseIf objSessao.DuracaoTempo > 0 Then
                            lblDuracao.Text = objSessao.DuracaoTempo.ToString() + " min."
                        ElseIf objSessao.DuracaoReforco > 0 Then
                            lblDuracao.Text = objSessao.DuracaoReforco.ToString() + "ref."
                        End If

                        ' Only Case 2 can match here.
                        Select Case objSessao.TipoPrograma
                            Case 1
                                gbComp1.Visible = True
                                gbComp1.Text = "Programa Simples"
                                lblProg.Text = objSessao.ProgramaNome
                            Case 2
                                gbComp1.Visible = True
                                gbComp1.Text = "Programa Simples Tand"
                        End Select

                        ' Same call order and the same bin-width rule as types 1 and 7.
                        MontaResumo(objSessao.IDCfgSessao)

                        If intDuracaoReal >= 60000 Then
                            intDivisaoMinuto = 60000
                        Else
                            intDivisaoMinuto = (5 + (intDuracaoReal Mod 5)) * 1000
                        End If

                        MontaTabela(intDivisaoMinuto, objProg1.RespConsumacao, objProg1.CustoResposta, intLinha, objProg1.IncCadaReforco, objProg1.TipoPontos)
                        MontaIRT(2)
                        MontaGrafico(2, intDuracaoReal)

                    Case 3, 8 ' 3 = Múltiplos, 8= Concorrente
                        ' Types 3 and 8 read two programs. The second goes into objProg3, which is
                        ' the field the component code below reads as component 2 in every type
                        ' from 3 to 6.
                        objProg1 = objSessao.ProgramasUtilizados(0)
                        objProg3 = objSessao.ProgramasUtilizados(1)

                        objProgComp = objSessao.ProgComp

                        ' strResultados first holds the component sequence. It is overwritten with
                        ' the result string further down.
                        strResultados = objProgComp.SequenciaComponentes
                        ' TimeOut multiplied by 1000, the same scale as the VetorDados times it is
                        ' subtracted from below.
                        intTo = objProgComp.TimeOut * 1000
                        intTempoTroca = objProgComp.TempoTroca

                        ' Consecutive repeats are collapsed. The sequence 1,1,2,2,1 gives 1,2,1 in
                        ' VetorSequencia with intLinha = 3. Slots after intLinha stay Nothing, and
                        ' the array has one slot more than Count.
                        ReDim VetorSequencia((ConvStrVetor(strResultados).Count))
                        intLinha = 0

                        For intJ As Integer = 0 To ConvStrVetor(strResultados).Count - 1
                            If intLinha > 0 Then
                                If VetorSequencia(intLinha - 1) <> ConvStrVetor(strResultados)(intJ).ToString() Then
                                    VetorSequencia(intLinha) = ConvStrVetor(strResultados)(intJ).ToString()
                                    intLinha += 1
                                End If
                            Else
                                VetorSequencia(intLinha) = ConvStrVetor(strResultados)(intJ).ToString()
                                intLinha += 1
                            End If
                        Next

                        strResultados = objSessao.ResultadoDados ' le a string de resultados
                        ReDim VetorDados((ConvStrVetor(strResultados).Count \ 2), 2)
                        strResultados = objSessao.ResultadoDados ' le a string de resultados
                        ReDim VetorDados((ConvStrVetor(strResultados).Count \ 2), 2)
                        intLinha = 0
                        ' Same pair walk as types 1 and 7, with no code 9 rounding.
                        For intI = 0 To ConvStrVetor(strResultados).Count - 1
                            VetorDados(intLinha, 0) = ConvStrVetor(strResultados)(intI).ToString()
                            VetorDados(intLinha, 1) = ConvStrVetor(objSessao.ResultadoDados)(intI + 1).ToString()

                            blnSessaoCancelada = False
                            Select Case VetorDados(intLinha, 0)
                                Case 15 ' --> Codificação de fim de sessao bem terminda
                                    intDuracaoReal = VetorDados(intLinha, 1)
                                Case 16 ' --> Codificação de fim de sessao finalizada manualmente
                                    intDuracaoReal = VetorDados(intLinha, 1)
                                Case 17 ' ---> Codificação de Sessao cancelada
                                    blnSessaoCancelada = True
                                    intDuracaoReal = VetorDados(intLinha, 1)
                            End Select

                            intLinha += 1
                            intI += 1
                        Next

                        ' Timeout removal runs only when TimeOut is positive. Both passes stop at
                        ' the first row with code 3, so a code 3 row must appear before the end of
                        ' VetorDados.
                        If intTo > 0 Then
                            intLinha = 0
                            intContaTroca = 0

                            ' A code 12 row adds one to intContaTroca and skips the next row's
                            ' code test, so two consecutive 12s count as one timeout. Every later
                            ' row is moved back by intTo for each timeout counted so far. Example
                            ' with intTo = 10000 and rows (12,8000), (12,18000), (1,20000),
                            ' (3,30000): the second 12 becomes 8000, the 1 becomes 10000, and the
                            ' 3 row is left unchanged.
                            Do Until VetorDados(intLinha, 0) = 3
                                If VetorDados(intLinha, 0) = 12 Then
                                    intContaTroca += 1
                                    intLinha += 1
                                End If
                                If intContaTroca > 0 Then VetorDados(intLinha, 1) = (VetorDados(intLinha, 1) - (intTo * intContaTroca)).ToString
                                intLinha += 1
                            Loop

                            ' The second pass turns the first 12 of each pair into code "0" with
                            ' value "0" and again skips the following row. The second 12, now at
                            ' the shifted time, stays as the single switch mark.
                            intLinha = 0
                            Do Until VetorDados(intLinha, 0) = 3
                                If VetorDados(intLinha, 0) = 12 Then
                                    VetorDados(intLinha, 0) = "0"
                                    VetorDados(intLinha, 1) = "0"
                                    intLinha += 1
                                End If

                                intLinha += 1
                            Loop
                        End If

                        ' Component types 3 to 6 and 8 show both group boxes.
                        gbComp1.Visible = True
                        gbComp1.Text = "Componente 1"
                        gbComp2.Visible = True
                        gbComp2.Text = "Componente 2"

                        If objSessao.DuracaoTempo > 0 And objSessao.DuracaoReforco > 0 Then
                            lblDuracao.Text = objSessao.DuracaoTempo.ToString() + " min. OU " + objSessao.DuracaoReforco.ToString() + "ref."
                        ElseIf objSessao.DuracaoTempo > 0 Then
                            lblDuracao.Text = objSessao.DuracaoTempo.ToString() + " min."
                        ElseIf objSessao.DuracaoReforco > 0 Then
                            lblDuracao.Text = objSessao.DuracaoReforco.ToString() + "ref."
                        End If

                        ' The second component's settings always come from objProg3.
                        blnRespConsumacao1 = objProg1.RespConsumacao
                        blnRespConsumacao2 = objProg3.RespConsumacao
                        ' dblCustoResposta keeps the summed cost of both components.
                        ' MontaTabelaComplexo still receives the two costs separately.
                        dblCustoResposta = objProg1.CustoResposta + objProg3.CustoResposta

                        MontaResumo(objSessao.IDCfgSessao)

                        ' This 1 remains the bin width when neither ReforcoTroca nor TempoTroca is
                        ' positive.
                        intDivisaoMinuto = 1

                        ' Switching by reinforcement uses fixed bins of 5000. Switching by time
                        ' uses TempoTroca itself as the bin, while Fatorar and the combo box
                        ' lookup receive it multiplied by 1000.
                        If objProgComp.ReforcoTroca > 0 Then
                            intDivisaoMinuto = 5000
                            blnTrocaCompTempo = False
                        ElseIf objProgComp.TempoTroca > 0 Then
                            intDivisaoMinuto = objProgComp.TempoTroca
                            blnTrocaCompTempo = True
                            Fatorar(intDivisaoMinuto * 1000)
                            ' FindStringExact returns -1 when no item matches FormataTempo's text,
                            ' and that clears the combo box selection.
                            cbFatoresComp.SelectedIndex = cbFatoresComp.FindStringExact(FormataTempo(intDivisaoMinuto * 1000))
                        End If


                        ' intLinha here is the pair count from the walk when intTo is 0, but the
                        ' index of the code 3 row when the timeout passes ran. VetorSequencia
                        ' carries the collapsed component order.
                        MontaTabelaComplexo(intDivisaoMinuto, blnRespConsumacao1, blnRespConsumacao2,
                                            objProg1.CustoResposta, objProg3.CustoResposta,
                                            objProg1.IncCadaReforco, objProg3.IncCadaReforco,
                                            objProg1.TipoPontos, intLinha, VetorSequencia)

                        MontaIRT(3)
                        ' The chart duration leaves out the removed timeout time. For example,
                        ' 120000 with intTo = 10000 and two timeouts gives 100000. intContaTroca
                        ' is not reset when intTo is 0, but the product is then 0.
                        MontaGrafico(3, intDuracaoReal - (intTo * intContaTroca))
                    Case 4 ' 4 = Componentes Múltiplo encadeado de reforço
                        ' Type 4 reads three programs. objProg1 and objProg3, taken from index 2,
                        ' are the two components passed to the table.
                        objProg1 = objSessao.ProgramasUtilizados(0)
                        objProg2 = objSessao.ProgramasUtilizados(1)
                        objProg3 = objSessao.ProgramasUtilizados(2)

                        objProgComp = objSessao.ProgComp

                        strResultados = objProgComp.SequenciaComponentes
                        intTo = objProgComp.TimeOut * 1000
                        intTempoTroca = objProgComp.TempoTroca

                        ReDim VetorSequencia((ConvStrVetor(strResultados).Count))
                        intLinha = 0

                        For intJ As Integer = 0 To ConvStrVetor(strResultados).Count - 1
                            If intLinha > 0 Then
                                If VetorSequencia(intLinha - 1) <> ConvStrVetor(strResultados)(intJ).ToString() Then
                                    VetorSequencia(intLinha) = ConvStrVetor(strResultados)(intJ).ToString()
                                    intLinha += 1
                                End If
                            Else
                                VetorSequencia(intLinha) = ConvStrVetor(strResultados)(intJ).ToString()
                                intLinha += 1
                            End If
                        Next

                        strResultados = objSessao.ResultadoDados ' le a string de resultados
                        ReDim VetorDados((ConvStrVetor(strResultados).Count \ 2), 2)
                        strResultados = objSessao.ResultadoDados ' le a string de resultados
                        ReDim VetorDados((ConvStrVetor(strResultados).Count \ 2), 2)
                        intLinha = 0
                        For intI = 0 To ConvStrVetor(strResultados).Count - 1
                            VetorDados(intLinha, 0) = ConvStrVetor(strResultados)(intI).ToString()
                            VetorDados(intLinha, 1) = ConvStrVetor(objSessao.ResultadoDados)(intI + 1).ToString()

                            blnSessaoCancelada = False
                            Select Case VetorDados(intLinha, 0)
                                Case 15 ' --> Codificação de fim de sessao bem terminda
                                    intDuracaoReal = VetorDados(intLinha, 1)
                                Case 16 ' --> Codificação de fim de sessao finalizada manualmente
                                    intDuracaoReal = VetorDados(intLinha, 1)
                                Case 17 ' ---> Codificação de Sessao cancelada
                                    blnSessaoCancelada = True
                                    intDuracaoReal = VetorDados(intLinha, 1)
                            End Select

                            intLinha += 1
                            intI += 1
                        Next

                        If intTo > 0 Then
                            intLinha = 0
                            intContaTroca = 0

                            Do Until VetorDados(intLinha, 0) = 3
                                If VetorDados(intLinha, 0) = 12 Then
                                    intContaTroca += 1
                                    intLinha += 1
                                End If
                                If intContaTroca > 0 Then VetorDados(intLinha, 1) = (VetorDados(intLinha, 1) - (intTo * intContaTroca)).ToString
                                intLinha += 1
                            Loop

                            intLinha = 0
                            Do Until VetorDados(intLinha, 0) = 3
                                If VetorDados(intLinha, 0) = 12 Then
                                    VetorDados(intLinha, 0) = "0"
                                    VetorDados(intLinha, 1) = "0"
                                    intLinha += 1
                                End If

                                intLinha += 1
                            Loop
                        End If

                        gbComp1.Visible = True
                        gbComp1.Text = "Componente 1"
                        gbComp2.Visible = True
                        gbComp2.Text = "Componente 2"

                        If objSessao.DuracaoTempo > 0 And objSessao.DuracaoReforco > 0 Then
                            lblDuracao.Text = objSessao.DuracaoTempo.ToString() + " min. OU " + objSessao.DuracaoReforco.ToString() + "ref."
                        ElseIf objSessao.DuracaoTempo > 0 Then
                            lblDuracao.Text = objSessao.DuracaoTempo.ToString() + " min."
                        ElseIf objSessao.DuracaoReforco > 0 Then
                            lblDuracao.Text = objSessao.DuracaoReforco.ToString() + "ref."
                        End If

                        blnRespConsumacao1 = objProg1.RespConsumacao
                        blnRespConsumacao2 = objProg3.RespConsumacao

                        MontaResumo(objSessao.IDCfgSessao)

                        ' Unlike types 3 and 6, this branch first sets the duration-based bin from
                        ' types 1 and 7. That bin is kept only when neither ReforcoTroca nor
                        ' TempoTroca is positive.
                        If intDuracaoReal >= 60000 Then
                            intDivisaoMinuto = 60000
                        Else
                            intDivisaoMinuto = (5 + (intDuracaoReal Mod 5)) * 1000
                        End If

                        ' When ReforcoTroca is positive, the bin becomes the smallest gap between
                        ' switch times. If no code 12 row comes before code 3, the bin ends up 0.
                        ' This branch does not set blnTrocaCompTempo.
                        If objProgComp.ReforcoTroca > 0 Then
                            intLinha = 0
                            intValor = 0
                            intMenorTempoTrocaCompRef = 0

                            ' Keeps the smallest gap between a code 12 time and the previous one
                            ' (intValor, 0 at the start). Switches at 40000, 60000 and 70000 give
                            ' 40000, then 20000, then 10000. This reuses intI as scratch.
                            Do Until VetorDados(intLinha, 0) = 3
                                ' When intTo > 0, the earlier pass has turned the first 12 of each
                                ' timeout pair into 0; the second, at the shifted time, is found.
                                If VetorDados(intLinha, 0) = 12 Then
                                    intI = VetorDados(intLinha, 1) - intValor
                                    If intI < intMenorTempoTrocaCompRef Or intMenorTempoTrocaCompRef = 0 Then
                                        intMenorTempoTrocaCompRef = intI
                                    End If
                                    intValor = VetorDados(intLinha, 1)
                                End If

                                intLinha += 1
                            Loop
                            ' After the search, intI holds the last gap measured instead of a loop
                            ' index.
                            intDivisaoMinuto = intMenorTempoTrocaCompRef
                        ElseIf objProgComp.TempoTroca > 0 Then
                            intDivisaoMinuto = objProgComp.TempoTroca
                            blnTrocaCompTempo = True
                            Fatorar(intDivisaoMinuto * 1000)
                            cbFatoresComp.SelectedIndex = cbFatoresComp.FindStringExact(FormataTempo(intDivisaoMinuto * 1000))
                        End If

                        MontaTabelaComplexo(intDivisaoMinuto, blnRespConsumacao1, blnRespConsumacao2,
                                            objProg1.CustoResposta, objProg3.CustoResposta,
                                            objProg1.IncCadaReforco, objProg3.IncCadaReforco,
                                            objProg1.TipoPontos, intLinha, VetorSequencia)

                        ' MontaGrafico again gets the duration minus the timeout time removed
                        ' above.
                        MontaIRT(4)
                        MontaGrafico(4, intDuracaoReal - (intTo * intContaTroca))

                    Case 5
                        ' Type 5 reads three programs. Component 2 comes from index 1 into
                        ' objProg3, and index 2 goes into objProg4.
                        objProg1 = objSessao.ProgramasUtilizados(0)
                        objProg3 = objSessao.ProgramasUtilizados(1)
                        objProg4 = objSessao.ProgramasUtilizados(2)

                        objProgComp = objSessao.ProgComp

                        strResultados = objProgComp.SequenciaComponentes
                        intTo = objProgComp.TimeOut * 1000
                        intTempoTroca = objProgComp.TempoTroca

                        ReDim VetorSequencia((ConvStrVetor(strResultados).Count))
                        intLinha = 0

                        For intJ As Integer = 0 To ConvStrVetor(strResultados).Count - 1
                            If intLinha > 0 Then
                                If VetorSequencia(intLinha - 1) <> ConvStrVetor(strResultados)(intJ).ToString() Then
                                    VetorSequencia(intLinha) = ConvStrVetor(strResultados)(intJ).ToString()
                                    intLinha += 1
                                End If
                            Else
                                VetorSequencia(intLinha) = ConvStrVetor(strResultados)(intJ).ToString()
                                intLinha += 1
                            End If
                        Next

                        strResultados = objSessao.ResultadoDados ' le a string de resultados
                        ReDim VetorDados((ConvStrVetor(strResultados).Count \ 2), 2)
                        strResultados = objSessao.ResultadoDados ' le a string de resultados
                        ReDim VetorDados((ConvStrVetor(strResultados).Count \ 2), 2)
                        intLinha = 0
                        For intI = 0 To ConvStrVetor(strResultados).Count - 1
                            VetorDados(intLinha, 0) = ConvStrVetor(strResultados)(intI).ToString()
                            VetorDados(intLinha, 1) = ConvStrVetor(objSessao.ResultadoDados)(intI + 1).ToString()

                            blnSessaoCancelada = False
                            Select Case VetorDados(intLinha, 0)
                                Case 15 ' --> Codificação de fim de sessao bem terminda
                                    intDuracaoReal = VetorDados(intLinha, 1)
                                Case 16 ' --> Codificação de fim de sessao finalizada manualmente
                                    intDuracaoReal = VetorDados(intLinha, 1)
                                Case 17 ' ---> Codificação de Sessao cancelada
                                    blnSessaoCancelada = True
                                    intDuracaoReal = VetorDados(intLinha, 1)
                            End Select

                            intLinha += 1
                            intI += 1
                        Next

                        ' Same two-pass timeout removal as type 3, with the same need for a code 3
                        ' row.
                        If intTo > 0 Then
                            intLinha = 0
                            intContaTroca = 0

                            Do Until VetorDados(intLinha, 0) = 3
                                If VetorDados(intLinha, 0) = 12 Then
                                    intContaTroca += 1
                                    intLinha += 1
                                End If
                                If intContaTroca > 0 Then VetorDados(intLinha, 1) = (VetorDados(intLinha, 1) - (intTo * intContaTroca)).ToString
                                intLinha += 1
                            Loop

                            intLinha = 0
                            Do Until VetorDados(intLinha, 0) = 3
                                If VetorDados(intLinha, 0) = 12 Then
                                    VetorDados(intLinha, 0) = "0"
                                    VetorDados(intLinha, 1) = "0"
                                    intLinha += 1
                                End If

                                intLinha += 1
                            Loop
                        End If

                        gbComp1.Visible = True
                        gbComp1.Text = "Componente 1"
                        gbComp2.Visible = True
                        gbComp2.Text = "Componente 2"

                        If objSessao.DuracaoTempo > 0 And objSessao.DuracaoReforco > 0 Then
                            lblDuracao.Text = objSessao.DuracaoTempo.ToString() + " min. OU " + objSessao.DuracaoReforco.ToString() + "ref."
                        ElseIf objSessao.DuracaoTempo > 0 Then
                            lblDuracao.Text = objSessao.DuracaoTempo.ToString() + " min."
                        ElseIf objSessao.DuracaoReforco > 0 Then
                            lblDuracao.Text = objSessao.DuracaoReforco.ToString() + "ref."
                        End If

                        blnRespConsumacao1 = objProg1.RespConsumacao
                        blnRespConsumacao2 = objProg3.RespConsumacao
                        dblCustoResposta = objProg1.CustoResposta + objProg3.CustoResposta

                        MontaResumo(objSessao.IDCfgSessao)

                        ' Duration-based bin as in type 4. It is replaced below when ReforcoTroca
                        ' or TempoTroca is positive.
                        If intDuracaoReal >= 60000 Then
                            intDivisaoMinuto = 60000
                        Else
                            intDivisaoMinuto = (5 + (intDuracaoReal Mod 5)) * 1000
                        End If

                        If objProgComp.ReforcoTroca > 0 Then
                            intLinha = 0
                            intValor = 0
                            intMenorTempoTrocaCompRef = 0

                            ' Same smallest-gap search as in case 4.
                            Do Until VetorDados(intLinha, 0) = 3
                                If VetorDados(intLinha, 0) = 12 Then
                                    intI = VetorDados(intLinha, 1) - intValor
                                    If intI < intMenorTempoTrocaCompRef Or intMenorTempoTrocaCompRef = 0 Then
                                        intMenorTempoTrocaCompRef = intI
                                    End If
                                    intValor = VetorDados(intLinha, 1)
                                End If

                                intLinha += 1
                            Loop
                            ' If no code 12 row was found, the bin width is 0 here.
                            intDivisaoMinuto = intMenorTempoTrocaCompRef

                        ElseIf objProgComp.TempoTroca > 0 Then
                            intDivisaoMinuto = objProgComp.TempoTroca
                            blnTrocaCompTempo = True
                            Fatorar(intDivisaoMinuto * 1000)
                            cbFatoresComp.SelectedIndex = cbFatoresComp.FindStringExact(FormataTempo(intDivisaoMinuto * 1000))
                        End If

                        MontaTabelaComplexo(intDivisaoMinuto, blnRespConsumacao1, blnRespConsumacao2,
                                            objProg1.CustoResposta, objProg3.CustoResposta,
                                            objProg1.IncCadaReforco, objProg3.IncCadaReforco,
                                            objProg1.TipoPontos, intLinha, VetorSequencia)

                        MontaIRT(5)
                        MontaGrafico(5, intDuracaoReal - (intTo * intContaTroca))

                    Case 6
                        ' Type 6 reads four programs. Component 2 again comes from objProg3, taken
                        ' here from index 2.
                        objProg1 = objSessao.ProgramasUtilizados(0)
                        objProg2 = objSessao.ProgramasUtilizados(1)
                        objProg3 = objSessao.ProgramasUtilizados(2)
                        objProg4 = objSessao.ProgramasUtilizados(3)

                        objProgComp = objSessao.ProgComp

                        strResultados = objProgComp.SequenciaComponentes
                        intTo = objProgComp.TimeOut * 1000
                        intTempoTroca = objProgComp.TempoTroca

                        ReDim VetorSequencia((ConvStrVetor(strResultados).Count))
                        intLinha = 0

                        For intJ As Integer = 0 To ConvStrVetor(strResultados).Count - 1
                            If intLinha > 0 Then
                                If VetorSequencia(intLinha - 1) <> ConvStrVetor(strResultados)(intJ).ToString() Then
                                    VetorSequencia(intLinha) = ConvStrVetor(strResultados)(intJ).ToString()
                                    intLinha += 1
                                End If
                            Else
                                VetorSequencia(intLinha) = ConvStrVetor(strResultados)(intJ).ToString()
                                intLinha += 1
                            End If
                        Next

                        strResultados = objSessao.ResultadoDados ' le a string de resultados
                        ReDim VetorDados((ConvStrVetor(strResultados).Count \ 2), 2)
                        strResultados = objSessao.ResultadoDados ' le a string de resultados
                        ReDim VetorDados((ConvStrVetor(strResultados).Count \ 2), 2)
                        intLinha = 0
                        For intI = 0 To ConvStrVetor(strResultados).Count - 1
                            VetorDados(intLinha, 0) = ConvStrVetor(strResultados)(intI).ToString()
                            VetorDados(intLinha, 1) = ConvStrVetor(objSessao.ResultadoDados)(intI + 1).ToString()

                            blnSessaoCancelada = False
                            Select Case VetorDados(intLinha, 0)
                                Case 15 ' --> Codificação de fim de sessao bem terminda
                                    intDuracaoReal = VetorDados(intLinha, 1)
                                Case 16 ' --> Codificação de fim de sessao finalizada manualmente
                                    intDuracaoReal = VetorDados(intLinha, 1)
                                Case 17 ' ---> Codificação de Sessao cancelada
                                    blnSessaoCancelada = True
                                    intDuracaoReal = VetorDados(intLinha, 1)
                            End Select

                            intLinha += 1
                            intI += 1
                        Next

                        ' Same timeout removal as the other component types.
                        If intTo > 0 Then
                            intLinha = 0
                            intContaTroca = 0

                            Do Until VetorDados(intLinha, 0) = 3
                                If VetorDados(intLinha, 0) = 12 Then
                                    intContaTroca += 1
                                    intLinha += 1
                                End If
                                If intContaTroca > 0 Then VetorDados(intLinha, 1) = (VetorDados(intLinha, 1) - (intTo * intContaTroca)).ToString
                                intLinha += 1
                            Loop

                            intLinha = 0
                            Do Until VetorDados(intLinha, 0) = 3
                                If VetorDados(intLinha, 0) = 12 Then
                                    VetorDados(intLinha, 0) = "0"
                                    VetorDados(intLinha, 1) = "0"
                                    intLinha += 1
                                End If

                                intLinha += 1
                            Loop
                        End If

                        gbComp1.Visible = True
                        gbComp1.Text = "Componente 1"
                        gbComp2.Visible = True
                        gbComp2.Text = "Componente 2"

                        If objSessao.DuracaoTempo > 0 And objSessao.DuracaoReforco > 0 Then
                            lblDuracao.Text = objSessao.DuracaoTempo.ToString() + " min. OU " + objSessao.DuracaoReforco.ToString() + "ref."
                        ElseIf objSessao.DuracaoTempo > 0 Then
                            lblDuracao.Text = objSessao.DuracaoTempo.ToString() + " min."
                        ElseIf objSessao.DuracaoReforco > 0 Then
                            lblDuracao.Text = objSessao.DuracaoReforco.ToString() + "ref."
                        End If

                        blnRespConsumacao1 = objProg1.RespConsumacao
                        blnRespConsumacao2 = objProg3.RespConsumacao
                        dblCustoResposta = objProg1.CustoResposta + objProg3.CustoResposta

                        MontaResumo(objSessao.IDCfgSessao)

                        ' The bin rule here matches types 3 and 8, not the duration rule of types
                        ' 4 and 5.
                        intDivisaoMinuto = 1

                        If objProgComp.ReforcoTroca > 0 Then
                            intDivisaoMinuto = 5000
                            blnTrocaCompTempo = False
                        ElseIf objProgComp.TempoTroca > 0 Then
                            intDivisaoMinuto = objProgComp.TempoTroca
                            blnTrocaCompTempo = True
                            Fatorar(intDivisaoMinuto * 1000)
                            cbFatoresComp.SelectedIndex = cbFatoresComp.FindStringExact(FormataTempo(intDivisaoMinuto * 1000))
                        End If

                        MontaTabelaComplexo(intDivisaoMinuto, blnRespConsumacao1, blnRespConsumacao2,
                                            objProg1.CustoResposta, objProg3.CustoResposta,
                                            objProg1.IncCadaReforco, objProg3.IncCadaReforco,
                                            objProg1.TipoPontos, intLinha, VetorSequencia)

                        MontaIRT(6)
                        ' As in the other component types, the chart duration leaves out intTo for
                        ' each counted timeout.
                        MontaGrafico(6, intDuracaoReal - (intTo * intContaTroca))
                End Select
            End If

            ' This runs on every assignment, including ignored sessions and unmatched types. It
            ' lists each VetorDados row as "code - value" in TextBox1, including rows zeroed by
            ' the timeout pass and the empty trailing row.
            strcomp = ""
            ' LBound and UBound without a dimension argument give the bounds of the first
            ' dimension, so the loop runs over the rows.
            For intI = LBound(VetorDados) To UBound(VetorDados)
                strcomp = strcomp & VetorDados(intI, 0) & " - " & VetorDados(intI, 1) & vbCrLf

            Next
            TextBox1.Text = strcomp

        End Set
    End Property

#End Region
End Class
