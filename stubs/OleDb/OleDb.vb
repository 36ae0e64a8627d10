' Stand-in for the Access/ACE OleDb engine (System.Data.OleDb with Microsoft.ACE.OLEDB.12.0), which Mono
' does not have. It declares only the types and members the code uses and hands the SQL to SQLite through
' Mono.Data.Sqlite; it is linked as source into each part that uses it, taking the place of the types of
' the same names in System.Data.dll.
' Access behaviour kept: parameters bind by position, in the order their placeholders appear, whatever
' their names; "DELETE * FROM" is accepted; Data Source may use "\" separators; Provider and password
' keys are ignored; a database file that does not exist yet is made from the schema script of the same
' name beside it (X.mdb from X.sql). A reader holds its rows in memory, so nothing keeps the file locked
' while it is open: other connections may write, readers nest, and a plain copy of the file holds all
' that was written.
Namespace Global.System.Data.OleDb

    Friend Class OleDbConnection

        Friend ReadOnly Conexao As New Global.Mono.Data.Sqlite.SqliteConnection

        Public Property ConnectionString As String

        Public Sub Open()
            Dim objChaves As New Common.DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            Dim strArquivo As String = CStr(objChaves("Data Source")).Replace("\", "/")
            Dim strEsquema As String = IO.Path.ChangeExtension(strArquivo, ".sql")
            Dim blnNovo As Boolean = Not IO.File.Exists(strArquivo) And IO.File.Exists(strEsquema)
            Conexao.ConnectionString = New Global.Mono.Data.Sqlite.SqliteConnectionStringBuilder With {.DataSource = strArquivo}.ToString
            Conexao.Open()
            If blnNovo Then
                Using cmd = Conexao.CreateCommand()
                    cmd.CommandText = IO.File.ReadAllText(strEsquema)
                    cmd.ExecuteNonQuery()
                End Using
            End If
        End Sub

        Public Sub Close()
            Conexao.Close()
        End Sub

        Public Function CreateCommand() As OleDbCommand
            Return New OleDbCommand(Me)
        End Function

    End Class

    Friend Class OleDbCommand

        Private ReadOnly objConexao As OleDbConnection

        Public Property CommandText As String
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Friend Sub New(conexao As OleDbConnection)
            objConexao = conexao
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Using cmd = Comando(), leitor = cmd.ExecuteReader()
                Return New OleDbDataReader(leitor)
            End Using
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd = Comando()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Sub Cancel()
        End Sub

        ' The SQL as SQLite takes it: "DELETE * FROM" without the "*", and each placeholder, in order,
        ' bound to the parameter of the same position.
        Private Function Comando() As Global.Mono.Data.Sqlite.SqliteCommand
            Dim cmd = objConexao.Conexao.CreateCommand()
            Dim strSql As String = Text.RegularExpressions.Regex.Replace(CommandText, "DELETE\s+\*\s+FROM", "DELETE FROM", Text.RegularExpressions.RegexOptions.IgnoreCase)
            cmd.CommandText = Text.RegularExpressions.Regex.Replace(strSql, "@\w+", "?")
            For Each valor In Parameters.Valores
                cmd.Parameters.Add(New Global.Mono.Data.Sqlite.SqliteParameter With {.Value = valor})
            Next
            Return cmd
        End Function

    End Class

    Friend Class OleDbParameterCollection

        Friend ReadOnly Valores As New List(Of Object)

        Public Sub Clear()
            Valores.Clear()
        End Sub

        Public Sub AddWithValue(nome As String, valor As Object)
            Valores.Add(valor)
        End Sub

    End Class

    Friend Class OleDbDataReader

        Private ReadOnly lstLinhas As New List(Of Object())
        Private intLinha As Integer = -1

        Friend Sub New(leitor As Global.Mono.Data.Sqlite.SqliteDataReader)
            While leitor.Read()
                Dim linha(leitor.FieldCount - 1) As Object
                leitor.GetValues(linha)
                lstLinhas.Add(linha)
            End While
        End Sub

        Public Function Read() As Boolean
            intLinha += 1
            Return intLinha < lstLinhas.Count
        End Function

        Public Sub Close()
        End Sub

        Default Public ReadOnly Property Item(i As Integer) As Object
            Get
                Return lstLinhas(intLinha)(i)
            End Get
        End Property

        Public Function IsDBNull(i As Integer) As Boolean
            Return TypeOf Item(i) Is DBNull
        End Function

        Public Function GetInt32(i As Integer) As Integer
            Return Convert.ToInt32(Item(i))
        End Function

        Public Function GetString(i As Integer) As String
            Return DirectCast(Item(i), String)
        End Function

        Public Function GetBoolean(i As Integer) As Boolean
            Return Convert.ToBoolean(Item(i))
        End Function

        Public Function GetDateTime(i As Integer) As Date
            Return DirectCast(Item(i), Date)
        End Function

        Public Function GetDouble(i As Integer) As Double
            Return Convert.ToDouble(Item(i))
        End Function

    End Class

End Namespace
