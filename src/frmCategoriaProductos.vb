''' <summary>
''' Lets the user list, create, rename and delete product categories through a tree view backed by a
''' clsProductos instance. llenaTreeview rebuilds the tree from listarCategorias, putting each
''' category's ID in the node Name and its description in the node Text. Selecting a node copies
''' that ID and text into lblID, txtCatmodificada and lblElimina. The rename and delete handlers
''' read those controls rather than the tree, so a node must be selected first. Each successful
''' change calls llenaTreeview again so the tree matches the stored data.
''' </summary>
Public Class frmCategoriaProductos
    ''' <summary>
    ''' Every handler shares this one instance, so all category reads and writes go through it.
    ''' </summary>
    Dim objProductos As New clsProductos

    Private Sub frmCategoriaProductos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The tree is filled before the user can select anything, so lblID keeps its initial value
        ' until a node is clicked.
        llenaTreeview()

    End Sub
    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' lblID receives the node Name, which llenaTreeview set to the category ID, so later edits
        ' target that ID.
        If e.Node.Text IsNot Nothing Then
            txtCatmodificada.Text = e.Node.Text
            lblID.Text = e.Node.Name
            lblElimina.Text = e.Node.Text
        End If

    End Sub

    Private Sub btnEliminar_Click(sender As System.Object, e As System.EventArgs)

        If TreeView1.SelectedNode.Name <> "" Then
            Dim idCate As String
            idCate = TreeView1.SelectedNode.Name
            If objProductos.eliminaCategoria(idCate) Then
                MessageBox.Show("Eliminacion Correcta")
                llenaTreeview()
            Else
                MessageBox.Show("Eliminacion Incorrecta")
            End If
        End If

    End Sub
    Public Sub llenaTreeview()
        Dim dtCategorias As DataTable
        ' Clearing first keeps node indexes equal to row indexes, which the loop relies on when it
        ' sets Nodes(X).Name.
        TreeView1.Nodes.Clear()
        dtCategorias = objProductos.listarCategorias()
        ' An empty table leaves the tree empty, with no nodes to select.
        If dtCategorias.Rows.Count > 0 Then
            For X As Integer = 0 To dtCategorias.Rows.Count - 1
                TreeView1.Nodes.Add(dtCategorias.Rows(X).Item("Descripcion"))
                TreeView1.Nodes(X).Name = dtCategorias.Rows(X).Item("IDCategoria")

            Next
        End If

    End Sub
    Private Sub btnCrearCateg_Click(sender As System.Object, e As System.EventArgs) Handles btnCrearCateg.Click

        If txtCategoria.Text <> "" Then
            ' The lookup and the insert both use the upper-cased text, so "bebidas" and "Bebidas"
            ' both become "BEBIDAS" and count as the same duplicate.
            If objProductos.buscaCategoriasDES(txtCategoria.Text.ToUpper).Rows.Count > 0 Then
                MessageBox.Show("Esta Categoria ya existe", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Else
                If objProductos.insertarCategoria(txtCategoria.Text.ToUpper) Then
                    MessageBox.Show("Categoria nueva agregada Correctamente", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    llenaTreeview()
                    txtCategoria.Text = ""
                Else
                    MessageBox.Show("Errores al Crear categoria", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Else
            MessageBox.Show("Ingrese Texto para Categoria a Crear")
            txtCategoria.Focus()
        End If


    End Sub

    Private Sub btnGuardarModifica_Click(sender As System.Object, e As System.EventArgs) Handles btnGuardarModifica.Click

        If txtCatmodificada.Text <> "" And lblID.Text <> "0" Then
            ' A match on any existing description blocks the save, including the selected
            ' category's own current name when it is submitted unchanged.
            If objProductos.buscaCategoriasDES(txtCatmodificada.Text.ToUpper).Rows.Count > 0 Then
                MessageBox.Show("Esta Categoria ya existe", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                If objProductos.modificarCategoria(lblID.Text, txtCatmodificada.Text.ToUpper) Then
                    MessageBox.Show("Categoria modificada Correctamente", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    llenaTreeview()
                    txtCategoria.Text = ""
                Else
                    MessageBox.Show("Errores al modificar categoria", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Else
            MessageBox.Show("No puede cambiar categoría a vacío")
            txtCategoria.Focus()

        End If


    End Sub

    Private Sub btnEliminar_Click_1(sender As System.Object, e As System.EventArgs) Handles btnEliminar.Click
        ' lblID reads "0" until a node is selected.
        If lblID.Text <> "0" Then
            ' Answering No returns before eliminaCategoria is called, so nothing is deleted.
            If MessageBox.Show("Está seguro de eliminar " & lblElimina.Text & " ?", "Sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
                Return
            End If
            Dim idCate As Integer
            ' The label text comes from a node Name and is converted implicitly to Integer here.
            idCate = lblID.Text
            If objProductos.eliminaCategoria(idCate) Then
                MessageBox.Show("Eliminado correctamente", "Sistema")
                llenaTreeview()
            Else
                MessageBox.Show("Falló operación", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
        Else
            MessageBox.Show("Faltan Datos", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
End Class
