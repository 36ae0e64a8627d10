' Event handlers for the analysis form. They rebuild the results table at a chosen interval in
' milliseconds, which is stored in intDivisaoMinuto and then passed to MontaTabela for program
' types 1, 2 and 7, or to MontaTabelaComplexo for types 3, 4, 5, 6 and 8. The interval comes
' either from the numeric box, in minutes or seconds, or from a combo-box "HH:MM:SS" string parsed
' by tomls. Other handlers export the chart to a file or the clipboard and enable printing only on
' the summary tab. The remaining handlers zoom and pan the chart in 5-pixel steps around a base
' width of 805 and a limit of 810.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class frmAnalise
    Inherits System.Windows.Forms.Form

#Region " Registro Eventos "

    'BOTÂO INTERVALO
    Private Sub btnIntervalo_Click(sender As System.Object, e As System.EventArgs) Handles btnIntervalo.Click

        ' Converts the numeric value to milliseconds, so 2 minutes becomes 120000 and 2 seconds
        ' becomes 2000. If neither radio button is checked, intDivisaoMinuto keeps its previous
        ' value.
        If rdbtnTableMin.Checked = True Then
            intDivisaoMinuto = CInt(numIntervalo.Value) * 60000
        ElseIf rdbtnTableSeg.Checked = True Then
            intDivisaoMinuto = CInt(numIntervalo.Value) * 1000
        End If

        ' Any program type outside the listed cases falls through, and the table is not rebuilt.
        Select Case objSessao.TipoPrograma
            Case 1, 2, 7

                'caso 1, 2 e 7 só existe um programa
                'caso o valor escolhido pelo usuário for maior que o tamanho da sessão ou 
                'superior a todos os valores do comboBox de divisao da tabela, imprima a mensagem.
                If intDivisaoMinuto > intDuracaoReal Then
                    ' A rejected interval leaves the current table rows in place and returns focus
                    ' to the input so the user can correct it.
                    MsgBox("O valor escolhido é superior ao tempo de duração da sessão.")
                    numIntervalo.Focus()
                Else

                    ' Old rows are removed first so the rebuilt table does not append to the
                    ' previous one.
                    dtgridTabela.Rows.Clear()

                    ' VetorDados holds three entries per second, so 1800 entries give 600 seconds.
                    ' CInt rounds when the length is not a multiple of 3.
                    Dim intSegundos As Integer = CInt(VetorDados.Length / 3) 'numero de segundos da sessão

                    'chamada na solicitacao....
                    MontaTabela(intDivisaoMinuto, objProg1.RespConsumacao, objProg1.CustoResposta, intSegundos, objProg1.IncCadaReforco, objProg1.TipoPontos)

                End If

            Case 3, 4, 5, 6, 8

                ' When blnTrocaCompTempo is False, the interval is not compared with
                ' intDuracaoReal before the table is rebuilt.
                If blnTrocaCompTempo = False Then
                    dtgridTabela.Rows.Clear()

                    'chamada na solicitacao....
                    MontaTabelaComplexo(intDivisaoMinuto, blnRespConsumacao1, blnRespConsumacao2, objProg1.CustoResposta, objProg3.CustoResposta, _
                                                                     objProg1.IncCadaReforco, objProg3.IncCadaReforco, objProg1.TipoPontos, intLinha, VetorSequencia)
                Else
                    ' Both sides are in milliseconds.
                    If intDivisaoMinuto > intDuracaoReal Then
                        MsgBox("O valor escolhido é superior ao tempo de duração da sessão.")
                        numIntervalo.Focus()
                    Else

                        dtgridTabela.Rows.Clear()

                        Dim intSegundos As Integer = CInt(VetorDados.Length / 3) 'numero de segundos da sessão

                        'chamada na solicitacao....
                        MontaTabelaComplexo(intDivisaoMinuto, blnRespConsumacao1, blnRespConsumacao2, objProg1.CustoResposta, objProg3.CustoResposta, _
                                            objProg1.IncCadaReforco, objProg3.IncCadaReforco, objProg1.TipoPontos, intLinha, VetorSequencia)
                    End If
                End If

        End Select

    End Sub

    'BOTÂO SALVAR GRÁFICO
    Private Sub btnSalvarGraf_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvarGraf.Click

        Dim dlgSalvar As New SaveFileDialog()
        'imageFormat
        dlgSalvar.Filter = "Bitmap (*.bmp)|*.bmp|JPEG (*.jpg)|*.jpg|EMF (*.emf)|" + _
                                "*.emf|PNG (*.png)|*.png|GIF (*.gif)|*.gif|TIFF (*.tif)|*.tif"
        ' FilterIndex counts from 1, so 2 preselects the JPEG entry.
        dlgSalvar.FilterIndex = 2  'Comentário: O index 0 = Bmp
        dlgSalvar.RestoreDirectory = True

        If dlgSalvar.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Bmp is the fallback when no listed extension matches, in any letter case.
            Dim imageFormat As ChartImageFormat = ChartImageFormat.Bmp

            ' Only the ending of the name is tested, without the dot, so "grafico.PNG" is saved as
            ' Png.
            If dlgSalvar.FileName.EndsWith("bmp", StringComparison.OrdinalIgnoreCase) Then
                imageFormat = ChartImageFormat.Bmp
            ElseIf dlgSalvar.FileName.EndsWith("jpg", StringComparison.OrdinalIgnoreCase) Then
                imageFormat = ChartImageFormat.Jpeg
            ElseIf dlgSalvar.FileName.EndsWith("emf", StringComparison.OrdinalIgnoreCase) Then
                imageFormat = ChartImageFormat.Emf
            ElseIf dlgSalvar.FileName.EndsWith("gif", StringComparison.OrdinalIgnoreCase) Then
                imageFormat = ChartImageFormat.Gif
            ElseIf dlgSalvar.FileName.EndsWith("png", StringComparison.OrdinalIgnoreCase) Then
                imageFormat = ChartImageFormat.Png
            ElseIf dlgSalvar.FileName.EndsWith("tif", StringComparison.OrdinalIgnoreCase) Then
                imageFormat = ChartImageFormat.Tiff
            End If

            ' Writes the chart to the chosen path in the format picked above.
            Chart.SaveImage(dlgSalvar.FileName, imageFormat)
        End If

    End Sub

    'BOTÂO COPIAR CLIPBOARD
    Private Sub btnCopyClipBoard_Click(sender As System.Object, e As System.EventArgs) Handles btnCopyClipBoard.Click

        ' Renders the chart as BMP into memory, then builds a Bitmap from that stream and places
        ' it on the clipboard.
        Dim stream As New System.IO.MemoryStream()
        Chart.SaveImage(stream, System.Drawing.Imaging.ImageFormat.Bmp)
        Dim bmpImagem As New System.Drawing.Bitmap(stream)
        Clipboard.SetDataObject(bmpImagem)
    End Sub

    'BOTÂO CLOSE
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    'BOTÂO PRINT
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        ' Opens a print preview of the summary shown in the web browser control.
        webResumo.ShowPrintPreviewDialog()
    End Sub

    'CARACTERISTICAS DO BOTÂO PRINT
    Private Sub tbctrlAnalise_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tbctrlAnalise.Selecting
        ' Printing is offered only while the summary tab is the selected tab when this event
        ' fires.
        If tbctrlAnalise.SelectedTab Is tbpgResumo Then
            btnPrint.Enabled = True
        Else
            btnPrint.Enabled = False
        End If
    End Sub

    'CONVERTE STRING '00:00:00' EM MILISSEGUNDOS
    Private Function tomls(ByVal strMMSS As String) As Integer

        'HH
        Dim HH As Integer = CInt(strMMSS.Substring(0, 2))

        'MM
        Dim MM As Integer = CInt(strMMSS.Substring(3, 2))

        'SS
        Dim SS As Integer = CInt(strMMSS.Substring(6, 2))

        ' Reads fixed positions of an "HH:MM:SS" string, so "00:02:30" gives 0 + 120000 + 30000 =
        ' 150000. A string shorter than eight characters, or one with non-numeric fields, makes
        ' the conversion throw.
        Return HH * 3600000 + MM * 60000 + SS * 1000

    End Function

    'CARACTERISTICAS DO BOTÂO ALTERAR
    Private Sub btnAlterarIntervalo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterarIntervalo.Click
        'recebe o valor selecionado no cbFatoresComp
        intDivisaoMinuto = tomls(cbFatoresComp.SelectedItem.ToString)

        ' The rows are cleared before the Select Case, so both program branches start from an
        ' empty table.
        dtgridTabela.Rows.Clear()

        Dim intSegundos As Integer = CInt(VetorDados.Length / 3) 'numero de segundos da sessão

        Select Case objSessao.TipoPrograma

            Case 1, 2, 7
                MontaTabela(intDivisaoMinuto, objProg1.RespConsumacao, objProg1.CustoResposta, intSegundos, objProg1.IncCadaReforco, objProg1.TipoPontos)
            Case 3, 4, 5, 6, 8
                MontaTabelaComplexo(intDivisaoMinuto, blnRespConsumacao1, blnRespConsumacao2, objProg1.CustoResposta, objProg3.CustoResposta, _
                               objProg1.IncCadaReforco, objProg3.IncCadaReforco, objProg1.TipoPontos, intLinha, VetorSequencia)

        End Select

    End Sub
    'BOTÂO DE INFORMAÇÕES
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Explains that the suggested values divide the table rows evenly.
        MsgBox("A ‘Sugestão de valores’ lista valores que realizam uma divisão uniforme nas linhas da tabela.", , "Informação de Erro")
    End Sub

    ''' <summary>
    ''' Works like btnAlterarIntervalo_Click, but takes the interval from cbErro.
    ''' </summary>
    Private Sub btnAlterarErro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterarErro.Click

        'recebe o valor selecionado no cbErro
        intDivisaoMinuto = tomls(cbErro.SelectedItem.ToString)

        dtgridTabela.Rows.Clear()

        Dim intSegundos As Integer = CInt(VetorDados.Length / 3) 'numero de segundos da sessão

        Select Case objSessao.TipoPrograma

            Case 1, 2, 7
                dtgridTabela.Rows.Clear()
                MontaTabela(intDivisaoMinuto, objProg1.RespConsumacao, objProg1.CustoResposta, intSegundos, objProg1.IncCadaReforco, objProg1.TipoPontos)

            Case 3, 4, 5, 6, 8
                MontaTabelaComplexo(intDivisaoMinuto, blnRespConsumacao1, blnRespConsumacao2, objProg1.CustoResposta, objProg3.CustoResposta, _
                               objProg1.IncCadaReforco, objProg3.IncCadaReforco, objProg1.TipoPontos, intLinha, VetorSequencia)

        End Select

    End Sub


    ''' <summary>
    ''' Each click widens the chart by 5 pixels. The label shows the growth over the 805-pixel base
    ''' in percent, so 850 gives 45/805, about 5.59%. Panning right is enabled once the width passes
    ''' 810.
    ''' </summary>
    Private Sub btnMais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMais.Click
        Chart.Width += 5
        lblPorcentagem.Text = Format((Chart.Width - 805) / 805, "p")
        btnMenos.Enabled = True
        If Chart.Width > 810 Then
            btnRight.Enabled = True
        End If


    End Sub

    Private Sub btnMenos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenos.Click

        ' 805 is the smallest width. A click at that width disables the button instead of
        ' shrinking the chart.
        If Chart.Width > 805 Then
            Chart.Width -= 5
        Else
            btnMenos.Enabled = False
        End If

        lblPorcentagem.Text = Format((Chart.Width - 805) / 805, "p")

        ' Below 810 there is no overflow to pan, so panning right is turned off.
        If Chart.Width < 810 Then
            btnRight.Enabled = False
        End If

    End Sub

    Private Sub btnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRight.Click

        ' Moves the chart left in 5-pixel steps while the offset after the step is smaller than
        ' the overflow (Width - 810). For a width of 830, Left goes 5, 0, -5, -10, -15 and then
        ' stops.
        If Chart.Width > 810 And ((Chart.Left - 5) * -1) < (Chart.Width - 810) Then
            Chart.Left -= 5
        End If
        ' Disables panning right when the offset exactly equals the overflow, as at Left -15 for
        ' width 830.
        If ((Chart.Left - 5) * -1) = Chart.Width - 810 Then
            btnRight.Enabled = False
        End If

        btnLeft.Enabled = True

    End Sub

    Private Sub btnLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeft.Click

        ' Moves the chart back in 5-pixel steps until Left returns to 5, its resting position.
        If Chart.Left < 5 Then
            Chart.Left += 5
        End If

        If Chart.Left = 5 Then
            btnLeft.Enabled = False
        End If

        btnRight.Enabled = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Sets the width directly to 1500 pixels without updating the zoom label or the pan
        ' buttons.
        Chart.Width = 1500
    End Sub
#End Region
End Class
