' Looks up users or projects in the program's Access database for a search screen. One of the two
' mode flags picks the table. ListaDados fills a sorted list of id-to-text pairs, and Detalhes
' turns a position in that list back into an id and builds a multi-line text with that record's
' details. Detalhes relies on ListaDados having run first in the same mode, because it takes the
' id from the list ListaDados filled. Errors are shown in a message box instead of being raised.
Imports System.Data.OleDb
Imports System.Windows.Forms

Namespace Dll_Busca
Public Class CBusca

    Dim strConn As String
    ''' <summary>
    ''' Keys are the first column as text, so the list sorts them as strings: ids 1, 2 and 10 are
    ''' ordered "1", "10", "2".
    ''' </summary>
    Dim lstDados As New SortedList
    Dim blnUser, blnProjeto As Boolean
    Dim strSql As String
    Dim txtDetalhe As String

    Public Sub New()
        strConn = "Data Source=" & Application.StartupPath & "\BDados\DBProgrefv4.mdb; Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=<senha_do_banco>"
    End Sub

    Public ReadOnly Property Lista() As SortedList
        Get
            Return lstDados
        End Get
    End Property
    Public ReadOnly Property DetalheTexto() As String
        Get
            Return txtDetalhe
        End Get
    End Property

    ''' <summary>
    ''' Setting either mode to True turns the other off, so at most one is on. Setting False leaves
    ''' the other unchanged, so both can be off.
    ''' </summary>
    Public Property ListaUser() As Boolean
        Get
            Return blnUser
        End Get
        Set(ByVal value As Boolean)
            blnUser = value
            If blnUser = True Then
                blnProjeto = False
            End If
        End Set
    End Property

    Public Property ListaProjeto() As Boolean
        Get
            Return blnProjeto
        End Get
        Set(ByVal value As Boolean)
            blnProjeto = value
            If blnProjeto = True Then
                blnUser = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' An empty search lists the whole table. Otherwise the text is wrapped in %, so it matches
    ''' anywhere in the column; for example "ana" matches "Mariana". With neither mode on, the query
    ''' text stays empty and the resulting error goes to the message box.
    ''' </summary>
    Public Sub ListaDados(ByVal xstrBusca As String)
        Dim conexao As New OleDbConnection
        conexao.ConnectionString = strConn
        Dim comando As OleDbCommand = conexao.CreateCommand
        Dim resultado As OleDbDataReader
        Dim strSql As String = ""
        ' The list is cleared first, so an error while reading leaves only the rows read so far. A
        ' repeated key makes Add throw, which stops the fill at that row.
        lstDados.Clear()
        If blnUser = True Then
            strSql = "SELECT * FROM table_user"
            If xstrBusca <> "" Then
                strSql += " WHERE usuario_user LIKE @busca"
                comando.Parameters.AddWithValue("@busca", "%" & xstrBusca & "%")
            End If
        ElseIf blnProjeto = True Then
            strSql = "SELECT * FROM table_projeto"
            If xstrBusca <> "" Then
                strSql += " WHERE titulo_proj LIKE @busca"
                comando.Parameters.AddWithValue("@busca", "%" & xstrBusca & "%")
            End If
        End If
        Try
            'Instancia conexão
            comando.CommandText = strSql
            conexao.Open()
            'Lê dados
            resultado = comando.ExecuteReader
            'Executa
            While resultado.Read = True
                'popula o combo
                lstDados.Add(resultado(0).ToString(), resultado(1).ToString())
            End While
            'Desativar comando
            comando.Cancel()
            conexao.Close()
            resultado.Close()
            conexao = Nothing
            comando = Nothing
            resultado = Nothing
        Catch ex As Exception
            MsgBox("Erro " + vbNewLine _
                + ex.ToString(), MsgBoxStyle.Critical, "Erro")
        Finally
            ' On the normal path both are already closed and set to Nothing, so these lines act
            ' only after an exception.
            If resultado IsNot Nothing Then resultado.Close()
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub
    
    ''' <summary>
    ''' xintId is a position in Lista, not a database id. With keys "1", "10", "2", position 1 gives
    ''' key "10", which is converted to id 10 for the query. A negative position leaves the query
    ''' empty, so the error box shows.
    ''' </summary>
    Public Sub Detalhes(ByVal xintId As Integer)
        Dim conexao As New OleDbConnection
        conexao.ConnectionString = strConn
        Dim comando As OleDbCommand = conexao.CreateCommand
        Dim resultado As OleDbDataReader
        Dim strSql As String = ""
        If xintId >= 0 Then
            xintId = lstDados.GetKey(xintId)
            If blnUser = True Then
                strSql = "SELECT * FROM table_user WHERE id_user=" & xintId
            End If
            If blnProjeto = True Then
                strSql = "SELECT * FROM table_projeto WHERE id_proj=" & xintId
            End If
        End If
        Try
            comando.CommandText = strSql
            conexao.Open()
            resultado = comando.ExecuteReader
            ' If no row matches, txtDetalhe is left as it was and keeps the last details built.
            If resultado.Read = True Then
                If blnUser = True Then
                    txtDetalhe = "Nome: " & resultado(1).ToString() & vbNewLine & _
                                    "Telefone: " & resultado(3).ToString() & vbNewLine & _
                                    "email: " & resultado(2).ToString() & vbNewLine & _
                                    "Data do Registro: " & resultado(6).ToString()
                    ' Column 7 holds a permission code, and any code other than 1, 2 or 3 adds no
                    ' permission line.
                    If resultado(7).ToString = "1" Then
                        txtDetalhe += vbNewLine & "Permissão: ADMINISTRADOR"
                    ElseIf resultado(7).ToString = "2" Then
                        txtDetalhe += vbNewLine & "Permissão: PESQUISADOR"
                    ElseIf resultado(7).ToString = "3" Then
                        txtDetalhe += vbNewLine & "Permissão: EXPERIMENTADOR"
                    End If
                End If
                If blnProjeto = True Then
                    txtDetalhe = "Título: " & resultado(1).ToString() & vbNewLine & _
                                    "Agencia Financiadora: " & resultado(2).ToString() & vbNewLine & _
                                    "Descrição: " & resultado(3).ToString() & vbNewLine & _
                                    "Data do Cadastro: " & resultado(4).ToString()
                End If
            End If
            'Desativar comando
            comando.Cancel()
            conexao.Close()
            resultado.Close()
            conexao = Nothing
            comando = Nothing
            resultado = Nothing
        Catch ex As Exception
            MsgBox("Erro " + vbNewLine _
                    + ex.ToString(), MsgBoxStyle.Critical, "Erro")
        Finally
            If resultado IsNot Nothing Then resultado.Close()
            If conexao IsNot Nothing Then conexao.Close()
        End Try
    End Sub

End Class
End Namespace
