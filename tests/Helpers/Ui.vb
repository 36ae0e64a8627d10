Imports System.Reflection
Imports System.Threading

' Drives forms as a user would, without hanging: every message box shown while an action runs is
' recorded ("title: text") and answered, and every other form that opens is handed to the test.
Public Module Ui

    Public ReadOnly Mensagens As New List(Of String)

    ' Runs action; onForm gets each new form once (a modal dialog waits until onForm closes it), posted
    ' to the form so that message boxes it opens are answered too; a message box is answered with the
    ' button whose text is resposta, else its first button.
    Public Sub Run(action As Action, Optional onForm As Action(Of Form) = Nothing, Optional resposta As String = Nothing)
        Dim vistos As New HashSet(Of Form)
        For Each f As Form In Application.OpenForms : vistos.Add(f) : Next
        Dim t As New Windows.Forms.Timer With {.Interval = 30}
        AddHandler t.Tick, Sub()
                               Dim abertos = Application.OpenForms.Cast(Of Form).ToList()
                               ' A form is handed on only when no message box is open (its Load may still be running).
                               Dim caixas = abertos.Where(Function(x) x.GetType().FullName.EndsWith("MessageBoxForm")).ToList()
                               If caixas.Count > 0 Then abertos = caixas
                               For Each f As Form In abertos
                                   If vistos.Contains(f) OrElse Not f.Visible Then Continue For
                                   vistos.Add(f)
                                   If caixas.Count > 0 Then
                                       Dim texto = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                                       Mensagens.Add(f.Text & ": " & Convert.ToString(texto))
                                       Dim botoes = f.Controls.OfType(Of Button)().ToList()
                                       Dim b = botoes.FirstOrDefault(Function(x) x.Text = resposta)
                                       If b Is Nothing Then b = botoes.First()
                                       b.PerformClick()
                                   ElseIf onForm IsNot Nothing Then
                                       Dim frm = f
                                       f.BeginInvoke(Sub() onForm(frm))
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
            t.Dispose()
        End Try
    End Sub

    ' The control of form f with this name, wherever it sits.
    Public Function Ctl(Of T As Control)(f As Control, nome As String) As T
        Return DirectCast(f.Controls.Find(nome, True)(0), T)
    End Function

    ' Answers Mono's file dialog as a user typing the path and pressing botao: the typed name counts
    ' only while no item of its file list is selected.
    Public Sub Arquivo(f As Form, caminho As String, botao As String)
        For Each lista In f.Controls.OfType(Of ListView)() : lista.SelectedItems.Clear() : Next
        f.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = caminho
        f.Controls.OfType(Of Button).First(Function(b) b.Text = botao).PerformClick()
    End Sub

    ' Lets pending window messages and timer ticks run for ms milliseconds.
    Public Sub Espera(ms As Integer, Optional ate As Func(Of Boolean) = Nothing)
        Dim fim = DateTime.Now.AddMilliseconds(ms)
        Do While DateTime.Now < fim
            If ate IsNot Nothing AndAlso ate() Then Exit Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

End Module
