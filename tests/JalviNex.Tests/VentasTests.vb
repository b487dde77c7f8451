''' <summary>Ventas with frmCobrar, as the main menu opens it, and the sale's own records.</summary>
Public Class VentasTests

    <Fact>
    Public Sub Una_venta_en_efectivo_guarda_lineas_pago_y_stock_y_al_borrarla_vuelve_el_stock()
        Programa.Entra()
        Dim prod As New clsProductos
        Dim plato = Datos.Producto(1000)
        Dim insumo = Datos.Producto(0)
        ' Two units give the total of 2000 checked below, so each unit sells at 1000.
        Assert.True(prod.actualizaProducto(plato, "E" & plato & Date.Now.Ticks, "Plato " & plato, prod.listarProductos().Rows.Cast(Of DataRow).First(Function(r) r("IDProducto") = plato)("IDCategoria"), 0, 0, 1000, "UNIDAD", 19, 30, 0, 1, 0, 1, 0))
        Assert.True(prod.agregaProductoACompuesto(plato, insumo, 150, "GRAMOS"))
        Dim folio As String = ""
        Dim msgs = UI.Mensajes_de(Sub()
                   Datos.AbreCaja()
                   Dim v = JalviNex.My.MyProject.Forms.Ventas
                   v.Show()
                   ' The folio is read before saving; it is the key used afterwards to find the
                   ' sale's ID.
                   folio = v.txtNroDoc.Text
                   PrincipalTests.Elige(v.cboCategoria, 0)
                   PrincipalTests.Elige(v.cboProducto, plato)
                   v.txtCantidad.Text = "2"
                   v.btnIngresar.PerformClick()
                   Assert.Equal("2000", v.txtTotal.Text)
                   v.btnGuardar.PerformClick()
                   Dim cobro = JalviNex.My.MyProject.Forms.frmCobrar
                   ' A paid amount that is not a number is refused by every payment button.
                   cobro.txtPagaCon.Text = ","
                   For Each boton In {cobro.btnCredito, cobro.btnDebito, cobro.btnEfectivo}
                       boton.PerformClick()
                   Next
                   ' The form stays open because each payment was refused.
                   Assert.True(cobro.Visible)
                   cobro.txtPagaCon.Text = "5000"
                   ' The change is updated on each text change: 5000 paid − 2000 total = 3000.
                   Assert.Equal("3000", cobro.lblVuelto.Text)
                   ' The Cancel answers the print question that follows a cash payment.
                   UI.Respuestas.Enqueue(DialogResult.Cancel)
                   cobro.btnEfectivo.PerformClick()
                   v.Close()
               End Sub)
        ' One refusal per payment button, in loop order, then the print question.
        Assert.Equal({"Ingrese un monto válido", "Ingrese un monto válido", "Ingrese un monto válido", "Desea imprimir venta ?"}, msgs)
        Dim ven As New clsVentas
        Dim id = ven.getIDVentaxFolio(folio)
        Assert.True(id > 0)
        Dim hoy = Date.Now.ToString("yyyy-MM-dd")
        ' The sales are listed for user "admin" from today to today; the new sale must appear
        ' exactly once.
        Dim fila = ven.listaVentas("admin", hoy, hoy).Rows.Cast(Of DataRow).Single(Function(r) r("IDVenta") = id)
        Assert.Equal(2000.0, CDbl(fila("Total")))
        Assert.Equal("Efectivo", fila("Tipo Pago"))
        Assert.Equal(2.0, CDbl(ven.detalleVenta(id).Rows(0)("Cantidad")))
        Dim rep As New clsReportes
        Assert.Equal(-2.0, CDbl(rep.listarProductosStockID(plato).Rows(0)("Cantidad")))
        ' 2 platos × 150 grams of insumo = 300 taken from insumo.
        Assert.Equal(-300.0, CDbl(rep.listarProductosStockID(insumo).Rows(0)("Cantidad")))
        ' Deleting the sale takes its stock movements, the ingredients' too.
        Assert.True(ven.eliminaVenta(id))
        Assert.Equal(0.0, CDbl(rep.listarProductosStockID(plato).Rows(0)("Cantidad")))
        Assert.Equal(0.0, CDbl(rep.listarProductosStockID(insumo).Rows(0)("Cantidad")))
    End Sub

    <Fact>
    Public Sub El_intento_fallido_de_login_queda_en_logs()
        Programa.Entra()
        Dim gen As New clsGeneral
        Assert.True(gen.insertaLog("Se intentó ingresar al sistema con usuario :intruso", 1))
        Dim dt = Datos.Consulta("select Evento,Error from logs where Evento like '%intruso'")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(1, CInt(dt.Rows(0)("Error")))
    End Sub

    <Fact>
    Public Sub Tarjetas_fiado_y_venta_externa_guardan_su_pago_y_un_folio_repetido_se_rechaza()
        Programa.Entra()
        Dim idprod = Datos.Producto(1000)
        Dim idcli = Datos.Cliente()
        Dim nombre = New clsClientes().listarcomboClientes().Rows.Cast(Of DataRow).Single(Function(r) r("IDCliente") = idcli)("Nombre")
        Dim folios As New List(Of String)
        Dim msgs = UI.Mensajes_de(Sub()
                                      For Each boton In {"btnCredito", "btnDebito"}
                                          Dim v = Datos.VentaCon(idprod)
                                          folios.Add(v.txtNroDoc.Text)
                                          v.btnGuardar.PerformClick()
                                          UI.Respuestas.Enqueue(DialogResult.Cancel)
                                          ' Controls.Find searches frmCobrar's whole control tree
                                          ' by name; the first match is clicked.
                                          DirectCast(JalviNex.My.MyProject.Forms.frmCobrar.Controls.Find(boton, True)(0), Button).PerformClick()
                                      Next
                                      Dim vf = Datos.VentaCon(idprod)
                                      folios.Add(vf.txtNroDoc.Text)
                                      vf.btnGuardar.PerformClick()
                                      ' The first fiado attempt comes before a client is chosen
                                      ' and is refused.
                                      JalviNex.My.MyProject.Forms.frmCobrar.btnNoPago.PerformClick()
                                      PrincipalTests.Elige(vf.cboCliente, idcli)
                                      ' The queue is read in order: OK confirms the fiado and
                                      ' Cancel declines printing.
                                      UI.Respuestas.Enqueue(DialogResult.OK)
                                      UI.Respuestas.Enqueue(DialogResult.Cancel)
                                      JalviNex.My.MyProject.Forms.frmCobrar.btnNoPago.PerformClick()
                                      ' The external sale is made where the decimal separator is a comma.
                                      Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
                                      Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-CL")
                                      Dim ve = Datos.VentaCon(idprod)
                                      folios.Add(ve.txtNroDoc.Text)
                                      ve.chkvtaexterna.Checked = True
                                      ' Client 1 is refused for an external sale, so the first
                                      ' save only shows the client message.
                                      PrincipalTests.Elige(ve.cboCliente, 1)
                                      ve.btnGuardar.PerformClick()
                                      PrincipalTests.Elige(ve.cboCliente, idcli)
                                      ve.btnGuardar.PerformClick()
                                      Dim cobro = JalviNex.My.MyProject.Forms.frmCobrar
                                      ' On an external sale btnNoPago asks the fiado question,
                                      ' which gets the first button since the queue is empty, and
                                      ' then refuses it.
                                      cobro.btnNoPago.PerformClick()
                                      ' Under es-CL "2,5" is 2.5; the stored Recargo is later read
                                      ' back as 2.5.
                                      cobro.txtRecargo.Text = "2,5"
                                      cobro.txtObservaciones.Text = "Calle 2"
                                      cobro.txtPagaCon.Text = "2000"
                                      UI.Respuestas.Enqueue(DialogResult.Cancel)
                                      ' The Finally puts the culture back even if the click
                                      ' throws. The forms' thread is shared by every test, so a
                                      ' changed culture would carry into later steps and tests.
                                      Try
                                          cobro.btnEfectivo.PerformClick()
                                      Finally
                                          Threading.Thread.CurrentThread.CurrentCulture = cultura
                                      End Try
                                      ve.chkvtaexterna.Checked = False
                                      ' The first card sale already uses folios(0), so saving
                                      ' under it gives "Ya existe una venta para dicho documento".
                                      ve.txtNroDoc.Text = folios(0)
                                      PrincipalTests.Elige(ve.cboProducto, idprod)
                                      ve.txtCantidad.Text = "1"
                                      ve.btnIngresar.PerformClick()
                                      ve.btnGuardar.PerformClick()
                                      ve.Close()
                                  End Sub)
        Assert.Equal({"Desea imprimir venta ?", "Desea imprimir venta ?",
                      "Para poder fiar se necesita elegir un cliente válido. El primer cliente solo es genérico para cualquier venta mas no fiado",
                      "Está seguro que desea fiar venta de $ 1000 a " & nombre & " ?", "Desea imprimir venta ?",
                      "Para continuar primero seleccione un cliente válido. Las ventas externas necesitan un cliente para el despacho",
                      "Está seguro que desea fiar venta de $ 1000 a " & nombre & " ?",
                      "No se puede fiar cuando la venta es externa", "Desea imprimir venta ?",
                      "Ya existe una venta para dicho documento"}, msgs)
        Dim ven As New clsVentas
        Dim hoy = Date.Now.ToString("yyyy-MM-dd")
        Dim pagos = ven.listaVentas("admin", hoy, hoy)
        ' Finds a sale's payment type through its folio, turned into the sale's ID.
        Dim pago = Function(folio As String) pagos.Rows.Cast(Of DataRow).Single(Function(r) r("IDVenta") = ven.getIDVentaxFolio(folio))("Tipo Pago")
        Assert.Equal({"Tarjeta crédito", "Tarjeta débito"}, {pago(folios(0)), pago(folios(1))})
        Assert.Contains(ven.listaFiados("admin", hoy, hoy).Rows.Cast(Of DataRow), Function(r) r("NROFolio") = folios(2))
        Dim externa = Datos.Consulta("select Recargo,Observacion,Externa,IDCliente from ventas where IDVenta=" & ven.getIDVentaxFolio(folios(3)))
        ' The external sale keeps its surcharge, its note, Externa as 1 and the chosen client.
        Assert.Equal({CStr(2.5), "Calle 2", "1", CStr(idcli)}, externa.Rows(0).ItemArray.Select(Function(x) CStr(x)))
    End Sub

    <Fact>
    Public Sub Ventas_agrega_por_EAN_y_etiqueta_de_peso_junta_lineas_aplica_ofertas_y_quita_lineas()
        Programa.Entra()
        IMPUESTO = 19
        Dim prod As New clsProductos
        Dim p1 = Datos.Producto(1000)
        ' Offers of p1: blocks of 3 at 800, and from 6 all at 700.
        Assert.True(prod.insertarProductoOferta(p1, 3, 800, 1))
        Assert.True(prod.insertarProductoOferta(p1, 6, 700, 0))
        Dim p2 = Datos.Producto(2000, "KILO")
        ' p2 Mod 90000 is between 0 and 89999, so codigo always has five digits, from 10000 to
        ' 99999. It becomes p2's code and is placed inside the weight label.
        Dim codigo = CStr(10000 + p2 Mod 90000)
        Dim cat2 = prod.listarProductos().Rows.Cast(Of DataRow).Single(Function(r) r("IDProducto") = p2)("IDCategoria")
        Assert.True(prod.actualizaProducto(p2, codigo, "Queso " & codigo, cat2, 0, 0, 2000, "KILO", 19, 30, 0, 1, 0, 0, 0))
        Dim p3 = Datos.Producto(300)
        Dim ean3 = prod.buscarProductosID(p3).Rows(0)("EAN")
        Dim msgs = UI.Mensajes_de(Sub()
                                      Dim v = Datos.VentaCon()
                                      Assert.Equal(prod.listarcomboProducto(v.cboCategoria.SelectedValue).Rows.Count, DirectCast(v.cboProducto.DataSource, DataTable).Rows.Count)
                                      PrincipalTests.Elige(v.cboCategoria, 0)
                                      For Each cantidad In {"2", "2", "3"}
                                          PrincipalTests.Elige(v.cboProducto, p1)
                                          v.txtCantidad.Text = cantidad
                                          v.btnIngresar.PerformClick()
                                      Next
                                      ' 2 + 2 + 3 are joined into one line of 7.
                                      Assert.Equal(1, v.dgvProductos.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                                      ' 7 units at 1000 give 7000. Since 7 reaches the from-6
                                      ' offer, all 7 go at 700, which gives 4900, and the
                                      ' difference is 2100.
                                      Assert.Equal({"7", "7000", "2100", "4900"}, {4, 6, 7, 8}.Select(Function(c) CStr(v.dgvProductos.Item(c, 0).Value)))
                                      ' The label is "24", the five-digit code, "00250" and a
                                      ' final "0". It gives a line of 250 gr. priced 500, that is
                                      ' 2000 per kilo × 0.25.
                                      v.txtEan.Text = "24" & codigo & "00250" & "0"
                                      UI.Tecla(v.txtEan, ChrW(13))
                                      Assert.Equal({"250", "gr.", "500"}, {4, 5, 8}.Select(Function(c) CStr(v.dgvProductos.Item(c, 1).Value)))
                                      v.txtEan.Text = ean3
                                      UI.Tecla(v.txtEan, ChrW(13))
                                      v.btnIngresar.PerformClick()
                                      ' 4900 + 500 + 300 for p3 = 5700.
                                      Assert.Equal("5700", v.txtTotal.Text)
                                      ' The tax is 19% of the total, 5700 × 19 / 100 = 1083, and
                                      ' the subtotal is the rest, 5700 − 1083 = 4617.
                                      Assert.Equal("1083", v.txtIva.Text)
                                      Assert.Equal("4617", v.txtSubtotal.Text)
                                      Assert.Equal("CINCO MIL SETECIENTOS  PESOS.", v.lblletras.Text)
                                      ' Row 2 is the p3 line, so removing it leaves 5700 − 300 =
                                      ' 5400.
                                      v.dgvProductos.CurrentCell = v.dgvProductos.Item(2, 2)
                                      v.btnEliminar.PerformClick()
                                      Assert.Equal("5400", v.txtTotal.Text)
                                      Assert.Equal("CINCO MIL CUATROCIENTOS  PESOS.", v.lblletras.Text)
                                      Assert.Equal(2, v.dgvProductos.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                                      v.txtPrecio.Text = ""
                                      ' With txtPrecio empty, a digit typed in txtCantidad is
                                      ' still let through.
                                      Assert.Equal("5"c, UI.Tecla(v.txtCantidad, "5"c))
                                      v.txtEan.Text = "no-existe"
                                      UI.Tecla(v.txtEan, ChrW(13))
                                      v.btnNueva.PerformClick()
                                      ' After btnNueva the total is "0" and the amount in words is
                                      ' two spaces.
                                      Assert.Equal("0", v.txtTotal.Text)
                                      Assert.Equal("  ", v.lblletras.Text)
                                      Assert.Equal(0, v.dgvProductos.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                                      v.Close()
                                  End Sub)
        ' Adding, joining and removing lines show no message; only the unknown EAN does.
        Assert.Equal({"Producto no esta registrado no-existe"}, msgs)
    End Sub

    <Fact>
    Public Sub La_version_de_prueba_no_vende_con_mas_de_20_productos()
        Programa.Entra()
        Dim prod As New clsProductos
        Dim nuevos As New List(Of Integer)
        DEMO = True
        Try
            ' Products are added until there are more than 20, so at least 21. None are added if
            ' there are already more than 20.
            Do While prod.totalProductos() <= 20
                nuevos.Add(Datos.Producto(100))
            Loop
            Dim msgs = UI.Mensajes_de(Sub()
                                          Datos.AbreCaja()
                                          JalviNex.My.MyProject.Forms.Ventas.Show()
                                          JalviNex.My.MyProject.Forms.Ventas.Close()
                                      End Sub)
            Assert.Equal({"Error, Versión de prueba no permite mas de 20 productos. Compre nuestro producto para continuar!"}, msgs)
        Finally
            DEMO = False
            For Each id In nuevos
                prod.eliminaProductoID(id)
            Next
        End Try
    End Sub
End Class
