Namespace DLL_CTimerRespIndpReinf
''' <summary>
''' Reforçador independente de resposta em tempo fixo (FT). CTimeControle entrega o reforço quando o
''' tempo da sessão menos TempoIniFT alcança TempoFixo e então avança TempoIniFT em TempoFixo.
''' </summary>
Public Class CTimerRespIndpReinf_FT

    Private blnEnable As Boolean
    Private intTempoIniFT As Integer
    Private intTempoFixo As Integer
    Private blnTreino As Boolean
    Private intReforcosTreino As Integer

    Public Sub New()
        blnEnable = False
        intTempoIniFT = 0
        intTempoFixo = 0
        blnTreino = False
        intReforcosTreino = 0
    End Sub

    'Habilita o FT
    Public Property Enable() As Boolean
        Get
            Enable = blnEnable
        End Get
        Set(ByVal value As Boolean)
            blnEnable = value
        End Set
    End Property

    'Tempo da sessão (ms) em que começou o intervalo FT vigente
    Public Property TempoIniFT() As Integer
        Get
            TempoIniFT = intTempoIniFT
        End Get
        Set(ByVal value As Integer)
            intTempoIniFT = value
        End Set
    End Property

    'Intervalo FT em ms
    Public Property TempoFixo() As Integer
        Get
            TempoFixo = intTempoFixo
        End Get
        Set(ByVal value As Integer)
            intTempoFixo = value
        End Set
    End Property

    'FT em treino: conta os reforços entregues
    Public Property Treino() As Boolean
        Get
            Treino = blnTreino
        End Get
        Set(ByVal value As Boolean)
            blnTreino = value
            intReforcosTreino = 0
        End Set
    End Property

    Public Sub IncrementaReforcoTreino()
        intReforcosTreino += 1
    End Sub

End Class

''' <summary>
''' Reforçador independente de resposta em tempo variável (VT): TempoVigente é o valor (ms) da lista
''' que vale agora, medido a partir do vencimento anterior; IncrementaValorLista passa ao próximo valor,
''' em ordem, voltando ao primeiro no fim da lista.
''' </summary>
Public Class CTimerRespIndpReinf_VT

    Private blnEnable As Boolean
    Private intValores() As Integer
    Private intIndice As Integer

    Public Sub New()
        blnEnable = False
        intValores = New Integer() {}
        intIndice = 0
    End Sub

    'Habilita o VT
    Public Property Enable() As Boolean
        Get
            Enable = blnEnable
        End Get
        Set(ByVal value As Boolean)
            blnEnable = value
        End Set
    End Property

    'Lista de valores em segundos, "v1|v2|...|" (ListaValoresPrograma)
    Public WriteOnly Property ListaValores() As String
        Set(ByVal value As String)
            Dim lista As New List(Of Integer)
            For Each strValor As String In value.Split("|"c)
                If strValor.Trim <> "" Then lista.Add(CInt(Val(strValor) * 1000))
            Next
            intValores = lista.ToArray
            intIndice = 0
        End Set
    End Property

    'Valor VT vigente em ms
    Public ReadOnly Property TempoVigente() As Integer
        Get
            If intValores.Length = 0 Then Return 0
            TempoVigente = intValores(intIndice)
        End Get
    End Property

    Public Sub IncrementaValorLista()
        If intValores.Length > 0 Then intIndice = (intIndice + 1) Mod intValores.Length
    End Sub

End Class
End Namespace
