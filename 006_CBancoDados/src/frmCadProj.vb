''' <summary>
''' A Windows form that either registers a new project or edits an existing one, depending on
''' IDProjetoEdit. Zero, set in the constructor, means create, and any positive value means edit
''' that project, so the caller must set it before the form loads. On save, the title must be
''' non-empty and not used by another project. An edit closes the form, while a new registration
''' raises ProjetoCadastrado and clears the fields so another project can be entered.
''' </summary>
Public Class frmCadProj
    Dim intIdUser As Integer
    Dim intProjetoEdit As Integer
    Dim intPermissaoUser As Integer

    Public Sub New()
        InitializeComponent()
        ' Zero marks create mode, and both Load and the save click test intProjetoEdit > 0, so a
        ' negative id also falls into create mode.
        intProjetoEdit = 0
    End Sub

    Public Property Usuario() As Integer
        Get
            Return intIdUser
        End Get
        Set(ByVal value As Integer)
            intIdUser = value
        End Set
    End Property

    Public Property PermissaoUser() As Integer
        Get
            Return intPermissaoUser
        End Get
        Set(ByVal value As Integer)
            intPermissaoUser = value
        End Set
    End Property

    Public Property IDProjetoEdit() As Integer
        Get
            Return intProjetoEdit
        End Get
        Set(ByVal value As Integer)
            intProjetoEdit = value
        End Set
    End Property

    ''' <summary>
    ''' Raised only after a successful new registration, never after an edit.
    ''' </summary>
    Public Event ProjetoCadastrado()

    Private Sub btnCadProj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCadProj.Click
        If intProjetoEdit > 0 Then
            Dim objProjEdita As New CBancoDados.Dll_Projeto.CProjetoEdit()

            If VerificaDados() Then
                objProjEdita.TituloProjeto = txtTituloProj.Text
                objProjEdita.AgenciaFinanciadora = txtAgFin.Text
                objProjEdita.Descricao = txtDescProj.Text

                ' The edited project's id goes to the duplicate check. On a clash the title is
                ' selected for retyping and the form stays open without saving.
                If objProjEdita.ExisteTituloProjEdit(intProjetoEdit) Then
                    MsgBox("Já Existe outro Projeto com esse Título Cadastrado.")
                    txtTituloProj.SelectAll()
                    txtTituloProj.Focus()
                Else
                    objProjEdita.EditarProjeto(intProjetoEdit)
                    objProjEdita = Nothing

                    Me.Close()
                End If
            End If
        Else
            Dim objProjeto As New CBancoDados.Dll_Projeto.CProjeto()

            If VerificaDados() Then
                ' Only permission value 1 flags the new project as ADM; any other value, including
                ' 0 when PermissaoUser was never set, gives False.
                If intPermissaoUser = 1 Then
                    objProjeto.ADM = True
                Else
                    objProjeto.ADM = False
                End If
                objProjeto.TituloProjeto = txtTituloProj.Text
                objProjeto.AgenciaFinanciadora = txtAgFin.Text
                objProjeto.Descricao = txtDescProj.Text
                objProjeto.Usuario = intIdUser

                If objProjeto.ExisteTituloProj() Then
                    MsgBox("Já Existe um Projeto com esse Título Cadastrado.")
                    txtTituloProj.SelectAll()
                    txtTituloProj.Focus()
                Else
                    objProjeto.CadastroProjeto(True)
                    ' Unlike edit mode, the form stays open after registering, so listeners are
                    ' notified and the fields are then emptied for the next entry.
                    RaiseEvent ProjetoCadastrado()

                    limpaFrm()
                End If

                objProjeto = Nothing
            End If
        End If
    End Sub

    Private Function VerificaDados() As Boolean
        ' Only an exactly empty title is rejected, so a title of spaces passes; agency and
        ' description are optional.
        If txtTituloProj.Text <> "" Then
            Return True
        Else
            MsgBox("Digite um Título para o Projeto")
            txtTituloProj.Focus()

            Return False
        End If
    End Function

    Public Sub limpaFrm()
        txtTituloProj.Clear()
        txtAgFin.Clear()
        txtDescProj.Clear()
    End Sub

    Private Sub btnFecharCadProj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFecharCadProj.Click
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ResetForm()
    End Sub

    ''' <summary>
    ''' Clears the same three fields as limpaFrm. Cancel does not close the form or undo anything
    ''' already saved.
    ''' </summary>
    Private Sub ResetForm()
        txtTituloProj.Clear()
        txtAgFin.Clear()
        txtDescProj.Clear()
    End Sub

    Private Sub frmCadProj_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objResEditable As New CBancoDados.Dll_Projeto.CProjetoEdit()

        If intProjetoEdit > 0 Then
            Me.Text = "...::: Editar Projeto :::..."
            btnCadProj.Text = "Alterar Dados"
            Label4.Text = "Alterar dados do Projeto"

            ' If the stored project is not found, the user is warned and the form closes before
            ' showing any data.
            objResEditable.BuscaProjetoEdit(intProjetoEdit)

            If objResEditable.ProjetoEncontrado Then
                txtTituloProj.Text = objResEditable.TituloProjeto
                txtAgFin.Text = objResEditable.AgenciaFinanciadora
                txtDescProj.Text = objResEditable.Descricao
            Else
                MsgBox("Projeto não encontrado.", MsgBoxStyle.Critical, "Erro ao buscar Projeto")
                Me.Close()
            End If
        Else
            Me.Text = "...::: Cadastro de Projeto :::..."
            btnCadProj.Text = "Cadastrar"
            Label4.Text = "Cadastrar novo Projeto"
        End If

        objResEditable = Nothing
    End Sub

End Class
