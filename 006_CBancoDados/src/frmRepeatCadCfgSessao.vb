''' <summary>
''' Resumo (RepetirSessao False) de uma sessão configurada, ou repetição (RepetirSessao True) de uma
''' sessão realizada: a configuração é gravada de novo, com outro título, como sessão configurada do
''' participante.
''' </summary>
Public Class frmRepeatCadCfgSessao

    ''' <summary>
    ''' One instance shared by Load, Resumo and btnCadastrar: Load fills it from the stored session,
    ''' Resumo only reads it, and the save path changes Titulo, Experimentador and Participante on
    ''' it before writing it back.
    ''' </summary>
    Dim objRepeteSessao As New Dll_RepeatSessao.CRepeatSessao
    Dim strNomeExp As String
    ''' <summary>
    ''' Experimenter who will own the new configured session; read only when saving.
    ''' </summary>
    Dim intIDExp As Integer
    Dim strNickPart As String
    ''' <summary>
    ''' Participant used both for the duplicate title check and as the owner of the saved copy.
    ''' </summary>
    Dim intIDPart As Integer
    Dim blnRepetirSessao As Boolean
    ''' <summary>
    ''' Session loaded in Load and passed again to CadastraSessao; it must be set before the form is
    ''' shown.
    ''' </summary>
    Dim intIDSessaoRepete As Integer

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

    Public Property RepetirSessao() As Boolean
        Get
            Return blnRepetirSessao
        End Get
        Set(ByVal Value As Boolean)
            blnRepetirSessao = Value
        End Set
    End Property

    Public Property IDSessaoRepete() As Integer
        Get
            Return intIDSessaoRepete
        End Get
        Set(ByVal Value As Integer)
            intIDSessaoRepete = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads all properties once, so every property must be set before Show.
    ''' </summary>
    Private Sub frmRepeatCadCfgSessao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblInfoExperimentador.Text = strNomeExp
        lblInfoParticipante.Text = strNickPart
        objRepeteSessao.BuscaRepeteSessao(intIDSessaoRepete)
        txtTitulo.Text = objRepeteSessao.Titulo
        ' Só na repetição o título pode mudar e a sessão é gravada.
        txtTitulo.ReadOnly = Not blnRepetirSessao
        btnCadastrar.Visible = blnRepetirSessao
        If blnRepetirSessao Then Me.Text = "...::: Repetir Sessão :::..."
        ' The summary is built after the data is loaded and the mode is set, and it is the same in
        ' both modes.
        txtResumo.Text = Resumo()
    End Sub

    '----Resumo------------------------------------------------------------
    'Objetivo: monta o resumo da configuração carregada por BuscaRepeteSessao
    'Saida: texto do resumo, uma informação por linha
    Private Function Resumo() As String
        Dim strResumo As String = "Título: " & objRepeteSessao.Titulo & vbCrLf
        ' ShortDate follows the machine's regional date format.
        strResumo &= "Data do Cadastro: " & FormatDateTime(objRepeteSessao.DataCadastroSessao, DateFormat.ShortDate) & vbCrLf
        ' DuracaoTempo em minutos e DuracaoReforco em reforços; 0 = critério não usado.
        If objRepeteSessao.DuracaoTempo > 0 Then
            ' For example, DuracaoTempo 135 gives 135 \ 60 = 2 and 135 Mod 60 = 15, shown as "02 h
            ' 15 min"; D2 pads each part to two digits.
            strResumo &= "Tempo: " & String.Format("{0:D2}", objRepeteSessao.DuracaoTempo \ 60) & " h " & String.Format("{0:D2}", objRepeteSessao.DuracaoTempo Mod 60) & " min" & vbCrLf
        End If
        If objRepeteSessao.DuracaoReforco > 0 Then
            strResumo &= "Reforços: " & objRepeteSessao.DuracaoReforco & vbCrLf
        End If
        ' A value outside 1 to 8 adds no type line, but the rest of the summary still follows.
        Select Case objRepeteSessao.TipoPrograma
            Case 1 : strResumo &= "Tipo: Programa Simples" & vbCrLf
            Case 2 : strResumo &= "Tipo: Programa Simples Tandem" & vbCrLf
            Case 3 : strResumo &= "Tipo: Programa Complexo" & vbCrLf
            Case 4 : strResumo &= "Tipo: Programa Complexo, Tandem no componente 1" & vbCrLf
            Case 5 : strResumo &= "Tipo: Programa Complexo, Tandem no componente 2" & vbCrLf
            Case 6 : strResumo &= "Tipo: Programa Complexo, Tandem nos dois componentes" & vbCrLf
            Case 7 : strResumo &= "Tipo: Treino: Programa Simples" & vbCrLf
            Case 8 : strResumo &= "Tipo: Treino: Programa Complexo" & vbCrLf
        End Select
        ' objProg1 e objProg2 são o componente 1 (elo inicial e segundo elo, se tandem); objProg3 e
        ' objProg4, o componente 2.
        If objRepeteSessao.TipoPrograma >= 3 And objRepeteSessao.TipoPrograma <= 6 Then
            ' Only types 3 to 6 have two components. Types 1, 2, 7 and 8 go to the Else branch and
            ' show component 1 under the name "Programa".
            strResumo &= ResumoComponente("Componente 1", objRepeteSessao.objProg1, objRepeteSessao.objProg2)
            strResumo &= ResumoComponente("Componente 2", objRepeteSessao.objProg3, objRepeteSessao.objProg4)
            strResumo &= "Sequência dos componentes: " & objRepeteSessao.SequenciaComponentes & vbCrLf
            ' Each swap criterion appears only when it is above zero, so both lines can appear, or
            ' neither.
            If objRepeteSessao.Tempo_Troca > 0 Then
                strResumo &= "Troca de componente a cada " & objRepeteSessao.Tempo_Troca & " s" & vbCrLf
            End If
            If objRepeteSessao.Reforco_Troca > 0 Then
                strResumo &= "Troca de componente a cada " & objRepeteSessao.Reforco_Troca & " reforços" & vbCrLf
            End If
            strResumo &= "Carryover: " & SimNao(objRepeteSessao.CarryOver) & vbCrLf
            If objRepeteSessao.TimeOut > 0 Then
                strResumo &= "Time Out: " & objRepeteSessao.TimeOut & " s" & vbCrLf
            End If
        Else
            ' A tandem simple program (type 2) still shows two links here, because
            ' ResumoComponente lists objProg2 whenever its Programa is above zero.
            strResumo &= ResumoComponente("Programa", objRepeteSessao.objProg1, objRepeteSessao.objProg2)
        End If
        ' Any positive InstrucaoInicial counts as having an initial instruction.
        If objRepeteSessao.InstrucaoInicial > 0 Then
            strResumo &= "Instrução Inicial: " & objRepeteSessao.TextoInstrucaoInicial & vbCrLf
        Else
            strResumo &= "Instrução Inicial: NÃO" & vbCrLf
        End If
        Return strResumo
    End Function

    ''' <summary>
    ''' A second link counts only when its Programa is above zero; otherwise objElo2 is ignored and
    ''' objElo1 appears under the plain name without a link label.
    ''' </summary>
    Private Function ResumoComponente(ByVal strNome As String, ByVal objElo1 As Dll_InfoPrograma.CInfoPrograma, ByVal objElo2 As Dll_InfoPrograma.CInfoPrograma) As String
        If objElo2.Programa > 0 Then
            Return ResumoPrograma(strNome & " - Elo Inicial", objElo1) & ResumoPrograma(strNome & " - Segundo Elo", objElo2)
        Else
            Return ResumoPrograma(strNome, objElo1)
        End If
    End Function

    ''' <summary>
    ''' Returns an indented block for one program: abbreviation and value on the first line, then
    ''' one setting per line.
    ''' </summary>
    Private Function ResumoPrograma(ByVal strNome As String, ByVal objProg As Dll_InfoPrograma.CInfoPrograma) As String
        ' Nos programas variáveis o valor é "AvgValue|média|NumElem|n|...": mostra a média.
        Dim strValor As String = objProg.ValoresPrograma
        ' For example, "AvgValue|10|NumElem|5|..." splits into parts where index 1 is "10", so
        ' only the mean is shown; any other value is shown unchanged.
        If strValor.StartsWith("AvgValue|") Then strValor = strValor.Split("|"c)(1)
        Dim strResumo As String = strNome & ": " & objProg.ProgramaAbreviatura & " " & strValor & vbCrLf
        ' In VB, comparing with "" treats Nothing as empty, so a missing list adds no line either.
        If objProg.ListaValoresPrograma <> "" Then
            strResumo &= "    Valores: " & objProg.ListaValoresPrograma & vbCrLf
        End If
        If objProg.LimitedHold > 0 Then
            strResumo &= "    Limited Hold: " & objProg.LimitedHold & vbCrLf
        End If
        ' TipoPontos True = R$ (rbtnMonetario em frmCadCfgSessao).
        strResumo &= "    Painel de Pontos: " & SimNao(objProg.PainelPontos) & "; " & objProg.IncCadaReforco & IIf(objProg.TipoPontos, " (R$)", " (pontos)") & " a cada reforço; custo da resposta: " & objProg.CustoResposta & vbCrLf
        strResumo &= "    Resposta de Consumação: " & SimNao(objProg.RespConsumacao)
        ' The time limit goes on the same line as the consumption answer; the vbCrLf that starts
        ' the next statement ends that line.
        If objProg.TempoLimiteRC > 0 Then strResumo &= "; tempo limite: " & objProg.TempoLimiteRC & " s"
        strResumo &= vbCrLf & "    Continuar Cronometro: " & SimNao(objProg.ContinuaCronometro) & "; Manter Operandum: " & SimNao(objProg.ManterOperandumRC) & vbCrLf
        strResumo &= "    Cores: fundo " & objProg.CorFundoSessao & ", operandum " & objProg.CorOperandum & vbCrLf
        If objProg.Instrucao Then
            strResumo &= "    Instrução: " & objProg.TextoInstrucao & vbCrLf
        End If
        Return strResumo
    End Function

    ''' <summary>
    ''' Gives the same SIM or NÃO wording to every Boolean setting in the summary.
    ''' </summary>
    Private Function SimNao(ByVal blnValor As Boolean) As String
        If blnValor Then
            Return "SIM"
        Else
            Return "NÃO"
        End If
    End Function

    ''' <summary>
    ''' The button is visible only in repeat mode. The title must be non-empty and unused; only then
    ''' is the copy written and the form closed.
    ''' </summary>
    Private Sub btnCadastrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCadastrar.Click
        If txtTitulo.Text = "" Then
            MsgBox("Digite um Título para sessão.")
        ElseIf TituloCadastrado(txtTitulo.Text) Then
            txtTitulo.Focus()
            txtTitulo.SelectAll()
            MsgBox("Título já cadastrado. Escolha outro.")
        Else
            ' CadastraSessao grava o que BuscaRepeteSessao carregou, com o novo título, para quem
            ' configura agora.
            objRepeteSessao.Titulo = txtTitulo.Text
            ' With these set, the copy belongs to the current experimenter and to IDParticipante,
            ' not to the owners of the original session.
            objRepeteSessao.Experimentador = intIDExp
            objRepeteSessao.Participante = intIDPart
            objRepeteSessao.CadastraSessao(intIDSessaoRepete)
            Me.Close()
        End If
    End Sub

    '----TituloCadastrado------------------------------------------------------------
    'Objetivo: como frmCadCfgSessao, não aceita um título que o participante já tem
    'Entradas: título
    'Saida: verdadeiro se uma sessão realizada ou configurada do participante tem esse título
    Private Function TituloCadastrado(ByVal strTitulo As String) As Boolean
        Dim objParticipante As New Dll_Participante.CParticipante
        Dim lstSessoes As New ArrayList
        objParticipante.IDParticipante = intIDPart
        ' Os itens das listas são "data - título".
        If objParticipante.BuscaSessaoRealizada() Then lstSessoes.AddRange(objParticipante.ListaSessoesRealizadas.Values)
        If objParticipante.BuscaSessaoCadastradas() Then lstSessoes.AddRange(objParticipante.ListaSessoesCadastradas.Values)
        For Each strSessao As String In lstSessoes
            ' For example, "data - Treino A" gives "Treino A": IndexOf finds the first " - " and
            ' +3 skips it. The comparison ignores case, so "treino a" also matches.
            If String.Compare(strSessao.Substring(strSessao.IndexOf(" - ") + 3), strTitulo, True) = 0 Then Return True
        Next
        ' Also reached when the participant has no sessions, since both lookups then add nothing.
        Return False
    End Function

End Class
