''' <summary>
''' Registers a new participant in the group given through IDGrupo, or edits an existing participant
''' when a positive IDParticipante is set before the form is shown. Load chooses the mode from that
''' ID, relabels the window and, when editing, fills the fields and replaces the group ID with the
''' one stored for the participant. The save button runs VerificaDados, which builds strErro for the
''' message box, then checks that the Nick is unique in the group before inserting through
''' CParticipante or updating through CParticipanteEdit. An insert raises ParticipanteCadastrado and
''' clears the form for the next entry, while an edit closes the form.
''' </summary>
Public Class frmCadParticipante
    ''' <summary>
    ''' Validation messages built by VerificaDados, one per line; Nothing means every check passed.
    ''' </summary>
    Private strErro As String
    Private intIDGrupo As Integer
    ''' <summary>
    ''' Both Load and the save button test this for being greater than zero, so zero or a negative
    ''' value means a new registration.
    ''' </summary>
    Private intPartEdit As Integer

    Public Event ParticipanteCadastrado()

    Public Sub New()
        InitializeComponent()
        ' Zero: cadastro no grupo IDGrupo. Um IDParticipante positivo, dado antes de mostrar a
        ' janela, faz o Load buscar o participante para edição.
        intPartEdit = 0
    End Sub

    ''' <summary>
    ''' The caller's value is used for inserts; in edit mode Load overwrites it with the
    ''' participant's stored group before any save.
    ''' </summary>
    Public Property IDGrupo() As Integer
        Get
            Return intIDGrupo
        End Get
        Set(ByVal value As Integer)
            intIDGrupo = value
        End Set
    End Property

    Public Property IDParticipante() As Integer
        Get
            Return intPartEdit
        End Get
        Set(ByVal value As Integer)
            intPartEdit = value
        End Set
    End Property

    ''' <summary>
    ''' Public so callers can clear the form too; both gender buttons end up unchecked, so
    ''' VerificaDados will ask for a new choice, and the birth date goes back to today.
    ''' </summary>
    Public Sub ResetForm()
        txtNick.Clear()
        txtNome.Clear()
        rbtnFeminino.Checked = False
        rbtnMasculino.Checked = False
        txtTelefone.Clear()
        txtCelular.Clear()
        txtEmail.Clear()
        dtpDataNascimento.Value = Date.Today
        txtCurso.Clear()
        txtAnoCurso.Clear()
        strErro = Nothing
    End Sub

    ''' <summary>
    ''' Checks every rule instead of stopping at the first, so one message lists all problems: an
    ''' empty Nick with no gender chosen gives two lines. Only Nick, Nome and gender are required.
    ''' </summary>
    Private Function VerificaDados() As Boolean
        strErro = Nothing

        If txtNick.Text = "" Then
            strErro &= "Digite um valor no campo Nick" & vbCrLf
        End If
        If txtNome.Text = "" Then
            strErro &= "Digite um valor no campo Nome" & vbCrLf
        End If
        If rbtnFeminino.Checked = False And rbtnMasculino.Checked = False Then
            strErro &= "Escolha o Gênero" & vbCrLf
        End If

        If strErro = Nothing Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Expects VerificaDados to have passed already; copies every field into a new CParticipante
    ''' tied to intIDGrupo.
    ''' </summary>
    Private Sub CadastraParticipante()

        Dim objPart As New Dll_Participante.CParticipante

        objPart.IDGrupo = intIDGrupo
        objPart.Nick = txtNick.Text
        objPart.Nome = txtNome.Text
        objPart.Genero = rbtnFeminino.Checked       'True = Feminino
        objPart.Telefone = txtTelefone.Text
        objPart.Celular = txtCelular.Text
        objPart.Email = txtEmail.Text
        ' The Date part drops the time of day from the picker, so only the calendar day is stored.
        objPart.DataNascimento = dtpDataNascimento.Value.Date
        objPart.Curso = txtCurso.Text
        objPart.AnoCurso = txtAnoCurso.Text

        ' On a duplicate Nick nothing is saved, no event is raised and the other fields keep their
        ' values; the selected Nick text can simply be typed over.
        If objPart.ExistParticipante() Then
            MsgBox("Já Existe um Participante com esse Nick no Grupo.")
            txtNick.SelectAll()
            txtNick.Focus()
        Else
            ' CadastraParticipante mostra a mensagem de sucesso ou de erro.
            objPart.CadastraParticipante(True)

            'Disparando evento de cadastrado
            RaiseEvent ParticipanteCadastrado()

            ' A janela fica aberta para o próximo participante do grupo.
            ResetForm()
        End If

        objPart = Nothing

    End Sub

    Private Sub btnCadPart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCadPart.Click

        ' One button serves both modes; insert and edit validate the same way but save through
        ' different classes.
        If intPartEdit > 0 Then

            If VerificaDados() Then

                Dim objPartEdit As New Dll_Participante.CParticipanteEdit

                objPartEdit.Nick = txtNick.Text
                objPartEdit.Nome = txtNome.Text
                objPartEdit.Genero = rbtnFeminino.Checked   'True = Feminino
                objPartEdit.Telefone = txtTelefone.Text
                objPartEdit.Celular = txtCelular.Text
                objPartEdit.Email = txtEmail.Text
                objPartEdit.DataNascimento = dtpDataNascimento.Value.Date
                objPartEdit.Curso = txtCurso.Text
                objPartEdit.AnoCurso = txtAnoCurso.Text

                ' Passing the participant's own ID lets the check skip that participant, so
                ' keeping the same Nick while editing is accepted.
                If objPartEdit.ExisteNickPartEdit(intPartEdit, intIDGrupo) Then
                    MsgBox("Já Existe outro Participante com esse Nick no Grupo.")
                    txtNick.SelectAll()
                    txtNick.Focus()
                Else
                    ' EditarParticipante mostra a mensagem de sucesso ou de erro.
                    objPartEdit.EditarParticipante(intPartEdit)
                    objPartEdit = Nothing
                    ' Unlike an insert, a successful edit raises no ParticipanteCadastrado and
                    ' closes the form.
                    Me.Close()
                End If

            Else
                MsgBox(strErro)
            End If

        Else
            If VerificaDados() Then
                CadastraParticipante()
            Else
                MsgBox(strErro)
            End If
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnResetForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetForm.Click
        ResetForm()
    End Sub

    ''' <summary>
    ''' Runs once when the form is shown, so IDParticipante must be set before Show for edit mode to
    ''' take effect.
    ''' </summary>
    Private Sub frmCadParticipante_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim objPartEdit As New Dll_Participante.CParticipanteEdit

        'Verificando se é Edição
        If intPartEdit > 0 Then
            Me.Text = "...::: Editar Participante :::..."
            btnCadPart.Text = "Alterar Dados"
            lblinfocadpart.Text = "Alterar dados do Participante"

            'Buscando dados do participante.
            If objPartEdit.BuscaPart(intPartEdit) Then
                ' Taking the group from the stored record makes the later Nick check use the
                ' participant's real group.
                intIDGrupo = objPartEdit.IDGrupo
                txtNick.Text = objPartEdit.Nick
                txtNome.Text = objPartEdit.Nome
                ' Both buttons are set from the same Boolean, so exactly one gender ends up
                ' checked.
                rbtnFeminino.Checked = objPartEdit.Genero
                rbtnMasculino.Checked = Not objPartEdit.Genero
                txtTelefone.Text = objPartEdit.Telefone
                txtCelular.Text = objPartEdit.Celular
                txtEmail.Text = objPartEdit.Email
                dtpDataNascimento.Value = objPartEdit.DataNascimento
                txtCurso.Text = objPartEdit.Curso
                txtAnoCurso.Text = objPartEdit.AnoCurso
            Else
                MsgBox("Participante não encontrado.", MsgBoxStyle.Critical, "Erro ao buscar Participante")
                ' If the participant is not found, the form closes from Load without showing data.
                Me.Close()
            End If

        Else
            Me.Text = "...::: Cadastrar Novo Participante :::..."
            btnCadPart.Text = "Cadastrar"
            lblinfocadpart.Text = "Cadastrar Novo Participante"
        End If

        objPartEdit = Nothing

    End Sub
End Class
