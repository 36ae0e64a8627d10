Partial Public Class frmCadCfgSessao
    Inherits System.Windows.Forms.Form

    'Cria as variaveis para o armazenamento de variaveis auxiliares
    'de configuração.

    'para armazenar as variáveis do componente 2 de uma cadeia encadeada múltipla.
    'Declara uma variavel que verifica se deve iniciar ou abandonar a sessão.

    '----CadCfgGeral------------------------------------------------------------
    'Objetivo: grava os dados do componente 1 ou componente 2 na propriedades
    '          correspondentes do objeto Sessão
    'Entradas: um valor booleano como verdadeiro para escolher o componente 1
    '          ou falso para escolher o componente 2
    'Saida: não retorna uma saída
    Private Sub CadCfgGeral(ByRef blnComp1 As Boolean)

        ' Copies one component's saved settings onto the single set of properties of the session
        ' object. A later call with the other flag overwrites every one of these properties, so
        ' the object only ever holds the component from the last call.
        If blnComp1 = True Then
            objCadCfgSessao.CorOperandum = strCoroperandum1
            objCadCfgSessao.PainelPontos = blnPainelpontos1
            objCadCfgSessao.CorPainelPontos = strCorfundopontos1
            objCadCfgSessao.CorFontePainelPontos = strCorFontepontos1
            objCadCfgSessao.CustoResposta = dblCustoresposta1
            objCadCfgSessao.Instrucao = blnInstrucao1
            objCadCfgSessao.CorFundoSessao = strCorfundo1
            objCadCfgSessao.CorFontePainelInstrucao = strCorFonteinstrucao1
            objCadCfgSessao.CorPainelInstrucao = strCorfundoInstrucao1
            objCadCfgSessao.TextoInstrucao = strTextoInstrucao1
            objCadCfgSessao.ContinuaCronometro = blnChrono1
            objCadCfgSessao.ManterOperandumRC = blnManteroperandum1
            objCadCfgSessao.TempoLimiteRC = intTempolimiterc1
            objCadCfgSessao.TipoPontos = blnTipopontos1
            objCadCfgSessao.IncCadaReforco = dblIncrementoPontos1
            objCadCfgSessao.LimitedHold = intLimitedHold1
            objCadCfgSessao.ImagemRC = strListaimagens1
            objCadCfgSessao.RespConsumacao = blnRespConsumacao1
        Else
            objCadCfgSessao.CorOperandum = strCoroperandum2
            objCadCfgSessao.PainelPontos = blnPainelpontos2
            objCadCfgSessao.CorPainelPontos = strCorfundopontos2
            objCadCfgSessao.CorFontePainelPontos = strCorFontepontos2
            objCadCfgSessao.CustoResposta = dblCustoresposta2
            objCadCfgSessao.Instrucao = blnInstrucao2
            objCadCfgSessao.CorFundoSessao = strCorfundo2
            objCadCfgSessao.CorFontePainelInstrucao = strCorFonteinstrucao2
            objCadCfgSessao.CorPainelInstrucao = strCorfundoInstrucao2
            objCadCfgSessao.TextoInstrucao = strTextoInstrucao2
            objCadCfgSessao.ContinuaCronometro = blnChrono2
            objCadCfgSessao.ManterOperandumRC = blnManteroperandum2
            objCadCfgSessao.TempoLimiteRC = intTempolimiterc2
            objCadCfgSessao.TipoPontos = blnTipopontos2
            objCadCfgSessao.IncCadaReforco = dblIncrementoPontos2
            objCadCfgSessao.LimitedHold = intLimitedHold2
            objCadCfgSessao.ImagemRC = strListaimagens2
            objCadCfgSessao.RespConsumacao = blnRespConsumacao2
        End If
    End Sub

    '----SomenteNumero_KeyPress------------------------------------------------------------
    'Objetivo: restringe a entrada de dados em textboxes numéricos
    'Entradas: textbox
    'Saida: não retorna uma saída
    Private Sub SomenteNumero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValorFixo1.KeyPress, _
                                                                                                                           txtValorProgFixoELOIniTand1.KeyPress, _
                                                                                                                           txtLH1.KeyPress, _
                                                                                                                           txtTempoLimiteRC1.KeyPress, _
                                                                                                                           txtDRHTempo1.KeyPress, _
                                                                                                                           txtDRHNresp1.KeyPress, _
                                                                                                                           txtDurTempo.KeyPress, _
                                                                                                                           txtDurReforco.KeyPress, _
                                                                                                                           txtValorFixo2.KeyPress, _
                                                                                                                           txtValorProgFixoELOIniTand2.KeyPress, _
                                                                                                                           txtTempoLimiteRC2.KeyPress, _
                                                                                                                           txtLH2.KeyPress, _
                                                                                                                           txtDRHTempo2.KeyPress, _
                                                                                                                           txtDRHNresp2.KeyPress, _
                                                                                                                           txtCriterioTrocaReforco.KeyPress, _
                                                                                                                           txtCriterioTrocaTempo.KeyPress, _
                                                                                                                           txtTO.KeyPress, _
                                                                                                                           txtCriterioTreino1.KeyPress, _
                                                                                                                           txtIncTreino1.KeyPress, _
                                                                                                                           txtValorIniTreino1.KeyPress, _
                                                                                                                           txtCriterioTreino2.KeyPress, _
                                                                                                                           txtIncTreino2.KeyPress, _
                                                                                                                           txtValorIniTreino2.KeyPress
        ' Only digits pass. The backspace test comes afterwards so that Chr(8), which IsDigit
        ' rejects, is let through again for editing. Signs, decimal separators and spaces are
        ' blocked, so these boxes only take non-negative whole numbers from the keyboard.
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
        If (e.KeyChar = Chr(8)) Then e.Handled = False
    End Sub

    '----btnCfgInstrucao_Click----------------------------------------------------
    'Objetivo: Configurar o texto, a cor de fundo e a fonte de uma instrução inicial
    '          que vai ser exibida antes do inicio da seção.
    'Entradas: Evento de clique no botão Configurar instrução
    'Saida: exibição da configurações no menu.
    '-------------------------------------------------------------------------------
    Private Sub btnCfgInstrucao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCfgInstrucao.Click

        Dim objCadInstrucao As New frmInstrucao()

        'Caso já existe uma instrução definida a instrução definido é carregado
        If objCadCfgSessao.TextoInstrucaoInicial <> "" Then
            objCadInstrucao.CorFonte = objCadCfgSessao.CorFonteInstrucaoInicial
            objCadInstrucao.CorFundo = objCadCfgSessao.CorFundoInstrucaoInicial
            objCadInstrucao.Instrucao = objCadCfgSessao.TextoInstrucaoInicial
            'Caso a ainda não existe uma instrução definida o campo instrução no objeto instrução
            'é deixado vazio.
        Else
            objCadInstrucao.Instrucao = ""
        End If

        'Exibe o formulário de cadastro de instrução 
        If objCadInstrucao.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            ' InstrucaoInicial is 0 when an instruction is set and -1 when none is set.
            objCadCfgSessao.InstrucaoInicial = 0
            objCadCfgSessao.CorFonteInstrucaoInicial = objCadInstrucao.CorFonte
            objCadCfgSessao.CorFundoInstrucaoInicial = objCadInstrucao.CorFundo
            objCadCfgSessao.TextoInstrucaoInicial = objCadInstrucao.Instrucao
        Else 'Caso não tenha sido configurado uma instrução inicial
            ' Any result other than OK, including closing the dialog, clears an instruction that
            ' was set earlier.
            objCadCfgSessao.InstrucaoInicial = -1
            objCadCfgSessao.CorFonteInstrucaoInicial = ""
            objCadCfgSessao.CorFundoInstrucaoInicial = ""
            objCadCfgSessao.TextoInstrucaoInicial = ""
        End If
        ' The summary is refreshed on both paths, so it also reflects a removed instruction.
        AtualizaResumo()

    End Sub

    '----btnCancel_Click----------------------------------------------------
    'Objetivo: cancelar a inicialização da sessão
    'Entradas: Botão de cancelar uma sessão
    'Saida: sessão não é iniciada.
    '-------------------------------------------------------------------------------
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If MsgBox("Deseja sair da configuração da sessão?", vbYesNo, "...::: Abandonar Configuração :::...") = vbYes Then
            ' The flag is cleared before Close, so the session is marked as abandoned when the
            ' form goes away.
            blnIniciarSessao = False
            Me.Close()
        End If
    End Sub

    '----btnAddComp1_Click----------------------------------------------------
    'Objetivo: adicionar o componente 1
    'Entradas: evento de click botão adicionar componente 1
    'Saida: Adiciona o componente 1 na listbox correspondente a ordem de componentes, 
    '       atualiza o contador.
    '----------------------------------------------------------------------------
    Private Sub btnAddComp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddComp1.Click
        ' The label holds how many more times component 1 may be placed. Each click appends one
        ' entry and lowers the count, and clicks are ignored once it reaches zero. The text must
        ' parse as an integer, and the compatibility checks only ever write integers here.
        If CInt(lblDecComp1.Text) > 0 Then
            lstOrdemComponentes.Items.Add(strComp1)
            lblDecComp1.Text = (CInt(lblDecComp1.Text) - 1).ToString()
        End If
    End Sub

    '----btnAddComp2_Click----------------------------------------------------
    'Objetivo: adicionar o componente 2
    'Entradas: evento de click botão adicionar componente 2
    'Saida: Adiciona o componente 2 na listbox correspondente a ordem de componentes, 
    '       atualiza o contador.
    '----------------------------------------------------------------------------
    Private Sub btnAddComp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddComp2.Click
        ' Component 2 is counted the same way with its own label, so each component appears in the
        ' order list at most its computed share of times.
        If CInt(lblDecComp2.Text) > 0 Then
            lstOrdemComponentes.Items.Add(strComp2)
            lblDecComp2.Text = (CInt(lblDecComp2.Text) - 1).ToString()
        End If
    End Sub

    '----txtValorIniTreino1_Validated----------------------------------------------------
    'Objetivo: verificar se o valor digitado no campo Valor inicial do componente 1 é 
    '          um número válido.
    'Entradas: Tb_Valorinicial
    'Saida: envia uma menssagem de erro solicitando a correção de um número inválido 
    '       no campo Valorinicial do Componente 1
    '-----------------------------------------------------------------------------------
    Private Sub txtValorIniTreino1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValorIniTreino1.Validated
        ' Validated is raised after validation has finished, so it cannot cancel. This handler
        ' only warns: the text is kept as typed and focus is not sent back to the box.
        If Not IsNumeric(txtValorIniTreino1.Text) Then
            MsgBox("O valor Inicial não é um número.")
        End If
    End Sub

    '----txtIncTreino1_Validated----------------------------------------------------
    'Objetivo: verificar se o valor digitado no campo Incremento do componente 1 é 
    '          um número válido.
    'Entradas: Tb_IncrementoComp1
    'Saida: envia uma menssagem de erro solicitando a correção de um número inválido 
    '       no campo Incremento do Componente 1
    '-----------------------------------------------------------------------------------
    Private Sub txtIncTreino1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIncTreino1.Validated
        If Not IsNumeric(txtIncTreino1.Text) Then
            MsgBox("O valor de Incremento não é um número.")
        End If
    End Sub

    '----txtCriterioTreino1_Validated----------------------------------------------------
    'Objetivo: verificar se o valor digitado no campo Critério de desempenho do 
    '          componente 1 é um número válido.
    'Entradas: Tb_Criterioacerto
    'Saida: envia uma menssagem de erro solicitando a correção de um número inválido 
    '       no campo Critério de desempenho do Componente 1
    '-----------------------------------------------------------------------------------
    Private Sub txtCriterioTreino1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCriterioTreino1.Validated
        If Not IsNumeric(txtCriterioTreino1.Text) Then
            MsgBox("O valor Critério não é um número.")
        End If
    End Sub

    '----txtValorIniTreino2_Validated----------------------------------------------------
    'Objetivo: verificar se o valor digitado no campo Valor inicial do componente 2 é 
    '          um número válido.
    'Entradas: Tb_Valorinicial2
    'Saida: envia uma menssagem de erro solicitando a correção de um número inválido 
    '       no campo Valorinicial do Componente 2
    '-----------------------------------------------------------------------------------
    Private Sub txtValorIniTreino2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValorIniTreino2.Validated
        If Not IsNumeric(txtValorIniTreino2.Text) Then
            MsgBox("O valor Inicial não é um número.")
        End If
    End Sub

    '----txtIncTreino2_Validated----------------------------------------------------
    'Objetivo: verificar se o valor digitado no campo Incremento do componente 2 é 
    '          um número válido.
    'Entradas: Tb_IncrementoComp2
    'Saida: envia uma menssagem de erro solicitando a correção de um número inválido 
    '       no campo Incremento do Componente 2
    '-----------------------------------------------------------------------------------
    Private Sub txtIncTreino2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIncTreino2.Validated
        If Not IsNumeric(txtIncTreino2.Text) Then
            MsgBox("O valor de Incremento não é um número.")
        End If
    End Sub

    '----txtCriterioTreino2_Validated----------------------------------------------------
    'Objetivo: verificar se o valor digitado no campo Critério de desempenho do 
    '          componente 2 é um número válido.
    'Entradas: Tb_Criterioacerto2
    'Saida: envia uma menssagem de erro solicitando a correção de um número inválido 
    '       no campo Critério de desempenho do Componente 2
    '-----------------------------------------------------------------------------------
    Private Sub txtCriterioTreino2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCriterioTreino2.Validated
        If Not IsNumeric(txtCriterioTreino2.Text) Then
            MsgBox("O valor Critério não é um número.")
        End If
    End Sub

    '----btnCompatibilidadeTroca_Click----------------------------------------------------
    'Objetivo: informar ao pesquisador sobre quantas trocas automáticas de componentes
    '          ou fases irão ocorrer em uma seção.
    'Entradas: Evento de click no botão Verificar compatibilidade.
    'Saida: Exibição da compatibilidade.
    '------------------------------------------------------------------------------------
    Private Sub btnCompatibilidadeTroca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompatibilidadeTroca.Click
        'Caso o critério utilizado seja tempo teste se é numero.
        If chkbTempoDur.Checked = True And chkbDurReforco.Checked = False Then
            ' This branch covers time as the only criterion. A blank, non-numeric or zero value
            ' here ends with no message, unlike the reinforcement branch.
            If IsNumeric(txtCriterioTrocaTempo.Text) Then
                If CInt(txtCriterioTrocaTempo.Text) > 0 Then CompatibilidadeTempo()
            End If
        End If
        'Caso o critério escolhido seja reforco teste se é numero.
        If chkbTempoDur.Checked = False And chkbDurReforco.Checked = True Then
            ' This branch covers reinforcement as the only criterion. IsNumeric runs first, so
            ' CInt never meets blank or non-numeric text.
            If IsNumeric(txtCriterioTrocaReforco.Text) Then
                If CInt(txtCriterioTrocaReforco.Text) > 0 Then
                    CompatibilidadeReforco()
                Else
                    MsgBox("Escolha um valor válido para o Número de reforços. O valor digitado não é um número positivo.", MsgBoxStyle.Information, "Erro no Número Reforço")
                End If
            Else
                MsgBox("Escolha um valor válido para o Número de reforços. O valor digitado não é um número.", MsgBoxStyle.Information, "Erro no Número Reforço")
            End If
        End If
        'Caso Tempo e reforço forem os critérios para troca.
        If chkbTempoDur.Checked = True And chkbDurReforco.Checked = True Then
            ' With both boxes ticked, zero in one box switches that criterion off. Values above
            ' zero in both are refused, and zero in both leaves the labels unchanged. When neither
            ' box is ticked, this handler does nothing at all.
            If IsNumeric(txtCriterioTrocaReforco.Text) And IsNumeric(txtCriterioTrocaTempo.Text) Then
                If CInt(txtCriterioTrocaTempo.Text) > 0 And CInt(txtCriterioTrocaReforco.Text) > 0 Then
                    lblInfoCompatibilidade.Text = "Escolha apenas um critério para troca." & vbNewLine & "Atribua valor 0 (zero) para cancelar um dos critérios."
                    lblInfoCompatibilidade.ForeColor = Color.Red
                ElseIf CInt(txtCriterioTrocaReforco.Text) > 0 Then
                    CompatibilidadeReforco()
                ElseIf CInt(txtCriterioTrocaTempo.Text) > 0 Then
                    CompatibilidadeTempo()
                End If
            Else
                If Not IsNumeric(txtCriterioTrocaReforco.Text) Then MsgBox("Escolha um valor válido para o Critério Número de reforços." & vbNewLine & "Caso não queira o critério reforço para troca, atribua o valor 0 (zero).", MsgBoxStyle.Information, "Erro no Número Reforço")
                If Not IsNumeric(txtCriterioTrocaTempo.Text) Then MsgBox("Escolha um valor válido para o Critério Tempo" & vbNewLine & "Caso não queira o critério reforço para troca, atribua o valor 0 (zero).", MsgBoxStyle.Information, "Erro no TEMPO")
            End If
        End If
    End Sub

    '----CompatibilidadeTempo----------------------------------------------------
    'Objetivo: devolve para o pesquisador quantas vezes o componente será exibido pelo tempo estimado
    'Entrada: constantes numéricas, com valores definidos pelo pesquisador
    'Saida: quantidade de vezes que o componente será exibido
    '-----------------------------------------------------------------------------
    Private Sub CompatibilidadeTempo()
        ' Using "/" on two integers gives a Double, so the quotient is not truncated. Minutes are
        ' turned into seconds, so 30 minutes with a 90 second criterion gives 1800 / 90 = 20
        ' switches. The caller has already made sure the criterion is above zero, so there is no
        ' division by zero.
        If Not IsNumeric(txtDurTempo.Text) Then MsgBox("Escolha um valor válido para a duração da sessão. O valor digitado não é um número.", MsgBoxStyle.Information, "Erro no TEMPO") : Exit Sub
        Dim dblRes As Double = (CInt(txtDurTempo.Text) * 60) / CInt(txtCriterioTrocaTempo.Text)
        ' The session fits only when the switch count is a whole, even number, so that both
        ' components get the same share. For example, 1800 / 7 = 257.14 and 1800 / 120 = 15 are
        ' both rejected.
        If ((dblRes Mod 2) = 0) And ((CInt(dblRes) = dblRes)) Then
            ' Half the switches go to each component, so 20 gives 10. Because the count is even,
            ' the text is a whole number, and the add buttons can later read it with CInt.
            lblNumTrocaAutoComp1.Text = (CInt(dblRes) / 2)
            lblNumTrocaAutoComp2.Text = lblNumTrocaAutoComp1.Text
            lblDecComp1.Text = lblNumTrocaAutoComp1.Text
            lblDecComp2.Text = lblNumTrocaAutoComp1.Text
            ' The message shows the total number of switches; each component's share is the half
            ' shown in its own label.
            lblInfoCompatibilidade.Text = "Serão realizadas " & dblRes.ToString() & " trocas"
            lblInfoCompatibilidade.ForeColor = Color.Blue
        Else
            ' On a mismatch every count is reset to "0". Both add buttons then do nothing until a
            ' compatible value is checked again.
            lblInfoCompatibilidade.Text = "Valor NÃO compatível com o término da Sessão"
            lblInfoCompatibilidade.ForeColor = Color.Red
            lblNumTrocaAutoComp1.Text = "0"
            lblNumTrocaAutoComp2.Text = lblNumTrocaAutoComp1.Text
            lblDecComp1.Text = lblNumTrocaAutoComp1.Text
            lblDecComp2.Text = lblNumTrocaAutoComp1.Text
            txtCriterioTrocaTempo.Focus()
        End If
    End Sub

    '----CompatibilidadeReforco----------------------------------------------------
    'Objetivo: devolve para o pesquisador quantas vezes o componente será exibido pelo número de réforcos
    'Entrada: constantes numéricas, com valores definidos pelo pesquisador
    'Saida: quantidade de vezes que o componente será exibido
    '-----------------------------------------------------------------------------
    Private Sub CompatibilidadeReforco()
        ' This is the same rule as the time check, counted in reinforcers. For example, 40
        ' reinforcers with a criterion of 5 give 8 switches, which is 4 per component.
        If Not IsNumeric(txtDurReforco.Text) Then MsgBox("Escolha um valor válido para a duração da sessão em reforços. O valor digitado não é um número.", MsgBoxStyle.Information, "Erro no Número Reforço") : Exit Sub
        Dim dblRes As Double = CInt(txtDurReforco.Text) / CInt(txtCriterioTrocaReforco.Text)
        'Se for compatível informa o número de trocas
        If (dblRes Mod 2) = 0 Then
            lblNumTrocaAutoComp1.Text = dblRes / 2
            lblNumTrocaAutoComp2.Text = lblNumTrocaAutoComp1.Text
            lblDecComp1.Text = lblNumTrocaAutoComp1.Text
            lblDecComp2.Text = lblNumTrocaAutoComp1.Text
            lblInfoCompatibilidade.Text = "Serão realizadas " & dblRes.ToString() & " trocas"
            lblInfoCompatibilidade.ForeColor = Color.Blue
        Else
            lblInfoCompatibilidade.Text = "Valor NÃO compatível com o término da Sessão"
            lblInfoCompatibilidade.ForeColor = Color.Red
            lblNumTrocaAutoComp1.Text = "0"
            lblNumTrocaAutoComp2.Text = lblNumTrocaAutoComp1.Text
            lblDecComp1.Text = lblNumTrocaAutoComp1.Text
            lblDecComp2.Text = lblNumTrocaAutoComp1.Text
            txtCriterioTrocaReforco.Focus()
        End If
    End Sub

    Private Sub txtDRHTempo1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDRHTempo1.Validated, txtDRHNresp1.Validated
        ' The single-component panel takes precedence. If neither summary panel is visible, the
        ' text is not shown anywhere.
        If pnlResumoSimples.Visible Then
            lblResProgSimples.Text = "DRH N Respostas: " & txtDRHNresp1.Text & " em  " & txtDRHTempo1.Text
        ElseIf pnlResumoComp.Visible Then
            lblResProgComp1.Text = "DRH N Respostas: " & txtDRHNresp1.Text & " em  " & txtDRHTempo1.Text
        End If
    End Sub

    Private Sub txtDRHTempo2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDRHTempo2.Validated, txtDRHNresp2.Validated
        ' Component 2 only has a summary line on the two-component panel.
        If pnlResumoComp.Visible Then
            lblResProgComp2.Text = "DRH N Respostas: " & txtDRHNresp2.Text & " em  " & txtDRHTempo2.Text
        End If
    End Sub

    Private Sub txtIncrementoPontos1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIncrementoPontos1.KeyPress, txtCusto1.KeyPress
        'permite somente números, pontuação e o backspace
        If rbtnMonetario1.Checked Then
            ' In monetary mode a typed period is turned into a comma before the check, so the box
            ' receives a comma as decimal separator. Any punctuation character passes this check,
            ' not only the comma.
            If e.KeyChar = "." Then e.KeyChar = ","
            If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> vbBack And Not Char.IsPunctuation(e.KeyChar) Then
                e.Handled = True
            End If
        Else
            ' Outside monetary mode only numeric characters and backspace pass, so no decimal
            ' separator can be typed.
            If Not Char.IsNumber(e.KeyChar) And e.KeyChar <> vbBack Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtIncrementoPontos2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIncrementoPontos2.KeyPress, txtCusto2.KeyPress
        'permite somente números, pontuação e o backspace
        If rbtnMonetario2.Checked Then
            ' The rules are the same as for component 1, but they depend on rbtnMonetario2.
            If e.KeyChar = "." Then e.KeyChar = ","
            If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> vbBack And Not Char.IsPunctuation(e.KeyChar) Then
                e.Handled = True
            End If
        Else
            If Not Char.IsNumber(e.KeyChar) And e.KeyChar <> vbBack Then
                e.Handled = True
            End If
        End If
    End Sub

End Class
