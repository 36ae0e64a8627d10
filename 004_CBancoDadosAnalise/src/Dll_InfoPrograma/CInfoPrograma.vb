' Holds the settings of one program used in a session: component and program ids, colour and text
' settings for the session, operandum, points panel and instruction panels, response cost, point
' increments, limited hold, and complex-program fields. Nearly every member is a plain property
' over a private field whose default the constructor sets. Assigning a positive id to Programa is
' the exception: it queries table_programas and fills ProgramaNome and ProgramaAbreviatura. Two
' private helpers convert between an ArrayList and a '|'-joined string for storage in a text
' column.
Imports System.Data.OleDb

Namespace Dll_InfoPrograma
Public Class CInfoPrograma
    ''' <summary>
    ''' Public field that ConvVetorStr uses as its loop counter, so each call leaves it equal to the
    ''' list's item count and overwrites anything a caller stored there.
    ''' </summary>
    Public i As Integer
    Private strSqlobj As String
    ''' <summary>
    ''' Connection string built per instance from Application.StartupPath, so the Access database
    ''' file must sit in the BDados folder beside the running executable; the Programa setter is the
    ''' only member here that uses it.
    ''' </summary>
    Private strConn As String = "Data Source=" & Application.StartupPath & "\BDados\DBProgrefv4.mdb; Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=<DB_PASSWORD>"
    Private intComponente As Integer
    Private intPrograma As Integer
    Private strValorProg As String
    Private strListaValorProg As String
    Private strCorFundoSessao As String
    Private strCorOperandum As String
    Private blnPainelPontos As Boolean
    Private strCorFundoPainelPontos As String
    Private strCorFontePainelPontos As String
    Private dblCustoResposta As Double
    Private blnInstrucao As Boolean
    Private strCorFundoInstrucao As String
    Private strCorFonteInstrucao As String
    Private strTextoInstrucao As String
    Private blnChronosRC As Boolean
    Private blnOperandumRC As Boolean
    Private intTempoLimiteRC As Integer
    Private strlistaImagemRC As String
    Private blnImagemRC As Boolean
    Private lstImagens As New ArrayList
    Private intSeqImgRC As Integer
    Private intLH As Integer
    Private dblIncrementoPontos As Double
    Private blnTipoPontos As Boolean
    Private blnRespConsumacao As Boolean
    Private intIDseqcomp As Integer
    Private intTempoTroca As Integer
    Private intReforcoTroca As Integer
    Private blnCarryOver As Boolean
    Private intCarryOver As Integer
    Private intCompCarryOver As Integer
    Private intTimeOut As Integer
    Private strSequencia As String
    Private strCorFundoInstInicial As String
    Private strCorFonteInstInicial As String
    Private strTextoInstInicial As String
    Private intInstrucaoInicial As Integer
    Private strProgramaAbreviatura As String
    Private strProgramaNome As String
    Private intTipoProg As Integer

    ''' <summary>
    ''' Adds a '|' after each item, so items 3 and 7 give "3|7|"; an empty list never enters the
    ''' loop and returns Nothing rather than an empty string.
    ''' </summary>
    Private Function ConvVetorStr(ByVal Vetor As ArrayList) As String
        'FUNÇÃO USADA PARA CONVERTER UM VETOR EM UMA STRING CONCATENANDO COM '|' CADA POSIÇÃO DO VETOR
        'PARA PODERMOS GRAVAR NO BD ARRAYLIST NÃO É SUPORTADO PELO BANCO DE DADOS
        Dim strVetor As String = Nothing
        For i = 0 To Vetor.Count - 1
            ' The + operator on strings treats Nothing as empty text, so the first pass needs no
            ' separate start value.
            strVetor = strVetor + Vetor.Item(i).ToString & "|"
        Next
        Return strVetor
    End Function
    'CONVERTENDO STRING PARA VETOR
    Private Function ConvStrVetor(ByVal str As String) As ArrayList
        'FUNÇÃO USADA PARA CONVERTER UMA STRING EM UM VETOR DELIMITANDO PELO CARACTER '|'
        'PARA PODERMOS LER DO BD VALORES ARMAZENADOS NO TIPO ARRAYLIST
        Dim objConversao As New ArrayList
        ' A Nothing argument throws on Split, so callers pass at least an empty string; a trailing
        ' '|' from ConvVetorStr produces a final empty piece that the test below drops.
        Dim strVetor() As String = str.Split("|"c) 'Array auxiliar usado para splitar a string com as informações de USUÁRIO pelo delimitador "|"

        For Each x In strVetor
            ' Blank and whitespace-only pieces are skipped but kept pieces are not trimmed, so "3|
            ' |7 |" gives the two items "3" and "7 ".
            If x.Trim <> "" Then
                objConversao.Add(x)
            End If
        Next
        Return objConversao
    End Function

    'CONSTRUTOR
    Sub New()
        ' Gives the setting fields a starting value so an object can be read before any database
        ' load; 0 stands for an unset numeric id and colours are stored as '#RRGGBB' text.
        intTipoProg = 0 'inicia o objeto sem tipo de programa
        intComponente = 0 'seta propriedade como "indefinida"
        intPrograma = 0
        strValorProg = ""
        strListaValorProg = ""
        strCorFundoSessao = ""
        strCorOperandum = ""
        strCorFundoPainelPontos = "#000000" 'seta propriedade como "PRETO"
        strCorFontePainelPontos = "#0000FF" 'seta propriedade como "AZUL"
        dblCustoResposta = 0
        blnInstrucao = False
        strCorFundoInstrucao = "#F5F5F5" 'seta propriedade como "BRANCO FUMÊ"
        strCorFonteInstrucao = "#000000" 'seta propriedade como "PRETO"
        strTextoInstrucao = ""
        blnChronosRC = True
        blnOperandumRC = True
        intTempoLimiteRC = 0
        blnPainelPontos = True
        strlistaImagemRC = ""
        blnImagemRC = False
        intSeqImgRC = -1 'seta propriedade como "NENHUMA IMAGEM EXIBIDA"
        lstImagens.Clear()
        intLH = 0
        ' An increment of 1 is what IncCadaReforco returns until a loaded row overrides it.
        dblIncrementoPontos = 1
        blnTipoPontos = False
        blnRespConsumacao = False
        intCarryOver = 0
        intCompCarryOver = 0
        intIDseqcomp = 0

        'Programas complexos e múltiplos
        intTempoTroca = 0
        intReforcoTroca = 0
        blnCarryOver = False
        intTimeOut = 0
        strSequencia = ""

        'Instrução inicial
        strCorFundoInstInicial = "#F5F5F5"
        strCorFonteInstInicial = "#000000"
        strTextoInstInicial = ""
        ' -1 lies outside the positive id range, so it cannot be mistaken for a real
        ' initial-instruction id, unlike the 0 used for the other ids.
        intInstrucaoInicial = -1

        'Declaração de variáveis de nome e abreviatura de programa
        strProgramaAbreviatura = ""
        strProgramaNome = ""

    End Sub

    'Declarações de PROPRIEDADES
    Public Property TipoPrograma As Integer
        Get
            Return intTipoProg
        End Get
        Set(value As Integer)
            intTipoProg = value
        End Set
    End Property

    ''' <summary>
    ''' Plain store; CRepeatSessao fills it from column 2 of a table_cfgprog row.
    ''' </summary>
    Public Property Componente As Integer
        Get
            Return intComponente
        End Get
        Set(value As Integer)
            intComponente = value
        End Set
    End Property

    ''' <summary>
    ''' The only property with a side effect: assigning a positive id runs a synchronous query that
    ''' fills ProgramaNome and ProgramaAbreviatura, while 0 or a negative id is just stored and
    ''' leaves those two untouched.
    ''' </summary>
    Public Property Programa As Integer
        Get
            Return intPrograma
        End Get
        Set(value As Integer)
            ' The id is kept before the lookup, so it holds the new value even when the query
            ' below fails.
            intPrograma = value

            If intPrograma > 0 Then

                ' A new connection is made on every positive assignment, so setting Programa
                ' repeatedly means one database round trip each time.
                Dim objConexao As New OleDb.OleDbConnection
                Try
                    objConexao.ConnectionString = strConn
                    Dim objComando1 As OleDbCommand = objConexao.CreateCommand
                    objComando1.Cancel()
                    objConexao.Close()

                    objComando1.Parameters.Clear()
                    ' OLE DB binds parameters by position, not by the @idprograma name, so the
                    ' single AddWithValue fills the single placeholder.
                    strSqlobj = "SELECT * FROM table_programas WHERE id_prog=@idprograma"
                    objComando1.Parameters.AddWithValue("@idprograma", intPrograma)
                    objComando1.CommandText = strSqlobj
                    objConexao.Open()

                    Using dadosPrograma2 As OleDb.OleDbDataReader = objComando1.ExecuteReader

                    If dadosPrograma2.Read() Then
                        ' Only the first matching row is used, reading column 1 as the name and
                        ' column 2 as the abbreviation from SELECT *; if no row matches both keep
                        ' their earlier values, and a NULL in either column throws into the Catch.
                        strProgramaNome = dadosPrograma2.GetString(1)
                        strProgramaAbreviatura = dadosPrograma2.GetString(2)
                    End If
                    End Using

                    objComando1.Cancel()
                    objConexao.Close()

                Catch ex As Exception
                    ' The error is shown in a modal message box with the full exception text and
                    ' not rethrown, so the assignment returns normally and the caller cannot tell
                    ' the lookup failed.
                    MsgBox("Erro ao CARREGAR VALORES DO PROGRAMA COMPLEXO." & vbNewLine & ex.ToString, MsgBoxStyle.Critical, "Erro")
                Finally
                    ' Closes the connection on every path; Close on a connection that is already
                    ' closed does nothing.
                    objConexao.Close()
                End Try

            End If

        End Set
    End Property

    Public Property ValorCarryOver As Integer
        Get
            Return intCarryOver
        End Get
        Set(value As Integer)
            intCarryOver = value
        End Set
    End Property

    Public Property ComponenteCarryOver As Integer
        Get
            Return intCompCarryOver
        End Get
        Set(value As Integer)
            intCompCarryOver = value
        End Set
    End Property

    ''' <summary>
    ''' Loaded from column 4 of table_cfgprog without a NULL check, so after a load it holds that
    ''' row's text as stored.
    ''' </summary>
    Public Property ValoresPrograma As String
        Get
            Return strValorProg
        End Get
        Set(value As String)
            strValorProg = value
        End Set
    End Property

    ''' <summary>
    ''' CRepeatSessao writes "" here when the column is NULL, so after a load this is never Nothing.
    ''' </summary>
    Public Property ListaValoresPrograma As String
        Get
            Return strListaValorProg
        End Get
        Set(value As String)
            strListaValorProg = value
        End Set
    End Property

    Public Property CorFundoSessao As String
        Get
            Return strCorFundoSessao
        End Get
        Set(value As String)
            strCorFundoSessao = value
        End Set
    End Property

    Public Property CorOperandum As String
        Get
            Return strCorOperandum
        End Get
        Set(value As String)
            strCorOperandum = value
        End Set
    End Property

    Public Property PainelPontos As Boolean
        Get
            Return blnPainelPontos
        End Get
        Set(value As Boolean)
            blnPainelPontos = value
        End Set
    End Property

    Public Property RespConsumacao As Boolean
        Get
            Return blnRespConsumacao
        End Get
        Set(value As Boolean)
            blnRespConsumacao = value
        End Set
    End Property

    ''' <summary>
    ''' Backs the points-panel background field, which defaults to "#000000" but becomes "" when
    ''' loaded from a NULL column.
    ''' </summary>
    Public Property CorPainelPontos As String
        Get
            Return strCorFundoPainelPontos
        End Get
        Set(value As String)
            strCorFundoPainelPontos = value
        End Set
    End Property

    Public Property CorFontePainelPontos As String
        Get
            Return strCorFontePainelPontos
        End Get
        Set(value As String)
            strCorFontePainelPontos = value
        End Set
    End Property

    Public Property CustoResposta As Double
        Get
            Return dblCustoResposta
        End Get
        Set(value As Double)
            dblCustoResposta = value
        End Set
    End Property

    Public Property Instrucao As Boolean
        Get
            Return blnInstrucao
        End Get
        Set(value As Boolean)
            blnInstrucao = value
        End Set
    End Property
    Public Property CorPainelInstrucao As String
        Get
            Return strCorFundoInstrucao
        End Get
        Set(value As String)
            strCorFundoInstrucao = value
        End Set
    End Property

    Public Property CorFontePainelInstrucao As String
        Get
            Return strCorFonteInstrucao
        End Get
        Set(value As String)
            strCorFonteInstrucao = value
        End Set
    End Property

    Public Property TextoInstrucao As String
        Get
            Return strTextoInstrucao
        End Get
        Set(value As String)
            strTextoInstrucao = value
        End Set
    End Property

    Public Property ContinuaCronometro As Boolean
        Get
            Return blnChronosRC
        End Get
        Set(value As Boolean)
            blnChronosRC = value
        End Set
    End Property

    Public Property ManterOperandumRC As Boolean
        Get
            Return blnOperandumRC
        End Get
        Set(value As Boolean)
            blnOperandumRC = value
        End Set
    End Property

    Public Property TempoLimiteRC As Integer
        Get
            Return intTempoLimiteRC
        End Get
        Set(value As Integer)
            intTempoLimiteRC = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes strlistaImagemRC; CRepeatSessao fills it from column 22, using "" for NULL.
    ''' </summary>
    Public Property DirImagemRC As String
        Get
            Return strlistaImagemRC
        End Get
        Set(value As String)
            strlistaImagemRC = value
        End Set
    End Property

    ''' <summary>
    ''' Starts at -1, which the constructor marks as no image shown; within this class only this
    ''' setter changes it.
    ''' </summary>
    Public Property SequenciaImgRC As Integer
        Get
            Return intSeqImgRC
        End Get
        Set(value As Integer)
            intSeqImgRC = value
        End Set
    End Property

    Public Property ImagemRC As Boolean
        Get
            Return blnImagemRC
        End Get
        Set(value As Boolean)
            blnImagemRC = value
        End Set
    End Property

    Public Property LimitedHold As Integer
        Get
            Return intLH
        End Get
        Set(value As Integer)
            intLH = value
        End Set
    End Property

    Public Property IncCadaReforco As Double
        Get
            Return dblIncrementoPontos
        End Get
        Set(value As Double)
            dblIncrementoPontos = value
        End Set
    End Property

    Public Property TipoPontos As Boolean
        Get
            Return blnTipoPontos
        End Get
        Set(value As Boolean)
            blnTipoPontos = value
        End Set
    End Property

    Public Property IDSeqComponentes As Integer
        Get
            Return intIDseqcomp
        End Get
        Set(value As Integer)
            intIDseqcomp = value
        End Set
    End Property

    ''' <summary>
    ''' CRepeatSessao.CarregaValoresProgComplexo stores the complex-program values on the session
    ''' object itself, so these fields keep their constructor defaults unless a caller sets them.
    ''' </summary>
    Public Property TempoTroca As Integer
        Get
            Return intTempoTroca
        End Get
        Set(value As Integer)
            intTempoTroca = value
        End Set
    End Property

    Public Property ReforcoTroca As Integer
        Get
            Return intReforcoTroca
        End Get
        Set(value As Integer)
            intReforcoTroca = value
        End Set
    End Property

    Public Property CarryOver As Boolean
        Get
            Return blnCarryOver
        End Get
        Set(value As Boolean)
            blnCarryOver = value
        End Set
    End Property

    Public Property TimeOut As Integer
        Get
            Return intTimeOut
        End Get
        Set(value As Integer)
            intTimeOut = value
        End Set
    End Property

    Public Property SequenciaComponentes As String
        Get
            Return strSequencia
        End Get
        Set(value As String)
            strSequencia = value
        End Set
    End Property

    'Novo Repeticao de Sessao
    'Instrução Inicial PROCEDIMENTO BASEADO NO INSTRUCAO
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
    ''' Starts at -1; CRepeatSessao keeps its own initial-instruction id and does not copy it here.
    ''' </summary>
    Public Property InstrucaoInicial As Integer
        Get
            Return intInstrucaoInicial
        End Get
        Set(value As Integer)
            intInstrucaoInicial = value
        End Set
    End Property

    'Declaração do Nome de Programa
    Public Property ProgramaNome As String
        Get
            ' Normally filled as a side effect of assigning a positive Programa; a value written
            ' here is replaced by the next such assignment that finds a row.
            Return strProgramaNome
        End Get
        Set(value As String)
            strProgramaNome = value
        End Set
    End Property

    'Declaração da Abreviatura de Programa
    Public Property ProgramaAbreviatura As String
        Get
            ' Filled the same way as ProgramaNome, but from column 2 of the table_programas row.
            Return strProgramaAbreviatura
        End Get
        Set(value As String)
            strProgramaAbreviatura = value
        End Set
    End Property
End Class
End Namespace
