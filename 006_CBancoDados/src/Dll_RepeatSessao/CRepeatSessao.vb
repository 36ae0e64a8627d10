' Loads a stored experimental session by its id and writes a copy of it as a new session.
' BuscaRepeteSessao reads the session row from table_cfgsessao, the initial instruction when one
' is linked, the table_cfgprog rows into objProg1 to objProg4 according to the program type, the
' component sequence for complex types, and finally the experimenter name, participant name and
' run date. CadastraSessao then takes the loaded fields, reads the source session's program rows
' again and hands everything to a CCfgSessao object that writes the new records, so it must be
' called after BuscaRepeteSessao on the same instance. Loading errors are shown in message boxes
' and swallowed; CadastraSessao lets its errors reach the caller.
Imports System.Data.OleDb
Imports System.Windows.Forms
Namespace Dll_RepeatSessao
Public Class CRepeatSessao
    ''' <summary>
    ''' strSql holds the last query text built by any method; strConn is set in the constructor and
    ''' shared by every connection this class opens.
    ''' </summary>
    Dim strSql, strConn As String
    ''' <summary>
    ''' Loop counter shared by ConvVetorStr and ConvStrVetorProgComp, so each call overwrites it.
    ''' </summary>
    Dim inti As Integer
    Private intIDcfgSessao As Integer
    Private intIDExp As Integer
    Private strExperimentador As String
    Private intIDPart As Integer
    Private strParticipante As String
    Private strTitulo As String
    Private intDurTempo As Integer
    Private intDurReforco As Integer
    Private intTipoPrograma As Integer
    Private intIDCfgProg As Integer
    'Info instrucao inicial
    Dim strCorFundoInstInicial As String
    Dim strCorFonteInstInicial As String
    Dim strTextoInstInicial As String
    Dim intInstrucaoInicial As Integer
    ''' <summary>
    ''' Four program slots that BuscaRepeteSessao fills according to the session's program type;
    ''' slots a type does not use keep the CInfoPrograma defaults.
    ''' </summary>
    Public objProg1 As New Dll_InfoPrograma.CInfoPrograma
    Public objProg2 As New Dll_InfoPrograma.CInfoPrograma
    Public objProg3 As New Dll_InfoPrograma.CInfoPrograma
    Public objProg4 As New Dll_InfoPrograma.CInfoPrograma
    'Info sequencia de componentes
    Dim intTempoTroca As Integer
    Dim intReforcoTroca As Integer
    Dim blnCarryover As Boolean
    ''' <summary>
    ''' Time-out read from table_seqcomp; ConvStrVetorProgComp inserts its "0" entries only when
    ''' this is above zero.
    ''' </summary>
    Dim intTO As Integer
    Dim strSequencia As String
    ''' <summary>
    ''' Reset to 0 each time the component sequence is loaded.
    ''' </summary>
    Dim intSequenciaComp As Integer
    Dim strPontosResumo As String
    ''' <summary>
    ''' dtDataCadastro comes from the session row and dtRealizacaoSessao from table_dados; both stay
    ''' at the default Date value when the matching row is missing.
    ''' </summary>
    Dim dtDataCadastro As DateTime
    Dim dtRealizacaoSessao As Date
    ''' <summary>
    ''' Same database file and provider as CInfoPrograma: DBProgrefv4.mdb in the BDados folder under
    ''' the startup path, through ACE OLEDB 12.0.
    ''' </summary>
    Sub New()
        strConn = "Data Source=" & Application.StartupPath & "\BDados\DBProgrefv4.mdb; Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
    End Sub
    'Converte vetores em string + "|" (p/ cadastrar seq de componentes)
    Private Function ConvVetorStr(ByVal Vetor As ArrayList) As String
        Dim z As String = Nothing
        For inti = 0 To Vetor.Count - 1
            z = z + Vetor.Item(inti).ToString + "|"
        Next
        Return z
    End Function
    'Converte string em vetor p/ carregar sequencia de componentes
    Private Function ConvStrVetorProgComp(ByVal str As String) As ArrayList
        Dim vTemp As New ArrayList
        Dim otemp() As String = str.Split("|")
        vTemp.Add(otemp(0))
        For inti = 1 To otemp.Count - 1
            ' And evaluates all three tests, and the comparison is with the previous raw piece, so
            ' an empty piece in the middle counts as a change: "1||1" with intTO above zero gives
            ' {"1","0","1"}.
            If otemp(inti) <> otemp(inti - 1) And otemp(inti) <> "" And intTO > 0 Then
                vTemp.Add("0")
            End If
            If otemp(inti) <> "" Then
                vTemp.Add(otemp(inti))
            End If
        Next
        Return vTemp
    End Function
    ''' <summary>
    ''' Read-only values filled only by BuscaRepeteSessao from the session, user, participant and
    ''' data tables.
    ''' </summary>
    Public ReadOnly Property DataRealizacaoSessao As Date
        Get
            Return dtRealizacaoSessao
        End Get
    End Property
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
    Public ReadOnly Property NomeExperimentador As String
        Get
            Return strExperimentador
        End Get
    End Property
    Public ReadOnly Property NomeParticipante As String
        Get
            Return strParticipante
        End Get
    End Property
    ''' <summary>
    ''' The ids stored here are the ones BuscaRepeteSessao later uses to look up the two names, and
    ''' CadastraSessao copies them into the new session.
    ''' </summary>
    Public Property Experimentador() As Integer
        Get
            Return intIDExp
        End Get
        Set(ByVal Value As Integer)
            intIDExp = Value
        End Set
    End Property
    Public Property Participante() As Integer
        Get
            Return intIDPart
        End Get
        Set(ByVal Value As Integer)
            intIDPart = Value
        End Set
    End Property
    Public Property Titulo() As String
        Get
            Return strTitulo
        End Get
        Set(ByVal Value As String)
            strTitulo = Value
        End Set
    End Property
    Public Property DuracaoTempo() As Integer
        Get
            Return intDurTempo
        End Get
        Set(ByVal Value As Integer)
            intDurTempo = Value
        End Set
    End Property
    Public Property DuracaoReforco() As Integer
        Get
            Return intDurReforco
        End Get
        Set(ByVal Value As Integer)
            intDurReforco = Value
        End Set
    End Property
    Public Property TipoPrograma() As Integer
        Get
            Return intTipoPrograma
        End Get
        Set(ByVal Value As Integer)
            ' Only types above zero are stored; zero or a negative value shows a message box and
            ' the previous type, 0 on a new instance, stays in place.
            If IsNumeric(Value) And Value > 0 Then
                intTipoPrograma = Value
            Else
                MsgBox("O valor deve ser um número Inteiro", MsgBoxStyle.Critical, "Erro")
            End If
        End Set
    End Property
    Public Property CorFundoInstrucaoInicial() As String
        Get
            Return strCorFundoInstInicial
        End Get
        Set(ByVal Value As String)
            strCorFundoInstInicial = Value
        End Set
    End Property
    Public Property CorFonteInstrucaoInicial() As String
        Get
            Return strCorFonteInstInicial
        End Get
        Set(ByVal Value As String)
            strCorFonteInstInicial = Value
        End Set
    End Property
    Public Property TextoInstrucaoInicial() As String
        Get
            Return strTextoInstInicial
        End Get
        Set(ByVal Value As String)
            strTextoInstInicial = Value
        End Set
    End Property
    ''' <summary>
    ''' Holds the instruction id from the session row, replaced by -1 when that id is not above
    ''' zero.
    ''' </summary>
    Public Property InstrucaoInicial() As Integer
        Get
            Return intInstrucaoInicial
        End Get
        Set(ByVal Value As Integer)
            intInstrucaoInicial = Value
        End Set
    End Property
    ''' <summary>
    ''' Tempo_Troca through SequenciaComponentes hold the session-wide component sequence read from
    ''' table_seqcomp by CarregaValoresProgComplexo and written back by CadastraSessao.
    ''' </summary>
    Public Property Tempo_Troca() As Integer
        Get
            Return intTempoTroca
        End Get
        Set(ByVal Value As Integer)
            intTempoTroca = Value
        End Set
    End Property
    Public Property Reforco_Troca() As Integer
        Get
            Return intReforcoTroca
        End Get
        Set(ByVal Value As Integer)
            intReforcoTroca = Value
        End Set
    End Property
    Public Property CarryOver() As Boolean
        Get
            Return blnCarryover
        End Get
        Set(ByVal Value As Boolean)
            blnCarryover = Value
        End Set
    End Property
    Public Property TimeOut() As Integer
        Get
            Return intTO
        End Get
        Set(ByVal Value As Integer)
            intTO = Value
        End Set
    End Property
    Public Property SequenciaComponentes() As String
        Get
            Return strSequencia
        End Get
        Set(ByVal Value As String)
            strSequencia = Value
        End Set
    End Property
    ''' <summary>
    ''' Fills this instance from session idSessao in a fixed order: session row, initial
    ''' instruction, program rows, component sequence, then names and run date. Every query reuses
    ''' the single connection ocon, closing and reopening it between readers; any exception stops
    ''' the rest of the load and shows its message.
    ''' </summary>
    Public Sub BuscaRepeteSessao(ByVal idSessao As Integer)
        Dim ocon As New OleDbConnection
        Try
            ocon.ConnectionString = strConn
            Dim ocmd, ocmd2, ocmd3 As OleDbCommand
            ocmd = ocon.CreateCommand
            ocmd2 = ocon.CreateCommand
            ocmd3 = ocon.CreateCommand
            strSql = "SELECT * FROM table_cfgsessao WHERE id_cfgSessao=@idcfgsessao"
            ocmd.CommandText = strSql
            ocmd.Parameters.Clear()
            ocmd.Parameters.AddWithValue("@idcfgsessao", idSessao)
            ocon.Open()
            Dim objReader As OleDbDataReader = ocmd.ExecuteReader()
            If objReader.Read() Then
                ' Columns of table_cfgsessao by position: 1 experimenter id, 2 participant id, 3
                ' title, 4 and 5 the two durations, 6 program type, 7 instruction id, 8
                ' registration date. GetInt32 and GetString fail on null, which ends the load in
                ' the Catch.
                Experimentador = objReader.GetInt32(1)
                Participante = objReader.GetInt32(2)
                Titulo = objReader.GetString(3)
                DuracaoTempo = objReader.GetInt32(4)
                DuracaoReforco = objReader.GetInt32(5)
                ' Goes through the TipoPrograma setter, so a stored type of 0 or less triggers its
                ' message box and leaves the type at its previous value.
                TipoPrograma = objReader.GetInt32(6)
                InstrucaoInicial = objReader.GetInt32(7)
                dtDataCadastro = objReader.GetDateTime(8)
                If InstrucaoInicial > 0 Then
                    ' The first reader still holds the connection, so the connection is closed
                    ' before the instruction query reopens it.
                    ocmd.Cancel()
                    ocon.Close()
                    objReader.Close()
                    strSql = "SELECT * FROM table_instrucao WHERE id_inst=@idinstrucao"
                    ocmd2.CommandText = strSql
                    ocmd2.Parameters.Clear()
                    ocmd2.Parameters.AddWithValue("@idinstrucao", InstrucaoInicial)
                    ocon.Open()
                    Dim objReader2 As OleDbDataReader = ocmd2.ExecuteReader()
                    ' Instruction columns 1 to 3 give background color, font color and text; if no
                    ' row matches, the three fields keep their earlier values.
                    If objReader2.Read Then
                        CorFundoInstrucaoInicial = objReader2.GetString(1)
                        CorFonteInstrucaoInicial = objReader2.GetString(2)
                        TextoInstrucaoInicial = objReader2.GetString(3)
                    End If
                    objReader2.Close()
                    ocmd2.Cancel()
                Else
                    ' Turns any non-positive id into -1, the value that CadastraSessao's test for
                    ' ids above zero skips.
                    InstrucaoInicial = -1
                End If
                ' Runs for both branches, freeing the connection for the program query; when the
                ' session row is missing, execution goes straight to that query with the type
                ' still unset.
                ocon.Close()
            End If
            ' Program rows are read in the order the provider returns them, with no ORDER BY, and
            ' each Read fills the next slot in the Select Case below.
            strSql = "SELECT * FROM table_cfgprog where idcfgSessao_cfgprog=@idsessao"
            ocmd3.Parameters.AddWithValue("@idsessao", idSessao)
            ocmd3.CommandText = strSql
            ocon.Open()
            Dim objreader3 As OleDbDataReader = ocmd3.ExecuteReader
            If objreader3.Read Then
                ' Slots per type: 1 and 7 fill objProg1; 2 fills 1 and 2; 3 fills 1 and 3; 4 fills
                ' 1 to 3; 5 fills 1, 3 and 4; 6 fills all four. Types 3 to 6 also load the
                ' component sequence, 8 only shows a message, and any other type loads nothing.
                ' The extra Read results are not checked, so a session with fewer rows than its
                ' type uses fails on the next column read and ends in the Catch.
                Select Case TipoPrograma
                    Case 1
                        'Configuração para programa comum
                        CarregaValoresObjProg(objProg1, objreader3)
                    Case 2
                        CarregaValoresObjProg(objProg1, objreader3)
                        objreader3.Read()
                        CarregaValoresObjProg(objProg2, objreader3)
                    Case 3
                        CarregaValoresObjProg(objProg1, objreader3)
                        objreader3.Read()
                        CarregaValoresObjProg(objProg3, objreader3)
                        ' Runs while objreader3 still has ocon open; CarregaValoresProgComplexo
                        ' opens its own connection ocon1, so it does not depend on ocon being
                        ' free.
                        CarregaValoresProgComplexo(idSessao)
                    Case 4
                        CarregaValoresObjProg(objProg1, objreader3)
                        objreader3.Read()
                        CarregaValoresObjProg(objProg2, objreader3)
                        objreader3.Read()
                        CarregaValoresObjProg(objProg3, objreader3)
                        CarregaValoresProgComplexo(idSessao)
                    Case 5
                        CarregaValoresObjProg(objProg1, objreader3)
                        objreader3.Read()
                        CarregaValoresObjProg(objProg3, objreader3)
                        objreader3.Read()
                        CarregaValoresObjProg(objProg4, objreader3)
                        CarregaValoresProgComplexo(idSessao)
                    Case 6
                        CarregaValoresObjProg(objProg1, objreader3)
                        objreader3.Read()
                        CarregaValoresObjProg(objProg2, objreader3)
                        objreader3.Read()
                        CarregaValoresObjProg(objProg3, objreader3)
                        objreader3.Read()
                        CarregaValoresObjProg(objProg4, objreader3)
                        CarregaValoresProgComplexo(idSessao)
                    Case 7
                        CarregaValoresObjProg(objProg1, objreader3)
                    Case 8
                        MsgBox("8. Treino Programa Complexo. Ainda nao implementado", MsgBoxStyle.Critical, "Não Implementado")
                End Select
            End If
            ocon.Close()
            ' The experimenter's name (table_user column 1), the participant's nick (table_participante
            ' column 2) and the date the session was run (table_dados column 2).
            Dim ocmd4 As OleDbCommand = ocon.CreateCommand
            strSql = "SELECT * FROM table_user where ID_user=@idexp"
            ocmd4.Parameters.AddWithValue("@idexp", intIDExp)
            ocmd4.CommandText = strSql
            ocon.Open()
            Dim objreader4 As OleDbDataReader = ocmd4.ExecuteReader
            ' Each of these three lookups assigns only when a row is found, so a missing user,
            ' participant or data row leaves the previous value, Nothing or the default Date on a
            ' new instance.
            If objreader4.Read() Then
                strExperimentador = objreader4.GetString(1)
            End If
            ocon.Close()
            Dim ocmd5 As OleDbCommand = ocon.CreateCommand
            strSql = "SELECT * FROM table_participante where id_part=@idpart"
            ocmd5.Parameters.AddWithValue("@idpart", intIDPart)
            ocmd5.CommandText = strSql
            ocon.Open()
            Dim objreader5 As OleDbDataReader = ocmd5.ExecuteReader
            If objreader5.Read() Then
                strParticipante = objreader5.GetString(2)
            End If
            ocon.Close()
            Dim ocmd6 As OleDbCommand = ocon.CreateCommand
            strSql = "SELECT * FROM table_dados where idcfgsessao_dados=@idsessao"
            ocmd6.Parameters.AddWithValue("@idsessao", idSessao)
            ocmd6.CommandText = strSql
            ocon.Open()
            Dim objreader6 As OleDbDataReader = ocmd6.ExecuteReader
            If objreader6.Read() Then
                ' Column 2 of the first table_dados row for the session is taken as the run date;
                ' any further rows for the same session are ignored.
                dtRealizacaoSessao = objreader6.GetDateTime(2)
            End If
            ocon.Close()
        Catch ex As Exception
            ' Only ex.Message is shown, while the sequence loader below shows the whole exception;
            ' fields loaded before the failure keep their new values.
            MsgBox("Não foi possível acessar a Sessão selecionada." & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Erro")
        Finally
            ocon.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Copies columns 2 to 23 of the current table_cfgprog row into obj, after stamping it with the
    ''' session's program type. Text columns 5, 6, 7, 9, 10, 13, 14, 15 and 22 become empty strings
    ''' when null; every other column is read directly, so a null there raises an error that reaches
    ''' BuscaRepeteSessao's Catch. The caller must already have moved objRead onto a row with Read.
    ''' </summary>
    Private Sub CarregaValoresObjProg(ByVal obj As Dll_InfoPrograma.CInfoPrograma, ByVal objRead As OleDbDataReader)
        obj.TipoPrograma = intTipoPrograma
        obj.Componente = objRead.GetInt32(2)
        ' Setting Programa makes the CInfoPrograma query table_programas on its own connection for
        ' the program's name and abbreviation.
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
        ' Cost and increment are read as Double, the flags as Boolean and the times as Int32; a
        ' column stored with another type fails the typed getter.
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
            ' Column 22 fills DirImagemRC, while ImagemRC on the same object stays at its default
            ' False.
            obj.DirImagemRC = objRead.GetString(22)
        End If
        obj.RespConsumacao = objRead.GetBoolean(23)
    End Sub
    ''' <summary>
    ''' Reads the first table_seqcomp row for the session on a separate connection: column 2 into
    ''' intTempoTroca, 3 into intReforcoTroca, 4 into blnCarryover, 5 into intTO and 6 into
    ''' strSequencia. With no row, these fields keep their earlier values; errors show the full
    ''' exception text without stopping the caller.
    ''' </summary>
    Private Sub CarregaValoresProgComplexo(ByVal intIDcfgsessao As Integer)
        Dim ocon1 As New OleDbConnection
        Try
            ocon1.ConnectionString = strConn
            Dim ocmd As OleDbCommand
            ocmd = ocon1.CreateCommand
            ocmd.Cancel()
            ocon1.Close()
            ocmd.Parameters.Clear()
            strSql = "SELECT * FROM table_seqcomp WHERE idcfgsessao_seqcomp=@idsessao"
            ocmd.Parameters.AddWithValue("@idsessao", intIDcfgsessao)
            ocmd.CommandText = strSql
            ocon1.Open()
            Dim objReader As OleDbDataReader = ocmd.ExecuteReader()
            If objReader.Read() Then
                intTempoTroca = objReader.GetInt32(2)
                intReforcoTroca = objReader.GetInt32(3)
                blnCarryover = objReader.GetBoolean(4)
                intTO = objReader.GetInt32(5)
                strSequencia = objReader.GetString(6)
                ' The sequence position restarts at 0 whenever a sequence is loaded.
                intSequenciaComp = 0
            End If
            ocmd.Cancel()
            ocon1.Close()
        Catch ex As Exception
            MsgBox("Erro ao CARREGAR VALORES DO PROGRAMA COMPLEXO." & vbNewLine & ex.ToString, MsgBoxStyle.Critical, "Erro")
        Finally
            ocon1.Close()
        End Try
    End Sub
    ''' <summary>
    ''' id is the source session whose program rows are copied. The settings written come from this
    ''' instance, so BuscaRepeteSessao is expected to have run first. Writes happen in this order:
    ''' initial instruction, session settings, one program per row, then the component sequence.
    ''' </summary>
    Public Sub CadastraSessao(ByVal id As Integer)
        Dim objconfigSessao As New Dll_CadCfgSessao.CCfgSessao
        Dim ID_Sessao As Integer
        ID_Sessao = id
        objconfigSessao.Experimentador = Me.intIDExp 'Id do experimentador
        objconfigSessao.Participante = Me.intIDPart 'Id do participante
        objconfigSessao.Titulo = Me.strTitulo 'Titulo da sessao experimental
        objconfigSessao.DuracaoTempo = Me.intDurTempo 'Duracao geral em minutos
        objconfigSessao.DuracaoReforco = Me.intDurReforco 'Duracao do reforco em ms
        objconfigSessao.TipoPrograma = Me.intTipoPrograma 'Define o tipo de programa (se unico, composto, comp. multiplo, etc.)
        objconfigSessao.InstrucaoInicial = Me.InstrucaoInicial 'Id da instrucao
        ' A fixed date of 1 January 1900 is written as the registration date; "1/1/1900" parses to
        ' the same date whether the current culture puts the month or the day first.
        objconfigSessao.DataCadastro = Convert.ToDateTime("1/1/1900 00:00:00") 'Data de cadastro da sessao experimental 
        objconfigSessao.Coleta = 0 'Indica se cada ponto deve ser coletado (1) ou nao (0)
        ' The instruction is written first, so the session settings store the new instruction's id,
        ' and only for ids above zero. The -1 set on load is therefore skipped.
        If Me.InstrucaoInicial > 0 Then
            objconfigSessao.CorFundoInstrucaoInicial = strCorFundoInstInicial 'Cor de fundo padrao de todas as sessoes
            objconfigSessao.CorFonteInstrucaoInicial = strCorFonteInstInicial 'Cor da fonte da instrucao inicial
            objconfigSessao.TextoInstrucaoInicial = strTextoInstInicial 'Texto da instrucao inicial
            objconfigSessao.CadastroInstrucao()
        End If
        objconfigSessao.CadastroConfiguracaoSessao()
        ' A new connection reads the program rows of the source session id, so the copied rows
        ' come straight from table_cfgprog rather than from objProg1 to objProg4.
        Dim ocon As New OleDbConnection
        ocon.ConnectionString = strConn
        Dim ocmd As OleDbCommand
        ocmd = ocon.CreateCommand
        ocmd.Parameters.Clear()
        strSql = "SELECT * FROM table_cfgprog WHERE idcfgSessao_cfgprog=@id"
        ocmd.Parameters.AddWithValue("@id", id)
        ocmd.CommandText = strSql
        ocon.Open()
        Dim objReader As OleDbDataReader = ocmd.ExecuteReader
        ' Each row is copied onto the same CCfgSessao object and saved with
        ' CadastroProgramasSessao before the next row overwrites it. Unlike CarregaValoresObjProg,
        ' text columns are read with GetString without a null check, so a null column stops the
        ' copy with an exception that is not caught here.
        While (objReader.Read())
            objconfigSessao.Componente = objReader.GetInt32(2) 'Componente no qual o programa foi definido
            objconfigSessao.Programa = objReader.GetInt32(3) 'Id do programa utilizado
            objconfigSessao.ValoresPrograma = objReader.GetString(4) 'Valor do programa: Intervalo/FI/RV/RI/DRL/DRH
            objconfigSessao.ListaValoresPrograma = objReader.GetString(5) 'Lista com valores variáveis para IV, RV e RI
            objconfigSessao.CorFundoSessao = objReader.GetString(6) 'Cor do fundo dos cartoes
            objconfigSessao.CorOperandum = objReader.GetString(7) 'Cor do operandum
            objconfigSessao.PainelPontos = objReader.GetBoolean(8) 'Exibe o painel de pontos?
            objconfigSessao.CorPainelPontos = objReader.GetString(9) 'Cor do painel de pontos
            objconfigSessao.CorFontePainelPontos = objReader.GetString(10) 'Cor da fonte do painel de pontos
            objconfigSessao.CustoResposta = objReader.GetDouble(11) 'Custo das respostas
            objconfigSessao.Instrucao = objReader.GetBoolean(12) 'Utilizar instrucao?
            objconfigSessao.CorPainelInstrucao = objReader.GetString(13) 'Cor do painel de instrucao
            objconfigSessao.CorFontePainelInstrucao = objReader.GetString(14) 'Cor da fonte da instrucao
            objconfigSessao.TextoInstrucao = objReader.GetString(15) 'Texto da instrucao
            objconfigSessao.ContinuaCronometro = objReader.GetBoolean(16) 'Cronometro contintua fluxo independende do reforco (True ou False)
            objconfigSessao.ManterOperandumRC = objReader.GetBoolean(17) 'Indica se o operandumRC deve aparecer ou nao
            objconfigSessao.TempoLimiteRC = objReader.GetInt32(18) 'OpcRC < TempoLimite
            objconfigSessao.TipoPontos = objReader.GetBoolean(19) 'Break Point (true) ou Acumulativa (false)
            objconfigSessao.IncCadaReforco = objReader.GetDouble(20) 'Incremento dos pontos, caso programa = BreakPoint
            objconfigSessao.LimitedHold = objReader.GetInt32(21) 'Limited Hold do programa
            ' Column 22 is passed as text to ImagemRC here, whereas the loader puts the same
            ' column into DirImagemRC.
            objconfigSessao.ImagemRC = objReader.GetString(22) 'Path do diretorio de imagens (Se houver)
            objconfigSessao.RespConsumacao = objReader.GetBoolean(23) 'Resp. Consumação=? valor = true or false
            objconfigSessao.CadastroProgramasSessao()
        End While
        objReader.Close()
        ocmd.Cancel()
        ocon.Close()
        ' The sequence is written for types 3 and above except 7, that is 3 to 6 and 8; types 1, 2
        ' and 7 get none. For type 8, BuscaRepeteSessao never loads a sequence, so the values
        ' below are still 0, False and Nothing unless they were set through the properties.
        If objconfigSessao.TipoPrograma >= 3 And objconfigSessao.TipoPrograma <> 7 Then
            objconfigSessao.TempoTroca = Me.intTempoTroca
            objconfigSessao.ReforcoTroca = Me.intReforcoTroca
            objconfigSessao.CarryOver = Me.blnCarryover
            objconfigSessao.TimeOut = Me.intTO
            objconfigSessao.SequenciaComponentes = Me.strSequencia
            objconfigSessao.CadastroSequenciaComponentes()
        End If
    End Sub
End Class
End Namespace
