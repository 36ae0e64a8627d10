''' <summary>
''' MDI parent form that opens one analysis child window for each entry of a session collection and
''' lets the toolbar rearrange or close them. Each layout command unchecks the other layout options
''' so that only the chosen one can look selected.
''' </summary>
Public Class frmAnalise

    Public Sub New()
        InitializeComponent()
    End Sub
    Private lstColecaoObj As ArrayList = New ArrayList


    Public Property ColecaoObj As ArrayList
        Get
            Return lstColecaoObj
        End Get
        Set(ByVal value As ArrayList)
            ' Each assignment opens a new child for every element and closes none of the existing
            ' ones, so assigning twice leaves both sets open; an empty list opens nothing.
            lstColecaoObj = value

            Dim i As Integer
            For i = 0 To lstColecaoObj.Count - 1

                Dim frFilhos As New CBancoDadosAnalise.frmAnalise
                frFilhos.MdiParent = Me
                ' The element at index i becomes that child's session data, giving one window per
                ' session.
                frFilhos.DadosSessao = lstColecaoObj(i)
                frFilhos.Show()

            Next

            ' Cascading after the loop offsets the new children so none fully hides another.
            LayoutMdi(MdiLayout.Cascade)

        End Set
    End Property


    Private blnVariasSessoes As Boolean


    Public Property VariasSessoes As Boolean
        Get
            Return blnVariasSessoes
        End Get
        Set(ByVal value As Boolean)
            ' The MDI layout button is shown only when several sessions are flagged.
            btnOrganizaMdi.Visible = value
            blnVariasSessoes = value
        End Set
    End Property

    Private Sub btnCascade_Click(sender As Object, e As EventArgs) Handles btnCascade.Click

        LayoutMdi(MdiLayout.Cascade)
        TileHorizontalToolStripMenuItem.Checked = False
        TileVerticalToolStripMenuItem.Checked = False
        ArrangeIconsToolStripMenuItem.Checked = False

    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TileHorizontalToolStripMenuItem.Click

        LayoutMdi(MdiLayout.TileHorizontal)
        btnCascade.Checked = False
        TileVerticalToolStripMenuItem.Checked = False
        ArrangeIconsToolStripMenuItem.Checked = False

    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TileVerticalToolStripMenuItem.Click

        LayoutMdi(MdiLayout.TileVertical)
        btnCascade.Checked = False
        TileHorizontalToolStripMenuItem.Checked = False
        ArrangeIconsToolStripMenuItem.Checked = False

    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArrangeIconsToolStripMenuItem.Click

        LayoutMdi(MdiLayout.ArrangeIcons)
        btnCascade.Checked = False
        TileVerticalToolStripMenuItem.Checked = False
        TileHorizontalToolStripMenuItem.Checked = False

    End Sub


    Private Sub ToolStripBtnClose_Click(sender As Object, e As EventArgs) Handles ToolStripBtnClose.Click
        ' Closing this MDI parent also closes all of its child analysis windows.
        Me.Close()
    End Sub


End Class
