' Declares the state of a Windows Forms analysis form and handles its construction and disposal.
' Its fields hold data arrays, flags, durations, chart line settings and several helper objects.
' Field initializers create those helper objects each time a form instance is built, and the form
' releases its component container when it is disposed.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows
Imports System.Windows.Forms
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAnalise
    Inherits Form
    ''' <summary>
    ''' An untyped ArrayList stores Object items, so values read back must be cast to their real
    ''' type.
    ''' </summary>
    Dim arrayListTemp As ArrayList = New ArrayList
    Dim objFormata As New frmFormatarGrafAcum
    Dim intI As Integer
    Dim objSessao As New CBancoDadosAnalise.CBDAnalise
    ''' <summary>
    ''' This two-dimensional array stays Nothing until it is sized with ReDim, so indexing it before
    ''' then throws.
    ''' </summary>
    Dim VetorDados(,) As String
    Dim VetorSequencia() As String
    Dim intLinha As Integer
    Dim strResultados As String
    Dim dblCustoResposta As Double
    Dim blnRespConsumacao As Boolean
    Dim blnRespConsumacao1 As Boolean
    Dim blnRespConsumacao2 As Boolean
    ''' <summary>
    ''' Each of these four fields gets its own CPrograma instance when the form is built, so state
    ''' set on one is not shared with the others.
    ''' </summary>
    Dim objProg1 As New Dll_Programa.CPrograma
    Dim objProg2 As New Dll_Programa.CPrograma
    Dim objProg3 As New Dll_Programa.CPrograma
    Dim objProg4 As New Dll_Programa.CPrograma
    Dim objProgComp As New Dll_ProgramaComplexo.CProgramaComplexo
    Dim blnMarcaTempo As Boolean
    Dim intDurSessao As Integer
    Dim intDurSessaoMin As Integer
    Dim intNewSessao As Integer
    Dim intNumMaxRespY As Integer
    Dim intNewDurSessao As Integer

    Dim blnMarcaReforco As Boolean
    Dim intTamanhoReforco As Integer
    Dim intLarguraReforco As Integer
    Dim intDivisaoTempo As Integer
    Dim cdsLineStyle As DataVisualization.Charting.ChartDashStyle
    Dim intLarguraLinha As Integer
    Dim strTituloEixoX As String
    Dim strTituloEixoY As String
    Dim intTo As Integer
    Dim intValor As Integer
    Dim intqtdTO As Integer
    Dim intTempoTroca As Integer
    Dim strcomp As String
    Dim intContaTroca As Integer
    Dim strPrograma1Resumo As String
    Dim strPrograma3Resumo As String
    Dim intDivisaoMinuto As Integer
    Dim intMenorTempoTrocaCompRef As Integer
    Dim intDuracaoReal As Integer
    Dim blnUnidadeIntMin As Boolean
    Dim blnTrocaCompTempo As Boolean
    Dim blnSessaoCancelada As Boolean
    Dim intResto As Integer
    Dim objRepeteSessao As New Dll_RepeatSessao.CRepeatSessao
    Dim intIDExp As Integer
    Dim strNomeExp As String
    Dim intIDPart As Integer
    Dim strNickPart As String
    Dim strHtml As String
    Dim strAvg As String
    Dim strNElem As String
    Dim strDist As String
    Dim strMaxElem As String
    Dim strMinElem As String
    Dim intMax As Integer
    Dim intMin As Integer
    Dim strResumoProgComp1 As String
    Dim strResumoProgComp2 As String
    Dim intIDSessaoRepete As Integer
    Dim strUsoGeral As String

    ''' <summary>
    ''' InitializeComponent runs first so the form's controls exist before any other code touches
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' When disposing is False, no other managed objects are touched here, and components
            ' is Nothing if the form never created it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub


    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
