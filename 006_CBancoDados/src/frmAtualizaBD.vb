' Copies research projects from a database file the user picks into the local database. Selecting
' a file splits the origin projects into ones to import and ones to update, depending on whether
' the local database already has a project with the same title. Both kinds are shown as checked
' items. The action button then runs the same chain for each checked project: project, user,
' groups, participants, initial instructions, session configurations, programs, component
' sequences and collected data. Each step fills flat ArrayLists of (origin ID, destination ID)
' pairs in class fields, and the next step reads them, so the call order inside ImportarProjeto
' and AtualizaProjeto must be kept.
Imports System.Data.OleDb

Public Class frmAtualizaBD

    'Variaveis do FormVariable
    Private strConnDestino As String = "Data Source=" + Application.StartupPath + "\BDados\DBProgrefv4.mdb; " + _
        "Provider=Microsoft.ACE.OLEDB.12.0;" + _
        "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"

    ''' <summary>
    ''' Path of the origin database file chosen in btnSelecionar_Click. Every origin reader builds
    ''' its connection string from it, so it must be set before any import or update runs.
    ''' </summary>
    Private strFileOrigem As String
    ''' <summary>
    ''' Shared loop counters. intIIgeral drives the button loops and intI drives the loops inside
    ''' ImportarProjeto and AtualizaProjeto, so the two loops do not overwrite each other's
    ''' position.
    ''' </summary>
    Private intI, intIIgeral As Integer
    Private strSenha, strUsuario As String
    Private intPermissao, intIDUser As Integer
    ''' <summary>
    ''' Both lists map the origin project ID (as a string key) to the project title. Their index
    ''' order is the order of the matching checklist items, and btnAtualizaImport_Click relies on
    ''' that.
    ''' </summary>
    Private lstProjAtualiza As New SortedList
    Private lstProjImporta As New SortedList
    Private lstCadCfgSessao As New SortedList
    ''' <summary>
    ''' intIDProjDestino is the destination ID of the project being processed. It is set from
    ''' ClsProjeto.IDProj and later read by AtualizaUser and by the group inserts.
    ''' </summary>
    Private intTipoPrograma, intIDProjDestino As Integer

    ''' <summary>
    ''' Each list is a flat sequence of pairs: even indexes hold an origin ID and the next odd index
    ''' holds the matching destination ID. For example, [5, 12, 7, 13] maps 5→12 and 7→13.
    ''' </summary>
    Private lstCfgSessaoAdd As New ArrayList
    Private lstInstrucaoIniAdd As New ArrayList
    Private lstCfgProgAdd As New ArrayList

    'Propriedades da Classe
    Public Property Senha() As String
        Get
            Return strSenha
        End Get
        Set(ByVal value As String)
            strSenha = value
        End Set
    End Property

    ''' <summary>
    ''' A value of 1 lists every origin project without checking credentials, and it also skips
    ''' AtualizaUser during import and update. Any other value makes VerificaProjetos check Usuario
    ''' and Senha against the origin user table.
    ''' </summary>
    Public Property Permissao() As Int32
        Get
            Return intPermissao
        End Get
        Set(ByVal value As Int32)
            intPermissao = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as the owner (Usuario) of every project that is imported or updated.
    ''' </summary>
    Public Property IDUser() As Int32
        Get
            Return intIDUser
        End Get
        Set(ByVal value As Int32)
            intIDUser = value
        End Set
    End Property

    ''' <summary>
    ''' Together with Senha and Permissao, this is matched against table_user in the origin file
    ''' when Permissao is not 1.
    ''' </summary>
    Public Property Usuario() As String
        Get
            Return strUsuario
        End Get
        Set(ByVal value As String)
            strUsuario = value
        End Set
    End Property

    'Ação do Botão Selecionar BD
    Private Sub btnSelecionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelecionar.Click
        ' The lists and checklists are cleared before the dialog opens, so cancelling leaves both
        ' checklists empty.
        lstProjAtualiza.Clear()
        lstProjImporta.Clear()
        lstCadCfgSessao.Clear()

        Dim strFileDestino As String = Application.StartupPath + "\BDados\DBProgrefv4.mdb"

        chkListAtualizar.Items.Clear()
        chkListProjImport.Items.Clear()

        Dim FileDialog As New OpenFileDialog

        FileDialog.InitialDirectory = "C:\"
        FileDialog.Title = "Restaurar Banco de Dados"
        FileDialog.Filter = "Banco Dados ProgRefv4|*.mdb"
        FileDialog.FilterIndex = 1

        Try
            If FileDialog.ShowDialog() = DialogResult.OK Then
                ' Kept in the field so later import steps can open the same file again.
                strFileOrigem = FileDialog.FileName
                VerificaProjetos(strFileOrigem)
            End If
        Catch ex As Exception
            ' Exceptions from VerificaProjetos land here, including a SortedList.Add on a repeated
            ' project key and any failure to open the origin file.
            MessageBox.Show("Cannot read file from disk. Original error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the origin projects into a flat list of four entries per project (ID, title, agency,
    ''' date). It checks each title against the local database and fills the update or import list
    ''' and checklist. The action button is enabled only if either list has items.
    ''' </summary>
    Private Sub VerificaProjetos(ByVal strFileBD As String)
        Dim strQuery As String
        Dim intID As Integer

        Dim strConnOrigem As String = "Data Source=" + strFileBD + "; " + _
            "Provider=Microsoft.ACE.OLEDB.12.0;" + _
            "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"

        ' Two separate connections: one for the credential query and one for the project listing.
        ' This lets the listing be opened after the first connection is closed.
        Dim connProjOrigem As OleDbConnection = New OleDbConnection()
        connProjOrigem.ConnectionString = strConnOrigem
        Dim cmdProjOrigem As OleDbCommand = connProjOrigem.CreateCommand

        Dim connListProj As OleDbConnection = New OleDbConnection()
        connListProj.ConnectionString = strConnOrigem
        Dim cmdListProj As OleDbCommand = connListProj.CreateCommand

        Dim drProjOrigem, drListProj As OleDbDataReader

        Dim lstProjeto As New ArrayList

        'Verificação de Usuário e Permissão de Acesso ao Banco de Dados --
        'Acesso
        If Not intPermissao = 1 Then
            ' OleDb binds parameters by position, not by name. The three values added below fill
            ' the user, password and access placeholders in that order.
            strQuery = "SELECT * FROM table_user where (usuario_user = @user) and (Senha_user = @senha) and (acesso_user = @acesso)"
            cmdProjOrigem.CommandText = strQuery
            cmdProjOrigem.Parameters.Clear()

            cmdProjOrigem.Parameters.AddWithValue("@user", strUsuario)
            cmdProjOrigem.Parameters.AddWithValue("@senha", strSenha)
            ' The third value is Permissao, and it is compared with acesso_user. The user must
            ' therefore have exactly this access level in the origin file.
            cmdProjOrigem.Parameters.AddWithValue("@permissao", intPermissao)

            connProjOrigem.Open()
            drProjOrigem = cmdProjOrigem.ExecuteReader


            If drProjOrigem.Read() Then
                ' Column 0 of the matched user row is taken as the user ID, and it filters the
                ' project join below.
                intID = drProjOrigem.GetInt32(0)

                cmdProjOrigem.Cancel()
                connProjOrigem.Close()

                'Careganto Projetos na ComboProj
                strQuery = "SELECT table_userproj.IDuser_userProj, table_projeto.*"
                ' Because the join puts IDuser_userProj first, every table_projeto column moves
                ' one place to the right. ID_proj is at index 1 and the date is at index 5.
                strQuery += " FROM table_userproj INNER JOIN table_projeto ON table_userproj.Idproj_userproj = table_projeto.ID_proj"
                strQuery += " WHERE (((table_userproj.IDuser_userProj)=@id))"

                cmdListProj.CommandText = strQuery
                cmdListProj.Parameters.Clear()
                cmdListProj.Parameters.AddWithValue("@id", intID)
                connListProj.Open()
                drListProj = cmdListProj.ExecuteReader

                lstProjeto.Clear()
                Do While drListProj.Read
                    ' Four entries per project: ID, title, agency and date. They come from project
                    ' columns 0, 1, 2 and 4, shifted by one because of the join.
                    lstProjeto.Add(drListProj(1).ToString)
                    lstProjeto.Add(drListProj(2).ToString)
                    lstProjeto.Add(drListProj(3).ToString)
                    lstProjeto.Add(drListProj(5).ToString)
                Loop


            Else
                ' When no credentials match, lstProjeto stays empty, both lists stay empty and the
                ' action button ends up disabled.
                MsgBox("O Usuário não esta cadastrado no Banco de Dados de Origem.", MsgBoxStyle.OkOnly, "Usuário não cadastrado")
            End If

        Else
            'Carregando Todos os Projetos do Banco de Origem.
            strQuery = "SELECT * FROM table_projeto"
            ' Users with Permissao 1 see every origin project, with no join.
            cmdListProj.CommandText = strQuery
            cmdListProj.Parameters.Clear()

            connListProj.Open()
            drListProj = cmdListProj.ExecuteReader

            lstProjeto.Clear()
            Do While drListProj.Read
                ' Same four-entry layout as the other branch, read without the join offset.
                lstProjeto.Add(drListProj(0).ToString)
                lstProjeto.Add(drListProj(1).ToString)
                lstProjeto.Add(drListProj(2).ToString)
                lstProjeto.Add(drListProj(4).ToString)
            Loop

        End If


        'Separar os Projetos --> Importar / Atualizar
        If lstProjeto.Count > 0 Then
            Dim strTituloProj, strAgenciaProj, strDataProj As String
            ' Step through the flat list four entries at a time: the manual +3 plus the loop's own
            ' +1. With two projects (8 items), intI takes the values 0 and 4.
            For intI = 0 To lstProjeto.Count - 1
                strTituloProj = lstProjeto.Item(intI + 1).ToString
                strAgenciaProj = lstProjeto.Item(intI + 2).ToString
                strDataProj = lstProjeto.Item(intI + 3).ToString

                ' The date string is implicitly converted to the Date parameter, but
                ' BuscaProjeto's query does not use it.
                If BuscaProjeto(strTituloProj, strDataProj) = True Then
                    ' The key is the origin ID as text, so SortedList orders it as a string: "10"
                    ' sorts before "9". A repeated key makes Add throw.
                    lstProjAtualiza.Add(lstProjeto.Item(intI).ToString, strTituloProj)
                Else
                    lstProjImporta.Add(lstProjeto.Item(intI).ToString, strTituloProj)
                End If
                intI = intI + 3
            Next
        End If

        'Mostra a Lista de Projetos.
        If lstProjAtualiza.Count > 0 Then
            ' Items are added by index, so checklist item i always corresponds to lstProjAtualiza
            ' index i.
            For intI = 0 To lstProjAtualiza.Count - 1
                chkListAtualizar.Items.Add(lstProjAtualiza.GetByIndex(intI), True)
            Next
        End If

        If lstProjImporta.Count > 0 Then
            For intI = 0 To lstProjImporta.Count - 1
                chkListProjImport.Items.Add(lstProjImporta.GetByIndex(intI), True)
            Next
        End If

        ' The button is enabled only when at least one project can be imported or updated.
        If chkListAtualizar.Items.Count > 0 Or chkListProjImport.Items.Count > 0 Then
            btnAtualizaImport.Enabled = True
        Else
            btnAtualizaImport.Enabled = False
        End If


    End Sub

    'Verifica a Existência de Projetos
    Private Function BuscaProjeto(ByVal strTitulo As String, ByVal dtCadProjeto As Date) As Boolean
        ' Opens and closes a separate connection to the local database on each call, so listing N
        ' origin projects runs N title lookups.
        Dim strQuery As String
        Dim connProjDestino As OleDbConnection = New OleDbConnection()
        connProjDestino.ConnectionString = strConnDestino

        Dim cmdProjDestino As OleDbCommand = connProjDestino.CreateCommand

        ' Existence is decided only by the exact title against the local database. Any
        ' destination row that matches puts the project in the update list.
        strQuery = "SELECT * FROM table_projeto where (Titulo_proj = @titulo)"
        cmdProjDestino.CommandText = strQuery
        cmdProjDestino.Parameters.Clear()
        cmdProjDestino.Parameters.AddWithValue("@titulo", strTitulo)

        connProjDestino.Open()
        Dim drProjDestino As OleDbDataReader = cmdProjDestino.ExecuteReader

        ' Both branches release the reader, connection and command the same way. Only the returned
        ' flag differs.
        If drProjDestino.Read Then
            connProjDestino.Close()
            drProjDestino.Close()
            cmdProjDestino.Cancel()

            connProjDestino = Nothing
            drProjDestino = Nothing
            cmdProjDestino = Nothing

            Return True
        Else
            connProjDestino.Close()
            drProjDestino.Close()
            cmdProjDestino.Cancel()

            connProjDestino = Nothing
            drProjDestino = Nothing
            cmdProjDestino = Nothing

            Return False
        End If


    End Function

    'Botão para Importar e Atualizar
    Private Sub btnAtualizaImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtualizaImport.Click
        'Importar os Projetos pela Lista
        If lstProjImporta.Count > 0 Then
            ' Imports run before updates. Only checked items are processed, and the list index is
            ' used as the checklist index.
            For intIIgeral = 0 To lstProjImporta.Count - 1
                If chkListProjImport.GetItemChecked(intIIgeral) = True Then
                    ' GetKey returns the string key. It is implicitly converted to the Integer
                    ' parameter of ImportarProjeto.
                    ImportarProjeto(lstProjImporta.GetKey(intIIgeral))
                End If
            Next intIIgeral
        End If

        'Atualiza os Projetos pela Lista
        If lstProjAtualiza.Count > 0 Then
            For intIIgeral = 0 To lstProjAtualiza.Count - 1
                ' Checklist index i is taken to match lstProjAtualiza index i, following the fill
                ' order in VerificaProjetos.
                If chkListAtualizar.GetItemChecked(intIIgeral) = True Then
                    AtualizaProjeto(lstProjAtualiza.GetKey(intIIgeral))
                End If
            Next intIIgeral
        End If

        ' This message is shown after the loops whatever happened. Failures inside each step are
        ' reported only by that step's own message box.
        MsgBox("Importação / Atualização - Realizada com sucessso.", MsgBoxStyle.OkOnly, "Importar/Exportar")



    End Sub

    ''' <summary>
    ''' Copies one origin project and everything under it. The project is registered first to get
    ''' intIDProjDestino. Then the user link, then groups, which give lstGrupo pairs. Participants
    ''' per group fill lstCfgSessaoAdd, and the instruction map fills lstInstrucaoIniAdd. Session
    ''' configurations per participant fill lstCfgProgAdd, and finally programs, component sequences
    ''' and collected data run per configuration.
    ''' </summary>
    Private Sub ImportarProjeto(ByVal IDProj As Integer)

        Try
            Dim ClsProjeto As New Dll_Projeto.CProjeto

            Dim strQuery As String

            Dim strConnOrigem As String = "Data Source=" + strFileOrigem + "; " + _
                "Provider=Microsoft.ACE.OLEDB.12.0;" + _
                "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"

            Dim connProjOrigem As OleDbConnection = New OleDbConnection()
            connProjOrigem.ConnectionString = strConnOrigem
            Dim cmdProjOrigem As OleDbCommand = connProjOrigem.CreateCommand

            Dim connGrupoOrigem As OleDbConnection = New OleDbConnection()
            connGrupoOrigem.ConnectionString = strConnOrigem
            Dim cmdGrupoOrigem As OleDbCommand = connGrupoOrigem.CreateCommand

            Dim drProjOrigem As OleDbDataReader

            'Verificação do Projeto --
            'ListaProjetos
            strQuery = "SELECT * FROM table_projeto where (ID_proj = @id)"
            cmdProjOrigem.CommandText = strQuery
            cmdProjOrigem.Parameters.Clear()
            cmdProjOrigem.Parameters.AddWithValue("@id", IDProj)

            connProjOrigem.Open()
            drProjOrigem = cmdProjOrigem.ExecuteReader

            If drProjOrigem.Read() Then
                ' Title and date are read directly. Agency and description turn NULL into an empty
                ' string.
                ClsProjeto.TituloProjeto = drProjOrigem.GetString(1)
                If drProjOrigem.IsDBNull(2) Then
                    ClsProjeto.AgenciaFinanciadora = ""
                Else
                    ClsProjeto.AgenciaFinanciadora = drProjOrigem.GetString(2)
                End If
                If drProjOrigem.IsDBNull(3) Then
                    ClsProjeto.Descricao = ""
                Else
                    ClsProjeto.Descricao = drProjOrigem.GetString(3)
                End If
                ' The imported project is owned by the current user, not by the origin owner.
                ClsProjeto.Usuario = intIDUser
                ClsProjeto.DataCadastroProjeto = drProjOrigem.GetDateTime(4)

                ' IDProj is read from the same CProjeto instance after CadastroProjeto(False).
                ClsProjeto.CadastroProjeto(False)

                ' Later steps read this field, so it must be set before AtualizaUser and the group
                ' inserts below.
                intIDProjDestino = ClsProjeto.IDProj

            End If

            cmdProjOrigem.Cancel()
            connProjOrigem.Close()
            drProjOrigem.Close()

            ' Runs after intIDProjDestino is set, because AtualizaUser links the user to that
            ' destination project.
            If Not Permissao = 1 Then
                AtualizaUser(IDProj)
            End If

            ' Filled as (origin group ID, destination group ID) pairs.
            Dim lstGrupo As New ArrayList

            Dim drGrupoOrigem As OleDbDataReader

            lstGrupo.Clear()

            strQuery = "SELECT * FROM table_grupo where (idproj_grupo = @idproj)"
            cmdGrupoOrigem.CommandText = strQuery
            cmdGrupoOrigem.Parameters.Clear()
            ' The parameter name differs from @idproj in the SQL, but OleDb fills the single
            ' placeholder by position.
            cmdGrupoOrigem.Parameters.AddWithValue("@id", IDProj)

            connGrupoOrigem.Open()
            drGrupoOrigem = cmdGrupoOrigem.ExecuteReader

            Dim strNickGrupo, strDescGrupo As String
            Dim intIDGrupo As Integer

            Do While drGrupoOrigem.Read

                ' The origin ID is added before the insert and the destination ID after it, so
                ' each pair stays adjacent.
                lstGrupo.Add(drGrupoOrigem.GetInt32(0))

                If drGrupoOrigem.IsDBNull(2) Then
                    strNickGrupo = ""
                Else
                    strNickGrupo = drGrupoOrigem.GetString(2)
                End If
                If drGrupoOrigem.IsDBNull(3) Then
                    strDescGrupo = ""
                Else
                    strDescGrupo = drGrupoOrigem.GetString(3)
                End If

                ' CadastraGrupo returns -1 when the insert throws. The pair is still added, and
                ' participants for it are then sent with group -1.
                intIDGrupo = CadastraGrupo(intIDProjDestino, strNickGrupo, strDescGrupo)
                lstGrupo.Add(intIDGrupo)

            Loop

            cmdGrupoOrigem.Cancel()
            connGrupoOrigem.Close()
            drGrupoOrigem.Close()

            cmdGrupoOrigem = Nothing
            connGrupoOrigem = Nothing
            drGrupoOrigem = Nothing


            If lstGrupo.Count > 0 Then

                ' lstCfgSessaoAdd is a class field, so it is cleared before BuscaParticipante
                ' appends participant pairs for this project.
                lstCfgSessaoAdd.Clear()
                ' Step 2 visits each pair. For [5, 12, 7, 13] it calls BuscaParticipante(5, 12)
                ' and then (7, 13).
                For intI = 0 To lstGrupo.Count - 1 Step 2
                    BuscaParticipante(lstGrupo.Item(intI), lstGrupo.Item(intI + 1))
                Next

            End If

            ' The instruction map must exist before BuscaCfgSessao, which translates each
            ' configuration's instruction ID through it. It is built only when at least one
            ' participant was copied.
            If lstCfgSessaoAdd.Count > 0 Then
                lstInstrucaoIniAdd.Clear()
                VerificaInstrucaoIni()
            End If

            If lstCfgSessaoAdd.Count > 0 Then
                ' Cleared once per project. BuscaCfgSessao then appends (origin configuration,
                ' destination configuration) pairs for every participant.
                lstCfgProgAdd.Clear()
                For intI = 0 To lstCfgSessaoAdd.Count - 1 Step 2
                    BuscaCfgSessao(lstCfgSessaoAdd.Item(intI), lstCfgSessaoAdd.Item(intI + 1))
                Next
            End If

            ' Programs, component sequences and collected data each loop over the same
            ' configuration pairs. All three need lstCfgProgAdd to be complete first.
            If lstCfgProgAdd.Count > 0 Then
                For intI = 0 To lstCfgProgAdd.Count - 1 Step 2
                    CadastraPrograma(lstCfgProgAdd.Item(intI), lstCfgProgAdd.Item(intI + 1))
                Next
            End If

            If lstCfgProgAdd.Count > 0 Then
                For intI = 0 To lstCfgProgAdd.Count - 1 Step 2
                    SequenciaComponentes(lstCfgProgAdd.Item(intI), lstCfgProgAdd.Item(intI + 1))
                Next
            End If

            If lstCfgProgAdd.Count > 0 Then
                For intI = 0 To lstCfgProgAdd.Count - 1 Step 2
                    DadosColetados(lstCfgProgAdd.Item(intI), lstCfgProgAdd.Item(intI + 1))
                Next
            End If


        Catch ex As Exception
            ' Any exception not caught by a helper stops the rest of this project's chain. The
            ' button loop then moves on to the next checked project.
            MsgBox("Erro Importar: " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub

    ''' <summary>
    ''' Builds lstInstrucaoIniAdd as (origin instruction ID, destination instruction ID) pairs. Each
    ''' origin instruction is looked up by background color, font color and text, and it is
    ''' registered only when no match is found.
    ''' </summary>
    Private Sub VerificaInstrucaoIni()

        Try

            Dim strQuery As String
            Dim ClasseCfgSessao As New Dll_CadCfgSessao.CCfgSessao
            Dim intID As Integer

            ' This local variable shadows the class field of the same name and points at the
            ' origin file, not the local database.
            Dim strConnDestino As String = "Data Source=" + strFileOrigem + "; " + _
                "Provider=Microsoft.ACE.OLEDB.12.0;" + _
                "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"

            Dim connInstOrigem As OleDbConnection = New OleDbConnection()
            connInstOrigem.ConnectionString = strConnDestino
            Dim cmdInstOrigem As OleDbCommand = connInstOrigem.CreateCommand

            Dim drInstOrigem As OleDbDataReader

            'Carregando Dados
            strQuery = "SELECT * FROM table_instrucao"


            cmdInstOrigem.CommandText = strQuery
            connInstOrigem.Open()

            drInstOrigem = cmdInstOrigem.ExecuteReader


            ' Every row of table_instrucao is read, so lstInstrucaoIniAdd holds one pair per
            ' origin instruction.
            Do While drInstOrigem.Read

                lstInstrucaoIniAdd.Add(drInstOrigem.GetInt32(0))

                ' A negative result means no matching instruction exists. In that case the three
                ' values are registered, and the new ID is read back from InstrucaoInicial.
                intID = ClasseCfgSessao.BuscaInstrucao(drInstOrigem.GetString(1), drInstOrigem.GetString(2), drInstOrigem.GetString(3))

                If intID < 0 Then
                    ClasseCfgSessao.CorFundoInstrucaoInicial = drInstOrigem.GetString(1)
                    ClasseCfgSessao.CorFonteInstrucaoInicial = drInstOrigem.GetString(2)
                    ClasseCfgSessao.TextoInstrucaoInicial = drInstOrigem.GetString(3)
                    ClasseCfgSessao.CadastroInstrucao()

                    intID = ClasseCfgSessao.InstrucaoInicial

                End If

                ' Either the existing or the newly created ID, which completes the pair started
                ' above.
                lstInstrucaoIniAdd.Add(intID)

            Loop

            ClasseCfgSessao = Nothing
            cmdInstOrigem = Nothing
            drInstOrigem = Nothing
            connInstOrigem = Nothing

        Catch ex As Exception
            MsgBox("Erro Verifica Instrucao Ini : " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub

    ''' <summary>
    ''' Copies every participant of one origin group into the destination group. It appends (origin
    ''' participant ID, destination participant ID) pairs to lstCfgSessaoAdd for BuscaCfgSessao to
    ''' use.
    ''' </summary>
    Private Sub BuscaParticipante(ByVal idGrupoOrigem As Integer, ByVal idGrupoDestino As Integer)
        Try
            Dim intQuery, intID As Integer
            Dim strQuery As String

            Dim strConnOrigem As String = "Data Source=" + strFileOrigem + "; " + _
                "Provider=Microsoft.ACE.OLEDB.12.0;" + _
                "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"

            Dim connPartOrigem As OleDbConnection = New OleDbConnection()
            connPartOrigem.ConnectionString = strConnOrigem
            Dim cmdPartOrigem As OleDbCommand = connPartOrigem.CreateCommand

            Dim drPartOrigem As OleDbDataReader

            'Busca o Participante Origem
            strQuery = "SELECT * FROM table_participante WHERE idgrupo_part = @idgrupoOrigem"
            cmdPartOrigem.CommandText = strQuery
            cmdPartOrigem.Parameters.Clear()
            cmdPartOrigem.Parameters.AddWithValue("@idgrupoOrigem", idGrupoOrigem)


            connPartOrigem.Open()

            drPartOrigem = cmdPartOrigem.ExecuteReader

            Do While drPartOrigem.Read

                ' Origin participant ID. It becomes the first half of the pair added below.
                intQuery = drPartOrigem.GetInt32(0)

                Dim strNick, strNome, strEmail, strDataNasc, strTel, strCel, strCurso, strAnoCurso As String
                Dim blnGenero As Boolean

                If drPartOrigem.IsDBNull(2) Then
                    strNick = ""
                Else
                    strNick = drPartOrigem.GetString(2)
                End If
                If drPartOrigem.IsDBNull(3) Then
                    strNome = ""
                Else
                    strNome = drPartOrigem.GetString(3)
                End If
                If drPartOrigem.IsDBNull(4) Then
                    blnGenero = False
                Else
                    blnGenero = drPartOrigem.GetBoolean(4)
                End If
                If drPartOrigem.IsDBNull(5) Then
                    strTel = ""
                Else
                    strTel = drPartOrigem.GetString(5)
                End If
                If drPartOrigem.IsDBNull(6) Then
                    strCel = ""
                Else
                    strCel = drPartOrigem.GetString(6)
                End If
                If drPartOrigem.IsDBNull(7) Then
                    strEmail = ""
                Else
                    strEmail = drPartOrigem.GetString(7)
                End If
                If drPartOrigem.IsDBNull(8) Then
                    ' A NULL birth date becomes "01/01/1900", which reads the same whether the day
                    ' or the month comes first, so CDate accepts it in any culture.
                    strDataNasc = "01/01/1900"
                Else
                    ' ToShortDateString formats with the current culture, and CDate in
                    ' CadastraParticipante parses with that same culture, so the date comes back
                    ' intact.
                    strDataNasc = drPartOrigem.GetDateTime(8).ToShortDateString
                End If
                If drPartOrigem.IsDBNull(9) Then
                    strCurso = ""
                Else
                    strCurso = drPartOrigem.GetString(9)
                End If
                If drPartOrigem.IsDBNull(10) Then
                    strAnoCurso = ""
                Else
                    strAnoCurso = drPartOrigem.GetString(10)
                End If

                lstCfgSessaoAdd.Add(intQuery)
                ' CadastraParticipante returns -1 if the insert throws. The -1 is still paired,
                ' and BuscaCfgSessao would then register configurations for participant -1.
                intID = CadastraParticipante(idGrupoDestino, strNick, strNome, strEmail, strDataNasc, strTel, strCel, strCurso, strAnoCurso, blnGenero)
                lstCfgSessaoAdd.Add(intID)

            Loop


        Catch ex As Exception
            MsgBox("Erro Busca Participante : " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try

    End Sub

    ''' <summary>
    ''' Takes the first user linked to the origin project. If no user with the same name, login,
    ''' password and access level is found, it registers that user and links them to
    ''' intIDProjDestino.
    ''' </summary>
    Private Sub AtualizaUser(ByVal intIDProj As Integer)

        Try

            Dim ClsUser As New Dll_User.CUser
            Dim strQuery As String

            'Declaração das variaveis Origem
            Dim strConnOrigem As String = "Data Source=" + strFileOrigem + "; " + _
                "Provider=Microsoft.ACE.OLEDB.12.0;" + _
                "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"

            Dim connUserOrigem As OleDbConnection = New OleDbConnection()
            connUserOrigem.ConnectionString = strConnOrigem
            Dim cmdUserOrigem As OleDbCommand = connUserOrigem.CreateCommand

            Dim drUserOrigem As OleDbDataReader

            'Carrega os dados do usuário do BD Origem
            strQuery = "SELECT table_userproj.Idproj_userproj, table_user.* "
            ' Because Idproj_userproj comes first, table_user columns start at index 1. Index 2 is
            ' the name, 5 the login, 6 the password and 8 the access level.
            strQuery += "FROM table_userproj INNER JOIN table_user ON table_userproj.IDuser_userProj = table_user.ID_user "
            strQuery += "WHERE table_userproj.Idproj_userproj = @IdProj"

            cmdUserOrigem.CommandText = strQuery
            cmdUserOrigem.Parameters.Clear()
            ' The parameter name differs from @IdProj in the SQL, but OleDb binds the single
            ' placeholder by position.
            cmdUserOrigem.Parameters.AddWithValue("@id", intIDProj)

            connUserOrigem.Open()
            drUserOrigem = cmdUserOrigem.ExecuteReader

            ' Only the first joined row is read, so at most one user per project is handled.
            If drUserOrigem.Read() Then

                'Verifica se o Usuario já esta cadastrado no BD. se não estiver é carregado
                If Not ClsUser.BuscaUser(drUserOrigem.GetString(2), drUserOrigem.GetString(5), drUserOrigem.GetString(6), drUserOrigem.GetInt32(8)) Then
                    ClsUser.Nome = drUserOrigem.GetString(2)
                    ClsUser.Email = drUserOrigem.GetString(3)
                    ClsUser.Telefone = drUserOrigem.GetString(4)
                    ClsUser.Usuario = drUserOrigem.GetString(5)
                    ClsUser.Senha = drUserOrigem.GetString(6)
                    ClsUser.PermissaoAcesso = drUserOrigem.GetInt32(8)

                    ClsUser.CadastroUser()

                    ' The project link is created only for a newly registered user. A user found
                    ' by BuscaUser is not linked here.
                    ClsUser.CadastraUserProj(intIDProjDestino, ClsUser.IDNum)

                End If

            End If

            cmdUserOrigem.Cancel()
            connUserOrigem.Close()
            drUserOrigem.Close()

            cmdUserOrigem = Nothing
            connUserOrigem = Nothing
            drUserOrigem = Nothing

        Catch ex As Exception
            MsgBox("Erro Atualiza User : " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try


    End Sub

    ''' <summary>
    ''' Registers one group under the given destination project and returns its new ID. Any
    ''' exception is turned into -1.
    ''' </summary>
    Private Function CadastraGrupo(ByVal intIdprojGrupo As Integer, ByVal strNickGrupo As String, ByVal strDescGrupo As String) As Integer
        Try
            Dim ClasseCGrupo As New Dll_Grupo.CGrupo
            Dim idd As Integer

            ClasseCGrupo.IDProjeto = intIdprojGrupo
            ClasseCGrupo.Nome = strNickGrupo
            ClasseCGrupo.Descricao = strDescGrupo

            ClasseCGrupo.CadastraGrupo()
            idd = ClasseCGrupo.IDGrupo

            ClasseCGrupo = Nothing

            Return idd

        Catch ex As Exception
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Registers one participant under a destination group and returns its new ID. Any exception,
    ''' including a birth date CDate cannot parse, is turned into -1.
    ''' </summary>
    Private Function CadastraParticipante(ByVal intIDGrupo As Integer, ByVal strNick As String, _
                                      ByVal strNome As String, ByVal strEmail As String, _
                                      ByVal strDataNasc As String, ByVal strTel As String, _
                                      ByVal strCel As String, ByVal strCurso As String, _
                                      ByVal strAnoCurso As String, ByVal blnGenero As Boolean) As Integer
        Try
            Dim ClassePartic As New Dll_Participante.CParticipante
            Dim idd As Integer

            ClassePartic.IDGrupo = intIDGrupo
            ClassePartic.Nome = strNome
            ClassePartic.Nick = strNick
            ClassePartic.Email = strEmail
            ' CDate parses the string built in BuscaParticipante. It throws on text that does not
            ' match the current culture's date format.
            ClassePartic.DataNascimento = CDate(strDataNasc)
            ClassePartic.Telefone = strTel
            ClassePartic.Celular = strCel
            ClassePartic.Curso = strCurso
            ClassePartic.AnoCurso = strAnoCurso
            ClassePartic.Genero = blnGenero

            ClassePartic.CadastraParticipante(False)
            idd = ClassePartic.IDParticipante

            ClassePartic = Nothing
            Return idd

        Catch ex As Exception
            Return -1
        End Try
    End Function

    'Busca na Tabela de Configuração de Sessão
    Private Sub BuscaCfgSessao(ByVal intIDPartOrigem As Integer, ByVal intIdPDestino As Integer)

        ' Copies every session configuration of one origin participant to the destination
        ' participant. It maps each instruction through lstInstrucaoIniAdd and appends (origin
        ' configuration, destination configuration) pairs to lstCfgProgAdd.
        Try

            Dim strQuery As String
            Dim ClasseCfgSessao As New Dll_CadCfgSessao.CCfgSessao
            ' Declaring intI locally shadows the class field, so the instruction scan below does
            ' not move the outer loop in ImportarProjeto or AtualizaProjeto that also uses intI.
            Dim intI, intIDInstrucao As Integer

            Dim strConnDestino As String = "Data Source=" + strFileOrigem + "; " + _
                "Provider=Microsoft.ACE.OLEDB.12.0;" + _
                "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"

            Dim connCfgOrigem As OleDbConnection = New OleDbConnection()
            connCfgOrigem.ConnectionString = strConnDestino
            Dim cmdCfgOrigem As OleDbCommand = connCfgOrigem.CreateCommand

            Dim drCfgOrigem As OleDbDataReader

            'Carregando Dados
            strQuery = "SELECT * FROM table_cfgSessao where (Idpart_cfgsessao= @id)"


            cmdCfgOrigem.CommandText = strQuery
            cmdCfgOrigem.Parameters.Clear()
            cmdCfgOrigem.Parameters.AddWithValue("@id", intIDPartOrigem)
            connCfgOrigem.Open()

            drCfgOrigem = cmdCfgOrigem.ExecuteReader

            lstCadCfgSessao.Clear()

            Do While drCfgOrigem.Read

                ' -1 marks an instruction with no mapping. The scan checks the even indexes of the
                ' pair list, so if an origin ID appeared twice, the last match would win.
                intIDInstrucao = -1
                If lstInstrucaoIniAdd.Count > 0 Then
                    For intI = 0 To lstInstrucaoIniAdd.Count - 1 Step 2
                        ' Column 7 holds the origin instruction ID of this configuration.
                        If CInt(lstInstrucaoIniAdd.Item(intI)) = drCfgOrigem.GetInt32(7) Then
                            intIDInstrucao = lstInstrucaoIniAdd.Item(intI + 1)
                        End If
                    Next intI
                End If

                ' The experimenter value is copied unchanged from the origin row, while the
                ' participant is replaced by the destination ID.
                ClasseCfgSessao.Experimentador = drCfgOrigem.GetInt32(1)
                ClasseCfgSessao.Participante = intIdPDestino
                ClasseCfgSessao.Titulo = drCfgOrigem.GetString(3)
                ClasseCfgSessao.DuracaoTempo = drCfgOrigem.GetInt32(4)
                ClasseCfgSessao.DuracaoReforco = drCfgOrigem.GetInt32(5)
                ClasseCfgSessao.TipoPrograma = drCfgOrigem.GetInt32(6)
                ' The program type of the latest configuration read is also kept in the class
                ' field.
                intTipoPrograma = drCfgOrigem.GetInt32(6)
                ClasseCfgSessao.InstrucaoInicial = intIDInstrucao
                ClasseCfgSessao.DataCadastro = drCfgOrigem.GetDateTime(8)
                ClasseCfgSessao.Coleta = drCfgOrigem.GetInt32(9)
                ' The single CCfgSessao instance is reused for every row. Its fields are
                ' overwritten before each insert, and IDCfgSessao is read right after it.
                ClasseCfgSessao.CadastroConfiguracaoSessao()

                ' The origin configuration ID and the new destination ID are added together after
                ' the insert, keeping the pair order.
                lstCfgProgAdd.Add(drCfgOrigem.GetInt32(0))
                lstCfgProgAdd.Add(ClasseCfgSessao.IDCfgSessao)

            Loop

            cmdCfgOrigem.Cancel()
            drCfgOrigem.Close()
            connCfgOrigem.Close()

            cmdCfgOrigem = Nothing
            drCfgOrigem = Nothing
            connCfgOrigem = Nothing
            ClasseCfgSessao = Nothing

        Catch ex As Exception
            MsgBox("Erro Busca Cfg Sessao: " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try

    End Sub

    ''' <summary>
    ''' Copies the program rows of one origin configuration to the destination configuration. A row
    ''' is skipped when BuscaCfgProg already finds one with the same component, program and values.
    ''' </summary>
    Private Sub CadastraPrograma(ByVal idcfgOrigem As Integer, ByVal idCfgDestino As Integer)
        Try

            Dim strQuery As String
            Dim ClasseCfgSessao As New Dll_CadCfgSessao.CCfgSessao
            Dim intID As Integer

            Dim strConnDestino As String = "Data Source=" + strFileOrigem + "; " + _
                "Provider=Microsoft.ACE.OLEDB.12.0;" + _
                "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"

            Dim connCfgProgOrigem As OleDbConnection = New OleDbConnection()
            connCfgProgOrigem.ConnectionString = strConnDestino
            Dim cmdCfgProgOrigem As OleDbCommand = connCfgProgOrigem.CreateCommand

            Dim drCfgProgOrigem As OleDbDataReader


            strQuery = "SELECT * FROM table_cfgprog where (idcfgSessao_cfgprog= @id)"
            cmdCfgProgOrigem.CommandText = strQuery
            cmdCfgProgOrigem.Parameters.Clear()
            cmdCfgProgOrigem.Parameters.AddWithValue("@id", idcfgOrigem)
            connCfgProgOrigem.Open()

            drCfgProgOrigem = cmdCfgProgOrigem.ExecuteReader

            Do While drCfgProgOrigem.Read

                Dim strValoresBusca As String = ""
                ' NULL values become an empty string, and that same value is used for both the
                ' lookup and the insert below.
                If Not drCfgProgOrigem.IsDBNull(4) Then strValoresBusca = drCfgProgOrigem.GetString(4)

                intID = ClasseCfgSessao.BuscaCfgProg(idCfgDestino, drCfgProgOrigem.GetInt32(2), _
                                                 drCfgProgOrigem.GetInt32(3), strValoresBusca)

                ' Only when no equivalent row exists does every column get copied. Nullable text
                ' columns turn into empty strings, and other columns are read directly.
                If intID < 0 Then

                    ClasseCfgSessao.IDCfgSessao = idCfgDestino
                    ClasseCfgSessao.Componente = drCfgProgOrigem.GetInt32(2)
                    ClasseCfgSessao.Programa = drCfgProgOrigem.GetInt32(3)

                    If drCfgProgOrigem.IsDBNull(4) Then
                        ClasseCfgSessao.ValoresPrograma = ""
                    Else
                        ClasseCfgSessao.ValoresPrograma = drCfgProgOrigem.GetString(4)
                    End If

                    If drCfgProgOrigem.IsDBNull(5) Then
                        ClasseCfgSessao.ListaValoresPrograma = ""
                    Else
                        ClasseCfgSessao.ListaValoresPrograma = drCfgProgOrigem.GetString(5)
                    End If
                    ClasseCfgSessao.CorFundoSessao = drCfgProgOrigem.GetString(6)
                    ClasseCfgSessao.CorOperandum = drCfgProgOrigem.GetString(7)
                    ClasseCfgSessao.PainelPontos = drCfgProgOrigem.GetBoolean(8)
                    ClasseCfgSessao.CorPainelPontos = drCfgProgOrigem.GetString(9)
                    ClasseCfgSessao.CorFontePainelPontos = drCfgProgOrigem.GetString(10)
                    ClasseCfgSessao.CustoResposta = drCfgProgOrigem.GetDouble(11)
                    ClasseCfgSessao.Instrucao = drCfgProgOrigem.GetBoolean(12)

                    If drCfgProgOrigem.IsDBNull(13) Then
                        ClasseCfgSessao.CorPainelInstrucao = ""
                    Else
                        ClasseCfgSessao.CorPainelInstrucao = drCfgProgOrigem.GetString(13)
                    End If
                    If drCfgProgOrigem.IsDBNull(14) Then
                        ClasseCfgSessao.CorFontePainelInstrucao = ""
                    Else
                        ClasseCfgSessao.CorFontePainelInstrucao = drCfgProgOrigem.GetString(14)
                    End If
                    If drCfgProgOrigem.IsDBNull(15) Then
                        ClasseCfgSessao.TextoInstrucao = ""
                    Else
                        ClasseCfgSessao.TextoInstrucao = drCfgProgOrigem.GetString(15)
                    End If

                    ClasseCfgSessao.ContinuaCronometro = drCfgProgOrigem.GetBoolean(16)
                    ClasseCfgSessao.ManterOperandumRC = drCfgProgOrigem.GetBoolean(17)
                    ClasseCfgSessao.TempoLimiteRC = drCfgProgOrigem.GetInt32(18)
                    ClasseCfgSessao.TipoPontos = drCfgProgOrigem.GetBoolean(19)
                    ClasseCfgSessao.IncCadaReforco = drCfgProgOrigem.GetDouble(20)
                    ClasseCfgSessao.LimitedHold = drCfgProgOrigem.GetInt32(21)
                    If drCfgProgOrigem.IsDBNull(22) Then
                        ClasseCfgSessao.ImagemRC = ""
                    Else
                        ClasseCfgSessao.ImagemRC = drCfgProgOrigem.GetString(22)
                    End If

                    ClasseCfgSessao.RespConsumacao = drCfgProgOrigem.GetBoolean(23)

                    ' Registers the row under idCfgDestino, which was set on the instance above.
                    ClasseCfgSessao.CadastroProgramasSessao()

                End If


            Loop

            connCfgProgOrigem.Close()
            cmdCfgProgOrigem.Cancel()
            drCfgProgOrigem.Close()

            connCfgProgOrigem = Nothing
            cmdCfgProgOrigem = Nothing
            drCfgProgOrigem = Nothing

        Catch ex As Exception
            MsgBox("Erro Cadastra Programa: " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try


    End Sub

    ''' <summary>
    ''' Copies collected data for one configuration. Only the first matching origin row is read, and
    ''' it is inserted only if ExistDadosSessao finds no record with the same date and column 3
    ''' value for the destination configuration.
    ''' </summary>
    Private Sub DadosColetados(ByVal idcfgOrigem As Integer, ByVal idCfgDestino As Integer)
        Try
            Dim strConnOrigem As String = "Data Source=" + strFileOrigem + "; " + _
                "Provider=Microsoft.ACE.OLEDB.12.0;" + _
                "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"

            Dim strQuery As String
            Dim ClasseCfgSessao As New Dll_CadCfgSessao.CCfgSessao

            Dim connDadOrigem As OleDbConnection = New OleDbConnection()
            connDadOrigem.ConnectionString = strConnOrigem
            Dim cmdDadOrigem As OleDbCommand = connDadOrigem.CreateCommand

            Dim drDadOrigem As OleDbDataReader

            strQuery = "SELECT * FROM table_dados where (idcfgsessao_dados= @id)"

            cmdDadOrigem.CommandText = strQuery
            cmdDadOrigem.Parameters.Clear()
            cmdDadOrigem.Parameters.AddWithValue("@id", idcfgOrigem)

            connDadOrigem.Open()
            drDadOrigem = cmdDadOrigem.ExecuteReader

            If drDadOrigem.Read Then

                If Not ClasseCfgSessao.ExistDadosSessao(idCfgDestino, drDadOrigem.GetDateTime(2), drDadOrigem.GetString(3)) Then
                    ClasseCfgSessao.CadastraDadosSessao(idCfgDestino, drDadOrigem.GetDateTime(2), drDadOrigem.GetString(3))
                End If

            End If

            connDadOrigem.Close()
            cmdDadOrigem.Cancel()
            drDadOrigem.Close()

            connDadOrigem = Nothing
            cmdDadOrigem = Nothing
            drDadOrigem = Nothing

        Catch ex As Exception
            MsgBox("Erro Dados Coletados: " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try

    End Sub

    ''' <summary>
    ''' Copies the component sequence for one configuration. Only the first matching origin row is
    ''' read, and it is registered under the destination configuration without an existence check.
    ''' </summary>
    Private Sub SequenciaComponentes(ByVal idcfgOrigem As Integer, ByVal idCfgDestino As Integer)
        Try

            Dim ClasseCfgSessao As New Dll_CadCfgSessao.CCfgSessao
            Dim strQuery As String

            Dim strConnOrigem As String = "Data Source=" + strFileOrigem + "; " + _
                "Provider=Microsoft.ACE.OLEDB.12.0;" + _
                "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"

            Dim connSeqCompOrigem As OleDbConnection = New OleDbConnection()
            connSeqCompOrigem.ConnectionString = strConnOrigem
            Dim cmdSeqCompOrigem As OleDbCommand = connSeqCompOrigem.CreateCommand

            Dim drSeqCompOrigem As OleDbDataReader

            strQuery = "SELECT * FROM table_seqcomp where (idcfgsessao_seqcomp= @id)"

            cmdSeqCompOrigem.CommandText = strQuery
            cmdSeqCompOrigem.Parameters.Clear()
            cmdSeqCompOrigem.Parameters.AddWithValue("@id", idcfgOrigem)

            connSeqCompOrigem.Open()
            drSeqCompOrigem = cmdSeqCompOrigem.ExecuteReader

            If drSeqCompOrigem.Read Then
                ClasseCfgSessao.IDCfgSessao = idCfgDestino
                ClasseCfgSessao.TempoTroca = drSeqCompOrigem.GetInt32(2)
                ClasseCfgSessao.ReforcoTroca = drSeqCompOrigem.GetInt32(3)
                ClasseCfgSessao.CarryOver = drSeqCompOrigem.GetBoolean(4)
                ClasseCfgSessao.TimeOut = drSeqCompOrigem.GetInt32(5)
                ClasseCfgSessao.SequenciaComponentes = drSeqCompOrigem.GetString(6)

                ClasseCfgSessao.CadastroSequenciaComponentes()
            End If

            connSeqCompOrigem.Close()
            cmdSeqCompOrigem.Cancel()
            drSeqCompOrigem.Close()

            connSeqCompOrigem = Nothing
            cmdSeqCompOrigem = Nothing
            drSeqCompOrigem = Nothing

        Catch ex As Exception
            MsgBox("Erro Sequencia Componentes: " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try

    End Sub

    ''' <summary>
    ''' Looks up one origin instruction by ID and returns its destination ID, registering it first
    ''' if no match is found. It returns 0 when the ID has no origin row, because intID keeps its
    ''' default, and -1 on any exception.
    ''' </summary>
    Private Function BuscaInstrucaoINI(ByVal id As Integer) As Integer
        Try
            Dim intID As Integer


            Dim strClasseCfgSessao As New Dll_CadCfgSessao.CCfgSessao
            Dim strQuery, strConexao As String

            'Declaração das Variaveis Origem
            strConexao = "Data Source=" + strFileOrigem + "; " + _
                "Provider=Microsoft.ACE.OLEDB.12.0;" + _
                "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
            Dim connInstOrigem As OleDbConnection = New OleDbConnection()
            connInstOrigem.ConnectionString = strConexao
            Dim cmdInstOrigem As OleDbCommand = connInstOrigem.CreateCommand

            Dim drInstOrigem As OleDbDataReader

            'Verificação da Instrução Inicial 
            strQuery = "SELECT * FROM table_instrucao WHERE id_inst = @id"
            cmdInstOrigem.CommandText = strQuery
            cmdInstOrigem.Parameters.Clear()
            cmdInstOrigem.Parameters.AddWithValue("@id", id)
            connInstOrigem.Open()

            drInstOrigem = cmdInstOrigem.ExecuteReader

            'Verifica e inclui no Banco de Dados Destino
            If drInstOrigem.Read Then
                intID = strClasseCfgSessao.BuscaInstrucao(drInstOrigem.GetString(1), drInstOrigem.GetString(2), drInstOrigem.GetString(3))

                If intID < 0 Then
                    strClasseCfgSessao.CorFundoInstrucaoInicial = drInstOrigem.GetString(1)
                    strClasseCfgSessao.CorFonteInstrucaoInicial = drInstOrigem.GetString(2)
                    strClasseCfgSessao.TextoInstrucaoInicial = drInstOrigem.GetString(3)

                    strClasseCfgSessao.CadastroInstrucao()

                    intID = strClasseCfgSessao.InstrucaoInicial

                End If
            End If

            strClasseCfgSessao = Nothing
            cmdInstOrigem = Nothing
            drInstOrigem = Nothing
            connInstOrigem = Nothing

            Return intID

        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Same chain as ImportarProjeto, but the project itself is registered only when
    ''' ExisteTituloProj is false. The IDProj read afterwards becomes intIDProjDestino for the user
    ''' link and the groups.
    ''' </summary>
    Private Sub AtualizaProjeto(ByVal IDProj As Integer)
        Try

            Dim ClsProjeto As New Dll_Projeto.CProjeto

            Dim strQuery As String

            Dim strConnOrigem As String = "Data Source=" + strFileOrigem + "; " + _
                "Provider=Microsoft.ACE.OLEDB.12.0;" + _
                "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"

            Dim connProjOrigem As OleDbConnection = New OleDbConnection()
            connProjOrigem.ConnectionString = strConnOrigem
            Dim cmdProjOrigem As OleDbCommand = connProjOrigem.CreateCommand

            Dim connGrupoOrigem As OleDbConnection = New OleDbConnection()
            connGrupoOrigem.ConnectionString = strConnOrigem
            Dim cmdGrupoOrigem As OleDbCommand = connGrupoOrigem.CreateCommand

            Dim drProjOrigem As OleDbDataReader

            'Verificação do Projeto --
            'ListaProjetos
            strQuery = "SELECT * FROM table_projeto where (ID_proj = @id)"
            cmdProjOrigem.CommandText = strQuery
            cmdProjOrigem.Parameters.Clear()
            cmdProjOrigem.Parameters.AddWithValue("@id", IDProj)

            connProjOrigem.Open()
            drProjOrigem = cmdProjOrigem.ExecuteReader

            If drProjOrigem.Read() Then
                ClsProjeto.TituloProjeto = drProjOrigem.GetString(1)
                If drProjOrigem.IsDBNull(2) Then
                    ClsProjeto.AgenciaFinanciadora = ""
                Else
                    ClsProjeto.AgenciaFinanciadora = drProjOrigem.GetString(2)
                End If
                If drProjOrigem.IsDBNull(3) Then
                    ClsProjeto.Descricao = ""
                Else
                    ClsProjeto.Descricao = drProjOrigem.GetString(3)
                End If
                ClsProjeto.Usuario = intIDUser
                ClsProjeto.DataCadastroProjeto = drProjOrigem.GetDateTime(4)

                ' For a title that already exists, CadastroProjeto is skipped. The destination ID
                ' then comes from whatever IDProj holds after ExisteTituloProj.
                If Not ClsProjeto.ExisteTituloProj Then
                    ClsProjeto.CadastroProjeto(False)
                End If

                intIDProjDestino = ClsProjeto.IDProj
            End If


            cmdProjOrigem.Cancel()
            connProjOrigem.Close()
            drProjOrigem.Close()

            ' As in import, this must run after intIDProjDestino is set.
            If Not Permissao = 1 Then
                AtualizaUser(IDProj)
            End If

            Dim lstGrupo As New ArrayList

            Dim drGrupoOrigem As OleDbDataReader

            lstGrupo.Clear()

            strQuery = "SELECT * FROM table_grupo where (idproj_grupo = @idproj)"
            cmdGrupoOrigem.CommandText = strQuery
            cmdGrupoOrigem.Parameters.Clear()
            cmdGrupoOrigem.Parameters.AddWithValue("@id", IDProj)

            connGrupoOrigem.Open()
            drGrupoOrigem = cmdGrupoOrigem.ExecuteReader

            Dim strNickGrupo, strDescGrupo As String
            Dim intIDGrupo As Integer

            Do While drGrupoOrigem.Read

                lstGrupo.Add(drGrupoOrigem.GetInt32(0))

                If drGrupoOrigem.IsDBNull(2) Then
                    strNickGrupo = ""
                Else
                    strNickGrupo = drGrupoOrigem.GetString(2)
                End If
                If drGrupoOrigem.IsDBNull(3) Then
                    strDescGrupo = ""
                Else
                    strDescGrupo = drGrupoOrigem.GetString(3)
                End If

                ' Groups are registered through CadastraGrupo without a lookup, so each update
                ' adds origin groups under the destination project again.
                intIDGrupo = CadastraGrupo(intIDProjDestino, strNickGrupo, strDescGrupo)

                lstGrupo.Add(intIDGrupo)

            Loop


            cmdGrupoOrigem.Cancel()
            connGrupoOrigem.Close()
            drGrupoOrigem.Close()

            cmdGrupoOrigem = Nothing
            connGrupoOrigem = Nothing
            drGrupoOrigem = Nothing

            If lstGrupo.Count > 0 Then

                ' From here on, the steps match ImportarProjeto: the participant pairs feed the
                ' instruction map and configurations, and the configuration pairs feed programs,
                ' sequences and data.
                lstCfgSessaoAdd.Clear()
                For intI = 0 To lstGrupo.Count - 1 Step 2
                    BuscaParticipante(lstGrupo.Item(intI), lstGrupo.Item(intI + 1))
                Next

            End If

            If lstCfgSessaoAdd.Count > 0 Then
                lstInstrucaoIniAdd.Clear()
                VerificaInstrucaoIni()
            End If

            If lstCfgSessaoAdd.Count > 0 Then
                lstCfgProgAdd.Clear()
                For intI = 0 To lstCfgSessaoAdd.Count - 1 Step 2
                    BuscaCfgSessao(lstCfgSessaoAdd.Item(intI), lstCfgSessaoAdd.Item(intI + 1))
                Next
            End If

            If lstCfgProgAdd.Count > 0 Then
                For intI = 0 To lstCfgProgAdd.Count - 1 Step 2
                    CadastraPrograma(lstCfgProgAdd.Item(intI), lstCfgProgAdd.Item(intI + 1))
                Next
            End If

            If lstCfgProgAdd.Count > 0 Then
                For intI = 0 To lstCfgProgAdd.Count - 1 Step 2
                    SequenciaComponentes(lstCfgProgAdd.Item(intI), lstCfgProgAdd.Item(intI + 1))
                Next
            End If

            If lstCfgProgAdd.Count > 0 Then
                For intI = 0 To lstCfgProgAdd.Count - 1 Step 2
                    DadosColetados(lstCfgProgAdd.Item(intI), lstCfgProgAdd.Item(intI + 1))
                Next
            End If

        Catch ex As Exception
            MsgBox("Erro Atualiza Projeto: " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub

    Private Sub btnFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFechar.Click
        ' Closing the form leaves the lists in memory until it is disposed. Nothing is written on
        ' close.
        Me.Close()
    End Sub
End Class
