' Password recovery (ProgRefV4's "Esqueceu sua senha?" on the login panel): CRecuperaSenha.RecuperaSenha -> frmRecuperaSenha ->
' the user is looked up -> the password goes by e-mail, with SSL, through the mail stand-in (stubs/MailServer).
Public Class RecuperaSenhaTests

    Private Const Porta As Integer = 2526

    Public Sub New()
        Banco.Novo()
    End Sub

    <Fact>
    Public Sub UsuarioRecebeASenhaPorEmail()
        Dim login As String = "joana" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim email As String = login & "@mail.example"
        Dim usuario As New CBancoDados.Dll_User.CUser With {.Nome = "Joana Silva", .Email = email, .Telefone = "1133334444",
                                       .Usuario = login, .Senha = "s3nh@", .PermissaoAcesso = 2}
        usuario.CadastroUser()

        ' The stand-in, with bin/localhost.pfx made and trusted for Mono by stubs/MailServer/certificado.sh.
        Dim pasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "correio-" & login)
        MailServer.MailServer.Inicia(Porta, pasta, IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "bin", "localhost.pfx"))
        ' 006's settings SmtpHost/SmtpPort: Mono reads them from the entry program's .config, which the test
        ' host lacks, so they are set here as bin/ProgRefV4.exe.config sets them for the program.
        Dim config = CType(GetType(CBancoDados.Dll_RecuperaSenha.CRecuperaSenha).Assembly.GetType("CBancoDados.My.MySettings").GetProperty("Default").GetValue(Nothing), Configuration.ApplicationSettingsBase)
        config("SmtpHost") = "localhost"
        config("SmtpPort") = Porta

        Ui.Run(Sub() Call New CBancoDados.Dll_RecuperaSenha.CRecuperaSenha().RecuperaSenha(),
               Sub(f)
                   Ui.Ctl(Of TextBox)(f, "txtUsuario").Text = login
                   Ui.Ctl(Of TextBox)(f, "txtEmail").Text = email
                   Ui.Ctl(Of Button)(f, "btnOK").PerformClick()
               End Sub)

        Dim mensagem As String = IO.File.ReadAllText(IO.Directory.GetFiles(pasta).Single())
        Dim corpo As String = Text.Encoding.UTF8.GetString(Convert.FromBase64String(mensagem.Substring(mensagem.IndexOf(vbCrLf & vbCrLf))))
        Assert.Contains("To: " & email, mensagem)
        Assert.Contains("<b>Senha:</b>s3nh@</p>", corpo)
    End Sub

    <Fact>
    Public Sub DadosSemUsuarioDaoAMensagemDoCodigo()
        Ui.Run(Sub() Call New CBancoDados.Dll_RecuperaSenha.CRecuperaSenha().RecuperaSenha(),
               Sub(f)
                   Ui.Ctl(Of TextBox)(f, "txtUsuario").Text = "ninguem" & Guid.NewGuid().ToString("N")
                   Ui.Ctl(Of TextBox)(f, "txtEmail").Text = "ninguem@mail.example"
                   Ui.Ctl(Of Button)(f, "btnOK").PerformClick()
               End Sub)

        Assert.Equal("...::: Error - Recuperação de Senha ::...: Não foi encontrado nenhum USUÁRIO com os dados fornecidos! ", Ui.Mensagens.Last())
    End Sub

End Class
