Imports System.Data.OleDb
Imports System.IO
Imports System.IO.StreamReader
Imports CBancoDados
Imports CActiveLock
Imports CSessao

Public Class frmPrincipal
    'Declaração de objetos:
    Public objLogin As New CBancoDados.Dll_User.CUser        ' Objeto: Login do sistema
    Public objProjeto As New CBancoDados.Dll_Projeto.CProjeto        ' Objeto: Banco de dados - conteudo da sessão
    Public objParticipante As New CBancoDados.Dll_Participante.CParticipante 'Objeto: Banco de dados - conteudo da sessão

    '-------------------------- Bloco de controle de ativação de licença (Uso do control- ActiveLock dll)
    Private WithEvents objActiveLock As New CActiveLock.CActiveLock     ' Objeto CActiveLock 
    Public WithEvents frmActiveLock As New CActiveLock.frmRegistro      ' Objeto CActiveLock .exe
    Private blnProcessoAtivacao As Boolean
    Private intAtivacao As Integer
    Private blnAtivacaoOnLine As Boolean
    '--------------------------
    Public WithEvents objCadProj As New frmCadProj                      ' Objeto Cadastro de Projetos
    Public WithEvents objDelProj As New frmDelProjeto                   ' Objeto Deletar Projeto
    Public WithEvents objCadPart As New frmCadParticipante              ' Objeto Cadastro de Participantes
    Public WithEvents objCadGrupo As New frmCadGrupo               ' Objeto Cadastro
    Dim blnAdm As Boolean               'Booleano de controle de acesso (ADM)
    Dim intIDProjeto As Integer         ' ID do Projeto Setado
    Dim intIDGrupo As Integer           ' ID do Grupo Setado
    Dim intIDParticipante As Integer    ' ID do Participante Setado
    Dim strFullPathTree As String       ' String do caminho no Tree View
    'Declaração de Objeto para arquivo TXT (Bloco de memória)
    Dim intIdCfgSessao As Integer       'ID da sessão de configuração
    Dim txtDadosSessao As StreamWriter  'Arquivo TXT (Escrita)
    Dim dirTxtData As String = Application.StartupPath + "\bckupsessao\bdtxtsessao.txt"    'Arquivo TXT (Caminho Diretorio)
    ' Evento para refresh da árvore
    Private Event FimSessao()
    Private Sub RefreshTreeFill()
        Me.treeProjetos.Nodes.Clear()
        objProjeto.FillTreeViewNodes(objLogin.IDNum, Me.treeProjetos, blnAdm)
        Me.treeProjetos.Refresh()
    End Sub
    '------------------------------------------------------------------------------------------------------------------' 
    ' Inicializar o Formulário apenas com a form de login                                                              '
    '------------------------------------------------------------------------------------------------------------------'                                        
    Private Sub ResetForm()
        'Ocultar Informações
        Me.pnlInfoTreeViewGrupo.Visible = False
        Me.pnlInfoTreeViewProjeto.Visible = False
        Me.pnlInfoTreeViewParticipante.Visible = False
        Me.pnlParticipante.Visible = False
        Me.pnlAdm.Visible = False
        Me.pnlLogado.Visible = False
        'Desabilitar os botões 
        Me.btnIniciarSessao.Enabled = False
        Me.btnRepetirCfgSessao.Enabled = False
    End Sub
    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        If Me.btnLogin.Tag Is "0" Then : objLogin.login()           'Login
        Else : objLogin.logout()                                    'Logout
        End If
        ' Configuração UI para Login Status 
        If objLogin.PermissaoAcesso > 0 Then             'Usuário válido
            Me.lblInfoLogin.Text = "Login Realizado."
            Me.lblInfoUserNome.Text = "Nome: " + objLogin.Nome
            Me.lblInfoRecuperaSenha.Visible = False
            Me.btnLogin.Tag = "1"
            Me.btnLogin.Text = "Logout"
            Me.pnlBackUpSemLogin.Visible = False
            Me.pctLogin.Visible = True
            Me.pctLogout.Visible = False
            Me.pnlLogin.Visible = True
            Me.pnlLogado.Visible = True
            If objLogin.PermissaoAcesso = 1 Then
                Me.pnlAdm.Visible = True
                blnAdm = True
            Else
                Me.pnlAdm.Visible = False
                blnAdm = False
            End If
            Me.pnlProjetos.Visible = True
            objProjeto.FillTreeViewNodes(objLogin.IDNum, Me.treeProjetos, blnAdm)
        Else
            'Configuração UI para LOGOUT
            Me.lblInfoLogin.Text = "Fazer Login."
            Me.lblInfoUserNome.Text = "Nome:"
            Me.btnLogin.Tag = "0"
            Me.btnLogin.Text = "Login"
            Me.lblInfoRecuperaSenha.Visible = True
            Me.pnlLogado.Visible = False
            Me.pctLogin.Visible = False
            Me.pctLogout.Visible = True
            Me.pnlBackUpSemLogin.Visible = True
        End If
    End Sub
    'Verifica se existe um Administrador Cadastrado na tabela Usuário
    '[Retorno] 'True  = Existe um ADM : False Não existe ADM
    Private Function VerificaConexao() As Boolean
        Try
            Dim objVerifica As New CBancoDados.Dll_User.CUser                  'Objeto: Banco de dados verifica se existe ADM
            Dim objADM As New frmCadADM
            If objVerifica.BuscaAdm = False Then         'Retorno 0: Não existe um Administrador disponível     
                'Verifica se existe algum Administrador cadastrado no BD.
                'Entra com a janela de Cadastro ADM
                objADM.ShowDialog()
                If objADM.CadastroAdm = True Then       'Retorno 1: Existe um Administrador disponível
                    Return True                'True  = Existe um ADM 
                Else : Return False          'False = Não existe Administrador (Não cadastrado)
                End If
            Else : Return True
            End If
        Catch Winex As Exception
            MsgBox("Erro: Seu office pode estar desatualizado. Favor instale novamente o office (32 bits)." + vbNewLine + _
                   "Persistindo o erro entre em contato e informe essa mensagem." + vbNewLine + Winex.ToString())
            Return False
        End Try
    End Function
    Private Sub AlteraBoolean(ByVal intI As Integer, ByVal blnActive As Boolean) Handles frmActiveLock.ResultadoAtivacao
        blnProcessoAtivacao = blnActive
        intAtivacao = intI
    End Sub
    Private Sub AtivacaoOnline(ByVal blnActive As Boolean) Handles objActiveLock.ResultadoAtivacaoWeb
        blnAtivacaoOnLine = blnActive
        If blnAtivacaoOnLine = False Then ' False mensagem
            MsgBox("A licença do ProgRefv4 esta vencida." + vbNewLine + "Entre em contato com o fornecedor" + vbNewLine + "contato@fornecedor.example", MsgBoxStyle.Critical, "Licença")
            Me.Close()
        End If
    End Sub
    Private Sub frmPrincipal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'Configuração inicial do Formulário
            Me.btnLogin.Tag = "0" 'Login = 0 (Exibido) 
            Me.pnlLogado.Visible = False
            Me.pnlParticipante.Visible = False
            ResetForm()       'Configuração inicial da Form
            'Verifica o banco de dados, retorno de 1 possui ADM cadastrado. retorno 0 Não possui ADM cadastrado 
            If VerificaConexao() = False Then Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))         'Inicialização travada
        Catch Wex As Exception
            MsgBox("Erro: Inicialização do ProgRefv4." + vbNewLine +
                   "Persistindo o erro entre em contato e informe essa mensagem." + vbNewLine + Wex.ToString())
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------' 
    'Fim da Inicialização do Form 
    '------------------------------------------------------------------------------------------------------------------' 
    Private Sub AtualizaTreeProjetos()
        Me.pnlParticipante.Visible = False
        Me.pnlInfoTreeViewProjeto.Visible = False
        Me.pnlInfoTreeViewParticipante.Visible = False
        Me.pnlInfoTreeViewGrupo.Visible = False
        Me.btnExcluir.Text = "Excluir"
        Me.btnExcluir.Enabled = False
        Me.btnResumo.Enabled = False
        Me.btnRepetirCfgSessao.Enabled = False
        Me.btnIniciarSessao.Enabled = False
        Select Case Me.treeProjetos.SelectedNode.Level
            Case 0          'PROJETO SELECIONADO
                intIDProjeto = Me.treeProjetos.SelectedNode.Tag
                strFullPathTree = Me.treeProjetos.SelectedNode.FullPath
                objProjeto.BuscaProjeto(intIDProjeto)
                Me.lblTituloProj.Text = objProjeto.TituloProjeto
                Me.lblAgFinProj.Text = objProjeto.AgenciaFinanciadora
                Me.lblDescProj.Text = objProjeto.Descricao
                Me.lblDataCadProj.Text = FormatDateTime(objProjeto.DataCadastroProjeto, DateFormat.ShortDate)
                Me.pnlInfoTreeViewProjeto.BringToFront()
                Me.pnlInfoTreeViewProjeto.Visible = True
                Me.btnAddGrupo.Visible = True
            Case 1          ' GRUPO SELECIONADO
                intIDGrupo = Me.treeProjetos.SelectedNode.Tag
                strFullPathTree = Me.treeProjetos.SelectedNode.FullPath
                objProjeto.BuscaGrupo(intIDGrupo)
                Me.lblNickGrupo.Text = objProjeto.Grupo
                Me.lblDescricaoGrupo.Text = objProjeto.DescricaoGrupo
                Me.btnExcluir.Enabled = True
                Me.btnExcluir.Tag = intIDGrupo
                Me.btnExcluir.Text = "Excluir: " + objProjeto.Grupo
                Me.pnlInfoTreeViewGrupo.Visible = True
                Me.pnlInfoTreeViewGrupo.BringToFront()
                Me.btnAddPart.Visible = True
            Case 2          ' PARTICIPANTE
                intIDParticipante = Me.treeProjetos.SelectedNode.Tag
                objParticipante.IDParticipante = intIDParticipante
                If objParticipante.BuscaParticipante = True Then
                    Me.lblNomePart.Text = objParticipante.Nome
                    If objParticipante.Genero = True Then
                        Me.lblGenero.Text = "Feminino"
                    Else
                        Me.lblGenero.Text = "Masculino"
                    End If
                    Me.lblTelefone.Text = objParticipante.Telefone
                    Me.lblCellular.Text = objParticipante.Celular
                End If
                ' Resetar as Listas de histórico 
                Me.lstHistorico.Items.Clear()
                If objParticipante.BuscaSessaoRealizada = True Then
                    If objParticipante.ListaSessoesRealizadas.Count > 0 Then
                        For intK As Integer = 0 To objParticipante.ListaSessoesRealizadas.Count - 1
                            Me.lstHistorico.Items.Add(objParticipante.ListaSessoesRealizadas.GetByIndex(intK))
                        Next
                    End If
                End If
                Me.lstHistoricoCad.Items.Clear()
                If objParticipante.BuscaSessaoCadastradas = True Then
                    If objParticipante.ListaSessoesCadastradas.Count > 0 Then
                        For intK As Integer = 0 To objParticipante.ListaSessoesCadastradas.Count - 1
                            Me.lstHistoricoCad.Items.Add(objParticipante.ListaSessoesCadastradas.GetByIndex(intK))
                        Next
                    End If
                End If
                'Mostrar Campo participante
                Me.pnlInfoTreeViewParticipante.Visible = True
                Me.pnlParticipante.Visible = True
                Me.pnlParticipante.BringToFront()
                Me.btnExcluir.Enabled = True
                Me.btnExcluir.Tag = intIDParticipante
                Me.btnExcluir.Text = "Excluir: " + objParticipante.Nick
        End Select   'Fim da seleção de nó 
    End Sub
    Private Sub treeProjetos_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treeProjetos.AfterSelect
        Me.AtualizaTreeProjetos()           'Atualizar TreeView
    End Sub
    Private Sub FindNode(ByVal tNode As TreeNode, ByVal strFullPath As String)
        For Each node As TreeNode In tNode.Nodes
            If node.FullPath = strFullPath Then
                Me.treeProjetos.SelectedNode = node
                Me.treeProjetos.SelectedNode.Expand()
                Exit For
            End If
            FindNode(node, strFullPath)
        Next
    End Sub
    Public Sub ProjetoCadastrado() Handles objCadProj.ProjetoCadastrado, objDelProj.ProjetoDeletado, objCadPart.ParticipanteCadastrado, objCadGrupo.GrupoCadastrado, Me.FimSessao
        Dim node As TreeNode
        RefreshTreeFill()
        If strFullPathTree <> "" Then
            For Each node In Me.treeProjetos.Nodes
                If node.FullPath = strFullPathTree Then
                    Me.treeProjetos.SelectedNode = node
                    Me.treeProjetos.SelectedNode.Expand()
                Else
                    FindNode(node, strFullPathTree)
                End If
            Next
        End If
    End Sub
    Private Sub btnCadProjeto_Click(sender As Object, e As EventArgs) Handles btnCadProjeto.Click
        objCadProj.limpaFrm()
        objCadProj.Usuario = objLogin.IDNum
        objCadProj.PermissaoUser = objLogin.PermissaoAcesso
        objCadProj.ShowDialog()
    End Sub
    Private Sub BtnCadUser_Click(sender As Object, e As EventArgs) Handles BtnCadUser.Click
        If objLogin.PermissaoAcesso = 1 Then
            Dim objFrmCadUser As New frmCadUser
            objFrmCadUser.Show()
        Else
            MsgBox("Você não tem permissão para Cadastrar usuários.")
        End If
    End Sub
    Private Sub btnAddPart_Click(sender As Object, e As EventArgs) Handles btnAddPart.Click
        objCadPart.ResetForm()
        objCadPart.IDGrupo = intIDGrupo
        objCadPart.ShowDialog()
    End Sub
    Private Sub btnAddGrupo_Click(sender As Object, e As EventArgs) Handles btnAddGrupo.Click
        objCadGrupo.ResetForm()
        objCadGrupo.IDProjeto = intIDProjeto
        objCadGrupo.ShowDialog()
    End Sub
    Private Sub btnCfgNewSessao_Click(sender As Object, e As EventArgs) Handles btnCfgNewSessao.Click
        Dim objCfgSessao As New frmCadCfgSessao
        Try
            Dim strListaCfg As String
            Dim intPos As Integer
            'Realiza uma listagem de sessões já realizadas para que não seja repetido o titulo
            If Me.lstHistorico.Items.Count > 0 Then
                For intK As Integer = 0 To Me.lstHistorico.Items.Count - 1
                    strListaCfg = Me.lstHistorico.Items(intK).ToString
                    intPos = strListaCfg.IndexOf("-")
                    strListaCfg = strListaCfg.Substring(intPos + 2, strListaCfg.Length - 13)
                    objCfgSessao.ListaTitulos = strListaCfg
                Next
            End If
            If Me.lstHistoricoCad.Items.Count > 0 Then
                For intK As Integer = 0 To Me.lstHistoricoCad.Items.Count - 1
                    strListaCfg = Me.lstHistoricoCad.Items(intK).ToString
                    intPos = strListaCfg.IndexOf("-")
                    strListaCfg = strListaCfg.Substring(intPos + 2, strListaCfg.Length - 13)
                    objCfgSessao.ListaTitulos = strListaCfg
                Next
            End If
            objCfgSessao.NomeExperimentador = objLogin.Nome
            objCfgSessao.IDExperimentador = objLogin.IDNum
            objCfgSessao.NickParticipante = objParticipante.Nick
            objCfgSessao.IDParticipante = objParticipante.IDParticipante
            objCfgSessao.ShowDialog()
            Me.AtualizaTreeProjetos()           'Atualizar TreeView
        Catch Wex As Exception
            MsgBox("Erro " + vbNewLine + Wex.ToString(), MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub
    Private Sub lstHistorico_Click(sender As Object, e As EventArgs) Handles lstHistorico.Click
        If Me.lstHistoricoCad.SelectedIndex > -1 Then Me.lstHistoricoCad.SelectedIndex = -1
        Me.btnExcluir.Text = "Excluir Sessão"
        Me.btnExcluir.Enabled = True
    End Sub
    Private Sub lstHistoricoCad_Click(sender As Object, e As EventArgs) Handles lstHistoricoCad.Click
        If Me.lstHistorico.SelectedIndex > -1 Then Me.lstHistorico.SelectedIndex = -1
        Me.btnExcluir.Text = "Excluir Sessão"
        Me.btnExcluir.Enabled = True
    End Sub
    Private Sub lstHistorico_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstHistorico.SelectedIndexChanged
        If Me.lstHistorico.SelectedIndex > -1 Then
            Me.btnRepetirCfgSessao.Enabled = True
            Me.btnResumo.Enabled = False
        Else : Me.btnRepetirCfgSessao.Enabled = False
        End If
    End Sub
    Private Sub lstHistoricoCad_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstHistoricoCad.SelectedIndexChanged
        If Me.lstHistoricoCad.SelectedIndex > -1 Then
            Me.btnIniciarSessao.Enabled = True
            Me.btnResumo.Enabled = True
            Me.btnRepetirCfgSessao.Enabled = False
        Else
            Me.btnIniciarSessao.Enabled = False
            Me.btnResumo.Enabled = False
        End If
    End Sub
    Private Sub btnRepetirCfgSessao_Click(sender As Object, e As EventArgs) Handles btnRepetirCfgSessao.Click
        Dim objRepeatSessao As New frmRepeatCadCfgSessao
        Try
            objRepeatSessao.NomeExperimentador = objLogin.Nome
            objRepeatSessao.IDExperimentador = objLogin.IDNum
            objRepeatSessao.NickParticipante = objParticipante.Nick
            objRepeatSessao.IDParticipante = intIDParticipante
            objRepeatSessao.RepetirSessao = True
            Me.intIdCfgSessao = objParticipante.ListaSessoesRealizadas.GetKey(Me.lstHistorico.SelectedIndex)
            objRepeatSessao.IDSessaoRepete = intIdCfgSessao
            objRepeatSessao.ShowDialog()
            Me.AtualizaTreeProjetos()           'Atualizar TreeView
            objRepeatSessao = Nothing
        Catch Wex As Exception
            MsgBox("Erro " + vbNewLine + Wex.ToString(), MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub
    Private Sub btnIniciarSessao_Click(sender As Object, e As EventArgs) Handles btnIniciarSessao.Click
        'Pega o ID da sessão cadastrada para que seja realizado a sessão
        intIdCfgSessao = objParticipante.ListaSessoesCadastradas.GetKey(Me.lstHistoricoCad.SelectedIndex)
        ' INICIAR a sessão 
        IniciarSessao()
        Me.pnlInfoTreeViewParticipante.Visible = False
        Me.pnlParticipante.Visible = False
    End Sub
    Private Sub IniciarSessao()
        Dim objSessao As New CSessao.Dll_Sessao.CSessao     'Cria objeto sessão
        objSessao.IDCfgSessao = intIdCfgSessao              'Passa o ID da nova sessão
        objSessao.IDExperimentador = objLogin.IDNum         'ID do experimentador
        objSessao.IniciaSessao()                            'INICIA a sessão
        RaiseEvent FimSessao()                              'A árvore mostra a sessão feita
    End Sub
    Private Sub btnDelProjeto_Click(sender As Object, e As EventArgs) Handles btnDelProjeto.Click
        Try
            objDelProj.ShowDialog()
        Catch Wex As Exception
            MsgBox("Erro " + vbNewLine + Wex.ToString(), MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub
    Private Sub btnBackUp_Click(sender As Object, e As EventArgs) Handles btnBackUp.Click
        Dim objBackUp As New frmBackup
        Try
            objBackUp.NomeUsuario = objLogin.Nome
            objBackUp.EmailUsuario = objLogin.Email
            objBackUp.TelefoneUsuario = objLogin.Telefone
            objBackUp.LoginUsuario = objLogin.Usuario
            objBackUp.SenhaUsuario = objLogin.Senha
            objBackUp.AcessoUsuario = objLogin.PermissaoAcesso
            objBackUp.ShowDialog()
            RefreshTreeFill()
        Catch Wex As Exception
            MsgBox("Erro " + vbNewLine + Wex.ToString(), MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim objAtualizaDados As New frmAtualizaBD
        objAtualizaDados.IDUser = objLogin.IDNum        'Id do usuário
        objAtualizaDados.Usuario = objLogin.Usuario     'Login do usuário
        objAtualizaDados.Senha = objLogin.Senha         'Senha do usuário 
        objAtualizaDados.Permissao = objLogin.PermissaoAcesso
        objAtualizaDados.ShowDialog()
        Me.RefreshTreeFill()
        Me.pnlInfoTreeViewProjeto.Visible = False
        Me.pnlInfoTreeViewGrupo.Visible = False
        Me.pnlInfoTreeViewParticipante.Visible = False
        Me.pnlParticipante.Visible = False
    End Sub
    Sub New()


        ' Chamada necessária para inicializar os componentes de design.
        InitializeComponent()
        ' Adiciona da lógica de inicialização após a chamada InitializeComponent(). 
        If Directory.Exists(Application.StartupPath + "\bckupsessao") Then
            CadastraDadosSessao()
        End If
    End Sub
    Private Sub CadastraDadosSessao()
        Try
            ' String de conexão com o diretório local da aplicacão com senha
            Dim strConn = "Data Source=" + Application.StartupPath + "\BDados\DBProgrefv4.mdb; Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=<DB_PASSWORD>"
            ' Cria uma nova conexão
            Dim conn As New OleDbConnection()
            ' Define a string de conexão à nova conexão 
            conn.ConnectionString = strConn
            ' Cria um "command" para conexão com o BD
            Dim cmd As OleDbCommand = conn.CreateCommand
            Dim dataReader As OleDbDataReader
            ' Define um comando SQL ( BD Select trás o ID maximo da tabela)
            Dim strSQL As String
            Dim intNewID As Integer
            'Lê o arquivo txt para inserir  dado no BD
            Dim objStreamSR As New StreamReader(New FileStream(dirTxtData, FileMode.Open))
            Dim strAllDadosSessao As String
            Dim strDados As String = Nothing
            '---------------------------------------------------------------------------------------
            Try
                strAllDadosSessao = objStreamSR.ReadToEnd()
                'Lê todas as lihas de dados com coletas de dados de todas as sessões 
                Dim intK As Integer = 0     'Contador
                For Each linesReadDadosSessao As String In strAllDadosSessao.Split(Chr(13))   'Procura por enter no arquivo 
                    strDados = strDados + linesReadDadosSessao + "|"                            'Adiciona "|" para separar 
                Next
            Finally
                objStreamSR.Dispose()
            End Try
            '---------------------------------------------------------------------------------------
            'Inicio da manipulação BD tb_dados
            strSQL = "SELECT MAX(id_dados) FROM table_dados"         'Comando SQL para o BD
            cmd.CommandText = strSQL                                 'Atribui o comando ao objeto {cmd} 
            conn.Open()                                              'Abre a conexão
            dataReader = cmd.ExecuteReader()                         'Retorno do comando {select}
            If dataReader.Read And Not dataReader.IsDBNull(0) Then  'Se existir dado(s) na tabela
                intNewID = dataReader.GetInt32(0) + 1                'id da projeto science data db
            Else : intNewID = 1                                      'Inserção de dado no BD 
            End If
            cmd.Cancel()                                            'Cancela o comando SQL 
            conn.Close()                                            'Fecha a conexão com o BD
            dataReader.Close()                                      'Fecha o objeto {dataReader}
            strSQL = Strings.Left(strDados, 40)
            Dim strCfgData() As String  'Vetor com os dados da coleta
            'ESTRUTURA DO BD
            '[id_dados] [idcfgsessao_dados] [data_dados] [resultado_dados]
            ' 1:id Projeto | 2: id Grupo | 3: id Particiapante | 4: id cfg sessao
            ' 5: id usuario | 6: data incio | 7: hora inicio | .... 15: Observações
            strCfgData = strSQL.Split("|")          ' separa os dados da sessão 
            'Linhas de dados a serem Inseridos 
            intIdCfgSessao = strCfgData(1)          ' recebe o ID da {Cfg Sessao}
            'INÍCIO DA INSERÇÃO DE DADOS 
            'id_dados - int(4)
            'idcfgsessao_dados - int
            'data_dados - data/hora curta formato data e hora p/ inserir no variant BD
            'resultado_dados - text(255) com separador (|)
            strSQL = "INSERT INTO table_dados([id_dados], [idcfgsessao_dados], [data_dados], [resultado_dados]) VALUES (@id, @idcfgsessao, @data, @resultado)"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@id", intNewID)
            cmd.Parameters.AddWithValue("@idcfgsessao", intIdCfgSessao)
            cmd.Parameters.AddWithValue("@data", strCfgData(3))
            cmd.Parameters.AddWithValue("@resultado", strDados)
            cmd.CommandText = strSQL
            conn.Open()
            cmd.ExecuteNonQuery()
            conn.Close()
            'FINAL DA INSERÇÃO DE DADOS BD
            '---------------------------------------------------------------------
            'Deleta o arquivo com o BackUP
            Directory.Delete(Application.StartupPath + "\bckupsessao", True)
            '---------------------------------------------------------------------
            'Atualizar Status de coleta de (Projeto Científico)
            'Inicio da manipulação BD 
            Dim conn2 As New OleDbConnection()                  'Nova conexão (recomendável por questão de recurso limpo)
            conn2.ConnectionString = strConn                    'String de conexão do novo objeto
            Dim cmd2 As OleDbCommand = conn2.CreateCommand      'Novo comando que atualiza o comando
            strSQL = "UPDATE table_cfgsessao SET coleta_cfgsessao = @coleta WHERE id_cfgsessao = @id"
            cmd2.Parameters.Clear()
            cmd2.Parameters.AddWithValue("@coleta", 3)
            cmd2.Parameters.AddWithValue("@id", intIdCfgSessao)
            cmd2.CommandText = strSQL                          'Atribui o comando ao objeto {cmd2} 
            conn2.Open()                                       'Abre a conexão
            cmd2.ExecuteNonQuery() 'Executa o comando 
            conn2.Close()                                      'Fecha a conexão com o BD
            '---------------------------------------------------------------------
        Catch Wex As Exception
            MsgBox("Erro " + vbNewLine + Wex.ToString(), MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub
    Private Sub btnInfoUser_Click(sender As Object, e As EventArgs) Handles btnInfoUser.Click
        If objLogin.PermissaoAcesso = 1 Then
            Dim objInfoUser As New frmInfoUser
            objInfoUser.Show()
        Else
            MsgBox("Você não tem permissão para Acessar informações dos  usuários.")
        End If
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        If Me.btnLogin.Tag Is "1" Then objLogin.logout()
        Me.Close()
    End Sub
    Private Sub lblInfoRecuperaSenha_Click(sender As Object, e As EventArgs) Handles lblInfoRecuperaSenha.Click
        Dim objRecSenha As New CBancoDados.Dll_RecuperaSenha.CRecuperaSenha
        objRecSenha.RecuperaSenha()
    End Sub
    Private Sub btnEditProj_Click(sender As Object, e As EventArgs) Handles btnEditProj.Click
        Dim objEditProj As New frmCadProj
        objEditProj.IDProjetoEdit = intIDProjeto
        objEditProj.ShowDialog()
        Me.pnlInfoTreeViewProjeto.Visible = False
        Me.RefreshTreeFill()
    End Sub
    Private Sub btnEditGrupo_Click(sender As Object, e As EventArgs) Handles btnEditGrupo.Click
        Dim objEditGrupo As New frmCadGrupo
        objEditGrupo.IDGrupo = intIDGrupo
        objEditGrupo.ShowDialog()
        Me.pnlInfoTreeViewGrupo.Visible = False
        Me.RefreshTreeFill()
    End Sub
    Private Sub btnAlterarPart_Click(sender As Object, e As EventArgs) Handles btnAlterarPart.Click
        Dim objEditPart As New frmCadParticipante
        objEditPart.IDParticipante = intIDParticipante
        objEditPart.ShowDialog()
        Me.pnlInfoTreeViewGrupo.Visible = False
        Me.pnlInfoTreeViewParticipante.Visible = False
        Me.pnlParticipante.Visible = False
        Me.RefreshTreeFill()
    End Sub
    Private Sub btnAlteraSenha_Click(sender As Object, e As EventArgs) Handles btnAlteraSenha.Click
        Dim objMudaSenha As New frmMudaSenha
        objMudaSenha.IDUser = objLogin.IDNum
        ' Recebe a senha armazenada igual usuário logado
        objMudaSenha.pwatual = objLogin.Senha
        objMudaSenha.ShowDialog()
        ' Se alterou a senha com sucesso, atualiza a sSenha atual
        objLogin.Senha = objMudaSenha.pwatual
        objMudaSenha = Nothing
    End Sub
    Private Sub btnResumo_Click(sender As Object, e As EventArgs) Handles btnResumo.Click
        Dim objRepeatSessao As New frmRepeatCadCfgSessao
        Try
            objRepeatSessao.NomeExperimentador = objLogin.Nome
            objRepeatSessao.IDExperimentador = objLogin.IDNum
            objRepeatSessao.NickParticipante = objParticipante.Nick
            objRepeatSessao.IDParticipante = intIDParticipante
            objRepeatSessao.RepetirSessao = False
            'pega o ID da sessão seleciona (select na tabela)
            Me.intIdCfgSessao = objParticipante.ListaSessoesCadastradas.GetKey(Me.lstHistoricoCad.SelectedIndex)
            objRepeatSessao.IDSessaoRepete = intIdCfgSessao
            objRepeatSessao.ShowDialog()
            Me.AtualizaTreeProjetos()           'Atualizar TreeView
            objRepeatSessao = Nothing
        Catch Wex As Exception
            MsgBox("Erro " + vbNewLine + Wex.ToString(), MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub
    Private Sub pnlInfoTreeViewParticipante_VisibleChanged(sender As Object, e As EventArgs) Handles pnlInfoTreeViewParticipante.VisibleChanged
        Me.btnResumo.Enabled = False
    End Sub
    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        'Verificar se o usuário selecionou qual item para deletar
        If Me.pnlInfoTreeViewGrupo.Visible = True Then
            Dim objDel As New CBancoDados.Dll_Projeto.CProjeto
            If MsgBox("Você deseja realmente EXCLUIR GRUPO selecionado." + vbNewLine +
                        "Essa ação EXCLUI em cascata a partir do GRUPO, seus PARTICIPANTES." + vbNewLine +
                        "Também serão EXCLUIDOS todos os dados das sessões realizadas ou configuradas. " + vbNewLine +
                        "Deseja continuar com a Exclusão?", MsgBoxStyle.YesNo, "..:: DELETAR GRUPO ::..") = MsgBoxResult.Yes Then
                objDel.ExcluirGrupo(Me.btnExcluir.Tag)        'Passar o ID do GRUPO
                MsgBox("Operação Concluída", MsgBoxStyle.OkOnly, "Concluído")
            End If
            objDel = Nothing
        End If
        If Me.pnlInfoTreeViewParticipante.Visible = True Then   'É um participante
            If Me.lstHistorico.SelectedIndex = -1 And Me.lstHistoricoCad.SelectedIndex = -1 Then  'Não é sessão
                Dim objDel As New CBancoDados.Dll_Projeto.CProjeto
                If MsgBox("Você deseja realmente EXCLUIR Participante selecionado." + vbNewLine +
                            "Essa ação EXCLUI em cascata a partir do Participante." + vbNewLine +
                            "Serão EXCLUIDOS todos os dados das sessões realizadas ou configuradas. " + vbNewLine +
                            "Deseja continuar com a Exclusão?", MsgBoxStyle.YesNo, "..:: DELETAR PARTICIPANTE ::..") = MsgBoxResult.Yes Then
                    objDel.ExcluirParticipante(Me.btnExcluir.Tag)        'Passar o ID do particpante
                    MsgBox("Operação Concluída", MsgBoxStyle.OkOnly, "Concluído")
                End If : objDel = Nothing
            Else                                                                                 'É uma sessão
                If Me.lstHistorico.SelectedIndex > -1 Then    'É uma sessão realizada
                    Dim objDel As New CBancoDados.Dll_Projeto.CProjeto
                    If MsgBox("Você deseja realmente EXCLUIR a SESSAO Realizada selecionada." + vbNewLine +
                        "Serão EXCLUIDOS todos os dados das sessões realizadas ou configuradas. " + vbNewLine +
                        "Deseja continuar com a Exclusão?", MsgBoxStyle.YesNo, "..:: DELETAR Sessão ::..") = MsgBoxResult.Yes Then
                        Me.intIdCfgSessao = Me.objParticipante.ListaSessoesRealizadas.GetKey(Me.lstHistorico.SelectedIndex)
                        objDel.ExcluirSessao(Me.intIdCfgSessao)        'Passar o ID da sessão
                        MsgBox("Operação Concluída", MsgBoxStyle.OkOnly, "Concluído")
                    End If
                    objDel = Nothing
                ElseIf Me.lstHistoricoCad.SelectedIndex > -1 Then
                    Dim objDel As New CBancoDados.Dll_Projeto.CProjeto
                    If MsgBox("Você deseja realmente EXCLUIR a SESSAO Cadastrada selecionada." + vbNewLine +
                                        "Serão EXCLUIDOS todos os dados de configuracão da sessão. " + vbNewLine +
                                        "Deseja continuar com a Exclusão?", MsgBoxStyle.YesNo, "..:: DELETAR Sessão ::..") = MsgBoxResult.Yes Then
                        Me.intIdCfgSessao = Me.objParticipante.ListaSessoesCadastradas.GetKey(Me.lstHistoricoCad.SelectedIndex)
                        objDel.ExcluirSessao(Me.intIdCfgSessao)        'Passar o ID da sessão
                        MsgBox("Operação Concluída", MsgBoxStyle.OkOnly, "Concluído")
                    End If
                    objDel = Nothing
                End If
            End If
        End If
        Me.btnExcluir.Text = "Excluir"
        Me.btnExcluir.Tag = "0"
        Me.btnExcluir.Enabled = False
        Me.pnlInfoTreeViewGrupo.Visible = False
        Me.pnlInfoTreeViewParticipante.Visible = False
        Me.pnlParticipante.Visible = False
        Me.pnlInfoTreeViewProjeto.Visible = False
        Me.RefreshTreeFill()                            'Atualizar Tree View
    End Sub
    Private Sub btnBackUpBeforeLogin_Click(sender As Object, e As EventArgs) Handles btnBackUpBeforeLogin.Click
        Dim objBackUp As New frmBackup
        Try
            objBackUp.NomeUsuario = "nono"
            objBackUp.EmailUsuario = "nono"
            objBackUp.TelefoneUsuario = "nono"
            objBackUp.LoginUsuario = "nono"
            objBackUp.SenhaUsuario = "nono"
            objBackUp.AcessoUsuario = 0
            objBackUp.ShowDialog()
        Catch Wex As Exception
            MsgBox("Erro " + vbNewLine + Wex.ToString(), MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub
    Private Sub btnAtualizaBeforeLogin_Click(sender As Object, e As EventArgs) Handles btnAtualizaBeforeLogin.Click
        Dim objAtualizaDados As New frmAtualizaBD
        objAtualizaDados.IDUser = 0        'Id do usuário
        objAtualizaDados.Usuario = "nono"     'Login do usuário
        objAtualizaDados.Senha = "nono"         'Senha do usuário 
        objAtualizaDados.Permissao = 1
        objAtualizaDados.ShowDialog()
    End Sub
    Private Sub btnExcluirSessao_Click(sender As Object, e As EventArgs) Handles btnExcluirSessao.Click
        Try
            If Me.lstHistoricoCad.SelectedIndex > -1 Then
                Me.intIdCfgSessao = objParticipante.ListaSessoesCadastradas.GetKey(Me.lstHistoricoCad.SelectedIndex)
            Else
                MsgBox("Escolha uma sessão cadastrada para excluir", MsgBoxStyle.Information, "Erro ao excluir")
            End If
        Catch Wex As Exception
            MsgBox("Erro " + vbNewLine + Wex.ToString(), MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        frmSobre.ShowDialog()
    End Sub
End Class
