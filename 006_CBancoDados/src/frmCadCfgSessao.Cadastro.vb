' Checks a session-configuration form and, if it passes, saves the configuration through
' objCadCfgSessao in a fixed order. CadastrarSessao first calls VerificaErro, which builds the
' error text and also fills form fields and the session duration properties as it goes. When no
' error text comes back, it picks a program-type code, saves the general configuration, then
' registers each component's programs. Each registration takes the next number from intComponente,
' sets Programa, ValoresPrograma and ListaValoresPrograma, then calls CadCfgGeral and
' CadastroProgramasSessao. Composite programs end by saving switch criteria, time out and the
' component order.
Imports System.Data.SqlClient

Partial Public Class frmCadCfgSessao
    Inherits Form

    ''' -------------------------------------------------------------------------------------
    ''' <summary>
    ''' cadastra o elo inicial do Programa tandem complexo Opção
    ''' </summary>
    ''' -------------------------------------------------------------------------------------
    Private Sub cadastraEloIniTand1()

        ' The current counter value is assigned before the increment. After CadastrarSessao resets
        ' it to 0 with both tandems on, the initial link of component 1 gets 0, program 1 gets 1,
        ' the initial link of component 2 gets 2 and program 2 gets 3.
        objCadCfgSessao.Componente = intComponente
        intComponente += 1
        ' Maps the combo index to a program code: 0→3, 1→4, 2→5, 3→6, 4→9, 5→10, 6→7. Even indices
        ' read the fixed value from the text box. Odd indices leave strValorTand1 as it was and
        ' use the drawn list in strListaValorTand1. An index outside 0–6 cannot get here, because
        ' VerificaErro reports it whenever chkbTandem1 is checked.
        Select Case (cbProgEloIniTandem1.SelectedIndex)
            Case 0 'Opcao
                objCadCfgSessao.Programa = 3
                strValorTand1 = txtValorProgFixoELOIniTand1.Text
            Case 1 'Opcao
                objCadCfgSessao.Programa = 4
            Case 2 'Opcao
                objCadCfgSessao.Programa = 5
                strValorTand1 = txtValorProgFixoELOIniTand1.Text
            Case 3 'Opcao
                objCadCfgSessao.Programa = 6
            Case 4 'Opcao
                objCadCfgSessao.Programa = 9
                strValorTand1 = txtValorProgFixoELOIniTand1.Text
            Case 5 'Opcao
                objCadCfgSessao.Programa = 10
            Case 6 'Opcao
                objCadCfgSessao.Programa = 7
                strValorTand1 = txtValorProgFixoELOIniTand1.Text
        End Select

        ' Both the value and the list are passed on every path. For odd indices the value is
        ' whatever strValorTand1 already held on the form.
        objCadCfgSessao.ValoresPrograma = strValorTand1
        objCadCfgSessao.ListaValoresPrograma = strListaValorTand1
        ' The True argument matches the one CadastraProg1 passes. The component-2 routines pass
        ' False. CadCfgGeral runs after the program properties are set and before the programs are
        ' saved.
        CadCfgGeral(True)
        objCadCfgSessao.CadastroProgramasSessao()
    End Sub

    ''' -------------------------------------------------------------------------------------
    ''' <summary>
    ''' cadastra o elo inicial do Programa tandem complexo Alternativo
    ''' </summary>
    ''' -------------------------------------------------------------------------------------
    Private Sub cadastraEloIniTand2()

        ' Same scheme as cadastraEloIniTand1, with the same index-to-code table, but it reads the
        ' component-2 controls and fields.
        objCadCfgSessao.Componente = intComponente
        intComponente += 1
        Select Case (cbProgEloIniTandem2.SelectedIndex)
            Case 0 'Opcao
                objCadCfgSessao.Programa = 3
                strValorTand2 = txtValorProgFixoELOIniTand2.Text
            Case 1 'Opcao
                objCadCfgSessao.Programa = 4
            Case 2 'Opcao
                objCadCfgSessao.Programa = 5
                strValorTand2 = txtValorProgFixoELOIniTand2.Text
            Case 3 'Opcao
                objCadCfgSessao.Programa = 6
            Case 4 'Opcao
                objCadCfgSessao.Programa = 9
                strValorTand2 = txtValorProgFixoELOIniTand2.Text
            Case 5 'Opcao
                objCadCfgSessao.Programa = 10
            Case 6 'Opcao
                objCadCfgSessao.Programa = 7
                strValorTand2 = txtValorProgFixoELOIniTand2.Text
        End Select

        objCadCfgSessao.ValoresPrograma = strValorTand2
        objCadCfgSessao.ListaValoresPrograma = strListaValorTand2
        ' False is the flag the component-2 routines pass to CadCfgGeral, while
        ' cadastraEloIniTand1 and CadastraProg1 pass True.
        CadCfgGeral(False)
        objCadCfgSessao.CadastroProgramasSessao()
    End Sub

    ''' -------------------------------------------------------------------------------------
    ''' <summary>
    ''' Cadastro do Programa complexo Opção
    ''' </summary>
    ''' -------------------------------------------------------------------------------------
    Private Sub CadastraProg1()

        ' The main program of component 1 takes the counter after its initial tandem link, when
        ' there is one, so the link always gets the lower number.
        objCadCfgSessao.Componente = intComponente
        intComponente += 1

        ' With training on, the list becomes start, increment and criterion joined by "|". For
        ' example, 10, 2 and 5 give "10|2|5". Later branches may replace or extend this list.
        If chkbTreino.Checked Then
            objCadCfgSessao.ListaValoresPrograma = ""
            objCadCfgSessao.ListaValoresPrograma = Me.txtValorIniTreino1.Text + "|" + Me.txtIncTreino1.Text + "|" + Me.txtCriterioTreino1.Text

        End If

        ' Radio buttons map to codes: CRF 1, extinction 2, FR 3, VR 4, FI 5, VI 6, DRL 7, DRH 8,
        ' FT 9, VT 10. CRF and extinction assign no ValoresPrograma or list here. FR, FI, DRL and
        ' FT take the fixed text. VR, VI and VT take the drawn value and list, replacing any
        ' training list.
        If rbtnCRF1.Checked Then
            objCadCfgSessao.Programa = 1
        ElseIf rbtnExtincao1.Checked Then
            objCadCfgSessao.Programa = 2
        ElseIf rbtnFR1.Checked Then
            objCadCfgSessao.Programa = 3
            objCadCfgSessao.ValoresPrograma = txtValorFixo1.Text
        ElseIf rbtnVR1.Checked Then
            objCadCfgSessao.Programa = 4
            objCadCfgSessao.ValoresPrograma = strValor1
            objCadCfgSessao.ListaValoresPrograma = strListaValor1
        ElseIf rbtnFI1.Checked Then
            objCadCfgSessao.Programa = 5
            objCadCfgSessao.ValoresPrograma = txtValorFixo1.Text
        ElseIf rbtnVI1.Checked Then
            objCadCfgSessao.Programa = 6
            objCadCfgSessao.ValoresPrograma = strValor1
            objCadCfgSessao.ListaValoresPrograma = strListaValor1
        ElseIf rbtnDRL1.Checked Then
            objCadCfgSessao.Programa = 7
            objCadCfgSessao.ValoresPrograma = txtValorFixo1.Text
        ElseIf rbtnDRH1.Checked Then
            ' For DRH the response count goes in ValoresPrograma and the time goes in the list.
            ' With training "10|2|5" and time 30, the list becomes "10|2|5|30". With an empty list
            ' it is just "30".
            objCadCfgSessao.Programa = 8
            objCadCfgSessao.ValoresPrograma = txtDRHNresp1.Text
            If objCadCfgSessao.ListaValoresPrograma = "" Then
                objCadCfgSessao.ListaValoresPrograma = txtDRHTempo1.Text
            Else
                objCadCfgSessao.ListaValoresPrograma += "|" + txtDRHTempo1.Text
            End If

        ElseIf rbtnFT1.Checked Then
            objCadCfgSessao.Programa = 9
            objCadCfgSessao.ValoresPrograma = txtValorFixo1.Text
        ElseIf rbtnVT1.Checked Then
            objCadCfgSessao.Programa = 10
            objCadCfgSessao.ValoresPrograma = strValor1
            objCadCfgSessao.ListaValoresPrograma = strListaValor1

        End If


        ' Saving happens only after Programa and its values are set, so CadastroProgramasSessao
        ' sees the choice made above.
        CadCfgGeral(True)
        objCadCfgSessao.CadastroProgramasSessao()

    End Sub

    ''' -------------------------------------------------------------------------------------
    ''' <summary>
    ''' Cadastro do Programa complexo Alternativo
    ''' </summary>
    ''' -------------------------------------------------------------------------------------
    Private Sub CadastraProg2()

        ' Mirrors CadastraProg1 for component 2 and takes the next counter value.
        objCadCfgSessao.Componente = intComponente
        intComponente += 1

        If chkbTreino.Checked Then
            ' Builds the training list for component 2 from its own start, increment and criterion
            ' boxes.
            objCadCfgSessao.ListaValoresPrograma = Me.txtValorIniTreino2.Text + "|" + Me.txtIncTreino2.Text + "|" + Me.txtCriterioTreino2.Text
        End If

        If rbtnCRF2.Checked Then
            objCadCfgSessao.Programa = 1
        ElseIf rbtnExtincao2.Checked Then
            objCadCfgSessao.Programa = 2
        ElseIf rbtnFR2.Checked Then
            objCadCfgSessao.Programa = 3
            objCadCfgSessao.ValoresPrograma = txtValorFixo2.Text
        ElseIf rbtnVR2.Checked Then
            objCadCfgSessao.Programa = 4
            objCadCfgSessao.ValoresPrograma = strValor2
            objCadCfgSessao.ListaValoresPrograma = strListaValor2
        ElseIf rbtnFI2.Checked Then
            objCadCfgSessao.Programa = 5
            objCadCfgSessao.ValoresPrograma = txtValorFixo2.Text
        ElseIf rbtnVI2.Checked Then
            objCadCfgSessao.Programa = 6
            objCadCfgSessao.ValoresPrograma = strValor2
            objCadCfgSessao.ListaValoresPrograma = strListaValor2
        ElseIf rbtnDRL2.Checked Then
            objCadCfgSessao.Programa = 7
            objCadCfgSessao.ValoresPrograma = txtValorFixo2.Text
        ElseIf rbtnDRH2.Checked Then
            ' Unlike CadastraProg1, the DRH time here replaces the list rather than being appended
            ' to a training list. With training "10|2|5" and time 30, the list becomes "30".
            objCadCfgSessao.Programa = 8
            objCadCfgSessao.ValoresPrograma = txtDRHNresp2.Text
            objCadCfgSessao.ListaValoresPrograma = txtDRHTempo2.Text
        ElseIf rbtnFT2.Checked Then
            objCadCfgSessao.Programa = 9
            objCadCfgSessao.ValoresPrograma = txtValorFixo2.Text
        ElseIf rbtnVT2.Checked Then
            objCadCfgSessao.Programa = 10
            objCadCfgSessao.ValoresPrograma = strValor2
            objCadCfgSessao.ListaValoresPrograma = strListaValor2

        End If


        ' False marks this as component 2 for CadCfgGeral, as in cadastraEloIniTand2.
        CadCfgGeral(False)
        objCadCfgSessao.CadastroProgramasSessao()

    End Sub

    ''' -------------------------------------------------------------------------------------
    ''' <summary>
    ''' Verifica as entradas com erros e mostra uma mensagem
    ''' </summary>
    ''' <returns>String com as mensagens dos erros</returns>
    ''' -------------------------------------------------------------------------------------
    Private Function VerificaErro() As String

        ' Starts as Nothing. VB string concatenation treats Nothing as empty, so the first +=
        ' simply yields that message, and a form with no errors returns Nothing.
        Dim strMensagem As String = Nothing
        ' Stays Nothing until the composite branch sets a component prefix. Messages built with it
        ' in a simple program therefore have no prefix.
        Dim strDescricao As String = Nothing

        ' The duplicate check runs only for a non-empty title. ListBox.FindStringExact ignores
        ' case, so titles differing only in case count as already used.
        If Me.txtTitulo.Text = "" Then
            strMensagem = "Digite um Título para sessão." + vbCrLf
        ElseIf lstTitulos.FindStringExact(txtTitulo.Text) <> -1 Then
            strMensagem = "Título já cadastrado. Escolha outro." + vbCrLf
        End If

        ' At least one of the two duration criteria must be checked, and a checked criterion needs
        ' its text box filled.
        If chkbTempoDur.Checked = False And chkbDurReforco.Checked = False Then
            strMensagem += "Escolha um critério para Duração da Sessão: Tempo ou Reforço." + vbCrLf
        End If

        If chkbTempoDur.Checked = True And txtDurTempo.Text = "" Then
            strMensagem += "Digite o Tempo de duração da Sessão." + vbCrLf
        End If

        If chkbDurReforco.Checked = True And txtDurReforco.Text = "" Then
            strMensagem += "Digite a quantidade de Reforços para a duração da Sessão." + vbCrLf
        End If

        ' In a simple program the radio group acts as the main program, or as the second link when
        ' tandem is on. Tandem also needs a valid combo choice for the first link.
        If rbtnProgSimples.Checked = True Then
            If chkbTandem1.Checked = False Then
                If rbtnCRF1.Checked = False And rbtnExtincao1.Checked = False And rbtnFR1.Checked = False And _
                  rbtnVR1.Checked = False And rbtnFI1.Checked = False And rbtnVI1.Checked = False And rbtnFT1.Checked = False And _
                  rbtnVT1.Checked = False And rbtnDRH1.Checked = False And _
                  rbtnDRL1.Checked = False Then
                    strMensagem += "Escolha um programa de Reforço" + vbCrLf
                End If
            End If

            If chkbTandem1.Checked = True Then
                Select Case (cbProgEloIniTandem1.SelectedIndex)
                    ' Even combo indices are fixed-value programs and need a numeric value. Odd
                    ' ones are variable programs and need a drawn list. No selection (-1) falls to
                    ' Case Else.
                    Case 0, 2, 4, 6 'Valores Fixos
                        If IsNumeric(txtValorProgFixoELOIniTand1.Text) = False Then
                            strMensagem += strDescricao + "O valor do Programa no Elo Inicial do Tandem esta incorreto" + vbCrLf
                        End If
                    Case 1, 3, 5 'Valores Variáveis
                        If strListaValorTand1 = "" Then
                            strMensagem += strDescricao + "Os valores para o programa variável no Elo inicial do Tandem" + vbCrLf
                        End If
                    Case Else
                        strMensagem += "Escolha o primeiro ELO do programa Tandem (comp - 1)" + vbCrLf
                End Select
            End If

            ' With tandem on, the radio group is the second link, so an empty group is reported as
            ' a missing second link rather than a missing program.
            If chkbTandem1.Checked = True And (rbtnCRF1.Checked = False And rbtnExtincao1.Checked = False And rbtnFR1.Checked = False And rbtnVR1.Checked = False And rbtnFI1.Checked = False And _
                 rbtnVI1.Checked = False And rbtnFT1.Checked = False And rbtnVT1.Checked = False And _
                 rbtnDRH1.Checked = False And rbtnDRL1.Checked = False) Then
                strMensagem += "Escolha o segundo ELO do programa Tandem" + vbCrLf
            End If

        ElseIf rbtnProgComp.Checked = True Then

            ' Composite programs apply the same radio-group checks to each component separately,
            ' labelled component 1 or 2.
            If chkbTandem1.Checked = False Then
                If rbtnCRF1.Checked = False And rbtnExtincao1.Checked = False And rbtnFR1.Checked = False And _
                    rbtnVR1.Checked = False And rbtnFI1.Checked = False And rbtnVI1.Checked = False And rbtnFT1.Checked = False And _
                    rbtnVT1.Checked = False And rbtnDRH1.Checked = False And _
                    rbtnDRL1.Checked = False Then
                    strMensagem += "Escolha um programa de Reforço para componente 1" + vbCrLf
                End If
            End If

            If chkbTandem1.Checked = True And (rbtnCRF1.Checked = False And rbtnExtincao1.Checked = False And rbtnFR1.Checked = False And _
                 rbtnVR1.Checked = False And rbtnFI1.Checked = False And rbtnVI1.Checked = False And rbtnFT1.Checked = False And _
                 rbtnVT1.Checked = False And rbtnDRH1.Checked = False And rbtnDRL1.Checked = False) Then
                strMensagem += "Escolha o segundo ELO do programa Tandem (comp-1)" + vbCrLf
            End If

            If chkbTandem2.Checked = False Then
                If rbtnCRF2.Checked = False And rbtnExtincao2.Checked = False And rbtnFR2.Checked = False And _
                    rbtnVR2.Checked = False And rbtnFI2.Checked = False And rbtnVI2.Checked = False And rbtnFT2.Checked = False And _
                    rbtnVT2.Checked = False And rbtnDRH2.Checked = False And _
                    rbtnDRL2.Checked = False Then
                    strMensagem += "Escolha um programa de Reforço para componente 2" + vbCrLf
                End If
            End If

            If chkbTandem2.Checked = True And (rbtnCRF2.Checked = False And rbtnExtincao2.Checked = False And rbtnFR2.Checked = False And rbtnVR2.Checked = False And rbtnFI2.Checked = False And _
                  rbtnVI2.Checked = False And rbtnFT2.Checked = False And rbtnVT2.Checked = False And _
                  rbtnDRH2.Checked = False And rbtnDRL2.Checked = False) Then
                strMensagem += "Escolha o segundo ELO do programa Tandem (comp-2)" + vbCrLf
            End If

            ' The order list must hold at least one entry, because CadastrarSessao builds the
            ' component sequence from it.
            If lstOrdemComponentes.Items.Count = 0 Then
                strMensagem += "Faça a distribuição dos componentes do programa complexo." + vbCrLf
            End If

            ' The time-out value is checked only while its checkbox is on.
            If chkbTO.Checked Then
                If IsNumeric(txtTO.Text) = False Then
                    strMensagem += "O valor do Time Out não é um número válido." + vbCrLf
                End If
            End If
        Else
            ' Reached when neither simple nor composite is chosen.
            strMensagem += "Escolha um Tipo de Programa" + vbCrLf
        End If

        ' CRITÉRIO PARA AS DURAÇÕES E TERMINO DAS SESSÕES.******************************
        If chkbDurReforco.Checked = True Then

            ' Ending by reinforcement count is refused when no reinforcement can happen. That is a
            ' simple program on extinction, or a composite with both components on extinction. A
            ' composite with only one extinction component passes.
            If rbtnProgSimples.Checked = True And rbtnExtincao1.Checked = True Then
                strMensagem += "O Término da sessão não pode ser por reforço." + vbCrLf
            End If

            If rbtnProgComp.Checked = True And rbtnExtincao1.Checked = True And rbtnExtincao2.Checked = True Then
                strMensagem += "O Término da sessão não pode ser por reforço." + vbCrLf
            End If

        End If


        ' From here on, component-1 messages get the "Comp 1 - " prefix in composite programs
        ' only.
        If rbtnProgComp.Checked Then
            strDescricao = "Comp 1 - "
        End If
        ' Programa Variável ou Fixo no ELO Inicial, dentro dos programas Tandem complexo.*
        If chkbTandem1.Checked = True Then
            Select Case (cbProgEloIniTandem1.SelectedIndex)
                Case 0, 2, 4, 6 'Valores Fixos
                    If IsNumeric(txtValorProgFixoELOIniTand1.Text) = False Then
                        strMensagem += strDescricao + "O valor do Programa no Elo Inicial do Tandem esta incorreto" + vbCrLf
                    End If
                Case 1, 3, 5 'Valores Variáveis
                    If strListaValorTand1 = "" Then
                        strMensagem += strDescricao + "Os valores para o o programa variável no Elo inicial do Tandem" + vbCrLf
                    End If
                Case Else
                    strMensagem += "Escolha o primeiro ELO do programa Tandem (comp - 1)" + vbCrLf
            End Select
        End If

        ' FI, FR, FT and DRL read one fixed value, so txtValorFixo1 must be numeric.
        If (rbtnFI1.Checked = True Or _
           rbtnFR1.Checked = True Or _
            rbtnFT1.Checked = True Or _
            rbtnDRL1.Checked = True) And (IsNumeric(txtValorFixo1.Text) = False) Then
            strMensagem += strDescricao + "Verifique o programa escolhido e o Valor atribuido a ele." + vbCrLf
        End If

        ' VI, VR and VT need the list produced by drawing values. An empty strListaValor1 means no
        ' draw was done.
        If (rbtnVI1.Checked = True Or _
            rbtnVR1.Checked = True Or _
            rbtnVT1.Checked = True) And (strListaValor1 = "") Then
            strMensagem += strDescricao + "Verifique o programa escolhido e o Valor atribuido a ele. Faça o sorteio dos valores." + vbCrLf
        End If

        ' DRH needs both the response count and the time to be numeric.
        If (rbtnDRH1.Checked = True) And (IsNumeric(txtDRHNresp1.Text) = False Or IsNumeric(txtDRHTempo1.Text) = False) Then
            strMensagem += strDescricao + "Verifique o programa escolhido e o Valor atribuido a ele." + vbCrLf
        End If

        ' An error arises only when the checkbox is on and the text is not numeric. Otherwise any
        ' numeric text is stored even with the box off. For example, unchecked with "5" gives
        ' intLimitedHold1 = 5, while non-numeric text gives 0.
        If chkbLH1.Checked = True And IsNumeric(txtLH1.Text) = False Then
            strMensagem += strDescricao + "Verifique o Valor do LimitedHold." + vbCrLf
        ElseIf IsNumeric(txtLH1.Text) = True Then
            intLimitedHold1 = CInt(txtLH1.Text)
        Else
            intLimitedHold1 = 0
        End If

        If chkbTempoLimiteRespCons1.Checked = True And IsNumeric(Me.txtTempoLimiteRC1.Text) = False Then
            strMensagem += strDescricao + "Verifique o Valor do Tempo Limite para Resposta de Consumação." + vbCrLf
        End If

        ' The increment is required for every component, with no checkbox controlling it. It is
        ' stored as a Double when valid.
        If IsNumeric(Me.txtIncrementoPontos1.Text) = False Then
            strMensagem += strDescricao + "O valor para incremento do refoço não é válido." + vbCrLf
        Else
            dblIncrementoPontos1 = CDbl(Me.txtIncrementoPontos1.Text)
        End If

        ' The cost is stored only when its box is checked and the value is numeric. An unchecked
        ' box resets it to 0.0.
        If chkbCusto1.Checked = True And IsNumeric(txtCusto1.Text) = False Then
            strMensagem += strDescricao + "O valor do custo da resposta não é válido." + vbCrLf
        ElseIf chkbCusto1.Checked = True Then
            dblCustoresposta1 = CDbl(Me.txtCusto1.Text)
        Else
            dblCustoresposta1 = 0.0
        End If

        ' Applies when the time limit is on without images. OrElse skips CInt for non-numeric
        ' text. A numeric text such as "0.4" converts to 0 and is rejected as not greater than
        ' zero.
        If chkbTempoLimiteRespCons1.Checked = True And chkbImagemRC1.Checked = False Then
            If IsNumeric(txtTempoLimiteRC1.Text) = False OrElse CInt(txtTempoLimiteRC1.Text) <= 0 Then
                strMensagem += strDescricao + "O valor do tempo de apresentação da Resposta de Consumação não é válido." + vbCrLf
            Else
                intTempolimiterc1 = CInt(txtTempoLimiteRC1.Text)
            End If
        End If

        ' With images, the time must be numeric and above zero, and an image folder must already
        ' have filled strListaimagens1. The ElseIf keeps CInt from running on non-numeric text.
        If chkbImagemRC1.Checked = True Then
            If IsNumeric(Me.txtTempoLimiteRC1.Text) = False Then
                strMensagem += strDescricao + "O valor do tempo da apresentação da imagem não é válido." + vbCrLf
            ElseIf CInt(Me.txtTempoLimiteRC1.Text) <= 0 Then
                strMensagem += strDescricao + "O valor do tempo da apresentação da imagem deve ser Maior que ZERO." + vbCrLf
            Else
                intTempolimiterc1 = CInt(Me.txtTempoLimiteRC1.Text)
            End If

            If strListaimagens1 = "" Then
                strMensagem += strDescricao + "Não foi escolhido um diretório que contenha imagens." + vbCrLf
            End If
        End If

        ' Component 2 is checked only for composite programs, repeating the component-1 rules with
        ' the "Comp 2 - " prefix.
        If rbtnProgComp.Checked Then

            strDescricao = "Comp 2 - "

            ' Programa Variável ou Fixo no ELO Inicial, dentro dos programas Tandem complexo.*
            If chkbTandem2.Checked = True Then
                Select Case (cbProgEloIniTandem2.SelectedIndex)
                    Case 0, 2, 4, 6 'Valores Fixos
                        If IsNumeric(txtValorProgFixoELOIniTand2.Text) = False Then
                            strMensagem += strDescricao + "O valor do Programa no Elo Inicial do Tandem esta incorreto" + vbCrLf
                        End If
                    Case 1, 3, 5 'Valores Variáveis
                        If strListaValorTand2 = "" Then
                            strMensagem += strDescricao + "Os valores para o o programa variável no Elo inicial do Tandem" + vbCrLf
                        End If
                    Case Else
                        strMensagem += "Escolha o primeiro ELO do programa Tandem (comp - 2)" + vbCrLf
                End Select
            End If

            If (rbtnFI2.Checked = True Or _
               rbtnFR2.Checked = True Or _
                rbtnFT2.Checked = True Or _
                rbtnDRL2.Checked = True) And (IsNumeric(txtValorFixo2.Text) = False) Then
                strMensagem += strDescricao + "Verifique o programa escolhido e o Valor atribuido a ele." + vbCrLf
            End If

            If (rbtnVI2.Checked = True Or _
                rbtnVR2.Checked = True Or _
                rbtnVT2.Checked = True) And strListaValor2 = "" Then
                strMensagem += strDescricao + "Verifique o programa escolhido e o Valor atribuido a ele. Faça o sorteio dos valores." + vbCrLf
            End If

            If (rbtnDRH2.Checked = True) And (IsNumeric(txtDRHNresp2.Text) = False Or IsNumeric(txtDRHTempo2.Text) = False) Then
                strMensagem += strDescricao + "Verifique o programa escolhido e o Valor atribuido a ele." + vbCrLf
            End If

            ' Same rule as component 1: non-numeric text is an error only when the box is checked,
            ' and otherwise numeric text is stored.
            If chkbLH2.Checked = True And IsNumeric(txtLH2.Text) = False Then
                strMensagem += strDescricao + "Verifique o Valor do LimitedHold." + vbCrLf
            ElseIf IsNumeric(txtLH2.Text) = True Then
                intLimitedHold2 = CInt(txtLH2.Text)
            Else
                intLimitedHold2 = 0
            End If

            If chkbTempoLimiteRespCons2.Checked = True And IsNumeric(Me.txtTempoLimiteRC2.Text) = False Then
                strMensagem += strDescricao + "Verifique o Valor do Tempo Limite para Resposta de Consumação." + vbCrLf
            End If

            If IsNumeric(Me.txtIncrementoPontos2.Text) = False Then
                strMensagem += strDescricao + "O valor para incremento do refoço não é válido." + vbCrLf
            Else
                dblIncrementoPontos2 = CDbl(Me.txtIncrementoPontos2.Text)
            End If

            If chkbCusto2.Checked = True And IsNumeric(txtCusto2.Text) = False Then
                strMensagem += strDescricao + "O valor do custo da resposta não é válido." + vbCrLf
            ElseIf chkbCusto2.Checked = True Then
                dblCustoresposta2 = CDbl(Me.txtCusto2.Text)
            Else
                dblCustoresposta2 = 0.0
            End If

            ' Both the non-numeric case and the zero-or-negative case are reported here, with
            ' separate messages. CInt runs only after IsNumeric has passed.
            If chkbTempoLimiteRespCons2.Checked = True And chkbImagemRC2.Checked = False Then
                If IsNumeric(txtTempoLimiteRC2.Text) = False Then
                    strMensagem += strDescricao + "O valor do tempo de apresentação da Resposta de Consumação não é válido." + vbCrLf
                ElseIf CInt(txtTempoLimiteRC2.Text) <= 0 Then
                    strMensagem += strDescricao + "O valor do tempo de apresentação da Resposta de Consumação deve ser maior que Zero." + vbCrLf
                Else
                    intTempolimiterc2 = CInt(txtTempoLimiteRC2.Text)
                End If
            End If

            If chkbImagemRC2.Checked = True Then
                ' OrElse keeps CInt from running when the text is not numeric.
                If IsNumeric(Me.txtTempoLimiteRC2.Text) = False OrElse CInt(txtTempoLimiteRC2.Text) <= 0 Then
                    strMensagem += strDescricao + "O valor do tempo da apresentação da imagem não é válido." + vbCrLf
                Else
                    intTempolimiterc2 = CInt(Me.txtTempoLimiteRC2.Text)
                End If

                If strListaimagens2 = "" Then
                    strMensagem += strDescricao + "Não foi escolhido um diretório que contenha imagens." + vbCrLf
                End If
            End If
        End If

        ' AndAlso stops CInt on empty or non-numeric text. An unchecked box, invalid text or a
        ' value of 0 or less all store 0. These values are written to objCadCfgSessao even when
        ' other errors stop the save.
        If chkbTempoDur.Checked = True AndAlso IsNumeric(Me.txtDurTempo.Text) AndAlso CInt(Me.txtDurTempo.Text) > 0 Then
            objCadCfgSessao.DuracaoTempo = CInt(Me.txtDurTempo.Text)
        Else
            objCadCfgSessao.DuracaoTempo = 0
        End If

        If chkbDurReforco.Checked = True AndAlso IsNumeric(Me.txtDurReforco.Text) AndAlso CInt(Me.txtDurReforco.Text) > 0 Then
            objCadCfgSessao.DuracaoReforco = CInt(Me.txtDurReforco.Text)
        Else
            objCadCfgSessao.DuracaoReforco = 0
        End If

        ' Catches cases the earlier checks miss. For example, time checked with "0" and
        ' reinforcement unchecked leaves both durations at 0.
        If objCadCfgSessao.DuracaoReforco = 0 And objCadCfgSessao.DuracaoTempo = 0 Then
            strMensagem += " Verifique os valores de término de sessão." + vbCrLf
        End If

        ' Training values must all be numeric. Simple programs check only the component-1 boxes,
        ' and composite programs check both sets.
        If chkbTreino.Checked = True Then

            If rbtnProgSimples.Checked = True Then

                If IsNumeric(txtValorIniTreino1.Text) = False Then
                    strMensagem += "O valor de Inicio do treino não é válido" + vbCrLf
                End If

                If IsNumeric(txtIncTreino1.Text) = False Then
                    strMensagem += "O valor de Incremento do treino não é válido" + vbCrLf
                End If

                If IsNumeric(txtCriterioTreino1.Text) = False Then
                    strMensagem += "O valor de Critério do treino não é válido" + vbCrLf
                End If

            ElseIf rbtnProgComp.Checked = True Then

                If IsNumeric(txtValorIniTreino1.Text) = False Then
                    strMensagem += "O valor de Inicio do treino componente 1 não é válido" + vbCrLf
                End If

                If IsNumeric(txtIncTreino1.Text) = False Then
                    strMensagem += "O valor de Incremento do treino componente 1 não é válido" + vbCrLf
                End If

                If IsNumeric(txtCriterioTreino1.Text) = False Then
                    strMensagem += "O valor de Critério do treino componente 1 não é válido" + vbCrLf
                End If

                If IsNumeric(txtValorIniTreino2.Text) = False Then
                    strMensagem += "O valor de Inicio do treino componente 2 não é válido" + vbCrLf
                End If

                If IsNumeric(txtIncTreino2.Text) = False Then
                    strMensagem += "O valor de Incremento do treino componente 2 não é válido" + vbCrLf
                End If

                If IsNumeric(txtCriterioTreino2.Text) = False Then
                    strMensagem += "O valor de Critério do treino componente 2 não é válido" + vbCrLf
                End If
            End If
        End If

        ' Returns Nothing when every check passed, or else one line per problem found.
        Return strMensagem

    End Function

    ''' -------------------------------------------------------------------------------------
    ''' <summary>
    ''' Cadastro de todos os procedimentos necessários para a configuração da sessão
    ''' </summary>
    ''' <returns>Verdadeiro, se o cadastro for feito com sucesso</returns>
    ''' -------------------------------------------------------------------------------------
    Private Function CadastrarSessao() As Boolean

        ' Collects one character per entry of the order list for the composite sequence.
        Dim AlSeq As New ArrayList

        ' Validation runs before any save and also fills the limited hold, increment, cost and
        ' time-limit fields that later steps may use.
        Dim strMensagem As String = VerificaErro()

        If strMensagem = vbNullString Then

            ' Resets the counter so each save numbers its components from 0.
            intComponente = 0
            ' Sets the registration flag and the experimenter and participant IDs before anything
            ' is saved.
            objCadCfgSessao.Cadastro = True
            objCadCfgSessao.Experimentador = intIDExp
            objCadCfgSessao.Participante = intIDPart

            ' The instruction is registered only while InstrucaoInicial is still 0.
            If objCadCfgSessao.InstrucaoInicial = 0 Then
                objCadCfgSessao.CadastroInstrucao()
            End If

            ' Simple program type codes: 1 plain, 2 tandem, 7 training. Training takes precedence
            ' over tandem.
            If rbtnProgSimples.Checked Then
                objCadCfgSessao.TipoPrograma = 1
                If chkbTreino.Checked Then
                    objCadCfgSessao.TipoPrograma = 7
                ElseIf chkbTandem1.Checked Then
                    objCadCfgSessao.TipoPrograma = 2
                End If
            End If

            ' Composite type codes: 8 training, which ignores the tandem boxes. Otherwise 3 plain,
            ' 6 both tandems, 4 only component 1 tandem, 5 only component 2 tandem.
            If rbtnProgComp.Checked = True And chkbTreino.Checked = True Then
                objCadCfgSessao.TipoPrograma = 8
            ElseIf rbtnProgComp.Checked Then
                objCadCfgSessao.TipoPrograma = 3
                If chkbTandem1.Checked = True And chkbTandem2.Checked = True Then
                    objCadCfgSessao.TipoPrograma = 6
                ElseIf chkbTandem1.Checked = True And chkbTandem2.Checked = False Then
                    objCadCfgSessao.TipoPrograma = 4
                ElseIf chkbTandem2.Checked = True And chkbTandem1.Checked = False Then
                    objCadCfgSessao.TipoPrograma = 5
                End If
            End If

            ' The session configuration is saved before any component program, after TipoPrograma
            ' has been decided.
            objCadCfgSessao.CadastroConfiguracaoSessao()

            ' The initial tandem link is registered before the main program so it gets the lower
            ' component number.
            If rbtnProgSimples.Checked Then
                If chkbTandem1.Checked = True Then
                    cadastraEloIniTand1()
                End If
                CadastraProg1()
            End If

            ' Component 1's pieces are always registered before component 2's, so counter values
            ' run 0 to 3 with both tandems, or 0 to 1 with none.
            If rbtnProgComp.Checked Then
                If chkbTandem1.Checked = True And chkbTandem2.Checked = True Then
                    cadastraEloIniTand1()
                    CadastraProg1()

                    cadastraEloIniTand2()
                    CadastraProg2()
                ElseIf chkbTandem1.Checked = True And chkbTandem2.Checked = False Then
                    cadastraEloIniTand1()
                    CadastraProg1()

                    CadastraProg2()

                ElseIf chkbTandem2.Checked = True And chkbTandem1.Checked = False Then
                    CadastraProg1()

                    cadastraEloIniTand2()
                    CadastraProg2()
                Else
                    CadastraProg1()

                    CadastraProg2()
                End If

                ' Whether each switch criterion and the time out are saved or set to 0 depends on
                ' the text box's Enabled state, not on a checkbox.
                If txtCriterioTrocaTempo.Enabled Then
                    objCadCfgSessao.TempoTroca = CInt(txtCriterioTrocaTempo.Text)
                Else
                    objCadCfgSessao.TempoTroca = 0
                End If

                If txtCriterioTrocaReforco.Enabled Then
                    objCadCfgSessao.ReforcoTroca = CInt(txtCriterioTrocaReforco.Text)
                Else
                    objCadCfgSessao.ReforcoTroca = 0
                End If

                objCadCfgSessao.CarryOver = chkbCarryover.Checked

                If txtTO.Enabled Then
                    objCadCfgSessao.TimeOut = CInt(txtTO.Text)
                Else
                    objCadCfgSessao.TimeOut = 0
                End If

                AlSeq.Clear()
                ' Mid is 1-based and takes the single character at position 6 of each item's text.
                ' For example, a text "Comp 2" would give "2".
                For i As Integer = 0 To lstOrdemComponentes.Items.Count - 1
                    AlSeq.Add(Mid(lstOrdemComponentes.Items(i).ToString, 6, 1))
                Next
                ' The sequence is set and saved only after all components exist.
                objCadCfgSessao.SequenciaComponentes = ConvVetorStr(AlSeq)
                objCadCfgSessao.CadastroSequenciaComponentes()
            End If

            Return True
        Else
            ' Nothing is saved on this path; the collected messages are shown together and False
            ' is returned.
            MsgBox(strMensagem, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Erro")

            Return False

        End If

    End Function

End Class
