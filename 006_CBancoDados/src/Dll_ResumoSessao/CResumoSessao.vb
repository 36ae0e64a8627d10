Imports CBancoDados.Dll_InfoPrograma
Imports CBancoDados.Dll_CadCfgSessao
Imports CBancoDados.Dll_InfoRegistro

Namespace Dll_ResumoSessao
    ''' <summary>
    ''' Loads a saved session from the .mdb database: its configuration, initial instruction,
    ''' program rows and component sequence. These go into fields and four CInfoPrograma objects.
    ''' The class can also register those values again as a new session through CCfgSessao.
    ''' </summary>
    Public Class CResumoSessao
        Private strSql As String
        Private strConn As String = "Data Source=" & Application.StartupPath & "\BDados\DBProgrefv4.mdb; Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=SENHA_BD"
        ''' <summary>
        ''' Loop counter held as a field and shared by ConvVetorStr and ConvStrVetorProgComp.
        ''' </summary>
        Private inti As Integer
        'Configurações da Sessão
        Private intIDcfgSessao, intIDExp, intIDPart As Integer
        Private strTitulo As String
        Private intDurTempo, intDurReforco As Integer
        Private intTipoPrograma As Integer
        'Configurações dos programas
        Private intIDCfgProg As Integer
        'Configurações da Instruçao
        Private strCorFundoInstInicial, strCorFonteInstInicial, strTextoInstInicial As String
        Private intInstrucaoInicial As Integer
        'Configurações dos componentes na sessão - objetos CProPrograma
        Public objProg1 As New Dll_InfoPrograma.CInfoPrograma
        Public objProg2 As New Dll_InfoPrograma.CInfoPrograma
        Public objProg3 As New Dll_InfoPrograma.CInfoPrograma
        Public objProg4 As New Dll_InfoPrograma.CInfoPrograma
        'Configurações da Seqüencia de Apresentação
        Private intTempoTroca, intReforcoTroca As Integer
        Private blnCarryover As Boolean
        ''' <summary>
        ''' Besides being stored and saved, ConvStrVetorProgComp reads this value to decide whether
        ''' to insert "0" entries.
        ''' </summary>
        Private intTO As Integer
        Private strSequencia As String
        ''' <summary>
        ''' Reset to 0 each time the complex sequence is loaded.
        ''' </summary>
        Private intSequenciaComp As Integer
        Private strPontosResumo As String
        Private dtDataCadastro As DateTime

        'Converte o ARRAY_LIST em string para armazenar no BD
        Private Function ConvVetorStr(ByVal Vetor As ArrayList) As String
            Dim aux As String = Nothing
            For inti = 0 To Vetor.Count - 1
                aux = aux & Vetor.Item(inti).ToString & "|"
            Next
            Return aux
        End Function
        'Converte a String vinda do BD em uma ARRAYLIST de acordo com a seqüencia definida linha a linha no Programa Complexo
        Private Function ConvStrVetorProgComp(ByVal str As String) As ArrayList
            Dim vetSeq As New ArrayList
            'Quebra a string em um array de string
            Dim vetStrings As String() = str.Split("|"c)
            'Separa os valores de cada tentiva de acordo com os números existentes em cada aba
            'Adiciona o primeiro elemento
            vetSeq.Add(vetStrings(0))
            For inti = 1 To vetStrings.Count - 1
                ' Each piece is compared with the previous raw piece. Empty pieces, such as the
                ' one after a trailing "|", are skipped and never trigger a "0".
                If vetStrings(inti) <> vetStrings(inti - 1) And vetStrings(inti) <> "" And intTO > 0 Then
                    vetSeq.Add("0")
                End If
                If vetStrings(inti) <> "" Then
                    vetSeq.Add(vetStrings(inti))
                End If
            Next
            Return vetSeq
        End Function
        '*******************************************************************************
        'Configurações da sessão
        '*******************************************************************************
        Public ReadOnly Property DataCadastroSessao() As DateTime
            Get
                Return dtDataCadastro
            End Get
        End Property
        Public ReadOnly Property IDCfgSessao() As Integer
            Get
                Return intIDcfgSessao
            End Get
        End Property
        Public Property Experimentador() As Integer
            Get
                Return intIDExp
            End Get
            Set(ByVal value As Integer)
                intIDExp = value
            End Set
        End Property
        Public Property Participante() As Integer
            Get
                Return intIDPart
            End Get
            Set(ByVal value As Integer)
                intIDPart = value
            End Set
        End Property
        Public Property Titulo() As String
            Get
                Return strTitulo
            End Get
            Set(ByVal value As String)
                strTitulo = value
            End Set
        End Property
        Public Property DuracaoTempo() As Integer
            Get
                Return intDurTempo
            End Get
            Set(ByVal value As Integer)
                intDurTempo = value
            End Set
        End Property
        Public Property DuracaoReforco() As Integer
            Get
                Return intDurReforco
            End Get
            Set(ByVal value As Integer)
                intDurReforco = value
            End Set
        End Property
        Public Property TipoPrograma() As Integer
            Get
                Return intTipoPrograma
            End Get
            Set(ByVal value As Integer)
                ' IsNumeric is always true for an Integer argument, so only the value > 0 test
                ' decides. Zero or a negative value shows the message and leaves the previous type
                ' in place.
                If IsNumeric(value) And value > 0 Then
                    intTipoPrograma = value
                Else
                    MsgBox("O valor deve ser um número Inteiro", MsgBoxStyle.Critical, "Número Inteiro")
                End If
            End Set
        End Property
        '*******************************************************************************
        'Configurações da INSTRUÇÃO INICIAL
        '*******************************************************************************
        Public Property CorFundoInstrucaoInicial() As String
            Get
                Return strCorFundoInstInicial
            End Get
            Set(ByVal value As String)
                strCorFundoInstInicial = value
            End Set
        End Property
        Public Property CorFonteInstrucaoInicial() As String
            Get
                Return strCorFonteInstInicial
            End Get
            Set(ByVal value As String)
                strCorFonteInstInicial = value
            End Set
        End Property
        Public Property TextoInstrucaoInicial() As String
            Get
                Return strTextoInstInicial
            End Get
            Set(ByVal value As String)
                strTextoInstInicial = value
            End Set
        End Property
        Public Property InstrucaoInicial() As Integer
            Get
                Return intInstrucaoInicial
            End Get
            Set(ByVal value As Integer)
                intInstrucaoInicial = value
            End Set
        End Property

        '*******************************************************************************
        'Configurações de seqüência de apresentação dos COMPONENTES
        '*******************************************************************************
        Public Property Tempo_Troca() As Integer
            Get
                Return intTempoTroca
            End Get
            Set(ByVal value As Integer)
                intTempoTroca = value
            End Set
        End Property
        Public Property Reforco_Troca() As Integer
            Get
                Return intReforcoTroca
            End Get
            Set(ByVal value As Integer)
                intReforcoTroca = value
            End Set
        End Property
        Public Property CarryOver() As Boolean
            Get
                Return blnCarryover
            End Get
            Set(ByVal value As Boolean)
                blnCarryover = value
            End Set
        End Property
        Public Property TimeOut() As Integer
            Get
                Return intTO
            End Get
            Set(ByVal value As Integer)
                intTO = value
            End Set
        End Property
        Public Property SequenciaComponentes() As String
            Get
                Return strSequencia
            End Get
            Set(ByVal value As String)
                strSequencia = value
            End Set
        End Property

        ''' <summary>
        ''' Loads session idSessao in three stages, closing and reopening one connection between
        ''' them. First comes the table_cfgsessao row, then its initial instruction when one is
        ''' referenced, then the table_cfgprog rows that fill the program objects according to
        ''' TipoPrograma. Any exception ends the load with a message box and leaves whatever was
        ''' already filled.
        ''' </summary>
        Public Sub BuscaRepeteSessao(ByVal idSessao As Integer)
            Dim conn As New OleDb.OleDbConnection
            Try
                conn.ConnectionString = strConn
                Dim command1 As OleDb.OleDbCommand = conn.CreateCommand
                Dim command2 As OleDb.OleDbCommand = conn.CreateCommand
                Dim command3 As OleDb.OleDbCommand = conn.CreateCommand

                'Busca a configuração da sessão selecionada
                strSql = "SELECT * FROM table_cfgsessao WHERE id_cfgSessao=@idcfgsessao"

                command1.CommandText = strSql
                command1.Parameters.Clear()
                command1.Parameters.AddWithValue("@idcfgsessao", idSessao)
                conn.Open()

                Dim readerRepetirSessao As OleDb.OleDbDataReader = command1.ExecuteReader()
                Dim MyDatareader As OleDb.OleDbDataReader
                ' Only the first matching row is read. Columns are read by ordinal with typed
                ' getters, so a NULL or a differently typed column throws and goes to the Catch.
                If readerRepetirSessao.Read() Then
                    Experimentador = readerRepetirSessao.GetInt32(1)
                    Participante = readerRepetirSessao.GetInt32(2)
                    Titulo = readerRepetirSessao.GetString(3)
                    DuracaoTempo = readerRepetirSessao.GetInt32(4)
                    DuracaoReforco = readerRepetirSessao.GetInt32(5)
                    ' This goes through the property, so a stored type of 0 or less triggers the
                    ' setter's message and keeps the earlier value.
                    TipoPrograma = readerRepetirSessao.GetInt32(6)
                    InstrucaoInicial = readerRepetirSessao.GetInt32(7)
                    dtDataCadastro = readerRepetirSessao.GetDateTime(8)
                    ' An instruction ID above zero means the session references an initial
                    ' instruction. The session reader and connection are closed, and the
                    ' connection is reopened for the instruction query.
                    If InstrucaoInicial > 0 Then
                        command1.Cancel()
                        conn.Close()
                        readerRepetirSessao.Close()
                        strSql = "SELECT * FROM table_instrucao WHERE id_inst=@idinstrucao"

                        command2.CommandText = strSql
                        command2.Parameters.Clear()
                        command2.Parameters.AddWithValue("@idinstrucao", InstrucaoInicial)
                        conn.Open()

                        MyDatareader = command2.ExecuteReader()
                        ' If the instruction row is missing, the instruction colours and text keep
                        ' their earlier values.
                        If MyDatareader.Read() Then
                            CorFundoInstrucaoInicial = MyDatareader.GetString(1)
                            CorFonteInstrucaoInicial = MyDatareader.GetString(2)
                            TextoInstrucaoInicial = MyDatareader.GetString(3)
                        End If
                        MyDatareader.Close()
                        command2.Cancel()
                    End If
                    conn.Close()
                Else
                    readerRepetirSessao.Close()
                    ' When no session row is found, the fields keep their earlier values and the
                    ' program query below still runs with this ID.
                    conn.Close()
                End If

                'Busca os programas cadastrados com o ID da Sessao Cadastrada
                'TABELA CFGPROGRAMA
                strSql = "SELECT * FROM table_cfgprog where idcfgSessao_cfgprog=@idsessao"
                ' Rows are taken in the order the reader returns them, and each case below maps
                ' consecutive rows to fixed slots.
                command3.Parameters.AddWithValue("@idsessao", idSessao)
                command3.CommandText = strSql
                conn.Open()
                Dim readerProg1 As OleDb.OleDbDataReader = command3.ExecuteReader()
                ' This runs only when at least one program row exists. The Read calls inside the
                ' cases are not checked, so a session with fewer rows than its type expects makes
                ' a getter throw, and the Catch handles it.
                If readerProg1.Read() Then
                    'Se existir a configuração do programa pelo menos 1, preciso carregar todas as variáveis dos programas
                    'Verifica qual o tipo de programa que existe
                    Select Case TipoPrograma
                        'Programas Simples
                        Case 1 'Simples - P1
                            CarregaValoresObjProg(objProg1, readerProg1)
                        Case 2 'Encadeado - P1-P2
                            CarregaValoresObjProg(objProg1, readerProg1)
                            readerProg1.Read()
                            CarregaValoresObjProg(objProg2, readerProg1)
                            'Programas Complexos
                        Case 3 '1 Simples/ 2 Mult-A - P1/P3A:P3B
                            CarregaValoresObjProg(objProg1, readerProg1)
                            readerProg1.Read()
                            CarregaValoresObjProg(objProg3, readerProg1)
                            CarregaValoresProgComplexo(idSessao)
                        Case 4 '2 Simples/ 2 Mult-A - P1-P2/P3A:P3B
                            CarregaValoresObjProg(objProg1, readerProg1)
                            readerProg1.Read()
                            CarregaValoresObjProg(objProg2, readerProg1)
                            readerProg1.Read()
                            CarregaValoresObjProg(objProg3, readerProg1)
                            CarregaValoresProgComplexo(idSessao)
                        Case 5 '1 Simples/2 Mult-A/Mult-B - P1/P3A:P3B-P4A:P4B
                            CarregaValoresObjProg(objProg1, readerProg1)
                            readerProg1.Read()
                            CarregaValoresObjProg(objProg3, readerProg1)
                            readerProg1.Read()
                            CarregaValoresObjProg(objProg4, readerProg1)
                            CarregaValoresProgComplexo(idSessao)
                        Case 6 '2 Simples/2 Mult-A/MultB - P1-P2/P3A:P3B-P4A:P4B
                            CarregaValoresObjProg(objProg1, readerProg1)
                            readerProg1.Read()
                            CarregaValoresObjProg(objProg2, readerProg1)
                            readerProg1.Read()
                            CarregaValoresObjProg(objProg3, readerProg1)
                            readerProg1.Read()
                            CarregaValoresObjProg(objProg4, readerProg1)
                            CarregaValoresProgComplexo(idSessao)
                            'Treino de Discriminação
                        Case 7 'Cadastro do Treino de Discriminação - Manag_Seq
                            CarregaValoresObjProg(objProg1, readerProg1)
                            'Programas complexos
                        Case 8 'Treino Programa Complexo
                            MsgBox("8. Treino Programa Complexo. Ainda nao implementado", MsgBoxStyle.Critical, "Não Implementado")
                    End Select
                End If

            Catch ex As Exception
                MsgBox("Não foi possível acessar a Sessão selecionada." & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Erro")
            Finally
                conn.Close()
            End Try
        End Sub


        ''' <summary>
        ''' Copies columns 2 to 23 of the current table_cfgprog row into obj, plus the session's
        ''' program type; columns 0 and 1 are not read. The reader must already be positioned on a
        ''' row, and a NULL in any copied column throws to the caller.
        ''' </summary>
        Private Sub CarregaValoresObjProg(ByVal obj As Dll_InfoPrograma.CInfoPrograma, ByVal objRead As OleDb.OleDbDataReader)

            obj.TipoPrograma = intTipoPrograma
            obj.Componente = objRead.GetInt32(2)
            obj.Programa = objRead.GetInt32(3)
            obj.ValoresPrograma = objRead.GetString(4)
            obj.ListaValoresPrograma = objRead.GetString(5)
            obj.CorFundoSessao = objRead.GetString(6)
            obj.CorOperandum = objRead.GetString(7)
            obj.PainelPontos = objRead.GetBoolean(8)
            obj.CorPainelPontos = objRead.GetString(9)
            obj.CorFontePainelPontos = objRead.GetString(10)
            obj.CustoResposta = objRead.GetDouble(11)
            obj.Instrucao = objRead.GetBoolean(12)
            obj.CorPainelInstrucao = objRead.GetString(13)
            obj.CorFontePainelInstrucao = objRead.GetString(14)
            obj.TextoInstrucao = objRead.GetString(15)
            obj.ContinuaCronometro = objRead.GetBoolean(16)
            'Reforçamento Contínuo
            obj.ManterOperandumRC = objRead.GetBoolean(17)
            obj.TempoLimiteRC = objRead.GetInt32(18)
            'Razão Progressiva
            obj.TipoPontos = objRead.GetBoolean(19)
            obj.IncCadaReforco = objRead.GetDouble(20)
            obj.LimitedHold = objRead.GetInt32(21)
            'Omissões do Operandum Zerando ou Voltando
            obj.DirImagemRC = objRead.GetString(22)
            obj.RespConsumacao = objRead.GetBoolean(23)
        End Sub

        ''' <summary>
        ''' Reads the session's table_seqcomp row, columns 2 to 6, into the sequence fields. It uses
        ''' its own connection, separate from the caller's, which still holds the program reader. If
        ''' no row exists the fields keep their previous values. Errors show a message and are not
        ''' rethrown, so BuscaRepeteSessao carries on.
        ''' </summary>
        Private Sub CarregaValoresProgComplexo(ByVal intIDSessao As Integer)
            'Recuperando os valores da TABELA SEQCOMP
            Dim conn As New OleDb.OleDbConnection
            Try
                conn.ConnectionString = strConn
                Dim command As OleDb.OleDbCommand = conn.CreateCommand

                command.Cancel()
                conn.Close()
                command.Parameters.Clear()

                strSql = "SELECT * FROM table_seqcomp WHERE idcfgsessao_seqcomp=@idsessao"
                command.Parameters.AddWithValue("@idsessao", intIDSessao)
                command.CommandText = strSql
                conn.Open()
                Dim readerProg1 As OleDb.OleDbDataReader = command.ExecuteReader()
                If readerProg1.Read() Then
                    intTempoTroca = readerProg1.GetInt32(2)
                    intReforcoTroca = readerProg1.GetInt32(3)
                    blnCarryover = readerProg1.GetBoolean(4)
                    intTO = readerProg1.GetInt32(5)
                    strSequencia = readerProg1.GetString(6)
                    ' The sequence position restarts at 0 with each newly loaded sequence.
                    intSequenciaComp = 0
                End If
                command.Cancel()
                conn.Close()

            Catch ex As Exception
                MsgBox("Erro ao CARREGAR VALORES DO PROGRAMA COMPLEXO." & vbNewLine & ex.ToString, MsgBoxStyle.Critical, "Erro")
            Finally
                conn.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Registers the current settings as a new session through CCfgSessao, in this order:
        ''' session row, initial instruction when one exists, one program record per table_cfgprog
        ''' row of session id, then the component sequence for complex types. The id parameter names
        ''' the session whose program rows are copied, and it also becomes IDCfgSessao.
        ''' </summary>
        Public Sub CadastraSessao(ByVal id As Integer)
            Dim objCadSessao As New CCfgSessao


            'Carrega o objCFGSESSAO com os valores selecionados no Operandum
            intIDcfgSessao = id
            objCadSessao.Experimentador = intIDExp
            objCadSessao.Participante = intIDPart
            objCadSessao.Titulo = strTitulo
            objCadSessao.DuracaoTempo = intDurTempo
            objCadSessao.DuracaoReforco = intDurReforco
            objCadSessao.TipoPrograma = intTipoPrograma
            objCadSessao.InstrucaoInicial = InstrucaoInicial
            ' The registration date is fixed at 1/1/1900, and the collection state is set to
            ' Coletando.
            objCadSessao.DataCadastro = Convert.ToDateTime("1/1/1900 00:00:00")
            objCadSessao.Coleta = Coleta.Coletando

            ' Called once, before the instruction and program calls, so every later registration
            ' comes after the session row.
            objCadSessao.CadastroConfiguracaoSessao()

            ' Uses the same above-zero test as BuscaRepeteSessao. The instruction colours and text
            ' must already be in the fields, either loaded or set through the properties.
            If InstrucaoInicial > 0 Then 'Houve cadastro de alguma instrucao
                objCadSessao.CorFundoInstrucaoInicial = strCorFundoInstInicial
                objCadSessao.CorFonteInstrucaoInicial = strCorFonteInstInicial
                objCadSessao.TextoInstrucaoInicial = strTextoInstInicial
                objCadSessao.CadastroInstrucao()
            End If

            'TABELA CFGPROGRAMA
            Dim conn As New OleDb.OleDbConnection
            conn.ConnectionString = strConn
            Dim command As OleDb.OleDbCommand = conn.CreateCommand
            command.Parameters.Clear()
            strSql = "SELECT * FROM table_cfgprog WHERE idcfgSessao_cfgprog=@id"
            command.Parameters.AddWithValue("@id", id)
            command.CommandText = strSql
            ' The connection is opened outside the Try. A failure to open therefore propagates to
            ' the caller after CadastroConfiguracaoSessao and CadastroInstrucao have already run.
            conn.Open()
            Try
                Dim MyDatareader As OleDb.OleDbDataReader = command.ExecuteReader()
                ' The same objCadSessao is refilled for each row, and CadastroProgramasSessao runs
                ' once per row, so each call sees only that row's values. If there are no rows, no
                ' program is registered.
                While MyDatareader.Read
                    '@IDcfgSessao_cfgprog, @Identifica_comp_cfgprog, @Prog_cfgprog, @ValoresPrograma, @ListaValores
                    objCadSessao.Componente = MyDatareader.GetInt32(2)
                    objCadSessao.Programa = MyDatareader.GetInt32(3)
                    objCadSessao.ValoresPrograma = MyDatareader.GetString(4)
                    objCadSessao.ListaValoresPrograma = MyDatareader.GetString(5)
                    objCadSessao.CorFundoSessao = MyDatareader.GetString(6)
                    objCadSessao.CorOperandum = MyDatareader.GetString(7)
                    objCadSessao.PainelPontos = MyDatareader.GetBoolean(8)
                    objCadSessao.CorPainelPontos = MyDatareader.GetString(9)
                    objCadSessao.CorFontePainelPontos = MyDatareader.GetString(10)
                    objCadSessao.CustoResposta = MyDatareader.GetDouble(11)
                    objCadSessao.Instrucao = MyDatareader.GetBoolean(12)
                    objCadSessao.CorPainelInstrucao = MyDatareader.GetString(13)
                    objCadSessao.CorFontePainelInstrucao = MyDatareader.GetString(14)
                    objCadSessao.TextoInstrucao = MyDatareader.GetString(15)
                    objCadSessao.ContinuaCronometro = MyDatareader.GetBoolean(16)
                    'Reforçamento Contínuo
                    objCadSessao.ManterOperandumRC = MyDatareader.GetBoolean(17)
                    objCadSessao.TempoLimiteRC = MyDatareader.GetInt32(18)
                    'Razão Progressiva
                    objCadSessao.TipoPontos = MyDatareader.GetBoolean(19)
                    objCadSessao.IncCadaReforco = MyDatareader.GetDouble(20)
                    objCadSessao.LimitedHold = MyDatareader.GetInt32(21)
                    ' Uses the same column layout as CarregaValoresObjProg, with column 22 going
                    ' to ImagemRC here.
                    objCadSessao.ImagemRC = MyDatareader.GetString(22)
                    objCadSessao.RespConsumacao = MyDatareader.GetBoolean(23)
                    objCadSessao.CadastroProgramasSessao()
                End While
                MyDatareader.Close()
                command.Cancel()
                conn.Close()
            Finally
                conn.Close()
            End Try

            'Define a Sequência de Apresentação dos Componentes: 2-Complexo ou 1-Discrim
            If objCadSessao.TipoPrograma >= 3 And Not (objCadSessao.TipoPrograma = 7) Then
                objCadSessao.TempoTroca = intTempoTroca
                objCadSessao.ReforcoTroca = intReforcoTroca
                objCadSessao.CarryOver = blnCarryover
                objCadSessao.TimeOut = intTO
                objCadSessao.SequenciaComponentes = strSequencia
                objCadSessao.CadastroSequenciaComponentes()
            End If
        End Sub
    End Class
End Namespace
