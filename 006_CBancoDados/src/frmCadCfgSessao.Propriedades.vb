' Holds the session-setup form's experimenter, participant and start-session values in get/set
' properties, appends titles to a list box, and converts an ArrayList to and from a pipe-delimited
' string so that a list can pass as one string.
Partial Public Class frmCadCfgSessao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each assignment adds one more item to lstTitulos instead of replacing it; with no getter,
    ''' titles can only be added here.
    ''' </summary>
    Public WriteOnly Property ListaTitulos() As String
        Set(ByVal value As String)
            lstTitulos.Items.Add(value)
        End Set
    End Property


    Public Property NomeExperimentador() As String
        Get
            Return strNomeExp
        End Get
        Set(ByVal Value As String)
            strNomeExp = Value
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

    Public Property NickParticipante() As String
        Get
            Return strNickPart
        End Get
        Set(ByVal Value As String)
            strNickPart = Value
        End Set
    End Property

    Public Property IDParticipante() As Integer
        Get
            Return intIDPart
        End Get
        Set(ByVal Value As Integer)
            intIDPart = Value
        End Set
    End Property

    Public Property IniciarSessao() As Boolean
        Get
            Return blnIniciarSessao
        End Get
        Set(ByVal Value As Boolean)
            blnIniciarSessao = Value
        End Set
    End Property

    'Conversão entre Arrays e Strings:
    Public Function ConvVetorStr(ByVal Vetor As ArrayList) As String
        ' Starting from an empty string means an empty list returns an empty string.
        Dim str As String = ""
        For cont As Integer = 0 To Vetor.Count - 1
            ' Every element, the last included, is followed by "|", so ["A","B"] gives "A|B|".
            str = str + Vetor(cont).ToString + "|"
        Next
        Return str
    End Function

    Public Function ConvStrVetor(ByVal str As String) As ArrayList
        Dim Vetor As New ArrayList

        Dim vetAux() As String = str.Split("|"c)
        For Each etapas As String In vetAux
            ' Empty or whitespace-only pieces are skipped, which drops the blank tail left by the
            ' trailing "|"; kept pieces stay untrimmed, so " A" stays " A".
            If etapas.Trim <> "" Then
                Vetor.Add(etapas)
            End If
        Next
        Return Vetor
    End Function

End Class
