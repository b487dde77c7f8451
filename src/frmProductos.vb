''' <summary>
''' Lists the products of the category chosen in cboBCategoria (Todos lists all) and creates,
''' changes and deletes them. A selected row is loaded into the fields and its ID into lblID;
''' Nuevo clears them.
''' </summary>
Public Class frmProductos
    Dim objProductos As New clsProductos

    Private Sub frmProductos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboCategoria.DisplayMember = "Descripcion"
        cboCategoria.ValueMember = "IDCategoria"
        cboCategoria.DataSource = objProductos.listarCategorias()
        cboBCategoria.DisplayMember = "Descripcion"
        cboBCategoria.ValueMember = "IDCategoria"
        cboBCategoria.DataSource = objProductos.listarcomboCategoriasmtodos()
        cboBCategoria.SelectedValue = 0
        lista()
    End Sub

    Sub lista()
        dgvProductos.DataSource = objProductos.listarProductos(If(TypeOf cboBCategoria.SelectedValue Is Integer, cboBCategoria.SelectedValue, 0))
        limpia()
    End Sub

    Sub limpia()
        For Each txt As TextBox In {txtEAN, txtDescripcion, txtPrecioSinIva, txtIva, txtPrecioConIva, txtGanancia, txtPrecioVenta, txtStockMinimo, txtStock}
            txt.Text = ""
        Next
        chkVentaSinStock.Checked = False
        chkCompuesto.Checked = False
        chkInsumo.Checked = False
        cboUnidad.SelectedIndex = 0
        lblID.Text = ""
        dgvProductos.ClearSelection()
    End Sub

    Private Sub cboBCategoria_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBCategoria.SelectedIndexChanged
        If TypeOf cboBCategoria.SelectedValue Is Integer Then lista()
    End Sub

    Private Sub dgvProductos_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvProductos.SelectionChanged
        If dgvProductos.SelectedRows.Count = 0 Then Exit Sub
        Dim fila As DataRowView = dgvProductos.SelectedRows(0).DataBoundItem
        lblID.Text = fila("IDProducto")
        txtEAN.Text = fila("EAN")
        txtDescripcion.Text = fila("Descripcion")
        cboCategoria.SelectedValue = fila("IDCategoria")
        ' The list has no price without IVA, so it is worked out from the one with IVA.
        txtPrecioConIva.Text = fila("P. Neto")
        txtIva.Text = fila("IVA")
        txtPrecioSinIva.Text = objProductos.dosDecimales(fila("P. Neto") / (1 + fila("IVA") / 100))
        txtGanancia.Text = fila("Ganancia(%)")
        txtPrecioVenta.Text = fila("P. Venta")
        cboUnidad.Text = fila("Unidad")
        txtStockMinimo.Text = fila("StockMinimo")
        chkVentaSinStock.Checked = fila("V. S/Stock") = "SI"
        txtStock.Text = fila("CantidadStock")
        chkInsumo.Checked = fila("Insumo") = "SI"
        chkCompuesto.Checked = fila("Compuesto") = "SI"
    End Sub

    Function valido() As Boolean
        If txtEAN.Text.Trim() = "" Or txtDescripcion.Text.Trim() = "" Then
            MessageBox.Show("Ingrese el EAN y la descripción del producto", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Return True
    End Function

    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        limpia()
    End Sub

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        If Not valido() Then Exit Sub
        resultado(objProductos.insertarProducto(txtEAN.Text, txtDescripcion.Text, cboCategoria.SelectedValue, Val(txtPrecioSinIva.Text), Val(txtPrecioConIva.Text), Val(txtPrecioVenta.Text), cboUnidad.Text, Val(txtIva.Text), Val(txtGanancia.Text), Val(txtStockMinimo.Text), If(chkVentaSinStock.Checked, 1, 0), Val(txtStock.Text), If(chkCompuesto.Checked, 1, 0), If(chkInsumo.Checked, 1, 0)))
    End Sub

    Private Sub btnModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        If lblID.Text = "" Then
            MessageBox.Show("Seleccione un producto", "Sistema")
            Exit Sub
        End If
        If Not valido() Then Exit Sub
        resultado(objProductos.actualizaProducto(lblID.Text, txtEAN.Text, txtDescripcion.Text, cboCategoria.SelectedValue, Val(txtPrecioSinIva.Text), Val(txtPrecioConIva.Text), Val(txtPrecioVenta.Text), cboUnidad.Text, Val(txtIva.Text), Val(txtGanancia.Text), Val(txtStockMinimo.Text), If(chkVentaSinStock.Checked, 1, 0), Val(txtStock.Text), If(chkCompuesto.Checked, 1, 0), If(chkInsumo.Checked, 1, 0)))
    End Sub

    Private Sub btnEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminar.Click
        If lblID.Text = "" Then
            MessageBox.Show("Seleccione un producto", "Sistema")
            Exit Sub
        End If
        If MessageBox.Show("¿Eliminar " & txtDescripcion.Text & "?", "Sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            resultado(objProductos.eliminaProductoID(lblID.Text))
        End If
    End Sub

    Sub resultado(ByVal ok As Boolean)
        If ok Then
            MessageBox.Show("Operación realizada correctamente", "Sistema")
            lista()
        Else
            MessageBox.Show("Falló operación", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
End Class
