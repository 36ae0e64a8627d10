' Needs 002_ProgRefV4 in the build (tests reference ProgRefV4.vbproj). The session is cut after one response, so
' its backup is shorter than the 40 characters frmPrincipal.CadastraDadosSessao reads the header from.
Partial Public Class SessaoTests

    <Fact>
    Public Sub SessaoInterrompida_GravadaNoProximoInicio()
        Dim obj = Configura(0, 0, 1, Sub(p) p.Programa = 1)
        Dim pasta As String = Application.StartupPath & "\bckupsessao"
        Dim copia As String = IO.Path.GetTempFileName()
        Roda(obj.IDCfgSessao, Sub(f)
                                  Dim op = Ctl(Of Button)(f, "btnOperandum")
                                  op.PerformClick()
                                  ' Had the program died here, this is the backup it would leave.
                                  IO.File.Copy(pasta & "\bdtxtsessao.txt", copia, True)
                                  Tecla(f, Keys.Escape)
                              End Sub, "No")
        Valor("DELETE FROM table_dados WHERE idcfgsessao_dados = " & obj.IDCfgSessao)
        Valor("UPDATE table_cfgsessao SET coleta_cfgsessao = 0 WHERE id_cfgsessao = " & obj.IDCfgSessao)
        IO.Directory.CreateDirectory(pasta)
        IO.File.Move(copia, pasta & "\bdtxtsessao.txt")

        Dim principal As ProgRefV4.frmPrincipal = Nothing
        Ui.Run(Sub() principal = New ProgRefV4.frmPrincipal)
        principal.Dispose()

        Assert.False(IO.Directory.Exists(pasta))
        Dim registro = Valor("SELECT resultado_dados FROM table_dados WHERE idcfgsessao_dados = " & obj.IDCfgSessao)
        Assert.Equal("5", Codigos(Eventos(registro, obj.IDCfgSessao)))
        Assert.Equal("3", Valor("SELECT coleta_cfgsessao FROM table_cfgsessao WHERE id_cfgsessao = " & obj.IDCfgSessao))
    End Sub

End Class
