' The database the code opens: StartupPath\BDados\DBProgrefv4.mdb. Under "dotnet test" StartupPath is the
' test host's folder, not tests/bin, so the shipped schema is put beside the database there.
Public Module Banco

    Public ReadOnly Arquivo As String = IO.Path.Combine(Application.StartupPath, "BDados", "DBProgrefv4.mdb")

    ' A fresh install: no session backup left behind, and a fresh database, which the stand-in makes again
    ' from the schema at the next connection.
    Public Sub Novo()
        Dim strEsquema As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BDados", "DBProgrefv4.sql")
        If IO.Path.ChangeExtension(Arquivo, ".sql") <> IO.Path.GetFullPath(strEsquema) Then
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(Arquivo))
            IO.File.Copy(strEsquema, IO.Path.ChangeExtension(Arquivo, ".sql"), True)
        End If
        If IO.Directory.Exists(Application.StartupPath & "\bckupsessao") Then IO.Directory.Delete(Application.StartupPath & "\bckupsessao", True)
        ' A connection a job left open would keep the deleted file: SQLite may then see the new file as moved.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        IO.File.Delete(Arquivo)
        Ui.Mensagens.Clear()
    End Sub

    ' The first column of the first row of a query on the database.
    Public Function Valor(sql As String) As String
        Using conexao As New Global.Mono.Data.Sqlite.SqliteConnection("Data Source=" & Arquivo)
            conexao.Open()
            Using cmd = conexao.CreateCommand()
                cmd.CommandText = sql
                Return Convert.ToString(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

End Module
