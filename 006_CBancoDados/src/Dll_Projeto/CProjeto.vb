' Keeps project records in an OLE DB database: it inserts a project (and, for a non-admin user, a
' user link), loads a project or group into this object's fields, fills a TreeView with projects,
' groups and participants, and deletes a project, group, participant or session together with the
' rows that depend on it. The private fields are the shared state. Callers set properties before
' calling CadastroProjeto or ExisteTituloProj, and the lookup methods write their results back
' into the same fields. Every data method opens its own short-lived connection from strConn, and
' most failures are shown in a message box instead of being thrown. Deletions first collect ids
' with the private Lista functions, which return SortedLists, and then call the DELETA helpers
' child-first.
Imports System.Text
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports ClassSortValues

Namespace Dll_Projeto
Public Class CProjeto
    'Propriedades
    Private strSql As String
    ''' <summary>
    ''' Every connection in the class is built from this string. The database file sits in the
    ''' BDados folder under the application's startup folder, so it moves with the executable.
    ''' </summary>
    Private strConn As String = "Data Source=" & Application.StartupPath & "\BDados\DBProgrefv4.mdb; Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

    'na Table
    Private blnAdmUser As Boolean
    ''' <summary>
    ''' Project id. CadastroProjeto, ExisteTituloProj and BuscaIDProjeto set it, and callers can
    ''' only read it through IDProj.
    ''' </summary>
    Private intIDproj As Integer
    'Definição no formulário
    Private strTituloProj As String
    Private strDescProj As String
    Private strAgFin As String
    ''' <summary>
    ''' Registration date. The value #1/1/1900# marks "not set", and CadastroProjeto swaps it for
    ''' the current time.
    ''' </summary>
    Private DtCadProj As DateTime
    ''' <summary>
    ''' User id that CadastroProjeto writes into the link row. It stays -1 until Usuario is
    ''' assigned.
    ''' </summary>
    Private intIDUser As Integer
    Private objTree As New TreeView

    'Grupo
    Private strNickGrupo As String
    Private strDescGrupo As String
    Private intNumPart As Integer

    'Metódos Construtores
    Sub New()
        ' Assigning Nothing to an Integer stores 0, so IDProj and NumeroParticipanteGrupo read 0
        ' on a fresh object. The user starts at -1 and the date starts at the 1/1/1900 sentinel.
        intIDproj = Nothing
        strTituloProj = Nothing
        strDescProj = Nothing
        strAgFin = Nothing
        intIDUser = -1
        strNickGrupo = Nothing
        intNumPart = Nothing
        ' This exact value is what CadastroProjeto compares against to decide whether to use the
        ' current time.
        DtCadProj = #1/1/1900#
        blnAdmUser = False
    End Sub

    ''' <summary>
    ''' Read-only, because only inserts and title lookups decide which project this object refers
    ''' to.
    ''' </summary>
    Public ReadOnly Property IDProj() As Integer
        Get
            Return intIDproj
        End Get
    End Property
    ''' <summary>
    ''' When True, CadastroProjeto skips the user link row, and callers pass the same flag to
    ''' FillTreeViewNodes to list every project.
    ''' </summary>
    Public Property ADM() As Boolean
        Set(ByVal value As Boolean)
            blnAdmUser = value
        End Set
        Get
            Return blnAdmUser
        End Get
    End Property
    ''' <summary>
    ''' Id of the user who gets linked to a newly inserted project when ADM is False.
    ''' </summary>
    Public Property Usuario() As Integer
        Set(ByVal value As Integer)
            intIDUser = value
        End Set
        Get
            Return intIDUser
        End Get
    End Property
    Public Property TituloProjeto() As String
        Set(ByVal value As String)
            strTituloProj = value
        End Set
        Get
            Return strTituloProj
        End Get
    End Property
    Public Property AgenciaFinanciadora() As String
        Set(ByVal value As String)
            strAgFin = value
        End Set
        Get
            Return strAgFin
        End Get
    End Property
    Public Property Descricao() As String
        Set(ByVal value As String)
            strDescProj = value
        End Set
        Get
            Return strDescProj
        End Get
    End Property
    ''' <summary>
    ''' Leaving this at 1/1/1900 makes CadastroProjeto stamp the row with the time of insertion. Any
    ''' other value is stored as given.
    ''' </summary>
    Public Property DataCadastroProjeto() As DateTime
        Set(ByVal value As DateTime)
            DtCadProj = value
        End Set
        Get
            Return DtCadProj
        End Get
    End Property
    Public Property Grupo() As String
        Set(ByVal value As String)
            strNickGrupo = value
        End Set
        Get
            Return strNickGrupo
        End Get
    End Property

    Public Property DescricaoGrupo() As String
        Set(ByVal value As String)
            strDescGrupo = value
        End Set
        Get
            Return strDescGrupo
        End Get
    End Property

    Public ReadOnly Property NumeroParticipanteGrupo() As Integer
        Get
            Return intNumPart
        End Get
    End Property

    ' Metodo para incluir o projeto 
    Sub CadastroProjeto(blnmsg As Boolean)

        ' Inserts the project held in the fields and, for a non-admin, a link row to intIDUser.
        ' Both ids come from MAX+1 on their own tables. Each table uses its own connection and
        ' command, and each connection is opened and closed around every statement. TituloProjeto,
        ' AgenciaFinanciadora, Descricao and, when not admin, Usuario must be set first.
        ' Afterwards IDProj holds the new id.
        Dim objConnection As New OleDbConnection
        objConnection.ConnectionString = strConn
        Dim objConnection2 As New OleDbConnection
        objConnection2.ConnectionString = strConn
        Try
            Dim objCommand As OleDbCommand = objConnection.CreateCommand()
            Dim objCommand2 As OleDbCommand = objConnection2.CreateCommand()

            'Extrai os os valores maximos da coluna ID_Proj para gerar o próximo Id e incremento
            Dim objReader As OleDbDataReader
            ' Next id is the current maximum plus one. If the highest stored id is 41, the new
            ' project gets 42.
            strSql = "SELECT MAX(id_proj) FROM table_projeto"
            objCommand.CommandText() = strSql
            objConnection.Open()
            objReader = objCommand.ExecuteReader()
            ' On an empty table MAX returns one row holding NULL, so the Else branch starts
            ' numbering at 1.
            If objReader.Read() And (Not (objReader.IsDBNull(0)) = True) Then
                intIDproj = objReader.GetInt32(0) + 1
            Else
                intIDproj = 1
            End If
            objCommand.Cancel()
            objConnection.Close()
            objReader.Close()

            'insere dados na table_projeto
            'reinicializa a estrutura
            strSql = "INSERT INTO table_projeto([ID_proj], [Titulo_proj], [AgFin_proj], [Descricao_proj], [DataCad_proj]) " &
                        "VALUES (@id, @Titulo, @AgFin, @Descricao, @data)"
            ' OleDb fills placeholders by position, so these Add calls must follow the order of
            ' the VALUES list: id, title, funding agency, description, date.
            objCommand.Parameters.AddWithValue("@id", intIDproj)
            objCommand.Parameters.AddWithValue("@Titulo", strTituloProj)
            objCommand.Parameters.AddWithValue("@AgFin", strAgFin)
            objCommand.Parameters.AddWithValue("@Descricao", strDescProj)
            ' With the sentinel date the insert uses the current time. Either way the date is sent
            ' as text in "yyyy-MM-dd HH:mm:ss" form, so 2:05 PM becomes "14:05:00" in the time
            ' part.
            If DtCadProj = #1/1/1900# Then
                objCommand.Parameters.AddWithValue("@data", DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"))
            Else
                objCommand.Parameters.AddWithValue("@data", DtCadProj.ToString("yyyy-MM-dd HH:mm:ss"))
            End If
            objCommand.CommandText() = strSql
            objConnection.Open()
            objCommand.ExecuteNonQuery()
            objConnection.Close()

            ' Id for the new link row, taken from the link table's own maximum in the same way as
            ' the project id.
            Dim iD As Integer
            'insere dados na table_userProj caso o user não seja ADM
            If blnAdmUser = False Then
                'Extrai os os valores maximos da coluna ID para gerar o próximo Id e incremento
                strSql = "SELECT MAX(id) FROM table_userproj"
                ' A second command on the second connection, so its parameter list is separate
                ' from the project insert's.
                objCommand2.CommandText() = strSql
                objConnection2.Open()
                objReader = objCommand2.ExecuteReader()
                If objReader.Read() And (Not (objReader.IsDBNull(0)) = True) Then
                    iD = objReader.GetInt32(0) + 1
                Else
                    iD = 1
                End If
                objCommand2.Cancel()
                objConnection2.Close()
                objReader.Close()

                'Reinicializa a estrutura
                objCommand2.Parameters.Clear()
                ' The link row ties intIDUser to the project id generated above. FillTreeViewNodes
                ' later uses these rows to decide which projects a non-admin user sees.
                strSql = "INSERT INTO table_userproj ([Id], [IDuser_userProj], [IDproj_userproj]) " &
                            "VALUES (@id, @IdUser, @Idproj)"
                objCommand2.Parameters.AddWithValue("@id", iD)
                objCommand2.Parameters.AddWithValue("@IdUser", intIDUser)
                objCommand2.Parameters.AddWithValue("@Idproj", intIDproj)
                objCommand2.CommandText() = strSql
                objConnection2.Open()
                objCommand2.ExecuteNonQuery()
                objConnection2.Close()
            End If

            ' Callers pass False to insert without showing the confirmation box.
            If blnmsg = True Then MsgBox("Projeto: " & strTituloProj & vbCrLf & " Cadastrado com sucesso!", vbOKOnly + vbInformation, "Incluindo registros")

        Catch ex As Exception
            ' The project insert runs before the link insert. If the link step fails, the project
            ' row stays, and the error is only shown, not rethrown.
            objConnection.Close()
            objConnection2.Close()
            MsgBox("Erro " & vbCrLf & ex.ToString, vbOKOnly + vbCritical, "Erro")
        End Try

    End Sub

    'Metódo para leitura dos dados
    Public ReadOnly Property treeViewProjeto As TreeView
        Get
            Return objTree
        End Get
    End Property

    'Metódo para verificação de titulo e existência
    Public Function ExisteTituloProj() As Boolean
        ' Looks up a project by its exact title. On a match, the first row in title order is
        ' loaded into all fields, and the stored spelling replaces TituloProjeto. Returns False
        ' both for no match and for any error. That includes a null text column, because GetString
        ' then throws.
        Dim objConnection As New OleDbConnection
        objConnection.ConnectionString = strConn
        Dim objCommand As OleDbCommand = objConnection.CreateCommand()
        Try
            'Para leitura: Define a consulta que será utilizada

            strSql = "SELECT * FROM table_projeto WHERE Titulo_proj = @titulo ORDER BY Titulo_proj ASC"
            'Inicializando parametros 
            objCommand.Parameters.Clear()
            ' The title comes from TituloProjeto, so it must be set before this call. On a match,
            ' the stored row then overwrites the other fields.
            objCommand.Parameters.AddWithValue("@titulo", strTituloProj)
            objCommand.CommandText = strSql
            objConnection.Open()
            Dim objReader As OleDbDataReader = objCommand.ExecuteReader()
            If objReader.Read Then
                ' Columns are read by position: 0 id, 1 title, 2 funding agency, 3 description, 4
                ' registration date. The same layout is read in BuscaProjeto and in the tree.
                intIDproj = objReader.GetInt32(0)
                strTituloProj = objReader.GetString(1)
                strAgFin = objReader.GetString(2)
                strDescProj = objReader.GetString(3)
                DtCadProj = objReader.GetDateTime(4)
                objReader.Close()
                objCommand.Cancel()
                objConnection.Close()
                Return True
            End If
            objReader.Close()
            objCommand.Cancel()
            objConnection.Close()
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    'Metódo para incluir dados dos projetos e participantes na treeview
    Public Sub FillTreeViewNodes(ByVal xidUser As Integer, ByVal xtrv As TreeView, ByVal xAdm As Boolean)

        ' Rebuilds xtrv as a three-level tree: projects at the top, their groups under them, and
        ' each group's participants under the group. When xAdm is False, only projects linked to
        ' xidUser through the link table appear. When it is True, every project appears in title
        ' order. All four commands share one connection, and each level's reader stays open while
        ' the next level runs. Every node's Tag holds its row id as text, and ImageIndex is 1, 2
        ' or 3 by level.
        Dim objConnection As New OleDbConnection
        objConnection.ConnectionString = strConn
        Try
            Dim objCommand As OleDbCommand = objConnection.CreateCommand()
            Dim objCommand2 As OleDbCommand = objConnection.CreateCommand()
            Dim objCommand3 As OleDbCommand = objConnection.CreateCommand()
            Dim objCommand4 As OleDbCommand = objConnection.CreateCommand()
            Dim objReader As OleDbDataReader
            Dim strsql As String
            ' Clearing comes before BeginUpdate, and EndUpdate is called on both the normal path
            ' and the error path, so painting resumes even after a failure.
            xtrv.Nodes.Clear()
            xtrv.BeginUpdate()
            If xAdm = False Then

                ' Each link row read here carries the project id in column 2.
                strsql = "SELECT * FROM table_userproj WHERE idUser_userproj=@iduser"
                objCommand.Parameters.Clear()
                objCommand.Parameters.AddWithValue("@iduser", xidUser)
                objCommand.CommandText = strsql
                objConnection.Open()
                Dim objreader2 As OleDbDataReader = objCommand.ExecuteReader()
                While objreader2.Read
                    Dim objreader3 As OleDbDataReader
                    Dim objreader4 As OleDbDataReader
                    ' Each query filters on a single project id, so the order of the top-level
                    ' nodes follows the order in which the link rows are read, not the title.
                    strsql = "SELECT * FROM table_projeto WHERE id_proj=@idproj ORDER BY Titulo_proj ASC"
                    objCommand2.Cancel()
                    objCommand2.Parameters.Clear()
                    objCommand2.CommandText = strsql
                    ' The id is passed as text, and the provider converts it for the comparison.
                    objCommand2.Parameters.AddWithValue("@idproj", objreader2.GetInt32(2).ToString)
                    objReader = objCommand2.ExecuteReader()
                    If objReader.Read Then
                        Dim nodeName As TreeNode = Nothing
                        Dim name_node_projeto As String = objReader.GetString(1)
                        nodeName = New TreeNode(name_node_projeto)
                        xtrv.Nodes.Add(nodeName)
                        ' Tag stores the id as a string. Code that reads a selected node must
                        ' convert it back, for example "42" becomes 42.
                        nodeName.Tag = objReader.GetInt32(0).ToString
                        nodeName.ImageIndex = 1
                        'buscando os grupos dentro dos nodes de projeto
                        strsql = "SELECT * FROM table_Grupo WHERE idproj_grupo=@idprojgrupo"
                        objCommand3.Cancel()
                        objCommand3.Parameters.Clear()
                        objCommand3.CommandText = strsql
                        objCommand3.Parameters.AddWithValue("@idprojgrupo", objReader.GetInt32(0).ToString)
                        objreader3 = objCommand3.ExecuteReader()
                        While objreader3.Read
                            Dim nodeName1 As TreeNode = Nothing
                            Dim name_node_par As String = objreader3.GetString(2)
                            nodeName1 = New TreeNode(name_node_par)
                            ' Nodes(nodeName.Index) is the project node added just above, so the
                            ' group ends up under its own project.
                            xtrv.Nodes(nodeName.Index).Nodes.Add(nodeName1)
                            nodeName1.Tag = objreader3.GetInt32(0).ToString
                            nodeName1.ImageIndex = 2
                            'preenche os itens de participante 
                            strsql = "SELECT * FROM table_participante WHERE idgrupo_part=@idgrupopart ORDER BY nick_part"
                            objCommand4.Cancel()
                            objCommand4.Parameters.Clear()
                            objCommand4.CommandText = strsql
                            objCommand4.Parameters.AddWithValue("@idgrupopart", objreader3.Item(0).ToString)
                            objreader4 = objCommand4.ExecuteReader()
                            While objreader4.Read
                                Dim nodeName2 As TreeNode = Nothing
                                Dim name_node_item As String = objreader4.GetString(2)
                                nodeName2 = New TreeNode(name_node_item)
                                ' Walks back through the indexes of the current project node and
                                ' group node to attach the participant at the third level.
                                xtrv.Nodes(nodeName.Index).Nodes(nodeName1.Index).Nodes.Add(nodeName2)
                                nodeName2.Tag = objreader4.GetInt32(0).ToString
                                nodeName2.ImageIndex = 3
                            End While
                            objreader4.Close()
                        End While
                        objreader3.Close()
                    End If
                    objReader.Close()
                End While

                objreader2.Close()
                objCommand2.Cancel()
                objCommand3.Cancel()
                objCommand4.Cancel()
                objCommand.Cancel()
                objConnection.Close()
            Else
                Dim objreader3 As OleDbDataReader
                Dim objreader4 As OleDbDataReader
                ' Admin path: every project, in title order, with the same group and participant
                ' nesting as the non-admin path.
                strsql = "SELECT * FROM table_projeto ORDER BY Titulo_proj"
                objCommand2.Cancel()
                objCommand2.Parameters.Clear()
                objCommand2.CommandText = strsql
                objConnection.Open()
                objReader = objCommand2.ExecuteReader()

                While objReader.Read
                    Dim nodeName As TreeNode = Nothing
                    Dim name_node_projeto As String = objReader.GetString(1)
                    nodeName = New TreeNode(name_node_projeto)
                    xtrv.Nodes.Add(nodeName)
                    nodeName.Tag = objReader.GetInt32(0).ToString
                    nodeName.ImageIndex = 1
                    'buscando os grupos dentro dos nodes de projeto
                    strsql = "SELECT * FROM table_Grupo WHERE idproj_grupo=@idprojgrupo"
                    objCommand3.Cancel()
                    objCommand3.Parameters.Clear()
                    objCommand3.CommandText = strsql
                    objCommand3.Parameters.AddWithValue("@idprojgrupo", objReader.GetInt32(0).ToString)

                    objreader3 = objCommand3.ExecuteReader()
                    While objreader3.Read
                        Dim nodeName1 As TreeNode = Nothing
                        Dim name_node_par As String = objreader3.GetString(2)
                        nodeName1 = New TreeNode(name_node_par)
                        xtrv.Nodes(nodeName.Index).Nodes.Add(nodeName1)
                        nodeName1.Tag = objreader3.GetInt32(0).ToString
                        nodeName1.ImageIndex = 2
                        'preenche os itens de participante 
                        strsql = "SELECT * FROM table_participante WHERE idgrupo_part=@idgrupopart ORDER BY nick_part"
                        objCommand4.Cancel()
                        objCommand4.Parameters.Clear()
                        objCommand4.CommandText = strsql
                        objCommand4.Parameters.AddWithValue("@idgrupopart", objreader3.Item(0).ToString)
                        objreader4 = objCommand4.ExecuteReader()
                        While objreader4.Read
                            Dim nodeName2 As TreeNode = Nothing
                            Dim name_node_item As String = objreader4.GetString(2)
                            nodeName2 = New TreeNode(name_node_item)
                            xtrv.Nodes(nodeName.Index).Nodes(nodeName1.Index).Nodes.Add(nodeName2)
                            nodeName2.Tag = objreader4.GetInt32(0).ToString
                            nodeName2.ImageIndex = 3
                        End While
                        objreader4.Close()
                    End While
                    objreader3.Close()
                End While
                objReader.Close()
                objCommand2.Cancel()
                objCommand3.Cancel()
                objCommand4.Cancel()
                objCommand.Cancel()
                objConnection.Close()
            End If
            xtrv.EndUpdate()
        Catch ex As Exception
            ' The tree may already hold the nodes added before the failure. EndUpdate still runs
            ' so the control redraws them.
            objConnection.Close()
            xtrv.EndUpdate()
            MsgBox("Erro " & vbCrLf & ex.ToString, vbOKOnly + vbCritical, "Erro")
        End Try
    End Sub
    ''' <summary>
    ''' Loads title, funding agency, description and date for project intId into the fields. IDProj
    ''' is not changed. If no row matches, the fields keep their previous values, and errors only
    ''' produce a message.
    ''' </summary>
    Public Sub BuscaProjeto(ByVal intId As Integer)
        Dim objConnection As New OleDbConnection
        objConnection.ConnectionString = strConn
        Dim objCommand As OleDbCommand = objConnection.CreateCommand()
        Try
            'Para leitura: Define a consulta que será utilizada
            strSql = "SELECT * FROM table_projeto WHERE id_proj=@idproj ORDER BY Titulo_proj ASC"
            'Inicializando parametros 
            objCommand.Parameters.Clear()
            objCommand.Parameters.AddWithValue("@idproj", intId.ToString)
            objCommand.CommandText = strSql
            objConnection.Open()
            Dim objReader As OleDbDataReader = objCommand.ExecuteReader()
            If objReader.Read Then
                strTituloProj = objReader.GetString(1)
                strAgFin = objReader.GetString(2)
                strDescProj = objReader.GetString(3)
                DtCadProj = objReader.GetDateTime(4)
            End If
            objReader.Close()
            objCommand.Cancel()
            objConnection.Close()
        Catch ex As Exception
            MsgBox("Erro " & vbCrLf & ex.ToString, vbOKOnly + vbCritical, "Erro")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the ID of the first project whose title is strTitulo, and also stores
    ''' it in IDProj. Returns -1 both for no match and for any error.
    ''' </summary>
    Public Function BuscaIDProjeto(ByVal strTitulo As String) As Integer
        Dim objConnection As New OleDbConnection
        objConnection.ConnectionString = strConn
        Dim objCommand As OleDbCommand = objConnection.CreateCommand()
        Try
            'Para leitura: Define a consulta que será utilizada
            strSql = "SELECT * FROM table_projeto WHERE Titulo_proj = @Tituloproj ORDER BY Titulo_proj ASC"
            'Inicializando parametros 
            objCommand.Parameters.Clear()
            objCommand.Parameters.AddWithValue("@Tituloproj", strTitulo)
            objCommand.CommandText = strSql
            objConnection.Open()
            Dim objReader As OleDbDataReader = objCommand.ExecuteReader()
            If objReader.Read Then
                intIDproj = objReader.GetInt32(0)
                objReader.Close()
                objCommand.Cancel()
                objConnection.Close()
                Return intIDproj
            End If
            objReader.Close()
            objCommand.Cancel()
            objConnection.Close()
            Return -1
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Loads the group's nick (column 2) and description (column 3) into Grupo and DescricaoGrupo.
    ''' If no row matches, both keep their previous values.
    ''' </summary>
    Public Sub BuscaGrupo(ByVal intId As Integer)
        Dim objConnection As New OleDbConnection
        objConnection.ConnectionString = strConn
        Dim objCommand As OleDbCommand = objConnection.CreateCommand()
        Try
            'Para leitura: Define a consulta que será utilizada
            objCommand.Parameters.Clear()
            strSql = "SELECT * FROM table_grupo WHERE id_grupo=@idgrupo"
            'Inicializando parametros 
            objCommand.Parameters.AddWithValue("@idgrupo", intId.ToString)
            objCommand.CommandText = strSql
            objConnection.Open()
            Dim objReader As OleDbDataReader = objCommand.ExecuteReader()
            If objReader.Read Then
                strNickGrupo = objReader.GetString(2)
                strDescGrupo = objReader.GetString(3)
            End If
            objReader.Close()
            objCommand.Cancel()
            objConnection.Close()
        Catch ex As Exception
            MsgBox("Erro " & vbCrLf & ex.ToString, vbOKOnly + vbCritical, "Erro")
        End Try
    End Sub
    'Metodo para exclusão do projeto
    Public Sub DeletaProjeto(ByVal strTituloProj As String)
        ' Deletes bottom-up, so no row is removed before the rows that refer to it. For each
        ' session: its cfgprog, seqcomp, dados and instrucao rows, then the session itself. Then
        ' each participant, each group, and finally the project and its user links. Each delete opens its own
        ' connection and catches its own error. A failing step therefore shows a message and the
        ' cascade carries on, and there is no transaction to roll back.
        Dim i, j, k, intidproj As Integer
        ' Each list is keyed by a row id converted to text. Keys come out in text order, so ids 9
        ' and 10 are processed as "10" and then "9".
        Dim lstryGrupo, lstryPart, lstryCfgSessao As New SortedList
        ' The project id is resolved from the title. BuscaIDProjeto yields -1 when no row matches
        ' or the lookup fails.
        intidproj = BuscaIDProjeto(strTituloProj)
        lstryGrupo = ListaGrupoProj(intidproj)
        ' A key that is not text marks a failed group lookup, so nothing is deleted.
        If lstryGrupo.Count = 1 AndAlso TypeOf lstryGrupo.GetKey(0) Is Integer Then Exit Sub
        Try
            ' CInt turns each text key back into the id that the next lookup or delete needs.
            For i = 0 To lstryGrupo.Count - 1
                lstryPart = ListaPartProj(CInt(lstryGrupo.GetKey(i)))
                For j = 0 To lstryPart.Count - 1
                    lstryCfgSessao = ListaCfgSessaoProj(CInt(lstryPart.GetKey(j)))
                    For k = 0 To lstryCfgSessao.Count - 1
                        DELETACfgProg(CInt(lstryCfgSessao.GetKey(k)))
                        DELETASeqComp(CInt(lstryCfgSessao.GetKey(k)))
                        DELETADados(CInt(lstryCfgSessao.GetKey(k)))
                        ' For sessions the list value, not the key, is the initial-instruction id
                        ' read from column 7. That is why this call uses GetByIndex.
                        DELETAInstrucaoIni(CInt(lstryCfgSessao.GetByIndex(k)))
                        DELETACfgSessao(CInt(lstryCfgSessao.GetKey(k)))
                    Next k
                    DELETAParticipante(CInt(lstryPart.GetKey(j)))
                Next j
                DELETAGrupo(CInt(lstryGrupo.GetKey(i)))
            Next i
            ' The project row and its user links go last, after every group under it has been
            ' handled.
            DELETAIdProjeto(intidproj)
        Catch ex As Exception
            MsgBox("Erro " & vbCrLf & ex.ToString, vbOKOnly + vbCritical, "Erro")
        End Try
    End Sub
    'Metodo para exclusão do grupo
    Public Sub ExcluirGrupo(ByVal idGrupo As Integer)
        ' Runs the same child-first cascade as DeletaProjeto, starting at one group. It deletes
        ' each participant's sessions and their dependent rows, then each participant, then the
        ' group itself, and leaves the project untouched.
        Dim i, j, id As Integer
        Dim lstryPart, lstryCfgSessao As New SortedList
        id = idGrupo
        Try
            lstryPart = ListaPartProj(id)
            For i = 0 To lstryPart.Count - 1
                lstryCfgSessao = ListaCfgSessaoProj(CInt(lstryPart.GetKey(i)))
                For j = 0 To lstryCfgSessao.Count - 1
                    DELETACfgProg(CInt(lstryCfgSessao.GetKey(j)))
                    DELETASeqComp(CInt(lstryCfgSessao.GetKey(j)))
                    DELETADados(CInt(lstryCfgSessao.GetKey(j)))
                    DELETAInstrucaoIni(CInt(lstryCfgSessao.GetByIndex(j)))
                    DELETACfgSessao(CInt(lstryCfgSessao.GetKey(j)))
                Next j
                DELETAParticipante(CInt(lstryPart.GetKey(i)))
            Next i
            DELETAGrupo(id)
        Catch ex As Exception
            MsgBox("Erro " & vbCrLf & ex.ToString, vbOKOnly + vbCritical, "Erro")
        End Try
    End Sub
    'Metodo para exclusão do participante 
    Public Sub ExcluirParticipante(ByVal idParticipante As Integer)
        ' Deletes every session of one participant with its cfgprog, seqcomp, dados and
        ' instruction rows, and then the participant row.
        Dim i, id As Integer
        Dim lstryCfgSessao As New SortedList
        id = idParticipante
        Try
            lstryCfgSessao = ListaCfgSessaoProj(id)
            For i = 0 To lstryCfgSessao.Count - 1
                DELETACfgProg(CInt(lstryCfgSessao.GetKey(i)))
                DELETASeqComp(CInt(lstryCfgSessao.GetKey(i)))
                DELETADados(CInt(lstryCfgSessao.GetKey(i)))
                DELETAInstrucaoIni(CInt(lstryCfgSessao.GetByIndex(i)))
                DELETACfgSessao(CInt(lstryCfgSessao.GetKey(i)))
            Next i
            DELETAParticipante(id)
        Catch ex As Exception
            MsgBox("Erro " & vbCrLf & ex.ToString, vbOKOnly + vbCritical, "Erro")
        End Try
    End Sub
    'Metodo para exclusão da sessão 
    Public Sub ExcluirSessao(ByVal idSessao As Integer)
        ' Deletes one session and its dependent rows, in the same order the cascades use.
        Dim id As Integer
        id = idSessao
        Try
            DELETACfgProg(id)
            DELETASeqComp(id)
            DELETADados(id)
            ' A single session has no list entry carrying its instruction id, so that id is taken
            ' from InstrucaoInicial after BuscaRepeteSessao(id) runs. This happens before the
            ' session row itself is deleted.
            Dim objSessao As New Dll_RepeatSessao.CRepeatSessao
            objSessao.BuscaRepeteSessao(id)
            DELETAInstrucaoIni(objSessao.InstrucaoInicial)
            DELETACfgSessao(id)
        Catch ex As Exception
            MsgBox("Erro " & vbCrLf & ex.ToString, vbOKOnly + vbCritical, "Erro")
        End Try
    End Sub

    'Métodos Privados para exclusão dbados do Projeto****************************
    Private Function ListaGrupoProj(ByVal idproj As Integer) As SortedList
        ' Returns the project's groups as group id text mapped to group name (column 2). On error
        ' it returns a single entry whose key is the Integer -1 and whose value is the error text.
        ' DeletaProjeto detects a failure by that key not being text.
        Dim tmpListaGrupos As New SortedList
        Dim objConnection As New OleDbConnection
        objConnection.ConnectionString = strConn
        Dim objCommand As OleDbCommand = objConnection.CreateCommand()
        Try
            objCommand.Parameters.Clear()
            strSql = "SELECT * FROM table_grupo WHERE idproj_grupo = @idproj"
            objCommand.Parameters.AddWithValue("@idproj", idproj)
            objCommand.CommandText = strSql
            objConnection.Open()
            Dim objReader As OleDbDataReader = objCommand.ExecuteReader()

            While objReader.Read
                tmpListaGrupos.Add(objReader.GetInt32(0).ToString, objReader.GetString(2).ToString)
            End While

            'fechandos DB
            objReader.Close()
            objCommand.Cancel()
            objConnection.Close()

            Return tmpListaGrupos

        Catch ex As Exception
            MsgBox("Erro " & vbCrLf & ex.ToString, vbOKOnly + vbCritical, "Erro")
            ' A fresh list holds only this entry, so the Integer key is never compared against
            ' string keys.
            tmpListaGrupos.Add(-1, ex.ToString)
            Return tmpListaGrupos
        End Try
    End Function
    ''' <summary>
    ''' Returns the group's participants as participant id text mapped to nick (column 2). On
    ''' failure it returns the same one-entry shape as ListaGrupoProj, keyed by the Integer -1.
    ''' </summary>
    Private Function ListaPartProj(ByVal idgrupo As Integer) As SortedList
        Dim tmpListaPart As New SortedList
        Dim objConnection As New OleDbConnection
        objConnection.ConnectionString = strConn
        Dim objCommand As OleDbCommand = objConnection.CreateCommand()
        Try
            objCommand.Parameters.Clear()
            strSql = "SELECT * FROM table_participante WHERE idgrupo_part = @idgrupo"
            objCommand.Parameters.AddWithValue("@idgrupo", idgrupo)
            objCommand.CommandText = strSql
            objConnection.Open()
            Dim objReader As OleDbDataReader = objCommand.ExecuteReader()
            While objReader.Read
                tmpListaPart.Add(objReader.GetInt32(0).ToString, objReader.GetString(2).ToString)
            End While
            'fechandos DB
            objReader.Close()
            objCommand.Cancel()
            objConnection.Close()
            'Devolve dados
            Return tmpListaPart
        Catch ex As Exception
            MsgBox("Erro " & vbCrLf & ex.ToString, vbOKOnly + vbCritical, "Erro")
            tmpListaPart.Add(-1, ex.ToString)
            Return tmpListaPart
        End Try
    End Function
    ''' <summary>
    ''' Returns a participant's sessions as session id text mapped to the initial-instruction id
    ''' text from column 7. The deletion loops convert both back with CInt. On failure it returns
    ''' the one-entry -1 shape.
    ''' </summary>
    Private Function ListaCfgSessaoProj(ByVal idpart As Integer) As SortedList
        Dim tmpListaCfg As New SortedList
        Dim objConnection As New OleDbConnection
        objConnection.ConnectionString = strConn
        Dim objCommand As OleDbCommand = objConnection.CreateCommand()
        Try
            objCommand.Parameters.Clear()
            strSql = "SELECT * FROM table_cfgsessao WHERE idpart_cfgsessao = @idpart"
            objCommand.Parameters.AddWithValue("@idpart", idpart)
            objCommand.CommandText = strSql
            objConnection.Open()
            Dim objReader As OleDbDataReader = objCommand.ExecuteReader()
            While objReader.Read
                tmpListaCfg.Add(objReader.GetInt32(0).ToString, objReader.GetInt32(7).ToString)
            End While
            'fechandos DB
            objReader.Close()
            objCommand.Cancel()
            objConnection.Close()
            'Devolve dados
            Return tmpListaCfg
        Catch ex As Exception
            MsgBox("Erro " & vbCrLf & ex.ToString, vbOKOnly + vbCritical, "Erro")
            tmpListaCfg.Add(-1, ex.ToString)
            Return tmpListaCfg
        End Try
    End Function
    ''' <summary>
    ''' Removes the cfgprog rows of one session. DELETE * is accepted in Access SQL. The parameter
    ''' name does not need to match the placeholder, because OleDb binds by position.
    ''' </summary>
    Private Sub DELETACfgProg(ByVal idcfgSessao As Integer)
        Dim objConnection As New OleDbConnection
        objConnection.ConnectionString = strConn
        Dim objCommand As OleDbCommand = objConnection.CreateCommand()
        Try
            strSql = "DELETE * FROM table_cfgprog WHERE idcfgSessao_cfgprog = @idcfgsessao"
            objCommand.Parameters.AddWithValue("@idcfgSessao", idcfgSessao)
            objCommand.CommandText = strSql
            objConnection.Open()
            objCommand.ExecuteNonQuery()
            objConnection.Close()
        Catch ex As Exception
            MsgBox("Erro " & vbCrLf & ex.ToString, vbOKOnly + vbCritical, "Erro")
        End Try
    End Sub

    ''' <summary>
    ''' Removes the seqcomp rows of one session. The single positional parameter carries the session
    ''' id.
    ''' </summary>
    Private Sub DELETASeqComp(ByVal idcfgSessao As Integer)
        Dim objConnection As New OleDbConnection
        objConnection.ConnectionString = strConn
        Dim objCommand As OleDbCommand = objConnection.CreateCommand()
        Try
            strSql = "DELETE * FROM table_seqcomp WHERE idcfgsessao_seqcomp = @idcfgsessao"
            objCommand.Parameters.AddWithValue("@idcfgSessao", idcfgSessao)
            objCommand.CommandText = strSql
            objConnection.Open()
            objCommand.ExecuteNonQuery()
            objConnection.Close()
        Catch ex As Exception
            MsgBox("Erro " & vbCrLf & ex.ToString, vbOKOnly + vbCritical, "Erro")
        End Try
    End Sub

    ''' <summary>
    ''' Removes the dados rows of one session. Like the other helpers, it reports an error in a
    ''' message and does not throw, so the caller's loop continues.
    ''' </summary>
    Private Sub DELETADados(ByVal idcfgSessao As Integer)
        Dim objConnection As New OleDbConnection
        objConnection.ConnectionString = strConn
        Dim objCommand As OleDbCommand = objConnection.CreateCommand()
        Try
            strSql = "DELETE * FROM table_dados WHERE idcfgsessao_dados = @idcfgsessao"
            objCommand.Parameters.AddWithValue("@idcfgSessao", idcfgSessao)
            objCommand.CommandText = strSql
            objConnection.Open()
            objCommand.ExecuteNonQuery()
            objConnection.Close()
        Catch ex As Exception
            MsgBox("Erro " & vbCrLf & ex.ToString, vbOKOnly + vbCritical, "Erro")
        End Try
    End Sub

    ''' <summary>
    ''' Removes one instruction row by its own id. That id comes from the session's column 7 or from
    ''' CRepeatSessao, never from the session id itself.
    ''' </summary>
    Private Sub DELETAInstrucaoIni(ByVal idinstIni As Integer)
        Dim objConnection As New OleDbConnection
        objConnection.ConnectionString = strConn
        Dim objCommand As OleDbCommand = objConnection.CreateCommand()
        Try
            strSql = "DELETE * FROM table_instrucao WHERE id_inst = @idinst"
            objCommand.Parameters.AddWithValue("@idinst", idinstIni)
            objCommand.CommandText = strSql
            objConnection.Open()
            objCommand.ExecuteNonQuery()
            objConnection.Close()
        Catch ex As Exception
            MsgBox("Erro " & vbCrLf & ex.ToString, vbOKOnly + vbCritical, "Erro")
        End Try
    End Sub

    ''' <summary>
    ''' Removes the session row itself. The cascades call this after the session's dependent rows
    ''' are gone.
    ''' </summary>
    Private Sub DELETACfgSessao(ByVal idcfgSessao As Integer)
        Dim objConnection As New OleDbConnection
        objConnection.ConnectionString = strConn
        Dim objCommand As OleDbCommand = objConnection.CreateCommand()
        Try
            strSql = "DELETE * FROM table_cfgsessao WHERE id_cfgsessao = @idcfgsessao"
            objCommand.Parameters.AddWithValue("@idcfgSessao", idcfgSessao)
            objCommand.CommandText = strSql
            objConnection.Open()
            objCommand.ExecuteNonQuery()
            objConnection.Close()
        Catch ex As Exception
            MsgBox("Erro " & vbCrLf & ex.ToString, vbOKOnly + vbCritical, "Erro")
        End Try
    End Sub

    ''' <summary>
    ''' Removes one participant row by id. The callers run this only after the participant's
    ''' sessions have been deleted.
    ''' </summary>
    Private Sub DELETAParticipante(ByVal idPart As Integer)
        Dim objConnection As New OleDbConnection
        objConnection.ConnectionString = strConn
        Dim objCommand As OleDbCommand = objConnection.CreateCommand()
        Try
            strSql = "DELETE * FROM table_participante WHERE id_part = @idpart"
            objCommand.Parameters.AddWithValue("@idpart", idPart)
            objCommand.CommandText = strSql
            objConnection.Open()
            objCommand.ExecuteNonQuery()
            objConnection.Close()
        Catch ex As Exception
            MsgBox("Erro " & vbCrLf & ex.ToString, vbOKOnly + vbCritical, "Erro")
        End Try
    End Sub
    ''' <summary>
    ''' Removes one group row by id, after its participants have been handled.
    ''' </summary>
    Private Sub DELETAGrupo(ByVal idgrupo As Integer)
        Dim objConnection As New OleDbConnection
        objConnection.ConnectionString = strConn
        Dim objCommand As OleDbCommand = objConnection.CreateCommand()
        Try
            strSql = "DELETE * FROM table_grupo WHERE id_grupo = @idgrupo"
            objCommand.Parameters.AddWithValue("@idgrupo", idgrupo)
            objCommand.CommandText = strSql
            objConnection.Open()
            objCommand.ExecuteNonQuery()
            objConnection.Close()
        Catch ex As Exception
            MsgBox("Erro " & vbCrLf & ex.ToString, vbOKOnly + vbCritical, "Erro")
        End Try
    End Sub

    Private Sub DELETAIdProjeto(ByVal idproj As Integer)
        Dim objConnection As New OleDbConnection
        objConnection.ConnectionString = strConn
        Dim objCommand As OleDbCommand = objConnection.CreateCommand()
        Try
            strSql = "DELETE * FROM table_projeto WHERE ID_proj = @idproj"
            objCommand.Parameters.AddWithValue("@idprob", idproj)
            objCommand.CommandText = strSql
            objConnection.Open()
            objCommand.ExecuteNonQuery()
            ' The project's links to its users go with it.
            objCommand.CommandText = "DELETE * FROM table_userproj WHERE Idproj_userproj = @idproj"
            objCommand.ExecuteNonQuery()
            objConnection.Close()
        Catch ex As Exception
            MsgBox("Erro " & vbCrLf & ex.ToString, vbOKOnly + vbCritical, "Erro")
        End Try
    End Sub

    '**********************************************************************************
End Class
End Namespace
