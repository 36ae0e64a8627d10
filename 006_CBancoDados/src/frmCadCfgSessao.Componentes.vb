' Event handlers for the session-configuration form: the user picks a schedule for each of two
' components, arranges the order in which the components alternate, sets colors and point types,
' and draws value lists through the ClassSortValues.FrmSorteio dialog. Most handlers copy control
' state into form-level fields, such as intPrograma1/2, strValor1/2, strListaValor1/2, the colour
' strings and the boolean flags, and then call AtualizaResumo so the summary panels follow each
' change. The order list relies on strComp1 and strComp2, which only tbpgSequenciaComp_Enter
' fills, so that tab must be entered before either ordering button is used. intI is not declared
' in any method here and is shared by the random ordering loop and Verifica3. CadastrarSessao does
' the final save, and the result decides blnIniciarSessao before the form closes.
Imports ClassSortValues
Partial Public Class frmCadCfgSessao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the two list captions used by the ordering buttons and checks that at least one
    ''' session-ending criterion can be used. Each caption is the component's program summary, or
    ''' "Não Selecionado" when that summary is empty.
    ''' </summary>
    Private Sub tbpgSequenciaComp_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbpgSequenciaComp.Enter
        strComp1 = "Comp 1 - "
        strComp2 = "Comp 2 - "
        ' In VB an empty string compares equal to Nothing, so an empty label text also takes the
        ' "Não Selecionado" branch.
        If lblResProgComp1.Text <> Nothing Then
            strComp1 &= lblResProgComp1.Text
        Else
            strComp1 &= "Não Selecionado"
        End If

        If lblResProgComp2.Text <> Nothing Then
            strComp2 &= lblResProgComp2.Text
        Else
            strComp2 &= "Não Selecionado"
        End If

        ' A criterion box is switched only when its duration checkbox is checked, and it is
        ' enabled only if the typed duration is numeric. When the checkbox is unchecked, the box
        ' keeps whatever enabled state it had before.
        If chkbTempoDur.Checked Then
            If IsNumeric(txtDurTempo.Text) Then
                txtCriterioTrocaTempo.Enabled = True
                lblInfoTempoTroca.Enabled = True
            Else
                txtCriterioTrocaTempo.Enabled = False
                lblInfoTempoTroca.Enabled = False
            End If
        End If
        If chkbDurReforco.Checked Then
            If IsNumeric(txtDurReforco.Text) Then
                txtCriterioTrocaReforco.Enabled = True
            Else
                txtCriterioTrocaReforco.Enabled = False
            End If
        End If
        ' The warning appears when neither criterion box is enabled after the checks above, for
        ' example when both checkboxes are unchecked and both boxes were disabled earlier.
        If (txtCriterioTrocaTempo.Enabled Or txtCriterioTrocaReforco.Enabled) = False Then
            MsgBox("Escolha um critério para término da Sessão da Experimental.")
        End If
    End Sub

    Private Sub txtCriterioTrocaTempo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCriterioTrocaTempo.Validated

    End Sub
    Private Sub txtCriterioTrocaReforco_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCriterioTrocaReforco.Validated

    End Sub

    ''' <summary>
    ''' Fills the order list with a strict alternation that starts with component 1, with N entries
    ''' of each component, where N is read from lblNumTrocaAutoComp1. For N = 2 the list becomes
    ''' Comp 1, Comp 2, Comp 1, Comp 2.
    ''' </summary>
    Private Sub btnAlternacaoSimples_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAlternacaoSimples.Click
        ' Leaving manual mode copies the automatic counts into the manual labels. Unchecking the
        ' box also raises chkbManualTroca_CheckedChanged, which hides the manual controls and
        ' clears the list before it is rebuilt below.
        If chkbManualTroca.Checked Then
            lblDecComp1.Text = lblNumTrocaAutoComp1.Text
            lblDecComp2.Text = lblNumTrocaAutoComp2.Text
            chkbManualTroca.Checked = False
        End If
        lstOrdemComponentes.Items.Clear()
        ' CInt needs lblNumTrocaAutoComp1 to hold an integer. The loop runs 2N times (index 0 to
        ' 2N-1), and even indexes get component 1.
        For intI = 0 To (CInt(lblNumTrocaAutoComp1.Text) * 2) - 1
            If intI Mod 2 = 0 Then
                lstOrdemComponentes.Items.Add(strComp1)
            Else
                lstOrdemComponentes.Items.Add(strComp2)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds a random order with equal counts of both components, since both counters start from
    ''' lblNumTrocaAutoComp1. intSeqJog1/intSeqJog2 hold the length of the current run of each
    ''' component, and a pick is refused once a run reaches 3.
    ''' </summary>
    Private Sub btnSorteioOrdem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSorteioOrdem.Click
        lstOrdemComponentes.Items.Clear()
        Dim intJog1, intJog2, intSeqJog1, intSeqJog2 As Integer
        intJog1 = CInt(lblNumTrocaAutoComp1.Text)
        intJog2 = intJog1
        intSeqJog1 = 0
        intSeqJog2 = 0
        Do While intJog1 > 0 Or intJog2 > 0
            Randomize()
            ' Int(10*Rnd()+1) gives 1 to 10, and Mod 2 maps five of those values to 0 and five to
            ' 1, so component 1 is tried first on about half the passes. Randomize reseeds from
            ' the timer on every pass.
            intI = CInt(Int(10 * Rnd() + 1)) Mod 2
            ' Component 1 is added only on a 0 draw, while items remain and its run is under 3.
            ' Otherwise component 2 is tried under the same run limit. When neither condition
            ' holds, the pass adds nothing and the loop draws again.
            If intI Mod 2 = 0 And intJog1 > 0 And intSeqJog1 < 3 Then
                lstOrdemComponentes.Items.Add(strComp1)
                intJog1 -= 1
                intSeqJog1 += 1
                intSeqJog2 = 0
            ElseIf intJog2 > 0 And intSeqJog2 < 3 Then
                lstOrdemComponentes.Items.Add(strComp2)
                intJog2 -= 1
                intSeqJog2 += 1
                intSeqJog1 = 0
            End If
            ' Catch-up step: once the remaining counts differ by more than 2, an extra entry of
            ' the component with more left is appended right away. For example, with 5 and 2 left,
            ' component 1 is added, leaving 4 and 2. This step ignores the run limit of 3.
            If Math.Abs(intJog1 - intJog2) > 2 Then
                If intJog1 > intJog2 Then
                    lstOrdemComponentes.Items.Add(strComp1)
                    intJog1 -= 1
                    intSeqJog1 += 1
                    intSeqJog2 = 0
                Else
                    lstOrdemComponentes.Items.Add(strComp2)
                    intJog2 -= 1
                    intSeqJog2 += 1
                    intSeqJog1 = 0
                End If
            End If
        Loop
    End Sub

    ''' <summary>
    ''' The manual-order controls follow the checkbox, and any existing order is discarded whenever
    ''' the mode changes in either direction.
    ''' </summary>
    Private Sub chkbManualTroca_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbManualTroca.CheckedChanged
        lblInfoProgManualComp1.Visible = chkbManualTroca.Checked
        lblInfoProgManualComp2.Visible = chkbManualTroca.Checked
        lblDecComp1.Visible = chkbManualTroca.Checked
        lblDecComp2.Visible = chkbManualTroca.Checked
        btnAddComp1.Visible = chkbManualTroca.Checked
        btnAddComp2.Visible = chkbManualTroca.Checked
        If lstOrdemComponentes.Items.Count > 0 Then
            lstOrdemComponentes.Items.Clear()
        End If
    End Sub

    Private Sub chkbTO_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbTO.CheckedChanged
        txtTO.Enabled = chkbTO.Checked
        lblInfoSegTO.Enabled = chkbTO.Checked
    End Sub

    ''' <summary>
    ''' Moves the selected entry up one place by swapping it with the entry above, using the list's
    ''' Tag as a temporary slot, then moves the selection so it stays on the moved item. Nothing
    ''' moves when the first item or no item is selected, but Verifica3 still runs.
    ''' </summary>
    Private Sub btnSobeValor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSobeValor.Click
        If lstOrdemComponentes.SelectedIndex > 0 Then
            lstOrdemComponentes.Tag = lstOrdemComponentes.Items(lstOrdemComponentes.SelectedIndex - 1)
            lstOrdemComponentes.Items(lstOrdemComponentes.SelectedIndex - 1) = lstOrdemComponentes.Items(lstOrdemComponentes.SelectedIndex)
            lstOrdemComponentes.Items(lstOrdemComponentes.SelectedIndex) = lstOrdemComponentes.Tag
            lstOrdemComponentes.SetSelected(lstOrdemComponentes.SelectedIndex - 1, True)
        End If
        ' When the move creates a run that is too long, clicking the down button swaps the item
        ' back to where it was before the message is shown.
        If Verifica3() Then
            btnDesceValor.PerformClick()
            MsgBox("Operação não permitida. A sequência excede 3 valores iguais consecutivos.")
        End If
    End Sub

    ''' <summary>
    ''' Mirror of btnSobeValor_Click: swaps the selected entry with the one below. The range check
    ''' stops the last item, or no selection, from moving.
    ''' </summary>
    Private Sub btnDesceValor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDesceValor.Click
        If lstOrdemComponentes.SelectedIndex >= 0 AndAlso lstOrdemComponentes.SelectedIndex < lstOrdemComponentes.Items.Count - 1 Then
            lstOrdemComponentes.Tag = lstOrdemComponentes.Items(lstOrdemComponentes.SelectedIndex + 1)
            lstOrdemComponentes.Items(lstOrdemComponentes.SelectedIndex + 1) = lstOrdemComponentes.Items(lstOrdemComponentes.SelectedIndex)
            lstOrdemComponentes.Items(lstOrdemComponentes.SelectedIndex) = lstOrdemComponentes.Tag
            lstOrdemComponentes.SetSelected(lstOrdemComponentes.SelectedIndex + 1, True)
        End If
        ' An offending move is undone through the up button, so each button acts as the other's
        ' undo.
        If Verifica3() Then
            btnSobeValor.PerformClick()
            MsgBox("Operação não permitida. A sequência excede 3 valores iguais consecutivos.")
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the order list contains four or more identical entries in a row. It
    ''' compares each entry's text with the previous one and counts consecutive matches, and three
    ''' matches in a row mean four equal entries. For Comp 1 ×4 the count reaches 1, 2, 3 and the
    ''' loop stops early with True. For Comp 1, Comp 1, Comp 1, Comp 2 the count reaches 2 and then
    ''' resets to 0.
    ''' </summary>
    Private Function Verifica3() As Boolean
        Dim intA As Integer = 0
        Verifica3 = False
        intI = 1
        ' A list with zero or one item never enters the loop and returns False.
        Do While intA < 3 And intI <= lstOrdemComponentes.Items.Count - 1
            If lstOrdemComponentes.Items(intI).ToString = lstOrdemComponentes.Items(intI - 1).ToString Then
                intA += 1
            Else
                intA = 0
            End If
            intI += 1
        Loop
        If intA = 3 Then
            Verifica3 = True
        End If
    End Function

    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ResetForm()
    End Sub

    ''' <summary>
    ''' Titles must be unique against lstTitulos. FindStringExact matches the whole text without
    ''' regard to case. A duplicate keeps focus in the box and is not stored in objCadCfgSessao.
    ''' </summary>
    Private Sub txtTitulo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitulo.Validated
        If lstTitulos.FindStringExact(txtTitulo.Text) <> -1 Then
            txtTitulo.Focus()
            txtTitulo.SelectAll()
            MsgBox("Título já cadastrado. Escolha outro.")
        Else
            objCadCfgSessao.Titulo = txtTitulo.Text
            AtualizaResumo()
        End If
    End Sub

    Private Sub txtDurTempo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDurTempo.Validated
        AtualizaResumo()
    End Sub

    Private Sub txtDurReforco_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDurReforco.Validated
        AtualizaResumo()
    End Sub

    ''' <summary>
    ''' ResetForm runs first, so the experimenter and participant labels set next are not
    ''' overwritten by the reset.
    ''' </summary>
    Private Sub frmCadCfgSessao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ResetForm()
        lblInfoExperimentador.Text = strNomeExp
        lblInfoParticipante.Text = strNickPart
    End Sub

    ''' <summary>
    ''' The handler runs after Checked has changed but before the panel's visibility is updated. A
    ''' hidden panel therefore means the tandem is being switched on, and its inputs are cleared
    ''' before the panel is shown at the end.
    ''' </summary>
    Private Sub chkbTandem1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbTandem1.CheckedChanged
        If pnlELOIniTand1.Visible = False Then
            cbProgEloIniTandem1.SelectedItem = -1
            btnGerarListaTandemIni1.Visible = False
            txtValorProgFixoELOIniTand1.ResetText()
            txtValorProgFixoELOIniTand1.Visible = False
        End If
        AtualizaResumo()
        pnlELOIniTand1.Visible = chkbTandem1.Checked
    End Sub

    Private Sub chkbTandem2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbTandem2.CheckedChanged
        If pnlELOIniTand2.Visible = False Then
            cbProgEloIniTandem2.SelectedItem = -1
            btnGerarListaTandemIni2.Visible = False
            txtValorProgFixoELOIniTand2.ResetText()
            txtValorProgFixoELOIniTand2.Visible = False
        End If
        AtualizaResumo()
        pnlELOIniTand2.Visible = chkbTandem2.Checked
    End Sub

    ''' <summary>
    ''' Shared handler for the ten schedule radio buttons of component 1. CheckedChanged fires for
    ''' both the button losing the check and the one gaining it, so this runs twice per switch. Each
    ''' run first hides and clears every schedule-specific input, then sets up only the checked
    ''' schedule.
    ''' </summary>
    Private Sub rbtnCRF1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnCRF1.CheckedChanged, rbtnFI1.CheckedChanged, rbtnFR1.CheckedChanged, rbtnVI1.CheckedChanged, rbtnVR1.CheckedChanged, rbtnVT1.CheckedChanged, rbtnFT1.CheckedChanged, rbtnDRL1.CheckedChanged, rbtnDRH1.CheckedChanged, rbtnExtincao1.CheckedChanged
        pnlFixo1.Visible = False
        txtValorFixo1.ResetText()
        lblSegFixo1.Visible = False
        pnlLimitedHold1.Visible = False
        ' Unchecking chkbLH1 raises chkbLH1_CheckedChanged when it was checked. That handler
        ' resets the Limited Hold summary label and disables txtLH1.
        chkbLH1.Checked = False
        txtLH1.ResetText()
        pnlListaValoresVar1.Visible = False
        pnlDRH1.Visible = False
        txtDRHNresp1.ResetText()
        txtDRHTempo1.ResetText()
        ' Program codes set below: CRF 1, Extinção 2, FR 3, VR 4, FI 5, VI 6, DRL 7, DRH 8, FT 9,
        ' VT 10. With no radio checked the code stays 0.
        intPrograma1 = 0
        If rbtnCRF1.Checked Then
            intPrograma1 = 1
        ElseIf rbtnExtincao1.Checked Then
            intPrograma1 = 2
        ElseIf rbtnFR1.Checked Then
            ' The shared fixed-value panel is moved to a set position for each schedule.
            ' lblSegFixo1 is shown for FI, FT and DRL and hidden for FR.
            pnlFixo1.Top = 55
            pnlFixo1.Left = 120
            pnlFixo1.Visible = True
            lblSegFixo1.Visible = False
            intPrograma1 = 3
        ElseIf rbtnFI1.Checked Then
            pnlFixo1.Top = 85
            pnlFixo1.Left = 120
            pnlFixo1.Visible = True
            ' For FI, the Limited Hold panel is placed lower (Top 108 instead of 67) while the
            ' tandem panel is visible.
            If pnlELOIniTand1.Visible Then
                pnlLimitedHold1.Top = 108
            Else
                pnlLimitedHold1.Top = 67
            End If
            pnlLimitedHold1.Left = 220
            pnlLimitedHold1.Visible = True
            lblSegFixo1.Visible = True
            intPrograma1 = 5
        ElseIf rbtnFT1.Checked Then
            pnlFixo1.Top = 108
            pnlFixo1.Left = 120
            pnlFixo1.Visible = True
            lblSegFixo1.Visible = True
            intPrograma1 = 9
        ElseIf rbtnDRL1.Checked Then
            pnlFixo1.Top = 125
            pnlFixo1.Left = 120
            pnlFixo1.Visible = True
            pnlLimitedHold1.Top = 108
            pnlLimitedHold1.Left = 215
            pnlLimitedHold1.Visible = True
            lblSegFixo1.Visible = True
            intPrograma1 = 7
        ElseIf rbtnVT1.Checked Then
            pnlListaValoresVar1.Top = 145
            pnlListaValoresVar1.Left = 140
            pnlListaValoresVar1.Visible = True
            intPrograma1 = 10
        ElseIf rbtnVI1.Checked Then
            pnlListaValoresVar1.Top = 170
            pnlListaValoresVar1.Left = 140
            pnlListaValoresVar1.Visible = True
            pnlLimitedHold1.Top = 160
            pnlLimitedHold1.Left = 315
            pnlLimitedHold1.Visible = True
            intPrograma1 = 6
        ElseIf rbtnVR1.Checked Then
            pnlListaValoresVar1.Top = 190
            pnlListaValoresVar1.Left = 140
            pnlListaValoresVar1.Visible = True
            intPrograma1 = 4
        ElseIf rbtnDRH1.Checked Then
            ' DRH uses its own panel, with a response count and a time, instead of the fixed-value
            ' panel.
            pnlDRH1.Visible = True
            intPrograma1 = 8
        End If
        AtualizaResumo()
    End Sub

    ''' <summary>
    ''' Same setup as rbtnCRF1_CheckedChanged, applied to component 2's controls, with the same
    ''' program codes stored in intPrograma2.
    ''' </summary>
    Private Sub rbtnCRF2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnCRF2.CheckedChanged, rbtnDRH2.CheckedChanged, rbtnDRL2.CheckedChanged, rbtnFI2.CheckedChanged, rbtnFR2.CheckedChanged, rbtnVI2.CheckedChanged, rbtnVR2.CheckedChanged, rbtnVT2.CheckedChanged, rbtnFT2.CheckedChanged, rbtnExtincao2.CheckedChanged
        pnlFixo2.Visible = False
        txtValorFixo2.ResetText()
        lblSegFixo2.Visible = False
        pnlLimitedHold2.Visible = False
        chkbLH2.Checked = False
        txtLH2.ResetText()
        pnlListaValoresVar2.Visible = False
        pnlDRH2.Visible = False
        txtDRHNresp2.ResetText()
        txtDRHTempo2.ResetText()
        intPrograma2 = 0
        If rbtnCRF2.Checked Then
            intPrograma2 = 1
        ElseIf rbtnExtincao2.Checked Then
            intPrograma2 = 2
        ElseIf rbtnFR2.Checked Then
            pnlFixo2.Top = 55
            pnlFixo2.Left = 120
            pnlFixo2.Visible = True
            lblSegFixo2.Visible = False
            intPrograma2 = 3
        ElseIf rbtnFI2.Checked Then
            pnlFixo2.Top = 85
            pnlFixo2.Left = 120
            pnlFixo2.Visible = True
            If pnlELOIniTand2.Visible Then
                pnlLimitedHold2.Top = 108
            Else
                pnlLimitedHold2.Top = 67
            End If
            pnlLimitedHold2.Visible = True
            lblSegFixo2.Visible = True
            intPrograma2 = 5
        ElseIf rbtnFT2.Checked Then
            pnlFixo2.Top = 108
            pnlFixo2.Left = 120
            pnlFixo2.Visible = True
            lblSegFixo2.Visible = True
            intPrograma2 = 9
        ElseIf rbtnDRL2.Checked Then
            pnlFixo2.Top = 125
            pnlFixo2.Left = 120
            pnlFixo2.Visible = True
            pnlLimitedHold2.Top = 108
            pnlLimitedHold2.Left = 215
            pnlLimitedHold2.Visible = True
            lblSegFixo2.Visible = True
            intPrograma2 = 7
        ElseIf rbtnVT2.Checked Then
            pnlListaValoresVar2.Top = 145
            pnlListaValoresVar2.Left = 140
            pnlListaValoresVar2.Visible = True
            intPrograma2 = 10
        ElseIf rbtnVI2.Checked Then
            pnlListaValoresVar2.Top = 170
            pnlListaValoresVar2.Left = 140
            pnlListaValoresVar2.Visible = True
            pnlLimitedHold2.Top = 160
            pnlLimitedHold2.Left = 315
            pnlLimitedHold2.Visible = True
            intPrograma2 = 6
        ElseIf rbtnVR2.Checked Then
            pnlListaValoresVar2.Top = 190
            pnlListaValoresVar2.Left = 140
            pnlListaValoresVar2.Visible = True
            intPrograma2 = 4
        ElseIf rbtnDRH2.Checked Then
            pnlDRH2.Visible = True
            intPrograma2 = 8
        End If
        AtualizaResumo()
    End Sub

    ''' <summary>
    ''' These checkbox handlers only mirror their state into form-level flags that other code reads.
    ''' </summary>
    Private Sub chkbCrono1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbCrono1.CheckedChanged
        blnChrono1 = chkbCrono1.Checked
    End Sub
    Private Sub chkbCrono2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbCrono2.CheckedChanged
        blnChrono2 = chkbCrono2.Checked
    End Sub
    Private Sub chkbOperandum1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbOperandum1.CheckedChanged
        blnManteroperandum1 = chkbOperandum1.Checked
    End Sub
    Private Sub chkbOperandum2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbOperandum2.CheckedChanged
        blnManteroperandum2 = chkbOperandum2.Checked
    End Sub
    ''' <summary>
    ''' Unchecking the consecutive-response time limit zeroes intTempolimiterc1 and puts "01" back
    ''' in the box. The box is enabled only while the checkbox is checked.
    ''' </summary>
    Private Sub chkbTempoLimiteRespCons1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbTempoLimiteRespCons1.CheckedChanged
        txtTempoLimiteRC1.Enabled = chkbTempoLimiteRespCons1.Checked
        If chkbTempoLimiteRespCons1.Checked = False Then
            intTempolimiterc1 = 0
            txtTempoLimiteRC1.Text = "01"
        End If
    End Sub

    Private Sub chkbTempoLimiteRespCons2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbTempoLimiteRespCons2.CheckedChanged
        txtTempoLimiteRC2.Enabled = chkbTempoLimiteRespCons2.Checked
        If chkbTempoLimiteRespCons2.Checked = False Then
            intTempolimiterc2 = 0
            txtTempoLimiteRC2.Text = "01"
        End If
    End Sub

    ''' <summary>
    ''' Unchecking the image option re-enables the time-limit checkbox for component 1. Checking it
    ''' only enables the image-list button.
    ''' </summary>
    Private Sub chkbImagemRC1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbImagemRC1.CheckedChanged
        btnListaImagens1.Enabled = chkbImagemRC1.Checked
        If chkbImagemRC1.Checked = False Then
            chkbTempoLimiteRespCons1.Enabled = True
        End If
    End Sub

    Private Sub chkbImagemRC2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbImagemRC2.CheckedChanged
        btnListaImagens2.Enabled = chkbImagemRC2.Checked
        If chkbImagemRC2.Checked = False Then
            chkbTempoLimiteRespCons2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The colour dialog starts from the simple-mode preview colour. The chosen colour goes to the
    ''' simple or component-1 preview, depending on the program mode, and is kept as a hex string
    ''' through GetHexColor. Cancelling the dialog changes nothing.
    ''' </summary>
    Private Sub btnCorFundoPonto1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCorFundoPonto1.Click
        ColorDialog.Color = lblPreviewPontosSimples.BackColor
        If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If rbtnProgSimples.Checked Then
                lblPreviewPontosSimples.BackColor = ColorDialog.Color
            ElseIf rbtnProgComp.Checked Then
                lblPreviewPontosComp1.BackColor = ColorDialog.Color
            End If
            strCorfundopontos1 = GetHexColor(ColorDialog.Color)
        End If
    End Sub

    ''' <summary>
    ''' Component 2 has only the compound preview, so the dialog is seeded from it and writes back
    ''' to it.
    ''' </summary>
    Private Sub btnCorFundoPonto2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCorFundoPonto2.Click
        ColorDialog.Color = lblPreviewPontosComp2.BackColor
        If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lblPreviewPontosComp2.BackColor = ColorDialog.Color
            strCorfundopontos2 = GetHexColor(ColorDialog.Color)
        End If
    End Sub

    Private Sub btnFontePonto1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFontePonto1.Click
        ColorDialog.Color = lblPreviewPontosSimples.ForeColor
        If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If rbtnProgSimples.Checked Then
                lblPreviewPontosSimples.ForeColor = ColorDialog.Color
            ElseIf rbtnProgComp.Checked Then
                lblPreviewPontosComp1.ForeColor = ColorDialog.Color
            End If
            strCorFontepontos1 = GetHexColor(ColorDialog.Color)
        End If
    End Sub

    Private Sub btnFontePonto2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFontePonto2.Click
        ColorDialog.Color = lblPreviewPontosComp2.ForeColor
        If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lblPreviewPontosComp2.ForeColor = ColorDialog.Color
            strCorFontepontos2 = GetHexColor(ColorDialog.Color)
        End If
    End Sub

    ''' <summary>
    ''' Handles both radio buttons of component 1. blnTipopontos1 is True when "Pontos" is not
    ''' checked, which means monetary mode: the increment becomes "0,01" with a comma decimal
    ''' separator, and it becomes "1" in points mode.
    ''' </summary>
    Private Sub rbtnPontos1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnPontos1.CheckedChanged, rbtnMonetario1.CheckedChanged
        blnTipopontos1 = rbtnPontos1.Checked = False
        If blnTipopontos1 Then
            txtIncrementoPontos1.Text = "0,01"
            lblInfotipoPontos1.Text = "(R$) a cada reforço"
        Else
            txtIncrementoPontos1.Text = "1"
            lblInfotipoPontos1.Text = "(pontos) a cada reforço"
        End If
        ' Mirrors the choice into component 2. That fires rbtnPontos2_CheckedChanged, which
        ' mirrors it back, but setting Checked to its current value raises no event, so the
        ' exchange stops after one round.
        rbtnPontos2.Checked = rbtnPontos1.Checked
    End Sub

    Private Sub rbtnPontos2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnPontos2.CheckedChanged, rbtnMonetario2.CheckedChanged
        blnTipopontos2 = rbtnPontos2.Checked = False
        If blnTipopontos2 Then
            txtIncrementoPontos2.Text = "0,01"
            lblInfotipoPontos2.Text = "(R$) a cada reforço"
        Else
            txtIncrementoPontos2.Text = "1"
            lblInfotipoPontos2.Text = "(pontos) a cada reforço"
        End If
        rbtnPontos1.Checked = rbtnPontos2.Checked
    End Sub

    ''' <summary>
    ''' Same pattern as the point colours: seeded from the simple-mode preview, applied to the
    ''' preview for the current program mode, and saved as a hex string.
    ''' </summary>
    Private Sub btnCorFundoInstrucao1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCorFundoInstrucao1.Click
        ColorDialog.Color = lblPreviewInstrucaoSimples.BackColor
        If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If rbtnProgSimples.Checked Then
                lblPreviewInstrucaoSimples.BackColor = ColorDialog.Color
            ElseIf rbtnProgComp.Checked Then
                lblPreviewInstrucaoComp1.BackColor = ColorDialog.Color
            End If
            strCorfundoInstrucao1 = GetHexColor(ColorDialog.Color)
        End If
    End Sub

    Private Sub btnCorFundoInstrucao2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCorFundoInstrucao2.Click
        ColorDialog.Color = lblPreviewInstrucaoComp2.BackColor
        If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lblPreviewInstrucaoComp2.BackColor = ColorDialog.Color
            strCorfundoInstrucao2 = GetHexColor(ColorDialog.Color)
        End If
    End Sub

    Private Sub btnFonteInstrucao1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFonteInstrucao1.Click
        ColorDialog.Color = lblPreviewInstrucaoSimples.ForeColor
        If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If rbtnProgSimples.Checked Then
                lblPreviewInstrucaoSimples.ForeColor = ColorDialog.Color
            ElseIf rbtnProgComp.Checked Then
                lblPreviewInstrucaoComp1.ForeColor = ColorDialog.Color
            End If
            strCorFonteinstrucao1 = GetHexColor(ColorDialog.Color)
        End If
    End Sub

    Private Sub btnFonteInstrucao2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFonteInstrucao2.Click
        ColorDialog.Color = lblPreviewInstrucaoComp2.ForeColor
        If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lblPreviewInstrucaoComp2.ForeColor = ColorDialog.Color
            strCorFonteinstrucao2 = GetHexColor(ColorDialog.Color)
        End If
    End Sub

    ''' <summary>
    ''' Both program tabs share this handler, and training settings are re-applied whenever either
    ''' tab is entered while training is checked.
    ''' </summary>
    Private Sub tbpgProg1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbpgProg1.Enter, tbpgProg2.Enter
        If chkbTreino.Checked Then
            HabilitaTreino()
        End If
    End Sub

    Private Sub chkbCarryover_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbCarryover.CheckedChanged
        blnCarryOver = chkbCarryover.Checked
    End Sub

    ''' <summary>
    ''' The second training panel exists only for compound programs. The program summaries are
    ''' copied from the summary labels at the moment the tab is entered.
    ''' </summary>
    Private Sub tbpgTreinamento_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbpgTreinamento.Enter
        pnlTreino2.Visible = rbtnProgComp.Checked
        If rbtnProgSimples.Checked Then
            lblInfoProgTreino1.Text = lblResProgSimples.Text
        Else
            lblInfoProgTreino1.Text = lblResProgComp1.Text
            lblInfoProgTreino2.Text = lblResProgComp2.Text
        End If
    End Sub

    ''' <summary>
    ''' Opens the value-draw dialog and, on OK, stores its settings as a pipe-separated key|value
    ''' string. With an average of 5, 10 elements, a maximum of 0 and a minimum of 2, the result is
    ''' "AvgValue|5|NumElem|10|MinValue|2|Distribuicao|" followed by the distribution type. MaxValue
    ''' and MinValue are left out when they are not positive. Any other dialog result leaves the
    ''' stored values unchanged.
    ''' </summary>
    Private Sub btnGerarListaTandemIni1_Click(sender As System.Object, e As System.EventArgs) Handles btnGerarListaTandemIni1.Click
        Dim objSorteio As New ClassSortValues.FrmSorteio
        If objSorteio.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            strValorTand1 = "AvgValue|" & objSorteio.ValorMedio.ToString
            strResumoValorMedioTand1 = objSorteio.ValorMedio.ToString
            strValorTand1 &= "|NumElem|" & objSorteio.NumeroElementos.ToString
            If objSorteio.ValorMaximo > 0 Then
                strValorTand1 &= "|MaxValue|" & objSorteio.ValorMaximo.ToString
            End If
            If objSorteio.ValorMinimo > 0 Then
                strValorTand1 &= "|MinValue|" & objSorteio.ValorMinimo.ToString
            End If
            strValorTand1 &= "|Distribuicao|" & objSorteio.TipoDistribuicao.ToString
            Dim iNumero, I As Integer
            ' Each pass converts the whole ValoresSorteio collection, so strListaValorTand1 ends
            ' up holding one conversion of the full list. With an empty collection the loop does
            ' not run and the previous list string is kept.
            iNumero = objSorteio.ValoresSorteio.Count - 1
            For I = 0 To iNumero
                strListaValorTand1 = ConvVetorStr(objSorteio.ValoresSorteio)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same as btnGerarListaTandemIni1_Click for the second component's tandem fields. Like it,
    ''' this handler does not refresh the summary.
    ''' </summary>
    Private Sub btnGerarListaTandemIni2_Click(sender As System.Object, e As System.EventArgs) Handles btnGerarListaTandemIni2.Click
        Dim objSorteio As New ClassSortValues.FrmSorteio
        If objSorteio.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            strValorTand2 = "AvgValue|" & objSorteio.ValorMedio.ToString
            strResumoValorMedioTand2 = objSorteio.ValorMedio.ToString
            strValorTand2 &= "|NumElem|" & objSorteio.NumeroElementos.ToString
            If objSorteio.ValorMaximo > 0 Then
                strValorTand2 &= "|MaxValue|" & objSorteio.ValorMaximo.ToString
            End If
            If objSorteio.ValorMinimo > 0 Then
                strValorTand2 &= "|MinValue|" & objSorteio.ValorMinimo.ToString
            End If
            strValorTand2 &= "|Distribuicao|" & objSorteio.TipoDistribuicao.ToString
            Dim iNumero, I As Integer
            iNumero = objSorteio.ValoresSorteio.Count - 1
            For I = 0 To iNumero
                strListaValorTand2 = ConvVetorStr(objSorteio.ValoresSorteio)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same draw-and-encode steps as the tandem buttons, stored in strValor1/strListaValor1,
    ''' followed by a summary refresh because these values appear in the resumo.
    ''' </summary>
    Private Sub btnGeraListaVar1_Click(sender As System.Object, e As System.EventArgs) Handles btnGeraListaVar1.Click
        Dim objSorteio As New ClassSortValues.FrmSorteio
        If objSorteio.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            strValor1 = "AvgValue|" & objSorteio.ValorMedio.ToString
            strResumoValorMedio1 = objSorteio.ValorMedio.ToString
            strValor1 &= "|NumElem|" & objSorteio.NumeroElementos.ToString
            If objSorteio.ValorMaximo > 0 Then
                strValor1 &= "|MaxValue|" & objSorteio.ValorMaximo.ToString
            End If
            If objSorteio.ValorMinimo > 0 Then
                strValor1 &= "|MinValue|" & objSorteio.ValorMinimo.ToString
            End If
            strValor1 &= "|Distribuicao|" & objSorteio.TipoDistribuicao.ToString
            Dim iNumero, I As Integer
            iNumero = objSorteio.ValoresSorteio.Count - 1
            For I = 0 To iNumero
                strListaValor1 = ConvVetorStr(objSorteio.ValoresSorteio)
            Next
            AtualizaResumo()
        End If
    End Sub

    ''' <summary>
    ''' Component-2 version of btnGeraListaVar1_Click, writing strValor2, strResumoValorMedio2 and
    ''' strListaValor2.
    ''' </summary>
    Private Sub btnGeraListaVar2_Click(sender As System.Object, e As System.EventArgs) Handles btnGeraListaVar2.Click
        Dim objSorteio As New ClassSortValues.FrmSorteio
        If objSorteio.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            strValor2 = "AvgValue|" & objSorteio.ValorMedio.ToString
            strResumoValorMedio2 = objSorteio.ValorMedio.ToString
            strValor2 &= "|NumElem|" & objSorteio.NumeroElementos.ToString
            If objSorteio.ValorMaximo > 0 Then
                strValor2 &= "|MaxValue|" & objSorteio.ValorMaximo.ToString
            End If
            If objSorteio.ValorMinimo > 0 Then
                strValor2 &= "|MinValue|" & objSorteio.ValorMinimo.ToString
            End If
            strValor2 &= "|Distribuicao|" & objSorteio.TipoDistribuicao.ToString
            Dim iNumero, I As Integer
            iNumero = objSorteio.ValoresSorteio.Count - 1
            For I = 0 To iNumero
                strListaValor2 = ConvVetorStr(objSorteio.ValoresSorteio)
            Next
            AtualizaResumo()
        End If
    End Sub

    Private Sub txtValorProgFixoELOIniTand1_Validated(sender As System.Object, e As System.EventArgs) Handles txtValorProgFixoELOIniTand1.Validated
        AtualizaResumo()
    End Sub
    Private Sub txtValorProgFixoELOIniTand2_Validated(sender As System.Object, e As System.EventArgs) Handles txtValorProgFixoELOIniTand2.Validated
        AtualizaResumo()
    End Sub

    ''' <summary>
    ''' Updates whichever summary panel is showing, simple or compound.
    ''' </summary>
    Private Sub chkbLH1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkbLH1.CheckedChanged
        If pnlResumoSimples.Visible Then
            lblResLHSimples.Visible = chkbLH1.Checked
            ' The label is reset to its prefix here, and txtLH1_Validated writes the prefix and
            ' the typed value.
            lblResLHSimples.Text = "Limited Hold: "
        ElseIf pnlResumoComp.Visible Then
            lblResLHComp1.Visible = chkbLH1.Checked
            lblResLHComp1.Text = "Limited Hold: "
        End If
        ' txtLH1.Enabled still reflects the previous checkbox state, so an enabled box means
        ' Limited Hold is being switched off, and its value falls back to "0" before the box is
        ' disabled.
        If txtLH1.Enabled Then
            txtLH1.Text = "0"
        End If
        txtLH1.Enabled = chkbLH1.Checked
    End Sub
    ''' <summary>
    ''' Component 2 has only the compound summary label, so no panel check is needed.
    ''' </summary>
    Private Sub chkbLH2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkbLH2.CheckedChanged
        lblResLHComp2.Visible = chkbLH2.Checked
        lblResLHComp2.Text = "Limited Hold: "
        If txtLH2.Enabled Then
            txtLH2.Text = "0"
        End If
        txtLH2.Enabled = chkbLH2.Checked
    End Sub
    ''' <summary>
    ''' Writes the Limited Hold value to the summary label that chkbLH1_CheckedChanged made visible.
    ''' When neither label is visible the value is not shown.
    ''' </summary>
    Private Sub txtLH1_Validated(sender As System.Object, e As System.EventArgs) Handles txtLH1.Validated
        If lblResLHSimples.Visible Then
            lblResLHSimples.Text = "Limited Hold: " & txtLH1.Text
        ElseIf lblResLHComp1.Visible Then
            lblResLHComp1.Text = "Limited Hold: " & txtLH1.Text
        End If
    End Sub
    Private Sub txtLH2_Validated(sender As System.Object, e As System.EventArgs) Handles txtLH2.Validated
        If lblResLHComp2.Visible Then
            lblResLHComp2.Text = "Limited Hold: " & txtLH2.Text
        End If
    End Sub

    Private Sub txtValorFixo1_Validated(sender As System.Object, e As System.EventArgs) Handles txtValorFixo1.Validated
        AtualizaResumo()
    End Sub
    Private Sub txtValorFixo2_Validated(sender As System.Object, e As System.EventArgs) Handles txtValorFixo2.Validated
        AtualizaResumo()
    End Sub

    ''' <summary>
    ''' Closes the form only when CadastrarSessao reports success. blnIniciarSessao = False tells
    ''' the code reading it that the session was only registered, not started.
    ''' </summary>
    Private Sub btnCadSessao_Click(sender As System.Object, e As System.EventArgs) Handles btnCadSessao.Click
        If CadastrarSessao() Then
            blnIniciarSessao = False
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Same save as btnCadSessao_Click, but it sets blnIniciarSessao to True so that the session is
    ''' started after the form closes.
    ''' </summary>
    Private Sub btnCadIniSessao_Click(sender As System.Object, e As System.EventArgs)
        If CadastrarSessao() Then
            blnIniciarSessao = True
            Me.Close()
        End If
    End Sub

End Class
