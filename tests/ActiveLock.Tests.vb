Imports CActiveLock

Public Class ActiveLockTests

    ' frmRegistro asks ProgrefAtivado and hands the answer on: without a registration this machine is
    ' never activated (0, or 2 after twenty runs without internet).
    <Fact>
    Public Sub RegistroAnunciaNaoAtivado()
        Dim frm As New frmRegistro
        Dim intResultado As Integer = -1
        Dim blnAtivo As Boolean = True
        AddHandler frm.ResultadoAtivacao, Sub(i, ativo)
                                               intResultado = i
                                               blnAtivo = ativo
                                           End Sub
        Ui.Run(Sub() frm.ShowDialog(), Sub(f) f.Close())
        Assert.NotEqual(1, intResultado)
        Assert.Contains(intResultado, {0, 2})
        Assert.False(blnAtivo)
    End Sub

End Class
