' Turns the event list in VetorDados into a per-interval table in dtgridTabela, where column 0 of
' each entry is an event code and column 1 a time in milliseconds. MontaTabela finds the session
' end by scanning backward for an end marker, then cuts the time up to it into rows of DivisaoMls
' each, plus a shorter last row, and counts events per row by code. It then adds point values and
' a TOTAL row whose figures are summed back from the grid cells. It uses the form field intLinha
' as its row cursor and can write back into VetorDados when it truncates one row. When the chosen
' length leaves a remainder, FatorarErro fills cbErro with exact divisors before pnlErro is shown
' and the warning appears; Fatorar fills cbFatoresComp in the same way with a lower bound.
Partial Public Class frmAnalise
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows are appended to whatever dtgridTabela already holds, and both the fold-in of late
    ''' events and the column totals read the grid back. The grid therefore has to hold only this
    ''' table when the method is called.
    ''' </summary>
    Private Sub MontaTabela(ByVal DivisaoMls As Integer, ByVal RespostaConsumacao As Boolean, ByVal Custo As Double, ByVal VetorCount As Integer, ByVal dbIncPontos As Double, ByVal blnTipoPontos As Boolean)
        Dim Row(5) As String
        Dim i As Integer
        Dim CustoLinha As String
        Dim Nulo As Boolean
        Dim Tempo As Integer = 0
        Dim Intervalo As Integer = 0
        Dim Respostas As Integer = 0
        Dim Reforco As Integer = 0
        Dim RespCons As Integer = 0
        Dim ReforcoRec As Integer = 0
        Dim TemErro As Boolean = False
        Dim RespCondicionada As Boolean = RespostaConsumacao
        Dim Divisao As Integer = DivisaoMls
        Dim SomaTempo As Integer = 0
        Dim UltMs As Integer
        Dim TempoInter As Integer
        Dim resp As Double
        Dim reforc As Double
        Dim respconsTot As Double
        Dim reforcrec As Double
        Dim custorea As Double
        Dim vlrponto As Double

        TempoInter = 0
        Intervalo = 0
        intLinha = 4
        resp = 0
        reforc = 0
        respconsTot = 0
        reforcrec = 0
        custorea = 0

        Intervalo = CInt(VetorDados(intLinha, 0))
        intLinha = VetorCount - 1
        Nulo = True

        ' Scans backward from the last row and stops at the first end marker found; row 0 is never
        ' examined. Code 15 ends the session on a whole minute, or at its end when under a minute,
        ' and sets TemErro, so later events are folded into the last row below. Codes 16 and 17 end
        ' it on a whole second. With no marker, Tempo stays 0, no interval rows are built, and only
        ' the TOTAL row is added.
        While Nulo = True And intLinha > 0
            If CInt(VetorDados(intLinha, 0)) = 15 Then
                Tempo = VetorDados(intLinha, 1)
                ' Example: 125400 becomes 120000; 4500 stays 4500.
                If Tempo >= 60000 Then Tempo = Tempo - Tempo Mod 60000
                Nulo = False
                TemErro = True
                ' A code 7 row just before the marker is truncated to its whole minute, like
                ' Tempo, and written back into VetorDados, so the change stays in the array.
                ' Repeating it leaves the value unchanged. Under a minute it is kept.
                If CInt(VetorDados(intLinha - 1, 0)) = 7 And Tempo >= 60000 Then
                    UltMs = VetorDados(intLinha - 1, 1)
                    UltMs = UltMs - UltMs Mod 60000
                    VetorDados(intLinha - 1, 1) = Str(UltMs)
                End If
            End If
            If CInt(VetorDados(intLinha, 0)) = 17 Or CInt(VetorDados(intLinha, 0)) = 16 Then
                Tempo = VetorDados(intLinha, 1)
                Tempo = Tempo - Tempo Mod 1000
                Nulo = False
                TemErro = False
            End If
            intLinha -= 1
        End While

        ' Worked example: an end at 125000 ms with DivisaoMls 60000 gives Intervalo 2 full rows
        ' and SomaTempo 5000 for a short third row.
        If Tempo > 0 Then
            Intervalo = Tempo \ DivisaoMls
            SomaTempo = Tempo Mod DivisaoMls
            For i = 1 To Intervalo
                intLinha = 0
                While intLinha < VetorCount
                    If IsNumeric(VetorDados(intLinha, 1)) Then
                        TempoInter = VetorDados(intLinha, 1)
                        ' Each interval is open at its start and closed at its end, so an event at
                        ' exactly 60000 falls in the first row and an event at time 0 is never
                        ' counted. Entries whose time is not numeric are skipped.
                        If TempoInter > (i - 1) * DivisaoMls And TempoInter <= (i * DivisaoMls) Then
                            ' Every full row rescans the whole array. Codes 4, 5, 6, 10 and 13 add
                            ' a response. Codes 5, 7 and 9 add a reinforcement, code 9 only when
                            ' RespCondicionada is False. Codes 6 and 13 add a consummation
                            ' response, as does code 9 when RespCondicionada is True. Codes 7 and
                            ' 8 add a received reinforcement. Other codes, including the end
                            ' markers, are ignored.
                            Select Case CInt(VetorDados(intLinha, 0))
                                Case 4 'resposta
                                    Respostas += 1
                                Case 5 'reforco
                                    Respostas += 1
                                    Reforco += 1
                                Case 6 'consumacao
                                    Respostas += 1
                                    RespCons += 1
                                Case 7 'fornecimento imediato
                                    ReforcoRec += 1
                                    Reforco += 1
                                Case 8 'remocao
                                    ReforcoRec += 1
                                Case 9 'omissao
                                    If RespCondicionada = False Then
                                        Reforco += 1
                                    Else
                                        RespCons += 1
                                    End If
                                Case 10 'adicao de elemento
                                    Respostas += 1
                                Case 13 'fim do intervalo
                                    Respostas += 1
                                    RespCons += 1
                            End Select
                        End If
                    End If
                    intLinha += 1
                End While
                ' Cost is charged per response: 12 responses at Custo 0.5 give "6".
                If Custo > 0 Then
                    CustoLinha = CStr(Respostas * Custo)
                Else
                    CustoLinha = "0"
                End If
                ' The two layouts put different counters in column 2. With RespostaConsumacao True
                ' it holds the consummation count; otherwise it holds the reinforcement count, and
                ' columns 3 and 4 get "0".
                If RespostaConsumacao Then
                    Row = {FormataTempo(i * DivisaoMls), Respostas, RespCons, ReforcoRec, Reforco, CustoLinha}
                    dtgridTabela.Rows.Add(Row)
                Else
                    Row = {FormataTempo(i * DivisaoMls), Respostas, Reforco, "0", "0", CustoLinha}
                    dtgridTabela.Rows.Add(Row)
                End If
                ' The counters are reset so each row holds only its own interval; the short row
                ' and the fold-in below rely on starting from zero.
                Respostas = 0
                RespCons = 0
                Reforco = 0
                ReforcoRec = 0
            Next
        End If

        ' After the For loop, i is one past Intervalo, and it stays 1 when Intervalo is 0. This
        ' step leaves i as the start of the short row in units of DivisaoMls: in the example above
        ' i becomes 2 and the short row covers 120000 to 125000.
        i -= 1

        If SomaTempo > 0 Then
            intLinha = 0
            While intLinha < VetorCount
                If IsNumeric(VetorDados(intLinha, 1)) Then
                    TempoInter = VetorDados(intLinha, 1)
                    If TempoInter > i * DivisaoMls And TempoInter <= (i * DivisaoMls) + SomaTempo Then
                        Select Case CInt(VetorDados(intLinha, 0))
                            Case 4 'resposta
                                Respostas += 1
                            Case 5 'reforco
                                Respostas += 1
                                Reforco += 1
                            Case 6 'consumacao
                                Respostas += 1
                                RespCons += 1
                            Case 7 'fornecimento imediato
                                ReforcoRec += 1
                                Reforco += 1
                            Case 8 'remocao
                                ReforcoRec += 1
                            Case 9 'omissao
                                If RespCondicionada = False Then
                                    Reforco += 1
                                Else
                                    RespCons += 1
                                End If
                            Case 10 'adicao de elemento
                                Respostas += 1
                            Case 13 'fim do intervalo
                                Respostas += 1
                                RespCons += 1
                        End Select
                    End If
                End If
                intLinha += 1
            End While
            If Custo > 0 Then
                CustoLinha = CStr(Respostas * Custo)
            Else
                CustoLinha = "0"
            End If
            If RespostaConsumacao Then
                ' The label is the real end rather than a multiple of DivisaoMls, e.g.
                ' FormataTempo(125000).
                Row = {FormataTempo(i * DivisaoMls + SomaTempo), Respostas, RespCons, ReforcoRec, Reforco, CustoLinha}
                dtgridTabela.Rows.Add(Row)
            Else
                Row = {FormataTempo(i * DivisaoMls + SomaTempo), Respostas, Reforco, "0", "0", CustoLinha}
                dtgridTabela.Rows.Add(Row)
            End If
            Respostas = 0
            RespCons = 0
            Reforco = 0
            ReforcoRec = 0
            ' Tempo is already truncated from one minute up; every suggested length divides it exactly.
            Call FatorarErro(Tempo)
            ' pnlErro is shown only when the chosen length leaves a remainder, and its visibility
            ' later decides whether the warning box appears.
            pnlErro.Visible = True
        Else
            pnlErro.Visible = False
        End If

        If TemErro Then                     'acerta o total das respostas das atividades de tempo ao final do intervalo com o erro associado
            ' This runs only after a code 15 end. It walks back from the last entry, adding events
            ' whose time lies past the truncated Tempo, and stops at the first numeric time at or
            ' before it, so it relies on entries being in time order. Example: a marker at 125400
            ' preceded by a code 7 at 125100 gives Tempo 120000 and cuts the code 7 to 120000. The
            ' walk passes the marker, which counts nothing, and stops on the code 7, which was
            ' already counted in the row ending at 120000.
            intLinha = VetorCount - 1
            While TemErro And intLinha > 0
                If IsNumeric(VetorDados(intLinha, 1)) Then
                    TempoInter = VetorDados(intLinha, 1)
                    If TempoInter > Tempo Then
                        Select Case CInt(VetorDados(intLinha, 0))
                            Case 4 'resposta
                                Respostas += 1
                            Case 5 'reforco
                                Respostas += 1
                                Reforco += 1
                            Case 6 'consumacao
                                Respostas += 1
                                RespCons += 1
                            Case 7 'fornecimento imediato
                                ReforcoRec += 1
                                Reforco += 1
                            Case 8 'remocao
                                ReforcoRec += 1
                            Case 9 'omissao
                                If RespCondicionada = False Then
                                    Reforco += 1
                                Else
                                    RespCons += 1
                                End If
                            Case 10 'adicao de elemento
                                Respostas += 1
                            Case 13 'fim do intervalo
                                Respostas += 1
                                RespCons += 1
                        End Select
                    Else
                        TemErro = False
                    End If
                End If
                intLinha -= 1
            End While
            ' Late events are added to the last row already in the grid rather than to a new row.
            ' Its cost cell is recomputed from the updated response count: 10 plus 2 responses at
            ' Custo 0.5 gives 6.
            If Respostas <> 0 Then
                dtgridTabela.Rows(dtgridTabela.RowCount - 1).Cells(1).Value = (CInt(dtgridTabela.Rows(dtgridTabela.RowCount - 1).Cells(1).Value) + Respostas).ToString
                If Custo > 0 Then dtgridTabela.Rows(dtgridTabela.RowCount - 1).Cells(5).Value = CStr(CInt(dtgridTabela.Rows(dtgridTabela.RowCount - 1).Cells(1).Value) * Custo)
            End If

            If RespCons <> 0 Then
                dtgridTabela.Rows(dtgridTabela.RowCount - 1).Cells(2).Value = (CInt(dtgridTabela.Rows(dtgridTabela.RowCount - 1).Cells(2).Value) + RespCons).ToString
            End If

            If Reforco <> 0 Then
                ' Reinforcements go to column 4 or column 2 to match the layout chosen when the
                ' row was built, while received reinforcements go to column 3.
                dtgridTabela.Rows(dtgridTabela.RowCount - 1).Cells(If(RespostaConsumacao, 4, 2)).Value = (CInt(dtgridTabela.Rows(dtgridTabela.RowCount - 1).Cells(If(RespostaConsumacao, 4, 2)).Value) + Reforco).ToString
            End If

            If ReforcoRec <> 0 Then
                dtgridTabela.Rows(dtgridTabela.RowCount - 1).Cells(3).Value = (CInt(dtgridTabela.Rows(dtgridTabela.RowCount - 1).Cells(3).Value) + ReforcoRec).ToString
            End If
        End If

        ' Column 6 holds points. It is hidden first and then shown when points are money
        ' (blnTipoPontos) or the increment is above 1. Columns 3 and 4 are shown only in the
        ' consummation layout, and column 5 only with a positive cost.
        With dtgridTabela
            .Columns(0).Visible = True
            .Columns(1).Visible = True
            .Columns(2).Visible = True
            If RespostaConsumacao Then
                .Columns(3).Visible = True
                .Columns(4).Visible = True
            Else
                .Columns(3).Visible = False
                .Columns(4).Visible = False
            End If
            If Custo > 0 Then
                .Columns(5).Visible = True
            Else
                .Columns(5).Visible = False
            End If
            .Columns(6).Visible = False
            If blnTipoPontos Then
                .Columns(6).Visible = True
            Else
                If dbIncPontos > 1 Then
                    .Columns(6).Visible = True
                End If
            End If
        End With

        'totaliza as colunas
        For Each linhaGrid As DataGridViewRow In dtgridTabela.Rows
            If IsNumeric(linhaGrid.Cells("clmResposta").Value) Then
                resp += linhaGrid.Cells("clmResposta").Value
            End If
        Next linhaGrid

        For Each linhaGrid As DataGridViewRow In dtgridTabela.Rows
            If IsNumeric(linhaGrid.Cells("clmReforco").Value) Then
                reforc += linhaGrid.Cells("clmReforco").Value
            End If
        Next linhaGrid

        ' Consummation and received totals are summed only while their columns are visible;
        ' otherwise they stay 0 in the TOTAL row. Cells that are not numeric are skipped in every
        ' sum.
        If dtgridTabela.Columns(3).Visible Then
            For Each linhaGrid As DataGridViewRow In dtgridTabela.Rows
                If IsNumeric(linhaGrid.Cells("clmRespConsumacao").Value) Then
                    respconsTot += linhaGrid.Cells("clmRespConsumacao").Value
                End If
            Next linhaGrid
        End If

        If dtgridTabela.Columns(4).Visible Then
            For Each linhaGrid As DataGridViewRow In dtgridTabela.Rows
                If IsNumeric(linhaGrid.Cells("clmReforcoRecebido").Value) Then
                    reforcrec += linhaGrid.Cells("clmReforcoRecebido").Value
                End If
            Next linhaGrid
        End If

        If dtgridTabela.Columns(5).Visible Then
            For Each linhaGrid As DataGridViewRow In dtgridTabela.Rows
                If IsNumeric(linhaGrid.Cells("clmCusto").Value) Then
                    custorea += linhaGrid.Cells("clmCusto").Value
                End If
            Next linhaGrid
        End If

        ' Points per row are computed only now, once the interval rows exist. They come from
        ' received reinforcements in the consummation layout and from reinforcements otherwise.
        ' Example: 3 at dbIncPontos 0.5 gives 1.5, written as a currency string of the current
        ' culture when blnTipoPontos is True.
        If dtgridTabela.Columns(6).Visible Then
            For Each linhaGrid As DataGridViewRow In dtgridTabela.Rows
                If dtgridTabela.Columns(4).Visible Then             'recompensa com adição
                    If IsNumeric(linhaGrid.Cells("clmReforcoRecebido").Value) Then
                        If blnTipoPontos Then
                            linhaGrid.Cells("clmTotalPontos").Value = Format(CInt(linhaGrid.Cells("clmReforcoRecebido").Value) * dbIncPontos, "c")
                        Else
                            linhaGrid.Cells("clmTotalPontos").Value = CInt(linhaGrid.Cells("clmReforcoRecebido").Value) * dbIncPontos
                        End If
                    End If
                Else                                                'recompensa sem adição
                    If IsNumeric(linhaGrid.Cells("clmReforco").Value) Then
                        If blnTipoPontos Then
                            linhaGrid.Cells("clmTotalPontos").Value = Format(CInt(linhaGrid.Cells("clmReforco").Value) * dbIncPontos, "c")
                        Else
                            linhaGrid.Cells("clmTotalPontos").Value = CInt(linhaGrid.Cells("clmReforco").Value) * dbIncPontos
                        End If
                    End If
                End If
            Next linhaGrid

            ' Sums the point cells just written; with column 6 hidden, vlrponto stays 0.
            For Each linhaGrid As DataGridViewRow In dtgridTabela.Rows
                If IsNumeric(linhaGrid.Cells("clmTotalPontos").Value) Then
                    vlrponto += linhaGrid.Cells("clmTotalPontos").Value
                End If
            Next linhaGrid
        End If

        ' The TOTAL row is added last so none of the sums above include it. It carries seven
        ' values, the last being the point total.
        If blnTipoPontos Then
            Row = {"TOTAL", resp.ToString, reforc.ToString, respconsTot.ToString, reforcrec.ToString, custorea.ToString, Format(vlrponto, "c")}
        Else
            Row = {"TOTAL", resp.ToString, reforc.ToString, respconsTot.ToString, reforcrec.ToString, custorea.ToString, vlrponto.ToString}
        End If

        dtgridTabela.Rows.Add(Row)

        With pnlErro
            If .Visible = True Then
                ' The box is shown after the table is complete, so the suggested lengths in cbErro
                ' are already listed.
                MsgBox("O Valor escolhido não realiza uma divisão uniforme nas linhas da tabela." + vbCrLf + _
                "Caso queira escolha um dos valores dos intervalos sugeridos e clique em <Alterar>", 0 + 0, "Informação de Erro")
            End If
        End With

    End Sub

    ''' <summary>
    ''' Lists in cbErro, as formatted times, every divisor of intValor that is a whole number of
    ''' seconds from 5000 up. For example, 120000 gives 5000, 6000, 8000, 10000, 12000, 15000,
    ''' 20000, 24000, 30000, 40000, 60000 and 120000.
    ''' </summary>
    Private Sub FatorarErro(ByVal intValor As Integer)
        Try
            If intValor > 0 Then
                cbErro.Items.Clear()
                Dim intCount As Integer
                For intCount = 1 To intValor
                    ' Every value from 1 to intValor is tested, so the loop runs intValor times,
                    ' which is 120000 passes for two minutes.
                    If (intValor Mod intCount = 0) And (intCount Mod 1000 = 0) And (intCount >= 5000) Then
                        ' A label already listed is skipped, so two values that format alike
                        ' appear once.
                        If cbErro.FindStringExact(FormataTempo(intCount)) < 0 Then
                            cbErro.Items.Add(FormataTempo(intCount))
                        End If
                    End If
                Next
            Else
                ' Zero or negative input leaves a single "ERRO" item. Any exception is reported in
                ' a message box instead of propagating.
                cbErro.Items.Clear()
                cbErro.Items.Add("ERRO")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Works like FatorarErro but fills cbFatoresComp and starts at 2000, because the test is
    ''' strictly above 1000; for example, 6000 gives 2000, 3000 and 6000.
    ''' </summary>
    Private Sub Fatorar(ByVal intValor As Integer)
        Try
            If intValor > 0 Then
                cbFatoresComp.Items.Clear()
                Dim intCount As Integer
                For intCount = 1 To intValor
                    If (intValor Mod intCount = 0) And (intCount Mod 1000 = 0) And (intCount > 1000) Then
                        If cbFatoresComp.FindStringExact(FormataTempo(intCount)) < 0 Then
                            cbFatoresComp.Items.Add(FormataTempo(intCount))
                        End If
                    End If
                Next
            Else
                cbFatoresComp.Items.Clear()
                cbFatoresComp.Items.Add("ERRO")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
