' Builds the analysis table in dtgridTabela from the event records in VetorDados, either by fixed
' time windows (MontaTabelaComplexo) or by component segments closed at switch records
' (MontaTabelaComponenteLinha). Both routines sort records by their numeric code into four count
' columns plus cost and points. They pick the component label from VetorSequencia through an index
' that moves forward at switch records. Each one finishes with a TOTAL row that sums the grid's
' columns. They share the form fields VetorDados, VetorSequencia and intLinha, which serves as a
' row cursor. When objProgComp.TempoTroca > 0, the window routine truncates some times in
' VetorDados to whole thousands in place, so later readers of the array see the truncated values.
Imports CBancoDadosAnalise.Dll_Programa
Imports CBancoDadosAnalise.Dll_ProgramaComplexo
Partial Public Class frmAnalise
    Inherits System.Windows.Forms.Form

#Region "Table Complexo"
    ''' <summary>
    ''' Adds one row per full time window up to the last end record, then one partial row for any
    ''' remainder, then a TOTAL row. Custo1/IncPontos1 apply to component 1 and Custo2/IncPontos2 to
    ''' component 2. The two RespostaConsumacao flags gate the extra tally for code 9 and the
    ''' visibility of columns 3 and 4.
    ''' </summary>
    Private Sub MontaTabelaComplexo(DivisaoLinha%, RespostaConsumacao1 As Boolean, RespostaConsumacao2 As Boolean,
                                    Custo1#, Custo2#, IncPontos1#, IncPontos2#, blnTipoPOntos As Boolean,
                                    VetorCount%, SequenciaComp() As String)
        ' Which panel is shown depends on blnTrocaCompTempo, the same flag that later decides how
        ' the window length and the component label are chosen.
        If blnTrocaCompTempo Then
            pnlTableComplexo.Visible = True
        Else : pnlTableCompTrocaRef.Visible = True
        End If
        Dim blnTrocaComponente As Boolean = False
        Dim intQtdtempo, intParaControleListBox As Integer
        Dim intMinutoVariavel, intContaRef, intControle As Integer
        Dim intContaReforco, intContarespconsum, intContaReforcorecebido, intReforco As Integer
        Dim strArrayDados() As String
        Dim blnPossuiR, blnPosssuiR2 As Boolean
        Dim intDivisaoMin As Integer
        intControle = 0
        intDivisaoMin = 0
        Dim intGrupoPrograma As Integer
        Dim blnTeve1, blnTeve2 As Boolean
        blnTeve1 = False
        blnTeve2 = False
        intContaReforco = 0
        intContaRef = 0
        intContarespconsum = 0
        intContaReforcorecebido = 0
        intMinutoVariavel = 0
        intReforco = 0
        blnPossuiR = RespostaConsumacao1
        blnPosssuiR2 = RespostaConsumacao2
        Dim strTotalCusto As String = ""
        Dim strTotalPontos As String = ""
        Dim strResp As String = ""
        ' With time switching, the window length comes from the selected combo item passed through
        ' tomls. Otherwise it comes from DivisaoLinha.
        If blnTrocaCompTempo Then
            ' Forces a selection so the item lookup below never indexes with -1.
            If cbFatoresComp.SelectedIndex = -1 Then cbFatoresComp.SelectedIndex = 0
            intParaControleListBox = tomls(cbFatoresComp.Items.Item(cbFatoresComp.SelectedIndex).ToString)
        Else : intParaControleListBox = DivisaoLinha
        End If
        intLinha = 4
        Dim douTotResp As Double = 0
        Dim douTotReforco As Double = 0
        Dim douTotRepConsumacao As Double = 0
        Dim douTotalRecConsumacao As Double = 0
        Dim douTotalCusto As Double = 0
        Dim douTotalPontos As Double = 0
        Dim intTempoTrocar As Integer = 0
        Dim intControletroca As Integer = 0
        intGrupoPrograma = VetorDados(intLinha, 0)
        ' Scans backward from the last record for the latest 15, 16 or 17 record and takes its
        ' time as the end of the table. Row 0 is never checked. If no end record is found,
        ' intTempoTrocar stays 0 and only the TOTAL row is added.
        intLinha = VetorCount - 1
        Dim blnControlar As Boolean = True
        Do While blnControlar And intLinha > 0
            If CInt(VetorDados(intLinha, 0)) = 17 Or CInt(VetorDados(intLinha, 0)) = 16 Or CInt(VetorDados(intLinha, 0)) = 15 Then
                intTempoTrocar = VetorDados(intLinha, 1)
                blnControlar = False
            End If
            intLinha -= 1
        Loop
        ' Example: end 150000 with window 60000 gives intQtdtempo = 2 full rows and intDivisaoMin
        ' = 30000 for one partial row.
        If intTempoTrocar > 0 Then
            intQtdtempo = intTempoTrocar \ intParaControleListBox
            intDivisaoMin = intTempoTrocar Mod intParaControleListBox
            ' When the components change by time, a remainder below 1000 is dropped, so no partial
            ' row is added: the pass below truncates those times to whole seconds. Example: end 120500
            ' with interval 60000 gives 2 rows and no remainder row.
            If intDivisaoMin < 1000 And objProgComp.TempoTroca > 0 Then intDivisaoMin = 0

            ' This pass rewrites times in VetorDados in place, after the end time and remainder
            ' above were taken from the untruncated value.
            If objProgComp.TempoTroca > 0 Then
                intLinha = 0
                intContaRef = 0
                Do While intLinha < VetorCount
                    If IsNumeric(VetorDados(intLinha, 1)) Then
                        If CInt(VetorDados(intLinha, 0)) = 12 Then
                            VetorDados(intLinha, 1) = CInt(VetorDados(intLinha, 1)) - CInt(VetorDados(intLinha, 1)) Mod 1000
                            Dim intVolta As Integer = intLinha - 1
                            ' Walks back from a truncated 12 record, truncating earlier records
                            ' until one is earlier than the new switch time, so none stays later
                            ' than the switch. Example: a record at 120400 before a switch at
                            ' 120700 both become 120000.
                            Do Until CInt(VetorDados(intVolta, 1)) < CInt(VetorDados(intLinha, 1))
                                VetorDados(intVolta, 1) = CInt(VetorDados(intVolta, 1)) - CInt(VetorDados(intVolta, 1)) Mod 1000
                                intVolta -= 1
                            Loop
                        End If
                        ' End records are truncated the same way, so they still fall inside the
                        ' window that holds their whole second.
                        If CInt(VetorDados(intLinha, 0)) = 15 Or CInt(VetorDados(intLinha, 0)) = 16 _
                        Or CInt(VetorDados(intLinha, 0)) = 17 Then VetorDados(intLinha, 1) = CInt(VetorDados(intLinha, 1)) - CInt(VetorDados(intLinha, 1)) Mod 1000
                    End If
                    intLinha += 1
                Loop
            End If

            ' Window k counts records with (k-1)*I < t <= k*I. With I = 60000, a record at 60000
            ' goes to row 1 and one at 60001 goes to row 2; a record at time 0 falls in no window.
            For intContaRef = 1 To intQtdtempo
                intLinha = 0
                While intLinha < VetorCount
                    ' Records whose time is not numeric are skipped by every tally.
                    If IsNumeric(VetorDados(intLinha, 1)) Then
                        intMinutoVariavel = CInt(VetorDados(intLinha, 1))
                        If intMinutoVariavel > (intContaRef - 1) * intParaControleListBox And _
                            intMinutoVariavel <= intContaRef * intParaControleListBox Then
                            ' Columns fed by each code: col1 gets 4, 5, 6, 10, 13; col2 gets 5, 6,
                            ' 9, 13; col3 gets 7, 8; col4 gets 5, 7, and 9 when allowed. Cost
                            ' comes from 4, 5, 6, 13 and points from 5, 7, 9.
                            Select Case CInt(VetorDados(intLinha, 0))
                                Case 4 'COMPONENTE PURO
                                    intContaReforco += 1
                                    ' VetorSequencia at the current switch index gives the
                                    ' component: "1" charges Custo1, anything else charges Custo2.
                                    ' Costs and point increments are added only when positive.
                                    If CInt(VetorSequencia(intControleTroca)) = 1 Then
                                        blnTeve1 = True
                                        If Custo1 > 0 Then douTotalCusto += Custo1
                                    Else : blnTeve2 = True
                                        If Custo2 > 0 Then douTotalCusto += Custo2
                                    End If

                                Case 5 'COMPONENTE COM REFORÇO
                                    intContaReforco += 1
                                    intContarespconsum += 1
                                    intContaReforcorecebido += 1
                                    If CInt(VetorSequencia(intControleTroca)) = 1 Then
                                        blnTeve1 = True
                                        If Custo1 > 0 Then douTotalCusto += Custo1
                                        If IncPontos1 > 0 Then douTotalPontos += IncPontos1
                                    Else : blnTeve2 = True
                                        If Custo2 > 0 Then douTotalCusto += Custo2
                                        If IncPontos2 > 0 Then douTotalPontos += IncPontos2
                                    End If
                                Case 6 'COMPONENTE COM RESPOSTA CONSUMAÇÃO
                                    intContaReforco += 1
                                    intContaReforcorecebido += 1
                                    If CInt(VetorSequencia(intControleTroca)) = 1 Then
                                        blnTeve1 = True
                                        If Custo1 > 0 Then douTotalCusto += Custo1
                                    Else : blnTeve2 = True
                                        If Custo2 > 0 Then douTotalCusto += Custo2
                                    End If
                                Case 7 'COMPONENTE COM COMP REFORÇO
                                    intReforco += 1
                                    intContarespconsum += 1
                                    If CInt(VetorSequencia(intControleTroca)) = 1 Then
                                        blnTeve1 = True
                                        If IncPontos1 > 0 Then douTotalPontos += IncPontos1
                                    Else : blnTeve2 = True
                                        If IncPontos2 > 0 Then douTotalPontos += IncPontos2
                                    End If
                                Case 8 'COMP TEVE RESP.
                                    intReforco += 1
                                ' Code 9 always counts in col2. It adds to col4, adds points and
                                ' marks the component only when that component's
                                ' RespostaConsumacao flag is False.
                                Case 9 'COMPONENTE TIPO DIFERENTE
                                    intContaReforcorecebido += 1
                                    If CInt(VetorSequencia(intControleTroca)) = 1 Then
                                        If Not blnPossuiR Then
                                            intContarespconsum += 1
                                            blnTeve1 = True
                                            If IncPontos1 > 0 Then douTotalPontos += IncPontos1
                                        End If
                                    Else
                                        If Not blnPosssuiR2 Then
                                            intContarespconsum += 1
                                            blnTeve2 = True
                                            If IncPontos2 > 0 Then douTotalPontos += IncPontos2
                                        End If
                                    End If
                                Case 10 'COMPONENTE RESP. CONSUMAÇÃO E COMPLEMENTO
                                    intContaReforco += 1
                                Case 13 'COMPONENTE COMUM "FALTA 1PTO"  "FALTA 2PTO"
                                    intContaReforco += 1
                                    intContaReforcorecebido += 1
                                    If CInt(VetorSequencia(intControleTroca)) = 1 Then
                                        blnTeve1 = True
                                        If Custo1 > 0 Then douTotalCusto += Custo1
                                    Else : blnTeve2 = True
                                        If Custo2 > 0 Then douTotalCusto += Custo2
                                    End If
                                ' Switch and end records advance the index, so records after them
                                ' in this and later windows are charged to the next VetorSequencia
                                ' entry.
                                Case 12, 15, 16, 17
                                    intControleTroca += 1
                                    blnTrocaComponente = True
                            End Select
                        End If
                    End If
                    intLinha += 1
                End While
                strTotalCusto = douTotalCusto.ToString
                ' Points become currency text when blnTipoPOntos is set, otherwise the plain
                ' number.
                If blnTipoPOntos Then strTotalPontos = Format(douTotalPontos, "c") Else strTotalPontos = douTotalPontos
                ' With time switching the label names one component. If a switch fell in this
                ' window, it uses the entry before the latest switch; otherwise it uses the
                ' current entry.
                If blnTrocaCompTempo Then
                    If intControleTroca > 0 Then
                        If blnTrocaComponente Then
                            If CInt(VetorSequencia(intControleTroca - 1)) = 1 Then strResp = "1" Else strResp = "2"
                            blnTrocaComponente = False
                        Else
                            If CInt(VetorSequencia(intControleTroca)) = 1 Then strResp = "1" Else strResp = "2"
                        End If
                    Else
                        If CInt(VetorSequencia(intControleTroca)) = 1 Then strResp = "1" Else strResp = "2"
                    End If
                Else
                    ' Without time switching the label lists the components that had counted
                    ' records: "1 e 2", "1" or "2".
                    If blnTeve1 And blnTeve2 Then strResp = "1 e 2" Else If blnTeve1 Then strResp = "1" Else If blnTeve2 Then strResp = "2"
                End If
                ' Each row is stamped with its window's end. Example: k = 2 with I = 60000 gives
                ' FormataTempo(120000).
                strArrayDados = {FormataTempo(intContaRef * intParaControleListBox), intContaReforco, intContaReforcorecebido,
                                 intReforco, intContarespconsum, strTotalCusto, strTotalPontos, strResp}
                dtgridTabela.Rows.Add(strArrayDados)
                ' Per-window tallies restart, while the switch index and blnTrocaComponente carry
                ' into the next window.
                intContaReforco = 0
                intContaReforcorecebido = 0
                intContarespconsum = 0
                intReforco = 0
                douTotalCusto = 0
                douTotalPontos = 0
                blnTeve1 = False
                blnTeve2 = False
            Next
        End If
        ' After the For loop intContaRef is intQtdtempo + 1, so this brings it back to the last
        ' full window. The partial window then starts at intQtdtempo * I.
        intContaRef -= 1
        If intDivisaoMin > 0 Then
            intLinha = 0
            While intLinha < VetorCount
                If IsNumeric(VetorDados(intLinha, 1)) Then
                    intMinutoVariavel = CInt(VetorDados(intLinha, 1))
                    ' Example: intContaRef 2, I 60000 and remainder 30000 count records with
                    ' 120000 < t <= 150000.
                    If intMinutoVariavel > intContaRef * intParaControleListBox And _
                        intMinutoVariavel <= intContaRef * intParaControleListBox + intDivisaoMin Then
                        Select Case CInt(VetorDados(intLinha, 0))
                            Case 4 'COMPONENTE PURO
                                intContaReforco += 1
                                If CInt(VetorSequencia(intControleTroca)) = 1 Then
                                    blnTeve1 = True
                                    If Custo1 > 0 Then douTotalCusto += Custo1
                                Else : blnTeve2 = True
                                    If Custo2 > 0 Then douTotalCusto += Custo2
                                End If
                            Case 5 'COMPONENTE COM REFORÇO
                                intContaReforco += 1
                                intContarespconsum += 1
                                intContaReforcorecebido += 1
                                If CInt(VetorSequencia(intControleTroca)) = 1 Then
                                    blnTeve1 = True
                                    If Custo1 > 0 Then douTotalCusto += Custo1
                                    If IncPontos1 > 0 Then douTotalPontos += IncPontos1
                                Else : blnTeve2 = True
                                    If Custo2 > 0 Then douTotalCusto += Custo2
                                    If IncPontos2 > 0 Then douTotalPontos += IncPontos2
                                End If
                            Case 6 'COMPONENTE COM RESPOSTA CONSUMAÇÃO
                                intContaReforco += 1
                                intContaReforcorecebido += 1
                                If CInt(VetorSequencia(intControleTroca)) = 1 Then
                                    blnTeve1 = True
                                    If Custo1 > 0 Then douTotalCusto += Custo1
                                Else : blnTeve2 = True
                                    If Custo2 > 0 Then douTotalCusto += Custo2
                                End If
                            Case 7 'COMPONENTE COM COMP REFORÇO
                                intReforco += 1
                                intContarespconsum += 1
                                If CInt(VetorSequencia(intControleTroca)) = 1 Then
                                    blnTeve1 = True
                                    If IncPontos1 > 0 Then douTotalPontos += IncPontos1
                                Else : blnTeve2 = True
                                    If IncPontos2 > 0 Then douTotalPontos += IncPontos2
                                End If
                            Case 8 'COMP TEVE RESP.
                                intReforco += 1
                            Case 9 'COMPONENTE TIPO DIFERENTE
                                intContaReforcorecebido += 1
                                If CInt(VetorSequencia(intControleTroca)) = 1 Then
                                    If Not blnPossuiR Then
                                        intContarespconsum += 1
                                        blnTeve1 = True
                                        If IncPontos1 > 0 Then douTotalPontos += IncPontos1
                                    End If
                                Else
                                    If Not blnPosssuiR2 Then
                                        intContarespconsum += 1
                                        blnTeve2 = True
                                        If IncPontos2 > 0 Then douTotalPontos += IncPontos2
                                    End If
                                End If
                            Case 10 'COMPONENTE RESP. CONSUMAÇÃO E COMPLEMENTO
                                intContaReforco += 1
                            Case 13 'COMPONENTE COMUM "FALTA 1PTO"  "FALTA 2PTO"
                                intContaReforco += 1
                                intContaReforcorecebido += 1
                                If CInt(VetorSequencia(intControleTroca)) = 1 Then
                                    blnTeve1 = True
                                    If Custo1 > 0 Then douTotalCusto += Custo1
                                Else : blnTeve2 = True
                                    If Custo2 > 0 Then douTotalCusto += Custo2
                                End If
                            ' Here switch records only advance the index; the partial row's label
                            ' does not read blnTrocaComponente.
                            Case 12, 15, 16, 17
                                intControleTroca += 1
                        End Select
                    End If
                End If
                intLinha += 1
            End While
            strTotalCusto = douTotalCusto.ToString
            If blnTipoPOntos Then strTotalPontos = Format(douTotalPontos, "c") Else strTotalPontos = douTotalPontos
            If blnTrocaCompTempo Then
                ' The partial row reads VetorSequencia after every switch and the end marker, which
                ' falls in this row, have been counted: the component at the end is the one before.
                If CInt(VetorSequencia(intControleTroca - 1)) = 1 Then strResp = "1" Else strResp = "2"
            Else
                If blnTeve1 And blnTeve2 Then strResp = "1 e 2" Else If blnTeve1 Then strResp = "1" Else If blnTeve2 Then strResp = "2"
            End If
            ' The partial row is stamped with the end time itself, e.g. 120000 + 30000 = 150000.
            strArrayDados = {FormataTempo(intContaRef * intParaControleListBox + intDivisaoMin), intContaReforco,
                             intContaReforcorecebido, intReforco, intContarespconsum, strTotalCusto, strTotalPontos, strResp}
            dtgridTabela.Rows.Add(strArrayDados)
            ' Clearing these lets the total passes below reuse the same variables starting from
            ' zero.
            douTotalCusto = 0
            douTotalPontos = 0
        End If
        With dtgridTabela
            .Columns(0).Visible = True 'Hora
            .Columns(1).Visible = True 'Resposta
            .Columns(2).Visible = True 'Reforço
            ' Columns 3 and 4 appear only when either component's RespostaConsumacao flag is set.
            If blnPossuiR Or blnPosssuiR2 Then
                .Columns(3).Visible = True 'Resposta Consumação
                .Columns(4).Visible = True 'Reforço recebido
            Else
                .Columns(3).Visible = False
                .Columns(4).Visible = False
            End If
            ' Cost is shown only when the two costs sum above zero.
            If Custo1 + Custo2 > 0 Then .Columns(5).Visible = True Else .Columns(5).Visible = False 'Custo
            .Columns(6).Visible = False
            ' Points show for currency-style points, or when the increments sum above 1. Example:
            ' 0.5 + 0.5 = 1 keeps the column hidden.
            If blnTipoPOntos Then .Columns(6).Visible = True Else If IncPontos1 + IncPontos2 > 1 Then .Columns(6).Visible = True 'Pontos
            .Columns(7).Visible = True 'Componente(s)
        End With
        ' Totals are read back from every row now in the grid by column name. Rows left from an
        ' earlier call count too unless the caller cleared the grid.
        For Each row As DataGridViewRow In dtgridTabela.Rows
            If IsNumeric(row.Cells("clmResposta").Value) Then douTotResp += CDbl(row.Cells("clmResposta").Value)
        Next
        For Each row As DataGridViewRow In dtgridTabela.Rows
            If IsNumeric(row.Cells("clmReforco").Value) Then douTotReforco += CDbl(row.Cells("clmReforco").Value)
        Next
        ' Hidden columns are not summed, so their totals stay 0 in the TOTAL row.
        If dtgridTabela.Columns(3).Visible Then
            For Each row As DataGridViewRow In dtgridTabela.Rows
                If IsNumeric(row.Cells("clmRespConsumacao").Value) Then douTotRepConsumacao += CDbl(row.Cells("clmRespConsumacao").Value)
            Next
        End If
        If dtgridTabela.Columns(4).Visible Then
            For Each row As DataGridViewRow In dtgridTabela.Rows
                If IsNumeric(row.Cells("clmReforcoRecebido").Value) Then douTotalRecConsumacao += CDbl(row.Cells("clmReforcoRecebido").Value)
            Next
        End If
        If dtgridTabela.Columns(5).Visible Then
            For Each row As DataGridViewRow In dtgridTabela.Rows 'custeio Comp Puro,Custeio Comp reforço
                If IsNumeric(row.Cells("clmCusto").Value) Then douTotalCusto += CDbl(row.Cells("clmCusto").Value) 'Custo
            Next
        End If
        If dtgridTabela.Columns(6).Visible Then
            For Each row As DataGridViewRow In dtgridTabela.Rows
                If IsNumeric(row.Cells("clmTotalPontos").Value) Then douTotalPontos += CDbl(row.Cells("clmTotalPontos").Value) 'Pontos
            Next
        End If
        ' The points total uses the same text format as the window rows.
        If blnTipoPOntos Then strTotalPontos = Format(douTotalPontos, "c") Else strTotalPontos = douTotalPontos
        ' The TOTAL row fills seven cells and leaves the component column empty.
        strArrayDados = {"TOTAL", douTotResp.ToString, douTotReforco.ToString, douTotRepConsumacao.ToString, douTotalRecConsumacao.ToString,
                         douTotalCusto.ToString, strTotalPontos}
        dtgridTabela.Rows.Add(strArrayDados)
    End Sub
#End Region
#Region "table Componente Linha"
    ''' <summary>
    ''' Clears the grid first so the totals pass in the builder sums only the new segment rows.
    ''' </summary>
    Private Sub btnCompLinha_Click(sender As Object, e As EventArgs) Handles btnCompLinha.Click
        dtgridTabela.Rows.Clear()
        blnRespConsumacao = True
        ' Component 1 values come from objProg1 and component 2 values from objProg3. The row
        ' limit is the field intLinha's value at click time, copied into VetorCount before the
        ' builder resets intLinha to 0.
        MontaTabelaComponenteLinha(intDivisaoMinuto, blnRespConsumacao, objProg1.CustoResposta, objProg3.CustoResposta,
                                   objProg1.IncCadaReforco, objProg3.IncCadaReforco, objProg1.TipoPontos, intLinha, VetorSequencia)
    End Sub
    ''' <summary>
    ''' Builds one row per component segment, closed at each 12/15/16/17 record and stamped with
    ''' that record's time. The loop stops at the first 15, 16 or 17 row, or after VetorCount rows,
    ''' and that row's segment is emitted before stopping.
    ''' </summary>
    Private Sub MontaTabelaComponenteLinha(DivisaoLinha%, RespostaConsumacao As Boolean, Custo1#, Custo2#, IncPontos1#,
                                           IncPontos2#, blnTipoPOntos As Boolean, VetorCount%, SequenciaComp() As String)
        ' Counters feed columns 1 to 4 in this order: intControleArrayprogama2, intControleArray,
        ' intContaitemVartarget, intControleArrayprogama3.
        Dim intContaitemVartarget, intControleArray, intControleArrayprogama2, intControleArrayprogama3 As Integer
        Dim strComuns(), strTotalCusto, strTotalPontos As String
        Dim blnPossuiR, blnPosssuiR2 As Boolean
        Dim intControleTroca As Integer = 0
        Dim strResp As String
        intControleArray = 0
        intContaitemVartarget = 0
        intControleArrayprogama2 = 0
        intControleArrayprogama3 = 0
        Dim blnContinua As Boolean
        ' Unlike the window routine, one flag decides code 9 for both components.
        Dim blnPossuirespRC As Boolean = RespostaConsumacao
        strTotalCusto = ""
        strTotalPontos = ""
        strResp = ""
        blnContinua = True
        intLinha = 0
        Dim douTotResp, douTotReforco, douTotRepConsumacao, douTotalRecConsumacao, douTotalCusto, douTotalPontos As Double
        Do While blnContinua And intLinha < VetorCount
            ' Columns fed by each code: col1 gets 4, 5, 6, 10, 13; col2 gets 5, 6, 13, and 9 when
            ' the flag is set; col3 gets 7, 8; col4 gets 5, 7, and 9 when it is not. Positive
            ' costs and increments go to the component chosen by VetorSequencia at the switch
            ' index.
            Select Case CInt(VetorDados(intLinha, 0))
                Case 4 'COMPONENTE PURO
                    intControleArrayprogama2 += 1
                    If CInt(VetorSequencia(intControleTroca)) = 1 Then
                        blnPossuiR = True
                        If Custo1 > 0 Then douTotalCusto += Custo1
                    Else : blnPosssuiR2 = True
                        If Custo2 > 0 Then douTotalCusto += Custo2
                    End If
                Case 5 'COMPONENTE COM REFORÇO
                    intControleArrayprogama2 += 1
                    intControleArray += 1
                    intControleArrayprogama3 += 1
                    If CInt(VetorSequencia(intControleTroca)) = 1 Then
                        blnPossuiR = True
                        If Custo1 > 0 Then douTotalCusto += Custo1
                        If IncPontos1 > 0 Then douTotalPontos += IncPontos1
                    Else : blnPosssuiR2 = True
                        If Custo2 > 0 Then douTotalCusto += Custo2
                        If IncPontos2 > 0 Then douTotalPontos += IncPontos2
                    End If
                Case 6 'COMPONENTE COM RESPOSTA CONSUMAÇÃO
                    intControleArrayprogama2 += 1
                    intControleArray += 1
                    If CInt(VetorSequencia(intControleTroca)) = 1 Then
                        blnPossuiR = True
                        If Custo1 > 0 Then douTotalCusto += Custo1
                    Else : blnPosssuiR2 = True
                        If Custo2 > 0 Then douTotalCusto += Custo2
                    End If
                Case 7 'COMPONENTE COM COMP REFORÇO
                    intContaitemVartarget += 1
                    intControleArrayprogama3 += 1
                    If CInt(VetorSequencia(intControleTroca)) = 1 Then
                        blnPossuiR = True
                        If IncPontos1 > 0 Then douTotalPontos += IncPontos1
                    Else : blnPosssuiR2 = True
                        If IncPontos2 > 0 Then douTotalPontos += IncPontos2
                    End If
                Case 8 'COMP TEVE RESP.
                    intContaitemVartarget += 1
                Case 9 'COMPONENTE TIPO DIFERENTE
                    ' With the flag clear, code 9 goes to col4 and adds points; with it set, it
                    ' only goes to col2. The click handler passes True, so there it always lands
                    ' in col2.
                    If Not blnPossuirespRC Then
                        intControleArrayprogama3 += 1
                        If CInt(VetorSequencia(intControleTroca)) = 1 Then
                            blnPossuiR = True
                            If IncPontos1 > 0 Then douTotalPontos += IncPontos1
                        Else : blnPosssuiR2 = True
                            If IncPontos2 > 0 Then douTotalPontos += IncPontos2
                        End If
                    Else : intControleArray += 1
                    End If
                Case 10 'COMPONENTE RESP. CONSUMAÇÃO E COMPLEMENTO
                    intControleArrayprogama2 += 1
                Case 13 'COMPONENTE COMUM "FALTA 1PTO"  "FALTA 2PTO"
                    intControleArrayprogama2 += 1
                    intControleArray += 1
                    If CInt(VetorSequencia(intControleTroca)) = 1 Then
                        blnPossuiR = True
                        If Custo1 > 0 Then douTotalCusto += Custo1
                    Else : blnPosssuiR2 = True
                        If Custo2 > 0 Then douTotalCusto += Custo2
                    End If
                ' A switch or end record closes the segment and stamps the row with that record's
                ' time. The label reads VetorSequencia before the index moves, so it names the
                ' component that was active during the segment.
                Case 12, 15, 16, 17
                    intTempoTroca = VetorDados(intLinha, 1)
                    strTotalCusto = douTotalCusto.ToString
                    If blnTipoPOntos Then strTotalPontos = Format(douTotalPontos, "c") Else strTotalPontos = douTotalPontos
                    If CInt(VetorSequencia(intControleTroca)) = 1 Then strResp = "1" Else strResp = "2"
                    strComuns = {FormataTempo(intTempoTroca), intControleArrayprogama2, intControleArray, intContaitemVartarget,
                                 intControleArrayprogama3, strTotalCusto, strTotalPontos, strResp}
                    dtgridTabela.Rows.Add(strComuns)
                    intControleArrayprogama2 = 0
                    intControleArray = 0
                    intControleArrayprogama3 = 0
                    intContaitemVartarget = 0
                    douTotalCusto = 0
                    douTotalPontos = 0
                    blnPossuiR = False
                    blnPosssuiR2 = False
            End Select
            ' Only 12 advances the switch index; 15, 16 and 17 end the scan instead. Records after
            ' the last switch with no end record produce no segment row.
            If CInt(VetorDados(intLinha, 0)) = 12 Then intControleTroca += 1
            If CInt(VetorDados(intLinha, 0)) = 17 Or CInt(VetorDados(intLinha, 0)) = 16 Or CInt(VetorDados(intLinha, 0)) = 15 Then
                intTempoTroca = CInt(VetorDados(intLinha, 1))
                blnContinua = False
            End If
            intLinha += 1
        Loop
        ' Column visibility is not set in this routine, so these sums follow whatever visibility
        ' the grid already has.
        For Each row As DataGridViewRow In dtgridTabela.Rows
            If IsNumeric(row.Cells("clmResposta").Value) Then douTotResp += CDbl(row.Cells("clmResposta").Value) 'Resposta
        Next
        For Each row As DataGridViewRow In dtgridTabela.Rows
            If IsNumeric(row.Cells("clmReforco").Value) Then douTotReforco += CDbl(row.Cells("clmReforco").Value) 'Reforço
        Next
        If dtgridTabela.Columns(3).Visible Then
            For Each row As DataGridViewRow In dtgridTabela.Rows
                If IsNumeric(row.Cells("clmRespConsumacao").Value) Then
                    douTotRepConsumacao += CDbl(row.Cells("clmRespConsumacao").Value) 'Resposta Consumação
                End If
            Next
        End If
        If dtgridTabela.Columns(4).Visible Then
            For Each row As DataGridViewRow In dtgridTabela.Rows
                If IsNumeric(row.Cells("clmReforcoRecebido").Value) Then
                    douTotalRecConsumacao += CDbl(row.Cells("clmReforcoRecebido").Value) 'Reforço Recebido  Consumação
                End If
            Next
        End If
        If dtgridTabela.Columns(5).Visible Then
            For Each row As DataGridViewRow In dtgridTabela.Rows 'custeio Comp Puro,Custeio Comp reforço
                If IsNumeric(row.Cells("clmCusto").Value) Then douTotalCusto += CDbl(row.Cells("clmCusto").Value) 'Custo
            Next
        End If
        If dtgridTabela.Columns(6).Visible Then
            For Each row As DataGridViewRow In dtgridTabela.Rows
                If IsNumeric(row.Cells("clmTotalPontos").Value) Then
                    douTotalPontos += CDbl(row.Cells("clmTotalPontos").Value) 'Pontos
                End If
            Next
        End If
        ' Points in this total use the same format as the segment rows.
        strComuns = {"TOTAL", douTotResp.ToString, douTotReforco.ToString, douTotRepConsumacao.ToString,
                     douTotalRecConsumacao.ToString, douTotalCusto.ToString, If(blnTipoPOntos, Format(douTotalPontos, "c"), douTotalPontos.ToString)}
        dtgridTabela.Rows.Add(strComuns)
    End Sub
#End Region
End Class
