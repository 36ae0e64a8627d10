' Appends to the form-level string strHtml an HTML summary of a tandem schedule held in
' objRepeteSessao, and sets lblProg to a short caption for it. The first table describes the two
' links, objProg1 and then objProg2. For program codes 4, 6 and 10, each link's parameters are
' read from a key/value list, and its value list is rendered as a select box. Other codes show the
' stored value string as it is. A second table lists screen layout, points, instruction and
' consummatory-response settings, all taken from objProg1 only.
Imports Microsoft.VisualBasic


Imports System.Drawing
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.OleDb

Partial Public Class frmAnalise
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the form fields strHtml, lblProg, strAvg, strNElem, strMaxElem, strMinElem, strDist,
    ''' intI, intMax, intMin and intValor. Both links reuse the same fields, so values left from the
    ''' first link can carry into the second. Output is appended, so strHtml must already hold any
    ''' preceding markup.
    ''' </summary>
    Private Sub htmlTand1()
        strHtml = strHtml & "<table width=""500"" border=""0"" cellspacing=""0"" cellpadding=""0"">"

        ' Codes 4, 6 and 10 keep ValoresPrograma as a flat list in which each key is followed by
        ' its value; any other code takes the Else branch.
        If objRepeteSessao.objProg1.Programa = 4 Or objRepeteSessao.objProg1.Programa = 6 Or objRepeteSessao.objProg1.Programa = 10 Then
            strMaxElem = ""
            strMinElem = ""
            ' A matched key takes the next item as its value, so "MaxValue","12" sets strMaxElem
            ' to "12". ConvStrVetor is called again on every access rather than once.
            For intI = 0 To ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma).Count - 1
                If ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma).Item(intI).ToString = "AvgValue" Then
                    strAvg = ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma).Item(intI + 1).ToString
                ElseIf ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma).Item(intI).ToString = "NumElem" Then
                    strNElem = ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma).Item(intI + 1).ToString
                ElseIf ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma).Item(intI).ToString = "MaxValue" Then
                    strMaxElem = ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma).Item(intI + 1).ToString
                ElseIf ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma).Item(intI).ToString = "MinValue" Then
                    strMinElem = ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma).Item(intI + 1).ToString
                ElseIf ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma).Item(intI).ToString = "Distribuicao" Then
                    strDist = ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma).Item(intI + 1).ToString
                End If
            Next intI

            ' The heading and the label use the average found by key during the scan above.
            strHtml = strHtml & "<tr><td><strong>Programa:</strong></td><td class=""dados"">Elo Inicial Tand:" & objRepeteSessao.objProg1.ProgramaNome & "</td>    <td>&nbsp;</td></tr>" _
                                & "<tr><td class=""dados"">" & objRepeteSessao.objProg1.ProgramaAbreviatura & "(" & strAvg & ") </td><td>&nbsp;</td>   <td>&nbsp;</td></tr>"
            lblProg.Text = "Tand " & objRepeteSessao.objProg1.ProgramaAbreviatura & "(" & strAvg & ") "
            ' After the heading, the average and element count are re-read from fixed positions 1
            ' and 3 of the list. The table rows below show those positions whatever order the keys
            ' came in.
            strAvg = ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma).Item(1).ToString
            strNElem = ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma).Item(3).ToString
            ' Codes 1 to 4 become readable names. Any other value is shown unchanged. strDist is
            ' not cleared beforehand, so without a Distribuicao key it keeps whatever it already
            ' held.
            If strDist = "1" Then
                strDist = "Aleatório"
            ElseIf strDist = "2" Then
                strDist = "Distribuição Fleshler e Hoffman (1962)"
            ElseIf strDist = "3" Then
                strDist = "Distribuição Catania e Reynolds (1968)"
            ElseIf strDist = "4" Then
                strDist = "Manual"
            End If

            strHtml = strHtml & "<tr><td>Distribui&ccedil;&atilde;o:</td><td class=""dados"">" & strDist & "</td>"

            ' The cell spans five rows: this distribution row and the average, maximum, minimum
            ' and count rows written after the select box.
            strHtml = strHtml & "<td rowspan=""5""><form id=""form2"" name=""form2"" method=""post"" action="""">"
            strHtml = strHtml & "<label> Valores: <select name=""select"" size=""4"">"

            ' Without a MaxValue key, the extremes are computed from the value list, starting from
            ' 0 for the maximum and 99999999 for the minimum.
            If strMaxElem = "" Then
                intMax = 0
                intMin = 99999999
            End If

            ' Every listed value becomes one option. When no MaxValue key was found, each value
            ' also updates the running extremes.
            For intI = 0 To ConvStrVetor(objRepeteSessao.objProg1.ListaValoresPrograma).Count - 1
                intValor = ConvStrVetor(objRepeteSessao.objProg1.ListaValoresPrograma).Item(intI)
                strHtml = strHtml & "<option value=""" & intValor.ToString & """>" & intValor.ToString & "</option> "

                If strMaxElem = "" Then
                    If intMax <= intValor Then intMax = intValor
                    If intMin > intValor Then intMin = intValor
                End If
            Next intI

            strHtml = strHtml & "</select></label></form></td></tr>"

            ' For values 5, 12 and 3 this gives a maximum of "12" and a minimum of "3". An empty
            ' list leaves "0" and "99999999". When MaxValue was given but MinValue was not,
            ' strMinElem stays empty.
            If strMaxElem = "" Then
                strMaxElem = intMax.ToString
                strMinElem = intMin.ToString
            End If

            strHtml = strHtml & "<tr><td>Valor M&eacute;dio </td><td class=""dados"">" & strAvg & " </td></tr>"
            strHtml = strHtml & "<tr><td>Valor M&aacute;ximo: </td><td class=""dados"">" & strMaxElem & "</td></tr>"
            strHtml = strHtml & "<tr><td>Valor M&iacute;nimo: </td><td class=""dados"">" & strMinElem & "</td></tr>"
            strHtml = strHtml & "<tr><td>N&uacute;mero Elementos: </td><td class=""dados"">" & strNElem & "</td></tr>"
        Else
            ' For other program codes, the raw ValoresPrograma string goes inside the parentheses
            ' of both the heading and the label.
            strHtml = strHtml & "<tr><td><strong>Programa:</strong></td><td class=""dados"">Elo Inicial Tand:" & objRepeteSessao.objProg1.ProgramaNome & "</td>    <td>&nbsp;</td></tr>" _
                                & "<tr><td class=""dados"">" & objRepeteSessao.objProg1.ProgramaAbreviatura & "(" & objRepeteSessao.objProg1.ValoresPrograma & ") </td><td>&nbsp;</td>   <td>&nbsp;</td></tr>"
            lblProg.Text = "Tand " & objRepeteSessao.objProg1.ProgramaAbreviatura & "(" & objRepeteSessao.objProg1.ValoresPrograma & ")"
        End If

        ' The blank row separates the first link's block from the second.
        strHtml = strHtml & "<tr><td>&nbsp;</td><td>&nbsp;</td><td>&nbsp;</td></tr>"
        ' Same parsing as for the first link, but for objProg2. Only strMaxElem and strMinElem are
        ' reset, so strAvg, strNElem and strDist start with the first link's values.
        If objRepeteSessao.objProg2.Programa = 4 Or objRepeteSessao.objProg2.Programa = 6 Or objRepeteSessao.objProg2.Programa = 10 Then
            strMaxElem = ""
            strMinElem = ""
            For intI = 0 To ConvStrVetor(objRepeteSessao.objProg2.ValoresPrograma).Count - 1
                If ConvStrVetor(objRepeteSessao.objProg2.ValoresPrograma).Item(intI).ToString = "AvgValue" Then
                    strAvg = ConvStrVetor(objRepeteSessao.objProg2.ValoresPrograma).Item(intI + 1).ToString
                ElseIf ConvStrVetor(objRepeteSessao.objProg2.ValoresPrograma).Item(intI).ToString = "NumElem" Then
                    strNElem = ConvStrVetor(objRepeteSessao.objProg2.ValoresPrograma).Item(intI + 1).ToString
                ElseIf ConvStrVetor(objRepeteSessao.objProg2.ValoresPrograma).Item(intI).ToString = "MaxValue" Then
                    strMaxElem = ConvStrVetor(objRepeteSessao.objProg2.ValoresPrograma).Item(intI + 1).ToString
                ElseIf ConvStrVetor(objRepeteSessao.objProg2.ValoresPrograma).Item(intI).ToString = "MinValue" Then
                    strMinElem = ConvStrVetor(objRepeteSessao.objProg2.ValoresPrograma).Item(intI + 1).ToString
                ElseIf ConvStrVetor(objRepeteSessao.objProg2.ValoresPrograma).Item(intI).ToString = "Distribuicao" Then
                    strDist = ConvStrVetor(objRepeteSessao.objProg2.ValoresPrograma).Item(intI + 1).ToString
                End If
            Next intI
            strHtml = strHtml & "<tr><td><strong>Programa:</strong></td><td class=""dados"">Segundo Elo Tand:" & objRepeteSessao.objProg2.ProgramaNome & "</td>    <td>&nbsp;</td></tr>" _
                                & "<tr><td class=""dados"">" & objRepeteSessao.objProg2.ProgramaAbreviatura & "(" & strAvg & ") </td><td>&nbsp;</td>   <td>&nbsp;</td></tr>"
            ' Appends to the caption set for the first link. With abbreviations A and B and
            ' averages 10 and 20, the label reads "Tand A(10)  B(20)", with a double space because
            ' the first part ends in a space.
            lblProg.Text = lblProg.Text & " " & objRepeteSessao.objProg2.ProgramaAbreviatura & "(" & strAvg & ")"
            ' As for the first link, the average and element count shown below come from positions
            ' 1 and 3 of the list.
            strAvg = ConvStrVetor(objRepeteSessao.objProg2.ValoresPrograma).Item(1).ToString
            strNElem = ConvStrVetor(objRepeteSessao.objProg2.ValoresPrograma).Item(3).ToString

            If strDist = "1" Then
                strDist = "Aleatório"
            ElseIf strDist = "2" Then
                strDist = "Distribuição Fleshler e Hoffman (1962)"
            ElseIf strDist = "3" Then
                strDist = "Distribuição Catania e Reynolds (1968)"
            ElseIf strDist = "4" Then
                strDist = "Manual"
            End If

            strHtml = strHtml & "<tr><td>Distribui&ccedil;&atilde;o:</td><td class=""dados"">" & strDist & "</td>"

            strHtml = strHtml & "<td rowspan=""5""><form id=""form2"" name=""form2"" method=""post"" action="""">"
            strHtml = strHtml & "<label> Valores: <select name=""select"" size=""4"">"

            If strMaxElem = "" Then
                intMax = 0
                intMin = 99999999
            End If

            ' The value list is rendered and scanned for extremes exactly as for the first link.
            For intI = 0 To ConvStrVetor(objRepeteSessao.objProg2.ListaValoresPrograma).Count - 1
                intValor = ConvStrVetor(objRepeteSessao.objProg2.ListaValoresPrograma).Item(intI)
                strHtml = strHtml & "<option value=""" & intValor.ToString & """>" & intValor.ToString & "</option> "

                If strMaxElem = "" Then
                    If intMax <= intValor Then intMax = intValor
                    If intMin > intValor Then intMin = intValor
                End If
            Next intI

            strHtml = strHtml & "</select></label></form></td></tr>"

            If strMaxElem = "" Then
                strMaxElem = intMax.ToString
                strMinElem = intMin.ToString
            End If

            strHtml = strHtml & "<tr><td>Valor M&eacute;dio </td><td class=""dados"">" & strAvg & " </td></tr>"
            strHtml = strHtml & "<tr><td>Valor M&aacute;ximo: </td><td class=""dados"">" & strMaxElem & "</td></tr>"
            strHtml = strHtml & "<tr><td>Valor M&iacute;nimo: </td><td class=""dados"">" & strMinElem & "</td></tr>"
            strHtml = strHtml & "<tr><td>N&uacute;mero Elementos: </td><td class=""dados"">" & strNElem & "</td></tr>"
        Else
            ' Any other second link: its heading with the values as stored.
        strHtml = strHtml & "<tr><td><strong>Programa:</strong></td><td class=""dados"">Segundo ELO Tand:" & objRepeteSessao.objProg2.ProgramaNome & "</td>    <td>&nbsp;</td></tr>" _
                & "<tr><td class=""dados"">" & objRepeteSessao.objProg2.ProgramaAbreviatura & "(" & objRepeteSessao.objProg2.ValoresPrograma & ") </td><td>&nbsp;</td>   <td>&nbsp;</td></tr>"
        ' Appends the second link to the caption started by the first link's branch.
        lblProg.Text = lblProg.Text & " " & objRepeteSessao.objProg2.ProgramaAbreviatura & "(" & objRepeteSessao.objProg2.ValoresPrograma & ")"
        End If

        ' Closes the first table; the layout table that follows is a separate block.
        strHtml = strHtml & "</table>"

        ' Every layout and response setting from here on comes from objProg1; objProg2 is not
        ' consulted.
        strHtml = strHtml & "<table width=""500"" border=""0"" cellspacing=""0"" cellpadding=""0"">"
        strHtml = strHtml & "<tr><td colspan=""2""><strong>Layout da Tela da Sess&atilde;o Experimental </strong></td><td>&nbsp;</td></tr>"

        strHtml = strHtml & "<tr>"
        strHtml = strHtml & "<td>Cor Fundo:</td>"
        ' The stored colour strings are placed verbatim in bgcolor, so each cell is shaded with
        ' the colour it names.
        strHtml = strHtml & "<td bgcolor=""" & objRepeteSessao.objProg1.CorFundoSessao & """>Cor fundo Sess&atilde;o </td>"
        strHtml = strHtml & "<td>&nbsp;</td>"
        strHtml = strHtml & "</tr>"

        strHtml = strHtml & "<tr>"
        strHtml = strHtml & "<td>Cor <em>operandum</em>:</td>"
        strHtml = strHtml & "<td bgcolor=""" & objRepeteSessao.objProg1.CorOperandum & """>Cor <em>operandum</em> </td>"
        strHtml = strHtml & "<td>&nbsp;</td>"
        strHtml = strHtml & "</tr>"

        ' PainelPontos only chooses between the Mostrar and Não Mostrar text. The panel's
        ' background and font colour rows are written in both cases.
        If objRepeteSessao.objProg1.PainelPontos Then
            strHtml = strHtml & "<tr><td><strong>Painel Pontos: </strong></td> <td class=""dados"">Mostrar</td><td>&nbsp;</td></tr>"
        Else
            strHtml = strHtml & "<tr><td><strong>Painel Pontos: </strong></td> <td class=""dados"">N&atilde;o Mostrar</td><td>&nbsp;</td></tr>"
        End If
        strHtml = strHtml & "<tr> <td> --&gt; Cor Fundo </td><td bgcolor=""" & objRepeteSessao.objProg1.CorPainelPontos & """>cor painel pontos </td>"
        strHtml = strHtml & "<td>&nbsp;</td></tr>"
        strHtml = strHtml & "<tr><td>--&gt; Cor Fonte </td><td bgcolor=""" & objRepeteSessao.objProg1.CorFontePainelPontos & """>cor da fonte </td><td>&nbsp;</td></tr>"

        ' A True TipoPontos is shown as monetary and False as plain points.
        If objRepeteSessao.objProg1.TipoPontos Then
            strHtml = strHtml & "<tr><td>Tipo Pontos: </td><td class=""dados"">Monet&aacute;rio</td><td>&nbsp;</td></tr>"
        Else
            strHtml = strHtml & "<tr><td>Tipo Pontos: </td><td class=""dados"">PONTOS</td><td>&nbsp;</td></tr>"
        End If

        strHtml = strHtml & "<tr><td>Incremento Pontos: </td><td class=""dados"">" & objRepeteSessao.objProg1.IncCadaReforco.ToString & " </td><td>&nbsp;</td></tr>"
        ' The limited-hold and response-cost rows appear only for values above zero; zero or
        ' negative values omit the row entirely.
        If objRepeteSessao.objProg1.LimitedHold > 0 Then _
       strHtml = strHtml & "<tr><td><em>Limitedhold</em></td><td class=""dados"">" & objRepeteSessao.objProg1.LimitedHold.ToString & " </td><td>&nbsp;</td></tr>"
        If objRepeteSessao.objProg1.CustoResposta > 0 Then _
        strHtml = strHtml & "<tr><td>Custo da Resposta: </td><td><span class=""dados"">" & objRepeteSessao.objProg1.CustoResposta.ToString & "</span> </td><td>&nbsp;</td></tr>"

        ' The trailing "<tr>" opens the row completed on the next line. That row shows the
        ' instruction text verbatim on the instruction panel's background and in its font colour.
        strHtml = strHtml & "<tr><td>Instru&ccedil;&atilde;o Durante a Sess&atilde;o: </td><td class=""dados"">" & objRepeteSessao.objProg1.Instrucao.ToString & " </td><td>&nbsp;</td></tr><tr>"
        strHtml = strHtml & "<td colspan=""2"" bgcolor=""" & objRepeteSessao.objProg1.CorPainelInstrucao & """><font color=""" & objRepeteSessao.objProg1.CorFontePainelInstrucao & """>" & objRepeteSessao.objProg1.TextoInstrucao & "</font></td><td>&nbsp;</td></tr>"
        strHtml = strHtml & "<tr><td>&nbsp;</td><td>&nbsp;</td><td>&nbsp;</td></tr>"

        ' The consummatory-response section lists whether the timer continues and whether the
        ' operandum stays or is removed. It also gives the time limit and the image location.
        strHtml = strHtml & "<tr><td><strong>Resposta de Consuma&ccedil;&atilde;o (RC) </strong></td>"
        strHtml = strHtml & "<td>&nbsp;</td><td>&nbsp;</td></tr><tr><td>Continuar Cronometro </td><td class=""dados"">" & objRepeteSessao.objProg1.ContinuaCronometro.ToString & "</td><td>&nbsp;</td></tr>"

        If objRepeteSessao.objProg1.ManterOperandumRC Then
            strHtml = strHtml & "<tr><td><em>Operandum</em></td><td class=""dados"">Permanecer</td><td>&nbsp;</td></tr>"
        Else
            strHtml = strHtml & "<tr><td><em>Operandum</em></td><td class=""dados"">Retirar</td><td>&nbsp;</td></tr>"
        End If
        ' This also closes the layout table, so strHtml ends with both tables complete.
        strHtml = strHtml & "<tr><td>Tempo Limite RC </td><td class=""dados"">" & objRepeteSessao.objProg1.TempoLimiteRC.ToString & "</td><td>&nbsp;</td></tr>" _
        & "<tr><td>Imagens RC: </td><td class=""dados"">" & objRepeteSessao.objProg1.DirImagemRC & "</td><td>&nbsp;</td></tr></table>"

    End Sub

End Class
