''' <summary>
''' Listas de valores para esquemas de intervalo variável: progressões de Fleshler e Hoffman (1962)
''' e de Catania e Reynolds (1968). CheckValues recebe o valor médio e o número de elementos, que
''' as progressões usam; ShuffleArray embaralha uma lista no lugar.
''' </summary>
Public Class CProgressionVI

    Private intValorMedio As Integer
    Private intNElementos As Integer
    Private rndm As New Random

    ''' <summary>
    ''' Guarda os valores das progressões. Valores que não sejam > 2 lançam ArgumentException,
    ''' que o FrmSorteio mostra como "You must enter integers numbers (> 2)".
    ''' </summary>
    Public Sub CheckValues(ByVal intMedio As Integer, ByVal intElem As Integer)
        If intMedio <= 2 Or intElem <= 2 Then
            Throw New ArgumentException("Os valores devem ser > 2.")
        End If
        intValorMedio = intMedio
        intNElementos = intElem
    End Sub

    ''' <summary>
    ''' t(n) = T[1 + ln N + (N - n) ln(N - n) - (N - n + 1) ln(N - n + 1)], n = 1..N, com 0 ln 0 = 0;
    ''' a soma é N.T, então a média é T (antes do arredondamento para inteiros).
    ''' </summary>
    Public Function Fleshler_Hoffman() As Integer()
        Dim arr(intNElementos - 1) As Integer
        Dim k As Integer
        For n As Integer = 1 To intNElementos
            k = intNElementos - n
            arr(n - 1) = CInt(intValorMedio * (1 + Math.Log(intNElementos) + If(k = 0, 0, k * Math.Log(k)) - (k + 1) * Math.Log(k + 1)))
        Next
        Return arr
    End Function

    ''' <summary>
    ''' Progressão aritmética t(n) = (2n - 1).T / N, n = 1..N: os pontos médios de N faixas iguais
    ''' entre 0 e 2T, de média T. Os valores são simétricos em torno de T e o arredondamento para o
    ''' par mais próximo mantém a simetria, então a média dos inteiros continua T.
    ''' </summary>
    Public Function Catania_Reynolds() As Integer()
        Dim arr(intNElementos - 1) As Integer
        For n As Integer = 1 To intNElementos
            arr(n - 1) = CInt((2 * n - 1) * intValorMedio / intNElementos)
        Next
        Return arr
    End Function

    ''' <summary>
    ''' Embaralha arr no lugar (Fisher-Yates).
    ''' </summary>
    Public Sub ShuffleArray(ByVal arr As Integer())
        Dim j As Integer
        Dim intTemp As Integer
        For n As Integer = arr.Length - 1 To 1 Step -1
            j = rndm.Next(n + 1)
            intTemp = arr(n)
            arr(n) = arr(j)
            arr(j) = intTemp
        Next
    End Sub

End Class
