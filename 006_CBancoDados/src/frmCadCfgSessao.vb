' Declares a Windows Forms dialog's controls and working state: two mirrored training panels,
' compatibility and instruction sections, preview panels and picture boxes, then private fields
' holding two parallel sets of program settings plus session-wide options. Each control is a
' Friend WithEvents field, so event handlers can bind to it with Handles clauses. The state fields
' are plain Dim members, so they are Private to the form and start at their type defaults: 0,
' False, 0.0 or Nothing. One configuration object is created with each form instance and lives as
' long as that form does.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadCfgSessao
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The Treino1 controls (panel, three text boxes, labels) mirror the Treino2 set one for one,
    ''' so an edit to one set should be checked against the other.
    ''' </summary>
    Friend WithEvents pnlTreino1 As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtCriterioTreino1 As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtIncTreino1 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtValorIniTreino1 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents lblInfoProgTreino1 As System.Windows.Forms.Label
    Friend WithEvents pnlTreino2 As System.Windows.Forms.Panel
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtCriterioTreino2 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtIncTreino2 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtValorIniTreino2 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents lblInfoProgTreino2 As System.Windows.Forms.Label
    ''' <summary>
    ''' These labels come in pairs numbered 1 and 2, matching the two program setting sets below.
    ''' </summary>
    Friend WithEvents lblInfoProgManualComp2 As System.Windows.Forms.Label
    Friend WithEvents lblInfoProgManualComp1 As System.Windows.Forms.Label
    Friend WithEvents lblResLHComp2 As System.Windows.Forms.Label
    Friend WithEvents lblResLHComp1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The field shares its type's name; inside this class the bare name FolderBrowserDialog in an
    ''' expression binds to this field, not the class.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents btnCfgInstrucao As System.Windows.Forms.Button
    Friend WithEvents lblInfoResInstrucaoIni As System.Windows.Forms.Label
    Friend WithEvents lblResInstrucaoIni As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pnlResumoSimples As System.Windows.Forms.Panel
    Friend WithEvents lblResLHSimples As System.Windows.Forms.Label
    Friend WithEvents pnlPreviewSimples As System.Windows.Forms.Panel
    Friend WithEvents lblPreviewInstrucaoSimples As System.Windows.Forms.Label
    Friend WithEvents pnlPreviewRCSimples As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnPreviewRCSimples As System.Windows.Forms.Button
    Friend WithEvents lblPreviewPontosSimples As System.Windows.Forms.Label
    Friend WithEvents btnPreviewOpSimples As System.Windows.Forms.Button
    Friend WithEvents lblResProgSimples As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents lblInfoCompatibilidade As System.Windows.Forms.Label
    Friend WithEvents btnCompatibilidadeTroca As System.Windows.Forms.Button
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level makes this Private, and As New runs when the form is constructed, so each
    ''' form instance gets its own CCfgSessao.
    ''' </summary>
    Dim objCadCfgSessao As New Dll_CadCfgSessao.CCfgSessao
    Dim intIDExp As Integer
    Dim strNomeExp As String
    Dim intIDPart As Integer
    Dim strNickPart As String
    Dim intHora As Integer
    Dim intMin As Integer
    ''' <summary>
    ''' intI is a form-level counter, so every method that loops with it shares one variable; a call
    ''' made inside such a loop that also uses intI would overwrite the outer loop's value.
    ''' </summary>
    Dim intI As Integer
    Dim strUsoGeral As String
    Dim strComp1 As String
    Dim strComp2 As String
    ''' <summary>
    ''' As an Integer with no initializer it starts at 0, which is neither of the two commented
    ''' values until something assigns it.
    ''' </summary>
    Dim intComponente As Integer 'se o programa é componente (1= sim; 2= não)
    'Informações do Programa:
    'Programa1:
    Dim intPrograma1 As Integer
    ''' <summary>
    ''' These fields through blnRespConsumacao1 form the first program's set; the second set,
    ''' starting at intPrograma2, matches it name for name, 23 fields each, so a new setting needs
    ''' adding to both.
    ''' </summary>
    Dim strValor1 As String
    ''' <summary>
    ''' Colors are held as strings, not Color values, so any use as a control color needs a
    ''' conversion first.
    ''' </summary>
    Dim strCorfundo1 As String
    Dim strCoroperandum1 As String
    Dim blnPainelpontos1 As Boolean
    Dim strCorfundopontos1 As String
    Dim strCorFontepontos1 As String
    Dim dblCustoresposta1 As Double
    Dim blnInstrucao1 As Boolean
    Dim strCorfundoInstrucao1 As String
    Dim strCorFonteinstrucao1 As String
    Dim strTextoInstrucao1 As String
    Dim blnChrono1 As Boolean
    Dim blnManteroperandum1 As Boolean
    Dim intTempolimiterc1 As Integer
    Dim blnTipopontos1 As Boolean
    Dim dblIncrementoPontos1 As Double
    Dim intLimitedHold1 As Integer
    Dim strListaimagens1 As String
    Dim strListaValorTand1 As String
    Dim strValorTand1 As String
    Dim strListaValor1 As String
    Dim blnRespConsumacao1 As Boolean
    ''' <summary>
    ''' Though declared above the Programa2 comment, this is the second set's counterpart of
    ''' intPrograma1.
    ''' </summary>
    Dim intPrograma2 As Integer

    'Programa2:
    Dim strValor2 As String
    Dim strCorfundo2 As String
    Dim strCoroperandum2 As String
    Dim blnPainelpontos2 As Boolean
    Dim strCorfundopontos2 As String
    Dim strCorFontepontos2 As String
    Dim dblCustoresposta2 As Double
    Dim blnInstrucao2 As Boolean
    Dim strCorfundoInstrucao2 As String
    Dim strCorFonteinstrucao2 As String
    Dim strTextoInstrucao2 As String
    Dim blnChrono2 As Boolean
    Dim blnManteroperandum2 As Boolean
    Dim intTempolimiterc2 As Integer
    Dim blnTipopontos2 As Boolean
    Dim dblIncrementoPontos2 As Double
    Dim intLimitedHold2 As Integer
    Dim strListaValorTand2 As String
    Dim strValorTand2 As String
    Dim strListaValor2 As String
    Dim strListaimagens2 As String
    Dim blnRespConsumacao2 As Boolean
    ''' <summary>
    ''' Booleans default to False, so this stays off until assigned.
    ''' </summary>
    Dim blnCarryOver As Boolean
    'Carryover é da ordem de componentes
    Dim blnTimeOut As Boolean
    ''' <summary>
    ''' Pairs with the blnTimeOut flag; at its default of 0 it holds no time-out amount.
    ''' </summary>
    Dim intTimeOut As Integer
    Dim strResumoValorMedio1 As String
    Dim strResumoValorMedio2 As String
    'Essas string são para armazenas os valores medios para cada componente para o resumo do parâmetro do relatório médio
    Dim strResumoValorMedioTand1 As String
    Dim strResumoValorMedioTand2 As String
    Dim strCorFonteInstrucaoInicial As String
    Dim strCorFundoInstrucaoInicial As String
    Dim strTextoInstrucaoInicial As String
    ''' <summary>
    ''' Starts False; none of these declarations sets it.
    ''' </summary>
    Dim blnIniciarSessao As Boolean
    ''' <summary>
    ''' Unlike the controls above, this is declared with Dim and without WithEvents. It is private,
    ''' Handles clauses cannot name it, and it is never placed on the form. The bare ListBox type name
    ''' relies on System.Windows.Forms being imported.
    ''' </summary>
    Dim lstTitulos As New ListBox
End Class
