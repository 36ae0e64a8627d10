''' <summary>
''' Dialog that edits the instruction text and its colours. The caller reads the results back
''' through CorFundo, CorFonte and Instrucao after the dialog closes.
''' </summary>
Public Class frmInstrucao

#Region " Attributes of the Class "
    Private strCorFundo As String
    Private strCorFonte As String
    Private strTexto As String
#End Region

#Region " Properties "
    'Propriedade para setar e pegar a cor do fundo do text box
    Public Property CorFundo() As String
        Get
            Return strCorFundo
        End Get
        Set(ByVal value As String)
            strCorFundo = value
        End Set
    End Property
    'Propriedade para setar e pegar a cor do texto do text box
    Public Property CorFonte() As String
        Get
            Return strCorFonte
        End Get
        Set(ByVal value As String)
            strCorFonte = value
        End Set
    End Property
    'Propriedade para setar e pegar a instrução
    Public Property Instrucao() As String
        Get
            Return strTexto
        End Get
        Set(ByVal value As String)
            strTexto = value
        End Set
    End Property

#End Region

#Region " Methods "
    ''' <summary>
    ''' Função para fazer o reset do form
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ResetForm()
        'Faz o reset das configurações deste form
        Me.txtInstrucao.Clear()
        ' Reset only changes the text box. The stored properties keep their values until Cadastrar
        ' or Cancel is clicked.
        Me.txtInstrucao.Text = "Digite a Instrução Inicial aqui."
        Me.txtInstrucao.BackColor = System.Drawing.SystemColors.Window
        Me.txtInstrucao.ForeColor = System.Drawing.SystemColors.WindowText
    End Sub
#End Region

#Region " Event Handles "

    ''' <summary>
    ''' Evento abre o dialog para selecionar o fundo do text box
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCorFundo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCorFundo.Click
        ' Both colour buttons share one ColorDialog, so it opens on the last colour picked by
        ' either button.
        If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtInstrucao.BackColor = ColorDialog.Color
        End If
    End Sub

    ''' <summary>
    ''' Evento abre o dialog para seleção da fonte do txt da instrução que irá aparecer.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCorFonte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCorFonte.Click
        If ColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtInstrucao.ForeColor = ColorDialog.Color
        End If
    End Sub

    ''' <summary>
    ''' Evento faz o reset do form.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ResetForm()
    End Sub

    ''' <summary>
    ''' Evento que limpa qualquer alteração e fecha o form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel clears all three values, so the caller reads Nothing. Shown then skips
        ' prefilling, because Nothing compares equal to "".
        CorFonte = Nothing
        CorFundo = Nothing
        strTexto = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' Evento para gerar as configurações deste form e devolver no form Principal.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCadastrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCadastrar.Click
        'Aqui vai o codigo para passar a cor do fundo e outros atributos para outro form.
        CorFonte = GetHexColor(Me.txtInstrucao.ForeColor)
        ' Colours are stored as "#RRGGBB" so that ColorTranslator.FromHtml can read them back when
        ' the dialog is shown again.
        CorFundo = GetHexColor(Me.txtInstrucao.BackColor)
        strTexto = Me.txtInstrucao.Text

        Me.Close()
    End Sub

    ''' <summary>
    ''' Propriedade para colocar a cor no formato HTML
    ''' </summary>
    ''' <param name="colorObj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetHexColor(ByVal colorObj As System.Drawing.Color) As String

        ' Hex$ adds no leading zero, so each channel is padded to two digits. For example, R=255,
        ' G=10, B=0 gives "#FF0A00". Alpha is not included.
        Dim sR As String = Hex$(colorObj.R)
        Dim sG As String = Hex$(colorObj.G)
        Dim sB As String = Hex$(colorObj.B)

        If Len(sR) < 2 Then sR = "0" & sR
        If Len(sG) < 2 Then sG = "0" & sG
        If Len(sB) < 2 Then sB = "0" & sB

        GetHexColor = "#" & sR & sG & sB

        Return GetHexColor
    End Function

#End Region

    ''' <summary>
    ''' Prefill runs only when Instrucao is non-empty. A caller setting it should also set CorFundo
    ''' and CorFonte as HTML colour codes, since both go straight to ColorTranslator.FromHtml.
    ''' </summary>
    Private Sub frmInstrucao_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        'Preenche os campos com as configurações
        If Me.strTexto <> "" Then
            Me.txtInstrucao.Text = strTexto
            Dim CorTraduzida As System.Drawing.Color
            CorTraduzida = ColorTranslator.FromHtml(strCorFundo)
            Me.txtInstrucao.BackColor = CorTraduzida
            CorTraduzida = ColorTranslator.FromHtml(strCorFonte)
            Me.txtInstrucao.ForeColor = CorTraduzida
        End If
    End Sub
End Class
