' Sessions run as ProgRefV4 runs them: configured through 006's CCfgSessao (as frmCadCfgSessao does),
' started with CSessao.IniciaSessao, the participant's window driven as a user would. Durations in a
' configuration are minutes, so sessions end by reinforcers or by the experimenter; only the job "ends
' at its time" needs a 1-minute session.
Partial Public Class SessaoTests

    Private strInstrucaoInicial As String

    Public Sub New()
        Banco.Novo()
    End Sub

    ' A session configured as frmCadCfgSessao.CadastrarSessao does: the session row, then one program row
    ' per component number in order. Each program sets what it needs over the class's defaults.
    Private Function Configura(intTempo As Integer, intReforcos As Integer, intTipo As Integer, ParamArray progs() As Action(Of CBancoDados.Dll_CadCfgSessao.CCfgSessao)) As CBancoDados.Dll_CadCfgSessao.CCfgSessao
        Dim obj As New CBancoDados.Dll_CadCfgSessao.CCfgSessao
        obj.Cadastro = True
        obj.Experimentador = 1
        obj.Participante = 7
        obj.Titulo = "Sessão " & Guid.NewGuid().ToString("N")
        obj.DuracaoTempo = intTempo
        obj.DuracaoReforco = intReforcos
        obj.TipoPrograma = intTipo
        If strInstrucaoInicial IsNot Nothing Then
            obj.CorFundoInstrucaoInicial = "#FFFF00"
            obj.TextoInstrucaoInicial = strInstrucaoInicial
            obj.CadastroInstrucao()
        End If
        obj.CadastroConfiguracaoSessao()
        For i = 0 To progs.Length - 1
            obj.Componente = i
            progs(i)(obj)
            obj.CadastroProgramasSessao()
        Next
        Return obj
    End Function

    ' Runs the session; tela drives the participant's window. Returns the record stored in table_dados.
    Private Function Roda(id As Integer, tela As Action(Of Form), Optional resposta As String = Nothing) As String
        Dim objSessao As New CSessao.Dll_Sessao.CSessao
        objSessao.IDCfgSessao = id
        objSessao.IDExperimentador = 1
        ' A session still running after tela is closed (cancelled), so no test hangs.
        Ui.Run(Sub() objSessao.IniciaSessao(), Sub(f)
                                                    tela(f)
                                                    If f.Visible Then f.Close()
                                                End Sub, resposta)
        Assert.False(IO.Directory.Exists(Application.StartupPath & "\bckupsessao"))
        Return Valor("SELECT resultado_dados FROM table_dados WHERE idcfgsessao_dados = " & id)
    End Function

    ' The (code, ms) pairs after the header "1|id|2|date|"; checks the format on the way.
    Private Function Eventos(registro As String, id As Integer) As List(Of Integer())
        Dim t() As String = registro.Split("|"c)
        Assert.Equal({"1", id.ToString, "2"}, t.Take(3).ToArray)
        Assert.Matches("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d$", t(3))
        Assert.Equal("", t.Last)
        Dim lst As New List(Of Integer())
        For i = 4 To t.Length - 3 Step 2
            Assert.Matches("^\d+$", t(i))
            lst.Add({CInt(t(i)), CInt(t(i + 1))})
        Next
        Return lst
    End Function

    Private Function Codigos(lst As List(Of Integer())) As String
        Return String.Join(",", lst.Select(Function(x) x(0)))
    End Function

    ' A key pressed on the window (Mono's SendKeys reaches no window under Xvfb): the form's KeyDown.
    Private Sub Tecla(f As Form, tecla As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New KeyEventArgs(tecla)})
    End Sub

    <Fact>
    Public Sub FR_ComPontos_TerminaNoTempo_E_FicaFeita()
        ' The clock starts when the participant dismisses the initial instruction (a key).
        strInstrucaoInicial = "Clique no botão."
        Dim obj = Configura(1, 0, 1, Sub(p)
                                         p.Programa = 3
                                         p.ValoresPrograma = "2"
                                         p.PainelPontos = True
                                         p.IncCadaReforco = 5
                                         p.Instrucao = True
                                         p.TextoInstrucao = "Ganhe pontos."
                                     End Sub)
        Dim visto As New List(Of String)
        Dim registro = Roda(obj.IDCfgSessao, Sub(f)
                                                   Dim op = Ctl(Of Button)(f, "btnOperandum")
                                                   Dim inicial = Ctl(Of Label)(f, "lblInstrucaoInicial")
                                                   Dim tela = Sub() visto.Add(inicial.Visible & "/" & inicial.Text & "/" & op.Visible & "/" & Ctl(Of Label)(f, "lblInstrucao").Text & "/" & Ctl(Of Label)(f, "lblPontos").Text)
                                                   tela()
                                                   Ui.Espera(500) : Tecla(f, Keys.Space)
                                                   For i = 1 To 4 : op.PerformClick() : Next
                                                   tela()
                                                   Ui.Espera(63000, Function() Not f.Visible)
                                               End Sub)
        Assert.Equal({"True/Clique no botão./False/Instrução/0", "False/Clique no botão./True/Ganhe pontos./10"}, visto.ToArray)
        Dim lst = Eventos(registro, obj.IDCfgSessao)
        Assert.Equal("4,5,4,5,15,3", Codigos(lst))
        Assert.InRange(lst(4)(1), 60000, 60200)
        Assert.Equal("3", Valor("SELECT coleta_cfgsessao FROM table_cfgsessao WHERE id_cfgsessao = " & obj.IDCfgSessao))
        Dim part As New CBancoDados.Dll_Participante.CParticipante
        part.IDParticipante = 7
        part.BuscaSessaoRealizada()
        Assert.True(part.ListaSessoesRealizadas.ContainsKey(obj.IDCfgSessao.ToString))
    End Sub

    <Fact>
    Public Sub CRF_TerminaAposOsReforcos()
        Dim obj = Configura(0, 3, 1, Sub(p) p.Programa = 1)
        Dim registro = Roda(obj.IDCfgSessao, Sub(f)
                                                   Dim op = Ctl(Of Button)(f, "btnOperandum")
                                                   For i = 1 To 3 : op.PerformClick() : Next
                                                   Ui.Espera(1000, Function() Not f.Visible)
                                               End Sub)
        Assert.Equal("5,5,5,15,3", Codigos(Eventos(registro, obj.IDCfgSessao)))
    End Sub

    <Fact>
    Public Sub VI_ComLimitedHold_RecomecaOIntervalo()
        ' VI 1 s, 1 s, limited hold 1 s: reinforced at ~1.1 s; at +2.5 s the hold has lapsed (the
        ' interval restarted at +2 s), at +3.2 s it is available again.
        Dim obj = Configura(0, 2, 1, Sub(p)
                                         p.Programa = 6
                                         p.ValoresPrograma = "1"
                                         p.ListaValoresPrograma = "1|1|"
                                         p.LimitedHold = 1
                                     End Sub)
        Dim registro = Roda(obj.IDCfgSessao, Sub(f)
                                                   Dim op = Ctl(Of Button)(f, "btnOperandum")
                                                   Ui.Espera(1100) : op.PerformClick()
                                                   Ui.Espera(2500) : op.PerformClick()
                                                   Ui.Espera(700) : op.PerformClick()
                                                   Ui.Espera(1000, Function() Not f.Visible)
                                               End Sub)
        Dim lst = Eventos(registro, obj.IDCfgSessao)
        Assert.Equal("5,4,5,15,3", Codigos(lst))
        Assert.InRange(lst(2)(1) - lst(0)(1), 3000, 4000)
    End Sub

    <Fact>
    Public Sub FT_ReforcaSemResposta()
        Dim obj = Configura(0, 2, 1, Sub(p)
                                         p.Programa = 9
                                         p.ValoresPrograma = "1"
                                     End Sub)
        Dim registro = Roda(obj.IDCfgSessao, Sub(f)
                                                   Ctl(Of Button)(f, "btnOperandum").PerformClick()
                                                   Ui.Espera(3000, Function() Not f.Visible)
                                               End Sub)
        Dim lst = Eventos(registro, obj.IDCfgSessao)
        Assert.Equal("4,9,9,15,3", Codigos(lst))
        Assert.InRange(lst(1)(1), 1000, 1100)
        Assert.InRange(lst(2)(1), 2000, 2100)
    End Sub

    <Fact>
    Public Sub DoisComponentes_TrocaPorTempo_ComTimeOut()
        ' Component 1 CRF on red, component 2 extinction on blue; change every 1 s with a 1 s timeout
        ' (operandum withdrawn): 1 at 0-1 s, timeout 1-2 s, 2 at 2-3 s, timeout 3-4 s, 1 from 4 s.
        Dim obj = Configura(0, 2, 3, Sub(p)
                                         p.Programa = 1
                                         p.CorFundoSessao = "#FF0000"
                                     End Sub, Sub(p)
                                                  p.Programa = 2
                                                  p.CorFundoSessao = "#0000FF"
                                              End Sub)
        obj.TempoTroca = 1
        obj.TimeOut = 1
        obj.SequenciaComponentes = "1|2|1|2|"
        obj.CadastroSequenciaComponentes()
        Dim visto As New List(Of String)
        Dim registro = Roda(obj.IDCfgSessao, Sub(f)
                                                   Dim op = Ctl(Of Button)(f, "btnOperandum")
                                                   Dim tela = Sub() visto.Add(f.BackColor.B & "/" & op.Visible)
                                                   op.PerformClick() : tela()
                                                   Ui.Espera(1500) : tela()
                                                   Ui.Espera(1000) : tela() : op.PerformClick()
                                                   Ui.Espera(2000) : tela() : op.PerformClick()
                                                   Ui.Espera(1000, Function() Not f.Visible)
                                               End Sub)
        Assert.Equal({"0/True", "0/False", "255/True", "0/True"}, visto.ToArray)
        Dim lst = Eventos(registro, obj.IDCfgSessao)
        Assert.Equal("5,12,12,4,12,12,5,15,3", Codigos(lst))
        Assert.Equal({1000, 2000, 3000, 4000}, {lst(1)(1), lst(2)(1), lst(4)(1), lst(5)(1)}.Select(Function(x) ((x + 50) \ 100) * 100).ToArray)
    End Sub

    <Fact>
    Public Sub RespostaDeConsumacao_ComORelogioParado()
        ' CRF with a consummatory response: limit 1 s, clock stopped and operandum withdrawn while the
        ' RC panel shows. The first RC lapses (no points), the second is made.
        Dim obj = Configura(0, 2, 1, Sub(p)
                                         p.Programa = 1
                                         p.PainelPontos = True
                                         p.RespConsumacao = True
                                         p.TempoLimiteRC = 1
                                         p.ContinuaCronometro = False
                                         p.ManterOperandumRC = False
                                     End Sub)
        Dim visto As New List(Of String)
        Dim registro = Roda(obj.IDCfgSessao, Sub(f)
                                                   Dim op = Ctl(Of Button)(f, "btnOperandum")
                                                   Dim rc = Ctl(Of Panel)(f, "pnlRC")
                                                   Dim tela = Sub() visto.Add(op.Visible & "/" & rc.Visible & "/" & Ctl(Of Label)(f, "lblPontos").Text)
                                                   op.PerformClick() : tela()
                                                   Ui.Espera(1500) : tela()
                                                   op.PerformClick() : Ui.Espera(300)
                                                   Ctl(Of Button)(f, "btnRC").PerformClick()
                                                   Ui.Espera(1000, Function() Not f.Visible)
                                               End Sub)
        Assert.Equal({"False/True/0", "True/False/0"}, visto.ToArray)
        Dim lst = Eventos(registro, obj.IDCfgSessao)
        Assert.Equal("6,20,6,7,20,15,3", Codigos(lst))
        Assert.InRange(lst(1)(1), 1000, 1100)
        ' Stopped clock: the second 6 comes 1.5 s later in real time, 0.5 s later in session time.
        Assert.InRange(lst(2)(1) - lst(0)(1), 400, 700)
        Assert.InRange(lst(3)(1) - lst(2)(1), 0, 20)
    End Sub

    <Fact>
    Public Sub Experimentador_EncerraAntes()
        Dim obj = Configura(1, 0, 1, Sub(p) p.Programa = 1)
        Dim registro = Roda(obj.IDCfgSessao, Sub(f)
                                                   Ctl(Of Button)(f, "btnOperandum").PerformClick()
                                                   Tecla(f, Keys.Escape)
                                                   Ui.Espera(2000, Function() Not f.Visible)
                                               End Sub, "Yes")
        Assert.Contains(Ui.Mensagens, Function(m) m.StartsWith("Sessão: Encerrar a sessão agora?"))
        Dim lst = Eventos(registro, obj.IDCfgSessao)
        Assert.Equal("5,16,3", Codigos(lst))
        Assert.InRange(lst(1)(1), 0, 5000)
    End Sub

    ' Runs a session whose window only takes clicks on the operandum, waiting esperas(i) ms before click i.
    Private Function Clica(id As Integer, ParamArray esperas() As Integer) As List(Of Integer())
        Return Eventos(Roda(id, Sub(f)
                                    Dim op = Ctl(Of Button)(f, "btnOperandum")
                                    For Each intAtraso As Integer In esperas
                                        Ui.Espera(intAtraso) : op.PerformClick()
                                    Next
                                    Ui.Espera(2000, Function() Not f.Visible)
                                End Sub), id)
    End Function

    <Fact>
    Public Sub Tandem_EloInicialPassaAoTerminalSemReforco()
        Dim obj = Configura(0, 2, 2, Sub(p)
                                         p.Programa = 3
                                         p.ValoresPrograma = "2"
                                     End Sub, Sub(p)
                                                  p.Programa = 3
                                                  p.ValoresPrograma = "1"
                                              End Sub)
        Assert.Equal("4,4,5,4,4,5,15,3", Codigos(Clica(obj.IDCfgSessao, 0, 0, 0, 0, 0, 0)))
    End Sub

    <Fact>
    Public Sub Treino_ARazaoCresceACadaCriterio()
        ' FR training "1|1|2": FR 1 for two reinforcers, then FR 2.
        Dim obj = Configura(0, 3, 7, Sub(p)
                                         p.Programa = 3
                                         p.ValoresPrograma = "1"
                                         p.ListaValoresPrograma = "1|1|2"
                                     End Sub)
        Assert.Equal("5,5,4,5,15,3", Codigos(Clica(obj.IDCfgSessao, 0, 0, 0, 0)))
    End Sub

    <Fact>
    Public Sub DRL_ComLimitedHold()
        ' DRL 1 s, hold 1 s: IRTs 0.3 s (short), 1.2 s (reinforced), 2.5 s (past the hold), 1.1 s.
        Dim obj = Configura(0, 2, 1, Sub(p)
                                         p.Programa = 7
                                         p.ValoresPrograma = "1"
                                         p.LimitedHold = 1
                                     End Sub)
        Assert.Equal("4,5,4,5,15,3", Codigos(Clica(obj.IDCfgSessao, 300, 1200, 2500, 1100)))
    End Sub

    <Fact>
    Public Sub DRH_RespostasDentroDaJanela()
        ' DRH 2 responses in 1 s.
        Dim obj = Configura(0, 1, 1, Sub(p)
                                         p.Programa = 8
                                         p.ValoresPrograma = "2"
                                         p.ListaValoresPrograma = "1"
                                     End Sub)
        Assert.Equal("4,4,5,15,3", Codigos(Clica(obj.IDCfgSessao, 0, 1200, 100)))
    End Sub

    <Fact>
    Public Sub VT_NoSegundoComponente_ContaDoInicioDoComponente()
        ' Component 2 (VT 0.5 s) starts at 1 s: its first reinforcer comes at 1.5 s.
        Dim obj = Configura(0, 1, 3, Sub(p) p.Programa = 2, Sub(p)
                                                               p.Programa = 10
                                                               p.ListaValoresPrograma = "0.5|"
                                                           End Sub)
        obj.TempoTroca = 1
        obj.SequenciaComponentes = "1|2|"
        obj.CadastroSequenciaComponentes()
        Dim lst = Clica(obj.IDCfgSessao)
        Assert.Equal("12,9,15,3", Codigos(lst))
        Assert.InRange(lst(1)(1), 1500, 1600)
    End Sub

    <Fact>
    Public Sub CarryOver_OComponenteQueVoltaRetomaARazao()
        ' Both components FR 2, changing every 1 s; one response in each visit (~0, 1.5, 2.5, 3.5 s). With
        ' carry-over the response of the first visit counts on the return; without, no visit reaches 2.
        Dim fr2 As Action(Of CBancoDados.Dll_CadCfgSessao.CCfgSessao) = Sub(p)
                                                                            p.Programa = 3
                                                                            p.ValoresPrograma = "2"
                                                                        End Sub
        Dim registros As New List(Of String)
        For Each blnCarryOver In {True, False}
            Dim obj = Configura(0, 2, 3, fr2, fr2)
            obj.TempoTroca = 1
            obj.CarryOver = blnCarryOver
            obj.SequenciaComponentes = "1|2|"
            obj.CadastroSequenciaComponentes()
            registros.Add(Codigos(Clica(obj.IDCfgSessao, 0, 1500, 1000, 1000)))
        Next
        Assert.Equal("4,12,4,12,5,12,5,15,3", registros(0))
        Assert.StartsWith("4,12,4,12,4,12,4,12,", registros(1))
    End Sub

    <Fact>
    Public Sub TrocaPorReforcos_TimeOutEmTempoDeSessao_ComORelogioParado()
        ' Component 1: CRF with a consummatory response and the clock stopped until it is made (0.5 s);
        ' the reinforcer changes the component, with a 1 s timeout counted in session time.
        Dim obj = Configura(0, 2, 3, Sub(p)
                                         p.Programa = 1
                                         p.RespConsumacao = True
                                         p.ContinuaCronometro = False
                                     End Sub, Sub(p)
                                                  p.Programa = 1
                                                  p.RespConsumacao = False
                                                  p.ContinuaCronometro = True
                                              End Sub)
        obj.ReforcoTroca = 1
        obj.TimeOut = 1
        obj.SequenciaComponentes = "1|2|"
        obj.CadastroSequenciaComponentes()
        Dim lst = Eventos(Roda(obj.IDCfgSessao, Sub(f)
                                                   Ctl(Of Button)(f, "btnOperandum").PerformClick()
                                                   Ui.Espera(500) : Ctl(Of Button)(f, "btnRC").PerformClick()
                                                   Ui.Espera(1300) : Ctl(Of Button)(f, "btnOperandum").PerformClick()
                                                   Ui.Espera(2000, Function() Not f.Visible)
                                               End Sub), obj.IDCfgSessao)
        Assert.Equal("6,7,20,12,12,5,15,3", Codigos(lst))
        Assert.InRange(lst(2)(1), 450, 600)
        Assert.InRange(lst(4)(1) - lst(3)(1), 1000, 1100)
    End Sub

    ' The clock mend: an end that meets a pending event (Evento) comes once the event is served.
    <Fact>
    Public Sub Relogio_FimEsperaOEventoPendente()
        Dim ctl As New CTimer.DLL_CTimeControleSessao.CTimeControle
        Dim fim As New Threading.ManualResetEventSlim(False)
        AddHandler ctl.FimSessao, Sub(t) fim.Set()
        ctl.TempoSessao = 0
        ctl.Evento = True
        ctl.InicioSessao = True
        Assert.False(fim.Wait(300))
        ctl.Evento = False
        Assert.True(fim.Wait(1000))
    End Sub

End Class
