' Stand-in for the mail server that CBancoDados' CRecuperaSenha.MontaEmail sends the recovered password
' through (smtp.gmail.com:587 in the code; host and port are CBancoDados' settings SmtpHost and SmtpPort).
' Listens on 127.0.0.1 at the given port and speaks just enough SMTP for System.Net.Mail.SmtpClient:
' EHLO (offering STARTTLS and AUTH), STARTTLS with the given certificate (a .pfx without password),
' AUTH LOGIN/PLAIN with any user and password, MAIL, RCPT, DATA, QUIT. Each message received is
' written as it came, as a file <date>-<n>.eml into the given folder. It delivers nothing anywhere.
'   mono MailServer.exe <port> <folder> <certificate.pfx>
Public Module MailServer

    Private intMensagens As Integer = 0

    Sub Main(args As String())
        Inicia(CInt(args(0)), args(1), args(2))
        Console.WriteLine("MailServer: 127.0.0.1:" & args(0) & " -> " & args(1))
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ' Starts listening, then accepts clients on a background thread.
    Public Sub Inicia(porta As Integer, pasta As String, arquivoCertificado As String)
        Dim certificado As New X509Certificate2(arquivoCertificado, "")
        Directory.CreateDirectory(pasta)
        Dim servidor As New TcpListener(IPAddress.Loopback, porta)
        servidor.Start()
        Dim t As New Thread(Sub()
                                Do
                                    Dim cliente As TcpClient = servidor.AcceptTcpClient()
                                    Dim sessao As New Thread(Sub() Atende(cliente, pasta, certificado))
                                    sessao.IsBackground = True
                                    sessao.Start()
                                Loop
                            End Sub)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub Atende(cliente As TcpClient, pasta As String, certificado As X509Certificate2)
        Dim fluxo As Stream = cliente.GetStream()
        Dim leitor As New StreamReader(fluxo)
        Dim escritor As New StreamWriter(fluxo) With {.NewLine = vbCrLf, .AutoFlush = True}
        Dim seguro As Boolean = False
        Try
            escritor.WriteLine("220 localhost ESMTP MailServer")
            Do
                Dim linha As String = leitor.ReadLine()
                If linha Is Nothing Then Exit Do
                Dim comando As String = linha.Split(" "c)(0).ToUpperInvariant()
                Select Case comando
                    Case "EHLO"
                        escritor.WriteLine("250-localhost")
                        If Not seguro Then escritor.WriteLine("250-STARTTLS")
                        escritor.WriteLine("250 AUTH LOGIN PLAIN")
                    Case "STARTTLS"
                        escritor.WriteLine("220 Ready to start TLS")
                        Dim ssl As New SslStream(fluxo)
                        ssl.AuthenticateAsServer(certificado)
                        fluxo = ssl
                        leitor = New StreamReader(fluxo)
                        escritor = New StreamWriter(fluxo) With {.NewLine = vbCrLf, .AutoFlush = True}
                        seguro = True
                    Case "AUTH"
                        Dim partes() As String = linha.Split(" "c)
                        If partes(1).ToUpperInvariant() = "LOGIN" Then
                            If partes.Length < 3 Then
                                escritor.WriteLine("334 VXNlcm5hbWU6")
                                leitor.ReadLine()
                            End If
                            escritor.WriteLine("334 UGFzc3dvcmQ6")
                            leitor.ReadLine()
                        ElseIf partes.Length < 3 Then
                            escritor.WriteLine("334 ")
                            leitor.ReadLine()
                        End If
                        escritor.WriteLine("235 Authentication successful")
                    Case "DATA"
                        escritor.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                        Dim texto As New Text.StringBuilder
                        linha = leitor.ReadLine()
                        Do While linha <> "."
                            If linha.StartsWith(".") Then linha = linha.Substring(1)
                            texto.Append(linha).Append(vbCrLf)
                            linha = leitor.ReadLine()
                        Loop
                        Dim n As Integer = Interlocked.Increment(intMensagens)
                        File.WriteAllText(Path.Combine(pasta, Now.ToString("yyyyMMdd-HHmmss-") & n & ".eml"), texto.ToString())
                        escritor.WriteLine("250 OK: message " & n)
                    Case "QUIT"
                        escritor.WriteLine("221 Bye")
                        Exit Do
                    Case Else
                        escritor.WriteLine("250 OK")
                End Select
            Loop
        Catch ex As Exception
            Console.WriteLine("MailServer: " & ex.Message)
        Finally
            cliente.Close()
        End Try
    End Sub

End Module
