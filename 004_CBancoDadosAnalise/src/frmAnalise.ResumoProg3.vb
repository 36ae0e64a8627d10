' Builds the HTML summary of the third program of a repeated session by appending to the shared
' strHtml string. It sets lblProg2.Text to the program's short form in every branch except the
' TipoPrograma 7/8 one. htmlProg3 first writes a program table whose rows depend on
' objRepeteSessao.TipoPrograma and objRepeteSessao.objProg3.Programa. It then always writes a
' second table with the screen layout and consummation-response settings. Along the way it
' overwrites the shared strings strAvg, strNElem, strMaxElem, strMinElem and strDist and the
' integers intMax, intMin, intValor and intI, and it only ever appends to strHtml.
Imports CBancoDadosAnalise.Dll_Programa
Imports CBancoDadosAnalise.Dll_RepeatSessao

Partial Public Class frmAnalise
    Inherits System.Windows.Forms.Form

#Region "Declarações Locais Formatação Análise"

#End Region

    ''' <summary>
    ''' Opens the program table; each of the branches below writes its own closing tag, so the
    ''' layout table after the If can open a fresh one.
    ''' </summary>
    Private Sub htmlProg3()


        'se existir dados

        strHtml &= "<table width=""500"" border=""0"" cellspacing=""0"" cellpadding=""0"">"
        'PROGRAMA 3		
        'em programa 3 esta codificadao para aparecer outra programação	

        If objRepeteSessao.TipoPrograma = 7 Or objRepeteSessao.TipoPrograma = 8 Then 'Shapping by Testing Program
            'mostr apenas Fator do Programa
            'se existir dados
            'mostrar somente dados
            'mostrar quadro apenas com o ssubprograma utils
            'Programa(Valor) <------ parte util do cabeçalho do programa
            'Forma (AvgValue, NumElem, MaxValue)
            strMaxElem = ""
            ' This branch never shows a minimum, so strMinElem is cleared rather than keeping a
            ' value from an earlier call.
            strMinElem = ""
            ' ListaValoresPrograma is read by position: item 0 is shown as the initial value, item
            ' 1 as the ratio increment and item 2 as the increment criterion. For example, a list
            ' 5, 2, 10 gives strAvg "5", strNElem "2" and strMaxElem "10". ConvStrVetor is called
            ' again on every access.
            strAvg = ConvStrVetor(objRepeteSessao.objProg3.ListaValoresPrograma).Item(0).ToString
            strNElem = ConvStrVetor(objRepeteSessao.objProg3.ListaValoresPrograma).Item(1).ToString
            strMaxElem = ConvStrVetor(objRepeteSessao.objProg3.ListaValoresPrograma).Item(2).ToString

            ' Here the second header row shows the raw ValoresPrograma string in parentheses, and
            ' lblProg2 is not touched.
            strHtml &= "<tr>" &
                "<td><strong>Programa:</strong></td>" &
                "<td class=""dados"">" & objRepeteSessao.objProg3.ProgramaNome & "</td>" &
                "    <td>&nbsp;</td></tr>" &
                "<tr><td class=""dados"">" &
                objRepeteSessao.objProg3.ProgramaAbreviatura & "(" & objRepeteSessao.objProg3.ValoresPrograma & ") " &
                "</td><td>&nbsp;</td>" &
                "   <td>&nbsp;</td></tr>"

            strHtml &= "<tr>" &
                "<td>Crit&eacute;rios para Treino:</td><td class=""dados"">&nbsp;</td>"

            ' This cell spans this row and the four rows below it (initial value, increment,
            ' criterion, blank) and is left empty, which keeps the three-column grid aligned.
            strHtml &= "<td rowspan=""5"">"

            strHtml &= "&nbsp;"
            strHtml &= "&nbsp;</td></tr>"

            '----------------------
            strHtml &= "<tr>" &
                "<td>Valor Inicial:</td>" &
                "<td class=""dados"">" & strAvg & " </td></tr>"

            strHtml &= "<tr>" &
                "<td>Incremento da Raz&atilde;o:</td>" &
                "<td class=""dados"">" & strNElem & "</td></tr>"

            strHtml &= "<tr>" &
                "<td>Crit&eacute;rio (Refor&ccedil;os) para Incremento:</td>" &
                "<td class=""dados"">" & strMaxElem & "</td></tr>"

            strHtml &= "<tr>" &
                "<td>&nbsp; </td><td class=""dados"">&nbsp;</td></tr>" &
                "</table>" 'fechar<table>

        ElseIf objRepeteSessao.objProg3.Programa = 4 Or objRepeteSessao.objProg3.Programa = 6 Or
            objRepeteSessao.objProg3.Programa = 10 Then 'Discrimination

            'ESTADO TREINO

            '"AvgValue", avgValue enquanto estahinstrucao discriminationTraining nao ocorre inicio
            '"NumElem", nNumElem enquanto estah instrucao DiscriminationTraining
            '"MaxValue",nMaxValue enquanto estah insturucao DiscriminationTraining

            '"MinValue",nMinValue enquanto estah em InstrucaoDiscrimination
            '"Distribuicao",nDistribuicao se nDistribuicao = 1 Então é Aleatorio (sem parenteses)
            '               nNumEnsaios enquanto estah instrucao discriminacao
            '               nMotivoTermino enquanto estah instrucao fim sessão

            strMaxElem = ""
            ' strMaxElem is cleared so that, when no MaxValue label is found, the later check sees
            ' "" and derives the maximum and minimum from the value list.
            strMinElem = ""


            '------------------------------------------------------------------
            'estado treino - discriminationtraining
            '------------------------------------------------------------------
            For intI = 0 To ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma).Count - 1
                ' ValoresPrograma is read as alternating label/value items: when an item equals
                ' one of the five known labels, the item right after it becomes that label's
                ' value. For example, AvgValue, 5, NumElem, 10, MaxValue, 20 sets strAvg "5",
                ' strNElem "10" and strMaxElem "20", leaves strMinElem "" and leaves strDist
                ' unchanged. Value items and unknown labels match nothing and are passed over.
                If ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma).Item(intI).ToString = "AvgValue" Then
                    strAvg = ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma).Item(intI + 1).ToString
                ElseIf ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma).Item(intI).ToString = "NumElem" Then
                    strNElem = ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma).Item(intI + 1).ToString
                ElseIf ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma).Item(intI).ToString = "MaxValue" Then
                    strMaxElem = ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma).Item(intI + 1).ToString
                ElseIf ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma).Item(intI).ToString = "MinValue" Then
                    strMinElem = ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma).Item(intI + 1).ToString
                ElseIf ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma).Item(intI).ToString = "Distribuicao" Then
                    strDist = ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma).Item(intI + 1).ToString
                End If
            Next

            'chamada funcao para imprimir valores programa

            'alterando ValoresPrograma e quadro programa
            'se existir dados
            'mostrar somente dados
            'mostrar quadro apenas com o ssubprograma utils
            'Programa(Valor) <------ parte util do cabeçalho do programa
            'Forma (AvgValue, NumElem, MaxValue )

            strHtml &= "<tr>" &
                "<td><strong>Programa:</strong></td>" &
                "<td class=""dados"">" & objRepeteSessao.objProg3.ProgramaNome & "</td>" &
                "    <td>&nbsp;</td></tr>" &
                "<tr><td class=""dados"">" &
                objRepeteSessao.objProg3.ProgramaAbreviatura & "(" & strAvg & ") " &
                "</td><td>&nbsp;</td>" &
                "   <td>&nbsp;</td></tr>"

            ' The header and the label use strAvg as found by its label, before it is reassigned
            ' from fixed positions just below.
            lblProg2.Text = objRepeteSessao.objProg3.ProgramaAbreviatura & "(" & strAvg & ")"


            ' These replace the label-based values with items 1 and 3, which are the AvgValue and
            ' NumElem values only when those two pairs come first and in that order. With the
            ' example list above the result is the same.
            strAvg = ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma).Item(1).ToString
            strNElem = ConvStrVetor(objRepeteSessao.objProg3.ValoresPrograma).Item(3).ToString

            'remontando os tipos de distribuições
            If strDist = "1" Then
                ' Distribution codes 1 to 4 are turned into readable names; any other value,
                ' including one the label loop never set, is shown as it stands.
                strDist = "Aleatório"
            ElseIf strDist = "2" Then
                strDist = "Distribuição Fleshler e Hoffman (1962)"
            ElseIf strDist = "3" Then
                strDist = "Distribuição Catania e Reynolds (1968)"
            ElseIf strDist = "4" Then
                strDist = "Manual"
            End If

            'Discrimination Training
            strHtml &= "<tr><td>Distribui&ccedil;&atilde;o:</td><td class=""dados"">" & strDist & "</td>"
            ' The cell to the right of the next five rows (distribution, mean, maximum, minimum,
            ' element count) holds a four-line listbox filled with every item of
            ' ListaValoresPrograma.
            strHtml &= "<td rowspan=""5""><form id=""form2"" name=""form2"" method=""post"" action="""">"
            strHtml &= "<label> Valores: <select name=""select"" size=""4"">"
            'popula a combo
            'percorre todos ate o final
            'pega primeiro valor e le até o ultimo
            'somente para o painel teste

            If strMaxElem = "" Then
                ' Seeds for the running extremes: any value from 0 up to 99999999 replaces them.
                ' With an empty list, the rows show 0 and 99999999.
                intMax = 0
                intMin = 99999999
            End If

            For intI = 0 To ConvStrVetor(objRepeteSessao.objProg3.ListaValoresPrograma).Count - 1
                ' Each item is converted into intValor and written as an option. Only when no
                ' MaxValue label was found is it also folded into the extremes: intMax takes any
                ' value not below it, and intMin takes any value below it. So 3, 7, 5 yields max 7
                ' and min 3.
                intValor = ConvStrVetor(objRepeteSessao.objProg3.ListaValoresPrograma).Item(intI)
                strHtml &= "<option value=""" & intValor.ToString & """>" & intValor.ToString & "</option> "

                If strMaxElem = "" Then
                    If intMax > intValor Then
                    Else
                        intMax = intValor
                    End If
                    If intMin > intValor Then
                        intMin = intValor
                    End If
                End If
            Next

            strHtml &= "</select></label></form></td></tr>"
            ' Derived extremes replace both strings. When MaxValue was given, strMinElem keeps the
            ' MinValue label's value, or stays "" if that label was absent.
            If strMaxElem = "" Then
                strMaxElem = intMax.ToString
                strMinElem = intMin.ToString
            End If

            strHtml &= "<tr>" &
                      "<td>Valor M&eacute;dio </td>" &
                      "<td class=""dados"">" & strAvg & " </td></tr>"

            strHtml &= "<tr>" &
                "<td>Valor M&aacute;ximo: </td>" &
                "<td class=""dados"">" & strMaxElem & "</td></tr>"

            strHtml &= "<tr>" &
                "<td>Valor M&iacute;nimo: </td>" &
                "<td class=""dados"">" & strMinElem & "</td></tr>"

            strHtml &= "<tr>" &
                "<td>N&uacute;mero Elementos: </td>" &
                "<td class=""dados"">" & strNElem & "</td></tr>" &
                "</table>" 'fechar<table>
            'final fator do Programa

        Else

            ' Reached only when TipoPrograma is neither 7 nor 8 and Programa is not 4, 6 or 10.
            ' Programa 8 adds ListaValoresPrograma followed by "s" after the parenthesised values,
            ' in both the table and lblProg2.
            If objRepeteSessao.objProg3.Programa = 8 Then 'programa quadro prob adjusting 2

                '----------------------------------
                'programa 8 (quadro probabilistico) 
                '-----------------------------------

                strHtml &= "<tr>" &
                      "<td><strong>Programa:</strong></td>" &
                      "<td class=""dados"">" & objRepeteSessao.objProg3.ProgramaNome & "</td>" &
                      "    <td>&nbsp;</td></tr>" &
                      "<tr><td class=""dados"">" &
                      objRepeteSessao.objProg3.ProgramaAbreviatura & "(" & objRepeteSessao.objProg3.ValoresPrograma & ") " &
                      objRepeteSessao.objProg3.ListaValoresPrograma & "s " &
                      "</td><td>&nbsp;</td>" &
                      "   <td>&nbsp;</td></tr>" &
                      "</table>" 'fechar<table>

                lblProg2.Text = objRepeteSessao.objProg3.ProgramaAbreviatura & "(" & objRepeteSessao.objProg3.ValoresPrograma & ") " & objRepeteSessao.objProg3.ListaValoresPrograma & "s"

            Else
                'programa 3 - qualquer outro programa
                '------------------------------------

                strHtml &= "<tr>" &
                       "<td><strong>Programa:</strong></td>" &
                       "<td class=""dados"">" & objRepeteSessao.objProg3.ProgramaNome & "</td>" &
                       "    <td>&nbsp;</td></tr>" &
                       "<tr><td class=""dados"">" &
                       objRepeteSessao.objProg3.ProgramaAbreviatura & "(" & objRepeteSessao.objProg3.ValoresPrograma & ") " &
                       "</td><td>&nbsp;</td>" &
                       "   <td>&nbsp;</td></tr>" &
                       "</table>" 'fechar<table>

                ' Every other program shows just the abbreviation with ValoresPrograma in
                ' parentheses, matching the header row written above.
                lblProg2.Text = objRepeteSessao.objProg3.ProgramaAbreviatura & "(" & objRepeteSessao.objProg3.ValoresPrograma & ")"

            End If

        End If

        'layout da tela da sessão

        strHtml &= "<table width=""500"" border=""0"" cellspacing=""0"" cellpadding=""0"">"

        ' Second table, written for every program type. Colours go into bgcolor attributes, so
        ' each cell previews the configured colour instead of naming it.
        strHtml &=
            "<tr>" &
            "<td colspan=""2""><strong>Layout da Tela da Sess&atilde;o Experimental </strong></td>" &
            "<td>&nbsp;</td></tr>"

        strHtml &= "<tr>"

        strHtml &= "<td>Cor Fundo:</td>"

        strHtml &= "<td bgcolor=""" & objRepeteSessao.objProg3.CorFundoSessao & """>Cor fundo Sess&atilde;o </td>"
        strHtml &= "<td>&nbsp;</td>"
        strHtml &= "</tr>"


        strHtml &= "<tr>"
        strHtml &= "<td>Teste Cor <em>operandum</em>:</td>"

        strHtml &= "<td bgcolor=""" & objRepeteSessao.objProg3.CorOperandum & """>Cor <em>operandum</em> </td>"
        strHtml &= "<td>&nbsp;</td>"
        strHtml &= "</tr>"

        ' True is shown as Mostrar and False as Não Mostrar; the panel colour rows below are
        ' written either way.
        If objRepeteSessao.objProg3.PainelPontos = True Then
            strHtml &= "<tr>" &
                  "<td><strong>Painel Pontos: </strong></td> " &
                  "<td class=""dados"">Mostrar</td>" &
                  "<td>&nbsp;</td></tr>"
        Else
            strHtml &= "<tr>" &
                  "<td><strong>Painel Pontos: </strong></td> " &
                  "<td class=""dados"">N&atilde;o Mostrar</td>" &
                  "<td>&nbsp;</td></tr>"
        End If

        ' Background and font colours of the points panel are each previewed in a cell painted
        ' with that colour.
        strHtml &= "<tr> " &
                      "<td> --&gt; Cor Fundo </td>" &
                      "<td bgcolor=""" & objRepeteSessao.objProg3.CorPainelPontos & """>cor painel pontos </td>"
        strHtml &= "<td>&nbsp;</td></tr>" &
                  "<tr>" &
                  "<td>--&gt; Cor Fonte </td>" &
                  "<td bgcolor=""" & objRepeteSessao.objProg3.CorFontePainelPontos & """>cor da fonte </td>" &
                  "<td>&nbsp;</td></tr>"

        ' True marks monetary points; False is shown as plain PONTOS.
        If objRepeteSessao.objProg3.TipoPontos = True Then
            strHtml &= "<tr>" &
                "<td>Tipo Pontos: </td>" &
                "<td class=""dados"">Monet&aacute;rio</td>" &
                "<td>&nbsp;</td></tr>"
        Else
            strHtml &= "<tr>" &
               "<td>Tipo Pontos: </td>" &
               "<td class=""dados"">PONTOS</td>" &
               "<td>&nbsp;</td></tr>"
        End If

        strHtml &= "<tr>" &
            "<td>Incremento Pontos: </td>" &
            "<td class=""dados"">" & objRepeteSessao.objProg3.IncCadaReforco.ToString & " </td>" &
            "<td>&nbsp;</td></tr>"

        ' The limited hold row, like the response cost row after it, appears only for values above
        ' zero, so 0 or a negative value leaves the row out.
        If objRepeteSessao.objProg3.LimitedHold > 0 Then
            strHtml &= "<tr>" & "<td><em>Limitedhold</em></td>" &
                "<td class=""dados"">" & objRepeteSessao.objProg3.LimitedHold.ToString & " </td>" &
                "<td>&nbsp;</td></tr>"
        End If

        If objRepeteSessao.objProg3.CustoResposta > 0 Then
            strHtml &= "<tr>" & "<td>Custo da Resposta: </td>" &
                "<td><span class=""dados"">" & objRepeteSessao.objProg3.CustoResposta.ToString & "</span> </td>" &
                "<td>&nbsp;</td></tr>"
        End If

        ' The instruction text sits in a two-column cell painted with the instruction panel colour
        ' and written in its font colour. It is followed by a blank spacer row and the heading of
        ' the consummation-response section.
        strHtml &= "<tr>" &
            "<td>Instru&ccedil;&atilde;o Durante a Sess&atilde;o: </td>" &
            "<td class=""dados"">" & objRepeteSessao.objProg3.Instrucao.ToString & " </td>" &
            "<td>&nbsp;</td></tr>" &
            "<tr>" &
                "<td colspan=""2"" bgcolor=""" & objRepeteSessao.objProg3.CorPainelInstrucao & """>" &
                "<font color=""" & objRepeteSessao.objProg3.CorFontePainelInstrucao & """>" &
                    objRepeteSessao.objProg3.TextoInstrucao &
                "</font></td>" &
                "<td>&nbsp;</td></tr>" &
                "<tr><td>&nbsp;</td><td>&nbsp;</td><td>&nbsp;</td></tr>" &
                "<tr>" &
                "<td><strong>Resposta de Consuma&ccedil;&atilde;o (RC) </strong></td>" &
                "<td>&nbsp;</td><td>&nbsp;</td></tr>"

        ' Each RC flag maps True/False to one of two words: enabled/disabled here, then
        ' continue/pause the timer, then keep/remove the operandum.
        If objRepeteSessao.objProg3.RespConsumacao = True Then
            strHtml &= "<tr>" &
                "<td>R.C. </td>" &
                "<td class=""dados"">Habilitada</td>" &
                "<td>&nbsp;</td></tr>"
        Else
            strHtml &= "<tr>" &
                "<td>R.C. </td>" &
                "<td class=""dados"">Desabilitada</td>" &
                "<td>&nbsp;</td></tr>"
        End If

        If objRepeteSessao.objProg3.ContinuaCronometro = True Then
            strHtml &= "<tr>" &
                "<td>Continuar Cronometro </td>" &
                "<td class=""dados"">Continua</td>" &
                "<td>&nbsp;</td></tr>"
        Else
            strHtml &= "<tr>" &
                "<td>Continuar Cronometro </td>" &
                "<td class=""dados"">Pausa Cronometro</td>" &
                "<td>&nbsp;</td></tr>"
        End If

        If objRepeteSessao.objProg3.ManterOperandumRC = True Then
            strHtml &= "<tr>" &
                "<td><em>Operandum</em></td>" &
                "<td class=""dados"">Permanecer</td>" &
                "<td>&nbsp;</td></tr>"
        Else
            strHtml &= "<tr>" &
                "<td><em>Operandum</em></td>" &
                "<td class=""dados"">Retirar</td>" &
                "<td>&nbsp;</td></tr>"
        End If

        ' TempoLimiteRC is written as its ToString text, with no unit added.
        strHtml &= "<tr><td>Tempo Limite RC </td>" &
                    "<td class=""dados"">" & objRepeteSessao.objProg3.TempoLimiteRC.ToString & "</td><td>&nbsp;</td></tr>"



        ' An empty DirImagemRC shows a "no directory selected" message instead of a path.
        If objRepeteSessao.objProg3.DirImagemRC <> "" Then
            strHtml &= "<tr>" &
                "<td>Imagens RC: </td>" &
                "<td class=""dados"">" & objRepeteSessao.objProg3.DirImagemRC & "</td>" &
                "<td>&nbsp;</td></tr>"


        Else
            strHtml &= "<tr>" &
                "<td>Imagens RC: </td>" &
                "<td class=""dados"">Nenhum diret&oacute;rio selecionado</td>" &
                "<td>&nbsp;</td></tr>"
        End If

        ' Closes the layout table, so strHtml now ends with the two complete tables written by
        ' this method.
        strHtml &= "</table>"

    End Sub
End Class
