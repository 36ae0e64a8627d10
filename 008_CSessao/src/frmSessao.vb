''' <summary>
''' Janela do participante. Roda a sessão com o relógio CTimeControle e guarda o registro
''' "código|ms|" de cada evento (ms do relógio da sessão), também em bckupsessao\bdtxtsessao.txt.
''' Códigos: 4 resposta que não cumpre o programa; 5 que cumpre (6 com resposta de consumação, RC);
''' 7 RC no tempo; 9 reforço FT/VT; 20 duração da pausa do relógio na RC; 12 troca de componente (e
''' início e fim do time out); 15 fim por tempo ou reforços, 16 pelo experimentador, 17 cancelada;
''' 3 depois do fim.
''' </summary>
Public Class frmSessao

    Private objCfg As CBancoDados.Dll_RepeatSessao.CRepeatSessao
    Private WithEvents objRelogio As New CTimeControle
    Private intIDCfgSessao As Integer
    Private strRegistro As String
    Private dtInicio As Date
    Private strPasta As String = Application.StartupPath + "\bckupsessao"
    Private strArquivo As String = strPasta + "\bdtxtsessao.txt"
    'Elos de cada componente (1 e 2): (c, 0) inicial de um tandem, senão Nothing; (c, 1) o que reforça
    Private objElo(2, 1) As CInfoPrograma
    Private lstSequencia As New List(Of Integer)
    Private intSequencia, intComp As Integer
    Private objProg As CInfoPrograma            'Elo em vigor
    Private blnEloInicial As Boolean
    'Contingência do elo em vigor
    Private lstValores As New List(Of Double)
    Private dicIndice As New Dictionary(Of CInfoPrograma, Integer)  'Posição na lista de VR, VI e VT
    Private intValor, intRespostas, intInicio, intJanelaDRH As Integer
    Private lstDRH As New List(Of Integer)
    'Carry over: elo em que cada componente (1 e 2) parou, Nothing até a primeira saída, e o que já
    'corria dele: respostas, ms do requisito, do FT e do VT, e ms de cada resposta na janela do DRH
    Private objProgSaida(2) As CInfoPrograma
    Private intSaida(2, 3) As Integer
    Private lstDRHSaida(2) As List(Of Integer)
    Private intReforcos, intReforcosComp As Integer
    Private dblPontos As Double
    'Resposta de consumação
    Private blnRC As Boolean
    Private intPausaRC, intImagem As Integer
    Private blnFim As Boolean

    Public Sub New(ByVal cfg As CBancoDados.Dll_RepeatSessao.CRepeatSessao, ByVal idcfgsessao As Integer)
        InitializeComponent()
        objCfg = cfg
        intIDCfgSessao = idcfgsessao
    End Sub

    Public ReadOnly Property Registro() As String
        Get
            Return strRegistro
        End Get
    End Property

    Public ReadOnly Property DataInicio() As Date
        Get
            Return dtInicio
        End Get
    End Property

    Private Sub frmSessao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim intTipo As Integer = objCfg.TipoPrograma
        'Tipos: 1 e 7 simples; 2 tandem; 3 a 6 dois componentes, com tandem no 1 (4, 6) ou no 2 (5, 6)
        For Each strComp As String In If(intTipo >= 3 And intTipo <= 6, objCfg.SequenciaComponentes, "1").Split("|"c)
            If strComp <> "" Then lstSequencia.Add(CInt(strComp))
        Next
        If intTipo = 2 Or intTipo = 4 Or intTipo = 6 Then objElo(1, 0) = objCfg.objProg1
        objElo(1, 1) = If(objElo(1, 0) Is Nothing, objCfg.objProg1, objCfg.objProg2)
        If intTipo = 5 Or intTipo = 6 Then objElo(2, 0) = objCfg.objProg3
        objElo(2, 1) = If(objElo(2, 0) Is Nothing, objCfg.objProg3, objCfg.objProg4)

        dtInicio = Now
        strRegistro = "1|" & intIDCfgSessao & "|2|" & dtInicio.ToString("yyyy-MM-dd HH:mm:ss") & "|"
        'O arquivo fica sem o "|" final, que a recuperação (ProgRefV4 CadastraDadosSessao) acrescenta
        Directory.CreateDirectory(strPasta)
        File.WriteAllText(strArquivo, strRegistro.TrimEnd("|"c))

        If objCfg.InstrucaoInicial > 0 Then
            lblInstrucaoInicial.BackColor = ColorTranslator.FromHtml(objCfg.CorFundoInstrucaoInicial)
            lblInstrucaoInicial.ForeColor = ColorTranslator.FromHtml(objCfg.CorFonteInstrucaoInicial)
            lblInstrucaoInicial.Text = objCfg.TextoInstrucaoInicial
            lblInstrucaoInicial.Visible = True
        End If
    End Sub

    Private Sub frmSessao_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Not lblInstrucaoInicial.Visible Then Comeca()
    End Sub

    'A instrução inicial sai com um clique ou uma tecla, e o relógio começa
    Private Sub lblInstrucaoInicial_Click(sender As Object, e As EventArgs) Handles lblInstrucaoInicial.Click
        Comeca()
    End Sub

    Private Sub Comeca()
        lblInstrucaoInicial.Visible = False
        If objCfg.DuracaoTempo > 0 Then objRelogio.TempoSessao = objCfg.DuracaoTempo Else objRelogio.DuracaoTempo = False
        If objCfg.Tempo_Troca > 0 Then
            objRelogio.TrocaCompProgComplexoTempo = True
            objRelogio.TempoTrocaProgComp = objCfg.Tempo_Troca
        End If
        objRelogio.Valor_TimeOut = objCfg.TimeOut
        IniciaComponente(0)
        objRelogio.InicioSessao = True
    End Sub

    Private Sub frmSessao_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If lblInstrucaoInicial.Visible Then
            Comeca()
        ElseIf e.KeyCode = Keys.Escape Then
            Select Case MsgBox("Encerrar a sessão agora?" & vbNewLine & "Sim: encerra e grava os dados." & vbNewLine & "Não: cancela a sessão.", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "Sessão")
                Case MsgBoxResult.Yes : Encerra(16)
                Case MsgBoxResult.No : Encerra(17)
            End Select
        End If
    End Sub

    Private Sub IniciaComponente(ByVal t As Integer)
        intComp = lstSequencia(intSequencia)
        intReforcosComp = 0
        blnEloInicial = objElo(intComp, 0) IsNot Nothing
        'Carry over: o componente que volta retoma o elo e o requisito em que parou
        If objProgSaida(intComp) IsNot Nothing Then blnEloInicial = objProgSaida(intComp) Is objElo(intComp, 0)
        IniciaPrograma(objElo(intComp, If(blnEloInicial, 0, 1)), t)
        If objProgSaida(intComp) IsNot Nothing Then
            intRespostas = intSaida(intComp, 0)
            intInicio = t - intSaida(intComp, 1)
            objRelogio.objFT.TempoIniFT = t - intSaida(intComp, 2)
            objRelogio.intVT = t - intSaida(intComp, 3)
            lstDRH.AddRange(lstDRHSaida(intComp).Select(Function(x) t - x))
            If objProg.Programa = 10 Then
                For i = 1 To dicIndice(objProg) : objRelogio.objVT.IncrementaValorLista() : Next
            End If
        End If
        btnOperandum.Visible = True
    End Sub

    Private Sub IniciaPrograma(ByVal obj As CInfoPrograma, ByVal t As Integer)
        objProg = obj
        lstValores.Clear()
        For Each strValor As String In obj.ListaValoresPrograma.Split("|"c)
            If strValor <> "" Then lstValores.Add(Val(strValor))
        Next
        If Not dicIndice.ContainsKey(obj) Then dicIndice(obj) = 0
        objRelogio.objFT.Enable = False
        objRelogio.objVT.Enable = False
        objRelogio.objFT.TempoIniFT = t
        objRelogio.objVT.ListaValores = obj.ListaValoresPrograma
        objRelogio.intVT = t
        NovoRequisito(t)
        objRelogio.objFT.Enable = obj.Programa = 9
        objRelogio.objVT.Enable = obj.Programa = 10

        Me.BackColor = ColorTranslator.FromHtml(obj.CorFundoSessao)
        btnOperandum.BackColor = ColorTranslator.FromHtml(obj.CorOperandum)
        lblPontos.Visible = obj.PainelPontos
        lblPontos.BackColor = ColorTranslator.FromHtml(obj.CorPainelPontos)
        lblPontos.ForeColor = ColorTranslator.FromHtml(obj.CorFontePainelPontos)
        lblInstrucao.Visible = obj.Instrucao
        lblInstrucao.BackColor = ColorTranslator.FromHtml(obj.CorPainelInstrucao)
        lblInstrucao.ForeColor = ColorTranslator.FromHtml(obj.CorFontePainelInstrucao)
        lblInstrucao.Text = obj.TextoInstrucao
        MostraPontos()
    End Sub

    'Valor do programa. No treino (tipo 7) ListaValoresPrograma é "início|incremento|critério": o valor
    'cresce do incremento a cada critério de reforços
    Private Function Valor() As Double
        If objCfg.TipoPrograma = 7 Then Return lstValores(0) + lstValores(1) * (intReforcos \ CInt(lstValores(2)))
        Return Val(objProg.ValoresPrograma)
    End Function

    'Prepara o próximo reforço do elo em vigor, contado a partir de t (ms)
    Private Sub NovoRequisito(ByVal t As Integer)
        intRespostas = 0
        intInicio = t
        lstDRH.Clear()
        Select Case objProg.Programa
            Case 3, 8 : intValor = CInt(Valor())
            Case 4 : intValor = CInt(lstValores(dicIndice(objProg)))
            Case 5, 7 : intValor = CInt(Valor() * 1000)
            Case 6 : intValor = CInt(lstValores(dicIndice(objProg)) * 1000)
            Case 9 : objRelogio.objFT.TempoFixo = CInt(Valor() * 1000)
        End Select
        'DRH: ValoresPrograma respostas em ListaValoresPrograma segundos (no treino, o último da lista)
        If objProg.Programa = 8 Then intJanelaDRH = CInt(lstValores(lstValores.Count - 1) * 1000)
    End Sub

    Private Function Cumpre(ByVal t As Integer) As Boolean
        Dim intLH As Integer = objProg.LimitedHold * 1000
        intRespostas += 1
        Select Case objProg.Programa
            Case 1
                Return True
            Case 3, 4
                Return intRespostas >= intValor
            Case 5, 6
                'Limited hold: o reforço disponível espera intLH; depois o intervalo recomeça
                Do While intLH > 0 And t > intInicio + intValor + intLH
                    intInicio += intValor + intLH
                Loop
                Return t >= intInicio + intValor
            Case 7
                Dim intIRT As Integer = t - intInicio
                intInicio = t
                Return intIRT >= intValor And (intLH = 0 Or intIRT <= intValor + intLH)
            Case 8
                lstDRH.Add(t)
                lstDRH.RemoveAll(Function(x) x < t - intJanelaDRH)
                Return lstDRH.Count >= intValor
        End Select
        Return False
    End Function

    Private Sub btnOperandum_Click(sender As Object, e As EventArgs) Handles btnOperandum.Click
        Dim t As Integer = objRelogio.TotalSessaoMls
        dblPontos -= objProg.CustoResposta
        MostraPontos()
        If blnRC OrElse Not Cumpre(t) Then
            Registra(4, t)
        ElseIf blnEloInicial Then
            'Tandem: o elo inicial cumprido passa ao terminal, sem reforço
            Registra(4, t)
            blnEloInicial = False
            IniciaPrograma(objElo(intComp, 1), t)
        Else
            Reforca(If(objProg.RespConsumacao, 6, 5), t)
        End If
    End Sub

    Private Sub Reforca(ByVal intCodigo As Integer, ByVal t As Integer)
        Registra(intCodigo, t)
        intReforcos += 1
        intReforcosComp += 1
        If objProg.Programa = 4 Or objProg.Programa = 6 Or objProg.Programa = 10 Then dicIndice(objProg) = (dicIndice(objProg) + 1) Mod lstValores.Count
        If objElo(intComp, 0) IsNot Nothing Then
            blnEloInicial = True
            IniciaPrograma(objElo(intComp, 0), t)
        Else
            NovoRequisito(t)
        End If
        If objProg.RespConsumacao Then
            AbreRC()
        Else
            Entrega()
        End If
    End Sub

    Private Sub Entrega()
        dblPontos += objProg.IncCadaReforco
        MostraPontos()
        objRelogio.Evento = False
        VerificaFim()
    End Sub

    'Painel RC: o reforço pendente (Evento) espera o clique em btnRC ou o fim de TempoLimiteRC
    Private Sub AbreRC()
        blnRC = True
        objRelogio.Evento = True
        btnOperandum.Visible = objProg.ManterOperandumRC
        picRC.Visible = objProg.DirImagemRC <> ""
        If picRC.Visible Then
            Dim strImagens() As String = Directory.GetFiles(objProg.DirImagemRC)
            Array.Sort(strImagens)
            picRC.Image = Image.FromFile(strImagens(intImagem Mod strImagens.Length))
            intImagem += 1
        End If
        pnlRC.Visible = True
        If Not objProg.ContinuaCronometro Then
            intPausaRC = objRelogio.intPauseSes
            objRelogio.Pause_RC = False
        End If
        If objProg.TempoLimiteRC > 0 Then
            objRelogio.Tempo_RespostaConsumacao = objProg.TempoLimiteRC
            objRelogio.RespostaConsumacao = True
        End If
    End Sub

    Private Sub btnRC_Click(sender As Object, e As EventArgs) Handles btnRC.Click
        Registra(7, objRelogio.TotalSessaoMls)
        dblPontos += objProg.IncCadaReforco
        MostraPontos()
        FechaRC()
    End Sub

    Private Sub FechaRC()
        blnRC = False
        objRelogio.RespostaConsumacao = False
        pnlRC.Visible = False
        btnOperandum.Visible = True
        If Not objProg.ContinuaCronometro Then
            objRelogio.Pause_RC_OFF = True
            Registra(20, objRelogio.intPauseSes - intPausaRC)
        End If
        objRelogio.Evento = False
        VerificaFim()
    End Sub

    Private Sub VerificaFim()
        If objCfg.DuracaoReforco > 0 And intReforcos >= objCfg.DuracaoReforco Then
            Encerra(15)
        ElseIf objCfg.Tempo_Troca = 0 And objCfg.Reforco_Troca > 0 And intReforcosComp >= objCfg.Reforco_Troca Then
            TrocaComponente(objRelogio.TotalSessaoMls)
        End If
    End Sub

    'Troca de componente; com time out, o operandum sai até FimTO
    Private Sub TrocaComponente(ByVal t As Integer)
        Registra(12, t)
        If objCfg.CarryOver Then
            objProgSaida(intComp) = objProg
            intSaida(intComp, 0) = intRespostas
            intSaida(intComp, 1) = t - intInicio
            intSaida(intComp, 2) = t - objRelogio.objFT.TempoIniFT
            intSaida(intComp, 3) = t - objRelogio.intVT
            lstDRHSaida(intComp) = lstDRH.Select(Function(x) t - x).ToList
        End If
        intSequencia = (intSequencia + 1) Mod lstSequencia.Count
        If objCfg.TimeOut > 0 Then
            btnOperandum.Visible = False
            objRelogio.objFT.Enable = False
            objRelogio.objVT.Enable = False
            If objCfg.Tempo_Troca > 0 Then objRelogio.TimeOut = True Else objRelogio.TimeOutTrocaRef = True
        Else
            IniciaComponente(t)
        End If
    End Sub

    Private Sub MostraPontos()
        If objProg.TipoPontos Then
            lblPontos.Text = "R$ " & dblPontos.ToString("0.00", New Globalization.CultureInfo("pt-BR"))
        Else
            lblPontos.Text = dblPontos.ToString("0.##")
        End If
    End Sub

    Private Sub Registra(ByVal intCodigo As Integer, ByVal intMls As Integer)
        strRegistro += intCodigo & "|" & intMls & "|"
        File.AppendAllText(strArquivo, "|" & intCodigo & "|" & intMls)
    End Sub

    Private Sub Encerra(ByVal intCodigo As Integer, Optional ByVal blnFecha As Boolean = True)
        If blnFim Then Exit Sub
        blnFim = True
        objRelogio.InicioSessao = False
        Registra(intCodigo, objRelogio.TotalSessaoMls)
        Registra(3, objRelogio.TotalSessaoMls)
        If blnFecha Then Me.Close()
    End Sub

    'Janela fechada de outro modo (Alt+F4): sessão cancelada
    Private Sub frmSessao_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Encerra(17, False)
    End Sub

    Private Sub frmSessao_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Dim w As Integer = ClientSize.Width, h As Integer = ClientSize.Height
        btnOperandum.SetBounds(w * 2 \ 5, h * 65 \ 100, w \ 5, h \ 8)
        lblPontos.SetBounds(w \ 3, h * 40 \ 100, w \ 3, 60)
        lblInstrucao.Location = New Point(w \ 40, h \ 20)
        pnlRC.Location = New Point(w * 2 \ 3, h \ 20)
    End Sub

    'Os eventos do relógio chegam numa thread do pool: passam à thread da janela
    Private Sub NaJanela(ByVal acao As Action)
        If Not blnFim Then Me.BeginInvoke(New Action(Sub() If Not blnFim Then acao()))
    End Sub

    Private Sub objRelogio_FimSessao(ByVal TempoMls As Integer) Handles objRelogio.FimSessao
        NaJanela(Sub() Encerra(15))
    End Sub

    Private Sub objRelogio_ReforcoIndepResp(ByVal TempoMls As Integer) Handles objRelogio.ReforcoIndepResp
        NaJanela(Sub()
                     If blnEloInicial Then
                         blnEloInicial = False
                         IniciaPrograma(objElo(intComp, 1), TempoMls)
                         objRelogio.Evento = False
                     Else
                         Reforca(9, TempoMls)
                     End If
                 End Sub)
    End Sub

    Private Sub objRelogio_FimRC() Handles objRelogio.FimRC
        NaJanela(Sub() If blnRC Then FechaRC())
    End Sub

    Private Sub objRelogio_TrocaComponenteComplexo(ByVal tsTroca As TimeSpan, ByVal TempoMls As Integer) Handles objRelogio.TrocaComponenteComplexo
        NaJanela(Sub()
                     'Troca no fim da sessão não é feita; RC aberta fecha sem reforço
                     If objRelogio.DuracaoTempo And TempoMls >= objRelogio.TempoSessao Then Exit Sub
                     If blnRC Then FechaRC()
                     If Not blnFim Then TrocaComponente(TempoMls)
                 End Sub)
    End Sub

    Private Sub objRelogio_FimTO(ByVal tsTroca As TimeSpan, ByVal TempoMls As Integer) Handles objRelogio.FimTO
        NaJanela(Sub()
                     Registra(12, TempoMls)
                     IniciaComponente(TempoMls)
                 End Sub)
    End Sub

End Class
