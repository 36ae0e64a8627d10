' Walks the event table VetorDados row by row to fill two grids: dtgridIRT gets one row per
' response with the time since the previous relevant event, and dtgridIRI gets a summary row each
' time a response is marked reinforced, built from the IRTs gathered in ListaIRT since the last
' summary. The summary cells come from IRI, Media and QL, and every time is rendered as minutes,
' seconds and milliseconds by FormataIRT. In complex programs a code 12 row starts the next
' component taken in order from VetorSequencia; with carry-over, pending IRTs are parked per
' component type and resumed when that type returns. The rest of the file links the chart-format
' dialog to the chart settings and redraws through MontaGrafico, opens the export form for each
' grid, and converts between pipe-separated strings and ArrayLists.
Option Strict Off
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Drawing2D

Partial Public Class frmAnalise
    Inherits System.Windows.Forms.Form

    '------------- MONTA IRT EM RATO -----------------
    Private Sub MontaIRT(ByVal intTipoProg As Integer)
        ' Fills dtgridIRT and dtgridIRI in one pass over VetorDados, where column 0 holds the
        ' event code and column 1 the time that FormataIRT reads as milliseconds. intTipoProg only
        ' chooses which optional columns show and whether the pass opens with a component row.
        ' Neither grid is cleared here, so rows are appended to whatever is already there, and
        ' dtgridIRT's row count decides whether the first IRT is a difference or the raw time.
        Dim blnFim, blnTemporizado As Boolean
        ' intContTentPosic numbers the responses shown in dtgridIRT; intValorAcum sums IRTs over
        ' consecutive code 9 rows; intIDxVetorSequencia points one past the current component in
        ' VetorSequencia.
        Dim intValor, intContTentPosic, intCont, intValorAcum, intI, intContIRI, intIDxVetorSequencia, intJ As Integer
        ' ListaIRT holds the IRTs since the last dtgridIRI row; the two Progr1 lists park those
        ' IRTs per component type when carry-over is on.
        Dim ListaIRT As New ArrayList
        Dim strLinha() As String
        ' j is how many rows back the previous time is read: 1 normally, 2 after a code 7 or 18
        ' row, so the next response steps over that row when it sits directly before.
        Dim j As Integer
        Dim blnPrimeiraRespCorreta As Boolean
        Dim blnRemonta As Boolean
        Dim blnCarryOver As Boolean
        Dim listaIRT_Progr1 As New ArrayList
        Dim listaS_Progr1 As New ArrayList
        Dim blnClickDir As Boolean
        Dim blnEspuria As Boolean
        Try
            blnPrimeiraRespCorreta = False
            intValorAcum = 0
            intContTentPosic = 0
            intValor = 0
            blnFim = False
            blnTemporizado = False
            blnRemonta = False
            intJ = 0
            intContIRI = 0
            intIDxVetorSequencia = 0
            j = 1
            ListaIRT.Clear()
            listaIRT_Progr1.Clear()
            listaS_Progr1.Clear()
            ' Se for em rato primeira tentativa não é a de elogio.
            blnPrimeiraRespCorreta = True
            blnClickDir = False

            'verifica se em complexo haverá carryover
            blnCarryOver = False
            ' Decides at every code 12 row whether the pending IRTs are dropped or parked for the
            ' component type that is ending.
            blnCarryOver = objProgComp.CarryOver



            Dim j2 As Integer
            Dim blnContador As Boolean
            blnContador = False

            'loop do vetor de dados
            Dim ultimoOutrosAtivo As Boolean
            ' True only while the current row is a code 7; it sends that row to the "RC" branch
            ' and is cleared before the next row.
            ultimoOutrosAtivo = False
            j2 = 0

            Select Case intTipoProg
                ' For these program types IRT rows carry a fourth cell with the spurious-response
                ' flag.
                Case 2, 4, 5, 6 'em rato mostra a coluna de elogio
                    clmEloIniTand.Visible = True

                Case Else
                    clmEloIniTand.Visible = False
            End Select

            'complexo contendo geometria coluna IRI Geometria
            Select Case intTipoProg
                ' These types get a seventh IRI cell naming the component, and dtgridIRT opens
                ' with a Comp row at time zero for the first entry; the index then stands at 1, so
                ' VetorSequencia(index - 1) is always the current component.
                Case 3, 4, 5, 6, 8
                    dtgridIRI.Columns(6).Visible = True
                    intIDxVetorSequencia = 0
                    strLinha = New String() {"Comp-" & VetorSequencia(intIDxVetorSequencia), FormataIRT(0), False}
                    dtgridIRT.Rows.Add(strLinha)
                    intIDxVetorSequencia = intIDxVetorSequencia + 1
            End Select

            ' When any of the four programs has a nonzero TempoLimiteRC, code 6 and 9 rows look
            ' ahead for a code 18 before they are marked.
            If objProg1.TempoLimiteRC <> 0 Or objProg2.TempoLimiteRC <> 0 Or objProg3.TempoLimiteRC <> 0 Or objProg4.TempoLimiteRC <> 0 Then
                blnContador = True
            End If

            For intCont = LBound(VetorDados, 1) To UBound(VetorDados, 1)
                ' Rows whose code cell is not numeric are skipped, but the per-row flags are still
                ' reset at the loop end.
                If IsNumeric(VetorDados(intCont, 0)) Then 'se proximo for evento
                    ' Only these eight codes produce dtgridIRT rows; code 12 is handled further
                    ' down, and any other numeric code only resets j.
                    If CInt(VetorDados(intCont, 0)) = 4 Or CInt(VetorDados(intCont, 0)) = 5 Or CInt(VetorDados(intCont, 0)) = 6 Or CInt(VetorDados(intCont, 0)) = 7 Or CInt(VetorDados(intCont, 0)) = 10 _
                    Or CInt(VetorDados(intCont, 0)) = 13 Or CInt(VetorDados(intCont, 0)) = 9 Or CInt(VetorDados(intCont, 0)) = 18 Then
                        ' A code 18 row measures its own time from two rows back, is listed under
                        ' the current response number without incrementing it, and never enters
                        ' ListaIRT.
                        If CInt(VetorDados(intCont, 0)) = 18 Then
                            j = 2
                        End If
                        ' A code 7 re-arms the first-correct flag and is shown as an "RC" row; j
                        ' stays 2 so the next response spans over it.
                        If CInt(VetorDados(intCont, 0)) = 7 Then
                            blnPrimeiraRespCorreta = True
                            j = 2
                            ultimoOutrosAtivo = True
                            blnTemporizado = False
                        End If
                        ' Code 4 is a plain response; codes 5 and 13 are responses that always
                        ' close an IRI.
                        If CInt(VetorDados(intCont, 0)) = 4 Then 'se for click rato 
                            intContTentPosic = intContTentPosic + 1 'incrementa tentativa posicional
                            blnTemporizado = False
                        ElseIf CInt(VetorDados(intCont, 0)) = 5 Or CInt(VetorDados(intCont, 0)) = 13 Then 'se for click rato direito
                            intContTentPosic = intContTentPosic + 1 'incrementa tentativa posicional
                            blnTemporizado = True
                        ElseIf CInt(VetorDados(intCont, 0)) = 6 Then 'fim de variação(cor-forma-posição)
                            'verifica se tem temporizador no programa e se terá intervalo de reforço
                            intContTentPosic = intContTentPosic + 1
                            If blnContador Then
                                ' This looks ahead from the next row to the first code 7, 6, 12,
                                ' 15, 16 or 17. An 18 met on the way means this end of variation
                                ' is not marked as reinforced. Rows without a numeric code are
                                ' skipped, and a stop code must come before the last row,
                                ' otherwise the exception ends the whole pass in the Catch below.
                                j2 = intCont + 1
                                ' Marking needs the first-correct flag, so after one reinforced
                                ' code 6 the later 6s stay unreinforced until a code 7 arrives;
                                ' e.g. rows 6, 3, 18, 7 set the mark and the 18 clears it again,
                                ' so no IRI row is written.
                                If blnPrimeiraRespCorreta Then
                                    blnTemporizado = True
                                End If
                                'armazena o counter até encontrar o tempo que é muito próximo ao fim de sessão
                                Do Until IsNumeric(VetorDados(j2, 0)) AndAlso (CInt(VetorDados(j2, 0)) = 7 Or CInt(VetorDados(j2, 0)) = 6 Or CInt(VetorDados(j2, 0)) = 12 Or CInt(VetorDados(j2, 0)) = 15 Or CInt(VetorDados(j2, 0)) = 16 _
                            Or CInt(VetorDados(j2, 0)) = 17)  'procura pelo evento elogio
                                    If IsNumeric(VetorDados(j2, 0)) AndAlso CInt(VetorDados(j2, 0)) = 18 Then
                                        blnTemporizado = False
                                    End If
                                    j2 = j2 + 1
                                Loop
                            Else
                                ' Without a programmed time limit the first-correct flag alone
                                ' decides, and code 18 rows are not checked.
                                If blnPrimeiraRespCorreta Then
                                    blnTemporizado = True '(é ativado apenas se não temos tempo de reforço programado)
                                End If
                            End If
                        ElseIf CInt(VetorDados(intCont, 0)) = 10 Then 'se for tentativa espúria
                            ' The flag is written into the fourth cell of the next four-cell IRT
                            ' row and cleared there.
                            intContTentPosic = intContTentPosic + 1
                            blnEspuria = True
                        ElseIf CInt(VetorDados(intCont, 0)) = 9 Then
                            'verifica se tem temporizador no programa e se terá intervalo de reforço
                            blnClickDir = True
                            If blnContador Then
                                j2 = intCont + 1
                                'armazena o counter até encontrar o tempo que é muito próximo ao fim de sessão
                                Do Until IsNumeric(VetorDados(j2, 0)) AndAlso (CInt(VetorDados(j2, 0)) = 7 Or CInt(VetorDados(j2, 0)) = 9 Or CInt(VetorDados(j2, 0)) = 12 Or CInt(VetorDados(j2, 0)) = 15 Or CInt(VetorDados(j2, 0)) = 16 _
                                Or CInt(VetorDados(j2, 0)) = 17)  'procura pelo evento elogio
                                    If IsNumeric(VetorDados(j2, 0)) AndAlso CInt(VetorDados(j2, 0)) = 18 Then
                                        blnClickDir = False
                                    End If
                                    j2 = j2 + 1
                                Loop
                            End If
                        End If
                        ' IRT is this row's time minus the time j rows back; e.g. j = 1, previous
                        ' time 12000, this time 15500 gives 3500, shown as "00:03,500". With an
                        ' empty grid or a non-numeric earlier time the raw time is used.
                        If Not ultimoOutrosAtivo Then
                            If dtgridIRT.Rows.Count > 0 Then
                                If IsNumeric(VetorDados(intCont - j, 1)) Then
                                    intValor = CInt(VetorDados(intCont, 1)) - CInt(VetorDados(intCont - j, 1))
                                Else
                                    intValor = CInt(VetorDados(intCont, 1))
                                End If
                            Else
                                intValor = CInt(VetorDados(intCont, 1))
                            End If

                            ' Every IRT except those of code 18 rows is kept for the next IRI
                            ' summary.
                            If CInt(VetorDados(intCont, 0)) <> 18 Then
                                ListaIRT.Add(intValor) 'adiciona na lista o IRT
                            End If
                            j = 1
                        Else

                            ' The "RC" row always measures from the row right before it and never
                            ' adds to ListaIRT.
                            If dtgridIRT.Rows.Count > 0 Then
                                If IsNumeric(VetorDados(intCont - 1, 1)) Then
                                    intValor = CInt(VetorDados(intCont, 1)) - CInt(VetorDados(intCont - 1, 1))
                                Else
                                    intValor = CInt(VetorDados(intCont, 1))
                                End If

                            Else
                                intValor = CInt(VetorDados(intCont, 1))
                            End If
                            strLinha = New String() {"RC", FormataIRT(intValor), blnTemporizado}
                        End If

                        ' The current IRT is already in ListaIRT, so it is part of the summary;
                        ' e.g. IRTs 1000, 2000, 3000, 4000 give sum "00:10,000", mean "00:02,500",
                        ' count 4 and QL "10.00".
                        If blnTemporizado Then

                            intContIRI = intContIRI + 1
                            If Not dtgridIRI.Columns(6).Visible Then
                                ' Cells are IRI number, summed IRTs, last IRT, mean, count and QL.
                                strLinha = New String() {intContIRI.ToString, IRI(ListaIRT), FormataIRT(intValor), Media(ListaIRT), ListaIRT.Count.ToString, QL(ListaIRT)}
                            Else
                                strLinha = New String() {intContIRI.ToString, IRI(ListaIRT), FormataIRT(intValor), Media(ListaIRT), ListaIRT.Count.ToString, QL(ListaIRT), VetorSequencia(intIDxVetorSequencia - 1)}
                            End If
                            dtgridIRI.Rows.Add(strLinha)
                            ListaIRT.Clear()
                            blnPrimeiraRespCorreta = False
                        ElseIf blnClickDir Then
                            intContIRI = intContIRI + 1
                            If Not dtgridIRI.Columns(6).Visible Then
                                strLinha = New String() {intContIRI.ToString, IRI(ListaIRT), FormataIRT(intValor), Media(ListaIRT), (ListaIRT.Count - 1).ToString, QL(ListaIRT)}
                            Else
                                strLinha = New String() {intContIRI.ToString, IRI(ListaIRT), FormataIRT(intValor), Media(ListaIRT), (ListaIRT.Count - 1).ToString, QL(ListaIRT), VetorSequencia(intIDxVetorSequencia - 1)}
                            End If
                            dtgridIRI.Rows.Add(strLinha)
                            ListaIRT.Clear()
                        End If

                        ' The IRT row array is rebuilt here, replacing the IRI array; for a code 7
                        ' row the "RC" array built above is kept.
                        If Not ultimoOutrosAtivo Then
                            If clmEloIniTand.Visible Then
                                strLinha = New String() {intContTentPosic.ToString, FormataIRT(intValor), blnTemporizado, blnEspuria}
                                blnEspuria = False
                            Else
                                strLinha = New String() {intContTentPosic.ToString, FormataIRT(intValor), blnTemporizado}
                            End If

                        End If
                        ultimoOutrosAtivo = False
                        ' Code 9 rows show the running total instead: two successive code 9 rows
                        ' with IRTs 400 and 600 show "00:00,400" then "00:01,000"; any other
                        ' response row zeroes the total.
                        If Not blnClickDir Then

                            dtgridIRT.Rows.Add(strLinha)

                            intValorAcum = 0
                        Else
                            intValorAcum = intValorAcum + intValor
                            strLinha = New String() {Nothing, FormataIRT(intValorAcum), True.ToString}
                            dtgridIRT.Rows.Add(strLinha)
                        End If

                        ' After an 18, once more than one response has been counted, j becomes 2,
                        ' and the reset below skips code 18, so the next response steps over that
                        ' row.
                        If intContTentPosic > 1 Then
                            If CInt(VetorDados(intCont, 0)) = 18 Then
                                j = j + 1
                            End If
                        End If
                    End If

                    ' A run of code 12 rows yields one Comp row; its time is the raw column 1
                    ' value, not a difference.
                    If CInt(VetorDados(intCont, 0)) = 12 Then
                        If CInt(VetorDados(intCont - 1, 0)) <> 12 Then
                            intValor = CInt(VetorDados(intCont, 1))
                            strLinha = New String() {"Comp-" & VetorSequencia(intIDxVetorSequencia), FormataIRT(intValor), False}
                            dtgridIRT.Rows.Add(strLinha)
                            ' The ending component is VetorSequencia(index - 1): its IRTs are
                            ' parked in listaIRT_Progr1 if it is "1", otherwise in listaS_Progr1,
                            ' which every non-"1" type shares. The index then advances and the
                            ' parked list for the new component's type is moved into ListaIRT and
                            ' emptied. With sequence 1, 2, 1 the IRTs left from the first "1"
                            ' resume in the third component.
                            If blnCarryOver Then
                                If VetorSequencia(intIDxVetorSequencia - 1) = "1" Then
                                    If ListaIRT.Count > 0 Then
                                        For intI = 0 To ListaIRT.Count - 1
                                            listaIRT_Progr1.Add(ListaIRT.Item(intI))
                                        Next
                                    End If
                                Else
                                    If ListaIRT.Count > 0 Then
                                        For intI = 0 To ListaIRT.Count - 1
                                            listaS_Progr1.Add(ListaIRT.Item(intI))
                                        Next
                                    End If
                                End If
                                ListaIRT.Clear()
                                intIDxVetorSequencia = intIDxVetorSequencia + 1
                                If VetorSequencia(intIDxVetorSequencia - 1) = "1" Then
                                    If listaIRT_Progr1.Count > 0 Then
                                        For intI = 0 To listaIRT_Progr1.Count - 1
                                            ListaIRT.Add(listaIRT_Progr1.Item(intI))
                                        Next
                                        listaIRT_Progr1.Clear()
                                    End If
                                Else
                                    If listaS_Progr1.Count > 0 Then
                                        For intI = 0 To listaS_Progr1.Count - 1
                                            ListaIRT.Add(listaS_Progr1.Item(intI))
                                        Next
                                        listaS_Progr1.Clear()
                                    End If
                                End If

                            Else
                                ' Without carry-over, IRTs not yet summarised are dropped at each
                                ' component change.
                                ListaIRT.Clear()
                                intIDxVetorSequencia = intIDxVetorSequencia + 1
                            End If
                            If CInt(VetorDados(intCont, 0)) <> 18 And CInt(VetorDados(intCont, 0)) <> 7 Then
                                j = 1
                            End If
                        End If
                    End If
                    ' Any numeric row other than 18 or 7 brings the look-back distance back to one
                    ' row.
                    If CInt(VetorDados(intCont, 0)) <> 18 And CInt(VetorDados(intCont, 0)) <> 7 Then
                        j = 1
                    End If

                End If
                ' Reinforcement marks apply to a single row only.
                blnTemporizado = False
                blnClickDir = False

            Next
        Catch ex As Exception
            ' Any exception ends the whole pass and shows the full exception text; rows already
            ' added stay in both grids.
            MsgBox("Erro " & Chr(13) & Chr(10) & ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub
    '------------------- CALCULA QUOCIENTE IRT ----------------------   
    Public Function QL(ByVal IRTs As ArrayList) As String
        ' Returns the share of total IRT time that falls in the first quarter of the list, as a
        ' percentage with two decimals. The quarter size CInt(Count / 4) rounds half to even: 6
        ' items give 2, 10 give 2, 2 give 0, so the result is 0.00. E.g. 100, 200, 300, 400 give a
        ' quarter of 1 and 100 / 1000 * 100 = "10.00". An empty list gives "0"; if all IRTs are
        ' zero the Double division 0/0 yields NaN, which is what gets formatted.
        Dim intIRT, intContador, intsoma, intPrimeiraMetade As Integer
        Dim dblQL As Double
        If IRTs.Count > 0 Then
            intPrimeiraMetade = CInt(IRTs.Count / 4)


            'faz a somatória de IRTs
            For Each intIRT In IRTs
                intContador = intContador + intIRT
            Next

            'calcula somatória do primeiro quarto de IRTs
            For intI = 0 To intPrimeiraMetade - 1
                intsoma = intsoma + CInt(IRTs.Item(intI))
            Next

            'faz a proporção para calcular a porcentagem de QL
            dblQL = (intsoma / intContador) * 100
            Return dblQL.ToString("F2") 'duas casas decimais
        Else
            Return "0"
        End If
    End Function
    '------------------- CALCULA MÉDIA DE IRTs ----------------------
    Public Function Media(ByVal IRTs As ArrayList) As String
        ' Mean IRT rounded by CInt with half to even: 100 and 201 average 150.5, giving 150 and
        ' "00:00,150". An empty list or a sum of zero or less gives the plain "0" instead of a
        ' formatted time.
        Dim dblMedia As Double
        Dim intIRT, intContador As Integer
        If IRTs.Count > 0 Then
            For Each intIRT In IRTs
                intContador = intContador + intIRT
            Next
            If intContador > 0 Then
                dblMedia = intContador / IRTs.Count
                Return (FormataIRT(CInt(dblMedia)))
            Else
                Return "0"
            End If
        Else
            Return "0"
        End If
    End Function
    '---------------------IRI----------------------
    Public Function IRI(ByVal IRTs As ArrayList) As String
        ' Sum of all IRTs in the list, formatted; an empty list gives "00:00,000".
        Dim lngIRI, IRT As Integer
        For Each IRT In IRTs
            lngIRI = lngIRI + IRT
        Next
        Return FormataIRT(lngIRI)
    End Function
    ''' <summary>
    ''' Formats milliseconds as "mm:ss,mmm"; minutes are not capped, so 10 or more print as they
    ''' are. E.g. 75250 gives 1 min, remainder 15250, then 15 s and 250 ms, so "01:15,250"; 61005
    ''' gives "01:01,005"; 999 gives "00:00,999".
    ''' </summary>
    Public Function FormataIRT(ByVal IRT As Integer) As String
        Dim intMin, intSec, intMls As Integer
        intMin = 0
        intSec = 0
        intMls = 0
        ' Below 1000 the value is only milliseconds; up to 59999 seconds are split off; from 60000
        ' minutes are split off first.
        If IRT > 999 Then
            If IRT >= 60000 Then
                intMin = IRT \ 60000
                intSec = IRT Mod 60000
                intMls = intSec Mod 1000
                intSec = intSec \ 1000
            Else
                intSec = IRT \ 1000
                intMls = IRT Mod 1000
            End If
        Else
            intMls = IRT
        End If

        Dim strIRT As String
        If intMin < 10 Then
            strIRT = "0" & intMin
        Else
            strIRT = intMin
        End If

        If intSec < 10 Then
            strIRT = strIRT & ":0" & intSec
        Else
            strIRT = strIRT & ":" & intSec
        End If

        If intMls < 10 Then
            strIRT = strIRT & ",00" & intMls
        ElseIf intMls < 100 Then
            strIRT = strIRT & ",0" & intMls
        Else
            strIRT = strIRT & "," & intMls
        End If

        Return strIRT
    End Function
    ''' <summary>
    ''' Formats milliseconds as "hh:mm:ss", dropping the leftover milliseconds; hours do not wrap.
    ''' Minutes are split off only past 59 s and hours only past 59 min: 3725000 gives 3725 s, then
    ''' 62 min 5 s, then 1 h 2 min, so "01:02:05".
    ''' </summary>
    Private Function FormataTempo(ByVal intTempoMls As Integer) As String
        Dim intHor, intMin, intSec As Integer
        Dim strTempo As String
        intSec = intTempoMls \ 1000
        If intSec > 59 Then
            intMin = intSec \ 60
            intSec = intSec Mod 60
            If intMin > 59 Then
                intHor = intMin \ 60
                intMin = intMin Mod 60
            End If
        End If

        If intHor < 10 Then
            strTempo = "0" & intHor
        Else
            strTempo = intHor
        End If

        strTempo = strTempo & ":"
        If intMin < 10 Then
            strTempo = strTempo & "0" & intMin
        Else
            strTempo = strTempo & intMin
        End If
        strTempo = strTempo & ":"
        If intSec < 10 Then
            strTempo = strTempo & "0" & intSec
        Else
            strTempo = strTempo & intSec
        End If
        Return strTempo
    End Function
    Private Sub frmAnalise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim j As New CBancoDadosAnalise.CBDAnalise

        '*********************************************
        '----------REMOVENDO AS TABPAGES-------------
        '*********************************************
        tbctrlAnalise.TabPages.Remove(TabPage1) 'tabela
        ' Both the table and chart pages are taken out of the tab control before the chart
        ' defaults are set.
        tbctrlAnalise.TabPages.Remove(TabPage2) 'gráfico

        ConfiguracoesIniciaisGrafico()


    End Sub
    Private Sub ConfiguracoesIniciaisGrafico()
        ' Defaults read by the format dialog and by MontaGrafico: time marks on, solid line, Y
        ' maximum 200, reinforcement marks on, widths 1, no axis titles.
        blnMarcaTempo = True
        intNumMaxRespY = 200
        intNewDurSessao = 0
        blnMarcaReforco = True
        intTamanhoReforco = 1
        intLarguraReforco = 1
        intDivisaoTempo = 1
        cdsLineStyle = ChartDashStyle.Solid
        intLarguraLinha = 1
        strTituloEixoX = ""
        strTituloEixoY = ""
    End Sub
    'formatar gráfico
    Private Sub btnFormatarGrafAcum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFormatarGrafAcum.Click
        ' Loads the dialog with the current chart state; an axis title is marked enabled only when
        ' the chart axis already has a non-empty title.
        objFormata.MarcaTempo = blnMarcaTempo
        objFormata.EstiloLinhaTempo = cdsLineStyle
        objFormata.incrementoTempo = intDivisaoTempo
        objFormata.DuracaoSessao = intDurSessao
        objFormata.DuracaoSessaoMinimo = intDurSessaoMin
        objFormata.RespostasMaximoY = intNumMaxRespY
        objFormata.LarguraLinha = intLarguraLinha
        If Chart.ChartAreas(0).AxisY.Title <> "" Then
            objFormata.HabilitaTituloEixoY = True
            objFormata.TituloEixoY = Chart.ChartAreas(0).AxisY.Title
        Else
            objFormata.HabilitaTituloEixoY = False
            objFormata.TituloEixoY = ""
        End If

        If Chart.ChartAreas(0).AxisX.Title <> "" Then
            objFormata.HabilitaTituloEixoX = True
            objFormata.TituloEixoX = Chart.ChartAreas(0).AxisX.Title
        Else
            objFormata.HabilitaTituloEixoX = False
            objFormata.TituloEixoX = ""
        End If

        ' The dialog is modal; on any result but OK every setting and the chart stay as they were.
        objFormata.ShowDialog()
        If objFormata.DialogResult = DialogResult.OK Then
            ' A positive NewDurSessao is taken as it is; otherwise DuracaoSessao is multiplied by
            ' 60000, treating it as minutes, so 30 becomes 1800000.
            If objFormata.NewDurSessao > 0 Then
                intDurSessao = objFormata.NewDurSessao
            Else
                intDurSessao = objFormata.DuracaoSessao * 60000
            End If
            intNumMaxRespY = objFormata.RespostasMaximoY
            If Chart.ChartAreas("ChartArea1").AxisY.Maximum <> intNumMaxRespY Then
                Chart.ChartAreas("ChartArea1").AxisY.Maximum = intNumMaxRespY
            End If
            blnMarcaTempo = objFormata.MarcaTempo
            intDivisaoTempo = objFormata.incrementoTempo
            blnMarcaReforco = objFormata.HabilitaMarcaReforco
            cdsLineStyle = objFormata.EstiloLinhaTempo
            If objFormata.HabilitaTituloEixoY Then
                strTituloEixoY = objFormata.TituloEixoY
            Else
                strTituloEixoY = ""
            End If
            If objFormata.HabilitaTituloEixoX Then
                strTituloEixoX = objFormata.TituloEixoX
            Else
                strTituloEixoX = ""
            End If
            intLarguraLinha = objFormata.LarguraLinha
            ' Both series are emptied first so that MontaGrafico redraws with the new settings and
            ' duration without stacking on the old points.
            Chart.Series(0).Points.Clear()
            Chart.Series(1).Points.Clear()
            MontaGrafico(objSessao.TipoPrograma, intDurSessao)
            Chart.Refresh()
        End If
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    ' ROTINA DE EXPORTAÇÃO DE TABELA DE DADOS
    '----------------------------------------------------------------------------------------------------------------
    Private Sub btnExpTxtTable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExpTxtTable.Click
        Dim objexp As New frmExp
        ' Each export passes its own grid, with a suffix on the suggested file name that marks which table it is.
        objexp.txtName.Text = Me.Text & "[table]"
        objexp.DataGrid = dtgridTabela
        objexp.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here once
        ' the export is over.
        objexp.Dispose()
    End Sub
    Private Sub btnExpTxtIRT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExpTxtIRT.Click

        Dim objexp As New frmExp
        objexp.txtName.Text = Me.Text & "[IRT]"
        objexp.DataGrid = dtgridIRT
        objexp.ShowDialog()
        objexp.Dispose()
    End Sub
    Private Sub btnExpTxtIRI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExpTxtIRI.Click

        Dim objexp As New frmExp
        objexp.txtName.Text = Me.Text & "[IRI]"
        objexp.DataGrid = dtgridIRI
        objexp.ShowDialog()
        objexp.Dispose()
    End Sub
    '-----------------------------------------------------------------------
    'CONVERTE VETOR STR EM ARRAY LIST
    '-----------------------------------------------------------------------
    Private Function ConvStrVetor(ByVal str As String) As ArrayList
        ' Items are kept untrimmed, so "a| |b| c |" gives a, b and " c ".
        Dim Vetor() As String
        Dim a As String
        Dim aVetor As New ArrayList
        'separa pelos | e ignora os itens vazios
        Vetor = str.Split("|")

        For Each a In Vetor
            If a.Trim() <> "" Then
                aVetor.Add(a)
            End If
        Next
        Return aVetor
    End Function
    '-----------------------------------------------------------------------
    'converte Array for str 
    '-----------------------------------------------------------------------
    Private Function ConvVetorStr(ByVal Vetor As ArrayList) As String
        ' Every item is followed by "|", the last one too, so 3 and 7 give "3|7|", which
        ' ConvStrVetor reads back to the same two items; an empty list returns Nothing.
        Dim strValores As String = Nothing
        For intI = 0 To Vetor.Count - 1
            strValores = strValores & Vetor.Item(intI).ToString & "|"
        Next
        Return strValores
    End Function
    ''' <summary>
    ''' These properties only read and write the form's fields, with no checks on the values.
    ''' </summary>
    Public Property NomeExperimentador() As String
        Get
            Return strNomeExp
        End Get
        Set(ByVal value As String)
            strNomeExp = value
        End Set
    End Property
    Public Property IDExperimentador() As Integer
        Get
            Return intIDExp
        End Get
        Set(ByVal value As Integer)
            intIDExp = value
        End Set
    End Property
    Public Property NickParticipante() As String
        Get
            Return strNickPart
        End Get
        Set(ByVal value As String)
            strNickPart = value
        End Set
    End Property
    Public Property IDParticipante() As Integer
        Get
            Return intIDPart
        End Get
        Set(ByVal value As Integer)
            intIDPart = value
        End Set
    End Property
    Public Property IDSessaoRepete() As Integer
        Get
            Return (intIDSessaoRepete)
        End Get
        Set(ByVal value As Integer)
            intIDSessaoRepete = value
        End Set
    End Property
End Class
