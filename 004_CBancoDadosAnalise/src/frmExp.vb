' Exports the rows of a DataGridView handed in by the caller to a delimited text file. The caller
' sets DataGrid and may set IRT and Tand, which also show or hide their option panels. Pressing
' Export first runs VerificaErro, which collects messages in strErro. Only when strErro stays
' Nothing does SalvaArquivo write the header line and then one line per grid row, after which the
' form closes.
Imports System.IO

Public Class frmExp
    Private strName As String
    Private strDir As String
    Private blnTand As Boolean
    Private blnIRT As Boolean
    Private intTableAtiva As Integer
    Private dtTabela As DataGridView
    Private strDelimitador As String
    Private strErro As String
    Dim txtArquivo As StreamWriter

    Property FileName() As String
        Set(ByVal value As String)
            strName = value
        End Set
        Get
            Return strName
        End Get
    End Property

    Property Diretorio() As String
        Set(ByVal value As String)
            strDir = value
        End Set
        Get
            Return strDir
        End Get
    End Property

    Property IRT() As Boolean
        Set(ByVal value As Boolean)
            blnIRT = value
            ' Besides storing the flag, this shows or hides pnlIRT, and VerificaErro checks that
            ' visibility to decide whether the reinforcement and TAND brand fields are required.
            pnlIRT.Visible = blnIRT
        End Set
        Get
            Return blnIRT
        End Get
    End Property

    Property TabelaAtiva() As Integer
        Set(ByVal value As Integer)
            intTableAtiva = value
        End Set
        Get
            Return intTableAtiva
        End Get
    End Property

    Property Tand() As Boolean
        Set(ByVal value As Boolean)
            blnTand = value
            ' Setting Tand shows or hides pnlTand in the same way.
            pnlTand.Visible = blnTand
        End Set
        Get
            Return blnTand
        End Get
    End Property
    ''' <summary>
    ''' This must be set before exporting, because SalvaArquivo reads its Columns and Rows directly.
    ''' </summary>
    Property DataGrid() As DataGridView
        Set(ByVal value As DataGridView)
            dtTabela = value
        End Set
        Get
            Return dtTabela
        End Get
    End Property

    Private Sub btnSelDir_Click(sender As Object, e As EventArgs) Handles btnSelDir.Click
        Dim intRetorno As DialogResult

        intRetorno = FolderBrowserDialog.ShowDialog()

        If intRetorno = DialogResult.OK Then
            ' The chosen folder only goes into txtDir; SalvaArquivo reads the directory from
            ' txtDir when it exports.
            txtDir.Text = FolderBrowserDialog.SelectedPath
        End If

    End Sub

    Private Sub btnExportar_Click(sender As Object, e As EventArgs) Handles btnExportar.Click
        VerificaErro()
        ' strErro is Nothing only when VerificaErro added no message, and in that case the form
        ' closes once SalvaArquivo returns.
        If strErro = Nothing Then
            SalvaArquivo()
            Me.Close()
        Else
            MsgBox("Erro(s) encontrado(s):" & vbNewLine & strErro)
        End If
    End Sub
    Private Sub SalvaArquivo()
        Dim txtArquivo As StreamWriter
        Dim strDados As String
        Dim blnOpt As Boolean
        ' The first checked radio button picks the delimiter; if none is checked, strDelimitador
        ' keeps whatever value it held before.
        If rdBtnEspaco.Checked Then
            strDelimitador = " "
        ElseIf rdBtnPontoVirgula.Checked Then
            strDelimitador = ";"
        ElseIf rdBtnVirgula.Checked Then
            strDelimitador = ","
        ElseIf rdBtnTab.Checked Then
            strDelimitador = vbTab
        ElseIf rdBtnOutros.Checked Then
            If txtOutro.Text = Nothing Then
                MsgBox("Não há delimitador na opção OUTROS.", MsgBoxStyle.Information, "ERRO: Delimitador OUTROS")
                blnOpt = False
            Else
                strDelimitador = txtOutro.Text
            End If
        End If
        ' The text boxes overwrite any values that were set through the Diretorio and FileName
        ' properties.
        strDir = txtDir.Text
        strName = txtName.Text

        Try
            'start gravação
            If IO.File.Exists(strDir & "\" & strName & ".txt") Then
                Dim result As MsgBoxResult
                result = MsgBox("O Arquivo já esiste nesse diretório. " & vbCr &
                "Deseja substitui-lo?", MsgBoxStyle.YesNo, "Substituição de Arquivo")
                If result = MsgBoxResult.Yes Then
                    ' The old file is deleted first because the writer below opens in append mode
                    ' and would otherwise add lines after the existing content.
                    IO.File.Delete(strDir & "\" & strName & ".txt")
                    blnOpt = True
                Else
                    blnOpt = False
                End If
            Else
                blnOpt = True
            End If
            'grava arquivo
            If blnOpt Then
                txtArquivo = New StreamWriter(strDir & "\" & strName & ".txt", True)
                strDados = ""

                ' Every header except the last is followed by the delimiter, and the last one ends
                ' the line, so columns A, B, C with ";" give "A;B;C".
                For Each mycol As DataGridViewColumn In dtTabela.Columns
                    If mycol.Index <> dtTabela.Columns.Count - 1 Then
                        strDados = strDados & mycol.HeaderText & strDelimitador
                    ElseIf mycol.Index = dtTabela.Columns.Count - 1 Then
                        txtArquivo.WriteLine(strDados & mycol.HeaderText)
                        strDados = ""
                        txtArquivo.Flush()
                    End If
                Next

                ' Each row is built the same way, and a cell whose value is Nothing adds only the
                ' delimiter, so values 1, Nothing, 3 with "," give "1,,3".
                For Each myrow As DataGridViewRow In dtTabela.Rows
                    For Each mycol As DataGridViewColumn In dtTabela.Columns
                        If myrow.Cells(mycol.Index).ColumnIndex <> dtTabela.Columns.Count - 1 Then
                            If IsNothing(myrow.Cells(mycol.Index).Value) Then
                                strDados = strDados & strDelimitador
                            Else
                                strDados = strDados & myrow.Cells(mycol.Index).Value.ToString & strDelimitador
                            End If

                        ElseIf myrow.Cells(mycol.Index).ColumnIndex = dtTabela.Columns.Count - 1 Then
                            txtArquivo.WriteLine(strDados & myrow.Cells(mycol.Index).Value)
                            strDados = ""
                            txtArquivo.Flush()
                        End If
                    Next mycol
                Next myrow
                txtArquivo.Close()
                MsgBox("Arquivo exportado com sucesso. " & vbNewLine & "Dir: " & strDir & "\" & strName & ".txt", MsgBoxStyle.Information, "Informação")
            End If 'fim do gravação de arquivo
        Catch ex As Exception
            ' Any exception from the existence check, the delete or the writing is shown with its
            ' full text instead of being raised to the caller.
            MsgBox("Erro: Gravação do Arquivo Texto. " & vbNewLine & ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub
    Private Sub rdBtnOutros_CheckedChanged(sender As Object, e As EventArgs) Handles rdBtnOutros.CheckedChanged
        ' txtOutro can only be edited while the Outros option is selected.
        txtOutro.Enabled = rdBtnOutros.Checked
    End Sub
    Private Sub chkbTand_CheckedChanged(sender As Object, e As EventArgs) Handles chkbTand.CheckedChanged
        ' The extra TAND brand label and box appear only while chkbTand is checked.
        lblOutraTand.Visible = chkbTand.Checked
        txtMarcaTand.Visible = chkbTand.Checked
    End Sub
    Private Sub VerificaErro()
        ' strErro is reset so that messages from an earlier click are not repeated, and += on a
        ' Nothing string starts from an empty string.
        strErro = Nothing
        If rdBtnOutros.Checked And txtOutro.Text = "" Then
            strErro += "Escolha um delimitador. Prencha o campo outros." & vbNewLine
        End If
        If pnlIRT.Visible Then
            If txtMarcaRef.Text = "" Then
                strErro += "Escolha uma Marca Para o Reforço." & vbNewLine
            End If
            ' A TAND brand is required only when chkbTand is unchecked and txtMarcaTand is empty.
            If chkbTand.Checked = False And txtMarcaTand.Text = "" Then
                strErro += "Escolha uma Marca para o TAND." & vbNewLine
            End If
        End If
        If txtName.Text = "" Then
            strErro += "Digite o Nome do Arquivo." & vbNewLine
        End If
        If txtDir.Text = "" Then
            strErro += "Digite o diretório que o arquivo será criado." & vbNewLine
        End If

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Dim result As MsgBoxResult
        ' The form closes only after the user confirms, so an accidental click keeps the entered
        ' settings.
        result = MsgBox("Deseja sair do formulário de exportação?", MsgBoxStyle.YesNo, "Cancelar Exportação de Dados")
        If result = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub
End Class
