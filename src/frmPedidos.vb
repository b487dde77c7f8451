''' <summary>
''' Builds a table order from products picked by category combo or barcode, keeping one line per
''' product in dgvProductos. The grid's columns hold the row number, product id, description, price,
''' quantity, unit label, subtotal, discount and Importe (0 to 8). Each entry asks
''' objProductos.productoOferta for the offer at the new quantity and then reads its offer fields,
''' so that call must come first. txtTotal, txtIva and txtSubtotal are kept as running figures
''' beside the grid. The order is saved or cancelled through objPedidos, or its total is passed to
''' frmCobrar, with confirmaVenta recording the sale.
''' </summary>
Public Class frmPedidos
    Dim objProveedor As New clsProveedor
    ''' <summary>
    ''' Shared by every pricing path: productoOferta leaves _cant_minima_oferta, _min_vta_igual and
    ''' _precio_oferta on this instance, and each caller reads them right after its own call.
    ''' </summary>
    Dim objProductos As New clsProductos
    Dim objVentas As New clsVentas
    Dim objClientes As New clsClientes
    Dim objPedidos As New clsPedidos

    Private Sub frmPedidos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F5 reloads the products of the selected category through Button1.
        If e.KeyValue = Keys.F5 Then
            Button1.PerformClick()
            e.Handled = True
        End If
        ' Escape drops a half-typed barcode and puts the cursor back on the active input, without
        ' touching the grid or totals.
        If e.KeyValue = Keys.Escape Then
            txtEan.Text = ""
            cursorVenta()
            e.Handled = True
        End If
    End Sub

    Private Sub frmPedidos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objGen As New clsGeneral
        objGen.insertaLog("Ingresa a formulario pedidos ", 0)
        frmConfiguracion.Close()


        ' When the product limit is hit, Exit Sub skips the rest of the setup, so the combos stay
        ' unbound and txtNroDoc stays unset.
        If DEMO = True And DEMOTIEMPO = False Then
            If objProductos.totalProductos() > 20 Then
                MessageBox.Show("Error, Versión de prueba no permite mas de 20 productos. Compre nuestro producto para continuar!", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        listarComboCategorias()
        listarComboClientes()

        Try

            ' Setting index 2 raises cboDocumento_SelectedIndexChanged, which fills and locks
            ' txtNroDoc. Any exception from these two selections is ignored and loading goes on.
            cboDocumento.SelectedIndex = 2
            cboCliente.SelectedValue = 1

        Catch ex As Exception

        End Try

        limpiaIngreso()
        ' Column 7 is the discount column, shown gray and bold so offers stand out from the
        ' Importe in column 8.
        dgvProductos.Columns(7).DefaultCellStyle.ForeColor = Color.Gray
        dgvProductos.Columns(7).DefaultCellStyle.Font = New Font("Verdana", 12, FontStyle.Bold)
        dgvProductos.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        dgvProductos.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Same numbering rule as cboDocumento_SelectedIndexChanged: NROVALEFISCAL when IMPFISCAL
        ' is set and the number is positive, else a positive result of ultimaVenta, else 1.
        If IMPFISCAL = True And NROVALEFISCAL > 0 Then
            txtNroDoc.Text = NROVALEFISCAL
        Else
            If objVentas.ultimaVenta(IMPFISCAL) > 0 Then
                txtNroDoc.Text = objVentas.ultimaVenta(IMPFISCAL)
            Else
                txtNroDoc.Text = 1
            End If
        End If


        lblmoneda.Text = SIMBOLOM
        dgvProductos.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvProductos.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvProductos.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvProductos.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

    End Sub
    ''' <summary>
    ''' Called after every entry, clear or failed lookup, so the next scan or choice lands in the
    ''' right control.
    ''' </summary>
    Public Sub cursorVenta()

        If chkLector.Checked = True Then
            txtEan.Select()
        Else
            cboProducto.Select()
        End If

    End Sub
    ''' <summary>
    ''' Setting DataSource raises SelectedValueChanged before ValueMember is set.
    ''' cboCategoria_SelectedValueChanged skips that case by testing ValueMember, so products are
    ''' loaded explicitly here for the category now selected.
    ''' </summary>
    Public Sub listarComboCategorias()
        cboCategoria.DataSource = objProductos.listarcomboCategoriasmtodos
        cboCategoria.DisplayMember = "Descripcion"
        cboCategoria.ValueMember = "IDCategoria"
        listarComboProducto(cboCategoria.SelectedValue)
    End Sub
    Public Sub listarComboProducto(ByVal categ As Integer)
        ' Once ValueMember is set, cboProducto_SelectedValueChanged fills price, code and unit for
        ' the first product; before that, its empty-ValueMember guard ignores the change.
        cboProducto.DataSource = objProductos.listarcomboProducto(categ)
        cboProducto.DisplayMember = "Descripcion"
        cboProducto.ValueMember = "IDProducto"
    End Sub
    Public Sub listarComboClientes()
        cboCliente.DataSource = objClientes.listarcomboClientes()
        cboCliente.DisplayMember = "Nombre"
        cboCliente.ValueMember = "IDCliente"
    End Sub

    Private Sub btnIngresar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIngresar.Click
        ' lblcodigo of "0" means no product is chosen, which both failed lookups set, so it blocks
        ' entry just as empty quantity or price does.
        If txtCantidad.Text <> "" And txtPrecio.Text <> "" And lblcodigo.Text <> "0" Then
            Dim dtx As DataTable
            Dim bloques As Double
            Dim yaEnGrilla As Boolean
            Dim resto As Double
            Dim descuento As Double
            Dim subtotal As Double
            Dim total As Double
            Dim unidad As String

            frmCobrar.Close()


            ' Only the Unidad column is used here. If the lookup returns no row, unidad stays
            ' Nothing and the unit-priced branch runs.
            dtx = objProductos.buscarProductosID(lblcodigo.Text)

            If dtx.Rows.Count > 0 Then
                unidad = dtx.Rows(0).Item("Unidad")
            End If

            Dim importe As Double
            ' The loop ends at Count - 2, so the grid's last row is never read as an item;
            ' RowCount > 1 means at least one other row exists.
            If dgvProductos.RowCount > 1 Then

                ' If the product is already in the grid, its quantity is added to that row and the
                ' whole row is repriced on the combined amount. yaEnGrilla then stops a second row
                ' being added, and the total is rebuilt from every row's Importe.
                For i As Integer = 0 To dgvProductos.Rows.Count - 2
                    importe = 0
                    If dgvProductos.Item(1, i).Value = lblcodigo.Text Then
                        dgvProductos.Item(4, i).Value = Double.Parse(dgvProductos.Item(4, i).Value) + Double.Parse(txtCantidad.Text)

                        ' The offer is looked up for the combined quantity, so crossing a minimum
                        ' by adding more reprices the whole row.
                        objProductos.productoOferta(lblcodigo.Text, dgvProductos.Item(4, i).Value)
                        If unidad = "KILO" Then
                            ' For KILO products the quantity is in grams and the price is per
                            ' kilo, so the product is divided by 1000. Price 4000 and 250 g give
                            ' 1000.
                            subtotal = Double.Parse(Double.Parse(dgvProductos.Item(3, i).Value) * Double.Parse(dgvProductos.Item(4, i).Value) / 1000)
                            If objProductos._cant_minima_oferta > 0 Then
                                If objProductos._min_vta_igual = True Then
                                    ' With _min_vta_igual, the offer price covers whole multiples
                                    ' of the minimum and the remainder goes at normal price. For
                                    ' example, price 1000, offer 800, minimum 3 and quantity 7
                                    ' give bloques = 2 and resto = 1, so importe = 800*6 + 1000 =
                                    ' 5800 and the discount is 1200. The \ operator rounds both
                                    ' operands to Long first.
                                    bloques = Double.Parse(dgvProductos.Item(4, i).Value) \ objProductos._cant_minima_oferta
                                    resto = Double.Parse(dgvProductos.Item(4, i).Value) Mod objProductos._cant_minima_oferta
                                    ' Kilo version of the block rule: price 4000, offer 3000,
                                    ' minimum 500 and 1200 g give bloques 2, resto 200, importe
                                    ' 3000 + 800 = 3800, and a discount of 1000 on 4800.
                                    importe = Double.Parse(objProductos._precio_oferta * (objProductos._cant_minima_oferta * bloques) / 1000) + Double.Parse(Double.Parse(dgvProductos.Item(3, i).Value) * resto / 1000)
                                Else
                                    ' Without _min_vta_igual, the offer price applies to the whole
                                    ' quantity whenever productoOferta reported a minimum.
                                    importe = Double.Parse(Double.Parse(objProductos._precio_oferta) * Double.Parse(dgvProductos.Item(4, i).Value) / 1000)
                                End If
                                descuento = subtotal - importe

                            Else
                                descuento = 0
                                importe = subtotal
                            End If
                            ' The unit label is taken from the current input, which belongs to
                            ' this same product because the ids matched.
                            dgvProductos.Item(5, i).Value = lblUnidadProducto.Text
                            ' CLng rounds to the nearest whole number, with halves going to the
                            ' even neighbour, so cells hold whole amounts while total adds the
                            ' unrounded importe.
                            dgvProductos.Item(6, i).Value = CLng(subtotal)
                            dgvProductos.Item(7, i).Value = CLng(descuento)
                            dgvProductos.Item(8, i).Value = CLng(importe)
                        Else
                            subtotal = Double.Parse(dgvProductos.Item(3, i).Value) * Double.Parse(dgvProductos.Item(4, i).Value)
                            If objProductos._cant_minima_oferta > 0 Then
                                If objProductos._min_vta_igual = True Then
                                    bloques = Double.Parse(dgvProductos.Item(4, i).Value) \ objProductos._cant_minima_oferta
                                    resto = Double.Parse(dgvProductos.Item(4, i).Value) Mod objProductos._cant_minima_oferta
                                    importe = Double.Parse(objProductos._precio_oferta * (objProductos._cant_minima_oferta * bloques)) + Double.Parse(Double.Parse(dgvProductos.Item(3, i).Value) * resto)
                                Else
                                    importe = Double.Parse(Double.Parse(objProductos._precio_oferta) * Double.Parse(dgvProductos.Item(4, i).Value))
                                End If
                                descuento = subtotal - importe

                            Else
                                descuento = 0
                                importe = subtotal
                            End If
                            dgvProductos.Item(5, i).Value = lblUnidadProducto.Text
                            dgvProductos.Item(6, i).Value = CLng(subtotal)
                            dgvProductos.Item(7, i).Value = CLng(descuento)
                            dgvProductos.Item(8, i).Value = CLng(importe)
                        End If
                        total += importe
                        limpiaIngreso()
                        yaEnGrilla = True
                    Else
                        ' Rows for other products add their stored Importe unchanged, so the
                        ' rebuilt total equals the sum of column 8 once the merged row is
                        ' included.
                        total += dgvProductos.Item(8, i).Value

                    End If
                Next
                txtTotal.Text = CLng(total)
                ' The tax is taken as IMPUESTO percent of the total, and the subtotal is what
                ' remains. With a total of 11900 and IMPUESTO 19, the tax is 2261 and the subtotal
                ' 9639. Unlike the new-row path, the tax is not rounded here.
                txtIva.Text = Double.Parse(txtTotal.Text) * IMPUESTO / 100
                txtSubtotal.Text = Double.Parse(txtTotal.Text) - Double.Parse(txtIva.Text)

            End If
            ' Still False when the grid had no items or no row matched, so a new line is added.
            If yaEnGrilla = False Then
                objProductos.productoOferta(lblcodigo.Text, txtCantidad.Text)
                If unidad = "KILO" Then
                    ' CInt rounds the quantity text to a whole number before pricing, so decimals
                    ' typed in grams or units are dropped.
                    subtotal = CLng(Double.Parse(Double.Parse(txtPrecio.Text) * CInt(txtCantidad.Text) / 1000))
                    If objProductos._cant_minima_oferta > 0 Then
                        If objProductos._min_vta_igual = True Then
                            bloques = CLng(txtCantidad.Text) \ objProductos._cant_minima_oferta
                            resto = CDbl(txtCantidad.Text) Mod objProductos._cant_minima_oferta
                            importe = CLng(Double.Parse(objProductos._precio_oferta * (objProductos._cant_minima_oferta * bloques) / 1000) + Double.Parse(Double.Parse(txtPrecio.Text) * resto / 1000))
                        Else

                            importe = CLng(Double.Parse(Double.Parse(objProductos._precio_oferta) * CInt(txtCantidad.Text) / 1000))

                        End If
                        descuento = subtotal - importe
                    Else
                        descuento = 0
                        importe = subtotal
                    End If
                    ' Column 0 gets Rows.Count before the add, which includes the grid's last row,
                    ' and the numbering is not redone after deletions.
                    dgvProductos.Rows.Add(dgvProductos.Rows.Count, lblcodigo.Text, cboProducto.Text, txtPrecio.Text, txtCantidad.Text, lblUnidadProducto.Text, subtotal, descuento, importe)
                Else
                    ' Unit pricing is price times quantity, both rounded to whole numbers by CLng
                    ' and CInt.
                    subtotal = CLng(Double.Parse(Double.Parse(txtPrecio.Text) * CInt(txtCantidad.Text)))
                    If objProductos._cant_minima_oferta > 0 Then
                        If objProductos._min_vta_igual = True Then
                            bloques = CLng(txtCantidad.Text) \ objProductos._cant_minima_oferta
                            resto = CDbl(txtCantidad.Text) Mod objProductos._cant_minima_oferta
                            importe = CLng(Double.Parse(objProductos._precio_oferta * (objProductos._cant_minima_oferta * bloques)) + Double.Parse(Double.Parse(txtPrecio.Text) * resto))
                        Else

                            importe = CLng(Double.Parse(Double.Parse(objProductos._precio_oferta) * CInt(txtCantidad.Text)))
                        End If
                        descuento = subtotal - importe
                    Else
                        descuento = 0
                        importe = subtotal
                    End If


                    dgvProductos.Rows.Add(dgvProductos.Rows.Count, lblcodigo.Text, cboProducto.Text, txtPrecio.Text, txtCantidad.Text, lblUnidadProducto.Text, subtotal, descuento, importe)
                End If

                ' The new-row path adds importe to the displayed total instead of summing rows,
                ' so txtTotal must already equal the sum of column 8.
                txtTotal.Text = CLng(Double.Parse(txtTotal.Text) + importe)
                ' Here the tax and the subtotal are rounded to whole amounts, while the merge,
                ' delete and step paths keep decimals.
                txtIva.Text = CLng(Double.Parse(txtTotal.Text) * IMPUESTO / 100)
                txtSubtotal.Text = CLng(Double.Parse(txtTotal.Text) - Double.Parse(txtIva.Text))
                limpiaIngreso()
            End If


        Else
            ' Shown whenever quantity or price is empty or no product code is set.
            MessageBox.Show("Ingrese Cantidad y Precio correctamente", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    Private Sub insertaAtencionCabecera()

    End Sub
    Private Sub insertaAtencionDetalle()

    End Sub
    Private Sub cboDocumento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDocumento.SelectedIndexChanged
        ' Only index 2 gets an automatic, locked number. Any other document type clears the box so
        ' the user types the number.
        If cboDocumento.SelectedIndex = 2 Then
            If IMPFISCAL = True And NROVALEFISCAL > 0 Then
                txtNroDoc.Text = NROVALEFISCAL
            Else
                If objVentas.ultimaVenta(IMPFISCAL) > 0 Then
                    txtNroDoc.Text = objVentas.ultimaVenta(IMPFISCAL)
                Else
                    txtNroDoc.Text = 1
                End If
            End If

            txtNroDoc.Enabled = False
        Else
            txtNroDoc.Text = ""
            txtNroDoc.Enabled = True
        End If
    End Sub
    Private Sub cboProducto_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProducto.SelectedValueChanged
        If cboProducto.ValueMember <> "" Then

            ' Runs on every selection change once the combo is bound, including the automatic one
            ' after a category reload.
            Dim dtx As DataTable = objProductos.buscarProductosID(cboProducto.SelectedValue)
            If dtx.Rows.Count > 0 Then
                txtEan.Text = dtx.Rows(0).Item("EAN")
                lblcodigo.Text = dtx.Rows(0).Item("IDProducto")
                ' This lookup returns the price as PVenta, while buscarProductosxEan returns it as
                ' "P. Venta", so each reader uses its own column name.
                txtPrecio.Text = dtx.Rows(0).Item("PVenta")
                ' Weight products show "gr." so the quantity is entered in grams, matching the
                ' divide by 1000 in btnIngresar_Click.
                If dtx.Rows(0).Item("Unidad") = "KILO" Then
                    lblUnidadProducto.Text = "gr."
                    lbluprecio.Text = "x kilo"
                Else
                    lblUnidadProducto.Text = "u."
                    lbluprecio.Text = "x unidad"
                End If
                ' Quantity defaults to 1 and gets focus, so pressing Enter adds one unit at once.
                txtCantidad.Text = 1
                txtCantidad.Focus()
            Else
                ' With no product row, lblcodigo goes back to "0" and the price to "0", which
                ' keeps btnIngresar_Click from adding anything.
                lblUnidadProducto.Text = ""
                txtPrecio.Text = "0"
                lblcodigo.Text = "0"
                txtEan.Text = ""
                cursorVenta()
            End If


        End If

    End Sub

    Private Sub txtEan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEan.KeyPress
        ' Enter runs the barcode lookup, and spaces are swallowed so they can't get into the code.
        If e.KeyChar = ChrW(Keys.Enter) Then
            productoxean()
        End If
        If e.KeyChar = " " Then
            e.KeyChar = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Looks a typed or scanned code up and loads the product into the entry fields. A weighed-item
    ''' label is added to the grid straight away, while any other code waits for a quantity.
    ''' </summary>
    Public Sub productoxean()

        Dim codigo, prefijo As String
        Dim dtx As DataTable
        Dim codigoProducto, peso As Integer
        codigo = txtEan.Text.Trim
        ' Only a 13-digit, all-numeric code sets prefijo. Otherwise it stays Nothing, which never
        ' equals "24", so the code is looked up as typed.
        If codigo.Length = 13 AndAlso codigo.All(AddressOf Char.IsDigit) Then prefijo = Mid(codigo, 1, 2)
        If prefijo = "24" Then
            ' A "24" label carries the product code in digits 3 to 7 and the weight in digits 8 to
            ' 12, and the last digit is not read. For "2400123005006", codigoProducto is 123 and
            ' peso is 500, and the lookup uses "123" because Integer.Parse drops leading zeros.
            codigoProducto = Integer.Parse(Mid(codigo, 3, 5))
            peso = Integer.Parse(Mid(codigo, 8, 5))
            codigo = codigoProducto
        End If
        dtx = objProductos.buscarProductosxEan(codigo)
        If dtx.Rows.Count > 0 Then
            cboProducto.Text = dtx.Rows(0).Item("Descripcion")
            lblcodigo.Text = dtx.Rows(0).Item("IDProducto")
            txtPrecio.Text = dtx.Rows(0).Item("P. Venta")
            If dtx.Rows(0).Item("Unidad") = "KILO" Then
                lblUnidadProducto.Text = "gr."
                lbluprecio.Text = "x kilo"
            Else
                lblUnidadProducto.Text = "u."
                lbluprecio.Text = "x unidad"
            End If
            If prefijo = "24" Then
                ' The weight from the label becomes the quantity in grams and the line is added at
                ' once through btnIngresar_Click.
                txtCantidad.Text = peso
                btnIngresar.PerformClick()
            Else
                txtCantidad.Text = 1
                txtCantidad.Focus()
            End If

        Else
            ' The message shows the code actually searched, which for a "24" label is the parsed
            ' product code and not the full barcode.
            MessageBox.Show("Producto no esta registrado " & codigo, "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            lblUnidadProducto.Text = ""
            lblcodigo.Text = "0"
            txtPrecio.Text = "0"
            txtEan.Text = ""
            txtCantidad.Enabled = True

            cursorVenta()
        End If

    End Sub
    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        ' A positive lblidatencion means the order already exists and its header is updated.
        ' Otherwise insertaAtencion creates it, and its return value becomes the id for the detail
        ' steps.
        If CDbl(lblidatencion.Text) > 0 Then
            objPedidos.modificaAtencion(lblidatencion.Text, cboCliente.SelectedValue, IDUSUARIO, txtTotal.Text)
        Else
            lblidatencion.Text = objPedidos.insertaAtencion(cboCliente.SelectedValue, lblidmesa.Text, IDUSUARIO, txtTotal.Text)
        End If

        If CDbl(lblidatencion.Text) > 0 Then
            ' Detail lines are replaced as a whole: every stored line for the order is deleted,
            ' then insertaDetalleAtencion gets just the id to write them again.
            objPedidos.eliminaDetalleAtencion(lblidatencion.Text)
            If dgvProductos.Rows.Count > 0 Then
                objPedidos.insertaDetalleAtencion(lblidatencion.Text)
            End If

            MessageBox.Show("Guardado correcto")

        End If

    End Sub
    ''' <summary>
    ''' Records the order as a sale tagged "Pedido" and linked to lblidatencion, using the document,
    ''' client and total shown on the form. The form closes before the success message; on failure
    ''' it stays open.
    ''' </summary>
    Public Sub confirmaVenta(ByVal pagacon As Double, ByVal fiado As Integer, ByVal efectivo As Double, ByVal tcredito As Double, ByVal tdebito As Double, ByVal vuelto As String, ByVal textopaga As String, ByVal recargodespacho As Double, ByVal vtaexterna As Long, ByVal observaciondespacho As String, ByVal totalpagar As Double)

        If objVentas.insertaVenta(cboCliente.SelectedValue, IDUSUARIO, txtNroDoc.Text, CDbl(txtTotal.Text), cboDocumento.SelectedIndex, pagacon, fiado, efectivo, tcredito, tdebito, recargodespacho, vtaexterna, observaciondespacho, "Pedido", lblidatencion.Text) Then

            Me.Close()

            MessageBox.Show("Operación correcta")

        Else
            MessageBox.Show("Errores al registrar venta", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    ''' <summary>
    ''' Sets the index explicitly and then calls the handler directly, because assigning the same
    ''' SelectedIndex again raises no change event.
    ''' </summary>
    Private Sub nuevaVenta()

        txtIva.Text = "0"
        txtTotal.Text = "0"
        txtSubtotal.Text = "0"
        cboDocumento.SelectedIndex = 2
        dgvProductos.Rows.Clear()
        cboDocumento_SelectedIndexChanged(cboDocumento, EventArgs.Empty)
        cursorVenta()
    End Sub
    Private Sub txtPrecio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrecio.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            txtCantidad.Focus()
        End If
        ' Only "," to "9" and backspace pass. Enter moves focus before it is discarded by
        ' this filter.
        If (e.KeyChar < ","c Or e.KeyChar > "9"c) And e.KeyChar <> ChrW(Keys.Back) Then
            e.KeyChar = Nothing
        End If
        ' This runs after the filter, so it only sees characters that passed it, swapping
        ' Chr(CARACTMAL) for Chr(CARACTREPL).
        If e.KeyChar = Chr(CARACTMAL) Then
            e.KeyChar = Chr(CARACTREPL)
        End If

    End Sub
    Private Sub btnEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminar.Click
        If dgvProductos.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione Registros")
        Else
            Try
                ' If the current row has no Importe, such as the grid's last row, Parse throws and
                ' the catch leaves both totals and grid unchanged.
                Dim importe As Double = Double.Parse(dgvProductos.Item(8, dgvProductos.CurrentRow.Index).Value)
                ' The row's Importe is subtracted before the row is removed, keeping txtTotal
                ' equal to the sum of column 8.
                txtTotal.Text = Double.Parse(txtTotal.Text) - importe
                txtIva.Text = Double.Parse(txtTotal.Text) * IMPUESTO / 100
                txtSubtotal.Text = Double.Parse(txtTotal.Text) - Double.Parse(txtIva.Text)
                dgvProductos.Rows.RemoveAt(dgvProductos.CurrentRow.Index)
            Catch ex As Exception

            End Try

        End If
    End Sub
    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        ' Enter adds the line only when the price is numeric and positive; otherwise it is just
        ' filtered like any other key.
        If e.KeyChar = ChrW(Keys.Enter) AndAlso IsNumeric(txtPrecio.Text) AndAlso CDbl(txtPrecio.Text) > 0 Then
            btnIngresar.PerformClick()

        End If
        ' And binds tighter than Or, so '-' is rejected even though it lies inside the ',' to '9'
        ' range. Enter only triggers entry when the price is positive.
        If (e.KeyChar < ","c Or e.KeyChar > "9"c) And e.KeyChar <> ChrW(Keys.Back) Or e.KeyChar = "-" Or e.KeyChar = "+" Then
            e.KeyChar = Nothing
        End If
        ' Same swap as in the price box, applied after the quantity filter.
        If e.KeyChar = Chr(CARACTMAL) Then
            e.KeyChar = Chr(CARACTREPL)
        End If
    End Sub
    ''' <summary>
    ''' Only quantity and barcode are cleared; price, code and unit stay, so the same product can be
    ''' added again by typing a new quantity.
    ''' </summary>
    Public Sub limpiaIngreso()
        txtCantidad.Text = ""
        txtEan.Text = ""
        cursorVenta()
    End Sub

    Private Sub txtNroDoc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNroDoc.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            cboCliente.Focus()
        End If

    End Sub

    Private Sub txtCantidad_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCantidad.TextChanged
        ' The price text is converted to a number for the comparison, and a price below 1 forces
        ' the quantity to 0.
        If txtPrecio.Text < 1 Then
            txtCantidad.Text = 0
        End If
    End Sub

    Private Sub btnNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        nuevaVenta()
    End Sub


    Private Sub dgvProductos_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProductos.CellContentClick


    End Sub

    Private Sub dgvProductos_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvProductos.KeyUp
        ' Delete on the grid goes through btnEliminar_Click, so totals are lowered the same way as
        ' with the button.
        If e.KeyValue = Keys.Delete Then
            btnEliminar.PerformClick()
            e.Handled = True
        End If
    End Sub

    Private Sub cboProducto_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProducto.SelectedIndexChanged

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub txtPrecio_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrecio.TextChanged

    End Sub

    Private Sub txtEan_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEan.TextChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        e.Graphics.DrawString(Me.Label1.Text, Me.Label1.Font, Brushes.Black, 100.0F, 100.0F)
        e.Graphics.PageUnit = GraphicsUnit.Inch
    End Sub

    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Reloads the products of the selected category, picking up changes made elsewhere. F5 on
        ' the form also lands here.
        listarComboProducto(cboCategoria.SelectedValue)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Show followed by Focus brings the products form to the front even when it is already
        ' open.
        frmProductos.Show()
        frmProductos.Focus()
    End Sub

    Private Sub btnActualizarCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActualizarCliente.Click
        ' Rebinds the client list so clients added in frmClientes become selectable.
        listarComboClientes()
    End Sub

    Private Sub btnNuevoCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevoCliente.Click
        frmClientes.Show()
        frmClientes.Focus()
    End Sub

    Private Sub btnmas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmas.Click
        ' The step buttons need a selected row, since cantidadproducto reads CurrentRow.
        If dgvProductos.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione Registros")
        Else
            cantidadproducto(True)
        End If
    End Sub
    ''' <summary>
    ''' Steps a "u." row up or down by one and reprices it with its offer. Weight rows and results
    ''' below zero are left untouched. The total moves by the change in Importe. For example, at
    ''' price 1000 with no offer, going from 2 to 3 moves Importe from 2000 to 3000, so the total
    ''' rises by 1000; an offer that makes Importe drop lowers it. Any exception is swallowed
    ''' before the row cells are written.
    ''' </summary>
    Public Sub cantidadproducto(ByVal suma As Boolean)
        Try
            Dim descuento, cambio As Double
            Dim bloques, resto As Double

            Dim idproducto As String
            Dim idfila As Integer

            Dim cantidad As Integer
            Dim precioVenta As Integer
            Dim importe As Double
            Dim importeAnterior As Double
            Dim subtotal As Double
            Dim unidad As String

            idfila = dgvProductos.CurrentRow.Index

            ' The quantity cell is converted to Integer here, so steps always work in whole units.
            cantidad = dgvProductos.Item(4, idfila).Value
            unidad = dgvProductos.Item(5, idfila).Value
            If suma = True Then
                cantidad = cantidad + 1
            Else
                cantidad = cantidad - 1
            End If


            ' Rows labelled "gr." are skipped, so weight lines can only be changed by adding more
            ' or deleting.
            If cantidad >= 0 And unidad.Equals("u.") Then

                idproducto = dgvProductos.Item(1, idfila).Value
                ' precioVenta is an Integer, so a fractional price in column 3 is rounded when
                ' assigned.
                precioVenta = dgvProductos.Item(3, idfila).Value
                importeAnterior = dgvProductos.Item(8, idfila).Value

                ' The offer is looked up at the stepped quantity, so a step that reaches or leaves
                ' a minimum changes the whole row's price.
                objProductos.productoOferta(idproducto, cantidad)
                ' Obtiene cantidad apra evaluar ofertas

                subtotal = Double.Parse(precioVenta) * Double.Parse(cantidad)

                If objProductos._cant_minima_oferta > 0 Then
                    If objProductos._min_vta_igual = True Then
                        bloques = Double.Parse(cantidad) \ objProductos._cant_minima_oferta
                        resto = Double.Parse(cantidad) Mod objProductos._cant_minima_oferta
                        ' Same block rule as in btnIngresar_Click: price 1000, offer 800, minimum
                        ' 3 and quantity 4 give 2400 + 1000 = 3400.
                        importe = Double.Parse(objProductos._precio_oferta * (objProductos._cant_minima_oferta * bloques)) + Double.Parse(Double.Parse(precioVenta) * resto)
                    Else
                        importe = Double.Parse(Double.Parse(objProductos._precio_oferta) * Double.Parse(cantidad))

                    End If

                    descuento = subtotal - importe
                Else
                    descuento = 0
                    importe = subtotal
                End If
                cambio = importe - importeAnterior
                ' A step down takes the change with its sign turned, so the total always moves by
                ' the new Importe less the old one.
                If suma = False Then
                    cambio = cambio * -1
                End If
                If suma = True Then
                    txtTotal.Text = Double.Parse(txtTotal.Text) + cambio
                Else
                    txtTotal.Text = Double.Parse(txtTotal.Text) - cambio
                End If

                ' The tax and subtotal are worked out again from the new total, with no rounding
                ' on this path.
                txtIva.Text = Double.Parse(txtTotal.Text) * IMPUESTO / 100
                txtSubtotal.Text = Double.Parse(txtTotal.Text) - Double.Parse(txtIva.Text)
                dgvProductos.Item(4, idfila).Value = cantidad
                dgvProductos.Item(6, idfila).Value = CLng(subtotal)
                dgvProductos.Item(7, idfila).Value = CLng(descuento)
                dgvProductos.Item(8, idfila).Value = CLng(importe)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnmenos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmenos.Click
        ' Same row check as btnmas_Click before stepping down.
        If dgvProductos.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione Registros")
        Else
            cantidadproducto(False)
        End If
    End Sub

    Private Sub btnCancelarPedido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelarPedido.Click
        Dim trans As MsgBoxResult
        trans = MessageBox.Show("¿Está seguro que desea eliminar atencion y dejar mesa " & lblidmesa.Text & "libre? ", "Sistema", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
        If trans = MsgBoxResult.Ok Then
            ' And evaluates both sides, so the detail lines are deleted even if removing the
            ' header fails. The table is set to state 1 and the form closed only when both calls
            ' return True.
            If objPedidos.eliminaAtencion(lblidatencion.Text) And objPedidos.eliminaDetalleAtencion(lblidatencion.Text) Then
                objPedidos.modificaEstadoMesa(lblidmesa.Text, 1)
                MessageBox.Show("Operación correcta")
                Me.Close()
            End If
        End If
    End Sub

    Private Sub btnTerminarPedido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTerminarPedido.Click
        'BUscar si caja está abierta
        Dim dtx As DataTable
        Dim objGeneral As New clsGeneral
        ' Exactly one row from cajaAbierta is needed. Its Codigo is kept in CODIGOCAJAOPERACION;
        ' with none or several rows, the form closes without finishing.
        dtx = objGeneral.cajaAbierta()
        If dtx.Rows.Count <> 1 Then
            MessageBox.Show("Para Terminar pedido primero debe abrir caja ", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        Else
            CODIGOCAJAOPERACION = dtx.Rows(0).Item("Codigo")
        End If

        ' RowCount > 1 means the grid holds at least one item besides its last row, and the total
        ' must be positive.
        If txtNroDoc.Text <> "" And cboProducto.Text <> "" And dgvProductos.RowCount > 1 And cboDocumento.Text <> "" And CDbl(txtTotal.Text) > 0 Then

            ' A document number already used by a sale blocks payment, so the same order can't be
            ' charged twice under one number.
            If objVentas.existeFolioVenta(txtNroDoc.Text) = True Then
                MessageBox.Show("Ya existe una venta para dicho documento", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                frmCobrar.lbldesde.Text = "Pedido"
                frmCobrar.lblSubTotalPagar.Text = CLng(txtTotal.Text)
                ' The suggested extra charge is 10% of the total, formatted with no decimals; a
                ' total of 15000 gives 1500.
                frmCobrar.txtRecargo.Text = FormatNumber(CLng(txtTotal.Text) * 0.1, 0)
                frmCobrar.txtObservaciones.Text = "Propina es recargo en este item"
                frmCobrar.Show()
            End If

        Else
            MessageBox.Show("Error al querer guardar con datos Faltantes", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub


    Private Sub btnlacuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlacuenta.Click
        ' Prints through frmPrincipal.imprimir with mode 4, the order id, total and table label,
        ' then sets the table to state 3.
        frmPrincipal.imprimir(4, lblidatencion.Text, 0, 0, 0, 0, "", txtTotal.Text, lblmesa.Text, Me)
        objPedidos.modificaEstadoMesa(lblidmesa.Text, 3)
    End Sub

    Private Sub cboCategoria_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategoria.SelectedIndexChanged

    End Sub

    Private Sub cboCategoria_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategoria.SelectedValueChanged
        ' The ValueMember guard ignores the change raised while the combo is being bound, before
        ' listarComboCategorias has set the member names.
        If cboCategoria.ValueMember <> "" Then
            listarComboProducto(cboCategoria.SelectedValue)
        End If
    End Sub
End Class
