Namespace Dll_Sessao
''' <summary>
''' Roda uma sessão configurada com o participante: carrega a configuração (CRepeatSessao), mostra a
''' janela do participante (frmSessao) até o fim da sessão e grava o registro em table_dados.
''' </summary>
Public Class CSessao
    Private intIDCfgSessao As Integer
    Private intIDExp As Integer
    Dim strConn As String = "Data Source=" + Application.StartupPath + "\BDados\DBProgrefv4.mdb; Provider=Microsoft.ACE.OLEDB.12.0;Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"

    Public Property IDCfgSessao() As Integer
        Get
            Return intIDCfgSessao
        End Get
        Set(ByVal Value As Integer)
            intIDCfgSessao = Value
        End Set
    End Property

    Public Property IDExperimentador() As Integer
        Get
            Return intIDExp
        End Get
        Set(ByVal Value As Integer)
            intIDExp = Value
        End Set
    End Property

    ''' <summary>
    ''' Volta quando a sessão acaba. O registro, guardado em bckupsessao enquanto a sessão corre, vai
    ''' para table_dados; a coleta fica 3 e a pasta bckupsessao é apagada, como na recuperação do
    ''' ProgRefV4 (frmPrincipal.CadastraDadosSessao).
    ''' </summary>
    Public Sub IniciaSessao()
        Dim objCfg As New CBancoDados.Dll_RepeatSessao.CRepeatSessao
        objCfg.BuscaRepeteSessao(intIDCfgSessao)
        Dim frm As New frmSessao(objCfg, intIDCfgSessao)
        frm.ShowDialog()
        Try
            Dim objDados As New CBancoDados.Dll_CadCfgSessao.CCfgSessao
            objDados.CadastraDadosSessao(intIDCfgSessao, frm.DataInicio, frm.Registro)
            Dim ocon As New OleDbConnection
            ocon.ConnectionString = strConn
            Dim ocmd As OleDbCommand = ocon.CreateCommand
            ocmd.CommandText = "UPDATE table_cfgsessao SET coleta_cfgsessao = @coleta WHERE id_cfgsessao = @id"
            ocmd.Parameters.AddWithValue("@coleta", 3)
            ocmd.Parameters.AddWithValue("@id", intIDCfgSessao)
            ocon.Open()
            ocmd.ExecuteNonQuery()
            ocon.Close()
            Directory.Delete(Application.StartupPath + "\bckupsessao", True)
        Catch ex As Exception
            MsgBox("Erro " + vbNewLine + ex.ToString, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub

End Class
End Namespace
