Namespace Dll_Programa
''' <summary>
''' The settings of one program of a session that the analysis reads (a table_cfgprog row). Names
''' and types are those of CInfoPrograma's members of the same names.
''' </summary>
Public Class CPrograma
    Public Property RespConsumacao As Boolean
    Public Property CustoResposta As Double
    Public Property IncCadaReforco As Double
    Public Property TipoPontos As Boolean
    Public Property TempoLimiteRC As Integer
End Class
End Namespace
