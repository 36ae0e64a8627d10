Imports ClassSortValues

Public Class SorteioTests

    ''' <summary>
    ''' Finds the named control anywhere in the form's tree, child containers included, and casts
    ''' the first match. It throws if the name is absent or the control is of another type, so a
    ''' renamed control fails the test at once.
    ''' </summary>
    Private Shared Function C(Of T As Control)(frm As Form, nome As String) As T
        Return CType(frm.Controls.Find(nome, True)(0), T)
    End Function

    ''' <summary>
    ''' Reads the values back from what the list box shows, converting each item to Integer.
    ''' </summary>
    Private Shared Function Lista(frm As Form) As List(Of Integer)
        Return C(Of ListBox)(frm, "lstboxValores").Items.Cast(Of Object).Select(Function(v) CInt(v)).ToList()
    End Function

    ' Escolhe a distribuição, preenche as caixas e clica Calcular vezes vezes; devolve a lista.
    Private Shared Function Calcula(frm As Form, radio As String, campos As String(,), Optional vezes As Integer = 1) As List(Of Integer)
        ' The distribution is chosen before the boxes are filled. Each row of campos is a pair:
        ' the control name, then the text to type into it.
        C(Of RadioButton)(frm, radio).PerformClick()
        For k = 0 To campos.GetLength(0) - 1
            C(Of MaskedTextBox)(frm, campos(k, 0)).Text = campos(k, 1)
        Next
        ' With vezes above 1 the same inputs are calculated again. CalcularDuasVezes_DaNValores
        ' uses this to show that the list is replaced, not appended to.
        For k = 1 To vezes
            C(Of Button)(frm, "btnCalculaProgressao").PerformClick()
        Next
        Return Lista(frm)
    End Function

    ''' <summary>
    ''' 10 values between 2 and 18 with mean 10, so the drawn list must total 10 × 10 = 100.
    ''' </summary>
    Private Shared ReadOnly Aleatorio As String(,) = {{"mtxtElementoRandom", "10"}, {"mtxtMinRandom", "2"}, {"mtxtMedioRandom", "10"}, {"mtxtMaxRandom", "18"}}
    ''' <summary>
    ''' 10 values with mean 30, used for both progressions.
    ''' </summary>
    Private Shared ReadOnly Progressao As String(,) = {{"mtxtNElemento", "10"}, {"mtxtValorMedio", "30"}}

    <Fact>
    Public Sub Calcular_DaNValoresComAMediaPedida()
        Dim f As New FrmSorteio
        Dim rnd As List(Of Integer) = Nothing, fh As List(Of Integer) = Nothing, cr As List(Of Integer) = Nothing
        Ui.Mensagens.Clear()
        Ui.Run(Sub() f.ShowDialog(),
               Sub(frm)
                   rnd = Calcula(frm, "RBtnAleatorio", Aleatorio)
                   fh = Calcula(frm, "RBtnFleshHoff", Progressao)
                   cr = Calcula(frm, "RBtnCatania", Progressao)
                   C(Of Button)(frm, "btnCancel").PerformClick()
               End Sub)
        Assert.Empty(Ui.Mensagens)
        ' Count and sum together pin the mean: 100 / 10 = 10, the mean typed in. Min and max must
        ' stay inside the 2–18 bounds.
        Assert.Equal(10, rnd.Count) : Assert.Equal(100, rnd.Sum()) : Assert.InRange(rnd.Min(), 2, 18) : Assert.InRange(rnd.Max(), 2, 18)
        Assert.Equal(10, fh.Count) : Assert.InRange(fh.Average(), 29.5, 30.5)
        ' This progression is fixed, not random: 2 + 5 + … + 99 = 301, an average of 30.1, inside
        ' the 29.5–30.5 range checked above.
        Assert.Equal({2, 5, 9, 13, 18, 24, 32, 42, 57, 99}, fh.ToArray())
        ' Arithmetic steps of 6 from 3 to 57, so the mean is (3 + 57) / 2 = 30 exactly.
        Assert.Equal({3, 9, 15, 21, 27, 33, 39, 45, 51, 57}, cr.ToArray())
    End Sub

    <Fact>
    Public Sub CalcularDuasVezes_DaNValores()
        Dim f As New FrmSorteio
        Dim rnd As List(Of Integer) = Nothing
        Ui.Run(Sub() f.ShowDialog(),
               Sub(frm)
                   ' After two calculations there are still 10 values summing to 100, not 20
                   ' values summing to 200.
                   rnd = Calcula(frm, "RBtnAleatorio", Aleatorio, 2)
                   C(Of Button)(frm, "btnCancel").PerformClick()
               End Sub)
        Assert.Equal(10, rnd.Count)
        Assert.Equal(100, rnd.Sum())
    End Sub

    <Fact>
    Public Sub Aceitar_DevolveOsValores()
        Dim f As New FrmSorteio
        Dim rnd As List(Of Integer) = Nothing
        Dim r As DialogResult
        Ui.Run(Sub() r = f.ShowDialog(),
               Sub(frm)
                   rnd = Calcula(frm, "RBtnAleatorio", Aleatorio)
                   C(Of Button)(frm, "btnAceitar").PerformClick()
               End Sub)
        Assert.Equal(DialogResult.OK, r)
        ' Type 1 is what the random radio button yields here. The bounds and mean that follow are
        ' the ones typed into the Aleatorio boxes.
        Assert.Equal(1, f.TipoDistribuicao)
        Assert.Equal(10, f.NumeroElementos)
        Assert.Equal(18, f.ValorMaximo)
        Assert.Equal(2, f.ValorMinimo)
        Assert.Equal(10.0, f.ValorMedio)
        Assert.Equal(rnd, f.ValoresSorteio.Cast(Of Object).Select(Function(v) CInt(v)).ToList())
    End Sub

    ' A mean next to the maximum: the first draws can rise to it only together with the last one.
    <Fact>
    Public Sub Aleatorio_MediaJuntoAoMaximo_Termina()
        Dim f As New FrmSorteio
        ' GeraRandom runs on a worker thread against a form that is never shown. The 10-second
        ' Wait turns a draw loop that never finishes into a failure instead of a hung run.
        Dim tarefa = Task.Run(Sub()
                                  For k = 1 To 5 : f.GeraRandom(0, 99, 100, 3) : Next
                              End Sub)
        Assert.True(tarefa.Wait(10000))
        ' The expected total is 297 = 3 × 99, the total of one call's three values, so repeated
        ' calls do not accumulate.
        Assert.Equal(297, Lista(f).Sum())
    End Sub

    ' Manual values 3 and 5, the 3 edited to 7, then accepted.
    <Fact>
    Public Sub Manual_EditarUmValor_RefazASomaEAMedia()
        Dim f As New FrmSorteio
        Dim soma As String = Nothing
        Ui.Run(Sub() f.ShowDialog(),
               Sub(frm)
                   ' The same callback also receives the InputBox opened by Button2. There the box
                   ' is answered with 7 and the handler returns before the main-form steps run.
                   If TypeOf frm IsNot FrmSorteio Then      ' the InputBox
                       frm.Controls.OfType(Of TextBox).Single().Text = "7"
                       frm.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                       Return
                   End If
                   C(Of RadioButton)(frm, "RBtnManual").PerformClick()
                   For Each v In {"3", "5"}
                       C(Of MaskedTextBox)(frm, "mtxManualValor").Text = v
                       C(Of Button)(frm, "btnAddValor").PerformClick()
                   Next
                   ' Selecting index 0 makes the 3 the value that Button2 edits.
                   C(Of ListBox)(frm, "lstboxValores").SelectedIndex = 0
                   C(Of Button)(frm, "Button2").PerformClick()
                   soma = C(Of Label)(frm, "lblSomaValores").Text
                   C(Of Button)(frm, "btnAceitar").PerformClick()
               End Sub)
        ' After the edit the list is 7 and 5: sum 12, mean 12 / 2 = 6, maximum 7.
        Assert.Equal("Soma dos Valores: 12", soma)
        Assert.Equal(7, f.ValorMaximo)
        Assert.Equal(6.0, f.ValorMedio)
    End Sub

    <Fact>
    Public Sub Progressao_ComDoisElementos_Recusa()
        Dim f As New FrmSorteio
        Dim fh As List(Of Integer) = Nothing
        ' The form is shown modelessly, so Calcula works on f directly. Two elements fail the ">
        ' 2" rule, leaving the list empty and Aceitar disabled.
        f.Show()
        Ui.Mensagens.Clear()
        Ui.Run(Sub() fh = Calcula(f, "RBtnFleshHoff", {{"mtxtNElemento", "2"}, {"mtxtValorMedio", "30"}}))
        Dim aceitar = C(Of Button)(f, "btnAceitar").Enabled
        f.Close()
        Assert.Empty(fh)
        Assert.False(aceitar)
        Assert.Equal({"Invalid Number Format: You must enter integers numbers (> 2)"}, Ui.Mensagens)
    End Sub

End Class
