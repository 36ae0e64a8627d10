Option Explicit On
Imports CTimer.DLL_CTimer
Imports CTimer.DLL_CTimerRespIndpReinf
Imports System.Timers

Namespace DLL_CTimeControleSessao
Public Class CTimeControle

#Region "Variáveis locais CTimeControle"

    Private intTotalSessaoMls As Integer

    ''' <summary>
    ''' objChronos is refreshed on each tick. Setters that read its TimeTotalSessaoMls without
    ''' calling SetTimer first get the value from the last tick, with no intPauseSes deduction.
    ''' </summary>
    Private objChronos As New DLL_CTimer.CTimer
    Private strTempo As String

    Private strMls As String
    Private blnDurTime As Boolean

    Private StartSes As New TimeSpan
    Private FinishSes As New TimeSpan
    ''' <summary>
    ''' PauseSes is only ever assigned zero in this class. Paused time is removed through
    ''' intPauseSes, in milliseconds, instead.
    ''' </summary>
    Private PauseSes As New TimeSpan

    Private objChronosProgComp As New DLL_CTimer.CTimer
    Private StartComp As New TimeSpan
    Private FinishComp As New TimeSpan

    ''' <summary>
    ''' Elapsed is raised on a thread-pool thread, so every event raised from TimerInterval reaches
    ''' its handlers off the UI thread.
    ''' </summary>
    Private WithEvents objTimer As New System.Timers.Timer
    Private WithEvents objTimerPause As New System.Timers.Timer

    Private intDurSessao As Integer

    Private blnEnableSessao As Boolean

    Private intTotalPauseSessaoMls As Integer

    Private blnErrorExibed As Boolean

    Private blnTrocaComplexo As Boolean
    Private intTempoTrocaComplexo As Integer
    Private intTrocaComponenteAcum As Integer

    ''' <summary>
    ''' Set by RC, FT and VT deliveries and never cleared in this class. The caller must reset it
    ''' through Evento before FT or VT can fire again.
    ''' </summary>
    Private blnEvento As Boolean
    Private blnAguardaEvento As Boolean

    Private blnTimeOut As Boolean
    Private intTimeOut As Integer
    Public blnTimeOutTrocaRef As Boolean
    Public intTOtrocaRef_ini As Integer

    Private PauseON As New TimeSpan
    Private PauseOFF As New TimeSpan
    Private TsPauseRCON As New TimeSpan
    Private PauseRCON, PauseRCOFF As Integer
    Private intPauseMls As Integer
    Public intPauseSes As Integer

    Private blnRC As Boolean
    Private intRC, intRCMls As Integer
    Private blnPauseRC As Boolean
    Private blnEvento_RC As Boolean

    Private intAtrasoRC_ini As Integer
    Private intAtrasoRCmls As Integer = 5000


    Private blnEvento_AtualizaPainel As Boolean
    Private intAtrasoPainel_ini As Integer
    Private intAtrasoPainelmls As Integer = 3000

    Public intTempoFaltaTroca As Integer

    Private blnLH As Boolean
    Private intLHmls As Integer
    Private intLH As Integer

    'FT2
    Public objFT As New CTimerRespIndpReinf_FT
    Private intFT As Integer
    Private intCarryOverFT As Integer
    Private blnCarryOverFT As Boolean

    'VT
    Public objVT As New CTimerRespIndpReinf_VT
    ' Session ms from which the current VT value is measured: 0 unless the caller sets it, as for
    ' a VT that starts with a later component.
    Public intVT As Integer


#End Region

#Region "Eventos CTimerControleSessão"

    Public Event FimSessao(ByVal TempoMls As Integer)
    Public Event TrocaComponenteComplexo(ByVal tsTroca As TimeSpan, ByVal TempoMls As Integer)
    Public Event FimTO(ByVal tsTroca As TimeSpan, ByVal TempoMls As Integer)
    Public Event FimRC()
    Public Event ReforcoIndepResp(ByVal TempoMls As Integer)
    Public Event FimPauseTC()
    Public Event IncrementoTempoTroca(ByVal Evento As Boolean, ByVal incremento As Integer)

#End Region

#Region "Inicialização Propriedade e Métodos DLL_CTimer"

    Public Sub New()
        strTempo = ""
        intTotalSessaoMls = 0
        intDurSessao = 0
        blnEnableSessao = False
        blnDurTime = True
        blnTrocaComplexo = False
        intTempoTrocaComplexo = 0

        objTimer.Enabled = False
        ' With 10 ms polling, events fire on the first tick at or past their due time, so they can
        ' land a few milliseconds late.
        objTimer.Interval = 10

        objTimerPause.Enabled = False
        objTimerPause.Interval = 10

        intTimeOut = 0
        blnTimeOut = False
        blnTimeOutTrocaRef = False

        intPauseMls = 0
        PauseSes = TimeSpan.Zero
        PauseON = TimeSpan.Zero


        PauseRCOFF = 0
        PauseRCON = 0

        intPauseSes = 0

        blnRC = False
        intRC = 0
        intRCMls = 0

        intFT = 0
        blnCarryOverFT = False
        intCarryOverFT = 0

        blnEvento = False
        blnAguardaEvento = False
        intVT = 0

        intTrocaComponenteAcum = 0

        blnEvento_RC = False
        blnEvento_AtualizaPainel = False

    End Sub

    '-------------------------------------------------------------------------------------------------------------------------
    'PROPRIEDADE - Obter: Valor da flag que indica que evento ocorreu
    'Timer para contagem da sessão

    Public Property Evento() As Boolean
        Get
            Evento = blnEvento
        End Get
        Set(ByVal value As Boolean)
            blnEvento = value
        End Set
    End Property

    '-------------------------------------------------------------------------------------------------------------------------
    'PROPRIEDADE - Obter: Valor da string de milisegundos do cronometro
    'Timer para contagem da sessão

    Public ReadOnly Property Mls() As String
        Get
            Mls = strMls
        End Get
    End Property

    '-------------------------------------------------------------------------------------------------------------------------
    'PROPRIEDADE - Obter: Valor total em milisegundos do cronômetro da sessão
    'Timer para contagem da sessão

    Public ReadOnly Property TotalSessaoMls() As Integer
        Get
            TotalSessaoMls = intTotalSessaoMls
        End Get
    End Property

    '-------------------------------------------------------------------------------------------------------------------------
    'PROPRIEDADE - Habilitado: Flag cronometro de sessao encerrar - por carryover ou não
    'Timer para contagem da sessão

    Public Property DuracaoTempo() As Boolean
        Get
            DuracaoTempo = blnDurTime
        End Get
        Set(ByVal Value As Boolean)
            blnDurTime = Value
        End Set
    End Property

    '-------------------------------------------------------------------------------------------------------------------------
    'PROPRIEDADE - Obter ou modificar a propriedade de duração do timer da sessão
    'Timer para contagem da sessão
    'Proriedade de leitura e escrita

    Public Property TempoSessao() As Integer
        Get
            TempoSessao = intDurSessao
        End Get
        Set(ByVal Value As Integer)
            ' Input is in minutes; the value is stored and returned in milliseconds, so 30 gives 1
            ' 800 000 and the getter does not round-trip. Above 35 791 minutes the product exceeds
            ' Integer range. A value of 0 with DuracaoTempo True ends the session on the first
            ' tick with no pending event.
            If Value > 0 Then
                intDurSessao = Value * 60 * 1000
            Else
                intDurSessao = 0
            End If
        End Set
    End Property

    '-------------------------------------------------------------------------------------------------------------------------
    'PROPRIEDADE - Obter o valor do valor inicial do cronômetro geral
    'Timer para contagem da sessão
    'Proriedade somente de leitura

    Public ReadOnly Property StartChronGeral() As TimeSpan
        Get
            StartChronGeral = StartSes
        End Get
    End Property

    '-------------------------------------------------------------------------------------------------------------------------
    'PROPRIEDADE - Obter o valor do valor atual do cronômetro geral
    'Timer para contagem da sessão
    'Proriedade somente de leitura

    Public ReadOnly Property AtualChronGeral() As TimeSpan
        Get
            AtualChronGeral = FinishSes
        End Get
    End Property

    '-------------------------------------------------------------------------------------------------------------------------
    'PROPRIEDADE - Obter o valor do cronômetro da sessão em formato de string
    'Timer para contagem da sessão
    'Proriedade Somente de leitura

    Public ReadOnly Property CronometroSessao() As String
        Get
            CronometroSessao = strTempo
        End Get
    End Property

    'PROPRIEDADE - Modificar o valor para iniciar sessão
    '--------------------------------------------------------------------------------------------------------------------------
    'Timer para contagem da sessão

    Public Property InicioSessao() As Boolean
        Get
            InicioSessao = blnEnableSessao
        End Get
        Set(ByVal value As Boolean)
            blnEnableSessao = value

            If blnEnableSessao = True Then
                ' Setting True again re-stamps StartSes and restarts the count, while intPauseSes
                ' and the schedule offsets are kept.
                StartSes = objChronos.TempoAtualSistema

                ' StartComp is taken only if TrocaCompProgComplexoTempo was already True.
                If blnTrocaComplexo = True Then
                    StartComp = StartSes
                End If

                objTimer.Enabled = True
            Else
                objTimer.Enabled = False
            End If
        End Set
    End Property

    '-------------------------------------------------------------------------------------------------------------------------
    'PROPRIEDADE - Obter ou modificar a propriedde de troca de componente em complexo
    'Timer para contagem da sessão

    Public Property TrocaCompProgComplexoTempo() As Boolean
        Get
            TrocaCompProgComplexoTempo = blnTrocaComplexo
        End Get
        Set(ByVal Value As Boolean)
            blnTrocaComplexo = Value
        End Set
    End Property

    '-------------------------------------------------------------------------------------------------------------------------
    'PROPRIEDADE - Obter ou modificar a propriedde de valor de troca de componente em complexo
    'Timer para contagem da sessão

    Public Property TempoTrocaProgComp() As Integer
        Get
            TempoTrocaProgComp = intTempoTrocaComplexo
        End Get
        Set(ByVal Value As Integer)
            ' Seconds in, milliseconds stored and returned: 45 gives 45 000.
            intTempoTrocaComplexo = Value * 1000
        End Set
    End Property

    '-------------------------------------------------------------------------------------------------------------------------
    'PROPRIEDADE - Obter ou Modificar o valor de TimeOt
    'Timer para contagem da sessão

    Public Property TimeOut() As Boolean
        Get
            TimeOut = blnTimeOut
        End Get
        Set(ByVal value As Boolean)
            If value Then
                PauseON = Now.TimeOfDay()
                intPauseMls = objChronos.TimeTotalSessaoMls
            End If

            ' The timeout end is measured from intTrocaComponenteAcum, the last component
            ' boundary, not from when this flag was set.
            blnTimeOut = value
        End Set
    End Property


    Public Property TimeOutTrocaRef() As Boolean
        Get
            Return blnTimeOutTrocaRef
        End Get
        Set(value As Boolean)
            If value Then
                ' The start is the session time of the last tick, as the check that ends it uses.
                intTOtrocaRef_ini = intTotalSessaoMls
            End If
            blnTimeOutTrocaRef = value
        End Set
    End Property


    '-------------------------------------------------------------------------------------------------------------------------
    'PROPRIEDADE - Obter ou Modificar o valor de TimeOut
    'Timer para contagem da sessão

    Public Property Valor_TimeOut() As Integer
        Get
            Valor_TimeOut = intTimeOut
        End Get
        Set(ByVal value As Integer)
            ' Seconds in, milliseconds stored and returned.
            intTimeOut = value * 1000
        End Set
    End Property

    Public Property Pause_RC() As Boolean
        Get
            Pause_RC = blnPauseRC
        End Get
        Set(value As Boolean)
            ' Setting False is what freezes the clock: it stores the raw elapsed ms in PauseRCON,
            ' and the ticks hold the count there while still checking the RC time limit. True
            ' only records the flag. Resuming goes through Pause_RC_OFF.
            If value = False Then
                'Atualiza a variável do cronômetro geral
                FinishSes = objChronos.TempoAtualSistema
                objChronos.SetTimer(StartSes, FinishSes, PauseSes)

                PauseRCON = objChronos.TimeTotalSessaoMls
            End If

            blnPauseRC = value

        End Set
    End Property

    'OFF
    Public Property Pause_RC_OFF() As Boolean
        Get
            Pause_RC_OFF = blnPauseRC
        End Get
        Set(ByVal value As Boolean)

            ' Acts only on True and only while PauseRCON > 0, adding the paused span to
            ' intPauseSes. Example: paused at raw 10 000 and resumed at raw 14 000, intPauseSes
            ' grows by 4 000 and the count resumes where it stopped. blnPauseRC is left unchanged.
            If value = True Then
                If PauseRCON > 0 Then
                    'Atualiza a variável do cronômetro geral
                    FinishSes = objChronos.TempoAtualSistema
                    objChronos.SetTimer(StartSes, FinishSes, PauseSes)

                    intPauseSes += (objChronos.TimeTotalSessaoMls - PauseRCON)

                    'Atualiza a variável do cronômetro geral
                    objChronos.SetTimer(StartSes, FinishSes, PauseSes)
                    intTotalSessaoMls = objChronos.TimeTotalSessaoMls - intPauseSes
                    ' Zero means not paused to the tick checks that test PauseRCON = 0.
                    PauseRCON = 0
                    objTimer.Enabled = True
                End If
            End If

        End Set
    End Property

    Public Property RespostaConsumacao() As Boolean
        Get
            RespostaConsumacao = blnRC
        End Get
        Set(ByVal value As Boolean)

            If value = True Then
                ' FimRC fires once the raw chronometer minus this stamp reaches intRC.
                intRCMls = objChronos.TimeTotalSessaoMls
            End If

            blnRC = value
        End Set
    End Property

    Public Property Tempo_RespostaConsumacao() As Integer
        Get


            Tempo_RespostaConsumacao = intRC
        End Get
        Set(ByVal value As Integer)
            ' Seconds in, milliseconds stored and returned.
            intRC = value * 1000
        End Set
    End Property

    '-------------------------------------------------------------------------------------------------------------------------
    'PROPRIEDADE - Obter ou Modificar o valor para tipo de encerramento do FT
    'Timer para contagem da sessão

    Public Property CarryOverFT() As Boolean
        Get
            CarryOverFT = blnCarryOverFT
        End Get
        Set(ByVal value As Boolean)
            If value = True Then

                ' Stores the time already elapsed in the current FT interval, for example
                ' TempoIniFT 20 000 and session 26 000 give 6 000. The FT check compares against
                ' TempoFixo minus this value, and it is reset to 0 after the next FT delivery.
                intCarryOverFT = intTotalSessaoMls - objFT.TempoIniFT
            Else
                intCarryOverFT = 0
            End If
            blnCarryOverFT = value
        End Set
    End Property


    Public Property CarryOverFT_Valor() As Integer
        Get
            CarryOverFT_Valor = intCarryOverFT
        End Get
        Set(ByVal value As Integer)
            ' Zero or negative stores 0.
            If value > 0 Then
                intCarryOverFT = value
            Else
                intCarryOverFT = 0
            End If
        End Set
    End Property

#End Region

#Region "Inicialização Timer de controle de 2s de encerramento - sessão-timer"

    '-------------------------------------------------------------------------------------------------------------------------
    'Timer para contagem da sessão

    Private Sub TimerInterval(sender As Object, e As EventArgs) Handles objTimer.Elapsed
        SyncLock objTimer

            ' Each tick refreshes the chronometer, derives the pause-adjusted session time, then tests
            ' in fixed order: RC, FT, VT, timeouts, component change, session end.
            FinishSes = objChronos.TempoAtualSistema

            'IMPLEMENTADO O PAUSE#######################################################################
            'PEDE AO TIMER PARA FAZER SEU SERVIÇO DE CRONOMETRAGEM
            objChronos.SetTimer(StartSes, FinishSes, PauseSes)

            'TEMPO DO CRONOMETRO NO MOMENTO SEM INTERFERENCIAS COM PAUSE DO CRONOMETRO
            intTotalSessaoMls = If(PauseRCON > 0, PauseRCON, objChronos.TimeTotalSessaoMls) - intPauseSes
            ' Raw chronometer minus accumulated pauses, for example raw 64 000 with 4 000 paused gives
            ' 60 000; during an RC pause it stays at the value it had when the pause began. strTempo
            ' is that number as text, not a formatted clock.
            strTempo = intTotalSessaoMls.ToString

            'HA ALGUM EVENTO PARA SER ATENDIDO?###################
            '1-ENCERRAMENTO DA SESSÃO
            '------------------------------------------------------
            'NAO HA
            'VER ABAIXO RC, TC, FT e Evento

            '2-TROCA DE COMPONENTE EM COMPLEXOS - ENTRA EM FUNCIONAMENTO O CONTADOR DE TROCAS
            '------------------------------------------------------------------------------------------
            '2 situações para troca: com timeout ou não

            '3-LIMITAD HOLD
            '----------------------------------------------------------------------------------------------

            '4-TIME OUT
            '----------------------------------------------------------------------------------------------

            '5-RESPOSTA DE CONSUMAÇÃO
            '-----------------------------------------------------------------------------------------------

            '6-REFORMADOR INDEPENDENTE DE RESPOSTA - mais de um, preparado para um (IRT ou DRL)FT-----
            '-----------------------------------------------------------------------------------------------


            '7-REFORMADOR INDEPENDENTE DE RESPOSTA - mais de um, preparado para um (IRT ou DRL)VT-----
            '-----------------------------------------------------------------------------------------------------


            If blnAguardaEvento = False Then
                '8-VERIFICACAO RC -CONSUMACAO--------------------------
                '------------------------------------------------------
                If PauseRCON = 0 Or blnRC Then 'verifica se não está com pause=on


                    ' Checked while not paused, and while a pause waits for the RC limit, on the raw
                    ' chronometer as intRCMls is; the pause ends with it. RC does not test blnEvento,
                    ' so it can fire with an event pending; it sets blnEvento, which then blocks FT
                    ' and VT on the same tick.
                    If (blnRC = True) And (objChronos.TimeTotalSessaoMls - intRCMls >= intRC) Then

                        blnRC = False
                        If blnPauseRC = False Then
                            Pause_RC_OFF = True  'desativa a pausa para TCs
                        End If

                        blnEvento = True
                        RaiseEvent FimRC()
                    End If

                    '9-FT--------------------------------------------
                    '------------------------------------------------------

                    If objFT.Enable = True And intTotalSessaoMls - objFT.TempoIniFT >= objFT.TempoFixo - intCarryOverFT And blnEvento = False Then

                        ' Advancing by TempoFixo rather than to the current time keeps FT on a fixed
                        ' grid. TempoFixo 10 000 fired at 10 007 makes the next one due at 20 000.
                        objFT.TempoIniFT += objFT.TempoFixo

                        blnEvento = True
                        RaiseEvent ReforcoIndepResp(intTotalSessaoMls)

                        'se FT treino, incrementa contador de reforçamento
                        If objFT.Treino = True Then objFT.IncrementaReforcoTreino()

                        'reforçador entregue, flag de controle evento OFF
                        intCarryOverFT = 0
                    End If


                    '10-VT----------------------------------------------
                    If objVT.Enable = True And intTotalSessaoMls - intVT >= objVT.TempoVigente And blnEvento = False Then
                        ' intVT accumulates the VT values already served, so each is measured from the
                        ' previous due time. It is advanced with the current value before the list
                        ' moves on.
                        intVT += objVT.TempoVigente

                        blnEvento = True
                        RaiseEvent ReforcoIndepResp(intTotalSessaoMls)

                        'se VT , incrementa contador de valor vigente - avança para ao próximo da lista

                        objVT.IncrementaValorLista()

                    End If

                    '10-TIME OUT por TROCA REF-----------------------
                    If blnTimeOutTrocaRef And (intTotalSessaoMls - intTOtrocaRef_ini) >= intTimeOut Then

                        ' A duration of 0 stays 0. Otherwise the session is extended by the timeout
                        ' length.
                        If intDurSessao > 0 Then
                            intDurSessao += intTimeOut
                        End If
                        blnTimeOutTrocaRef = False

                        'Evento para gerenciar os eventos de interrupcao de troca de componente em complexo
                        'Ele também passa os parâmetros de troca atual em TS e integer (ms)
                        RaiseEvent FimTO(FinishSes, intTotalSessaoMls)
                    End If

                    '11-TIME OUT COMPONENTES COMPLEXOS--------------------
                    If blnTrocaComplexo = True Then

                        'se precisa livrar tempo para trocar componentes ou fazer time out
                        'Situação timeout--------------------------------------------
                        '-------------------------------------------------------------------
                        If blnTimeOut = True Then


                            'troca componente pelo timeout-----------
                            If (intTotalSessaoMls - intTrocaComponenteAcum) >= intTimeOut Then 'testa se o timeout programado acaba em um intervalo de troca programada
                                ' Boundaries advance by fixed amounts from intTrocaComponenteAcum. An
                                ' interval of 60 000 and a timeout of 10 000 give a change at 60 000,
                                ' the timeout end at 70 000 and the next change at 130 000. Here the
                                ' duration is extended even when it is 0.
                                intTrocaComponenteAcum += intTimeOut
                                intDurSessao += intTimeOut
                                blnTimeOut = False 'interrompe o timeout
                                'Evento para gerenciar os eventos de troca de componente em complexo
                                'Ele também passa os parâmetros de troca atual em TS e integer (ms)
                                RaiseEvent FimTO(FinishSes, intTotalSessaoMls)

                            End If


                        Else 'Troca normal de componente acaba por aqui (caso contrário, sai e verifica se deu o TO agora
                            '------------------------------------------------------------------------------------
                            If (intTotalSessaoMls - intTrocaComponenteAcum) >= intTempoTrocaComplexo Then
                                ' With intTempoTrocaComplexo at 0 this condition holds on every tick.
                                intTrocaComponenteAcum += intTempoTrocaComplexo

                                'Evento para gerenciar os eventos de troca de componente em complexo
                                'Ele também passa os parâmetros de troca atual em TS e integer (ms)
                                RaiseEvent TrocaComponenteComplexo(FinishSes, intTotalSessaoMls)

                            End If
                        End If

                    End If
                End If


                '12-ENCERRAMENTO SESSAO-------------------------------
                '------------------------------------------------------
                If intTotalSessaoMls >= intDurSessao And blnDurTime = True And PauseRCON = 0 Then
                    'Verifica se não é o caso de levar a contagem até o final (carryover) ou não (se não leva, ocorra o tempo esgotado ou uma consumação

                    'so vejo se há evento para atender se houver tempo para isso.

                    If blnEvento = False Then

                        'nao ha evento, encerra o timer e a sessao
                        objTimer.Enabled = False

                        ' Set directly rather than through InicioSessao, so StartSes is left as it
                        ' was.
                        blnEnableSessao = False

                        ' Raised on the first tick at or past the duration with no pending event:
                        ' with one pending, the session ends once the caller clears Evento.
                        RaiseEvent FimSessao(intTotalSessaoMls)

                    End If


                End If

            End If
        End SyncLock

    End Sub


#End Region

End Class
End Namespace
