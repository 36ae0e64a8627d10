' Form helpers that reset the plotting fields to their defaults and round a time to the nearest
' multiple of 1000, returned as text.
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class frmAnalise
    Inherits System.Windows.Forms.Form

#Region "Variáveis alteradas na tela de plotagem"

#End Region
    Private Sub LimpaVariaveisGrafico()

        blnMarcaTempo = True
        intNumMaxRespY = 200
        intTamanhoReforco = 1
        blnMarcaReforco = True
        intDivisaoTempo = 1
        cdsLineStyle = ChartDashStyle.Solid
        intLarguraLinha = 1
        strTituloEixoX = ""
        strTituloEixoY = ""
        intDuracaoReal = 0
        intDurSessaoMin = 0
        intMenorTempoTrocaCompRef = 0
    End Sub
    Private Function ArredondaTempo(ByVal intTempo As Int32) As String
        ' The remainder is kept in a shared field, and an exact half rounds down, so 1500 gives
        ' "1000" while 1501 gives "2000".
        intResto = intTempo Mod 1000
        If intResto > 500 Then
            intTempo += (1000 - intResto)
        Else
            intTempo -= intResto
        End If
        Return intTempo.ToString
    End Function

End Class
