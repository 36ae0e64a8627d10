''' <summary>
''' Builds a list of integer values by one of four methods chosen with radio buttons: a random set
''' forced to a requested mean, the Fleshler and Hoffman or Catania and Reynolds progressions
''' computed by CProgressionVI, or values typed in by hand. GetRadioButtonSelection resets the form,
''' shows the matching panel and stores a code in the calculate button's Tag, which
''' btnCalculaProgressao_Click reads to pick the generator. The list can then be reordered,
''' shuffled, edited or trimmed, and the sum and statistics are recomputed after changes. Accepting
''' copies the chosen settings and the list into fields that callers read through the read-only
''' properties after the form closes. Every loop in the form counts with the shared field i.
''' </summary>
Public Class FrmSorteio

    ''' <summary>
    ''' Counter for every For loop in the form; because it is one field, a call made inside a loop
    ''' that also loops over i would move the caller's position.
    ''' </summary>
    Public i As Integer
    Private iTipo As Integer
    ''' <summary>
    ''' Filled only by btnAceitar_Click and emptied by btnCancel_Click; callers reach it through
    ''' ValoresSorteio.
    ''' </summary>
    Private arrayValoresSorteio As New ArrayList
    ''' <summary>
    ''' Used here only for its ShuffleArray method in btnRandomiza_Click.
    ''' </summary>
    Dim RND As New CProgressionVI

    ''' <summary>
    ''' Code set by btnAceitar_Click: 1 random, 2 Fleshler and Hoffman, 3 Catania and Reynolds, 4
    ''' manual. These differ from the Tag codes the calculate button uses.
    ''' </summary>
    Private intDistribuicao As Integer
    Private intNumElementos As Integer
    Private intMaxValue As Integer
    Private intMinValue As Integer
    ''' <summary>
    ''' Holds a Double despite its prefix, since the manual mean label carries decimals.
    ''' </summary>
    Private intAverageValue As Double
    Private strValorAntigo As String
    Private strValorNew As String
    Private strAlteraValor As String

    Public Property TipoDistribuicao() As Integer
        Get
            Return intDistribuicao
        End Get
        Set(ByVal value As Integer)
            ' Only 1 to 4 are accepted; any other value shows the numbering and leaves the
            ' previous code unchanged.
            If value > 0 And value <= 4 Then
                intDistribuicao = value
            Else
                MsgBox("O valor de inserção da distribuição deve seguir a numeração abaixo: " & vbNewLine & _
                        "1. Aleatório;" & vbNewLine & _
                        "2. Distribuição Fleshler e Hoffman (1962);" & vbNewLine & _
                        "3. Distribuição Catania e Reynolds (1968)" & vbNewLine & _
                        "4. Manual")
            End If
        End Set
    End Property
    Public ReadOnly Property NumeroElementos() As Integer
        Get
            Return intNumElementos
        End Get
    End Property
    Public ReadOnly Property ValorMaximo() As Integer
        Get
            Return intMaxValue
        End Get
    End Property
    Public ReadOnly Property ValorMinimo() As Integer
        Get
            Return intMinValue
        End Get
    End Property
    Public ReadOnly Property ValorMedio() As Double
        Get
            Return intAverageValue
        End Get
    End Property
    Public ReadOnly Property ValoresSorteio() As ArrayList
        Get
            ' Returns the field itself, so changes a caller makes to the returned list are changes
            ' to the form's list.
            Return arrayValoresSorteio
        End Get
    End Property

    ''' <summary>
    ''' The mean must lie strictly between min and max so the adjustment loop in GeraRandom can
    ''' reach the target total, and at least three values are required; on failure the rules are
    ''' shown and False is returned.
    ''' </summary>
    Function checkValuesRandom(ByVal intMin As Integer, _
                                ByVal intMedio As Integer, _
                                ByVal intMax As Integer, _
                                ByVal intElem As Integer) As Boolean

        If intMedio < intMax And intMedio > intMin And intElem >= 3 Then
            Return True
        Else
            MessageBox.Show("Os valores de entrada para o Cálculo Aleatório " & vbNewLine & _
                            "deve seguir as regras:" & vbNewLine & _
                            "(1) Valor Mínimo < Valor Médio < Valor Máximo" & vbNewLine & _
                            "(2) O número de elementos deve ser > ou = a 3.", _
                            "WARNING!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
    End Function
    ''' <summary>
    ''' Draws intNvalues values, then nudges them one unit at a time until their total equals
    ''' intNvalues times intMedio, so the list's mean is exactly the requested one.
    ''' </summary>
    Sub GeraRandom(ByVal intMin As Integer, _
                   ByVal intMedio As Integer, _
                   ByVal intMax As Integer, _
                   ByVal intNvalues As Integer)

        Dim rndm As New Random
        Dim intSoma As Integer
        Dim intAverage As Integer

        Dim intArr(intNvalues - 1) As Integer

        If checkValuesRandom(intMin, intMedio, intMax, intNvalues) = True Then
            For Me.i = 0 To intNvalues - 1
                ' Random.Next excludes its upper bound, so draws fall from intMin to intMax minus
                ' 1; the adjustment below may still raise a value to intMax.
                intAverage = rndm.Next(intMin, intMax)
                intSoma = intSoma + intAverage
                intArr(i) = intAverage
            Next
            ' Distance from the target total; negative means values must rise. Example: min 1,
            ' mean 5, max 10, n 3 with draws 2, 3, 4 gives 9 minus 15, so dif is -6.
            Dim dif As Integer = intSoma - (intNvalues * intMedio)
            i = 0
            ' Walks the array in a circle, moving each value by one per visit while keeping it
            ' within intMin and intMax. In the example the first pass yields 3, 4, 5 (dif -3) and
            ' the second 4, 5, 6 (dif 0), total 15.
            Do While dif <> 0
                If dif < 0 Then
                    ' A value already at its bound is skipped and the walk moves on to the next
                    ' element.
                    If intArr(i) < intMax Then
                        intArr(i) = intArr(i) + 1
                        dif = dif + 1
                    End If
                End If
                If dif > 0 Then
                    If intArr(i) > intMin Then
                        intArr(i) = intArr(i) - 1
                        dif = dif - 1
                    End If
                End If

                i = i + 1
                ' Wraps to the first element so later passes keep spreading the correction across
                ' all values.
                If i >= intNvalues Then i = 0
            Loop
            ' Re-sums the adjusted values; only a matching total is shown, otherwise the calculate
            ' button's handler runs again to regenerate.
            intSoma = 0
            For Me.i = 0 To intNvalues - 1
                intSoma = intSoma + intArr(i)
            Next
            If intSoma = intMedio * intNvalues Then
                lstboxValores.Items.Clear()
                For Me.i = 0 To intNvalues - 1
                    lstboxValores.Items.Add(intArr(i))
                Next
            Else
                btnCalculaProgressao.PerformClick()
            End If
        End If
    End Sub
    Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Returns every panel, input and manual statistics label to its blank state and re-enables the
    ''' calculate button, so switching method carries no values across.
    ''' </summary>
    Private Sub LimpaTudo()
        lstboxValores.Items.Clear()
        panelListaValores.Enabled = False

        'painel progressao
        panelProgressao.Visible = False
        mtxtValorMedio.Clear()
        mtxtNElemento.Clear()

        'RANDOMICO
        panelRandomico.Visible = False
        mtxtElementoRandom.Clear()
        mtxtMaxRandom.Clear()
        mtxtMedioRandom.Clear()
        mtxtMinRandom.Clear()

        'MANUAL
        panelManual.Visible = False
        mtxtNElemento.Clear()
        lblManualElementos.Text = "00"
        lblManualMax.Text = "00"
        lblManualMin.Text = "00"
        lblManualMedio.Text = "00"

        btnDelValor.Enabled = False
        btnCalculaProgressao.Enabled = True
        strAlteraValor = ""
    End Sub
    ''' <summary>
    ''' Resets the form, then shows the panel for the checked method and sets the calculate button's
    ''' Tag: "3" random, "1" Fleshler and Hoffman, "2" Catania and Reynolds. Manual mode instead
    ''' enables the list and disables the calculate button, since its values come from btnAddValor.
    ''' </summary>
    Private Sub GetRadioButtonSelection()

        LimpaTudo()
        If RBtnAleatorio.Checked = True Then
            panelRandomico.Visible = True
            btnCalculaProgressao.Tag = "3"
            mtxtElementoRandom.Focus()
        Else
            If RBtnFleshHoff.Checked = True Then
                lblInfoDistribuicao.Text = "Distribuição Fleshler e Hoffman (1962)"
                panelProgressao.Visible = True
                mtxtValorMedio.Focus()
                btnCalculaProgressao.Tag = "1"
            Else
                If RBtnCatania.Checked = True Then
                    lblInfoDistribuicao.Text = "Distribuição Catania e Reynolds (1968)"
                    panelProgressao.Visible = True
                    mtxtValorMedio.Focus()
                    btnCalculaProgressao.Tag = "2"
                Else
                    If RBtnManual.Checked = True Then

                        panelManual.Visible = True
                        panelListaValores.Enabled = True
                        btnCalculaProgressao.Enabled = False
                        mtxManualValor.Focus()


                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' One handler for all four radio buttons, so any click re-runs the selection and clears
    ''' earlier work.
    ''' </summary>
    Private Sub RBtnFleshHoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtnFleshHoff.Click, _
        RBtnCatania.Click, RBtnAleatorio.Click, RBtnManual.Click
        GetRadioButtonSelection()
    End Sub
    ''' <summary>
    ''' Dispatches on the Tag set by GetRadioButtonSelection. The random inputs are passed as text
    ''' and converted implicitly to Integer, so non-numeric text throws; that and any other failure
    ''' end in the single error message below.
    ''' </summary>
    Private Sub btnCalculaProgressao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculaProgressao.Click

        Dim progress_ As New CProgressionVI
        Dim intValue As Integer
        Dim intNElements As Integer

        Try
            If btnCalculaProgressao.Tag Is "1" Then
                intValue = Convert.ToInt32(mtxtValorMedio.Text)
                intNElements = Convert.ToInt32(mtxtNElemento.Text)

                ' CheckValues runs on the same instance before the generator; the result is then
                ' copied into an array sized by the requested element count.
                progress_.CheckValues(intValue, intNElements)
                Dim arrayFleshler(intNElements - 1) As Integer
                progress_.Fleshler_Hoffman().CopyTo(arrayFleshler, 0)

                lstboxValores.Items.Clear()
                For Me.i = 0 To intNElements - 1
                    lstboxValores.Items.Add(arrayFleshler(i))
                Next
            ElseIf btnCalculaProgressao.Tag Is "2" Then
                intValue = Convert.ToInt32(mtxtValorMedio.Text)
                intNElements = Convert.ToInt32(mtxtNElemento.Text)

                progress_.CheckValues(intValue, intNElements)
                Dim arrayCatania(intNElements - 1) As Integer
                progress_.Catania_Reynolds().CopyTo(arrayCatania, 0)

                lstboxValores.Items.Clear()
                For Me.i = 0 To intNElements - 1
                    lstboxValores.Items.Add(arrayCatania(i))
                Next
            ElseIf btnCalculaProgressao.Tag Is "3" Then
                'aleatorio
                GeraRandom(mtxtMinRandom.Text, mtxtMedioRandom.Text, mtxtMaxRandom.Text, mtxtElementoRandom.Text)
            End If

            ' Runs after every method, including a random attempt that failed validation, so the
            ' sum label reflects whatever the list currently holds.
            CalculaSomaInfo()

            panelListaValores.Enabled = True
            btnAceitar.Enabled = True


        Catch
            MessageBox.Show("You must enter integers numbers (> 2)", "Invalid Number Format", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Passes each item through CInt, so items stored as text by manual entry or editing still add
    ''' up.
    ''' </summary>
    Private Sub CalculaSomaInfo()
        Dim intSumValues As Integer = 0
        For Me.i = 0 To lstboxValores.Items.Count - 1
            intSumValues = intSumValues + CInt(lstboxValores.Items(i))
        Next
        lblSomaValores.Text = "Soma dos Valores: " & intSumValues.ToString
    End Sub
    ''' <summary>
    ''' Swaps the selected value with the one above, using the list box's Tag as a temporary holder,
    ''' then selects the moved value so repeated clicks keep lifting it. With the first item or
    ''' nothing selected it does nothing.
    ''' </summary>
    Private Sub btnSobeValor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSobeValor.Click
        If lstboxValores.SelectedIndex > 0 Then
            lstboxValores.Tag = lstboxValores.Items.Item(lstboxValores.SelectedIndex - 1)
            lstboxValores.Items.Item(lstboxValores.SelectedIndex - 1) = lstboxValores.Items.Item(lstboxValores.SelectedIndex)
            lstboxValores.Items.Item(lstboxValores.SelectedIndex) = lstboxValores.Tag
            lstboxValores.SetSelected(lstboxValores.SelectedIndex - 1, True)
        End If
    End Sub
    ''' <summary>
    ''' Mirror of btnSobeValor_Click; with the last item or nothing selected it does nothing.
    ''' </summary>
    Private Sub btnDesceValor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesceValor.Click
        If lstboxValores.SelectedIndex >= 0 And lstboxValores.SelectedIndex < lstboxValores.Items.Count - 1 Then
            lstboxValores.Tag = lstboxValores.Items.Item(lstboxValores.SelectedIndex + 1)
            lstboxValores.Items.Item(lstboxValores.SelectedIndex + 1) = lstboxValores.Items.Item(lstboxValores.SelectedIndex)
            lstboxValores.Items.Item(lstboxValores.SelectedIndex) = lstboxValores.Tag
            lstboxValores.SetSelected(lstboxValores.SelectedIndex + 1, True)
        End If
    End Sub
    ''' <summary>
    ''' Copies the list into an Integer array, reorders it with ShuffleArray and refills the list in
    ''' the new order. With an empty list N is -1, the array is empty and both loops skip.
    ''' </summary>
    Private Sub btnRandomiza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRandomiza.Click
        Dim N As Integer = lstboxValores.Items.Count - 1
        Dim arr(N) As Integer

        'Carrega todos os valores da List no array
        For Me.i = 0 To lstboxValores.Items.Count - 1
            arr(i) = lstboxValores.Items(i)
        Next

        RND.ShuffleArray(arr)
        lstboxValores.Items.Clear()

        For Me.i = 0 To N
            lstboxValores.Items.Add(arr(i))
        Next
    End Sub
    Private Sub btnAddValor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddValor.Click
        ' Blank text and a literal "0" are ignored; the value is stored as trimmed text, not as a
        ' number.
        If mtxManualValor.Text <> "" And mtxManualValor.Text <> "0" Then
            lstboxValores.Items.Add(mtxManualValor.Text.Trim)
            CalculaManual()
        End If
        mtxManualValor.Clear()
        mtxManualValor.Focus()
    End Sub
    ''' <summary>
    ''' Recomputes count, maximum, minimum, mean and sum from the list and writes them to the
    ''' labels; an empty list only disables the accept button, leaving the labels as they were.
    ''' </summary>
    Private Sub CalculaManual()

        Dim intMax As Integer = 0
        Dim intMin As Integer = 32000
        Dim intSoma As Integer = 0

        If lstboxValores.Items.Count > 0 Then
            btnDelValor.Enabled = True
            For Me.i = 0 To lstboxValores.Items.Count - 1
                'somando valores lista
                intSoma = intSoma + CInt(lstboxValores.Items(i))
                'valor maximo da lista
                If intMax < CInt(lstboxValores.Items(i)) Then
                    intMax = lstboxValores.Items(i)
                End If
                'valor minimo lista
                If intMin > CInt(lstboxValores.Items(i)) Then
                    intMin = lstboxValores.Items(i)
                End If
            Next
            lblManualElementos.Text = lstboxValores.Items.Count
            lblManualMax.Text = intMax
            lblManualMin.Text = intMin
            ' Sum divided by count, shown with two decimals; for 2, 3 and 5 it is 10 / 3,
            ' displayed as 3.33.
            lblManualMedio.Text = Format(intSoma / lstboxValores.Items.Count, "##,##0.00")
            lblSomaValores.Text = "Soma dos Valores: " & intSoma.ToString
            btnAceitar.Enabled = True
        Else
            btnAceitar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Requires a selection; after removal the statistics are recomputed from the remaining items.
    ''' </summary>
    Private Sub btnDelValor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelValor.Click
        If lstboxValores.SelectedIndex = -1 Then
            MessageBox.Show("Nenhum valor foi selecionado na LISTA", "WARNING!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else

            lstboxValores.Items.RemoveAt(lstboxValores.SelectedIndex)
            CalculaManual()
        End If
    End Sub
    ''' <summary>
    ''' Clearing the list first means a caller reading ValoresSorteio after cancel gets no values.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'fechando formulario
        arrayValoresSorteio.Clear()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Records the distribution code and the settings of the checked method, converting input and
    ''' label text implicitly; the progression methods leave the maximum and minimum fields
    ''' untouched. The list items are then copied out before the form closes.
    ''' </summary>
    Private Sub btnAceitar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceitar.Click

        If RBtnAleatorio.Checked = True Then
            intDistribuicao = 1
            intNumElementos = mtxtElementoRandom.Text
            intMaxValue = mtxtMaxRandom.Text
            intMinValue = mtxtMinRandom.Text
            intAverageValue = mtxtMedioRandom.Text
        ElseIf RBtnFleshHoff.Checked = True Then
            'fleshler
            intDistribuicao = 2
            intNumElementos = mtxtNElemento.Text
            intAverageValue = mtxtValorMedio.Text
        ElseIf RBtnCatania.Checked = True Then
            'CATANIA
            intDistribuicao = 3
            intNumElementos = mtxtNElemento.Text
            intAverageValue = mtxtValorMedio.Text
        ElseIf RBtnManual.Checked = True Then
            'manual
            intDistribuicao = 4
            intNumElementos = lblManualElementos.Text
            intMaxValue = lblManualMax.Text
            intMinValue = lblManualMin.Text
            intAverageValue = lblManualMedio.Text
        End If
        'valores do sorteio
        For Me.i = 0 To lstboxValores.Items.Count - 1
            ' Appends to what arrayValoresSorteio already holds rather than replacing it.
            arrayValoresSorteio.Add(lstboxValores.Items.Item(i))
        Next
        Me.Close()

    End Sub

    ''' <summary>
    ''' Clears only the list, its sum label and the accept button; the manual statistics labels keep
    ''' their last values.
    ''' </summary>
    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        If lstboxValores.Items.Count > 0 Then
            'limpando dados na lista/list box
            lstboxValores.Items.Clear()
            lblSomaValores.Text = "Soma dos valores: 0"
            btnAceitar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Replaces the selected item with a value typed into an input box that defaults to the current
    ''' one; a cancelled box returns an empty string, which fails IsNumeric and shows the
    ''' invalid-value message.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If lstboxValores.SelectedIndex = -1 Then
                MsgBox("Nenhum valor foi selecionado na LISTA", MsgBoxStyle.Information, "Selecione um valor.")
            Else
                strAlteraValor = InputBox("Alterar o valor < " & lstboxValores.SelectedItem.ToString & " > por:", "Alterar valor da LISTA", lstboxValores.SelectedItem.ToString)
                If IsNumeric(strAlteraValor) Then
                    ' The new value is stored as text, like manual entries, and the statistics are
                    ' recomputed from the whole list.
                    lstboxValores.Items(lstboxValores.SelectedIndex) = strAlteraValor
                    CalculaManual()
                Else
                    MsgBox("Novo valor inválido", MsgBoxStyle.Information, "Erro")
                End If
            End If
        Catch ex As Exception
            ' Any other exception is shown to the user in full.
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
