Namespace Dll_ProgramaComplexo
''' <summary>
''' The component sequence of a complex session (its table_seqcomp row): TimeOut and TempoTroca in
''' seconds, ReforcoTroca in reinforcers, SequenciaComponentes as stored ("1|2|1|").
''' </summary>
Public Class CProgramaComplexo
    Public Property SequenciaComponentes As String
    Public Property TimeOut As Integer
    Public Property TempoTroca As Integer
    Public Property ReforcoTroca As Integer
    Public Property CarryOver As Boolean
End Class
End Namespace
