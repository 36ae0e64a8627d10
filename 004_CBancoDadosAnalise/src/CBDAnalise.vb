Namespace CBancoDadosAnalise
''' <summary>
''' One done session as the analysis window reads it: its settings (table_cfgsessao), its programs
''' in the order table_cfgprog returns them, its component sequence (table_seqcomp) and its record
''' (table_dados). Columns are read by position, as CRepeatSessao reads the same tables.
''' </summary>
Public Class CBDAnalise
    ''' <summary>
    ''' strSql holds each query in turn; strConn is set by New() and is the only state both
    ''' constructors share.
    ''' </summary>
    Dim strSql, strConn As String
    Dim intIDcfgSessao As Integer
    Dim dtDados As Date
    Dim strTitulo As String
    Dim intTipoPrograma As Integer
    Dim intDurTempo As Integer
    Dim intDurReforco As Integer
    Dim strResultado As String
    ''' <summary>
    ''' Created empty with the object, so ProgramasUtilizados never returns Nothing; it hands out
    ''' this same list, so a caller's changes show here too.
    ''' </summary>
    Dim lstProgramas As New List(Of Dll_Programa.CPrograma)
    ''' <summary>
    ''' Also created with the object; without a table_seqcomp row its properties keep their defaults
    ''' (Nothing, 0, False).
    ''' </summary>
    Dim objProgComp As New Dll_ProgramaComplexo.CProgramaComplexo
    Sub New()
        ' Points to the Access database in the BDados folder beside the executable, opened through
        ' the ACE OLEDB provider.
        strConn = "Data Source=" & Application.StartupPath & "\BDados\DBProgrefv4.mdb; Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
    End Sub
    Sub New(ByVal idSessao As Integer)
        Me.New()
        intIDcfgSessao = idSessao
        Dim ocon As New OleDb.OleDbConnection
        ocon.ConnectionString = strConn
        Dim ocmd As OleDb.OleDbCommand = ocon.CreateCommand
        Dim objReader As OleDb.OleDbDataReader
        ocmd.Parameters.AddWithValue("@idsessao", idSessao)
        ocon.Open()
        strSql = "SELECT * FROM table_cfgsessao WHERE id_cfgsessao=@idsessao"
        ocmd.CommandText = strSql
        objReader = ocmd.ExecuteReader()
        ' Only the first matching row is read; with none, the title stays Nothing and the three
        ' durations stay 0. Columns are taken by position, 3 to 6.
        If objReader.Read() Then
            strTitulo = objReader.GetString(3)
            intDurTempo = objReader.GetInt32(4)
            intDurReforco = objReader.GetInt32(5)
            intTipoPrograma = objReader.GetInt32(6)
        End If
        ' Each reader is closed before the next ExecuteReader, since one OleDb connection allows
        ' only one open reader at a time.
        objReader.Close()
        strSql = "SELECT * FROM table_dados WHERE idcfgsessao_dados=@idsessao"
        ocmd.CommandText = strSql
        objReader = ocmd.ExecuteReader()
        ' Without a table_dados row, DataDados keeps Date's default value and ResultadoDados stays
        ' Nothing.
        If objReader.Read() Then
            dtDados = objReader.GetDateTime(2)
            strResultado = objReader.GetString(3)
        End If
        objReader.Close()
        strSql = "SELECT * FROM table_cfgprog WHERE idcfgSessao_cfgprog=@idsessao"
        ocmd.CommandText = strSql
        objReader = ocmd.ExecuteReader()
        ' Every matching row becomes one CPrograma, kept in the order the reader returns; columns
        ' 11, 18, 19, 20 and 23 fill its five properties.
        While objReader.Read()
            Dim objProg As New Dll_Programa.CPrograma
            objProg.CustoResposta = objReader.GetDouble(11)
            objProg.TempoLimiteRC = objReader.GetInt32(18)
            objProg.TipoPontos = objReader.GetBoolean(19)
            objProg.IncCadaReforco = objReader.GetDouble(20)
            objProg.RespConsumacao = objReader.GetBoolean(23)
            lstProgramas.Add(objProg)
        End While
        objReader.Close()
        strSql = "SELECT * FROM table_seqcomp WHERE idcfgsessao_seqcomp=@idsessao"
        ocmd.CommandText = strSql
        objReader = ocmd.ExecuteReader()
        If objReader.Read() Then
            ' Typed getters such as GetInt32 throw when a column holds a null or a different type,
            ' and the exception leaves this constructor.
            objProgComp.TempoTroca = objReader.GetInt32(2)
            objProgComp.ReforcoTroca = objReader.GetInt32(3)
            objProgComp.CarryOver = objReader.GetBoolean(4)
            objProgComp.TimeOut = objReader.GetInt32(5)
            objProgComp.SequenciaComponentes = objReader.GetString(6)
        End If
        objReader.Close()
        ' The connection is opened once for all four queries and closed only here.
        ocon.Close()
    End Sub
    ''' <summary>
    ''' 0 for an object made with New(): frmAnalise then leaves its window as it is.
    ''' </summary>
    Public ReadOnly Property IDCfgSessao As Integer
        Get
            Return intIDcfgSessao
        End Get
    End Property
    Public ReadOnly Property DataDados As Date
        Get
            Return dtDados
        End Get
    End Property
    Public ReadOnly Property Titulo As String
        Get
            Return strTitulo
        End Get
    End Property
    Public ReadOnly Property TipoPrograma As Integer
        Get
            Return intTipoPrograma
        End Get
    End Property
    Public ReadOnly Property DuracaoTempo As Integer
        Get
            Return intDurTempo
        End Get
    End Property
    Public ReadOnly Property DuracaoReforco As Integer
        Get
            Return intDurReforco
        End Get
    End Property
    ''' <summary>
    ''' The session's record: "code|ms|" pairs, as 008_CSessao's frmSessao writes it.
    ''' </summary>
    Public ReadOnly Property ResultadoDados As String
        Get
            Return strResultado
        End Get
    End Property
    Public ReadOnly Property ProgramasUtilizados As List(Of Dll_Programa.CPrograma)
        Get
            Return lstProgramas
        End Get
    End Property
    ''' <summary>
    ''' Read only where frmAnalise tests for type 1 inside its type 2 branch, which never runs; nothing
    ''' loads it.
    ''' </summary>
    Public ReadOnly Property ProgramaNome As String
    Public ReadOnly Property ProgComp As Dll_ProgramaComplexo.CProgramaComplexo
        Get
            Return objProgComp
        End Get
    End Property
End Class
End Namespace
