''' <summary>
''' Lists the products of the category chosen in cboBCategoria (Todos lists all) and creates,
''' changes and deletes them. A selected row is loaded into the fields and its ID into lblID,
''' with its offer tiers and, for a composite product, its ingredients (products marked Insumo);
''' Nuevo clears them.
''' </summary>
Public Class frmProductos
    ''' <summary>
    ''' One data object serves every handler of the form, for products, categories, offers and
    ''' ingredients alike.
    ''' </summary>
    Dim objProductos As New clsProductos

    Private Sub frmProductos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' DisplayMember and ValueMember are set before DataSource so each combo binds straight to
        ' the right columns.
        cboCategoria.DisplayMember = "Descripcion"
        cboCategoria.ValueMember = "IDCategoria"
        cboCategoria.DataSource = objProductos.listarCategorias()
        cboBCategoria.DisplayMember = "Descripcion"
        cboBCategoria.ValueMember = "IDCategoria"
        cboBCategoria.DataSource = objProductos.listarcomboCategoriasmtodos()
        ' Setting the value may already fire SelectedIndexChanged and list the products; the lista
        ' call below covers the case where it does not.
        cboBCategoria.SelectedValue = 0
        ' Only the columns are set here; lista fills the list, so it is refreshed after every
        ' product change, for example a product newly marked Insumo.
        cboIngrediente.DisplayMember = "Descripcion"
        cboIngrediente.ValueMember = "IDProducto"
        lista()
    End Sub

    Sub lista()
        ' While binding, SelectedValue can be a DataRowView rather than an Integer, so 0 is passed
        ' until a real category id is available.
        dgvProductos.DataSource = objProductos.listarProductos(If(TypeOf cboBCategoria.SelectedValue Is Integer, cboBCategoria.SelectedValue, 0))
        cboIngrediente.DataSource = objProductos.listarCboProductosIngredientes()
        limpia()
    End Sub

    ''' <summary>The offer tiers and the ingredients of the product in lblID (none when empty).</summary>
    Sub listaDetalle()
        dgvOfertas.DataSource = objProductos.listarProductosconOfertaxId(Val(lblID.Text))
        dgvIngredientes.DataSource = objProductos.listarProductosCompuestosxIDProductoCompuesto(Val(lblID.Text))
    End Sub

    ''' <summary>
    ''' Clears every field, so a later Guardar starts from blank values.
    ''' </summary>
    Sub limpia()
        For Each txt As TextBox In {txtEAN, txtDescripcion, txtPrecioSinIva, txtIva, txtPrecioConIva, txtGanancia, txtPrecioVenta, txtStockMinimo, txtStock, txtOfCantidad, txtOfPrecio, txtIngCantidad}
            txt.Text = ""
        Next
        chkVentaSinStock.Checked = False
        chkCompuesto.Checked = False
        chkInsumo.Checked = False
        ' The first unit in the list becomes the default again.
        cboUnidad.SelectedIndex = 0
        ' An empty lblID marks that no product is selected: Modificar, Eliminar and the offer and
        ' ingredient buttons check it, and Val reads it as 0 for listaDetalle.
        lblID.Text = ""
        ' ClearSelection fires SelectionChanged with no selected rows, which returns at once, so
        ' the cleared fields are not refilled.
        dgvProductos.ClearSelection()
        listaDetalle()
    End Sub

    Private Sub cboBCategoria_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBCategoria.SelectedIndexChanged
        If TypeOf cboBCategoria.SelectedValue Is Integer Then lista()
    End Sub

    Private Sub dgvProductos_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvProductos.SelectionChanged
        ' Binding and ClearSelection raise this with nothing selected; those calls are ignored.
        If dgvProductos.SelectedRows.Count = 0 Then Exit Sub
        Dim fila As DataRowView = dgvProductos.SelectedRows(0).DataBoundItem
        lblID.Text = fila("IDProducto")
        txtEAN.Text = fila("EAN")
        txtDescripcion.Text = fila("Descripcion")
        cboCategoria.SelectedValue = fila("IDCategoria")
        ' The list has no price without IVA, so it is worked out from the one with IVA.
        txtPrecioConIva.Text = fila("P. Neto")
        txtIva.Text = fila("IVA")
        ' For P. Neto 1190 and IVA 19 this divides 1190 by 1.19, giving 1000, which dosDecimales
        ' then formats.
        txtPrecioSinIva.Text = objProductos.dosDecimales(fila("P. Neto") / (1 + fila("IVA") / 100))
        txtGanancia.Text = fila("Ganancia(%)")
        txtPrecioVenta.Text = fila("P. Venta")
        cboUnidad.Text = fila("Unidad")
        txtStockMinimo.Text = fila("StockMinimo")
        ' The grid gives these flags as the text SI; any other value unchecks the box.
        chkVentaSinStock.Checked = fila("V. S/Stock") = "SI"
        txtStock.Text = fila("CantidadStock")
        chkInsumo.Checked = fila("Insumo") = "SI"
        chkCompuesto.Checked = fila("Compuesto") = "SI"
        ' Loads the offer tiers and ingredients of the newly selected product.
        listaDetalle()
    End Sub

    Private Sub chkCompuesto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCompuesto.CheckedChanged
        ' Ingredients can be edited only while the product is marked composite; loading a product
        ' sets the box and so updates this too.
        gbIngredientes.Enabled = chkCompuesto.Checked
    End Sub

    Function valido() As Boolean
        ' EAN and description must be non-blank after trimming; prices and stock are not checked,
        ' and Val later reads non-numeric text as 0.
        If txtEAN.Text.Trim() = "" Or txtDescripcion.Text.Trim() = "" Then
            MessageBox.Show("Ingrese el EAN y la descripción del producto", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        ' Nothing here means the category list is empty or no category is chosen.
        If cboCategoria.SelectedValue Is Nothing Then
            MessageBox.Show("Elija la categoría del producto", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Return True
    End Function

    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        limpia()
    End Sub

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        If Not valido() Then Exit Sub
        ' Val turns blank or non-numeric fields into 0 and check boxes become 1 or 0; lblID is not
        ' passed, so saving with a product selected creates a new product.
        resultado(objProductos.insertarProducto(txtEAN.Text, txtDescripcion.Text, cboCategoria.SelectedValue, Val(txtPrecioSinIva.Text), Val(txtPrecioConIva.Text), Val(txtPrecioVenta.Text), cboUnidad.Text, Val(txtIva.Text), Val(txtGanancia.Text), Val(txtStockMinimo.Text), If(chkVentaSinStock.Checked, 1, 0), Val(txtStock.Text), If(chkCompuesto.Checked, 1, 0), If(chkInsumo.Checked, 1, 0)))
    End Sub

    Private Sub btnModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        If lblID.Text = "" Then
            MessageBox.Show("Seleccione un producto", "Sistema")
            Exit Sub
        End If
        If Not valido() Then Exit Sub
        ' Takes the same arguments as the insert, led by the id in lblID, so the selected product
        ' is overwritten with the field values.
        resultado(objProductos.actualizaProducto(lblID.Text, txtEAN.Text, txtDescripcion.Text, cboCategoria.SelectedValue, Val(txtPrecioSinIva.Text), Val(txtPrecioConIva.Text), Val(txtPrecioVenta.Text), cboUnidad.Text, Val(txtIva.Text), Val(txtGanancia.Text), Val(txtStockMinimo.Text), If(chkVentaSinStock.Checked, 1, 0), Val(txtStock.Text), If(chkCompuesto.Checked, 1, 0), If(chkInsumo.Checked, 1, 0)))
    End Sub

    Private Sub btnEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminar.Click
        If lblID.Text = "" Then
            MessageBox.Show("Seleccione un producto", "Sistema")
            Exit Sub
        End If
        ' Deletion happens only after the user answers Yes.
        If MessageBox.Show("¿Eliminar " & txtDescripcion.Text & "?", "Sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            resultado(objProductos.eliminaProductoID(lblID.Text))
        End If
    End Sub

    Private Sub dgvOfertas_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvOfertas.SelectionChanged
        If dgvOfertas.SelectedRows.Count = 0 Then Exit Sub
        Dim fila As DataRowView = dgvOfertas.SelectedRows(0).DataBoundItem
        txtOfCantidad.Text = fila("Cantidad")
        txtOfPrecio.Text = fila("PrecioUnidad")
        ' Igual is compared with 1 to set the check box.
        chkOfIgual.Checked = fila("Igual") = 1
    End Sub

    ''' <summary>A tier needs the selected product, and a number for its quantity and its price.</summary>
    Function ofertaValida() As Boolean
        If lblID.Text = "" Then
            MessageBox.Show("Seleccione un producto", "Sistema")
            Return False
        End If
        ' IsNumeric rejects blank or text input that Val would otherwise read as 0.
        If Not IsNumeric(txtOfCantidad.Text) Or Not IsNumeric(txtOfPrecio.Text) Then
            MessageBox.Show("Ingrese la cantidad mínima y el precio por unidad de la oferta", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Return True
    End Function

    Private Sub btnAgregarOferta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregarOferta.Click
        ' True for detalle, so only the offers and ingredients are reloaded and the product stays
        ' loaded in the fields.
        If ofertaValida() Then resultado(objProductos.insertarProductoOferta(lblID.Text, Val(txtOfCantidad.Text), Val(txtOfPrecio.Text), If(chkOfIgual.Checked, 1, 0)), True)
    End Sub

    Private Sub btnModificarOferta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificarOferta.Click
        If dgvOfertas.SelectedRows.Count = 0 Then
            MessageBox.Show("Seleccione una oferta", "Sistema")
        ElseIf ofertaValida() Then
            ' The tier changed is the grid row selected; its IDOferta and the product in lblID are
            ' sent with the values from the fields.
            resultado(objProductos.modificarProductoOferta(dgvOfertas.SelectedRows(0).Cells("IDOferta").Value, lblID.Text, Val(txtOfCantidad.Text), Val(txtOfPrecio.Text), If(chkOfIgual.Checked, 1, 0)), True)
        End If
    End Sub

    Private Sub btnEliminarOferta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminarOferta.Click
        If dgvOfertas.SelectedRows.Count = 0 Then
            MessageBox.Show("Seleccione una oferta", "Sistema")
        Else
            resultado(objProductos.eliminaOferta(dgvOfertas.SelectedRows(0).Cells("IDOferta").Value), True)
        End If
    End Sub

    Private Sub dgvIngredientes_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvIngredientes.SelectionChanged
        If dgvIngredientes.SelectedRows.Count = 0 Then Exit Sub
        Dim fila As DataRowView = dgvIngredientes.SelectedRows(0).DataBoundItem
        ' Puts the ingredient's product back in the combo, so Modificar can keep it or switch it
        ' to another insumo.
        cboIngrediente.SelectedValue = fila("IDProducto")
        txtIngCantidad.Text = fila("Cantidad")
    End Sub

    ''' <summary>An ingredient needs the selected product, an Insumo and a number above 0, as Val reads it, for its quantity.</summary>
    Function ingredienteValido() As Boolean
        ' Or evaluates every part; OrElse guards only the Val check, which requires a value above
        ' 0, so "0" or "-2" fail even though they are numeric.
        If lblID.Text = "" Or cboIngrediente.SelectedValue Is Nothing Or Not IsNumeric(txtIngCantidad.Text) OrElse Val(txtIngCantidad.Text) <= 0 Then
            MessageBox.Show("Seleccione el producto compuesto, el insumo y su cantidad", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Return True
    End Function

    Private Sub btnAgregarIngrediente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregarIngrediente.Click
        If Not ingredienteValido() Then Exit Sub
        ' A non-zero answer means this insumo is already part of the product, so a duplicate is
        ' refused before inserting.
        If objProductos.existeProductoenCompuesto(lblID.Text, cboIngrediente.SelectedValue) <> 0 Then
            MessageBox.Show(cboIngrediente.Text & " ya es ingrediente de " & txtDescripcion.Text, "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The unit is taken from the first row found for the ingredient product, so it matches the
        ' insumo's own unit.
        resultado(objProductos.agregaProductoACompuesto(lblID.Text, cboIngrediente.SelectedValue, Val(txtIngCantidad.Text), objProductos.buscarProductosID(cboIngrediente.SelectedValue).Rows(0)("Unidad")), True)
    End Sub

    Private Sub btnModificarIngrediente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificarIngrediente.Click
        If dgvIngredientes.SelectedRows.Count = 0 Then
            MessageBox.Show("Seleccione un ingrediente", "Sistema")
        ElseIf ingredienteValido() Then
            ' The row is identified by the selected IDCompuesto; the insumo and quantity come from
            ' the fields, and the unit is looked up again for the chosen insumo.
            resultado(objProductos.modificaProductoACompuesto(dgvIngredientes.SelectedRows(0).Cells("IDCompuesto").Value, cboIngrediente.SelectedValue, Val(txtIngCantidad.Text), objProductos.buscarProductosID(cboIngrediente.SelectedValue).Rows(0)("Unidad")), True)
        End If
    End Sub

    Private Sub btnEliminarIngrediente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminarIngrediente.Click
        If dgvIngredientes.SelectedRows.Count = 0 Then
            MessageBox.Show("Seleccione un ingrediente", "Sistema")
        Else
            ' The row removed is the one selected in the grid, identified by its IDCompuesto, not
            ' by the combo.
            resultado(objProductos.eliminaProductoCompuesto(dgvIngredientes.SelectedRows(0).Cells("IDCompuesto").Value), True)
        End If
    End Sub

    ''' <summary>
    ''' Says how the operation went; lists the products again, or only the selected product's
    ''' offers and ingredients (detalle).
    ''' </summary>
    Sub resultado(ByVal ok As Boolean, Optional ByVal detalle As Boolean = False)
        If ok Then
            MessageBox.Show("Operación realizada correctamente", "Sistema")
            ' After product changes lista also clears the fields through limpia; after detail
            ' changes the product stays loaded.
            If detalle Then listaDetalle() Else lista()
        Else
            MessageBox.Show("Falló operación", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
End Class
