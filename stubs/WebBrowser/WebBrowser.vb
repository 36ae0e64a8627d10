' Stand-in for System.Windows.Forms.WebBrowser, compiled into 004 (frmAnalise's summary, webResumo) in
' place of the framework's control. Mono's WebBrowser has no engine here: DocumentText reads back
' empty, nothing is shown, and ShowPrintPreviewDialog throws NotImplementedException. This one keeps
' the HTML, shows it as plain text and opens a print preview of that text. Friend, so parts that
' reference 004 still see the framework's type.
Namespace Global.System.Windows.Forms
    Friend Class WebBrowser
        Inherits TextBox

        Private strHtml As String = ""

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            ScrollBars = ScrollBars.Vertical
        End Sub

        Public Property DocumentText As String
            Get
                Return strHtml
            End Get
            Set(value As String)
                strHtml = value
                Dim strTexto = Global.System.Text.RegularExpressions.Regex.Replace(value, "<head>.*?</head>", "", Global.System.Text.RegularExpressions.RegexOptions.Singleline)
                strTexto = Global.System.Text.RegularExpressions.Regex.Replace(strTexto, "</tr>|<br>", vbCrLf)
                Me.Text = Net.WebUtility.HtmlDecode(Global.System.Text.RegularExpressions.Regex.Replace(strTexto, "<[^>]*>", " "))
            End Set
        End Property

        Public Sub ShowPrintPreviewDialog()
            Dim objDocumento As New Drawing.Printing.PrintDocument
            AddHandler objDocumento.PrintPage, Sub(s, e) e.Graphics.DrawString(Me.Text, Me.Font, Drawing.Brushes.Black, e.MarginBounds)
            Using dlgPreview As New PrintPreviewDialog
                dlgPreview.Document = objDocumento
                dlgPreview.ShowDialog()
            End Using
        End Sub
    End Class
End Namespace
