' Holds the settings of one program of an experimental session: screen and operandum colors,
' points panel, response cost, instruction panel, behavior during reinforcement, limited hold,
' scoring mode, component sequence and initial instruction. The constructor gives every field a
' default, and callers then overwrite values one by one through properties that store them without
' checks. Only the Programa setter does more: for an id above zero it queries table_programas
' through OLE DB and loads ProgramaNome and ProgramaAbreviatura, so the database file must exist
' when it runs. CRepeatSessao fills up to four instances from table_cfgprog rows. Two private
' helpers turn an ArrayList into a pipe-terminated string and back.
Imports System.Data.OleDb
Imports System.Windows.Forms
Namespace Dll_InfoPrograma
Public Class CInfoPrograma
    ''' <summary>
    ''' strSqlobj holds the text of the last query built by the Programa setter; strConn is set once
    ''' in the constructor and reused for every connection this class opens.
    ''' </summary>
    Dim strSqlobj, strConn As String
    Dim intComponente, intPrograma As Integer
    ''' <summary>
    ''' strValorProg keeps the program value as stored text and strListaValorProg the list of
    ''' variable values; neither is parsed anywhere in this class.
    ''' </summary>
    Dim strValorProg, strListaValorProg As String
    Dim strCorFundoSessao, strCorOperandum As String
    Dim blnPainelPontos As Boolean
    Dim strCorFundoPainelPontos, strCorFontePainelPontos As String
    Dim dblCustoResposta As Double
    Dim blnInstrucao As Boolean
    Dim strCorFundoInstrucao, strCorFonteInstrucao, strTextoInstrucao As String
    Dim blnChronosRC As Boolean, blnOperandumRC As Boolean, intTempoLimiteRC As Integer
    Dim strlistaImagemRC As String, blnImagemRC As Boolean
    Dim lstImagens As New ArrayList
    Dim intSeqImgRC As Integer
    Dim intLH As Integer
    Dim dblIncrementoPontos As Double
    Dim blnTipoPontos As Boolean, blnRespConsumacao As Boolean
    Dim intIDseqcomp As Integer
    Dim intTempoTroca, intReforcoTroca As Integer
    Dim blnCarryOver As Boolean
    Dim intCarryOver, intCompCarryOver, intTimeOut As Integer
    Dim strSequencia As String
    'Info instrucao inicial
    Dim strCorFundoInstInicial As String
    Dim strCorFonteInstInicial As String
    Dim strTextoInstInicial As String
    Dim intInstrucaoInicial As Integer
    'Inf do programa
    Dim strProgramaAbreviatura As String
    Dim strProgramaNome As String
    'Aux
    Public i As Integer
    Dim intTipoProg As Integer
    'Converte vetores em string + "|" (p/ cadastrar lista de operandum)
    Private Function ConvVetorStr(ByVal Vetor As ArrayList) As String
        Dim z As String = Nothing
        For i = 0 To Vetor.Count - 1
            z = z + Vetor.Item(i).ToString + "|"
        Next
        Return z
    End Function
    'Converte string em vetor (retirando "|" do fim) p/ carregar seq de componentes, lista de opr e instr
    Private Function ConvStrVetor(ByVal str As String) As ArrayList
        Dim vTemp As New ArrayList
        Dim otemp() As String = str.Split("|")
        For Each x As String In otemp
            If x.Trim <> "" Then
                vTemp.Add(x)
            End If
        Next
        Return vTemp
    End Function
    ''' <summary>
    ''' Points strConn at BDados\DBProgrefv4.mdb under the executable's startup folder, opened
    ''' through the ACE OLEDB 12.0 provider, then gives every setting a default so an instance is
    ''' usable even if only a few properties are set later.
    ''' </summary>
    Sub New()
        strConn = "Data Source=" & Application.StartupPath & "\BDados\DBProgrefv4.mdb; Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        'Valores default, o usuario pode modificar depois
        intTipoProg = 0
        intComponente = 0
        intPrograma = 0
        strValorProg = ""
        strListaValorProg = ""
        ' Session background and operandum colors start empty, while the panel and instruction
        ' colors below start as hex color strings; the loader in CRepeatSessao also writes empty
        ' text for any null color column.
        strCorFundoSessao = ""
        strCorOperandum = ""
        strCorFundoPainelPontos = "#000000"
        strCorFontePainelPontos = "#0000FF"
        dblCustoResposta = 0
        blnInstrucao = False
        strCorFundoInstrucao = "#F5F5F5"
        strCorFonteInstrucao = "#000000"
        strTextoInstrucao = ""
        blnChronosRC = True 'Sempre mantem Clock rolando. Se False, Clock reinicia a cada reforco.
        blnOperandumRC = True 'Sempre mantem Operandum na tela. Se False, Operandum desaparece no reforco.
        intTempoLimiteRC = 0 'Tempo minimo para execucao/emissao do segundo objeto caso blnOperandumRC=True
        blnPainelPontos = True 'Aparece painel pontos?
        strlistaImagemRC = "" 'Lista de imagens apresentada em RC
        blnImagemRC = False 'Exibe a imagem em RC?
        intSeqImgRC = -1 'Indica se a sequencia segue (0) ou nao ao exemplo (-1)
        lstImagens.Clear() 'Se desejar exibir imagem, carrega todas as imagens na janela conforme essa Lista
        intLH = 0 'Limited Hold do programa
        dblIncrementoPontos = 1 'Caso programa = break point, este eh o aumento no valor cada vez que o reforco eh atingido
        blnTipoPontos = False 'Define o tipo de pontuacao (break point - true ou acumulativa - false)
        blnRespConsumacao = False 'Break point eh quebrado com resp consumacao? Valor deve ser setado para todos os objetos cfgprog.
        intCarryOver = 0 'CarryOver
        intCompCarryOver = 0 'Tempo restante para CarryOver
        intIDseqcomp = 0
        intTempoTroca = 0
        intReforcoTroca = 0
        blnCarryOver = False
        intTimeOut = 0
        strSequencia = ""
        'Info instrucao inicial
        strCorFundoInstInicial = "#F5F5F5"
        strCorFonteInstInicial = "#000000"
        strTextoInstInicial = ""
        ' -1 marks that there is no initial instruction, the same value CRepeatSessao stores after
        ' loading a session without one.
        intInstrucaoInicial = -1
        'Info programa
        strProgramaAbreviatura = ""
        strProgramaNome = ""
    End Sub
    ''' <summary>
    ''' Plain integer with no range check; CRepeatSessao copies the session's program type into each
    ''' instance it loads.
    ''' </summary>
    Public Property TipoPrograma() As Integer
        Get
            Return intTipoProg
        End Get
        Set(ByVal Value As Integer)
            intTipoProg = Value
        End Set
    End Property
    Public Property Componente() As Integer
        Get
            Return intComponente
        End Get
        Set(ByVal Value As Integer)
            intComponente = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting an id above zero also reloads the program's name and abbreviation from the database;
    ''' zero or a negative id is stored without any lookup and leaves both names as they were.
    ''' </summary>
    Public Property Programa() As Integer
        Get
            Return intPrograma
        End Get
        Set(ByVal Value As Integer)
            intPrograma = Value
            'Carrega abreviatura e nome do programa do id passado
            If intPrograma > 0 Then
                ' A fresh connection is used for each lookup, independent of any reader the caller
                ' already has open on its own connection.
                Dim ocon As New OleDbConnection
                Try
                    ocon.ConnectionString = strConn
                    Dim ocmd As OleDbCommand
                    ocmd = ocon.CreateCommand
                    ocmd.Cancel()
                    ocon.Close()
                    ocmd.Parameters.Clear()
                    ' The id is passed as an OLE DB parameter; the provider binds parameters by
                    ' position, so the single @idprograma value fills the one placeholder.
                    strSqlobj = "SELECT * FROM table_programas WHERE id_prog=@idprograma"
                    ocmd.Parameters.AddWithValue("@idprograma", intPrograma)
                    ocmd.CommandText = strSqlobj
                    ocon.Open()
                    Dim objReader As OleDbDataReader = ocmd.ExecuteReader()
                    ' Only the first matching row is read: column 1 becomes the name and column 2
                    ' the abbreviation, both through GetString, so a null in either raises an
                    ' error reported by the Catch below. With no matching row, both names keep
                    ' their previous values.
                    If objReader.Read() Then
                        strProgramaNome = objReader.GetString(1)
                        strProgramaAbreviatura = objReader.GetString(2)
                    End If
                    ocmd.Cancel()
                    ocon.Close()
                Catch ex As Exception
                    MsgBox("Erro ao CARREGAR VALORES DO PROGRAMA COMPLEXO." & vbNewLine & ex.ToString, MsgBoxStyle.Critical, "Erro")
                Finally
                    ' Closing again in Finally covers the path where an exception skipped the
                    ' Close above; Close on an already closed connection does nothing.
                    ocon.Close()
                End Try
            End If
        End Set
    End Property
    Public Property ValorCarryOver() As Integer
        Get
            Return intCarryOver
        End Get
        Set(ByVal Value As Integer)
            intCarryOver = Value
        End Set
    End Property
    Public Property ComponenteCarryOver() As Integer
        Get
            Return intCompCarryOver
        End Get
        Set(ByVal Value As Integer)
            intCompCarryOver = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored exactly as the text of column 4 of table_cfgprog when loaded by CRepeatSessao.
    ''' </summary>
    Public Property ValoresPrograma() As String
        Get
            Return strValorProg
        End Get
        Set(ByVal Value As String)
            strValorProg = Value
        End Set
    End Property
    ''' <summary>
    ''' Filled from column 5 of table_cfgprog; a null there is loaded as an empty string.
    ''' </summary>
    Public Property ListaValoresPrograma() As String
        Get
            Return strListaValorProg
        End Get
        Set(ByVal Value As String)
            strListaValorProg = Value
        End Set
    End Property
    Public Property CorFundoSessao() As String
        Get
            Return strCorFundoSessao
        End Get
        Set(ByVal Value As String)
            strCorFundoSessao = Value
        End Set
    End Property
    Public Property CorOperandum() As String
        Get
            Return strCorOperandum
        End Get
        Set(ByVal Value As String)
            strCorOperandum = Value
        End Set
    End Property
    Public Property PainelPontos() As Boolean
        Get
            Return blnPainelPontos
        End Get
        Set(ByVal Value As Boolean)
            blnPainelPontos = Value
        End Set
    End Property
    Public Property RespConsumacao() As Boolean
        Get
            Return blnRespConsumacao
        End Get
        Set(ByVal Value As Boolean)
            blnRespConsumacao = Value
        End Set
    End Property
    ''' <summary>
    ''' Backs the points panel background; the loader replaces it with empty text when its column is
    ''' null, overriding the #000000 default.
    ''' </summary>
    Public Property CorPainelPontos() As String
        Get
            Return strCorFundoPainelPontos
        End Get
        Set(ByVal Value As String)
            strCorFundoPainelPontos = Value
        End Set
    End Property
    Public Property CorFontePainelPontos() As String
        Get
            Return strCorFontePainelPontos
        End Get
        Set(ByVal Value As String)
            strCorFontePainelPontos = Value
        End Set
    End Property
    Public Property CustoResposta() As Double
        Get
            Return dblCustoResposta
        End Get
        Set(ByVal Value As Double)
            dblCustoResposta = Value
        End Set
    End Property
    Public Property Instrucao() As Boolean
        Get
            Return blnInstrucao
        End Get
        Set(ByVal Value As Boolean)
            blnInstrucao = Value
        End Set
    End Property
    Public Property CorPainelInstrucao() As String
        Get
            Return strCorFundoInstrucao
        End Get
        Set(ByVal Value As String)
            strCorFundoInstrucao = Value
        End Set
    End Property
    Public Property CorFontePainelInstrucao() As String
        Get
            Return strCorFonteInstrucao
        End Get
        Set(ByVal Value As String)
            strCorFonteInstrucao = Value
        End Set
    End Property
    Public Property TextoInstrucao() As String
        Get
            Return strTextoInstrucao
        End Get
        Set(ByVal Value As String)
            strTextoInstrucao = Value
        End Set
    End Property
    Public Property ContinuaCronometro() As Boolean
        Get
            Return blnChronosRC
        End Get
        Set(ByVal Value As Boolean)
            blnChronosRC = Value
        End Set
    End Property
    Public Property ManterOperandumRC() As Boolean
        Get
            Return blnOperandumRC
        End Get
        Set(ByVal Value As Boolean)
            blnOperandumRC = Value
        End Set
    End Property
    Public Property TempoLimiteRC() As Integer
        Get
            Return intTempoLimiteRC
        End Get
        Set(ByVal Value As Integer)
            intTempoLimiteRC = Value
        End Set
    End Property
    ''' <summary>
    ''' Holds the text from column 22 of table_cfgprog as loaded by CRepeatSessao, or empty text
    ''' when that column is null.
    ''' </summary>
    Public Property DirImagemRC() As String
        Get
            Return strlistaImagemRC
        End Get
        Set(ByVal Value As String)
            strlistaImagemRC = Value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to -1; any other integer is stored unchecked.
    ''' </summary>
    Public Property SequenciaImgRC() As Integer
        Get
            Return intSeqImgRC
        End Get
        Set(ByVal Value As Integer)
            intSeqImgRC = Value
        End Set
    End Property
    Public Property ImagemRC() As Boolean
        Get
            Return blnImagemRC
        End Get
        Set(ByVal Value As Boolean)
            blnImagemRC = Value
        End Set
    End Property
    Public Property LimitedHold() As Integer
        Get
            Return intLH
        End Get
        Set(ByVal Value As Integer)
            intLH = Value
        End Set
    End Property
    Public Property IncCadaReforco() As Double
        Get
            Return dblIncrementoPontos
        End Get
        Set(ByVal Value As Double)
            dblIncrementoPontos = Value
        End Set
    End Property
    Public Property TipoPontos() As Boolean
        Get
            Return blnTipoPontos
        End Get
        Set(ByVal Value As Boolean)
            blnTipoPontos = Value
        End Set
    End Property
    ''' <summary>
    ''' Id of the component-sequence record; it defaults to 0 and the CRepeatSessao loader does not
    ''' set it, keeping its own sequence fields instead.
    ''' </summary>
    Public Property IDSeqComponentes() As Integer
        Get
            Return intIDseqcomp
        End Get
        Set(ByVal Value As Integer)
            intIDseqcomp = Value
        End Set
    End Property
    ''' <summary>
    ''' TempoTroca, ReforcoTroca, CarryOver, TimeOut and SequenciaComponentes mirror the sequence
    ''' fields that CRepeatSessao keeps for the whole session; its loader does not copy them into
    ''' these instances.
    ''' </summary>
    Public Property TempoTroca() As Integer
        Get
            Return intTempoTroca
        End Get
        Set(ByVal Value As Integer)
            intTempoTroca = Value
        End Set
    End Property
    Public Property ReforcoTroca() As Integer
        Get
            Return intReforcoTroca
        End Get
        Set(ByVal Value As Integer)
            intReforcoTroca = Value
        End Set
    End Property
    Public Property CarryOver() As Boolean
        Get
            Return blnCarryOver
        End Get
        Set(ByVal Value As Boolean)
            blnCarryOver = Value
        End Set
    End Property
    Public Property TimeOut() As Integer
        Get
            Return intTimeOut
        End Get
        Set(ByVal Value As Integer)
            intTimeOut = Value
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
    ''' Defaults to -1, which CRepeatSessao treats as no initial instruction; the colors and text
    ''' above keep their defaults unless set.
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
    ''' Setting Programa to a positive id overwrites this and ProgramaAbreviatura from
    ''' table_programas, so values assigned here only last if they are set after Programa.
    ''' </summary>
    Public Property ProgramaNome() As String
        Get
            Return strProgramaNome
        End Get
        Set(ByVal Value As String)
            strProgramaNome = Value
        End Set
    End Property
    Public Property ProgramaAbreviatura() As String
        Get
            Return strProgramaAbreviatura
        End Get
        Set(ByVal Value As String)
            strProgramaAbreviatura = Value
        End Set
    End Property
End Class
End Namespace
