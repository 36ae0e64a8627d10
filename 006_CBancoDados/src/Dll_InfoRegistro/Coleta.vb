Namespace Dll_InfoRegistro
    ''' <summary>
    ''' Situação da coleta de uma sessão (coleta_cfgsessao, CCfgSessao.Coleta): 0 = sessão só
    ''' configurada; 3 = dados da sessão gravados (frmPrincipal.CadastraDadosSessao).
    ''' </summary>
    Public Enum Coleta
        Coletando = 1
    End Enum
End Namespace
