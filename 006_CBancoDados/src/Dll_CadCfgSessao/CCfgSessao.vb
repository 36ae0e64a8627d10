' Stores a session setup in an Access database through OLE DB: one session row, its per-component
' program rows, a component-sequence row, an optional opening instruction and result data rows.
' Callers fill the properties, then call the Cadastro methods, which bind those fields as SQL
' parameters and take each new id as MAX(id)+1 of its table. The session, program and sequence
' inserts first run a lookup on the same fields and insert only when no row matches. State passes
' through fields: CadastroInstrucao leaves its new id in the field the session insert stores, and
' the session id found or created by CadastroConfiguracaoSessao is the key that
' CadastroProgramasSessao and CadastroSequenciaComponentes write, so that call order matters.
' Errors show message boxes, and some paths also set Erro and MensagemErro.
Namespace Dll_CadCfgSessao
Public Class CCfgSessao
    ''' <summary>
    ''' Shared scratch field for SQL text; each method overwrites it before use, so it holds only
    ''' the last statement built.
    ''' </summary>
    Dim strSql As String
    ''' <summary>
    ''' Each method builds its own OleDbConnection from this string, which points at an Access file
    ''' in the BDados folder under the application's startup path, opened with the ACE OLE DB
    ''' provider.
    ''' </summary>
    Dim strConn As String = "Data Source=" + System.Windows.Forms.Application.StartupPath + "\BDados\DBProgrefv4.mdb; Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
    ''' <summary>
    ''' Public count of the inserts CadastroProgramasSessao has attempted past its existence check;
    ''' it is only shown in that method's error message and never reset here.
    ''' </summary>
    Public intContaCadastroProgramaSessao As Integer = 0
    ''' <summary>
    ''' Session key: set from a matching row by ExistCfgSessao or to MAX+1 by
    ''' CadastroConfiguracaoSessao, then written as the parent id by the program and sequence
    ''' inserts and lookups.
    ''' </summary>
    Dim intIDcfgSessao As Integer = 0
    Dim intIDExp As Integer = 0
    Dim intIDPart As Integer = 0
    Dim strTitulo As String = ""
    Dim intDurTempo As Integer = 0
    Dim intDurReforco As Integer = 0
    Dim intTipoPrograma As Integer = 0
    ''' <summary>
    ''' Program row id, left at MAX+1 after an insert or at the matched row's id after
    ''' ExistCadProgSessao finds one.
    ''' </summary>
    Dim intIDCfgProg As Integer = 0
    Dim intComponente As Integer = 0
    Dim intPrograma As Integer = 0
    Dim strValorProg As String = ""
    Dim strListaValorProg As String = ""
    Dim strCorFundoSessao As String = ""
    Dim strCorOperandum As String = ""
    Dim blnPainelPontos As Boolean = False
    ''' <summary>
    ''' Colour fields hold text such as "#000000"; they are stored and compared as plain strings,
    ''' never parsed here.
    ''' </summary>
    Dim strCorFundoPainelPontos As String = "#000000"
    Dim strCorFontePainelPontos As String = "#0000FF"
    Dim dblCustoResposta As Double = 0
    Dim blnInstrucao As Boolean = False
    Dim strCorFundoInstrucao As String = "#F5F5F5"
    Dim strCorFonteInstrucao As String = "#000000"
    Dim strTextoInstrucao As String = ""
    ''' <summary>
    ''' These two flags start True, so a program row carries True for both unless a caller clears
    ''' them.
    ''' </summary>
    Dim blnChronosRC As Boolean = True
    Dim blnOperandumRC As Boolean = True
    Dim intTempoLimiteRC As Integer = 0
    Dim strlistaImagemRC As String = ""
    Dim intLH As Integer = 0
    ''' <summary>
    ''' Starts at 1.0; this field takes part in the exact-equality lookup of ExistCadProgSessao.
    ''' </summary>
    Dim dblIncrementoPontos As Double = 1.0
    Dim blnTipoPontos As Boolean = False
    ''' <summary>
    ''' Set to MAX+1 after a sequence insert, or to the matching row's id after ExistSequencia finds
    ''' one.
    ''' </summary>
    Dim intIDseqcomp As Integer = 0
    Dim intTempoTroca As Integer = 0
    Dim intReforcoTroca As Integer = 0
    Dim blnCarryOver As Boolean = False
    Dim intTimeOut As Integer = 0
    Dim strSequencia As String = ""
    ''' <summary>
    ''' Only decides whether CadastroConfiguracaoSessao shows a message box when it finds an
    ''' identical session; it has no effect on what is written.
    ''' </summary>
    Dim blnCadSessao As Boolean = False
    Dim strCorFundoInstInicial As String = "#F5F5F5"
    Dim strCorFonteInstInicial As String = "#000000"
    Dim strTextoInstInicial As String = ""
    ''' <summary>
    ''' -1 until CadastroInstrucao assigns a new id or a caller sets InstrucaoInicial, for example
    ''' from BuscaInstrucao.
    ''' </summary>
    Dim intInstrucaoInicial As Integer = -1
    Dim strProgramaAbreviatura As String = ""
    Dim strProgramaNome As String = ""
    Dim blnRespConsumacao As Boolean = False
    ''' <summary>
    ''' 1/1/1900 midnight marks "no date given": CadastroConfiguracaoSessao compares against this
    ''' same value and substitutes the current time when they are equal.
    ''' </summary>
    Dim dtCadCfgSessao As Date = Convert.ToDateTime("1/1/1900 00:00:00")
    ''' <summary>
    ''' Compared with the stored column at ordinal 9 in ExistCfgSessao to decide whether a matching
    ''' session is reused or deleted and recreated.
    ''' </summary>
    Dim intColeta As Integer = 0
    ''' <summary>
    ''' Holds ex.ToString from the last exception caught in CadastroConfiguracaoSessao,
    ''' ExistCfgSessao, ExistCadProgSessao or ExistSequencia; the other methods only show a message
    ''' box.
    ''' </summary>
    Public ReadOnly Property MensagemErro As String
        Get
            Return strErro
        End Get
    End Property

    Public ReadOnly Property Erro As Boolean
        Get
            Return blnErro
        End Get
    End Property

    ''' <summary>
    ''' A value set here is replaced inside CadastroConfiguracaoSessao, either by a matching row's
    ''' id or by MAX+1, before any insert uses it.
    ''' </summary>
    Property IDCfgSessao() As Integer
        Get
            Return intIDcfgSessao
        End Get
        Set(ByVal intvalue As Integer)
            intIDcfgSessao = intvalue
        End Set
    End Property

    Property Experimentador() As Integer
        Get
            Return intIDExp
        End Get
        Set(ByVal intvalue As Integer)
            intIDExp = intvalue
        End Set
    End Property

    Property Participante() As Integer
        Get
            Return intIDPart
        End Get
        Set(ByVal intvalue As Integer)
            intIDPart = intvalue
        End Set
    End Property

    Property Titulo() As String
        Get
            Return strTitulo
        End Get
        Set(ByVal strvalue As String)
            strTitulo = strvalue
        End Set
    End Property

    Property DuracaoTempo() As Integer
        Get
            Return intDurTempo
        End Get
        Set(ByVal intvalue As Integer)
            intDurTempo = intvalue
        End Set
    End Property

    Property DuracaoReforco() As Integer
        Get
            Return intDurReforco
        End Get
        Set(ByVal intvalue As Integer)
            intDurReforco = intvalue
        End Set
    End Property

    ''' <summary>
    ''' Only a value above zero is kept; zero or a negative value shows a message box and leaves the
    ''' previous value in place.
    ''' </summary>
    Property TipoPrograma() As Integer
        Get
            Return intTipoPrograma
        End Get
        Set(ByVal intvalue As Integer)
            ' IsNumeric is True for any Integer argument, so intvalue > 0 alone decides the
            ' branch.
            If IsNumeric(intvalue) And intvalue > 0 Then
                intTipoPrograma = intvalue
            Else
                MsgBox("O valor deve ser um Número Inteiro", MsgBoxStyle.Critical, "Erro")
            End If

        End Set
    End Property

    ''' <summary>
    ''' Written to the session row and weighed against the stored column in ExistCfgSessao.
    ''' </summary>
    Property Coleta() As Integer
        Get
            Return intColeta
        End Get
        Set(ByVal intvalue As Integer)
            intColeta = intvalue
        End Set
    End Property

    Property Componente() As Integer
        Get
            Return intComponente
        End Get
        Set(ByVal intvalue As Integer)
            intComponente = intvalue
        End Set
    End Property

    Property Programa() As Integer
        Get
            Return intPrograma
        End Get
        Set(ByVal intvalue As Integer)
            intPrograma = intvalue
        End Set
    End Property

    Property ValoresPrograma() As String
        Get
            Return strValorProg
        End Get
        Set(ByVal strvalue As String)
            strValorProg = strvalue
        End Set
    End Property

    Property ListaValoresPrograma() As String
        Get
            Return strListaValorProg
        End Get
        Set(ByVal strvalue As String)
            strListaValorProg = strvalue
        End Set
    End Property

    Property CorFundoSessao() As String
        Get
            Return strCorFundoSessao
        End Get
        Set(ByVal strvalue As String)
            strCorFundoSessao = strvalue
        End Set
    End Property

    Property CorOperandum() As String
        Get
            Return strCorOperandum
        End Get
        Set(ByVal strvalue As String)
            strCorOperandum = strvalue
        End Set
    End Property

    Property PainelPontos() As Boolean
        Get
            Return blnPainelPontos
        End Get
        Set(ByVal blnvalue As Boolean)
            blnPainelPontos = blnvalue
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the points panel background colour field.
    ''' </summary>
    Property CorPainelPontos() As String
        Get
            Return strCorFundoPainelPontos
        End Get
        Set(ByVal strvalue As String)
            strCorFundoPainelPontos = strvalue
        End Set
    End Property

    Property CorFontePainelPontos() As String
        Get
            Return strCorFontePainelPontos
        End Get
        Set(ByVal strvalue As String)
            strCorFontePainelPontos = strvalue
        End Set
    End Property

    Property CustoResposta() As Double
        Get
            Return dblCustoResposta
        End Get
        Set(ByVal dblvalue As Double)
            dblCustoResposta = dblvalue
        End Set
    End Property

    Property Instrucao() As Boolean
        Get
            Return blnInstrucao
        End Get
        Set(ByVal blnvalue As Boolean)
            blnInstrucao = blnvalue
        End Set
    End Property

    Property CorPainelInstrucao() As String
        Get
            Return strCorFundoInstrucao
        End Get
        Set(ByVal strvalue As String)
            strCorFundoInstrucao = strvalue
        End Set
    End Property

    Property CorFontePainelInstrucao() As String
        Get
            Return strCorFonteInstrucao
        End Get
        Set(ByVal strvalue As String)
            strCorFonteInstrucao = strvalue
        End Set
    End Property

    Property TextoInstrucao() As String
        Get
            Return strTextoInstrucao
        End Get
        Set(ByVal strvalue As String)
            strTextoInstrucao = strvalue
        End Set
    End Property

    Property ContinuaCronometro() As Boolean
        Get
            Return blnChronosRC
        End Get
        Set(ByVal blnvalue As Boolean)
            blnChronosRC = blnvalue
        End Set
    End Property

    Property ManterOperandumRC() As Boolean
        Get
            Return blnOperandumRC
        End Get
        Set(ByVal blnvalue As Boolean)
            blnOperandumRC = blnvalue
        End Set
    End Property

    Property TempoLimiteRC() As Integer
        Get
            Return intTempoLimiteRC
        End Get
        Set(ByVal intvalue As Integer)
            intTempoLimiteRC = intvalue
        End Set
    End Property

    Property ImagemRC() As String
        Get
            Return strlistaImagemRC
        End Get
        Set(ByVal strvalue As String)
            strlistaImagemRC = strvalue
        End Set
    End Property

    Property LimitedHold() As Integer
        Get
            Return intLH
        End Get
        Set(ByVal intvalue As Integer)
            intLH = intvalue
        End Set
    End Property

    Property IncCadaReforco() As Double
        Get
            Return dblIncrementoPontos
        End Get
        Set(ByVal dblvalue As Double)
            dblIncrementoPontos = dblvalue
        End Set
    End Property

    Property TipoPontos() As Boolean
        Get
            Return blnTipoPontos
        End Get
        Set(ByVal blnvalue As Boolean)
            blnTipoPontos = blnvalue
        End Set
    End Property

    Property IDSeqComponentes() As Integer
        Get
            Return intIDseqcomp
        End Get
        Set(ByVal intvalue As Integer)
            intIDseqcomp = intvalue
        End Set
    End Property

    Property TempoTroca() As Integer
        Get
            Return intTempoTroca
        End Get
        Set(ByVal intvalue As Integer)
            intTempoTroca = intvalue
        End Set
    End Property

    Property ReforcoTroca() As Integer
        Get
            Return intReforcoTroca
        End Get
        Set(ByVal intvalue As Integer)
            intReforcoTroca = intvalue
        End Set
    End Property

    Property CarryOver() As Boolean
        Get
            Return blnCarryOver
        End Get
        Set(ByVal blnvalue As Boolean)
            blnCarryOver = blnvalue
        End Set
    End Property

    Property RespConsumacao() As Boolean
        Get
            Return blnRespConsumacao
        End Get
        Set(ByVal blnvalue As Boolean)
            blnRespConsumacao = blnvalue
        End Set
    End Property

    Property TimeOut() As Integer
        Get
            Return intTimeOut
        End Get
        Set(ByVal intvalue As Integer)
            intTimeOut = intvalue
        End Set
    End Property

    Property SequenciaComponentes() As String
        Get
            Return strSequencia
        End Get
        Set(ByVal strvalue As String)
            strSequencia = strvalue
        End Set
    End Property

    Property CorFundoInstrucaoInicial() As String
        Get
            Return strCorFundoInstInicial
        End Get
        Set(ByVal strvalue As String)
            strCorFundoInstInicial = strvalue
        End Set
    End Property

    Property CorFonteInstrucaoInicial() As String
        Get
            Return strCorFonteInstInicial
        End Get
        Set(ByVal strvalue As String)
            strCorFonteInstInicial = strvalue
        End Set
    End Property

    Property TextoInstrucaoInicial() As String
        Get
            Return strTextoInstInicial
        End Get
        Set(ByVal strvalue As String)
            strTextoInstInicial = strvalue
        End Set
    End Property

    ''' <summary>
    ''' Read by both the session lookup and the session insert, so it must be set before
    ''' CadastroConfiguracaoSessao runs.
    ''' </summary>
    Property InstrucaoInicial() As Integer
        Get
            Return intInstrucaoInicial
        End Get
        Set(ByVal intvalue As Integer)
            intInstrucaoInicial = intvalue
        End Set
    End Property

    Property ProgramaNome() As String
        Get
            Return strProgramaNome
        End Get
        Set(ByVal strvalue As String)
            strProgramaNome = strvalue
        End Set
    End Property

    Property ProgramaAbreviatura() As String
        Get
            Return strProgramaAbreviatura
        End Get
        Set(ByVal strvalue As String)
            strProgramaAbreviatura = strvalue
        End Set
    End Property

    ''' <summary>
    ''' Existence result of the last ExistCfgSessao run, exposed by CfgSessaoExiste; False until
    ''' CadastroConfiguracaoSessao has run.
    ''' </summary>
    Dim blnCfgExistCfgSessao As Boolean = False
    Dim strErro As String = ""
    Dim blnErro As Boolean = False
    ''' <summary>
    ''' Meaningful only after CadastroConfiguracaoSessao, since that is the only caller of
    ''' ExistCfgSessao.
    ''' </summary>
    ReadOnly Property CfgSessaoExiste() As Boolean
        Get
            Return blnCfgExistCfgSessao
        End Get
    End Property

    ''' <summary>
    ''' Left at the 1/1/1900 default, the insert stores the current time, while the lookup keeps
    ''' comparing against 1/1/1900; such a row is found again only by setting this to its stored
    ''' time.
    ''' </summary>
    Property DataCadastro() As Date
        Get
            Return dtCadCfgSessao
        End Get
        Set(ByVal datevalue As Date)
            dtCadCfgSessao = datevalue
        End Set
    End Property



    ''' <summary>
    ''' Controls only the duplicate-session message; with False a duplicate is skipped silently.
    ''' </summary>
    Property Cadastro() As Boolean
        Get
            Return blnCadSessao
        End Get
        Set(ByVal blnvalue As Boolean)
            blnCadSessao = blnvalue
        End Set
    End Property

    ''' <summary>
    ''' Inserts one session row unless ExistCfgSessao finds an identical one. Either way
    ''' intIDcfgSessao ends up holding the session key that the child inserts use, except when an
    ''' error occurs.
    ''' </summary>
    Public Sub CadastroConfiguracaoSessao()
        ' Must run first: it fills blnCfgExistCfgSessao and intIDcfgSessao, and it may delete an
        ' old session together with its child rows before a fresh one is inserted.
        ExistCfgSessao()
        If blnCfgExistCfgSessao = False Then
            Try
                Dim myConn As New System.Data.OleDb.OleDbConnection
                myConn.ConnectionString = strConn
                Dim myCommand As System.Data.OleDb.OleDbCommand = myConn.CreateCommand
                Dim myReader As System.Data.OleDb.OleDbDataReader
                myConn.Close()
                ' MAX returns a single row even on an empty table, where its value is NULL.
                strSql = "SELECT MAX(id_cfgsessao) FROM table_cfgsessao"
                myCommand.CommandText = strSql
                myConn.Open()
                myReader = myCommand.ExecuteReader()
                ' Example: with ids up to 41 stored the new session gets 42; on an empty table the
                ' NULL branch gives 1.
                If myReader.Read() And myReader.IsDBNull(0) = False Then
                    intIDcfgSessao = myReader.GetInt32(0) + 1
                Else : intIDcfgSessao = 1
                End If
                myCommand.Cancel()
                myConn.Close()
                myReader.Close()
                ' Ten columns; experimenter and coleta are stored here but are not among the
                ' columns ExistCfgSessao matches on.
                strSql = "INSERT INTO table_cfgsessao([id_cfgsessao], [idexp_cfgsessao], [Idpart_cfgsessao], [titulo_cfgsessao], [durtempo_cfgsessao], [durreforco_cfgsessao], [tipoprog_cfgsessao], [instrucaoini_cfgsessao], [datacadsessao_cfgsessao], [coleta_cfgsessao])  VALUES (@id, @idexp, @Idpart, @titulo, @durtempo, @durreforco, @tipoprog, @instrucaoini, @data, @coleta)"

                ' OleDb binds parameters by position, so only these ten values, added in
                ' placeholder order, may be on the command.
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("@id", intIDcfgSessao)
                myCommand.Parameters.AddWithValue("@idexp", intIDExp)
                myCommand.Parameters.AddWithValue("@Idpart", intIDPart)
                myCommand.Parameters.AddWithValue("@titulo", strTitulo)
                myCommand.Parameters.AddWithValue("@durtempo", intDurTempo)
                myCommand.Parameters.AddWithValue("@durreforco", intDurReforco)
                myCommand.Parameters.AddWithValue("@tipoprog", intTipoPrograma)
                ' Goes through the InstrucaoInicial property, which returns the same field,
                ' intInstrucaoInicial.
                myCommand.Parameters.AddWithValue("@instrucaoini", InstrucaoInicial)
                ' The sentinel test: an unset date becomes the current time; any other date is
                ' stored as given.
                If dtCadCfgSessao = Convert.ToDateTime("1/1/1900 00:00:00") Then
                    ' The date is sent as text in year-month-day hour:minute:second form, which
                    ' the database converts on insert.
                    myCommand.Parameters.AddWithValue("@data", DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"))
                Else
                    myCommand.Parameters.AddWithValue("@data", dtCadCfgSessao.ToString("yyyy-MM-dd HH:mm:ss"))
                End If
                myCommand.Parameters.AddWithValue("@coleta", intColeta)
                myCommand.CommandText = strSql
                myConn.Open()
                Try
                    myCommand.ExecuteNonQuery()
                Finally
                    ' The Finally closes the connection even when ExecuteNonQuery throws; the
                    ' outer Catch then reports the error.
                    myConn.Close()
                End Try
                myCommand = Nothing
                myConn = Nothing
                myReader = Nothing
            Catch ex As Exception
                ' Failures here are shown in a message box and recorded in Erro and MensagemErro.
                blnErro = True
                strErro = ex.ToString
                MsgBox("Erro - Cadastro Configuracao Sessao " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
            End Try
        Else
            ' On the duplicate path intIDcfgSessao already holds the matched row's id, so later
            ' program and sequence calls attach to that existing session.
            If blnCadSessao Then
                MsgBox("Já existe uma sessão identica cadastrada.", MsgBoxStyle.Critical, "Erro")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Looks up a session row equal to the current fields and decides between reusing it, or
    ''' deleting it with its program and sequence rows so the caller inserts a new one.
    ''' </summary>
    Private Sub ExistCfgSessao()
        Try
            Dim intidcfgSessaoDelete As Integer = -1
            ' Reset before any database work, so if the query throws before a row is read the flag
            ' stays False and CadastroConfiguracaoSessao goes on to insert.
            blnCfgExistCfgSessao = False
            Dim myConn As New System.Data.OleDb.OleDbConnection
            myConn.ConnectionString = strConn
            Dim myCommand As System.Data.OleDb.OleDbCommand = myConn.CreateCommand
            Dim myReader As System.Data.OleDb.OleDbDataReader
            ' Seven conditions: participant, title, both durations, program type, initial
            ' instruction and date. Experimenter and coleta are left out, so rows differing only
            ' in those count as the same session.
            strSql = "SELECT * FROM table_cfgsessao WHERE (Idpart_cfgsessao = @Idpart) and (titulo_cfgsessao = @titulo) and (durtempo_cfgsessao = @durtempo) and (durreforco_cfgsessao = @durreforco) and(tipoprog_cfgsessao = @tipoprog) and (instrucaoini_cfgsessao = @instrucaoini) and (datacadsessao_cfgsessao = @datahora)"
            myCommand.CommandText = strSql
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@Idpart", intIDPart)
            myCommand.Parameters.AddWithValue("@titulo", strTitulo)
            myCommand.Parameters.AddWithValue("@durtempo", intDurTempo)
            myCommand.Parameters.AddWithValue("@durreforco", intDurReforco)
            myCommand.Parameters.AddWithValue("@tipoprog", intTipoPrograma)
            myCommand.Parameters.AddWithValue("@instrucaoini", InstrucaoInicial)
            ' Bound as a Date here, while the insert binds the date as text; the stored value must
            ' equal dtCadCfgSessao exactly to match.
            myCommand.Parameters.AddWithValue("@datahora", dtCadCfgSessao)
            myConn.Open()
            myReader = myCommand.ExecuteReader
            ' Only the first matching row is examined; further matches are ignored.
            If myReader.Read Then
                ' Taken before the coleta test, so even a row about to be deleted leaves its id in
                ' intIDcfgSessao until the caller assigns MAX+1.
                intIDcfgSessao = myReader.GetInt32(0)
                blnCfgExistCfgSessao = True
                ' The value at ordinal 9 of SELECT * must be a non-null integer, or GetInt32
                ' throws into the Catch. Example: matched row id 7 with a stored 0 and Coleta = 3
                ' marks row 7 for deletion and reports no existing session.
                If myReader.GetInt32(9) = 0 And intColeta > 0 Then
                    'Verifica se coleta apagada e quer recriar coleta
                    intidcfgSessaoDelete = myReader.GetInt32(0)
                    blnCfgExistCfgSessao = False
                End If

                ' Every other combination, including a stored value above zero with Coleta above
                ' zero, keeps the row counted as existing and reused.
                If myReader.GetInt32(9) > 0 And intColeta = 0 Then
                    'Verifica se coleta quer outra coleta
                    blnCfgExistCfgSessao = True
                End If
            Else
                blnCfgExistCfgSessao = False
            End If
            myCommand.Cancel()
            myConn.Close()
            ' The deletions run only after this reader and connection are closed, each on its own
            ' new connection.
            myReader.Close()
            myCommand = Nothing
            myConn = Nothing
            myReader = Nothing
            ' -1 means nothing to delete. Example: with ids 1 to 7 stored, deleting 7 lets the
            ' caller's MAX+1 hand out 7 again.
            If intidcfgSessaoDelete >= 0 Then
                ' Each delete catches its own errors and only shows a message box, so one failing
                ' does not stop the others and Erro is not set.
                DELETACfgSessao(intidcfgSessaoDelete)
                DELETACfgProg(intidcfgSessaoDelete)
                DELETASeqComp(intidcfgSessaoDelete)
            End If
        Catch ex As Exception
            ' Nothing in this class sets Erro back to False, so it stays True for the rest of the
            ' object's life.
            blnErro = True
            strErro = ex.ToString
            MsgBox("Erro Exist Cfg Sessao " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub

    ''' <summary>
    ''' Removes every program row whose parent session id equals the argument; errors are shown in a
    ''' message box only.
    ''' </summary>
    Private Sub DELETACfgProg(ByVal idcfgSessao As Integer)
        Dim myConn As New System.Data.OleDb.OleDbConnection
        myConn.ConnectionString = strConn
        Dim myCommand As System.Data.OleDb.OleDbCommand = myConn.CreateCommand
        Try
            ' DELETE * is Access SQL syntax; the one parameter is bound by position, so its name's
            ' case does not matter.
            strSql = "DELETE * FROM table_cfgprog WHERE idcfgSessao_cfgprog = @idcfgsessao"
            myCommand.Parameters.AddWithValue("@idcfgSessao", idcfgSessao)
            myCommand.CommandText = strSql
            myConn.Open()
            myCommand.ExecuteNonQuery()
            myConn.Close()
            myCommand = Nothing
            myConn = Nothing

        Catch ex As Exception
            MsgBox("Erro " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub

    ''' <summary>
    ''' Removes every component-sequence row keyed to the given session id; errors only produce a
    ''' message box.
    ''' </summary>
    Private Sub DELETASeqComp(ByVal idcfgSessao As Integer)
        Dim myConn As New System.Data.OleDb.OleDbConnection
        myConn.ConnectionString = strConn
        Dim myCommand As System.Data.OleDb.OleDbCommand = myConn.CreateCommand
        Try
            strSql = "DELETE * FROM table_seqcomp WHERE idcfgsessao_seqcomp = @idcfgsessao"
            myCommand.Parameters.AddWithValue("@idcfgSessao", idcfgSessao)
            myCommand.CommandText = strSql
            myConn.Open()
            myCommand.ExecuteNonQuery()
            myConn.Close()
            myCommand = Nothing
            myConn = Nothing

        Catch ex As Exception
            MsgBox("Erro " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub

    ''' <summary>
    ''' Removes the instruction row with the given id; errors are shown in a message box and nothing
    ''' else is recorded.
    ''' </summary>
    Private Sub DELETAInstrucaoIni(ByVal idinstIni As Integer)
        Dim myConn As New System.Data.OleDb.OleDbConnection
        myConn.ConnectionString = strConn
        Dim myCommand As System.Data.OleDb.OleDbCommand = myConn.CreateCommand
        Try
            strSql = "DELETE * FROM table_instrucao WHERE id_inst = @idinst"
            myCommand.Parameters.AddWithValue("@idinst", idinstIni)
            myCommand.CommandText = strSql
            myConn.Open()
            myCommand.ExecuteNonQuery()
            myConn.Close()
            myCommand = Nothing
            myConn = Nothing

        Catch ex As Exception
            MsgBox("Erro " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub
    ''' <summary>
    ''' Removes the session row with the given id; its program and sequence rows are removed by the
    ''' separate calls made after it in ExistCfgSessao.
    ''' </summary>
    Private Sub DELETACfgSessao(ByVal idcfgSessao As Integer)
        Dim myConn As New System.Data.OleDb.OleDbConnection
        myConn.ConnectionString = strConn
        Dim myCommand As System.Data.OleDb.OleDbCommand = myConn.CreateCommand
        Try
            strSql = "DELETE * FROM table_cfgsessao WHERE id_cfgsessao = @idcfgsessao"
            myCommand.Parameters.AddWithValue("@idcfgSessao", idcfgSessao)
            myCommand.CommandText = strSql
            myConn.Open()
            myCommand.ExecuteNonQuery()
            myConn.Close()
            myCommand = Nothing
            myConn = Nothing

        Catch ex As Exception
            MsgBox("Erro " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one program row for the current component under intIDcfgSessao, so a session key
    ''' must be set first. Called once per component with the fields refilled in between.
    ''' </summary>
    Public Sub CadastroProgramasSessao()
        ' ExistCadProgSessao returns True and sets Erro when its query throws, so a failed lookup
        ' does not lead to an insert attempt here.
        If ExistCadProgSessao() = False Then
            Dim myConn As New System.Data.OleDb.OleDbConnection
            myConn.ConnectionString = strConn
            Dim myCommand As System.Data.OleDb.OleDbCommand = myConn.CreateCommand
            Try
                Dim myReader As System.Data.OleDb.OleDbDataReader
                myConn.Close()
                ' Counted before the query, so the number in the error message includes the
                ' attempt that failed.
                intContaCadastroProgramaSessao += 1
                strSql = "SELECT MAX(id_cfgprog) FROM table_cfgProg"
                myCommand.CommandText = strSql
                myConn.Open()
                myReader = myCommand.ExecuteReader()
                If myReader.Read() And myReader.IsDBNull(0) = False Then
                    ' Same MAX+1 rule as the session insert: existing ids up to 15 give 16, an
                    ' empty table gives 1.
                    intIDCfgProg = myReader.GetInt32(0) + 1
                Else : intIDCfgProg = 1
                End If
                myCommand.Cancel()
                myConn.Close()
                myReader.Close()
                strSql = "INSERT INTO table_cfgprog([id_cfgprog], [idcfgSessao_cfgprog], [comp_cfgprog], [programa_cfgprog], [valor_cfgprog], [listavalores_cfgprog], [corfundo_cfgprog], [coroperandum_cfgprog], [painelpontos_cfgprog], [corfundopontos_cfgprog], [corfontepontos_cfgprog], [custoresposta_cfgprog], [instrucao_cfgprog], [corfundoInstrucao_cfgprog], [corfonteinstrucao_cfgprog], [textoInstrucao_cfgprog], [chrono_cfgprog], [manteroperandum_cfgprog], [tempolimiterc_cfgprog], [tipopontos_cfgprog], [incrementopontos_cfgprog], [limitedhold_cfgprog], [listaimagens_cfgprog], [respconsumacao_cfgprog]) VALUES (@id, @idcfgSessao, @comp, @programa, @valor, @listavalores, @corfundo, @coroperandum, @painelpontos, @corfundopontos, @corfontepontos, @custoresposta, @instrucao, @corfundoInstrucao, @corfonteinstrucao, @textoInstrucao, @chrono, @manteroperandum, @tempolimiterc, @tipopontos, @incrementopontos, @limitedhold, @listaimagens, @respconsumacao)"
                ' VB string equality treats Nothing as equal to "", so this turns Nothing into "".
                ' ExistCadProgSessao does the same, so the lookup and the insert bind identical
                ' values for these four fields.
                If strValorProg = Nothing Then
                    strValorProg = ""
                End If
                If strListaValorProg = Nothing Then
                    strListaValorProg = ""
                End If
                If strTextoInstrucao = Nothing Then
                    strTextoInstrucao = ""
                End If
                If strlistaImagemRC = Nothing Then
                    strlistaImagemRC = ""
                End If
                ' Twenty-four values in the order of the placeholders; OleDb matches them by
                ' position, so this order must follow the column list.
                myCommand.Parameters.AddWithValue("@id", intIDCfgProg)
                ' The parent session key left by CadastroConfiguracaoSessao or set through
                ' IDCfgSessao.
                myCommand.Parameters.AddWithValue("@idcfgSessao", intIDcfgSessao)
                myCommand.Parameters.AddWithValue("@comp", intComponente)
                myCommand.Parameters.AddWithValue("@programa", intPrograma)
                myCommand.Parameters.AddWithValue("@valor", strValorProg)
                myCommand.Parameters.AddWithValue("@listavalores", strListaValorProg)
                myCommand.Parameters.AddWithValue("@corfundo", strCorFundoSessao)
                myCommand.Parameters.AddWithValue("@coroperandum", strCorOperandum)
                myCommand.Parameters.AddWithValue("@painelpontos", blnPainelPontos)
                myCommand.Parameters.AddWithValue("@corfundopontos", strCorFundoPainelPontos)
                myCommand.Parameters.AddWithValue("@corfontepontos", strCorFontePainelPontos)
                myCommand.Parameters.AddWithValue("@custoresposta", dblCustoResposta)
                myCommand.Parameters.AddWithValue("@instrucao", blnInstrucao)
                myCommand.Parameters.AddWithValue("@corfundoInstrucao", strCorFundoInstrucao)
                myCommand.Parameters.AddWithValue("@corfonteinstrucao", strCorFonteInstrucao)
                myCommand.Parameters.AddWithValue("@textoInstrucao", strTextoInstrucao)
                myCommand.Parameters.AddWithValue("@chrono", blnChronosRC)
                myCommand.Parameters.AddWithValue("@manteroperandum", blnOperandumRC)
                myCommand.Parameters.AddWithValue("@tempolimiterc", intTempoLimiteRC)
                myCommand.Parameters.AddWithValue("@tipopontos", blnTipoPontos)
                myCommand.Parameters.AddWithValue("@incrementopontos", dblIncrementoPontos)
                myCommand.Parameters.AddWithValue("@limitedhold", intLH)
                myCommand.Parameters.AddWithValue("@listaimagens", strlistaImagemRC)
                myCommand.Parameters.AddWithValue("@respconsumacao", blnRespConsumacao)
                myCommand.CommandText = strSql
                myConn.Open()
                myCommand.ExecuteNonQuery()
                myConn.Close()
            Catch ex As Exception
                ' Errors here only show a message box; Erro and MensagemErro are not set.
                MsgBox("Erro - CadastroProgramasSessao " + vbNewLine + CStr(intContaCadastroProgramaSessao) + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns True when a program row with the same session key and all twenty-three compared
    ''' settings already exists, storing that row's id in intIDCfgProg.
    ''' </summary>
    Public Function ExistCadProgSessao() As Boolean
        Dim myConn As New System.Data.OleDb.OleDbConnection
        myConn.ConnectionString = strConn
        Dim myCommand As System.Data.OleDb.OleDbCommand = myConn.CreateCommand
        Try
            Dim myReader As System.Data.OleDb.OleDbDataReader
            myConn.Close()
            ' Every column is compared with =, so a text holding LIKE wildcard characters matches
            ' only itself.
            strSql = "SELECT * FROM table_cfgprog WHERE (idcfgSessao_cfgprog = @idcfgSessao) and (comp_cfgprog = @comp) and (programa_cfgprog = @programa) and (valor_cfgprog = @valor) and (listavalores_cfgprog = @listavalores) and (corfundo_cfgprog = @corfundo) and (coroperandum_cfgprog = @coroperandum) and (painelpontos_cfgprog = @painelpontos) and (corfundopontos_cfgprog = @corfundopontos) and (corfontepontos_cfgprog = @corfontepontos) and (custoresposta_cfgprog = @custoresposta) and (instrucao_cfgprog = @instrucao) and (corfundoInstrucao_cfgprog = @corfundoInstrucao) and (corfonteinstrucao_cfgprog = @corfonteinstrucao) and (textoInstrucao_cfgprog = @textoInstrucao) and (chrono_cfgprog = @chrono) and (manteroperandum_cfgprog = @manteroperandum) and (tempolimiterc_cfgprog = @tempolimiterc) and (tipopontos_cfgprog = @tipopontos) and (incrementopontos_cfgprog = @incrementopontos) and (limitedhold_cfgprog = @limitedhold) and (listaimagens_cfgprog = @listaimagens) and (respconsumacao_cfgprog = @respconsumacao)"
            ' Same normalisation as the insert, so an unset text field is compared as "" rather
            ' than as a null parameter.
            If strValorProg = Nothing Then
                strValorProg = ""
            End If
            If strListaValorProg = Nothing Then
                strListaValorProg = ""
            End If
            If strTextoInstrucao = Nothing Then
                strTextoInstrucao = ""
            End If
            If strlistaImagemRC = Nothing Then
                strlistaImagemRC = ""
            End If
            ' Bound in the same positional order as the WHERE conditions; the values come from the
            ' same fields the insert writes.
            myCommand.Parameters.AddWithValue("@idcfgSessao", intIDcfgSessao)
            myCommand.Parameters.AddWithValue("@comp", intComponente)
            myCommand.Parameters.AddWithValue("@programa", intPrograma)
            myCommand.Parameters.AddWithValue("@valor", strValorProg)
            myCommand.Parameters.AddWithValue("@listavalores", strListaValorProg)
            myCommand.Parameters.AddWithValue("@corfundo", strCorFundoSessao)
            myCommand.Parameters.AddWithValue("@coroperandum", strCorOperandum)
            myCommand.Parameters.AddWithValue("@painelpontos", blnPainelPontos)
            myCommand.Parameters.AddWithValue("@corfundopontos", strCorFundoPainelPontos)
            myCommand.Parameters.AddWithValue("@corfontepontos", strCorFontePainelPontos)
            ' Doubles are compared with plain =, so a row matches only when the stored number
            ' equals the field value exactly.
            myCommand.Parameters.AddWithValue("@custoresposta", dblCustoResposta)
            myCommand.Parameters.AddWithValue("@instrucao", blnInstrucao)
            myCommand.Parameters.AddWithValue("@corfundoInstrucao", strCorFundoInstrucao)
            myCommand.Parameters.AddWithValue("@corfonteinstrucao", strCorFonteInstrucao)
            myCommand.Parameters.AddWithValue("@textoInstrucao", strTextoInstrucao)
            myCommand.Parameters.AddWithValue("@chrono", blnChronosRC)
            myCommand.Parameters.AddWithValue("@manteroperandum", blnOperandumRC)
            myCommand.Parameters.AddWithValue("@tempolimiterc", intTempoLimiteRC)
            myCommand.Parameters.AddWithValue("@tipopontos", blnTipoPontos)
            myCommand.Parameters.AddWithValue("@incrementopontos", dblIncrementoPontos)
            myCommand.Parameters.AddWithValue("@limitedhold", intLH)
            myCommand.Parameters.AddWithValue("@listaimagens", strlistaImagemRC)
            myCommand.Parameters.AddWithValue("@respconsumacao", blnRespConsumacao)
            myCommand.CommandText = strSql
            myConn.Open()
            myReader = myCommand.ExecuteReader
            If myReader.Read Then
                ' A match leaves the existing row's id in intIDCfgProg, the same field a new
                ' insert would have set.
                intIDCfgProg = myReader.GetInt32(0)
                myCommand.Cancel()
                myConn.Close()
                myReader.Close()
                Return True
            Else
                myCommand.Cancel()
                myConn.Close()
                myReader.Close()
                Return False
            End If

        Catch ex As Exception
            ' Any error closes the connection, sets Erro and returns True, so no insert follows
            ' an unchecked lookup.
            myConn.Close()
            blnErro = True
            strErro = ex.ToString
            Return True
        End Try

    End Function
    ''' <summary>
    ''' Inserts one component-sequence row for the current session key unless ExistSequencia reports
    ''' an identical one or fails.
    ''' </summary>
    Public Sub CadastroSequenciaComponentes()
        ' ExistSequencia also returns True on error, so a failed lookup skips the insert.
        If ExistSequencia() = False Then
            Dim myConn As New System.Data.OleDb.OleDbConnection
            myConn.ConnectionString = strConn
            Dim myCommand As System.Data.OleDb.OleDbCommand = myConn.CreateCommand
            Try
                Dim myReader As System.Data.OleDb.OleDbDataReader
                strSql = "SELECT MAX(id_seqcomp) FROM table_seqcomp"
                myCommand.CommandText = strSql
                myConn.Open()
                myReader = myCommand.ExecuteReader()
                If myReader.Read() And myReader.IsDBNull(0) = False Then
                    intIDseqcomp = myReader.GetInt32(0) + 1
                Else : intIDseqcomp = 1
                End If
                myCommand.Cancel()
                myConn.Close()
                myReader.Close()
                strSql = "INSERT INTO table_seqcomp([id_seqcomp], [idcfgsessao_seqcomp], [tempotroca_seqcomp], [reforcotroca_seqcomp], [carryover_seqcomp], [timeout_seqcomp], [sequencia_seqcomp]) VALUES (@id, @idcfgSessao, @tempotroca, @reforcotroca, @carryover, @timeout, @sequencia)"
                ' Seven values in placeholder order; the third parameter is named @programa but,
                ' bound by position, it fills reforcotroca_seqcomp with intReforcoTroca.
                myCommand.Parameters.AddWithValue("@id", intIDseqcomp)
                myCommand.Parameters.AddWithValue("@idcfgSessao", intIDcfgSessao)
                myCommand.Parameters.AddWithValue("@tempotroca", intTempoTroca)
                myCommand.Parameters.AddWithValue("@programa", intReforcoTroca)
                myCommand.Parameters.AddWithValue("@carryover", blnCarryOver)
                myCommand.Parameters.AddWithValue("@timeout", intTimeOut)
                myCommand.Parameters.AddWithValue("@sequencia", strSequencia)
                myCommand.CommandText = strSql
                myConn.Open()
                myCommand.ExecuteNonQuery()
                myConn.Close()
            Catch ex As Exception
                ' Only a message box here; Erro and MensagemErro are not set by a failed insert.
                MsgBox("Erro " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Returns True and sets intIDseqcomp when a sequence row for this session has the same timing,
    ''' carry-over and time-out values and a sequence text matching strSequencia.
    ''' </summary>
    Public Function ExistSequencia() As Boolean
        Dim myConn As New System.Data.OleDb.OleDbConnection
        myConn.ConnectionString = strConn
        Dim myCommand As System.Data.OleDb.OleDbCommand = myConn.CreateCommand
        Try
            Dim myReader As System.Data.OleDb.OleDbDataReader
            ' The sequence is tested with LIKE, so wildcard characters in strSequencia act as a
            ' pattern; text without wildcards behaves as equality.
            strSql = "SELECT * FROM table_seqcomp WHERE (idcfgsessao_seqcomp = @idcfgSessao) and (tempotroca_seqcomp = @tempotroca) and (reforcotroca_seqcomp = @reforcotroca) and (carryover_seqcomp = @carryover) and (timeout_seqcomp = @timeout) and (sequencia_seqcomp like @sequencia)"
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@idcfgSessao", intIDcfgSessao)
            myCommand.Parameters.AddWithValue("@tempotroca", intTempoTroca)
            ' Named @programa but bound by position to the reforcotroca condition.
            myCommand.Parameters.AddWithValue("@programa", intReforcoTroca)
            myCommand.Parameters.AddWithValue("@carryover", blnCarryOver)
            myCommand.Parameters.AddWithValue("@timeout", intTimeOut)
            myCommand.Parameters.AddWithValue("@sequencia", strSequencia)
            myCommand.CommandText = strSql
            myCommand.CommandText = strSql
            myConn.Open()
            myReader = myCommand.ExecuteReader
            If myReader.Read Then
                ' The matched row's id replaces whatever intIDseqcomp held, mirroring what an
                ' insert would leave.
                intIDseqcomp = myReader.GetInt32(0)
                myCommand.Cancel()
                myConn.Close()
                myReader.Close()
                myCommand = Nothing
                myConn = Nothing
                myReader = Nothing
                Return True
            Else
                myCommand.Cancel()
                myConn.Close()
                myReader.Close()
                myCommand = Nothing
                myConn = Nothing
                myReader = Nothing
                Return False
            End If
        Catch ex As Exception
            ' Any error sets Erro and returns True, so CadastroSequenciaComponentes does not
            ' insert after an unchecked lookup.
            blnErro = True
            strErro = ex.ToString
            Return True
        End Try

    End Function

    ''' <summary>
    ''' Inserts an instruction row from the initial-instruction fields and leaves its new id in
    ''' intInstrucaoInicial, which the session lookup and insert then read. It runs no existence
    ''' check, so repeated calls add duplicate rows.
    ''' </summary>
    Public Sub CadastroInstrucao()
        Dim myConn As New System.Data.OleDb.OleDbConnection
        myConn.ConnectionString = strConn
        Dim myCommand As System.Data.OleDb.OleDbCommand = myConn.CreateCommand
        Try
            strSql = "SELECT MAX(id_inst) FROM table_instrucao"
            myCommand.CommandText = strSql
            myConn.Open()
            Dim myReader As System.Data.OleDb.OleDbDataReader = myCommand.ExecuteReader
            ' MAX+1 again: stored ids up to 4 give 5, an empty table gives 1.
            If myReader.Read() And Not myReader.IsDBNull(0) Then
                ' Assigned before the insert, so if the insert then fails the field still holds an
                ' id with no row behind it.
                intInstrucaoInicial = myReader.GetInt32(0) + 1
            Else
                intInstrucaoInicial = 1
            End If
            myCommand.Cancel()
            myConn.Close()
            myReader.Close()
            strSql = "INSERT INTO table_instrucao([id_inst], [corfundo_inst], [cortexto_inst], [texto_inst]) VALUES (@id, @corfundo, @cortexto, @texto)"
            ' Four values in placeholder order: id, background colour, text colour, text.
            myCommand.Parameters.AddWithValue("@id", intInstrucaoInicial)
            myCommand.Parameters.AddWithValue("@corfundo", strCorFundoInstInicial)
            myCommand.Parameters.AddWithValue("@cortexto", strCorFonteInstInicial)
            myCommand.Parameters.AddWithValue("@texto", strTextoInstInicial)
            myCommand.CommandText = strSql
            myConn.Open()
            myCommand.ExecuteNonQuery()
            myConn.Close()
            myCommand = Nothing
            myReader = Nothing
            myConn = Nothing

        Catch ex As Exception
            ' Errors are shown only in a message box; Erro is not set.
            MsgBox("Erro " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the id of the first instruction row whose two colours and text equal the arguments,
    ''' or -1 when none matches or an error occurs. Class fields are left untouched.
    ''' </summary>
    Public Function BuscaInstrucao(ByVal corfundo As String, ByVal cortexto As String, ByVal texto As String) As Integer
        Try
            Dim myConn As New System.Data.OleDb.OleDbConnection
            myConn.ConnectionString = strConn
            Dim myCommand As System.Data.OleDb.OleDbCommand = myConn.CreateCommand
            ' Exact = on all three columns; the caller supplies the values rather than the
            ' instruction fields.
            strSql = "SELECT * FROM table_instrucao WHERE (corfundo_inst = @corfundo) and (cortexto_inst = @cortexto) and (texto_inst = @texto)"
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@corfundo", corfundo)
            myCommand.Parameters.AddWithValue("@cortexto", cortexto)
            myCommand.Parameters.AddWithValue("@texto", texto)
            myCommand.CommandText = strSql
            myConn.Open()
            Dim myReader As System.Data.OleDb.OleDbDataReader = myCommand.ExecuteReader
            If myReader.Read() Then
                Dim intid As Integer = myReader.GetInt32(0)
                myCommand.Cancel()
                myConn.Close()
                myReader.Close()
                myCommand = Nothing
                myConn = Nothing
                myReader = Nothing
                Return intid
            Else
                myCommand.Cancel()
                myConn.Close()
                myReader.Close()
                myCommand = Nothing
                myConn = Nothing
                myReader = Nothing
                ' -1 is also intInstrucaoInicial's starting value, so storing this result leaves
                ' "no instruction" unchanged.
                Return -1
            End If
        Catch ex As Exception
            MsgBox("Erro " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Returns the id of the first program row matching the session key, component, program and
    ''' value, or -1 on no match or error; it reads and writes no class fields apart from strSql.
    ''' </summary>
    Public Function BuscaCfgProg(ByVal idcfgsessao As Integer, ByVal componente As Integer, ByVal programa As Integer, ByVal valor As String) As Integer
        Try
            Dim myConn As New System.Data.OleDb.OleDbConnection
            myConn.ConnectionString = strConn
            Dim myCommand As System.Data.OleDb.OleDbCommand = myConn.CreateCommand
            myConn.Close()
            ' All four conditions use LIKE; the numbers are matched as text, and wildcard
            ' characters inside valor act as a pattern.
            strSql = "SELECT * FROM table_cfgprog WHERE (idcfgSessao_cfgprog like @idcfgsessao) and (comp_cfgprog like @componente) and (programa_cfgprog like @programa) and (valor_cfgprog like @valor)"
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@idcfgsessao", idcfgsessao)
            myCommand.Parameters.AddWithValue("@componente", componente)
            myCommand.Parameters.AddWithValue("@programa", programa)
            myCommand.Parameters.AddWithValue("@valor", valor)
            myCommand.CommandText = strSql
            myConn.Open()
            Dim myReader As System.Data.OleDb.OleDbDataReader = myCommand.ExecuteReader
            If myReader.Read() Then
                Dim intid As Integer = myReader.GetInt32(0)
                myCommand.Cancel()
                myConn.Close()
                myReader.Close()
                myCommand = Nothing
                myConn = Nothing
                myReader = Nothing
                Return intid
            Else
                myCommand.Cancel()
                myConn.Close()
                myReader.Close()
                myCommand = Nothing
                myConn = Nothing
                myReader = Nothing
                Return -1
            End If
        Catch ex As Exception
            MsgBox("Erro Busca Cfg Prog" + vbNewLine + "idcfgsessao  - " + idcfgsessao.ToString + "componente - " + componente.ToString + "programa - " + programa.ToString + "valor" + valor.ToString + ex.ToString, MsgBoxStyle.Critical, "Erro")
            ' The error path shows the arguments in a message box and returns the same -1 as no
            ' match.
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Inserts one result row for the given session key, date and result text, with a MAX+1 id; it
    ''' does not check for an existing row.
    ''' </summary>
    Public Sub CadastraDadosSessao(ByVal cfgsessao As Integer, ByVal data As Date, ByVal resultado As String)
        Dim myConn As New System.Data.OleDb.OleDbConnection
        myConn.ConnectionString = strConn
        Dim myCommand As System.Data.OleDb.OleDbCommand = myConn.CreateCommand
        Try
            Dim intidCod As Integer
            ' Stored ids up to 99 give 100; an empty table gives 1.
            strSql = "SELECT MAX(id_dados) FROM table_dados"
            myCommand.CommandText = strSql
            myConn.Open()
            Dim myReader As System.Data.OleDb.OleDbDataReader = myCommand.ExecuteReader
            If myReader.Read() And Not myReader.IsDBNull(0) Then
                intidCod = myReader.GetInt32(0) + 1
            Else
                intidCod = 1
            End If
            myCommand.Cancel()
            myConn.Close()
            myReader.Close()
            ' Four values bound in placeholder order; the date is passed as a Date, unlike the
            ' session insert, which sends text.
            strSql = "INSERT INTO table_dados([id_dados], [idcfgsessao_dados], [data_dados], [resultado_dados]) VALUES (@id, @idcfgSessao, @data, @resultado)"
            myCommand.Parameters.AddWithValue("@id", intidCod)
            myCommand.Parameters.AddWithValue("@idcfgSessao", cfgsessao)
            myCommand.Parameters.AddWithValue("@data", data)
            myCommand.Parameters.AddWithValue("@resultado", resultado)
            myCommand.CommandText = strSql
            myConn.Open()
            myCommand.ExecuteNonQuery()
            myConn.Close()
        Catch ex As Exception
            ' Failures only show a message box and leave Erro unchanged.
            MsgBox("Erro " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when a result row has the given session key and date and a result text matching
    ''' resultado.
    ''' </summary>
    Public Function ExistDadosSessao(ByVal cfgsessao As Integer, ByVal data As Date, ByVal resultado As String) As Boolean
        Dim myConn As New System.Data.OleDb.OleDbConnection
        myConn.ConnectionString = strConn
        Dim myCommand As System.Data.OleDb.OleDbCommand = myConn.CreateCommand
        Try
            Dim intidPart As Integer
            strSql = "SELECT MAX(id_dados) FROM table_dados"
            ' The result text uses LIKE, so wildcard characters in resultado act as a pattern; the
            ' session key and date must match exactly.
            strSql = "SELECT * FROM table_dados WHERE (idcfgsessao_dados = @idcfgSessao) and (data_dados = @data) and (resultado_dados like @resultado)"
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@idcfgSessao", cfgsessao)
            myCommand.Parameters.AddWithValue("@data", data)
            myCommand.Parameters.AddWithValue("@resultado", resultado)
            myCommand.CommandText = strSql
            myConn.Open()
            Dim myReader As System.Data.OleDb.OleDbDataReader = myCommand.ExecuteReader
            If myReader.Read() Then
                intidPart = myReader.GetInt32(0)
                myCommand.Cancel()
                myConn.Close()
                myReader.Close()
                Return True
            Else
                myCommand.Cancel()
                myConn.Close()
                myReader.Close()
                Return False
            End If
        Catch ex As Exception
            ' Unlike ExistCadProgSessao and ExistSequencia, an error here returns False without
            ' setting Erro or showing a message, so a caller cannot tell a failure from no match.
            Return False
        End Try

    End Function

End Class

End Namespace
