' Runs the sales form of a point of sale. On load it checks the demo product limit and that
' exactly one cash session is open, then fills the category, product and client combos and sets
' the document number. A product is picked from the combo or read from a barcode by productoxean,
' and btnIngresar_Click turns it into a grid line with subtotal, offer discount and amount. That
' method merges a repeated product into its existing row and keeps txtTotal, txtIva and
' txtSubtotal in step with the grid. btnGuardar_Click validates the sale and passes the total to
' frmCobrar; the public confirmaVenta stores the sale through objVentas, offers printing and
' resets the form with nuevaVenta.
Imports System.Drawing.Printing
Public Class Ventas
    Private objProveedor As New clsProveedor
    ''' <summary>
    ''' objProductos holds more than queries: productoOferta sets its _cant_minima_oferta,
    ''' _min_vta_igual and _precio_oferta fields, and btnIngresar_Click reads them right after each
    ''' call, so that call must come first.
    ''' </summary>
    Private objProductos As New clsProductos
    Private objVentas As New clsVentas
    Private objClientes As New clsClientes

    Private Sub Ventas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 saves, F1 starts a new sale, F5 clicks Button1 (whose handler reloads the product
        ' list), and Esc clears the barcode and returns the cursor to the entry control.
        If e.KeyValue = Keys.F12 Then
            btnGuardar.PerformClick()
            e.Handled = True
        ElseIf e.KeyValue = Keys.F1 Then
            btnNueva.PerformClick()
            e.Handled = True
        ElseIf e.KeyValue = Keys.F5 Then
            Button1.PerformClick()
            e.Handled = True

        ElseIf e.KeyValue = Keys.Escape Then
            txtEan.Text = ""
            cursorVenta()
            e.Handled = True
        End If
    End Sub
    Private Sub Ventas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tb As DataTable
        Dim objgeneral As New clsGeneral
        ' The log entry is written before any check, so it is recorded even when the form then
        ' refuses to start.
        objgeneral.insertaLog("Ingresa a formulario ventas ", OPERACION.ROL_VENDEDOR)
        frmConfiguracion.Close()

        ' With the demo flags set and more than 20 products, the rest of the setup is skipped, so
        ' the combos stay unfilled and no cash session code is taken.
        If DEMO And Not DEMOTIEMPO AndAlso objProductos.totalProductos > 20 Then
            MessageBox.Show("Error, Versión de prueba no permite mas de 20 productos. Compre nuestro producto para continuar!", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End If

        tb = objgeneral.cajaAbierta
        ' Exactly one open cash row is required; both zero rows and several rows close the form.
        If tb.Rows.Count <> 1 Then
            MessageBox.Show("Para Iniciar ventas primero debe abrir caja ", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            btnIngresar.Enabled = False
            btnGuardar.Enabled = False
            Me.Close()

            Exit Sub
        End If
        ' Sales made from this form are tied to this cash session through the global
        ' CODIGOCAJAOPERACION.
        CODIGOCAJAOPERACION = tb.Rows(0).Item("Codigo")
        listarComboCategorias()
        listarComboClientes()

        Try
            ' Setting index 2 raises cboDocumento_SelectedIndexChanged, which fills and locks
            ' txtNroDoc. If the list has fewer than three items or client 1 is missing, the
            ' exception is swallowed and loading continues.
            cboDocumento.SelectedIndex = 2
            cboCliente.SelectedValue = 1
        Catch ex As Exception

        End Try

        limpiaIngreso()
        ' Column 7 holds the discount, shown gray and bold so it stands apart from the amount in
        ' column 8.
        dgvProductos.Columns(7).DefaultCellStyle.ForeColor = Color.Gray
        dgvProductos.Columns(7).DefaultCellStyle.Font = New Font("Verdana", 12, FontStyle.Bold)
        dgvProductos.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvProductos.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


        frmCaja.Close()
        ' Same numbering rule as cboDocumento_SelectedIndexChanged: the fiscal voucher number when
        ' fiscal printing is on and that number is positive, else ultimaVenta when positive, else
        ' 1.
        If IMPFISCAL And NROVALEFISCAL > 0 Then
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

        ' chkLector decides where cursorVenta puts focus, so the choice made here sets the entry
        ' mode for the whole sale.
        If DELIVERY Then
            chkvtaexterna.Checked = True
        Else
            chkLector.Checked = True
        End If


    End Sub
    Sub cursorVenta()
        ' In barcode mode focus goes to txtEan, whose Enter key runs productoxean; otherwise it
        ' goes to the product combo.
        If chkLector.Checked Then
            txtEan.Select()
        Else
            cboProducto.Select()
        End If
    End Sub

    Sub listarComboCategorias()
        ' DataSource is bound before ValueMember, so SelectedValueChanged can fire while
        ' ValueMember is still empty; the handlers check for that and do nothing in that case.
        cboCategoria.DataSource = objProductos.listarcomboCategoriasmtodos
        cboCategoria.DisplayMember = "Descripcion" 'valor que se muestra en el combox
        cboCategoria.ValueMember = "IDCategoria"
        ' The product combo is filled for whichever category is selected first after binding.
        listarComboProducto(cboCategoria.SelectedValue)
    End Sub

    Public Sub listarComboProducto(ByVal categ As Integer)
        ' Rebinding raises cboProducto_SelectedValueChanged, which loads price, code and unit for
        ' the first product into the entry fields.
        cboProducto.DataSource = objProductos.listarcomboProducto(categ)
        cboProducto.DisplayMember = "Descripcion" 'valor que se muestra en el combox
        cboProducto.ValueMember = "IDProducto"


    End Sub
    Sub listarComboClientes()
        cboCliente.DataSource = objClientes.listarcomboClientes
        cboCliente.DisplayMember = "Nombre" 'valor que se muestra en el combox
        cboCliente.ValueMember = "IDCliente"
    End Sub
    Private Sub btnIngresar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIngresar.Click
        Dim tb As DataTable
        Dim bloques, subtotal, descuento, resto As Double
        Dim granTotal As Double
        Dim tipoUnidad As String
        Dim yaEnGrilla As Boolean
        ' lblcodigo "0" marks a product that was not found or not yet chosen.
        If txtCantidad.Text <> "" And txtPrecio.Text <> "" And lblcodigo.Text <> "0" Then


            frmCobrar.Close()
            ' If no row comes back, tipoUnidad stays Nothing and the line is priced per unit.
            tb = objProductos.buscarProductosID(lblcodigo.Text)
            If tb.Rows.Count > 0 Then tipoUnidad = tb.Rows(0).Item("Unidad")
            Dim importe As Double

            ' The loop stops at Rows.Count - 2, so the last grid row is never read. Every other
            ' row is added to granTotal, so the total is rebuilt from the grid each time.
            If dgvProductos.RowCount > 1 Then
                For i = 0 To dgvProductos.Rows.Count - 2
                    importe = 0
                    ' A product already in the grid is merged into its row rather than added
                    ' again; yaEnGrilla then skips the new-row branch. Columns are used by
                    ' position: 1 code, 3 price, 4 quantity, 5 unit, 6 subtotal, 7 discount, 8
                    ' amount.
                    If dgvProductos.Item(1, i).Value = lblcodigo.Text Then
                        ' Quantities accumulate, and productoOferta is asked again with the new
                        ' total, so the offer is judged on the whole quantity in the row.
                        dgvProductos.Item(4, i).Value = Double.Parse(dgvProductos.Item(4, i).Value) + Double.Parse(txtCantidad.Text)
                        objProductos.productoOferta(lblcodigo.Text, dgvProductos.Item(4, i).Value)

                        If tipoUnidad = "KILO" Then
                            ' For KILO products the quantity is in grams and the price is per
                            ' kilo, hence /1000; for example, a price of 2000 and 500 g give 1000.
                            subtotal = Double.Parse(Double.Parse(dgvProductos.Item(3, i).Value) * Double.Parse(dgvProductos.Item(4, i).Value) / 1000)

                            If objProductos._cant_minima_oferta > 0 Then
                                If objProductos._min_vta_igual Then
                                    ' With _min_vta_igual, the offer price covers only whole
                                    ' blocks of the minimum quantity and the remainder is charged
                                    ' at normal price.
                                    bloques = Double.Parse(dgvProductos.Item(4, i).Value) \ objProductos._cant_minima_oferta
                                    resto = Double.Parse(dgvProductos.Item(4, i).Value) Mod objProductos._cant_minima_oferta
                                    importe = Double.Parse(objProductos._precio_oferta * (objProductos._cant_minima_oferta * bloques) / 1000) + Double.Parse(Double.Parse(dgvProductos.Item(3, i).Value) * resto / 1000)

                                Else
                                    ' Without _min_vta_igual, the offer price applies to the
                                    ' entire quantity.
                                    importe = Double.Parse(Double.Parse(objProductos._precio_oferta) * Double.Parse(dgvProductos.Item(4, i).Value) / 1000)
                                End If

                                ' The discount (normal total minus offer total) goes to column 7,
                                ' Descuento.
                                descuento = subtotal - importe
                            Else
                                descuento = 0
                                importe = subtotal
                            End If
                            dgvProductos.Item(5, i).Value = lblUnidadProducto.Text
                            ' CLng rounds to the nearest whole number (ties to even) before the
                            ' values are stored.
                            dgvProductos.Item(6, i).Value = CLng(subtotal)
                            dgvProductos.Item(7, i).Value = CLng(descuento)
                            dgvProductos.Item(8, i).Value = CLng(importe)
                        Else
                            subtotal = Double.Parse(dgvProductos.Item(3, i).Value) * Double.Parse(dgvProductos.Item(4, i).Value)
                            If objProductos._cant_minima_oferta > 0 Then
                                If objProductos._min_vta_igual Then
                                    bloques = Double.Parse(dgvProductos.Item(4, i).Value) \ objProductos._cant_minima_oferta
                                    resto = Double.Parse(dgvProductos.Item(4, i).Value) Mod objProductos._cant_minima_oferta
                                    ' Per-unit example: price 100, offer 80, minimum 3, quantity 7
                                    ' give bloques 2 and resto 1, so the amount is 80*6 + 100*1 =
                                    ' 580, the subtotal is 700 and the discount is 120.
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

                        ' A merged row adds its newly computed amount; the other rows add their
                        ' stored column 8 value as it stands.
                        granTotal = granTotal + importe
                        limpiaIngreso()
                        yaEnGrilla = True
                    Else
                        granTotal = granTotal + dgvProductos.Item(8, i).Value
                    End If
                Next
                'pinta los totales
                txtTotal.Text = CLng(granTotal)
                ' IVA is IMPUESTO percent taken out of the total, which already includes it; for
                ' example, a total of 1190 and IMPUESTO 19 give IVA 226.1 and a subtotal of 963.9.
                ' Unlike the new-line path, these values are not rounded.
                txtIva.Text = Double.Parse(txtTotal.Text) * IMPUESTO / 100

                txtSubtotal.Text = Double.Parse(txtTotal.Text) - Double.Parse(txtIva.Text)
                ' The amount in words is refreshed only under this MONEDA value.
                If MONEDA = 14 Then letrasPrecio()
            End If

            ' This branch also runs for an empty grid, because the merge loop is skipped there.
            If yaEnGrilla = False Then


                objProductos.productoOferta(lblcodigo.Text, txtCantidad.Text)
                If tipoUnidad = "KILO" Then
                    ' CInt rounds the typed quantity to a whole number. The subtotal is rounded
                    ' before the discount is taken, so the discount is the difference of two
                    ' rounded values.
                    subtotal = CLng(Double.Parse(Double.Parse(txtPrecio.Text) * CInt(txtCantidad.Text) / 1000))
                    If objProductos._cant_minima_oferta > 0 Then
                        If objProductos._min_vta_igual Then
                            ' The text is converted implicitly to a number for \ and Mod.
                            bloques = txtCantidad.Text \ objProductos._cant_minima_oferta
                            resto = txtCantidad.Text Mod objProductos._cant_minima_oferta
                            importe = CLng(Double.Parse(objProductos._precio_oferta * (objProductos._cant_minima_oferta * bloques) / 1000) + Double.Parse(Double.Parse(txtPrecio.Text) * resto / 1000))
                        Else
                            importe = CLng(Double.Parse(Double.Parse(objProductos._precio_oferta) * CInt(txtCantidad.Text) / 1000))
                        End If

                        descuento = subtotal - importe
                    Else
                        descuento = 0
                        importe = subtotal
                    End If
                    ' Column 0 gets Rows.Count read before the add, as the line number; the
                    ' columns follow the order set out in the comment above.
                    dgvProductos.Rows.Add(dgvProductos.Rows.Count, lblcodigo.Text, cboProducto.Text, txtPrecio.Text, txtCantidad.Text, lblUnidadProducto.Text, subtotal, descuento, importe)
                Else
                    subtotal = CLng(Double.Parse(Double.Parse(txtPrecio.Text) * CInt(txtCantidad.Text)))

                    If objProductos._cant_minima_oferta > 0 Then
                        If objProductos._min_vta_igual Then
                            bloques = txtCantidad.Text \ objProductos._cant_minima_oferta
                            resto = txtCantidad.Text Mod objProductos._cant_minima_oferta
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

                ' The running total grows by this line's amount only, building on the value that
                ' the merge loop or earlier additions left in txtTotal.
                txtTotal.Text = CLng(Double.Parse(txtTotal.Text) + importe)
                txtIva.Text = CLng(Double.Parse(txtTotal.Text) * IMPUESTO / 100)
                txtSubtotal.Text = CLng(Double.Parse(txtTotal.Text) - Double.Parse(txtIva.Text))
                ' The product code and price are kept, so only the quantity and the barcode need
                ' re-entering for the next line.
                limpiaIngreso()
                If MONEDA = 14 Then letrasPrecio()
            End If


        Else
            MessageBox.Show("Ingrese Cantidad y Precio correctamente", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End If

    End Sub
    Private Sub letrasPrecio()
        Try
            Dim cnl As New clsNumeroLetra
            ' Only positive whole totals are written in words; zero or a fractional total leaves
            ' the label blank.
            If CDbl(txtTotal.Text) > 0 And CDbl(txtTotal.Text) Mod 1 = 0 Then
                lblletras.Text = cnl.Num2Text(CDbl(txtTotal.Text)) + "  PESOS."
            Else
                lblletras.Text = "  "
            End If

        Catch ex As Exception
            ' A conversion failure shows its message in the label instead of stopping the sale.
            lblletras.Text = ex.Message
        End Try
    End Sub
    Private Sub cboDocumento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDocumento.SelectedIndexChanged
        ' Only document index 2 numbers itself and locks the field; any other document clears the
        ' number for the user to type.
        If cboDocumento.SelectedIndex = 2 Then
            If IMPFISCAL And NROVALEFISCAL > 0 Then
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
        ' An empty ValueMember means the combo is still being bound, so no lookup is made.
        If cboProducto.ValueMember <> "" Then
            Dim tabla As DataTable = objProductos.buscarProductosID(cboProducto.SelectedValue)
            If tabla.Rows.Count > 0 Then
                txtEan.Text = tabla.Rows(0).Item("EAN")
                lblcodigo.Text = tabla.Rows(0).Item("IDProducto")
                ' This lookup's table has the price column "PVenta", while buscarProductosxEan
                ' returns it as "P. Venta".
                txtPrecio.Text = tabla.Rows(0).Item("PVenta")
                ' KILO products are entered in grams, matching the /1000 pricing in
                ' btnIngresar_Click.
                If tabla.Rows(0).Item("Unidad") = "KILO" Then
                    lblUnidadProducto.Text = "gr."
                    lbluprecio.Text = "x kilo"
                Else
                    lblUnidadProducto.Text = "u."
                    lbluprecio.Text = "x unidad"
                End If

                ' The default quantity of 1 means one gram for KILO products.
                txtCantidad.Text = 1
                txtCantidad.Focus()
            Else
                ' A selected value with no product row resets the entry so that btnIngresar_Click
                ' rejects it through lblcodigo "0".
                lblUnidadProducto.Text = ""
                txtPrecio.Text = "0"
                lblcodigo.Text = "0"
                txtEan.Text = ""
                cursorVenta()
            End If
        End If

    End Sub

    Private Sub txtEan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEan.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            productoxean()
        End If

        ' Spaces are swallowed by turning the key into Chr(0), so they never reach the barcode.
        If e.KeyChar = " " Then e.KeyChar = Chr(0)
    End Sub
    Sub productoxean()
        Dim codigo As String
        Dim codigoProducto As Integer
        Dim prefijo As String
        Dim peso As Integer
        Dim tabla As DataTable
        codigoProducto = 0
        codigo = txtEan.Text.Trim
        ' Only a 13-digit, all-digit code gets a prefix; otherwise prefijo stays Nothing and never
        ' equals "24".
        If codigo.Length = 13 AndAlso codigo.All(AddressOf Char.IsDigit) Then prefijo = Mid(codigo, 1, 2)
        If prefijo = "24" Then
            ' With prefix 24, digits 3-7 are the product number and digits 8-12 the quantity; for
            ' example, "2400123004505" gives product 123 and quantity 450. The thirteenth digit is
            ' not read.
            codigoProducto = Integer.Parse(Mid(codigo, 3, 5))
            peso = Integer.Parse(Mid(codigo, 8, 5))
            codigo = codigoProducto


        End If
        ' For prefix-24 codes this lookup receives the inner product number as text instead of the
        ' full code.
        tabla = objProductos.buscarProductosxEan(codigo)
        If tabla.Rows.Count > 0 Then
            cboProducto.Text = tabla.Rows(0).Item("Descripcion")
            lblcodigo.Text = tabla.Rows(0).Item("IDProducto")
            txtPrecio.Text = tabla.Rows(0).Item("P. Venta")
            If tabla.Rows(0).Item("Unidad") = "KILO" Then
                lblUnidadProducto.Text = "gr."
                lbluprecio.Text = "x kilo"
            Else
                lblUnidadProducto.Text = "u."
                lbluprecio.Text = "x unidad"
            End If
            If prefijo = "24" Then
                ' A quantity read from the barcode adds the line at once; any other code waits for
                ' the user to type a quantity.
                txtCantidad.Text = peso
                btnIngresar.PerformClick()
            Else
                txtCantidad.Text = 1
                txtCantidad.Focus()
            End If
        Else
            ' On a miss the entry fields are reset to the same not-found state used by the product
            ' combo.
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
        ' RowCount > 1 means at least one product line besides the last grid row.
        If txtNroDoc.Text <> "" And cboProducto.Text <> "" And dgvProductos.RowCount > 1 And cboDocumento.Text <> "" And CDbl(txtTotal.Text) > 0 Then

            ' Client value 1 is the default set on load, so external sales need a client chosen
            ' with value 2 or above.
            If chkvtaexterna.Checked And cboCliente.SelectedValue < 2 Then
                MessageBox.Show("Para continuar primero seleccione un cliente válido. Las ventas externas necesitan un cliente para el despacho", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub

            End If
            ' The document number must not already belong to a stored sale.
            If objVentas.existeFolioVenta(txtNroDoc.Text) Then
                MessageBox.Show("Ya existe una venta para dicho documento", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Else
                frmCobrar.lbldesde.Text = "Venta"
                ' The total reaches frmCobrar only through these labels, rounded to whole units.
                frmCobrar.lblSubTotalPagar.Text = CLng(txtTotal.Text)
                frmCobrar.lblTotalgral.Text = CLng(txtTotal.Text)
                frmCobrar.Show()
            End If


        Else
            MessageBox.Show("Error al querer guardar con datos Faltantes", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Hand)

        End If
    End Sub
    ''' <summary>
    ''' Takes the payment breakdown and stores the sale with the client, user, document number,
    ''' total and cboDocumento.SelectedIndex as the document type.
    ''' </summary>
    Public Sub confirmaVenta(ByVal pagacon As Double, ByVal fiado As Integer, ByVal efectivo As Double, ByVal tcredito As Double, ByVal tdebito As Double, ByVal vuelto As String, ByVal textopaga As String, ByVal recargodespacho As Double, ByVal vtaexterna As Long, ByVal observaciondespacho As String, ByVal totalpagar As Double)

        ' On failure the form keeps the grid and totals, so the sale can be confirmed again.
        If objVentas.insertaVenta(cboCliente.SelectedValue, IDUSUARIO, txtNroDoc.Text, CDbl(txtTotal.Text), cboDocumento.SelectedIndex, pagacon, fiado, efectivo, tcredito, tdebito, recargodespacho, vtaexterna, observaciondespacho, "Venta", 0) Then
            Dim resp As MsgBoxResult = MessageBox.Show("Desea imprimir venta ?", "Sistema", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)

            ' Printing happens before the reset because it is passed txtNroDoc.Text and this form.
            If resp = MsgBoxResult.Ok Then
                frmPrincipal.imprimir(1, txtNroDoc.Text, textopaga, vuelto, recargodespacho, vtaexterna, observaciondespacho, totalpagar, "", Me)
                Me.nuevaVenta()
            Else
                Me.nuevaVenta()
            End If

        Else
            MessageBox.Show("Errores al registrar venta", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
 
    Private Sub nuevaVenta()
        'limpia el dgv
        txtIva.Text = "0"
        txtTotal.Text = "0"
        txtSubtotal.Text = "0"
        cboDocumento.SelectedIndex = 2
        ' Clearing the rows happens before the number is refreshed, so a failed lookup still
        ' leaves an empty grid.
        dgvProductos.Rows.Clear()

        ' The number comes as when cboDocumento changes to index 2, with the NROVALEFISCAL and
        ' 1 fallbacks; the index may already have been 2, which raises no change.
        cboDocumento_SelectedIndexChanged(cboDocumento, EventArgs.Empty)
        ' With a total of 0 the label is blanked.
        If MONEDA = 14 Then letrasPrecio()
        cursorVenta()

    End Sub
    Private Sub txtPrecio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrecio.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter moves focus to the quantity; its character code falls below ',' and is then
            ' removed by the filter.
            txtCantidad.Focus()
        End If
        ' Only characters from ',' to '9' are kept, which allows digits, ',', '-', '.' and '/',
        ' plus Backspace.
        If (e.KeyChar < ","c Or e.KeyChar > "9"c) And Not e.KeyChar = ChrW(Keys.Back) Then
            e.KeyChar = Chr(0)
        End If
        ' One configured character is swapped for another.
        If e.KeyChar = Chr(CARACTMAL) Then
            e.KeyChar = Chr(CARACTREPL)
        End If
    End Sub

    Private Sub btnEliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEliminar.Click
        If dgvProductos.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione Registros")
            Exit Sub
        End If
        Try
            ' If column 8 cannot be parsed, the exception is thrown before any total changes, and
            ' the Catch leaves everything as it was.
            Dim importe As Double = Double.Parse(dgvProductos.Item(8, dgvProductos.CurrentRow.Index).Value)
            txtTotal.Text = Double.Parse(txtTotal.Text) - importe
            ' IVA and subtotal are recomputed the same way as in the merge path, without rounding.
            txtIva.Text = Double.Parse(txtTotal.Text) * IMPUESTO / 100
            txtSubtotal.Text = Double.Parse(txtTotal.Text) - Double.Parse(txtIva.Text)
            dgvProductos.Rows.RemoveAt(dgvProductos.CurrentRow.Index)
            If MONEDA = 14 Then letrasPrecio()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtCantidad_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        ' Enter adds the line only once a price greater than zero is loaded. The price is read
        ' only for Enter, and only when it is a number.
        If e.KeyChar = ChrW(Keys.Enter) AndAlso IsNumeric(txtPrecio.Text) AndAlso CDbl(txtPrecio.Text) > 0 Then
            btnIngresar.PerformClick()
        End If
        ' And binds tighter than Or. '+' already falls outside the range, but '-' is inside it, so
        ' it is blocked explicitly and quantities cannot be negative.
        If (e.KeyChar < ","c Or e.KeyChar > "9"c) And Not e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = "-" Or e.KeyChar = "+" Then
            e.KeyChar = Chr(0)
        End If
        If e.KeyChar = Chr(CARACTMAL) Then
            e.KeyChar = Chr(CARACTREPL)
        End If
    End Sub
    Sub limpiaIngreso()
        ' Only the quantity and barcode are cleared; the price and lblcodigo stay, so
        ' btnIngresar_Click can still add the last product.
        txtCantidad.Text = ""

        txtEan.Text = ""
        cursorVenta()
    End Sub



    Private Sub txtNroDoc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNroDoc.KeyPress
        ' Enter walks focus from the document number to the client.
        If e.KeyChar = ChrW(Keys.Enter) Then
            cboCliente.Focus()
        End If
    End Sub

    Private Sub txtCantidad_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCantidad.TextChanged

    End Sub

    Private Sub btnNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNueva.Click
        nuevaVenta()
    End Sub
    Private Sub dgvProductos_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProductos.CellContentClick

    End Sub

    Private Sub dgvProductos_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvProductos.KeyUp
        ' The Delete key removes the current line through btnEliminar, so the totals are adjusted
        ' too.
        If e.KeyValue = Keys.Delete Then
            btnEliminar.PerformClick()
            e.Handled = True
        End If

    End Sub

    Private Sub cboProducto_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProducto.SelectedIndexChanged

    End Sub


 

  
    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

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
        e.Graphics.DrawString(Label1.Text, Label1.Font, Brushes.Black, 100, 100) ' Draw string on the canvas
        e.Graphics.PageUnit = GraphicsUnit.Inch ' Set the units to inches instead of pixels
    End Sub

    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click

    End Sub

 
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Reloads the products for the current category so the combo reflects the current data; F5
        ' reaches this handler through Button1.
        listarComboProducto(cboCategoria.SelectedValue)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Show followed by Focus brings the products form to the front, even when it is already
        ' open.
        frmProductos.Show()
        frmProductos.Focus()
    End Sub

    Private Sub btnActualizarCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActualizarCliente.Click
        ' Rebinding the client combo lists any clients added since the form loaded.
        listarComboClientes()
    End Sub

    Private Sub btnNuevoCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevoCliente.Click
        frmClientes.Show()
        frmClientes.Focus()
    End Sub

    Private Sub cboCategoria_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategoria.SelectedIndexChanged

    End Sub

    Private Sub cboCategoria_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategoria.SelectedValueChanged
        ' Rebinding the categories raises this event; the empty ValueMember check skips the call
        ' made before the binding is complete.
        If cboCategoria.ValueMember <> "" Then listarComboProducto(cboCategoria.SelectedValue)
    End Sub
End Class
