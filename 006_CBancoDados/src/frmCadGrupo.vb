''' <summary>
''' A dialog that either adds a new group to a project or edits an existing one, depending on
''' whether IDGrupo is above zero when it loads. The caller sets IDGrupo, or IDProjeto for a new
''' group, before showing it. Load adjusts the captions and, when editing, fills the fields from a
''' CGrupoEdit lookup. The save button validates through VerificaDados, which gathers messages in
''' strErro, then either checks the name and updates before closing, or calls CadastraGrupo to
''' insert and raise GrupoCadastrado.
''' </summary>
Public Class frmCadGrupo
    Private strErro As String
    Private intIDProj As Integer
    ''' <summary>
    ''' Zero means create mode; a positive value is the ID of the group being edited, and both Load
    ''' and the save button branch on it.
    ''' </summary>
    Private intGrupoEdit As Integer

    ''' <summary>
    ''' Raised only after a successful insert; an edit closes the form without raising it.
    ''' </summary>
    Public Event GrupoCadastrado()

    Public Sub New()
        InitializeComponent()
        intGrupoEdit = 0
    End Sub

    ''' <summary>
    ''' Must be set before the form loads, since Load reads it once to pick the mode and fetch the
    ''' data.
    ''' </summary>
    Public Property IDGrupo() As Integer
        Get
            Return intGrupoEdit
        End Get
        Set(ByVal value As Integer)
            intGrupoEdit = value
        End Set
    End Property

    Public Property IDProjeto() As Integer
        Get
            Return intIDProj
        End Get
        Set(ByVal value As Integer)
            intIDProj = value
        End Set
    End Property

    Public Sub ResetForm()
        txtNome.Clear()
        txtDescricao.Clear()
        strErro = Nothing
    End Sub

    Public Function VerificaDados() As Boolean
        ' Reset first because messages are appended with &=, so an earlier attempt's text would
        ' otherwise remain; an empty Nome yields one line and False.
        strErro = Nothing

        If txtNome.Text = "" Then
            strErro &= "Digite um valor no campo Nome" & vbCrLf
        End If

        If strErro = Nothing Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub CadastraGrupo()

        Dim cGrupo As New Dll_Grupo.CGrupo

        ' Stays zero if the caller never set IDProjeto.
        cGrupo.IDProjeto = intIDProj
        cGrupo.Nome = txtNome.Text
        cGrupo.Descricao = txtDescricao.Text

        ' On a duplicate the object's own message is shown and the name is selected so it can be
        ' retyped.
        If cGrupo.ExistCadastro() Then
            MsgBox(cGrupo.MsgErroCadGrupo)
            txtNome.SelectAll()
            txtNome.Focus()
        Else
            cGrupo.CadastraGrupo()

            If cGrupo.ErroCadGrupo = False Then
                MsgBox("Cadastro realizado com sucesso!")

                'Disparando evento de cadastrado
                RaiseEvent GrupoCadastrado()

                ' The fields are cleared after a successful insert, and the dialog stays open for the
                ' next group.
                ResetForm()
            End If

        End If

        cGrupo = Nothing

    End Sub

    Private Sub btnCadGrupo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCadGrupo.Click

        If intGrupoEdit > 0 Then

            Dim cGrupoEdit As New Dll_Grupo.CGrupoEdit

            If VerificaDados() Then

                cGrupoEdit.Nome = txtNome.Text
                cGrupoEdit.Descricao = txtDescricao.Text

                ' The edited group's ID is passed with the new name, so the duplicate check is
                ' made relative to that group.
                If cGrupoEdit.ExisteNomeGrupoEdit(intGrupoEdit) Then
                    MsgBox("Já Existe outro Grupo com esse Nome no Projeto.")

                    txtNome.SelectAll()
                    txtNome.Focus()
                Else
                    cGrupoEdit.EditarGrupo(intGrupoEdit)
                    cGrupoEdit = Nothing
                    Me.Close()
                End If

            Else
                MsgBox(strErro)
            End If

        Else
            If VerificaDados() Then
                CadastraGrupo()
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

    Private Sub frmCadGrupo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Created in both modes but used only when editing.
        Dim clEditGrupo As New Dll_Grupo.CGrupoEdit

        'Verificando se é Edição
        If intGrupoEdit > 0 Then
            Me.Text = "...::: Editar Grupo :::..."
            btnCadGrupo.Text = "Alterar Dados"

            lblinfocadgrupo.Text = "Alterar dados do Grupo"

            'Buscando dados do grupo.
            clEditGrupo.BuscaGrupoEdit(intGrupoEdit)

            If clEditGrupo.GrupoEncontrado Then
                txtNome.Text = clEditGrupo.Nome
                txtDescricao.Text = clEditGrupo.Descricao
            Else
                MsgBox("Grupo não encontrado.", MsgBoxStyle.Critical, "Erro ao buscar Projeto")
                ' When the lookup fails the dialog closes during Load, so the user never gets
                ' blank edit fields.
                Me.Close()
            End If

        Else
            Me.Text = "...::: Cadastrar Novo Grupo :::..."
            btnCadGrupo.Text = "Cadastrar"
            lblinfocadgrupo.Text = "Cadastrar Novo Grupo"
        End If

        clEditGrupo = Nothing

    End Sub
End Class
