''' <summary>
''' Backs up and restores the local database file and holds the current user's details for
''' re-registration after a restore.
''' </summary>
Public Class frmBackup
#Region "Variáveis"
    Private strDate As String
    Private strNomeUser, stremailUser, strTelUser, strUsuarioUser, strSenhaUser As String
    Private intAcessoUser As Integer

    'Property BackUpRestaurado
    Private blnBckRestaurado As Boolean

#End Region
#Region "Propriedades"
    Public Property NomeUsuario() As String
        Get
            Return strNomeUser
        End Get
        Set(ByVal Value As String)
            strNomeUser = Value
        End Set
    End Property
    Public Property EmailUsuario() As String
        Get
            Return stremailUser
        End Get
        Set(ByVal Value As String)
            stremailUser = Value
        End Set
    End Property
    Public Property TelefoneUsuario() As String
        Get
            Return strTelUser
        End Get
        Set(ByVal Value As String)
            strTelUser = Value
        End Set
    End Property
    Public Property SenhaUsuario() As String
        Get
            Return strSenhaUser
        End Get
        Set(ByVal Value As String)
            strSenhaUser = Value
        End Set
    End Property
    Public Property LoginUsuario() As String
        Get
            Return strUsuarioUser
        End Get
        Set(ByVal Value As String)
            strUsuarioUser = Value
        End Set
    End Property
    Public Property AcessoUsuario() As Integer
        Get
            Return intAcessoUser
        End Get
        Set(ByVal Value As Integer)
            intAcessoUser = Value
        End Set
    End Property
    Public Property BackUpRestaurado() As Boolean
        Get
            Return blnBckRestaurado
        End Get
        Set(ByVal Value As Boolean)
            blnBckRestaurado = Value
        End Set
    End Property
#End Region

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolderBrowserDialog.Click
        If FolderBrowserDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtDirBackUp.Text = FolderBrowserDialog.SelectedPath
        Else
            ' Cancelling clears any earlier folder, leaving the backup to run with an empty
            ' destination.
            txtDirBackUp.Clear()
        End If
    End Sub

    Private Sub frmBackup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MyCult As System.Globalization.CultureInfo

        MyCult = System.Threading.Thread.CurrentThread.CurrentCulture
        ' Formats the date under nl-NL so it comes out day-month-year with dashes; a slash
        ' separator could not appear in a file name.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("nl-NL")
        ' Taken once at load, so a form left open past midnight still names backups with the
        ' earlier date.
        strDate = Now.ToShortDateString()
        ' Restores the caller's culture so nothing else on this thread is formatted as nl-NL.
        System.Threading.Thread.CurrentThread.CurrentCulture = MyCult

        chkbData.Text = "Adicionar Data no Nome do Arquivo ex. DBprogrefv4[" & strDate & "]"
        blnBckRestaurado = False
    End Sub

    Private Sub btnBackUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackUp.Click
        'Arquivo original BDados
        Dim strArquivoOriginal, strDirNewCopiaBackUp, strDirBackUp As String
        ' Must match the path used by the restore, or a restored copy would not replace the file
        ' that is backed up.
        strArquivoOriginal = Application.StartupPath & "\BDados\DBProgrefv4.mdb"
        'Diretório destino
        strDirBackUp = txtDirBackUp.Text

        Try
            'Escolher se o nome do arquivo tem data
            Dim strNomeArquivo As String
            If chkbData.Checked Then
                'adiciona o nome do arquivo
                strNomeArquivo = "DBprogrefv4[" & strDate & "].mdb"
            Else
                'não adiciona nome de arquivo
                strNomeArquivo = "DBprogrefv4.mdb"
            End If

            'procura arquivo igual no diretório
            If IO.File.Exists(strDirBackUp & "\" & strNomeArquivo) Then
                'Pergunta se quer sobrepor arquivo existente
                If MsgBox("O arquivo já existe." & vbNewLine & _
                "Deseja sobrepor?", MsgBoxStyle.OkCancel, "Arquivo já Existe") = MsgBoxResult.Ok Then
                    'Faz o copiar banco para o destino
                    'Caso não tem caminho cria o diretório
                    If Not IO.Directory.Exists(strDirBackUp) Then
                        IO.Directory.CreateDirectory(strDirBackUp)
                    End If

                    'Caminho com arquivo para copiar
                    strDirNewCopiaBackUp = strDirBackUp & "\" & strNomeArquivo

                    'Copiar o arquivo sobrepondo o existente; o segundo parment é o destino
                    IO.File.Copy(strArquivoOriginal, strDirNewCopiaBackUp, True)
                    MsgBox("BackUp realizado com sucesso.")
                End If
            Else
                'Faz o copiar banco para o destino
                'Caso não tem caminho cria o diretório
                If Not IO.Directory.Exists(strDirBackUp) Then
                    IO.Directory.CreateDirectory(strDirBackUp)
                End If

                'Caminho com arquivo para copiar
                strDirNewCopiaBackUp = strDirBackUp & "\" & strNomeArquivo

                'Copiar o arquivo para o diretório de origem o segundo parment é o destino
                IO.File.Copy(strArquivoOriginal, strDirNewCopiaBackUp)
                MsgBox("BackUp realizado com sucesso.")
            End If

        Catch ex As Exception
            ' This catches any failure in the block, such as a missing source file or an invalid
            ' folder, not only an overwrite.
            MessageBox.Show("Erro ao tentar sobrepor o arquivo com mesmo nome." & vbNewLine & _
                    "Original error: " & ex.Message)
        End Try
    End Sub

    Private Sub btnRestaurarBackUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestaurarBackUp.Click
        Dim strArquivoFileName, strArqOriginal As String
        Dim ofdArquivoBD As New OpenFileDialog()

        strArqOriginal = Application.StartupPath & "\BDados\DBProgrefv4.mdb"

        Dim xUser As New CBancoDados.Dll_User.CUser

        ofdArquivoBD.InitialDirectory = "C:\"
        ofdArquivoBD.Title = "Restaurar Banco de Dados"
        ofdArquivoBD.Filter = "Banco Dados ProgRefv4|*.mdb"
        ofdArquivoBD.FilterIndex = 1

        Try
            If ofdArquivoBD.ShowDialog = Windows.Forms.DialogResult.OK Then
                strArquivoFileName = ofdArquivoBD.FileName
                ' The chosen file is read whole before the current database is written, so a file
                ' that cannot be read, or the database itself, leaves the database as it was.
                'copia arquivo para restauração do arquivo
                IO.File.WriteAllBytes(strArqOriginal, IO.File.ReadAllBytes(strArquivoFileName))

                ' This message appears before the user check below, so it shows even if
                ' re-registration then throws.
                MsgBox("Restauração Realizada com sucesso." & vbCrLf & _
                       "REINICIE O PROGRAMA", MsgBoxStyle.Information, "...::: Restauração :::...")
                'Se retornar valores então repassa as var para Backup
                If strNomeUser <> "nono" Then
                    ' When BuscaUser returns False, the restored copy lacks this user, so it is
                    ' recreated from the values the caller put in the properties.
                    If xUser.BuscaUser(strNomeUser, strUsuarioUser, strSenhaUser, intAcessoUser) = False Then
                        xUser.Nome = strNomeUser
                        xUser.Email = stremailUser
                        xUser.Telefone = strTelUser
                        xUser.Usuario = strUsuarioUser
                        xUser.Senha = strSenhaUser
                        xUser.PermissaoAcesso = intAcessoUser
                        xUser.CadastroUser()
                    End If
                    'Fecha o formulário
                    Me.Close()
                End If

            End If
        Catch Ex As Exception
            MessageBox.Show("Cannot read file from disk. Original error: " & Ex.Message)
        End Try
    End Sub

    Private Sub btnFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFechar.Click
        Me.Close()
    End Sub

    Private Sub frmBackup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'ALT+CTRL+R
        If e.Alt And e.Control And e.KeyCode = Keys.R Then
            e.Handled = False
            ' Toggles, so pressing the combination again disables the restore button.
            btnRestaurarBackUp.Enabled = Not btnRestaurarBackUp.Enabled
        Else
            e.Handled = True
        End If
    End Sub

End Class
