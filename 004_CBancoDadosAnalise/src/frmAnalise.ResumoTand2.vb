' Builds the HTML summary of a repeated session's tandem schedule and its complex-program sequence
' by appending to the shared strHtml string, and updates the lblProg2 label along the way.
' htmlTand2 writes one block for the first link (objProg3) and one for the second link (objProg4).
' For programs 4, 6 and 10 each block parses the key/value vector in ValoresPrograma and lists the
' elements of ListaValoresPrograma. Screen-layout settings are then taken from objProg3 alone.
' htmSequenciaComplexo appends a separate table with the component-switch rule, carry-over,
' timeout and component sequence; both methods only append, so the order in which they are called
' fixes the order of the tables.
Partial Public Class frmAnalise
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends two tables to strHtml: the two Tand links with their statistics, then the session
    ''' screen layout. It assigns lblProg2.Text from the first link and appends the second, so the
    ''' label reads "Tand A(x) B(y)".
    ''' </summary>
    Private Sub htmlTand2()
        '*********Programa Tand
        strHtml = strHtml & "<table width=""500"" border=""0"" cellspacing=""0"" cellpadding=""0"">"
        ' Programs 4, 6 and 10 store ValoresPrograma as a key/value vector and have an element
        ' list. Any other program code shows ValoresPrograma verbatim in the Else branch.
        If objRepeteSessao.objProg3.Programa = 4 Or objRepeteSessao.objProg3.Programa = 6 Or objRepeteSessao.objProg3.Programa = 10 Then
            ' These are cleared so that an empty strMaxElem after the scan means no MaxValue key
            ' was found, which switches on the fallback computation from the element list below.
            strMaxElem = ""
            strMinElem = ""
            'verifica os dados sobre os Elementos
            For intI = 0 To ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma).Count - 1
                ' Each element equal to a known key takes the element after it as its value. For
                ' example, "AvgValue","30","NumElem","10" gives strAvg "30" and strNElem "10".
                ' Keys that are not found leave the variable with whatever value it already had.
                If ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma)(intI).ToString = "AvgValue" Then
                    strAvg = ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma)(intI + 1).ToString
                ElseIf ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma)(intI).ToString = "NumElem" Then
                    strNElem = ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma)(intI + 1).ToString
                ElseIf ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma)(intI).ToString = "MaxValue" Then
                    strMaxElem = ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma)(intI + 1).ToString
                ElseIf ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma)(intI).ToString = "MinValue" Then
                    strMinElem = ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma)(intI + 1).ToString
                ElseIf ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma)(intI).ToString = "Distribuicao" Then
                    strDist = ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma)(intI + 1).ToString
                End If
                'Rotinas Modificadas para exibir Tand Independente
            Next
            ' The abbreviation in parentheses uses the average found by the key scan, before the
            ' positional reassignment below replaces it.
            strHtml = strHtml & "<tr><td><strong>Programa:</strong></td><td class=""dados"">Elo Inicial Tand:" & objRepeteSessao.objProg3.ProgramaNome & "</td>    <td>&nbsp;</td></tr><tr><td class=""dados"">" & objRepeteSessao.objProg3.ProgramaAbreviatura & "(" & strAvg & ") </td><td>&nbsp;</td>   <td>&nbsp;</td></tr>"
            ' Plain assignment starts the label text; the second link's block appends to it with
            ' +=.
            lblProg2.Text = "Tand " & objRepeteSessao.objProg3.ProgramaAbreviatura & "(" & strAvg & ")"
            'Criar Variaveis
            strAvg = ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma)(1).ToString
            strNElem = ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma)(3).ToString
            ' Codes 1 to 4 become readable distribution names. Any other value, including one
            ' already converted, is printed unchanged.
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
            ' The rowspan of 5 makes the value list sit beside this distribution row and the four
            ' statistic rows appended after the select is closed.
            strHtml = strHtml & "<td rowspan=""5""><form id=""form2"" name=""form2"" method=""post"" action="""">"
            strHtml = strHtml & "<label> Valores: <select name=""select"" size=""4"">"
            'verifica os dados sobre os Elementos
            If strMaxElem = "" Then
                intMax = 0
                intMin = 99999999
            End If
            For intI = 0 To ConvStrVetor(objRepeteSessao.objProg3.ListaValoresPrograma).Count - 1
                intValor = ConvStrVetor(objRepeteSessao.objProg3.ListaValoresPrograma)(intI)
                ' Here each option's value is the element itself.
                strHtml = strHtml & "<option value=""" & intValor.ToString & """>" & intValor.ToString & "</option> "
                If strMaxElem = "" Then
                    ' "Not intMax > intValor" means intValor >= intMax. For elements 5, 2, 9 the
                    ' maximum goes 5, 5, 9 and the minimum goes 5, 2, 2.
                    If Not intMax > intValor Then
                        intMax = intValor
                    End If
                    If intMin > intValor Then
                        intMin = intValor
                    End If
                End If
            Next
            strHtml = strHtml & "</select></label></form></td></tr>"
            ' The computed extremes are used only when no MaxValue key exists. With an empty list
            ' they remain 0 and 99999999. If MaxValue is present but MinValue is not, the minimum
            ' row stays blank.
            If strMaxElem = "" Then
                strMaxElem = intMax.ToString
                strMinElem = intMin.ToString
            End If
            strHtml = strHtml & "<tr><td>Valor M&eacute;dio </td><td class=""dados"">" & strAvg & " </td></tr>"
            strHtml = strHtml & "<tr><td>Valor M&aacute;ximo: </td><td class=""dados"">" & strMaxElem & "</td></tr>"
            strHtml = strHtml & "<tr><td>Valor M&iacute;nimo: </td><td class=""dados"">" & strMinElem & "</td></tr>"
            strHtml = strHtml & "<tr><td>N&uacute;mero Elementos: </td><td class=""dados"">" & strNElem & "</td></tr>"
        Else
            ' For other program types the whole ValoresPrograma string goes inside the
            ' parentheses, both here and in the label.
            strHtml = strHtml & "<tr><td><strong>Programa:</strong></td><td class=""dados"">Elo Inicial Tand:" & objRepeteSessao.objProg3.ProgramaNome & "</td>    <td>&nbsp;</td></tr><tr><td class=""dados"">" & objRepeteSessao.objProg3.ProgramaAbreviatura & "(" & objRepeteSessao.objProg3.ValoresPrograma & ") </td><td>&nbsp;</td>   <td>&nbsp;</td></tr>"
            lblProg2.Text = "Tand " & objRepeteSessao.objProg3.ProgramaAbreviatura & "(" & objRepeteSessao.objProg3.ValoresPrograma & ")"
        End If
        ' An empty three-cell row separates the first link's block from the second.
        strHtml = strHtml & "<tr><td>&nbsp;</td><td>&nbsp;</td><td>&nbsp;</td></tr>"
        ' The same parsing and rendering is repeated for the second link. It writes into the same
        ' strAvg, strNElem, strDist, strMaxElem and strMinElem variables the first block used;
        ' only the max/min strings are cleared first.
        If objRepeteSessao.objProg4.Programa = 4 Or objRepeteSessao.objProg4.Programa = 6 Or objRepeteSessao.objProg4.Programa = 10 Then
            strMaxElem = ""
            strMinElem = ""
            'verifica os dados sobre os Elementos
            For intI = 0 To ConvStrVetor(objRepeteSessao.objProg4.ValoresPrograma).Count - 1
                If ConvStrVetor(objRepeteSessao.objProg4.ValoresPrograma)(intI).ToString = "AvgValue" Then
                    strAvg = ConvStrVetor(objRepeteSessao.objProg4.ValoresPrograma)(intI + 1).ToString
                ElseIf ConvStrVetor(objRepeteSessao.objProg4.ValoresPrograma)(intI).ToString = "NumElem" Then
                    strNElem = ConvStrVetor(objRepeteSessao.objProg4.ValoresPrograma)(intI + 1).ToString
                ElseIf ConvStrVetor(objRepeteSessao.objProg4.ValoresPrograma)(intI).ToString = "MaxValue" Then
                    strMaxElem = ConvStrVetor(objRepeteSessao.objProg4.ValoresPrograma)(intI + 1).ToString
                ElseIf ConvStrVetor(objRepeteSessao.objProg4.ValoresPrograma)(intI).ToString = "MinValue" Then
                    strMinElem = ConvStrVetor(objRepeteSessao.objProg4.ValoresPrograma)(intI + 1).ToString
                ElseIf ConvStrVetor(objRepeteSessao.objProg4.ValoresPrograma)(intI).ToString = "Distribuicao" Then
                    strDist = ConvStrVetor(objRepeteSessao.objProg4.ValoresPrograma)(intI + 1).ToString
                End If
            Next
            strHtml = strHtml & "<tr><td><strong>Programa:</strong></td><td class=""dados"">Segundo Elo Tand:" & objRepeteSessao.objProg4.ProgramaNome & "</td>    <td>&nbsp;</td></tr><tr><td class=""dados"">" & objRepeteSessao.objProg4.ProgramaAbreviatura & "(" & strAvg & ") </td><td>&nbsp;</td>   <td>&nbsp;</td></tr>"
            ' += appends the second link to the label text set by the first block.
            lblProg2.Text += " " & objRepeteSessao.objProg4.ProgramaAbreviatura & "(" & strAvg & ")"
            '***************************************************************************
            'Criar Variaveis
            strAvg = ConvStrVetor(objRepeteSessao.objProg4.ValoresPrograma)(1).ToString
            strNElem = ConvStrVetor(objRepeteSessao.objProg4.ValoresPrograma)(3).ToString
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
            'verifica os dados sobre os Elementos
            If strMaxElem = "" Then
                ' These starting values are reset for the second list, so extremes from the first
                ' link's elements are not carried over.
                intMax = 0
                intMin = 99999999
            End If
            For intI = 0 To ConvStrVetor(objRepeteSessao.objProg4.ListaValoresPrograma).Count - 1
                intValor = ConvStrVetor(objRepeteSessao.objProg4.ListaValoresPrograma)(intI)
                strHtml = strHtml & "<option value=""" & intValor.ToString & """>" & intValor.ToString & "</option> "
                If strMaxElem = "" Then
                    If Not intMax > intValor Then
                        intMax = intValor
                    End If
                    If intMin > intValor Then
                        intMin = intValor
                    End If
                End If
            Next
            strHtml = strHtml & "</select></label></form></td></tr>"
            ' The fallback from the list applies here under the same rules as for the first link.
            If strMaxElem = "" Then
                strMaxElem = intMax.ToString
                strMinElem = intMin.ToString
            End If
            strHtml = strHtml & "<tr><td>Valor M&eacute;dio </td><td class=""dados"">" & strAvg & " </td></tr>"
            strHtml = strHtml & "<tr><td>Valor M&aacute;ximo: </td><td class=""dados"">" & strMaxElem & "</td></tr>"
            strHtml = strHtml & "<tr><td>Valor M&iacute;nimo: </td><td class=""dados"">" & strMinElem & "</td></tr>"
            strHtml = strHtml & "<tr><td>N&uacute;mero Elementos: </td><td class=""dados"">" & strNElem & "</td></tr>"
        Else
        ' Non-vector program: the raw ValoresPrograma string is shown, as for the first link.
        strHtml = strHtml & "<tr><td><strong>Programa:</strong></td><td class=""dados"">Segundo ELO Tand:" & objRepeteSessao.objProg4.ProgramaNome & "</td>    <td>&nbsp;</td></tr><tr><td class=""dados"">" & objRepeteSessao.objProg4.ProgramaAbreviatura & "(" & objRepeteSessao.objProg4.ValoresPrograma & ") </td><td>&nbsp;</td>   <td>&nbsp;</td></tr>"
        lblProg2.Text += " " & objRepeteSessao.objProg4.ProgramaAbreviatura & "(" & objRepeteSessao.objProg4.ValoresPrograma & ")"
        End If
        strHtml = strHtml & "</table>"
        'Definição do Layout da Tela
        strHtml = strHtml & "<table width=""500"" border=""0"" cellspacing=""0"" cellpadding=""0"">"
        strHtml = strHtml & "<tr><td colspan=""2""><strong>Layout da Tela da Sess&atilde;o Experimental </strong></td><td>&nbsp;</td></tr>"
        strHtml = strHtml & "<tr>"
        strHtml = strHtml & "<td>Cor Fundo:</td>"
        ' ControlChars.Quote wraps the stored colour in double quotes, so the bgcolor attribute
        ' value is the colour string exactly as stored.
        strHtml = strHtml & "<td bgcolor=" & ControlChars.Quote & objRepeteSessao.objProg3.CorFundoSessao & ControlChars.Quote & ">Cor fundo Sess&atilde;o </td>"
        strHtml = strHtml & "<td>&nbsp;</td>"
        strHtml = strHtml & "</tr>"
        strHtml = strHtml & "<tr>"
        strHtml = strHtml & "<td>Teste Cor <em>operandum</em>:</td>"
        strHtml = strHtml & "<td bgcolor=" & ControlChars.Quote & objRepeteSessao.objProg3.CorOperandum & ControlChars.Quote & ">Cor <em>operandum</em> </td>"
        strHtml = strHtml & "<td>&nbsp;</td>"
        strHtml = strHtml & "</tr>"
        ' The points panel row reads "Mostrar" or "Não Mostrar". The two colour rows after it are
        ' written in either case.
        If objRepeteSessao.objProg3.PainelPontos = True Then
            strHtml = strHtml & "<tr><td><strong>Painel Pontos: </strong></td> <td class=""dados"">Mostrar</td><td>&nbsp;</td></tr>"
        Else
            strHtml = strHtml & "<tr><td><strong>Painel Pontos: </strong></td> <td class=""dados"">N&atilde;o Mostrar</td><td>&nbsp;</td></tr>"
        End If
        strHtml = strHtml & "<tr> <td> --&gt; Cor Fundo </td><td bgcolor=" & ControlChars.Quote & objRepeteSessao.objProg3.CorPainelPontos & ControlChars.Quote & ">cor painel pontos </td>"
        strHtml = strHtml & "<td>&nbsp;</td></tr><tr><td>--&gt; Cor Fonte </td><td bgcolor=" & ControlChars.Quote & objRepeteSessao.objProg3.CorFontePainelPontos & ControlChars.Quote & ">cor da fonte </td><td>&nbsp;</td></tr>"
        ' True renders as "Monetário" and False as "PONTOS".
        If objRepeteSessao.objProg3.TipoPontos = True Then
            strHtml = strHtml & "<tr><td>Tipo Pontos: </td><td class=""dados"">Monet&aacute;rio</td><td>&nbsp;</td></tr>"
        Else
            strHtml = strHtml & "<tr><td>Tipo Pontos: </td><td class=""dados"">PONTOS</td><td>&nbsp;</td></tr>"
        End If
        strHtml = strHtml & "<tr><td>Incremento Pontos: </td><td class=""dados"">" & objRepeteSessao.objProg3.IncCadaReforco.ToString & " </td><td>&nbsp;</td></tr>"
        ' Limited hold and response cost rows are written only for positive values; zero or
        ' negative values omit the row entirely.
        If objRepeteSessao.objProg3.LimitedHold > 0 Then
            strHtml = strHtml & "<tr><td><em>Limitedhold</em></td><td class=""dados"">" & objRepeteSessao.objProg3.LimitedHold.ToString & " </td><td>&nbsp;</td></tr>"
        End If
        If objRepeteSessao.objProg3.CustoResposta > 0 Then
            strHtml = strHtml & "<tr><td>Custo da Resposta: </td><td><span class=""dados"">" & objRepeteSessao.objProg3.CustoResposta.ToString & "</span> </td><td>&nbsp;</td></tr>"
        End If
        strHtml = strHtml & "<tr><td>Instru&ccedil;&atilde;o Durante a Sess&atilde;o: </td><td class=""dados"">" & objRepeteSessao.objProg3.Instrucao.ToString & " </td><td>&nbsp;</td></tr><tr>"
        ' The instruction text is inserted without HTML encoding, inside a cell coloured with the
        ' panel colour and a font tag using the font colour. The same line opens the
        ' consummatory-response (RC) section.
        strHtml = strHtml & "<td colspan=""2"" bgcolor=" & ControlChars.Quote & objRepeteSessao.objProg3.CorPainelInstrucao & ControlChars.Quote & "><font color=" & ControlChars.Quote & objRepeteSessao.objProg3.CorFontePainelInstrucao & ControlChars.Quote & ">" & objRepeteSessao.objProg3.TextoInstrucao & "</font></td><td>&nbsp;</td></tr><tr><td>&nbsp;</td><td>&nbsp;</td><td>&nbsp;</td></tr><tr><td><strong>Resposta de Consuma&ccedil;&atilde;o (RC) </strong></td>"
        strHtml = strHtml & "<td>&nbsp;</td><td>&nbsp;</td></tr><tr><td>Continuar Cronometro </td><td class=""dados"">" & objRepeteSessao.objProg3.ContinuaCronometro.ToString & "</td><td>&nbsp;</td></tr>"
        ' True keeps the operandum during the RC ("Permanecer"); False removes it ("Retirar").
        If objRepeteSessao.objProg3.ManterOperandumRC = True Then
            strHtml = strHtml & "<tr><td><em>Operandum</em></td><td class=""dados"">Permanecer</td><td>&nbsp;</td></tr>"
        Else
            strHtml = strHtml & "<tr><td><em>Operandum</em></td><td class=""dados"">Retirar</td><td>&nbsp;</td></tr>"
        End If
        ' This line writes the last RC rows and closes the layout table, so anything appended
        ' afterwards begins outside it.
        strHtml = strHtml & "<tr><td>Tempo Limite RC </td><td class=""dados"">" & objRepeteSessao.objProg3.TempoLimiteRC.ToString & "</td><td>&nbsp;</td></tr><tr><td>Imagens RC: </td><td class=""dados"">" & objRepeteSessao.objProg3.DirImagemRC & "</td><td>&nbsp;</td></tr></table>"
    End Sub

    ''' <summary>
    ''' Appends a separate table, preceded by a line break, describing how components of the complex
    ''' program alternate.
    ''' </summary>
    Private Sub htmSequenciaComplexo()
        '************** Sequencia de Programas Complexos
        strHtml = strHtml & "<br><table width=""500"" border=""0"" cellspacing=""0"" cellpadding=""0"">"
        strHtml = strHtml & "<tr><td colspan=""3""><strong>Sequ&ecirc;ncia do Programa Complexo </strong></td></tr>"
        strHtml = strHtml & "<tr><td>Troca dos componentes </td>"
        ' A positive Tempo_Troca means switching by time in seconds, and Reforco_Troca is then not
        ' shown. Zero or less shows the reinforcer count instead.
        If objRepeteSessao.Tempo_Troca > 0 Then
            strHtml = strHtml & "<td class=""dados"">Tempo:" & objRepeteSessao.Tempo_Troca.ToString & " s</td>"
        Else
            strHtml = strHtml & "<td class=""dados"">Reforço:" & objRepeteSessao.Reforco_Troca.ToString & " ref</td>"
        End If
        strHtml = strHtml & "<td>&nbsp;</td></tr><tr><td>Carry Over </td>"
        If objRepeteSessao.CarryOver = True Then
            strHtml = strHtml & "<td class=""dados"">Habilitado</td>"
        Else
            strHtml = strHtml & "<td class=""dados"">Desabilitado</td>"
        End If
        ' TimeOut is printed with ToString as is, with no unit.
        strHtml = strHtml & "<td>&nbsp;</td></tr><tr><td>TimeOut</td><td class=""dados"">" & objRepeteSessao.TimeOut.ToString & " </td><td>&nbsp;</td></tr><tr><td>Sequ&ecirc;ncia</td><td>&nbsp;</td><td>&nbsp;</td></tr>"
        ' SequenciaComponentes fills a full-width cell as stored, and the closing tag ends this
        ' method's table.
        strHtml = strHtml & "<tr><td colspan=""3"" class=""dados"">" & objRepeteSessao.SequenciaComponentes & "</td></tr></table>"
    End Sub
End Class
