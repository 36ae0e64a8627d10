' Builds an HTML summary of one stored repeated session and shows it in the webResumo browser
' control. MontaResumo loads the session by id into objRepeteSessao and clears the form-level
' strings used while building. It then writes the session details and the program type, appends
' one or two program sections chosen by TipoPrograma, and finally hands the accumulated strHtml to
' webResumo. htmlProg1 describes the first program (objProg1): training parameters, keyed values
' with a dropdown and a derived maximum and minimum, or a plain abbreviation, followed by the
' screen-layout and consummation-response settings; it also sets lblProg. Both methods append to
' the shared strHtml, so the order of the calls is the order of the sections on the page, and
' htmlProg1 depends on MontaResumo having already loaded the session.
Imports CBancoDadosAnalise.Dll_Exp.CExperimentador
Imports CBancoDadosAnalise.Dll_Part.CParticipante
Imports CBancoDadosAnalise.Dll_Exp
Imports CBancoDadosAnalise.Dll_Part
Imports CBancoDadosAnalise.Dll_Programa.CPrograma
Imports CBancoDadosAnalise.Dll_Programa
Imports CBancoDadosAnalise.Dll_RepeatSessao
Imports CBancoDadosAnalise.Dll_RepeatSessao.CRepeatSessao
Imports CBancoDadosAnalise.Dll_Sessao
Imports CBancoDadosAnalise.Dll_Sessao.CSessao
Imports CBancoDadosAnalise.Dll_RSSessao
Imports CBancoDadosAnalise.Dll_RSSessao.CRSSessao
Imports CBancoDadosAnalise.Dll_Bloco
Imports CBancoDadosAnalise.Dll_Bloco.CBloco
Imports CBancoDadosAnalise.Dll_BlocoDescriminativo
Imports CBancoDadosAnalise.Dll_BlocoDescriminativo.CBlocoDescriminativo
Imports CBancoDadosAnalise.Dll_TAnalise
Imports CBancoDadosAnalise.Dll_TAnalise.CTAnalise
Imports CBancoDadosAnalise.Dll_TAnaliseCond
Imports CBancoDadosAnalise.Dll_TAnaliseCond.CTAnaliseCond
Imports CBancoDadosAnalise.Dll_Sujeito.CSujeito
Imports CBancoDadosAnalise.Dll_Sujeito
Imports CBancoDadosAnalise.Dll_ParadigmaScript.CParadigmaScript
Imports CBancoDadosAnalise.Dll_ParadigmaScript
Imports CBancoDadosAnalise.Dll_Instituicao.CInstituicao
Imports CBancoDadosAnalise.Dll_Instituicao

Partial Public Class frmAnalise
    Inherits System.Windows.Forms.Form


#Region " MONTA HTML RESUMO SESSAO DE REPETIC"

    ''' <summary>
    ''' Rebuilds the whole page on every call for the given repeated-session id, so nothing from a
    ''' previously shown session is kept; the browser control is only updated once the last section
    ''' has been appended.
    ''' </summary>
    Private Sub MontaResumo(ByVal intIDSessaoRepete As Integer)

        ' The derived strings must be cleared first: htmlProg1 decides whether to compute max and
        ' min by testing strMaxElem for "", and it never resets strDist, so values left over from
        ' an earlier summary would otherwise show.
        strNElem = ""
        strAvg = ""
        strDist = ""
        strMaxElem = ""
        strMinElem = ""
        strResumoProgComp1 = ""
        strResumoProgComp2 = ""
        strHtml = Nothing

        ' Must come before any HTML is built; every value read afterwards, including objProg1
        ' inside htmlProg1, comes from the object this call fills.
        objRepeteSessao.BuscaRepeteSessao(intIDSessaoRepete)

        ' The CSS classes defined here (dados for values, TituloGeral for the heading) are the
        ' ones the cells below and in htmlProg1 refer to.
        strHtml = "<head> <style type=""text/css"">"
        strHtml &= "<!--.dados {color: #000099} .style4 {color: #FFFF33} .TituloGeral {font-size: 16px; font-weight: bold; }"
        strHtml &= ".InstrucaoDuranteSessao {color: #00CC66} --> </style> </head>"


        'MONTA LINHAS DO HTML TITULO DO BLOCO E DOS DADOS
        strHtml &= "<table width=""500"" border=""0"" cellspacing=""0"" cellpadding=""0"">"
        ' Rows use three cells throughout, with &nbsp; fillers, so every table keeps the same
        ' column layout inside the fixed 500-pixel width.
        strHtml &= "<tr> <td><span class=""TituloGeral"">Dados da Sess&atilde;o</span></td><td>&nbsp;</td><td>&nbsp;</td></tr>"
        strHtml &= "<tr><td>&nbsp;</td><td>&nbsp;</td><td>&nbsp;</td></tr><tr>"

        strHtml &= "<td>T&iacute;tulo da Sess&atilde;o: </td> <td class=""dados"">" & objRepeteSessao.Titulo & "</td>"
        ' ToShortDateString formats with the current culture, so the date layout follows the
        ' machine's regional settings.
        strHtml &= "<td>&nbsp;</td></tr><tr><td>Data Cadastro: </td><td><span class=""dados"">" & objRepeteSessao.DataCadastroSessao.ToShortDateString & "</span></td>"
        strHtml &= "<td>&nbsp;</td></tr><tr><td>Experimentador:</td><td><span class=""dados"">" & objRepeteSessao.NomeExperimentador & "</span></td>"
        strHtml &= "<td>&nbsp;</td></tr><tr><td>Participante:</td><td><span class=""dados"">" & objRepeteSessao.NomeParticipante & "</span></td>"
        strHtml &= "<td>&nbsp;</td></tr><tr><td>&nbsp;</td><td>&nbsp;</td><td>&nbsp;</td></tr><tr><td>Dura&ccedil;&atilde;o:</td>"
        strHtml &= "<td>&nbsp;</td><td>&nbsp;</td></tr><tr><td>Tempo:</td><td class=""dados"">" & objRepeteSessao.DuracaoTempo.ToString & "&nbsp;min. </td><td>&nbsp;</td></tr><tr><td>Refor&ccedil;o:</td>"
        strHtml &= "<td class=""dados"">" & objRepeteSessao.DuracaoReforco.ToString & " </td><td>&nbsp;</td></tr><tr>"
        strHtml &= "<td>&nbsp;</td><td>&nbsp;</td><td>&nbsp;</td></tr><tr><td>Instru&ccedil;&atilde;o Inicial: </td>"
        strHtml &= "<td class=""dados"">&nbsp;</td><td>&nbsp;</td></tr><tr>"
        ' A value of -1 or lower means no initial instruction. Any other value shows the stored
        ' text in a two-column cell, using the stored background and font colours as attribute
        ' values.
        If objRepeteSessao.InstrucaoInicial > -1 Then
            strHtml &= "<td colspan=""2"" bgcolor=""" & objRepeteSessao.CorFundoInstrucaoInicial & """><font color=""" & objRepeteSessao.CorFonteInstrucaoInicial & """>" & objRepeteSessao.TextoInstrucaoInicial & "</font></td>"
        Else
            strHtml &= "<td colspan=""2""> Sem Instrução Inicial</td>"
        End If
        strHtml &= "<td>&nbsp;</td></tr><tr><td>&nbsp;</td><td>&nbsp;</td><td>&nbsp;</td></tr><tr>"

        'TIPO DO PROGRAMA 
        strHtml &= "<td>Tipo do Programa: </td>"
        ' Codes outside 1 to 8 match no case, so the type cell is simply left out and that row has
        ' one cell fewer.
        Select Case objRepeteSessao.TipoPrograma
            Case 1, 2
                strHtml &= "<td class=""dados"">Programa Simples</td>"
            Case 3, 4, 5, 6
                strHtml &= "<td class=""dados"">Programa Complexo</td>"
            Case 7 ' treino simples
                strHtml &= "<td class=""dados"">Programa Simples (TREINO)</td>"
            Case 8 ' treino complexo 
                strHtml &= "<td class=""dados"">Programa Complexo (TREINO)</td>"
        End Select

        ' This heading row closes the session table; each program section that follows opens its
        ' own table.
        strHtml &= "<td>&nbsp;</td></tr><tr><td>Programa</td><td>&nbsp;</td><td>&nbsp;</td></tr></table>"

        ' A second dispatch on the same code picks which section builders run. For example,
        ' TipoPrograma 8 is labelled "Programa Complexo (TREINO)" above, then shares case 3's
        ' path, and inside htmlProg1 the 7-or-8 test sends it to the training branch. Types 3 to 6
        ' and 8 produce two components and end with htmSequenciaComplexo.
        Select Case objRepeteSessao.TipoPrograma

            Case 1 'PROGRAMA SIMPLES
                Call htmlProg1()

            Case 2 'sub. reforço SIMPLES
                Call htmlTand1()

            ' Each component heading is its own closed table, appended before the builder call so
            ' that it appears directly above that component's section.
            Case 3, 8 'TAND - PAVLOVIANO ... TREINO COMPLEXO
                strHtml &= "<table width=""500"" border=""0"" cellspacing=""0"" cellpadding=""0"">"
                strHtml &= "<tr><td><strong>COMPONENTE 1</strong></td>&nbsp;<td></td><td>&nbsp;</td></tr></table>"
                htmlProg1()

                strHtml &= "<table width=""500"" border=""0"" cellspacing=""0"" cellpadding=""0"">"
                strHtml &= "<tr><td><strong>COMPONENTE 2</strong></td>&nbsp;<td></td><td>&nbsp;</td></tr></table>"
                htmlProg3()
                htmSequenciaComplexo()

            ' Same layout as cases 3 and 8, except that component 1 comes from htmlTand1 instead
            ' of htmlProg1.
            Case 4 'TAND - PAVLOVIANO - SUBST REFORÇO
                strHtml &= "<table width=""500"" border=""0"" cellspacing=""0"" cellpadding=""0"">"
                strHtml &= "<tr><td><strong>COMPONENTE 1</strong></td>&nbsp;<td></td><td>&nbsp;</td></tr></table>"
                htmlTand1()


                strHtml &= "<table width=""500"" border=""0"" cellspacing=""0"" cellpadding=""0"">"
                strHtml &= "<tr><td><strong>COMPONENTE 2</strong></td>&nbsp;<td></td><td>&nbsp;</td></tr></table>"
                htmlProg3()

                htmSequenciaComplexo()


            ' Cases 5 and 6 both use htmlTand2 for component 2 and differ only in component 1.
            Case 5 'TAND - P-P
                strHtml &= "<table width=""500"" border=""0"" cellspacing=""0"" cellpadding=""0"">"
                strHtml &= "<tr><td><strong>COMPONENTE 1</strong></td>&nbsp;<td></td><td>&nbsp;</td></tr></table>"
                htmlProg1()

                strHtml &= "<table width=""500"" border=""0"" cellspacing=""0"" cellpadding=""0"">"
                strHtml &= "<tr><td><strong>COMPONENTE 2</strong></td>&nbsp;<td></td><td>&nbsp;</td></tr></table>"
                htmlTand2()
                htmSequenciaComplexo()

            Case 6 'TAND - R-R
                strHtml &= "<table width=""500"" border=""0"" cellspacing=""0"" cellpadding=""0"">"
                strHtml &= "<tr><td><strong>COMPONENTE 1</strong></td>&nbsp;<td></td><td>&nbsp;</td></tr></table>"
                htmlTand1()

                strHtml &= "<table width=""500"" border=""0"" cellspacing=""0"" cellpadding=""0"">"
                strHtml &= "<tr><td><strong>COMPONENTE 2</strong></td>&nbsp;<td></td><td>&nbsp;</td></tr></table>"
                htmlTand2()

                htmSequenciaComplexo()

            ' Renders like code 1, but htmlProg1 checks TipoPrograma and takes its training branch
            ' for 7.
            Case 7 'PROGRAMA SIMPLES (TREINO)
                Call htmlProg1()
        End Select
        strHtml &= "</table></body>"
        ' Assigning DocumentText makes the control load the finished string as a new document;
        ' Refresh then redraws the control.
        webResumo.DocumentText = strHtml
        webResumo.Refresh()

    End Sub

    ''' <summary>
    ''' The first part depends on the program, and every branch closes the table opened at the
    ''' start. The layout and consummation-response part that follows is the same for all programs.
    ''' lblProg.Text is set in each branch so the label matches the abbreviation shown on the page.
    ''' </summary>
    Private Sub htmlProg1()

        strHtml &= "<table width=""500"" border=""0"" cellspacing=""0"" cellpadding=""0"">"
        ' Training programs keep their parameters by position in ListaValoresPrograma, not as
        ' key/value pairs. They are stored in strAvg, strNElem and strMaxElem even though here
        ' they mean initial value, ratio increment and reinforcements needed per increment.
        If objRepeteSessao.TipoPrograma = 7 Or objRepeteSessao.TipoPrograma = 8 Then ' programa treino
            'pode ser uns treinos que achamos de cadastrar já que o objeto do programa já foi salvo
            strMaxElem = ""
            strMinElem = ""
            ' Positions 0, 1 and 2 of the converted list are read directly, so the list must hold
            ' at least three entries. For example, a list 5, 2, 3 shows initial value 5, increment
            ' 2 and criterion 3.
            strAvg = ConvStrVetor(objRepeteSessao.objProg1.ListaValoresPrograma)(0).ToString
            strNElem = ConvStrVetor(objRepeteSessao.objProg1.ListaValoresPrograma)(1).ToString
            strMaxElem = ConvStrVetor(objRepeteSessao.objProg1.ListaValoresPrograma)(2).ToString
            strHtml &= "<tr><td><strong>Programa:</strong></td><td class=""dados"">" & objRepeteSessao.objProg1.ProgramaNome & "</td>" & _
            "    <td>&nbsp;</td></tr><tr><td class=""dados"">" & objRepeteSessao.objProg1.ProgramaAbreviatura & "(" & objRepeteSessao.objProg1.ValoresPrograma & ") </td><td>&nbsp;</td>" & _
            "   <td>&nbsp;</td></tr>"
            ' The label shows the abbreviation followed by the raw ValoresPrograma text in
            ' parentheses, matching the second row written just above.
            lblProg.Text = objRepeteSessao.objProg1.ProgramaAbreviatura & "(" & objRepeteSessao.objProg1.ValoresPrograma & ")"
            strHtml &= "<tr><td>Crit&eacute;rios para Treino:</td><td class=""dados"">&nbsp;</td>"
            ' The third column spans the next rows with only spaces, mirroring the non-training
            ' layout, where that column holds the values list.
            strHtml &= "<td rowspan=""5"">"
            strHtml &= "&nbsp;"
            strHtml &= "&nbsp;" & "</td></tr>"
            strHtml &= "<tr><td>Valor Inicial:</td><td class=""dados"">" & strAvg & " </td></tr>"
            strHtml &= "<tr><td>Incremento da Raz&atilde;o:</td><td class=""dados"">" & strNElem & "</td></tr>"
            strHtml &= "<tr><td>Crit&eacute;rio (Refor&ccedil;os) para Incremento:</td><td class=""dados"">" & strMaxElem & "</td></tr>"
            strHtml &= "<tr><td>&nbsp; </td><td class=""dados"">&nbsp;</td></tr></table>"

        Else
            'Inicializa as variáveis necessárias para HTML com os valores programa
            'que foi criado no frmSessao como dll
            If objRepeteSessao.objProg1.Programa = 4 Or objRepeteSessao.objProg1.Programa = 6 Or objRepeteSessao.objProg1.Programa = 10 Then
                'É RC ou SRC
                strMaxElem = ""
                strMinElem = ""

                ' The converted ValoresPrograma is read as alternating keys and values, and each
                ' recognised key takes the element after it. For example,
                ' AvgValue,10,NumElem,12,Distribuicao,2 gives strAvg "10", strNElem "12" and
                ' strDist "2". Every key needs a following value, since a key in the last position
                ' would index one past the end; other elements fall through.
                For intI = 0 To ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma).Count - 1
                    If ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma)(intI).ToString = "AvgValue" Then
                        strAvg = ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma)(intI + 1).ToString
                    ElseIf ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma)(intI).ToString = "NumElem" Then
                        strNElem = ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma)(intI + 1).ToString
                    ElseIf ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma)(intI).ToString = "MaxValue" Then
                        strMaxElem = ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma)(intI + 1).ToString
                    ElseIf ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma)(intI).ToString = "MinValue" Then
                        strMinElem = ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma)(intI + 1).ToString
                    ElseIf ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma)(intI).ToString = "Distribuicao" Then
                        strDist = ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma)(intI + 1).ToString
                    End If
                Next
                strHtml &= "<tr><td><strong>Programa:</strong></td><td class=""dados"">" & objRepeteSessao.objProg1.ProgramaNome & "</td>" & _
                "    <td>&nbsp;</td></tr><tr><td class=""dados"">" & objRepeteSessao.objProg1.ProgramaAbreviatura & "(" & strAvg & ") </td><td>&nbsp;</td>" & _
                "   <td>&nbsp;</td></tr>"
                ' The label uses strAvg from the keyed lookup, before the next lines overwrite it.
                lblProg.Text = objRepeteSessao.objProg1.ProgramaAbreviatura & "(" & strAvg & ") "

                ' Positions 1 and 3 are read directly and replace the keyed results. With the
                ' example above they give the same 10 and 12, because AvgValue and NumElem fill
                ' the first two pairs.
                strAvg = ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma)(1).ToString
                strNElem = ConvStrVetor(objRepeteSessao.objProg1.ValoresPrograma)(3).ToString

                ' Codes 1 to 4 become display text. Any other value, including "" when no
                ' Distribuicao pair was found, is printed unchanged.
                If strDist = "1" Then
                    strDist = "Aleatório"
                ElseIf strDist = "2" Then
                    strDist = "Distribuição Fleshler e Hoffman (1962)"
                ElseIf strDist = "3" Then
                    strDist = "Distribuição Catania e Reynolds (1968)"
                ElseIf strDist = "4" Then
                    strDist = "Manual"
                End If

                strHtml &= "<tr><td>Distribui&ccedil;&atilde;o:</td><td class=""dados"">" & strDist & "</td>"

                ' The values dropdown sits in a cell spanning five rows: this distribution row
                ' plus the four statistic rows written after the loop.
                strHtml &= "<td rowspan=""5""><form id=""form2"" name=""form2"" method=""post"" action="""">"
                strHtml &= "<label> Valores: <select name=""select"" size=""4"">"

                ' When no MaxValue pair was found, max and min are taken from the list itself.
                ' They start at 0 and 99999999 so that the first element replaces both. For
                ' example, 5, 20, 8 gives max 20 and min 5, while an empty list leaves 0 and
                ' 99999999 to be printed.
                If strMaxElem = "" Then
                    intMax = 0
                    intMin = 99999999
                End If
                For intI = 0 To ConvStrVetor(objRepeteSessao.objProg1.ListaValoresPrograma).Count - 1
                    ' Each element becomes both the option's value and its visible text, and is
                    ' also the value compared for max and min.
                    intValor = ConvStrVetor(objRepeteSessao.objProg1.ListaValoresPrograma)(intI)
                    strHtml &= "<option value=""" & intValor.ToString & """>" & intValor.ToString _
                        & "</option> "
                    'SE NÃO É ALEATÓRIO CALCULA MAXIMO E MINIMO
                    If strMaxElem = "" Then
                        If intMax <= intValor Then
                            intMax = intValor
                        End If
                        If intMin > intValor Then
                            intMin = intValor
                        End If
                    End If
                Next
                strHtml &= "</select></label></form></td></tr>"

                ' Same test as before the loop, and it still holds because strMaxElem is not
                ' changed in between.
                If strMaxElem = "" Then
                    strMaxElem = intMax.ToString
                    strMinElem = intMin.ToString
                End If

                strHtml &= "<tr><td>Valor M&eacute;dio </td><td class=""dados"">" & strAvg & " </td></tr>"
                strHtml &= "<tr><td>Valor M&aacute;ximo: </td><td class=""dados"">" & strMaxElem & "</td></tr>"
                strHtml &= "<tr><td>Valor M&iacute;nimo: </td><td class=""dados"">" & strMinElem & "</td></tr>"
                strHtml &= "<tr><td>N&uacute;mero Elementos: </td><td class=""dados"">" & strNElem & "</td></tr></table>"

            Else
                ' For Programa 8, ListaValoresPrograma and an "s" suffix follow the parenthesised
                ' values, both on the page and in lblProg. For example, values 5 with list 30
                ' render as abbreviation(5) 30s.
                If objRepeteSessao.objProg1.Programa = 8 Then
                    strHtml &= "<tr><td><strong>Programa:</strong></td><td class=""dados"">" & objRepeteSessao.objProg1.ProgramaNome & "</td>" & _
                    "    <td>&nbsp;</td></tr><tr><td class=""dados"">" & objRepeteSessao.objProg1.ProgramaAbreviatura & "(" & _
                    objRepeteSessao.objProg1.ValoresPrograma & ") " & objRepeteSessao.objProg1.ListaValoresPrograma & _
                    "s </td><td>&nbsp;</td>" & _
                    "   <td>&nbsp;</td></tr></table>"
                    lblProg.Text = objRepeteSessao.objProg1.ProgramaAbreviatura & "(" & objRepeteSessao.objProg1.ValoresPrograma & _
                    ") " & objRepeteSessao.objProg1.ListaValoresPrograma & "s"
                Else

                    ' All remaining program codes show only the abbreviation with the raw
                    ' ValoresPrograma text and close the table straight away.
                    strHtml &= "<tr><td><strong>Programa:</strong></td><td class=""dados"">" & objRepeteSessao.objProg1.ProgramaNome & "</td>" & _
                    "    <td>&nbsp;</td></tr><tr><td class=""dados"">" & objRepeteSessao.objProg1.ProgramaAbreviatura & "(" & _
                    objRepeteSessao.objProg1.ValoresPrograma & ") </td><td>&nbsp;</td>" & _
                    "   <td>&nbsp;</td></tr></table>"
                    lblProg.Text = objRepeteSessao.objProg1.ProgramaAbreviatura & "(" & objRepeteSessao.objProg1.ValoresPrograma & ")"
                End If
            End If
        End If

        'Layout da Tela
        strHtml &= "<table width=""500"" border=""0"" cellspacing=""0"" cellpadding=""0"">"
        ' The layout table starts whichever branch ran above. The stored colours go into bgcolor
        ' attributes, so each cell previews the colour itself rather than its code.
        strHtml &= "<tr><td colspan=""2""><strong>Layout da Tela da Sess&atilde;o Experimental </strong></td><td>&nbsp;</td></tr>"
        strHtml &= "<tr>"
        strHtml &= "<td>Cor Fundo:</td>"
        strHtml &= "<td bgcolor=""" & objRepeteSessao.objProg1.CorFundoSessao & """>Cor fundo Sess&atilde;o </td>"
        strHtml &= "<td>&nbsp;</td>"
        strHtml &= "</tr>"

        strHtml &= "<tr>"
        strHtml &= "<td>Teste Cor <em>operandum</em>:</td>"
        strHtml &= "<td bgcolor=""" & objRepeteSessao.objProg1.CorOperandum & """>Cor <em>operandum</em> </td>"
        strHtml &= "<td>&nbsp;</td>"
        strHtml &= "</tr>"

        ' PainelPontos only changes the wording; the two panel colour rows below are written
        ' whether or not the panel is shown.
        If objRepeteSessao.objProg1.PainelPontos = True Then
            strHtml &= "<tr><td><strong>Painel Pontos: </strong></td> <td class=""dados"">Mostrar</td><td>&nbsp;</td></tr>"
        Else
            strHtml &= "<tr><td><strong>Painel Pontos: </strong></td> <td class=""dados"">N&atilde;o Mostrar</td><td>&nbsp;</td></tr>"
        End If
        strHtml &= "<tr> <td> --&gt; Cor Fundo </td><td bgcolor=""" & objRepeteSessao.objProg1.CorPainelPontos & """>cor painel pontos </td>"
        strHtml &= "<td>&nbsp;</td></tr><tr><td>--&gt; Cor Fonte </td><td bgcolor=""" & objRepeteSessao.objProg1.CorFontePainelPontos & """>cor da fonte </td><td>&nbsp;</td></tr>"

        ' True is labelled as monetary points, and False as plain points.
        If objRepeteSessao.objProg1.TipoPontos = True Then
            strHtml &= "<tr><td>Tipo Pontos: </td><td class=""dados"">Monet&aacute;rio</td><td>&nbsp;</td></tr>"
        Else
            strHtml &= "<tr><td>Tipo Pontos: </td><td class=""dados"">PONTOS</td><td>&nbsp;</td></tr>"
        End If
        strHtml &= "<tr><td>Incremento Pontos: </td><td class=""dados"">" & objRepeteSessao.objProg1.IncCadaReforco.ToString & " </td><td>&nbsp;</td></tr>"
        ' The limited-hold and response-cost rows are written only for values above zero; zero or
        ' negative values leave the row out entirely.
        If objRepeteSessao.objProg1.LimitedHold > 0 Then strHtml &= "<tr><td><em>Limitedhold</em></td><td class=""dados"">" & objRepeteSessao.objProg1.LimitedHold.ToString & " </td><td>&nbsp;</td></tr>"
        If objRepeteSessao.objProg1.CustoResposta > 0 Then strHtml &= "<tr><td>Custo da Resposta: </td><td><span class=""dados"">" & objRepeteSessao.objProg1.CustoResposta.ToString & "</span> </td><td>&nbsp;</td></tr>"
        ' Instrucao is printed through ToString, followed by the instruction text in a cell that
        ' uses the stored panel and font colours.
        strHtml &= "<tr><td>Instru&ccedil;&atilde;o Durante a Sess&atilde;o: </td><td class=""dados"">" & objRepeteSessao.objProg1.Instrucao.ToString & " </td><td>&nbsp;</td></tr><tr>"
        strHtml &= "<td colspan=""2"" bgcolor=""" & objRepeteSessao.objProg1.CorPainelInstrucao & """><font color=""" & _
            objRepeteSessao.objProg1.CorFontePainelInstrucao & """>" & objRepeteSessao.objProg1.TextoInstrucao & "</font></td><td>&nbsp;</td></tr><tr><td>&nbsp;</td><td>&nbsp;</td><td>&nbsp;</td></tr><tr><td><strong>Resposta de Consuma&ccedil;&atilde;o (RC) </strong></td><td>&nbsp;</td><td>&nbsp;</td></tr>"

        ' Three boolean flags each choose one of two labels: consummation response enabled or
        ' disabled, timer continuing or pausing, and operandum staying or being removed.
        If objRepeteSessao.objProg1.RespConsumacao = True Then
            strHtml &= "<tr><td>R.C. </td><td class=""dados"">Habilitada</td><td>&nbsp;</td></tr>"
        Else
            strHtml &= "<tr><td>R.C. </td><td class=""dados"">Desabilitada</td><td>&nbsp;</td></tr>"
        End If
        If objRepeteSessao.objProg1.ContinuaCronometro = True Then
            strHtml &= "<tr><td>Continuar Cronometro </td><td class=""dados"">Continua</td><td>&nbsp;</td></tr>"
        Else
            strHtml &= "<tr><td>Continuar Cronometro </td><td class=""dados"">Pausa Cronometro</td><td>&nbsp;</td></tr>"
        End If

        If objRepeteSessao.objProg1.ManterOperandumRC = True Then
            strHtml &= "<tr><td><em>Operandum</em></td><td class=""dados"">Permanecer</td><td>&nbsp;</td></tr>"
        Else
            strHtml &= "<tr><td><em>Operandum</em></td><td class=""dados"">Retirar</td><td>&nbsp;</td></tr>"
        End If

        strHtml &= "<tr><td>Tempo Limite RC </td><td class=""dados"">" & objRepeteSessao.objProg1.TempoLimiteRC.ToString & "</td><td>&nbsp;</td></tr>"

        ' An empty DirImagemRC shows a fixed "no directory selected" text instead of an empty
        ' cell.
        If objRepeteSessao.objProg1.DirImagemRC <> "" Then
            strHtml &= "<tr><td>Imagens RC: </td><td class=""dados"">" & objRepeteSessao.objProg1.DirImagemRC & "</td><td>&nbsp;</td></tr>"
        Else
            strHtml &= "<tr><td>Imagens RC: </td><td class=""dados"">Nenhum diret&oacute;rio selecionado</td><td>&nbsp;</td></tr>"
        End If

        ' Closes the layout table; MontaResumo adds the final closing tags after the last section
        ' builder has run.
        strHtml &= "</table>"

    End Sub

#End Region


End Class
