' Measures elapsed time with TimeSpans. The caller stores a start, a current moment and a pause
' length through SetTimer, then reads the elapsed time either as parts or as total milliseconds.
' Each read works out moment minus start minus pause again from the stored values, so SetTimer
' must be called with a fresh moment before each read. Erro reports a start later than the moment,
' and also an elapsed time below zero. TempoAtualSistema supplies the absolute timestamps used for
' start and moment.
Namespace DLL_CTimer
Public Class CTimer

#Region "Variáveis locais CTimer"

    Private mStart As New TimeSpan
    Private mMoment As New TimeSpan
    Private mPause As New TimeSpan

    Private blnErrorExibed As Boolean

#End Region

#Region "Eventos CTimer"

    Public Event Erro(ByVal msgerror As String)

#End Region

#Region "Inicialização Propriedades e Métodos CTimer"

    Public Sub New()
        ' Starting from all-zero values makes every read return zero until SetTimer is called.
        SetTimer(TimeSpan.Zero, TimeSpan.Zero, TimeSpan.Zero)
    End Sub

    '-------------------------------------------------------------------------------------------------------------------------
    'MÉTODO - Define os valores de início, momento atual e pausa do cronômetro

    Public Sub SetTimer(ByVal StartValue As TimeSpan, ByVal MomentValue As TimeSpan, ByVal PauseValue As TimeSpan)
        ' A start equal to the moment is accepted and gives zero elapsed time. A start later than
        ' the moment clears all three values and raises Erro instead.
        If TimeSpan.Compare(StartValue, MomentValue) <= 0 Then
            Start = StartValue
            Moment = MomentValue
            Pause = PauseValue
        Else
            Start = TimeSpan.Zero
            Moment = TimeSpan.Zero
            Pause = TimeSpan.Zero
            Dim strErro As String = "The time of start is larger than the current time." & vbCrLf & "Both values were set to 0."
            RaiseEvent Erro(strErro)
        End If
    End Sub

    Public Property Start() As TimeSpan
        Get
            Start = mStart
        End Get
        Set(ByVal value As TimeSpan)
            ' Only spans above zero are kept, and zero or negative values become TimeSpan.Zero.
            ' Moment and Pause follow the same rule.
            If TimeSpan.Compare(value, TimeSpan.Zero) = 1 Then
                mStart = value
            Else
                mStart = TimeSpan.Zero
            End If
        End Set
    End Property

    Public Property Moment() As TimeSpan
        Get
            Moment = mMoment
        End Get
        Set(ByVal value As TimeSpan)
            If TimeSpan.Compare(value, TimeSpan.Zero) = 1 Then
                mMoment = value
            Else
                mMoment = TimeSpan.Zero
            End If
        End Set
    End Property

    Public Property Pause() As TimeSpan
        Get
            Pause = mPause
        End Get
        Set(ByVal value As TimeSpan)
            If TimeSpan.Compare(value, TimeSpan.Zero) = 1 Then
                mPause = value
            Else
                mPause = TimeSpan.Zero
            End If
        End Set
    End Property

    '-------------------------------------------------------------------------------------------------------------------------
    'MÉTODO - Calcula o tempo decorrido descontando a pausa

    Private Function Chronometer() As TimeSpan
        Dim tsResultado As TimeSpan, tsDecorrido As TimeSpan
        Dim tsMomento As TimeSpan = Moment
        tsMomento = tsMomento.Subtract(Start)
        ' Elapsed equals moment minus start minus pause. For example, start 10 s, moment 75 s and
        ' pause 5 s give 60 s.
        tsDecorrido = tsMomento.Subtract(Pause)

        ' When the pause is larger than the span, Erro is raised and tsResultado keeps its
        ' default, so the result is zero.
        If TimeSpan.Compare(tsDecorrido, TimeSpan.Zero) >= 0 Then
            tsResultado = tsDecorrido
        Else
            Dim strErro As String = "The time is negative!" & vbCrLf & "The software will be closed." & vbCrLf & "Contact the administrator."
            RaiseEvent Erro(strErro)
        End If

        Return tsResultado
    End Function

    Public Function ToIntHour() As Integer
        Return Chronometer().Hours
    End Function

    Public Function ToIntMin() As Integer
        Return Chronometer().Minutes
    End Function

    Public Function ToIntSec() As Integer
        Return Chronometer().Seconds
    End Function

    Public Function ToIntMls() As Integer
        Return Chronometer().Milliseconds
    End Function

    '-------------------------------------------------------------------------------------------------------------------------
    'MÉTODO - Tempo total do cronômetro em milisegundos

    Public Function TimeTotalSessaoMls() As Integer
        ' Each part calls Chronometer again on the same stored values, so all four describe the
        ' same span.
        Dim intHora As Integer = ToIntHour()
        Dim intMin As Integer = ToIntMin()
        Dim intSeg As Integer = ToIntSec()
        Dim intMls As Integer = ToIntMls()
        ' The Days part is not added, so the total only covers spans under 24 hours. For example,
        ' 1 h 2 min 3 s 500 ms gives (3600 + 120 + 3) * 1000 + 500 = 3 723 500.
        Return (intHora * 3600 + intMin * 60 + intSeg) * 1000 + intMls
    End Function

    Public Function TempoAtualSistema() As TimeSpan
        ' The time since year 1, date included, so a session that crosses midnight goes on.
        Return New TimeSpan(Now.Ticks)
    End Function

    Public Function Zero() As TimeSpan
        Return TimeSpan.Zero
    End Function

    ''' <summary>
    ''' Returns finish minus start with no check, so the result is negative when the finish comes
    ''' first.
    ''' </summary>
    Public Function Paused(ByVal StartPause As TimeSpan, ByVal FinishedPause As TimeSpan) As TimeSpan
        Return FinishedPause.Subtract(StartPause)
    End Function

#End Region

End Class
End Namespace
