' Loads a stored session configuration by id so it can be run again. BuscaRepeteSessao reads, in
' order, the session row, its optional initial instruction, the program rows, the experimenter and
' participant names and the run date, opening and closing one connection around each query.
' Program rows are copied by CarregaValoresObjProg into up to four public CInfoPrograma objects,
' with the program type from the session row deciding how many rows are read and which objects
' receive them; types 3 to 6 also call CarregaValoresProgComplexo for the sequencing values.
' Results are then read through properties, several of them read-only, so BuscaRepeteSessao has to
' run first.
Imports System.Data.OleDb
Imports CBancoDadosAnalise.Dll_InfoPrograma

Namespace Dll_RepeatSessao
Public Class CRepeatSessao
    ''' <summary>
    ''' Shared by every query in this class; each step overwrites it before building its command.
    ''' </summary>
    Private strSql As String
    Private strConn As String = "Data Source=" & Application.StartupPath & "\BDados\DBProgrefv4.mdb; Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=<DB_PASSWORD>"
    ''' <summary>
    ''' Loop counter field shared by both conversion helpers, left one past its last index after
    ''' each call.
    ''' </summary>
    Private inti As Integer
    Private intIDcfgSessao As Integer
    Private intIDExp As Integer
    Private strExperimentador As String
    Private intIDPart As Integer
    Private strParticipante As String
    Private strTitulo As String
    Private intDurTempo As Integer
    Private intDurReforco As Integer
    ''' <summary>
    ''' Decides the Select Case branch in BuscaRepeteSessao: 1 and 7 fill objProg1, 2 fills objProg1
    ''' and objProg2, 3 fills objProg1 and objProg3, 4 fills objProg1 to objProg3, 5 fills objProg1,
    ''' objProg3 and objProg4, 6 fills all four, and types 3 to 6 also load the complex-program
    ''' values.
    ''' </summary>
    Private intTipoPrograma As Integer
    Private intIDCfgProg As Integer

    'Declaração de variáveis para armazenar instrução inicial
    Private strCorFundoInstInicial As String
    Private strCorFonteInstInicial As String
    Private strTextoInstInicial As String
    Private intInstrucaoInicial As Integer

    'Objetos armazenando os programas
    Public objProg1 As New CInfoPrograma
    ''' <summary>
    ''' The four program slots exist from construction and are filled in place, so an object that
    ''' the session's type skips keeps its CInfoPrograma defaults and callers can hold references
    ''' before loading.
    ''' </summary>
    Public objProg2 As New CInfoPrograma
    Public objProg3 As New CInfoPrograma
    Public objProg4 As New CInfoPrograma

    'Declaração de variáveis para o caso de ser PROGRAMA COMPLEXO
    Private intTempoTroca As Integer
    Private intReforcoTroca As Integer
    Private blnCarryover As Boolean
    Private intTO As Integer
    Private strSequencia As String
    Private intSequenciaComp As Integer 'guarda a seqüência da rodada, ou seja, qual componente será exibido na janela de componente.
    Private strPontosResumo As String
    ''' <summary>
    ''' Registration date, read from column 8 of the table_cfgsessao row.
    ''' </summary>
    Private dtDataCadastro As Date
    ''' <summary>
    ''' Run date from table_dados; stays at the Date type's default value when no row matches.
    ''' </summary>
    Private dtRealizacaoSessao As Date

    'CONVERTENDO VETOR PARA STRING
    Private Function ConvVetorStr(ByVal Vetor As ArrayList) As String
        'FUNÇÃO USADA PARA CONVERTER UM VETOR EM UMA STRING CONCATENANDO COM '|' CADA POSIÇÃO DO VETOR
        'PARA PODERMOS GRAVAR NO BD ARRAYLIST NÃO É SUPORTADO PELO BANCO DE DADOS
        Dim strVetor As String = Nothing
        ' Same '|' joining as in CInfoPrograma, e.g. items 1 and 2 give "1|2|", but counting with
        ' the shared inti field.
        For inti = 0 To Vetor.Count - 1
            strVetor = strVetor + Vetor.Item(inti).ToString & "|"
        Next
        Return strVetor
    End Function
    'CONVERTENDO STRING PARA VETOR
    Private Function ConvStrVetorProgComp(ByVal str As String) As ArrayList
        'FUNÇÃO USADA PARA CONVERTER UMA STRING EM UM VETOR DELIMITANDO PELO CARACTER '|'
        'PARA PODERMOS LER DO BD VALORES ARMAZENADOS NO TIPO ARRAYLIST
        'IMPORTANTE:::USADA EM PROGRAMAS COMPLEXOS EM QUE HAJA SEQUENCIA DE COMPONENTES
        'Verifica se há componentes consecutivos sem sessão de treino na seqüencia programada, adicionando "0" na posição do vetor
        Dim objConversao As New ArrayList
        ' Splitting keeps empty pieces, so a trailing '|' adds a final "" that the loop skips; a
        ' Nothing argument throws here.
        Dim strVetor() As String = str.Split("|"c) 'Array auxiliar usado para splitar a string com as informações de USUÁRIO pelo delimitador "|"

        ' The first piece is always added, even when it is empty, so "" yields a one-item list
        ' holding "".
        objConversao.Add(strVetor(0))
        For inti = 1 To strVetor.Count - 1
            ' With intTO above 0, a "0" is placed before every non-empty piece that differs from
            ' the one before it: "1|1|2|" splits into "1","1","2","" and becomes 1, 1, 0, 2; with
            ' intTO at 0 it becomes 1, 1, 2. intTO is set by CarregaValoresProgComplexo, which
            ' must have run for the zeros to appear.
            If strVetor(inti) <> strVetor(inti - 1) And strVetor(inti) <> "" And intTO > 0 Then
                objConversao.Add("0")
            End If

            If strVetor(inti) <> "" Then
                objConversao.Add(strVetor(inti))
            End If

        Next
        Return objConversao
    End Function

    'Declaração de PROPRIEDADES
    Public ReadOnly Property DataRealizacaoSessao As Date
        Get
            Return dtRealizacaoSessao
        End Get
    End Property

    Public ReadOnly Property DataCadastroSessao As Date
        Get
            Return dtDataCadastro
        End Get
    End Property

    Public ReadOnly Property IDCfgSessao As Integer
        Get
            Return intIDcfgSessao
        End Get
    End Property

    ''' <summary>
    ''' Filled from column 1 of table_user by BuscaRepeteSessao; Nothing before that or when no user
    ''' row matches.
    ''' </summary>
    Public ReadOnly Property NomeExperimentador As String
        Get
            Return strExperimentador
        End Get
    End Property

    ''' <summary>
    ''' Filled from column 2 of table_participante, not column 1 as for the experimenter.
    ''' </summary>
    Public ReadOnly Property NomeParticipante As String
        Get
            Return strParticipante
        End Get
    End Property

    ''' <summary>
    ''' BuscaRepeteSessao writes the backing field directly from the session row and then uses it to
    ''' look up NomeExperimentador.
    ''' </summary>
    Public Property Experimentador As Integer
        Get
            Return intIDExp
        End Get
        Set(value As Integer)
            intIDExp = value
        End Set
    End Property

    Public Property Participante As Integer
        Get
            Return intIDPart
        End Get
        Set(value As Integer)
            intIDPart = value
        End Set
    End Property

    Public Property Titulo As String
        Get
            Return strTitulo
        End Get
        Set(value As String)
            strTitulo = value
        End Set
    End Property

    Public Property DuracaoTempo As Integer
        Get
            Return intDurTempo
        End Get
        Set(value As Integer)
            intDurTempo = value
        End Set
    End Property

    Public Property DuracaoReforco As Integer
        Get
            Return intDurReforco
        End Get
        Set(value As Integer)
            intDurReforco = value
        End Set
    End Property

    Public Property TipoPrograma As Integer
        Get
            Return intTipoPrograma
        End Get
        Set(value As Integer)
            ' Only positive values are stored; 0 or a negative value shows a message and keeps the
            ' earlier type, so a session row with such a type leaves TipoPrograma unchanged, and
            ' if that was still 0 no program branch below matches.
            If IsNumeric(value) And value > 0 Then
                intTipoPrograma = value
            Else
                MsgBox("O valor deve ser um número Inteiro")
            End If
        End Set
    End Property

    ''''Instrução Inicial PROCEDIMENTO BASEADO NO INSTRUCAO
    Public Property CorFundoInstrucaoInicial As String
        Get
            Return strCorFundoInstInicial
        End Get
        Set(value As String)
            strCorFundoInstInicial = value
        End Set
    End Property

    Public Property CorFonteInstrucaoInicial As String
        Get
            Return strCorFonteInstInicial
        End Get
        Set(value As String)
            strCorFonteInstInicial = value
        End Set
    End Property

    Public Property TextoInstrucaoInicial As String
        Get
            Return strTextoInstInicial
        End Get
        Set(value As String)
            strTextoInstInicial = value
        End Set
    End Property


    ''' <summary>
    ''' Only ids above 0 make BuscaRepeteSessao fetch the instruction colours and text.
    ''' </summary>
    Public Property InstrucaoInicial As Integer
        Get
            Return intInstrucaoInicial
        End Get
        Set(value As Integer)
            intInstrucaoInicial = value
        End Set
    End Property

    ''''OBJETOS DE PROGRAMA

    ''''''PROGRAMA COMPLEXO
    Public Property Tempo_Troca As Integer
        Get
            Return intTempoTroca
        End Get
        Set(value As Integer)
            intTempoTroca = value
        End Set
    End Property

    Public Property Reforco_Troca As Integer
        Get
            Return intReforcoTroca
        End Get
        Set(value As Integer)
            intReforcoTroca = value
        End Set
    End Property

    Public Property CarryOver As Boolean
        Get
            Return blnCarryover
        End Get
        Set(value As Boolean)
            blnCarryover = value
        End Set
    End Property

    ''' <summary>
    ''' Besides being exposed, this value decides whether ConvStrVetorProgComp inserts "0" entries
    ''' between differing components.
    ''' </summary>
    Public Property TimeOut As Integer
        Get
            Return intTO
        End Get
        Set(value As Integer)
            intTO = value
        End Set
    End Property

    ''' <summary>
    ''' Raw text from column 6 of the table_seqcomp row.
    ''' </summary>
    Public Property SequenciaComponentes As String
        Get
            Return strSequencia
        End Get
        Set(value As String)
            strSequencia = value
        End Set
    End Property

    ''' <summary>
    ''' Loads everything for one table_cfgsessao id in a fixed order, starting with the session row
    ''' because it supplies TipoPrograma and the experimenter and participant ids the later queries
    ''' use. The connection is opened before each query and closed after it. Any exception ends the
    ''' remaining steps, shows ex.Message, and leaves whatever was filled so far in place; the
    ''' Finally closes the connection.
    ''' </summary>
    Public Sub BuscaRepeteSessao(ByVal idSessao As Integer)
        Dim objConexao As New OleDb.OleDbConnection
        Try
            objConexao.ConnectionString = strConn 'CONEXAO COM BANCO DE DADOS
            ' Each query gets its own command so that parameters added for one do not carry over
            ' to the next.
            Dim objComando1 As OleDbCommand = objConexao.CreateCommand 'BUSCA SESSAO NO BANCO DE DADOS
            Dim objComando2 As OleDbCommand = objConexao.CreateCommand 'BUSCA INSTRUCAO INICIAL
            Dim objComando3 As OleDbCommand = objConexao.CreateCommand 'programas
            Dim objComando4 As OleDbCommand = objConexao.CreateCommand 'experimentador
            Dim objComando5 As OleDbCommand = objConexao.CreateCommand 'participante
            Dim objComando6 As OleDbCommand = objConexao.CreateCommand 'data de realização

            '''BUSCA SESSAO NO BANCO DE DADOS
            strSql = "SELECT * FROM table_cfgsessao WHERE id_cfgSessao=@idcfgsessao"
            objComando1.CommandText = strSql
            objComando1.Parameters.Clear()
            objComando1.Parameters.AddWithValue("@idcfgsessao", idSessao)
            objConexao.Open()
            Dim dadosSessao1 As OleDbDataReader = objComando1.ExecuteReader

            ' Columns are read by position from SELECT *: 1 experimenter id, 2 participant id, 3
            ' title, 4 and 5 the two durations, 6 program type, 7 initial-instruction id, 8
            ' registration date; a NULL in any of them throws.
            If dadosSessao1.Read() Then
                intIDExp = dadosSessao1.GetInt32(1)
                intIDPart = dadosSessao1.GetInt32(2)
                Me.Titulo = dadosSessao1.GetString(3)
                Me.DuracaoTempo = dadosSessao1.GetInt32(4)
                Me.DuracaoReforco = dadosSessao1.GetInt32(5)
                ' Goes through the TipoPrograma setter, so a non-positive stored type is refused
                ' there.
                Me.TipoPrograma = dadosSessao1.GetInt32(6)
                Me.InstrucaoInicial = dadosSessao1.GetInt32(7)
                dtDataCadastro = dadosSessao1.GetDateTime(8)

                ' The first reader and connection are closed before the instruction query so the
                ' same connection can be reopened for the second command.
                If Me.InstrucaoInicial > 0 Then
                    objComando1.Cancel()
                    objConexao.Close()
                    dadosSessao1.Close()

                    strSql = "SELECT * FROM table_instrucao WHERE id_inst=@idinstrucao"
                    objComando2.CommandText = strSql
                    objComando2.Parameters.Clear()
                    objComando2.Parameters.AddWithValue("@idinstrucao", Me.InstrucaoInicial)
                    objConexao.Open()
                    Dim dadosSessao3 As OleDbDataReader = objComando2.ExecuteReader

                    If dadosSessao3.Read() Then
                        ' Columns 1 to 3 of table_instrucao give the background colour, font
                        ' colour and text; if no row matches, the earlier values stay.
                        Me.CorFundoInstrucaoInicial = dadosSessao3.GetString(1)
                        Me.CorFonteInstrucaoInicial = dadosSessao3.GetString(2)
                        Me.TextoInstrucaoInicial = dadosSessao3.GetString(3)
                    End If
                    dadosSessao3.Close()
                    objComando2.Cancel()
                End If
                objConexao.Close()

            End If

            ''Execução dos PROGRAMAS
            strSql = "SELECT * FROM table_cfgprog where idcfgSessao_cfgprog=@idsessao"
            objComando3.Parameters.AddWithValue("@idsessao", idSessao)
            objComando3.CommandText = strSql
            objConexao.Open()
            Dim dadosSessao2 As OleDbDataReader = objComando3.ExecuteReader

            ' Only this first Read is checked; each branch then calls Read again for every further
            ' object without checking its result, so rows go to the slots in the order the reader
            ' returns them. If fewer rows exist than the type needs, the next load throws into the
            ' Catch.
            If dadosSessao2.Read() Then

                Select Case Me.TipoPrograma

                    Case 1

                        CarregaValoresObjProg(objProg1, dadosSessao2)

                    Case 2

                        CarregaValoresObjProg(objProg1, dadosSessao2)
                        dadosSessao2.Read()
                        CarregaValoresObjProg(objProg2, dadosSessao2)

                    Case 3

                        CarregaValoresObjProg(objProg1, dadosSessao2)
                        dadosSessao2.Read()
                        CarregaValoresObjProg(objProg3, dadosSessao2)
                        'Ler dados PROGRAMA COMPLEXO 
                        CarregaValoresProgComplexo(idSessao)

                    Case 4

                        CarregaValoresObjProg(objProg1, dadosSessao2)
                        dadosSessao2.Read()
                        CarregaValoresObjProg(objProg2, dadosSessao2)
                        dadosSessao2.Read()
                        CarregaValoresObjProg(objProg3, dadosSessao2)
                        'Ler dados PROGRAMA COMPLEXO 
                        CarregaValoresProgComplexo(idSessao)

                    Case 5

                        CarregaValoresObjProg(objProg1, dadosSessao2)
                        dadosSessao2.Read()
                        CarregaValoresObjProg(objProg3, dadosSessao2)
                        dadosSessao2.Read()
                        CarregaValoresObjProg(objProg4, dadosSessao2)
                        'Ler dados PROGRAMA COMPLEXO 
                        CarregaValoresProgComplexo(idSessao)

                    Case 6

                        CarregaValoresObjProg(objProg1, dadosSessao2)
                        dadosSessao2.Read()
                        CarregaValoresObjProg(objProg2, dadosSessao2)
                        dadosSessao2.Read()
                        CarregaValoresObjProg(objProg3, dadosSessao2)
                        dadosSessao2.Read()
                        CarregaValoresObjProg(objProg4, dadosSessao2)
                        'Ler dados PROGRAMA COMPLEXO 
                        CarregaValoresProgComplexo(idSessao)

                    Case 7
                        CarregaValoresObjProg(objProg1, dadosSessao2)
                        'Ler dados PROGRAMA MULTIPLO TEMPORAL SIMPLES

                    Case 8
                        ' Type 8 only shows a message box; no program object is filled.
                        MsgBox("8. Treino Programa Complexo. Ainda nao implementado")

                End Select

            End If
            objConexao.Close()

            '''SELECIONA experimentador SELECIONADO
            strSql = "SELECT * FROM table_user where ID_user=@idexp"
            ' Uses the experimenter id read from column 1 of the session row.
            objComando4.Parameters.AddWithValue("@idexp", intIDExp)
            objComando4.CommandText = strSql
            objConexao.Open()
            Dim dadosSessao4 As OleDbDataReader = objComando4.ExecuteReader

            If dadosSessao4.Read() Then
                strExperimentador = dadosSessao4.GetString(1)
            End If
            objConexao.Close()

            '''SELECIONA participante SELECIONADO
            strSql = "SELECT * FROM table_participante where id_part=@idpart"
            objComando5.Parameters.AddWithValue("@idpart", intIDPart)
            objComando5.CommandText = strSql
            objConexao.Open()
            Dim dadosSessao5 As OleDbDataReader = objComando5.ExecuteReader

            If dadosSessao5.Read() Then
                ' The participant name is taken from column 2 of the first matching row.
                strParticipante = dadosSessao5.GetString(2)
            End If
            objConexao.Close()

            '''SELEÇÃO da DATA DE REALIZAÇÃO
            strSql = "SELECT * FROM table_dados where idcfgsessao_dados=@idsessao"
            objComando6.Parameters.AddWithValue("@idsessao", idSessao)
            objComando6.CommandText = strSql
            objConexao.Open()
            Dim dadosSessao6 As OleDbDataReader = objComando6.ExecuteReader

            If dadosSessao6.Read() Then
                ' Only the first table_dados row for the session is read, and its column 2 is
                ' taken as the run date.
                dtRealizacaoSessao = dadosSessao6.GetDateTime(2)
            End If
            objConexao.Close()


        Catch ex As Exception
            ' Shows only ex.Message, whereas the other handlers show the full ex.ToString.
            MsgBox("Não foi possível acessar a Sessão selecionada." & vbNewLine & ex.Message)
        Finally
            objConexao.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Copies one table_cfgprog row into a program object by column position; the caller must
    ''' already have moved the reader onto a row. Optional text columns (5, 6, 7, 9, 10, 13, 14, 15,
    ''' 22) become "" when NULL, while the other columns read here have no NULL check and throw on
    ''' NULL. Columns 0 and 1 are not read.
    ''' </summary>
    Private Sub CarregaValoresObjProg(ByVal obj As CInfoPrograma, ByVal objRead As OleDbDataReader)

        ''' Carrega do banco de dados e instância os objetos dos programas   
        obj.TipoPrograma = Me.intTipoPrograma
        obj.Componente = objRead.GetInt32(2)
        ' Assigning Programa runs that property's own table_programas query on a separate
        ' connection and fills the program's name and abbreviation.
        obj.Programa = objRead.GetInt32(3)
        obj.ValoresPrograma = objRead.GetString(4)
        If objRead.IsDBNull(5) = True Then
            obj.ListaValoresPrograma = ""
        Else
            obj.ListaValoresPrograma = objRead.GetString(5)
        End If
        If objRead.IsDBNull(6) = True Then
            obj.CorFundoSessao = ""
        Else
            obj.CorFundoSessao = objRead.GetString(6)
        End If
        If objRead.IsDBNull(7) = True Then
            obj.CorOperandum = ""
        Else
            obj.CorOperandum = objRead.GetString(7)
        End If
        obj.PainelPontos = objRead.GetBoolean(8)
        ' Turning NULL into "" replaces the constructor default "#000000" with empty text, so a
        ' loaded object can hold blank colours.
        If objRead.IsDBNull(9) = True Then
            obj.CorPainelPontos = ""
        Else
            obj.CorPainelPontos = objRead.GetString(9)
        End If
        If objRead.IsDBNull(10) = True Then
            obj.CorFontePainelPontos = ""
        Else
            obj.CorFontePainelPontos = objRead.GetString(10)
        End If
        obj.CustoResposta = objRead.GetDouble(11)
        obj.Instrucao = objRead.GetBoolean(12)
        If objRead.IsDBNull(13) = True Then
            obj.CorPainelInstrucao = ""
        Else
            obj.CorPainelInstrucao = objRead.GetString(13)
        End If
        If objRead.IsDBNull(14) = True Then
            obj.CorFontePainelInstrucao = ""
        Else
            obj.CorFontePainelInstrucao = objRead.GetString(14)
        End If
        If objRead.IsDBNull(15) = True Then
            obj.TextoInstrucao = ""
        Else
            obj.TextoInstrucao = objRead.GetString(15)
        End If
        obj.ContinuaCronometro = objRead.GetBoolean(16)
        obj.ManterOperandumRC = objRead.GetBoolean(17)
        obj.TempoLimiteRC = objRead.GetInt32(18)
        obj.TipoPontos = objRead.GetBoolean(19)
        obj.IncCadaReforco = objRead.GetDouble(20)
        obj.LimitedHold = objRead.GetInt32(21)
        If objRead.IsDBNull(22) = True Then
            obj.DirImagemRC = ""
        Else
            obj.DirImagemRC = objRead.GetString(22)
        End If
        obj.RespConsumacao = objRead.GetBoolean(23)

    End Sub

    ''' <summary>
    ''' Reads the first table_seqcomp row for the session into this object's complex-program fields,
    ''' not into the CInfoPrograma slots, using a connection of its own. If no row matches, the
    ''' fields keep their earlier values and intSequenciaComp is not reset.
    ''' </summary>
    Private Sub CarregaValoresProgComplexo(ByVal intIDcfgsessao As Integer)

        Try
            'carrega informações sobre o programa complexo
            Dim objConexao As New OleDb.OleDbConnection
            objConexao.ConnectionString = strConn
            Dim objComando As OleDbCommand = objConexao.CreateCommand
            objComando.Cancel()
            objConexao.Close()

            objComando.Parameters.Clear()
            strSql = "SELECT * FROM table_seqcomp WHERE idcfgsessao_seqcomp=@idsessao"
            objComando.Parameters.AddWithValue("@idsessao", intIDcfgsessao)
            objComando.CommandText = strSql
            objConexao.Open()
            Dim objReader5 As OleDbDataReader = objComando.ExecuteReader

            ' Column 2 goes to Tempo_Troca, 3 to Reforco_Troca, 4 to CarryOver, 5 to TimeOut and 6
            ' to SequenciaComponentes; columns 0 and 1 are not read.
            If objReader5.Read() = True Then
                intTempoTroca = objReader5.GetInt32(2)
                intReforcoTroca = objReader5.GetInt32(3)
                blnCarryover = objReader5.GetBoolean(4)
                intTO = objReader5.GetInt32(5)
                strSequencia = objReader5.GetString(6)
                ' The round position restarts at 0 on every successful load.
                intSequenciaComp = 0
            End If
            objComando.Cancel()
            objConexao.Close()
        Catch ex As Exception
            ' The error is shown with the full exception text and not rethrown, so
            ' BuscaRepeteSessao goes on with the experimenter, participant and date lookups.
            MsgBox("Erro ao CARREGAR VALORES DO PROGRAMA COMPLEXO." & vbNewLine & ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try

    End Sub

End Class
End Namespace
