' Keeps a session-configuration form consistent: a live summary of the chosen program, tab pages
' that follow the program type and training mode, and controls shown or enabled to match
' checkboxes and combo selections. Handlers for the program-type radios and the training checkbox
' rebuild the tab pages, then funnel into AtualizaResumo, which reads the controls and writes the
' summary labels. Component settings live twice, in controls and in form fields (colors as
' "#RRGGBB" strings, flags, paths), and the handlers keep both in step. ResetForm puts both back
' to defaults. Its control assignments also fire the same handlers.
Imports ClassSortValues
Partial Public Class frmCadCfgSessao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds every summary label from the current control values. It is called after
    ''' program-type or training changes, so it must cope with neither program radio checked; in
    ''' that case only title, duration, type and initial-instruction labels change.
    ''' </summary>
    Private Sub AtualizaResumo()

        Me.lblResTitulo.Text = Me.txtTitulo.Text
        ' Both tests are always evaluated because And does not short-circuit. In VB an empty
        ' string compares equal to Nothing, so a blank duration field hides the label instead of
        ' reaching CInt. Any non-blank text must be numeric, or CInt raises an exception.
        If Me.chkbTempoDur.Checked = True And Me.txtDurTempo.Text <> Nothing Then
            Me.lblResDuracaoTempo.Visible = True
            ' Minutes are split into hours and minutes. For example, 135 gives 135 \ 60 = 2 and
            ' 135 Mod 60 = 15, shown as "Tempo: 02 h 15 min". A value of 45 takes the Else branch
            ' and shows "Tempo: 00 h 45 min".
            If CInt(Me.txtDurTempo.Text) >= 60 Then
                intHora = CInt(Me.txtDurTempo.Text) \ 60
                intMin = CInt(Me.txtDurTempo.Text) Mod 60
            Else
                intHora = 0
                intMin = CInt(Me.txtDurTempo.Text)
            End If
            Me.lblResDuracaoTempo.Text = "Tempo: " & String.Format("{0:D2}", intHora) & " h " & String.Format("{0:D2}", intMin) & " min"
        Else
            Me.lblResDuracaoTempo.Visible = False
        End If
        ' Same blank-field guard as the time duration. D2 pads to two digits, so 5 shows as "05",
        ' while 123 keeps all three digits.
        If Me.chkbDurReforco.Checked = True And Me.txtDurReforco.Text <> Nothing Then
            Me.lblResDuracaoReforco.Visible = True
            Me.lblResDuracaoReforco.Text = String.Format("{0:D2}", CInt(Me.txtDurReforco.Text))
        Else
            Me.lblResDuracaoReforco.Visible = False
        End If
        ' Values outside 1 to 4 leave the label's previous text in place. In simple mode the
        ' branch below overwrites this label anyway. In compound mode this is the only place it is
        ' set.
        Select Case Me.objCadCfgSessao.TipoPrograma
            Case 1 : Me.lblResTipoProg.Text = "Programa Simples"
            Case 2 : Me.lblResTipoProg.Text = "Programa Complexo"
            Case 3 : Me.lblResTipoProg.Text = "Treino: Programa Simples"
            Case 4 : Me.lblResTipoProg.Text = "Treino: Programa Complexo"
        End Select
        ' A value of 0 shows "SIM" and any other value shows "NÃO".
        If Me.objCadCfgSessao.InstrucaoInicial = 0 Then
            Me.lblResInstrucaoIni.Text = "SIM"
        Else
            Me.lblResInstrucaoIni.Text = "NÃO"
        End If
        ' Each component's text is built in two steps: an optional "Tandem (...)" prefix from the
        ' tandem combo, then the schedule text from the checked radio button.
        If Me.rbtnProgSimples.Checked Then
            Me.lblResTipoProg.Text = "Programa Simples"
            Me.lblResProgSimples.Text = Nothing
            Me.pnlResumoSimples.Visible = True
            Me.pnlResumoComp.Visible = False
            If Me.chkbTandem1.Checked = True Then
                ' Even combo indexes (0, 2, 4, 6) take the typed fixed value, and odd indexes (1,
                ' 3, 5) take strResumoValorMedioTand1. This matches which input
                ' cbProgEloIniTandem_SelectedIndexChanged shows. Index -1 or anything else leaves
                ' the label empty.
                Select Case Me.cbProgEloIniTandem1.SelectedIndex
                    Case 0, 2, 4, 6 : Me.lblResProgSimples.Text = "Tandem (" & Me.cbProgEloIniTandem1.Text & " " & Me.txtValorProgFixoELOIniTand1.Text & ")"
                    Case 1, 3, 5 : Me.lblResProgSimples.Text = "Tandem (" & Me.cbProgEloIniTandem1.Text & " " & Me.strResumoValorMedioTand1 & ")"
                End Select
            End If
            ' strUsoGeral is a scratch field shared by all three components. It is cleared first
            ' so that, when no schedule radio is checked, the previous component's text is not
            ' reused.
            Me.strUsoGeral = ""
            If Me.rbtnCRF1.Checked = True Then
                Me.strUsoGeral = "CRF"
            ElseIf Me.rbtnExtincao1.Checked = True Then
                Me.strUsoGeral = "EXT"
            ElseIf Me.rbtnFR1.Checked = True Then
                Me.strUsoGeral = "FR " & Me.txtValorFixo1.Text
            ElseIf Me.rbtnFI1.Checked = True Then
                Me.strUsoGeral = "FI " & Me.txtValorFixo1.Text
            ElseIf Me.rbtnFT1.Checked = True Then
                Me.strUsoGeral = "FT " & Me.txtValorFixo1.Text
            ElseIf Me.rbtnDRL1.Checked = True Then
                Me.strUsoGeral = "DRL " & Me.txtValorFixo1.Text
            ElseIf rbtnVR1.Checked = True Then
                Me.strUsoGeral = "VR " & Me.strResumoValorMedio1
            ElseIf rbtnVT1.Checked = True Then
                Me.strUsoGeral = "VT " & Me.strResumoValorMedio1
            ElseIf rbtnVI1.Checked = True Then
                Me.strUsoGeral = "VI " & Me.strResumoValorMedio1
            ElseIf rbtnDRH1.Checked = True Then
                Me.strUsoGeral = "DRH N Respostas: " & Me.txtDRHNresp1.Text & " em  " & Me.txtDRHTempo1.Text
            End If
            ' The four-character check detects whether the tandem prefix was written above. If so,
            ' the schedule is appended with no separator: fixed value 5 plus FR with value 10
            ' gives "Tandem (<combo text> 5)FR 10". Otherwise the schedule text replaces the
            ' label.
            If Microsoft.VisualBasic.Left(Me.lblResProgSimples.Text, 4) = "Tand" Then
                Me.lblResProgSimples.Text &= Me.strUsoGeral
            Else
                Me.lblResProgSimples.Text = Me.strUsoGeral
            End If
            ' In training mode the training tab shows the same text as the summary. HabilitaTreino
            ' copies these labels too, but it runs before this method in InsereTabTreino.
            If Me.chkbTreino.Checked = True Then
                Me.lblInfoProgTreino1.Text = Me.lblResProgSimples.Text
            End If
        ElseIf Me.rbtnProgComp.Checked Then
            ' Compound mode repeats the simple-mode logic for component 1 using the same "1"
            ' controls, then for component 2 with the "2" controls. The type label keeps whatever
            ' the Select Case above wrote.
            Me.lblResProgComp1.Text = Nothing
            Me.pnlResumoSimples.Visible = False
            Me.pnlResumoComp.Visible = True
            If Me.chkbTandem1.Checked = True Then
                Select Case Me.cbProgEloIniTandem1.SelectedIndex
                    Case 0, 2, 4, 6 : Me.lblResProgComp1.Text = "Tandem (" & Me.cbProgEloIniTandem1.Text & " " & Me.txtValorProgFixoELOIniTand1.Text & ")"
                    Case 1, 3, 5 : Me.lblResProgComp1.Text = "Tandem (" & Me.cbProgEloIniTandem1.Text & " " & Me.strResumoValorMedioTand1 & ")"
                End Select
            End If
            Me.strUsoGeral = ""
            If Me.rbtnCRF1.Checked = True Then
                Me.strUsoGeral = "CRF"
            ElseIf Me.rbtnExtincao1.Checked = True Then
                Me.strUsoGeral = "EXT"
            ElseIf Me.rbtnFR1.Checked = True Then
                Me.strUsoGeral = "FR " & Me.txtValorFixo1.Text
            ElseIf Me.rbtnFI1.Checked = True Then
                Me.strUsoGeral = "FI " & Me.txtValorFixo1.Text
            ElseIf Me.rbtnFT1.Checked = True Then
                Me.strUsoGeral = "FT " & Me.txtValorFixo1.Text
            ElseIf Me.rbtnDRL1.Checked = True Then
                Me.strUsoGeral = "DRL " & Me.txtValorFixo1.Text
            ElseIf rbtnVR1.Checked = True Then
                Me.strUsoGeral = "VR " & Me.strResumoValorMedio1
            ElseIf rbtnVT1.Checked = True Then
                Me.strUsoGeral = "VT " & Me.strResumoValorMedio1
            ElseIf rbtnVI1.Checked = True Then
                Me.strUsoGeral = "VI " & Me.strResumoValorMedio1
            ElseIf rbtnDRH1.Checked = True Then
                Me.strUsoGeral = "DRH N Respostas: " & Me.txtDRHNresp1.Text & " em  " & Me.txtDRHTempo1.Text
            End If
            If Microsoft.VisualBasic.Left(Me.lblResProgComp1.Text, 4) = "Tand" Then
                Me.lblResProgComp1.Text &= Me.strUsoGeral
            Else
                Me.lblResProgComp1.Text = Me.strUsoGeral
            End If
            If Me.chkbTreino.Checked = True Then
                Me.lblInfoProgTreino1.Text = Me.lblResProgComp1.Text
            End If
            'comp 2
            Me.lblResProgComp2.Text = Nothing
            ' Component 2 uses its own tandem combo, fixed value and strResumoValorMedioTand2,
            ' with the same even/odd index split as component 1.
            If Me.chkbTandem2.Checked = True Then
                Select Case Me.cbProgEloIniTandem2.SelectedIndex
                    Case 0, 2, 4, 6 : Me.lblResProgComp2.Text = "Tandem (" & Me.cbProgEloIniTandem2.Text & " " & Me.txtValorProgFixoELOIniTand2.Text & ")"
                    Case 1, 3, 5 : Me.lblResProgComp2.Text = "Tandem (" & Me.cbProgEloIniTandem2.Text & " " & Me.strResumoValorMedioTand2 & ")"
                End Select
            End If
            ' Reset again so component 1's schedule text cannot carry into component 2 when none
            ' of the "2" radios is checked.
            Me.strUsoGeral = ""
            If Me.rbtnCRF2.Checked = True Then
                Me.strUsoGeral = "CRF"
            ElseIf Me.rbtnExtincao2.Checked = True Then
                Me.strUsoGeral = "EXT"
            ElseIf Me.rbtnFR2.Checked = True Then
                Me.strUsoGeral = "FR " & Me.txtValorFixo2.Text
            ElseIf Me.rbtnFI2.Checked = True Then
                Me.strUsoGeral = "FI " & Me.txtValorFixo2.Text
            ElseIf Me.rbtnFT2.Checked = True Then
                Me.strUsoGeral = "FT " & Me.txtValorFixo2.Text
            ElseIf Me.rbtnDRL2.Checked = True Then
                Me.strUsoGeral = "DRL " & Me.txtValorFixo2.Text
            ElseIf rbtnVR2.Checked = True Then
                Me.strUsoGeral = "VR " & Me.strResumoValorMedio2
            ElseIf rbtnVT2.Checked = True Then
                Me.strUsoGeral = "VT " & Me.strResumoValorMedio2
            ElseIf rbtnVI2.Checked = True Then
                Me.strUsoGeral = "VI " & Me.strResumoValorMedio2
            ElseIf rbtnDRH2.Checked = True Then
                Me.strUsoGeral = "DRH N Respostas: " & Me.txtDRHNresp2.Text & " em  " & Me.txtDRHTempo2.Text
            End If
            If Microsoft.VisualBasic.Left(Me.lblResProgComp2.Text, 4) = "Tand" Then
                Me.lblResProgComp2.Text &= Me.strUsoGeral
            Else
                Me.lblResProgComp2.Text = Me.strUsoGeral
            End If
            If Me.chkbTreino.Checked = True Then
                Me.lblInfoProgTreino2.Text = Me.lblResProgComp2.Text
            End If

        End If
    End Sub

    ''' <summary>
    ''' Applies training-mode limits. When chkbTreino is checked, tandem, CRF, extinction and the
    ''' variable schedules (VT, VI, VR) are disabled, leaving FR, FI, FT, DRL and DRH selectable.
    ''' Unchecking re-enables them. Disabling only blocks new clicks; a radio already checked stays
    ''' checked.
    ''' </summary>
    Private Sub HabilitaTreino()
        Me.chkbTandem1.Enabled = Not Me.chkbTreino.Checked
        Me.rbtnCRF1.Enabled = Not Me.chkbTreino.Checked
        Me.rbtnExtincao1.Enabled = Not Me.chkbTreino.Checked
        Me.rbtnVT1.Enabled = Not Me.chkbTreino.Checked
        Me.rbtnVI1.Enabled = Not Me.chkbTreino.Checked
        Me.rbtnVR1.Enabled = Not Me.chkbTreino.Checked
        ' The variable-values list and tandem panels are hidden whatever the training state, so
        ' they reappear only when their own controls show them again.
        Me.pnlListaValoresVar1.Visible = False
        Me.pnlELOIniTand1.Visible = False
        ' Component 2 controls are only touched in compound mode. In simple mode they keep their
        ' last enabled state.
        If Me.rbtnProgComp.Checked Then
            Me.chkbTandem2.Enabled = Not Me.chkbTreino.Checked
            Me.rbtnCRF2.Enabled = Not Me.chkbTreino.Checked
            Me.rbtnExtincao2.Enabled = Not Me.chkbTreino.Checked
            Me.rbtnVT2.Enabled = Not Me.chkbTreino.Checked
            Me.rbtnVI2.Enabled = Not Me.chkbTreino.Checked
            Me.rbtnVR2.Enabled = Not Me.chkbTreino.Checked
            Me.pnlListaValoresVar2.Visible = False
            Me.pnlELOIniTand2.Visible = False
        End If
        ' Copies the current summary text to the training-tab labels. InsereTabTreino calls
        ' AtualizaResumo right after this, which refreshes these labels again while training is
        ' on.
        If rbtnProgSimples.Checked Then
            Me.lblInfoProgTreino1.Text = Me.lblResProgSimples.Text
        ElseIf rbtnProgComp.Checked Then
            Me.lblInfoProgTreino1.Text = Me.lblResProgComp1.Text
            Me.lblInfoProgTreino2.Text = Me.lblResProgComp2.Text
        End If
    End Sub

    ''' <summary>
    ''' Returns controls and backing fields to their default values. Many assignments here change
    ''' Checked, SelectedIndex or Text, so the matching handlers in this class run during the reset.
    ''' The explicit field and visibility assignments keep the final state right even when a handler
    ''' does not fire because the value was already set.
    ''' </summary>
    Private Sub ResetForm()
        Me.txtTitulo.Clear()
        ' The duration defaults are one time unit with no reinforcement criterion. The panel and
        ' the "OU" label are set directly as well, because chkbTempoDur_CheckedChanged only runs
        ' when Checked actually changes.
        Me.chkbTempoDur.Checked = True
        Me.txtDurTempo.Text = "1"
        Me.pnlDurtempo.Visible = True
        Me.chkbDurReforco.Checked = False
        Me.txtDurReforco.Text = "1"
        Me.pnlDurReforco.Visible = False
        Me.lblOUdur.Visible = False

        Me.lblResTitulo.ResetText()
        Me.lblResDuracaoTempo.Text = "Tempo: 0h 01m"
        Me.lblResDuracaoReforco.ResetText()
        Me.lblResTipoProg.ResetText()
        Me.lblResProgSimples.ResetText()
        Me.pnlResumoSimples.Visible = False
        Me.pnlResumoComp.Visible = False
        Me.pnlPreviewSimples.BackColor = SystemColors.Control
        Me.btnPreviewOpSimples.BackColor = SystemColors.Control
        Me.btnPreviewRCSimples.BackColor = SystemColors.Control
        Me.lblPreviewInstrucaoSimples.Visible = False

        ' Unchecking training fires InsereTabTreino, which removes the training tab and calls
        ' AtualizaResumo. Unchecking the program radios then fires rbtnProgSimples_CheckedChanged,
        ' which strips the program tabs.
        Me.chkbTreino.Checked = False
        Me.rbtnProgSimples.Checked = False
        Me.rbtnProgComp.Checked = False
        Me.lblResLHSimples.Visible = False

        ' The program tab goes first. The remaining component, sequence and training tabs are
        ' removed near the end, after their controls are reset.
        Me.tabctrlProgramas.TabPages.Remove(Me.tbpgProg1)
        Me.pnlELOIniTand1.Visible = False
        Me.chkbTandem1.Checked = False
        ' SelectedIndex -1 clears the tandem choice. cbProgEloIniTandem_SelectedIndexChanged then
        ' hides both the fixed-value box and the list button.
        Me.cbProgEloIniTandem1.SelectedIndex = -1
        Me.txtValorProgFixoELOIniTand1.Clear()
        Me.pnlFixo1.Visible = False
        Me.txtValorFixo1.Clear()

        Me.pnlLimitedHold1.Visible = False
        Me.chkbLH1.Checked = False
        Me.txtLH1.Clear()

        Me.pnlListaValoresVar1.Visible = False

        'DRH
        Me.pnlDRH1.Visible = False
        Me.txtDRHNresp1.Clear()
        Me.txtDRHTempo1.Clear()

        ' Each checkbox is set together with its flag. The CheckedChanged handlers also copy
        ' Checked into the flag, but only fire on a change, so setting the flag here keeps the two
        ' in step when the box was already checked.
        Me.chkbPainelPonto1.Checked = True
        Me.blnPainelpontos1 = True
        Me.chkbRespostaConsumacao1.Checked = True
        Me.blnRespConsumacao1 = True
        Me.chkbCrono1.Checked = True
        Me.blnChrono1 = True

        Me.chkbTempoLimiteRespCons1.Checked = False
        Me.txtTempoLimiteRC1.Enabled = False
        Me.chkbImagemRC1.Checked = False
        Me.btnListaImagens1.Enabled = False
        ' Points is the default reward type, and it pairs with blnTipopontos1 = False. The
        ' increment text starts at "1" with the points caption.
        Me.rbtnPontos1.Checked = True
        Me.blnTipopontos1 = False
        Me.rbtnMonetario1.Checked = False
        Me.txtIncrementoPontos1.Text = "1"
        Me.lblInfotipoPontos1.Text = "pontos a cada reforço"

        Me.chkbCusto1.Checked = False
        Me.txtCusto1.Clear()
        Me.txtCusto1.Enabled = False

        ' The instruction box is disabled and refilled with placeholder text. strTextoInstrucao1
        ' is cleared further down, and it only gets text again through txtInstrucao1_Validated
        ' once instructions are enabled.
        Me.chkbInstrucao1.Checked = False
        Me.txtInstrucao1.Enabled = False
        Me.txtInstrucao1.BackColor = SystemColors.Window
        Me.txtInstrucao1.ForeColor = Color.Black
        Me.txtInstrucao1.Text = "Texto para Instrução durante a sessão."
        Me.btnCorFundoInstrucao1.Enabled = False
        Me.btnFonteInstrucao1.Enabled = False
        Me.lblResLHComp1.Visible = False

        ' Component 2 is reset the same way as component 1, so both components start from
        ' identical defaults.
        Me.pnlELOIniTand2.Visible = False
        Me.chkbTandem2.Checked = False
        Me.cbProgEloIniTandem2.SelectedIndex = -1
        Me.txtValorProgFixoELOIniTand2.Clear()
        Me.pnlFixo2.Visible = False
        Me.txtValorFixo2.Clear()

        Me.pnlLimitedHold2.Visible = False
        Me.chkbLH2.Checked = False
        Me.txtLH2.Clear()

        Me.pnlListaValoresVar2.Visible = False

        Me.pnlDRH2.Visible = False
        Me.txtDRHNresp2.Clear()
        Me.txtDRHTempo2.Clear()

        Me.chkbPainelPonto2.Checked = True
        Me.blnPainelpontos2 = True
        Me.chkbRespostaConsumacao2.Checked = True
        Me.blnRespConsumacao2 = True
        Me.chkbCrono2.Checked = True
        Me.blnChrono2 = True

        Me.chkbTempoLimiteRespCons2.Checked = False
        Me.txtTempoLimiteRC2.Enabled = False
        Me.chkbImagemRC2.Checked = False
        Me.btnListaImagens2.Enabled = False
        Me.rbtnPontos2.Checked = True
        Me.rbtnMonetario2.Checked = False
        Me.txtIncrementoPontos2.Text = "1"
        Me.lblInfotipoPontos2.Text = "pontos a cada reforço"

        Me.chkbCusto2.Checked = False
        Me.txtCusto2.Clear()
        Me.txtCusto2.Enabled = False

        Me.chkbInstrucao2.Checked = False
        Me.txtInstrucao2.Enabled = False
        Me.txtInstrucao2.BackColor = SystemColors.Window
        Me.txtInstrucao2.ForeColor = Color.Black
        Me.txtInstrucao2.Text = "Texto para Instrução durante a sessão."
        Me.btnCorFundoInstrucao2.Enabled = False
        Me.btnFonteInstrucao2.Enabled = False
        Me.lblPreviewInstrucaoComp1.Visible = False

        Me.lblResProgComp1.ResetText()
        Me.lblResProgComp2.ResetText()
        Me.lblResLHComp2.Visible = False
        Me.lblPreviewInstrucaoComp2.Visible = False
        Me.lblInfoProgManualComp1.Visible = False
        Me.chkbManualTroca.Checked = False
        ' Clears the component order list and the switch criteria. txtCriterioTrocaTempo and
        ' txtCriterioTrocaReforco are re-enabled only by chkbTempoDur_CheckedChanged in compound
        ' mode.
        Me.lstOrdemComponentes.Items.Clear()

        Me.txtCriterioTrocaReforco.Enabled = False
        Me.txtCriterioTrocaReforco.ResetText()
        Me.txtCriterioTrocaTempo.Enabled = False
        Me.lblInfoTempoTroca.Enabled = False
        Me.txtCriterioTrocaTempo.ResetText()

        Me.chkbCarryover.Checked = False
        Me.chkbTO.Checked = False
        Me.txtTO.Enabled = False
        Me.lblInfoSegTO.Enabled = False

        Me.pnlPreviewComp1.BackColor = SystemColors.Control
        Me.pnlPreviewComp2.BackColor = SystemColors.Control

        Me.btnPreviewOpComp1.BackColor = SystemColors.Control
        Me.btnPreviewOpComp2.BackColor = SystemColors.Control
        ' The points preview goes back to a black background with blue text, matching
        ' strCorfundopontos1/2 and strCorFontepontos1/2 set below through GetHexColor.
        Me.lblPreviewPontosComp1.BackColor = Color.Black
        Me.lblPreviewPontosComp1.ForeColor = Color.Blue
        Me.lblPreviewPontosComp1.BackColor = Color.Black
        Me.lblPreviewPontosComp2.BackColor = Color.Black
        Me.lblPreviewPontosComp2.ForeColor = Color.Blue
        Me.lblPreviewPontosComp2.BackColor = Color.Black
        Me.lblPreviewInstrucaoComp1.ForeColor = SystemColors.WindowText
        Me.lblPreviewInstrucaoComp2.ForeColor = SystemColors.WindowText
        ' With these removed, no program-related tab remains until a program type is chosen again.
        Me.tabctrlProgramas.TabPages.Remove(Me.tbpgProg2)
        Me.tabctrlProgramas.TabPages.Remove(Me.tbpgSequenciaComp)
        Me.tabctrlProgramas.TabPages.Remove(Me.tbpgTreinamento)

        ' Backing fields for component 1. Colors are kept as "#RRGGBB" strings from GetHexColor,
        ' numbers return to 0, and text fields and paths to "".
        Me.intPrograma1 = 0
        Me.strValor1 = ""
        Me.strCorfundo1 = GetHexColor(Color.WhiteSmoke)
        Me.strCoroperandum1 = GetHexColor(Color.WhiteSmoke)
        Me.strCorfundopontos1 = GetHexColor(Color.Black)
        Me.strCorFontepontos1 = GetHexColor(Color.Blue)
        Me.dblCustoresposta1 = 0
        Me.blnInstrucao1 = False
        Me.strCorfundoInstrucao1 = ""
        Me.strCorFonteinstrucao1 = ""
        Me.strTextoInstrucao1 = ""
        Me.intTempolimiterc1 = 0
        Me.blnTipopontos1 = False
        Me.dblIncrementoPontos1 = 0
        Me.intLimitedHold1 = 0
        Me.strListaimagens1 = ""

        Me.intPrograma2 = 0
        Me.strValor2 = ""
        Me.strCorfundo2 = GetHexColor(Color.WhiteSmoke)
        Me.strCoroperandum2 = GetHexColor(Color.WhiteSmoke)
        Me.strCorfundopontos2 = GetHexColor(Color.Black)
        Me.strCorFontepontos2 = GetHexColor(Color.Blue)
        Me.dblCustoresposta2 = 0
        Me.blnInstrucao2 = False
        Me.strCorfundoInstrucao2 = ""
        Me.strCorFonteinstrucao2 = ""
        Me.strTextoInstrucao2 = ""
        Me.intTempolimiterc2 = 0
        Me.blnTipopontos2 = False
        Me.dblIncrementoPontos2 = 0
        Me.intLimitedHold2 = 0
        Me.strListaimagens2 = ""

        Me.blnCarryOver = False
        Me.blnTimeOut = False
        Me.intTimeOut = 0
        ' The initial instruction defaults to a black background with WhiteSmoke text. The summary
        ' label is set to "NÃO" directly, whereas AtualizaResumo derives it from
        ' objCadCfgSessao.InstrucaoInicial.
        Me.strCorFonteInstrucaoInicial = GetHexColor(Color.WhiteSmoke)
        Me.strCorFundoInstrucaoInicial = GetHexColor(Color.Black)
        Me.strTextoInstrucaoInicial = ""
        Me.lblResInstrucaoIni.Text = "NÃO"
    End Sub

    ''' <summary>
    ''' Handles both program radios, so one switch raises the event for the radio turning off and
    ''' for the one turning on. All four pages are removed before any are added, so each run
    ''' rebuilds the tabs from scratch in a fixed order, and the result depends only on the final
    ''' radio state.
    ''' </summary>
    Private Sub rbtnProgSimples_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnProgSimples.CheckedChanged, rbtnProgComp.CheckedChanged
        Me.tabctrlProgramas.TabPages.Remove(Me.tbpgProg1)
        Me.tabctrlProgramas.TabPages.Remove(Me.tbpgProg2)
        Me.tabctrlProgramas.TabPages.Remove(Me.tbpgSequenciaComp)
        Me.tabctrlProgramas.TabPages.Remove(Me.tbpgTreinamento)
        If rbtnProgSimples.Checked = True Then
            ' In simple mode only the first program tab is shown, titled "Programa Simples". In
            ' compound mode the same page is renamed "Componente 1" and joined by component 2 and
            ' the sequence tab.
            Me.tabctrlProgramas.TabPages.Add(Me.tbpgProg1)
            Me.tbpgProg1.Text = "Programa Simples"
            ' Types 1 and 2 are written here. AtualizaResumo turns them into the type label text.
            Me.objCadCfgSessao.TipoPrograma = 1
        ElseIf rbtnProgComp.Checked = True Then
            Me.tabctrlProgramas.TabPages.Add(Me.tbpgProg1)
            Me.tabctrlProgramas.TabPages.Add(Me.tbpgProg2)
            Me.tabctrlProgramas.TabPages.Add(Me.tbpgSequenciaComp)
            Me.tbpgProg1.Text = "Componente 1"
            Me.objCadCfgSessao.TipoPrograma = 2
        End If
        ' Both branches refresh the summary, because InsereTabTreino ends by calling
        ' AtualizaResumo itself.
        If Me.chkbTreino.Checked = True Then
            Me.InsereTabTreino()
        Else
            Me.AtualizaResumo()
        End If
    End Sub

    ''' <summary>
    ''' Adds or removes the training tab from chkbTreino's state. It is added after the program
    ''' tabs, so it shows last. The second training panel is visible only in compound mode. The
    ''' order here is tab, then enabling rules, then summary.
    ''' </summary>
    Private Sub InsereTabTreino()
        Me.pnlTreino2.Visible = rbtnProgComp.Checked
        If Me.chkbTreino.Checked Then
            Me.tabctrlProgramas.TabPages.Add(Me.tbpgTreinamento)
        Else
            Me.tabctrlProgramas.TabPages.Remove(Me.tbpgTreinamento)
        End If
        Me.HabilitaTreino()
        Me.AtualizaResumo()
    End Sub

    Private Sub chkbTreino_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbTreino.CheckedChanged
        Me.InsereTabTreino()
    End Sub

    ''' <summary>
    ''' Handles both duration checkboxes. The "OU" label, placed between the two criteria, shows
    ''' only when both are checked.
    ''' </summary>
    Private Sub chkbTempoDur_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbTempoDur.CheckedChanged, chkbDurReforco.CheckedChanged
        If Me.chkbDurReforco.Checked And Me.chkbTempoDur.Checked Then
            Me.lblOUdur.Visible = True
        Else
            Me.lblOUdur.Visible = False
        End If
        Me.pnlDurtempo.Visible = Me.chkbTempoDur.Checked
        Me.pnlDurReforco.Visible = Me.chkbDurReforco.Checked
        Me.lblResDuracaoReforco.Visible = Me.chkbDurReforco.Checked
        Me.lblResDuracaoTempo.Visible = Me.chkbTempoDur.Checked

        ' In compound mode the component-switch criteria follow the active duration criteria: time
        ' criterion with time duration, reinforcement criterion with reinforcement duration.
        If Me.rbtnProgComp.Checked Then
            Me.txtCriterioTrocaTempo.Enabled = Me.chkbTempoDur.Checked
            Me.txtCriterioTrocaReforco.Enabled = Me.chkbDurReforco.Checked
        End If

    End Sub

    ''' <summary>
    ''' Toggling the cost box, on or off, rewrites its text to a minimum default for the reward
    ''' type: "01" for points, "0,01" for money (comma decimal separator). Any cost already typed is
    ''' therefore replaced.
    ''' </summary>
    Private Sub chkbCusto1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbCusto1.CheckedChanged
        Me.txtCusto1.Enabled = Me.chkbCusto1.Checked
        If Me.rbtnPontos1.Checked Then
            Me.txtCusto1.Text = "01"
        ElseIf Me.rbtnMonetario1.Checked Then
            Me.txtCusto1.Text = "0,01"
        End If
    End Sub

    Private Sub chkbCusto2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbCusto2.CheckedChanged
        Me.txtCusto2.Enabled = Me.chkbCusto2.Checked
        If Me.rbtnPontos2.Checked Then
            Me.txtCusto2.Text = "01"
        ElseIf Me.rbtnMonetario2.Checked Then
            Me.txtCusto2.Text = "0,01"
        End If
    End Sub

    ''' <summary>
    ''' A confirmed folder choice stores its path for component 1. It also forces the
    ''' response-consumption time limit on and locks that checkbox, so the limit cannot be switched
    ''' off while an image folder is set. Cancelling changes nothing. Any exception is shown in full
    ''' in a critical message box.
    ''' </summary>
    Private Sub btnListaImagens1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListaImagens1.Click
        Dim dlgResultado As System.Windows.Forms.DialogResult
        ' The FolderBrowserDialog instance is shared with component 2.
        dlgResultado = FolderBrowserDialog.ShowDialog
        If dlgResultado = Windows.Forms.DialogResult.OK Then
            Try
                Me.strListaimagens1 = Me.FolderBrowserDialog.SelectedPath.ToString
                Me.chkbTempoLimiteRespCons1.Checked = True
                Me.chkbTempoLimiteRespCons1.Enabled = False
            Catch ex As Exception
                MsgBox("Erro " & vbCrLf & ex.ToString,
                       MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Erro")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same as btnListaImagens1_Click, but for component 2's path field and time-limit checkbox.
    ''' </summary>
    Private Sub btnListaImagens2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListaImagens2.Click
        Dim dlgResultado As System.Windows.Forms.DialogResult
        dlgResultado = FolderBrowserDialog.ShowDialog
        If dlgResultado = Windows.Forms.DialogResult.OK Then
            Try
                Me.strListaimagens2 = Me.FolderBrowserDialog.SelectedPath.ToString
                Me.chkbTempoLimiteRespCons2.Checked = True
                Me.chkbTempoLimiteRespCons2.Enabled = False
            Catch ex As Exception
                MsgBox("Erro " & vbCrLf & ex.ToString,
                       MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Erro")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Hides both inputs first, then shows one by index parity. Even indexes get the fixed-value
    ''' box, odd indexes get the list-generation button, and -1 shows neither. AtualizaResumo uses
    ''' the same split to choose which value appears in the tandem summary.
    ''' </summary>
    Private Sub cbProgEloIniTandem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbProgEloIniTandem1.SelectedIndexChanged
        Me.txtValorProgFixoELOIniTand1.Visible = False
        Me.btnGerarListaTandemIni1.Visible = False
        Select Case Me.cbProgEloIniTandem1.SelectedIndex
            Case 0, 2, 4, 6 : Me.txtValorProgFixoELOIniTand1.Visible = True
            Case 1, 3, 5 : Me.btnGerarListaTandemIni1.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Component 2 version of the parity rule above, using its own box and button.
    ''' </summary>
    Private Sub cbProgEloIniTandem2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbProgEloIniTandem2.SelectedIndexChanged
        Me.txtValorProgFixoELOIniTand2.Visible = False
        Me.btnGerarListaTandemIni2.Visible = False
        Select Case Me.cbProgEloIniTandem2.SelectedIndex
            Case 0, 2, 4, 6 : Me.txtValorProgFixoELOIniTand2.Visible = True
            Case 1, 3, 5 : Me.btnGerarListaTandemIni2.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Hex gives uppercase digits without leading zeros, so each channel is padded to two
    ''' characters. For example, Color.Blue (R 0, G 0, B 255) gives "0", "0", "FF" and then
    ''' "#0000FF". The alpha channel is ignored.
    ''' </summary>
    Private Function GetHexColor(ByVal colorObj As Color) As String
        Dim strRetVal As String
        Dim strR, strG, strB As String
        strR = Hex(colorObj.R)
        strG = Hex(colorObj.G)
        strB = Hex(colorObj.B)
        If Len(strR) < 2 Then strR = "0" & strR
        If Len(strG) < 2 Then strG = "0" & strG
        If Len(strB) < 2 Then strB = "0" & strB
        strRetVal = "#" & strR & strG & strB
        GetHexColor = strRetVal
    End Function

    ''' <summary>
    ''' The dialog opens on the simple preview's color. On OK, the preview of the current mode is
    ''' repainted. strCorfundo1 is updated in both modes, because the simple program and component 1
    ''' share this field.
    ''' </summary>
    Private Sub btnCorFundoSessao1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCorFundoSessao1.Click
        Me.ColorDialog.Color = Me.pnlPreviewSimples.BackColor
        If Me.ColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            If Me.rbtnProgSimples.Checked Then
                Me.pnlPreviewSimples.BackColor = Me.ColorDialog.Color
            ElseIf Me.rbtnProgComp.Checked Then
                Me.pnlPreviewComp1.BackColor = Me.ColorDialog.Color
            End If
            Me.strCorfundo1 = Me.GetHexColor(Me.ColorDialog.Color)
        End If
    End Sub

    ''' <summary>
    ''' Component 2 only exists in compound mode, so its background color always goes to the
    ''' component 2 preview and strCorfundo2.
    ''' </summary>
    Private Sub btnCorFundoSessao2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCorFundoSessao2.Click
        Me.ColorDialog.Color = Me.pnlPreviewComp2.BackColor
        If Me.ColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.pnlPreviewComp2.BackColor = Me.ColorDialog.Color
            Me.strCorfundo2 = Me.GetHexColor(Me.ColorDialog.Color)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as btnCorFundoSessao1_Click, but for the response-button (operandum) color.
    ''' strCoroperandum1 is shared by the simple program and component 1.
    ''' </summary>
    Private Sub btnCorOperandumSessao1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCorOperandumSessao1.Click
        Me.ColorDialog.Color = Me.btnPreviewOpSimples.BackColor
        If Me.ColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            If Me.rbtnProgSimples.Checked Then
                Me.btnPreviewOpSimples.BackColor = Me.ColorDialog.Color
            ElseIf Me.rbtnProgComp.Checked Then
                Me.btnPreviewOpComp1.BackColor = Me.ColorDialog.Color
            End If
            Me.strCoroperandum1 = Me.GetHexColor(Me.ColorDialog.Color)
        End If
    End Sub


    Private Sub btnCorOperandumSessao2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCorOperandumSessao2.Click
        Me.ColorDialog.Color = Me.btnPreviewOpComp2.BackColor
        If Me.ColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.btnPreviewOpComp2.BackColor = Me.ColorDialog.Color
            Me.strCoroperandum2 = Me.GetHexColor(Me.ColorDialog.Color)
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the points preview for whichever mode is active. The flag and the points
    ''' settings panel follow the checkbox in both modes.
    ''' </summary>
    Private Sub chkbPainelPonto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbPainelPonto1.CheckedChanged
        If rbtnProgSimples.Checked Then
            Me.lblPreviewPontosSimples.Visible = Me.chkbPainelPonto1.Checked
        ElseIf rbtnProgComp.Checked Then
            Me.lblPreviewPontosComp1.Visible = Me.chkbPainelPonto1.Checked
        End If
        Me.blnPainelpontos1 = Me.chkbPainelPonto1.Checked
        Me.pnlPonto1.Enabled = Me.blnPainelpontos1
    End Sub

    Private Sub chkbPainelPonto2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbPainelPonto2.CheckedChanged
        Me.lblPreviewPontosComp2.Visible = Me.chkbPainelPonto2.Checked

        Me.blnPainelpontos2 = Me.chkbPainelPonto2.Checked
        Me.pnlPonto2.Enabled = Me.blnPainelpontos2

    End Sub

    ''' <summary>
    ''' In compound mode the points preview visibility is set again from chkbPainelPonto1, so the
    ''' two previews stay consistent after this toggle.
    ''' </summary>
    Private Sub chkbRespostaConsumacao1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbRespostaConsumacao1.CheckedChanged
        Me.pnlRespConsumacao1.Enabled = Me.chkbRespostaConsumacao1.Checked
        Me.blnRespConsumacao1 = Me.chkbRespostaConsumacao1.Checked
        If Me.rbtnProgSimples.Checked Then
            Me.pnlPreviewRCSimples.Visible = Me.chkbRespostaConsumacao1.Checked
        ElseIf Me.rbtnProgComp.Checked Then
            Me.pnlPreviewRCComp1.Visible = Me.chkbRespostaConsumacao1.Checked
            Me.lblPreviewPontosComp1.Visible = Me.chkbPainelPonto1.Checked
            Me.blnRespConsumacao1 = Me.chkbRespostaConsumacao1.Checked
        End If
    End Sub


    Private Sub chkbRespostaConsumacao2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbRespostaConsumacao2.CheckedChanged
        Me.pnlRespConsumacao2.Enabled = Me.chkbRespostaConsumacao2.Checked
        Me.blnRespConsumacao2 = Me.chkbRespostaConsumacao2.Checked
        Me.pnlPreviewRCComp2.Visible = Me.chkbRespostaConsumacao2.Checked
        Me.lblPreviewPontosComp2.Visible = Me.chkbPainelPonto2.Checked
    End Sub

    ''' <summary>
    ''' Turning instructions on resets their colors to a WhiteSmoke background and black text as hex
    ''' strings. Turning them off clears both to "". Any color chosen earlier is lost either way.
    ''' </summary>
    Private Sub chkbInstrucao1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbInstrucao1.CheckedChanged
        Me.blnInstrucao1 = Me.chkbInstrucao1.Checked
        Me.btnCorFundoInstrucao1.Enabled = Me.chkbInstrucao1.Checked
        Me.btnFonteInstrucao1.Enabled = Me.chkbInstrucao1.Checked
        Me.txtInstrucao1.Enabled = Me.chkbInstrucao1.Checked
        If Me.chkbInstrucao1.Checked Then
            Me.strCorfundoInstrucao1 = GetHexColor(Color.WhiteSmoke)
            Me.strCorFonteinstrucao1 = GetHexColor(Color.Black)
        Else
            Me.strCorfundoInstrucao1 = ""
            Me.strCorFonteinstrucao1 = ""
        End If
        If Me.rbtnProgSimples.Checked Then
            Me.lblPreviewInstrucaoSimples.Visible = Me.chkbInstrucao1.Checked
        ElseIf Me.rbtnProgComp.Checked Then
            Me.lblPreviewInstrucaoComp1.Visible = Me.chkbInstrucao1.Checked
        End If
    End Sub
    ''' <summary>
    ''' Validated fires after the text box loses focus and passes validation. The text is copied
    ''' only while instructions are enabled; otherwise strTextoInstrucao1 keeps its last value.
    ''' </summary>
    Private Sub txtInstrucao1_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInstrucao1.Validated
        If Me.blnInstrucao1 Then
            Me.strTextoInstrucao1 = Me.txtInstrucao1.Text
        End If
    End Sub

    ''' <summary>
    ''' Component 2 version of chkbInstrucao1_CheckedChanged, with the same color defaults. Its
    ''' preview is always the compound one.
    ''' </summary>
    Private Sub chkbInstrucao2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbInstrucao2.CheckedChanged
        Me.blnInstrucao2 = Me.chkbInstrucao2.Checked
        Me.btnCorFundoInstrucao2.Enabled = Me.chkbInstrucao2.Checked
        Me.btnFonteInstrucao2.Enabled = Me.chkbInstrucao2.Checked
        Me.txtInstrucao2.Enabled = Me.chkbInstrucao2.Checked
        If Me.chkbInstrucao2.Checked Then
            Me.strCorfundoInstrucao2 = GetHexColor(Color.WhiteSmoke)
            Me.strCorFonteinstrucao2 = GetHexColor(Color.Black)
        Else
            Me.strCorfundoInstrucao2 = ""
            Me.strCorFonteinstrucao2 = ""
        End If
        Me.lblPreviewInstrucaoComp2.Visible = Me.chkbInstrucao2.Checked
    End Sub
    ''' <summary>
    ''' Copies component 2's instruction text under the same rule: only while blnInstrucao2 is set.
    ''' </summary>
    Private Sub txtInstrucao2_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInstrucao2.Validated
        If Me.blnInstrucao2 Then
            Me.strTextoInstrucao2 = Me.txtInstrucao2.Text
        End If
    End Sub

End Class
