Imports System.Threading
Imports CTimer.DLL_CTimeControleSessao

Public Class CTimeControleTests

    <Fact>
    Public Sub FT_EntregaNaGradeFixa()
        Dim ctl As New CTimeControle
        Dim entregas As New List(Of Integer)
        ' Deliveries are added under a lock in case the handler runs on another thread; each one
        ' also sets Evento back to False.
        AddHandler ctl.ReforcoIndepResp, Sub(ms)
                                              SyncLock entregas : entregas.Add(ms) : End SyncLock
                                              ctl.Evento = False
                                          End Sub
        ctl.objFT.TempoFixo = 300
        ctl.objFT.Enable = True
        ctl.TempoSessao = 0
        ' With DuracaoTempo False the session keeps running despite TempoSessao 0, unlike
        ' EncerraSessaoNaDuracao, where TempoSessao 0 ends it at once.
        ctl.DuracaoTempo = False
        ctl.InicioSessao = True
        ' 1050 ms on a 300 ms grid allows deliveries at 300, 600 and 900 ms, hence at least 3.
        Thread.Sleep(1050)
        ctl.InicioSessao = False
        Assert.True(entregas.Count >= 3, "entregas: " & entregas.Count)
        ' TempoIniFT moves forward by TempoFixo on each delivery: after 3 deliveries it is 900.
        Assert.Equal(ctl.objFT.TempoFixo * entregas.Count, ctl.objFT.TempoIniFT)
        For i = 0 To entregas.Count - 1
            ' Delivery i must land between 300*(i+1) and 150 ms later, so lag does not pile up
            ' across deliveries.
            Assert.InRange(entregas(i), 300 * (i + 1), 300 * (i + 1) + 150)
        Next
    End Sub

    <Fact>
    Public Sub VT_SegueAListaEmOrdem()
        Dim ctl As New CTimeControle
        Dim entregas As New List(Of Integer)
        AddHandler ctl.ReforcoIndepResp, Sub(ms)
                                              SyncLock entregas : entregas.Add(ms) : End SyncLock
                                              ctl.Evento = False
                                          End Sub
        ' Going by the asserts, the values are seconds: 2 then 1 give deliveries at about 2000 and
        ' 3000 ms, both inside the 3300 ms sleep.
        ctl.objVT.ListaValores = "2|1|"
        ctl.objVT.Enable = True
        ctl.DuracaoTempo = False
        ctl.InicioSessao = True
        Thread.Sleep(3300)
        ctl.InicioSessao = False
        Assert.True(entregas.Count >= 2)
        Assert.InRange(entregas(0), 2000, 2150)
        Assert.InRange(entregas(1), 3000, 3150)
    End Sub

    <Fact>
    Public Sub EncerraSessaoNaDuracao()
        Dim ctl As New CTimeControle
        Dim fim As New ManualResetEventSlim(False)
        Dim ms As Integer
        AddHandler ctl.FimSessao, Sub(t)
                                       ms = t
                                       fim.Set()
                                   End Sub
        ctl.TempoSessao = 0
        ctl.InicioSessao = True
        ' Wait returns False if FimSessao has not fired within 2000 ms.
        Assert.True(fim.Wait(2000))
        Assert.InRange(ms, 0, 200)
        Assert.False(ctl.InicioSessao)
    End Sub

End Class
