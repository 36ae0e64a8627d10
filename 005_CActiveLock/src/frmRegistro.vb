''' <summary>
''' Shows the activation state reported by CActiveLock when the form loads, together with the
''' serial, and passes that state to listeners through ResultadoAtivacao. The OK button only closes
''' the form.
''' </summary>
Public Class frmRegistro

    Public Event ResultadoAtivacao(ByVal intI As Integer, ByVal blnActive As Boolean)

    Private objActiveLock As New CActiveLock

    Private Sub frmRegistro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Verifica a ativação: 0 = não ativado, 1 = ativado, 2 = sem acesso a internet
        Dim intI As Integer = objActiveLock.ProgrefAtivado()
        Me.lblSerial.Text = "Serial: " & objActiveLock.serialhd()
        Select Case intI
            Case 1 : Me.lblResultado.Text = "ProgRefv4 ativado."
            Case 2 : Me.lblResultado.Text = "Habilite a conexão com a Internet e reinicie o software."
            Case Else : Me.lblResultado.Text = "ProgRefv4 não ativado." & vbCrLf & "Entre em contato com o fornecedor e informe o serial."
        End Select
        ' This event is raised only during Load, so handlers must be attached before the form is
        ' shown. The second argument is True only for code 1.
        RaiseEvent ResultadoAtivacao(intI, intI = 1)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
