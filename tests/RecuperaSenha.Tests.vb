' Password recovery ("Esqueceu sua senha?" on ProgRefV4's login panel): CRecuperaSenha.RecuperaSenha -> frmRecuperaSenha ->
' the user is looked up -> the password goes by e-mail, with SSL, through the mail stand-in (stubs/MailServer).
Public Class RecuperaSenhaTests

    Private Const Porta As Integer = 2526

    Public Sub New()
        Banco.Novo()
    End Sub

    ' Clicks "Esqueceu sua senha?" on a new main window and fills frmRecuperaSenha.
    Private Sub PedeSenha(login As String, email As String)
        Dim principal As New frmPrincipal
        principal.Show()
        Dim lbl = Ui.Ctl(Of Label)(principal, "lblInfoRecuperaSenha")
        Ui.Run(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lbl, {EventArgs.Empty}),
               Sub(f)
                   Ui.Ctl(Of TextBox)(f, "txtUsuario").Text = login
                   Ui.Ctl(Of TextBox)(f, "txtEmail").Text = email
                   Ui.Ctl(Of Button)(f, "btnOK").PerformClick()
               End Sub)
        principal.Dispose()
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

        PedeSenha(login, email)

        Dim mensagem As String = IO.File.ReadAllText(IO.Directory.GetFiles(pasta).Single())
        Dim corpo As String = Text.Encoding.UTF8.GetString(Convert.FromBase64String(mensagem.Substring(mensagem.IndexOf(vbCrLf & vbCrLf))))
        Assert.Contains("To: " & email, mensagem)
        Assert.Contains("<b>Senha:</b>s3nh@</p>", corpo)
    End Sub

    <Fact>
    Public Sub DadosSemUsuarioDaoAMensagemDoCodigo()
        Call New CBancoDados.Dll_User.CUser With {.Nome = "Ana", .Email = "ana@mail.example", .Telefone = "3133334444", .Usuario = "ana",
                                                  .Senha = "s1", .PermissaoAcesso = 1}.CadastroUser()
        PedeSenha("ana", "outra@mail.example")

        Assert.Equal("...::: Error - Recuperação de Senha ::...: Não foi encontrado nenhum USUÁRIO com os dados fornecidos! ", Ui.Mensagens.Last())
    End Sub

End Class
