''' <summary>frmPedidos with frmCobrar, opened from a table of frmPrincipal, and frmAtenciones.</summary>
Public Class PedidosTests

    ''' <summary>
    ''' Clicks the button named "mesa" plus the number in frmPrincipal's table panel, which opens
    ''' the default frmPedidos instance. It then picks category value 0 and the given product,
    ''' enters 2 units and saves, so the table ends with an active attention holding one line. The
    ''' open form is returned for the caller to keep using.
    ''' </summary>
    Private Shared Function AbreMesa(ByVal principal As frmPrincipal, ByVal mesa As Integer, ByVal idprod As Integer) As frmPedidos
        DirectCast(principal.flpMesas.Controls("mesa" & mesa), Button).PerformClick()
        Dim ped = JalviNex.My.MyProject.Forms.frmPedidos
        PrincipalTests.Elige(ped.cboCategoria, 0)
        PrincipalTests.Elige(ped.cboProducto, idprod)
        ped.txtCantidad.Text = "2"
        ped.btnIngresar.PerformClick()
        ped.btnGuardar.PerformClick()
        Return ped
    End Function

    <Fact>
    Public Sub Terminar_pedido_cobra_con_propina_libera_la_mesa_y_frmAtenciones_lo_lista()
        Programa.Entra()
        Dim idprod = Datos.Producto(1000)
        Dim folio As String = ""
        ' Everything runs inside UI.Mensajes_de, which returns the message texts shown along the
        ' way; the caller compares the list with the expected one.
        Dim msgs = UI.Mensajes_de(Sub()
                                      ' The till is opened before the order is paid in frmCobrar.
                                      Datos.AbreCaja()
                                      Dim principal = JalviNex.My.MyProject.Forms.frmPrincipal
                                      principal.Show()
                                      Dim ped = AbreMesa(principal, 2, idprod)
                                      ' The folio is kept so the stored sale can be found after
                                      ' the UI block ends.
                                      folio = ped.txtNroDoc.Text
                                      ' A cell in row 0 is selected so btnmas and btnmenos act on
                                      ' the product's line.
                                      ped.dgvProductos.CurrentCell = ped.dgvProductos.Item(2, 0)
                                      ped.btnmas.PerformClick()
                                      ' The product costs 1000, so 2 units plus one from btnmas
                                      ' gives 3 × 1000 = 3000.
                                      Assert.Equal("3000", ped.txtTotal.Text)
                                      ped.btnmenos.PerformClick()
                                      ' Two presses take the line from 3 to 1 unit, so the total
                                      ' is 1000 and column 4 holds quantity 1.
                                      ped.btnmenos.PerformClick()
                                      Assert.Equal("1000", ped.txtTotal.Text)
                                      Assert.Equal(1, CInt(ped.dgvProductos.Item(4, 0).Value))
                                      ped.btnTerminarPedido.PerformClick()
                                      Dim cobro = JalviNex.My.MyProject.Forms.frmCobrar
                                      ' Finishing the order opens frmCobrar with a 10% tip on the
                                      ' 1000 total, which is 100.
                                      Assert.Equal("PROPINA  (10%)", cobro.lblRecargo.Text)
                                      Assert.Equal("100", cobro.txtRecargo.Text)
                                      cobro.txtPagaCon.Text = "2000"
                                      cobro.btnEfectivo.PerformClick()
                                      ' Paying in cash disposes the order form and frees table 2.
                                      Assert.True(ped.IsDisposed)
                                      Assert.Contains("Libre", principal.flpMesas.Controls("mesa2").Text)
                                      Dim aten = JalviNex.My.MyProject.Forms.frmAtenciones
                                      aten.Show()
                                      ' frmAtenciones is shown and the user field is set before
                                      ' its grid is read, and the first row must be this attention
                                      ' with its 100 tip.
                                      aten.txtusuario.Text = "admin"
                                      Dim fila = aten.dgvAtenciones.Rows.Cast(Of DataGridViewRow).First()
                                      Assert.Equal("100", CStr(fila.Cells("Propina").Value))
                                      ' Selecting a cell in the attention fills dgvDetalle, which
                                      ' holds one real line besides the new-row placeholder.
                                      aten.dgvAtenciones.CurrentCell = fila.Cells(1)
                                      Assert.Equal(1, aten.dgvDetalle.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                                      ' With the start date moved to tomorrow, today's attention
                                      ' drops out and the grid holds no real rows.
                                      aten.dteFechaDesde.Value = Date.Now.AddDays(1)
                                      Assert.Equal(0, aten.dgvAtenciones.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                                      aten.Close()
                                      principal.Hide()
                                  End Sub)
        ' "Guardado correcto" comes from btnGuardar and "Operación correcta" from the cash
        ' payment, in that order.
        Assert.Equal({"Guardado correcto", "Operación correcta"}, msgs)
        Dim ven As New clsVentas
        Dim id = ven.getIDVentaxFolio(folio)
        ' The stored sale keeps quantity 1, so the plus and minus presses reached the saved detail
        ' and not only the grid.
        Assert.Equal(1.0, CDbl(ven.detalleVenta(id).Rows(0)("Cantidad")))
    End Sub

    <Fact>
    Public Sub Cancelar_pedido_borra_la_atencion_y_deja_la_mesa_libre()
        Programa.Entra()
        Dim idprod = Datos.Producto(1000)
        Dim msgs = UI.Mensajes_de(Sub()
                                      Dim principal = JalviNex.My.MyProject.Forms.frmPrincipal
                                      principal.Show()
                                      Dim ped = AbreMesa(principal, 4, idprod)
                                      ' After saving, table 4 has an active attention. Cancelling
                                      ' must remove it from the data as well as from the button
                                      ' text.
                                      Assert.True(New clsPedidos().buscaAtencionActiva(4).Rows.Count > 0)
                                      ped.btnCancelarPedido.PerformClick()
                                      Assert.Equal(0, New clsPedidos().buscaAtencionActiva(4).Rows.Count)
                                      Assert.Contains("Libre", principal.flpMesas.Controls("mesa4").Text)
                                      principal.Hide()
                                  End Sub)
        ' The middle message is the confirmation shown on cancel, with its text exactly as shown,
        ' table number included.
        Assert.Equal({"Guardado correcto", "¿Está seguro que desea eliminar atencion y dejar mesa 4libre? ", "Operación correcta"}, msgs)
    End Sub

    <Fact>
    Public Sub Una_mesa_libre_abre_un_pedido_vacio_y_el_guardado_sin_lineas_se_reabre_y_se_cancela()
        Programa.Entra()
        Dim idprod = Datos.Producto(1000)
        Dim idcli = Datos.Cliente()
        UI.Run(Sub()
                   Dim principal = JalviNex.My.MyProject.Forms.frmPrincipal
                   principal.Show()
                   Dim ped = AbreMesa(principal, 1, idprod)
                   ' A client is picked for table 1's order, so the later check shows that opening
                   ' a free table resets the client.
                   PrincipalTests.Elige(ped.cboCliente, idcli)
                   ped.btnGuardar.PerformClick()
                   ' Clicking free table 3 reuses the same frmPedidos instance. It must come back
                   ' empty: attention 0, total 0 and client value 1.
                   DirectCast(principal.flpMesas.Controls("mesa3"), Button).PerformClick()
                   Assert.Equal({"0", "0", "1"}, {ped.lblidatencion.Text, ped.txtTotal.Text, CStr(ped.cboCliente.SelectedValue)})
                   Assert.Equal(0, ped.dgvProductos.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                   ' Saving with no lines still creates an attention, and its id replaces the 0 in
                   ' lblidatencion.
                   ped.btnGuardar.PerformClick()
                   Dim id = ped.lblidatencion.Text
                   ped.Close()
                   ' The empty saved attention marks table 3 as occupied, and reopening the table
                   ' loads that same id.
                   Assert.Contains("Ocupada", principal.flpMesas.Controls("mesa3").Text)
                   DirectCast(principal.flpMesas.Controls("mesa3"), Button).PerformClick()
                   ped = JalviNex.My.MyProject.Forms.frmPedidos
                   Assert.Equal(id, ped.lblidatencion.Text)
                   ped.btnCancelarPedido.PerformClick()
                   Assert.Contains("Libre", principal.flpMesas.Controls("mesa3").Text)
                   ' After cancelling, table 3 has no active attention, since idAtencionActiva
                   ' gives 0.
                   Assert.Equal(0, New clsPedidos().idAtencionActiva(3))
                   ' Table 1's order from the start of the test is cancelled so the table is left
                   ' free.
                   DirectCast(principal.flpMesas.Controls("mesa1"), Button).PerformClick()
                   JalviNex.My.MyProject.Forms.frmPedidos.btnCancelarPedido.PerformClick()
                   principal.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub frmPedidos_lee_la_etiqueta_de_peso_y_mas_conserva_la_oferta()
        Programa.Entra()
        Dim prod As New clsProductos
        Dim p1 = Datos.Producto(1000)
        ' p1 costs 1000 and gets an offer from 3 units at 800 with last argument 1. Three units
        ' then show 3000 gross, 600 in column 7 and 2400 in column 8.
        Assert.True(prod.insertarProductoOferta(p1, 3, 800, 1))
        Dim p2 = Datos.Producto(2000, "KILO")
        ' The code is 10000 + p2 Mod 90000, which is always five digits (10000 to 99999). It fills
        ' the five-digit product field of the weight label built below.
        Dim codigo = CStr(10000 + p2 Mod 90000)
        Dim cat2 = prod.listarProductos().Rows.Cast(Of DataRow).Single(Function(r) r("IDProducto") = p2)("IDCategoria")
        ' p2 is updated to be sold by KILO at 2000 and given the five-digit code, keeping its
        ' category.
        Assert.True(prod.actualizaProducto(p2, codigo, "Queso " & codigo, cat2, 0, 0, 2000, "KILO", 19, 30, 0, 1, 0, 0, 0))
        ' Offer of p3: from 3, all at 600, so a third unit lowers the line.
        Dim p3 = Datos.Producto(1000)
        Assert.True(prod.insertarProductoOferta(p3, 3, 600, 0))
        UI.Run(Sub()
                   Dim principal = JalviNex.My.MyProject.Forms.frmPrincipal
                   principal.Show()
                   DirectCast(principal.flpMesas.Controls("mesa6"), Button).PerformClick()
                   Dim ped = JalviNex.My.MyProject.Forms.frmPedidos
                   PrincipalTests.Elige(ped.cboCategoria, 0)
                   PrincipalTests.Elige(ped.cboProducto, p1)
                   ped.txtCantidad.Text = "2"
                   ped.btnIngresar.PerformClick()
                   ped.dgvProductos.CurrentCell = ped.dgvProductos.Item(2, 0)
                   ped.btnmas.PerformClick()
                   Assert.Equal({"3", "3000", "600", "2400"}, {4, 6, 7, 8}.Select(Function(c) CStr(ped.dgvProductos.Item(c, 0).Value)))
                   Assert.Equal("2400", ped.txtTotal.Text)
                   ' The 13-digit label is "24", the five-digit code, "01250" and a final digit.
                   ' It is read as 1250 gr. at 2000 per kilo: 1.25 × 2000 = 2500, so the total
                   ' becomes 2400 + 2500 = 4900.
                   ped.txtEan.Text = "24" & codigo & "01250" & "0"
                   UI.Tecla(ped.txtEan, ChrW(13))
                   Assert.Equal({"1250", "gr.", "2500"}, {4, 5, 8}.Select(Function(c) CStr(ped.dgvProductos.Item(c, 1).Value)))
                   PrincipalTests.Elige(ped.cboProducto, p3)
                   ' With p3 picked and the price box emptied, a typed "2" still comes back from
                   ' the quantity box's key handler unchanged.
                   ped.txtPrecio.Text = ""
                   Assert.Equal("2"c, UI.Tecla(ped.txtCantidad, "2"c))
                   PrincipalTests.Elige(ped.cboProducto, p3)
                   ped.txtCantidad.Text = "2"
                   ped.btnIngresar.PerformClick()
                   ' p3 at 1000 × 2 adds 2000 to 4900, giving 6900.
                   Assert.Equal("6900", ped.txtTotal.Text)
                   ped.dgvProductos.CurrentCell = ped.dgvProductos.Item(2, 2)
                   ' A third p3 unit triggers its offer (all at 600), so the line is 3 × 600 =
                   ' 1800 and the total falls to 4900 + 1800 = 6700.
                   ped.btnmas.PerformClick()
                   Assert.Equal({"1800", "6700"}, {CStr(ped.dgvProductos.Item(8, 2).Value), ped.txtTotal.Text})
                   ' Going back to 2 units drops the offer, so the line returns to 2000 and the
                   ' total to 6900.
                   ped.btnmenos.PerformClick()
                   Assert.Equal("6900", ped.txtTotal.Text)
                   ped.Close()
                   principal.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub Un_pedido_reabierto_lista_sus_productos_y_se_termina()
        Programa.Entra()
        Dim idprod = Datos.Producto(1000)
        Dim prod As New clsProductos
        ' frmPedidos opens on the first category by name: this product's.
        Assert.True(prod.modificarCategoria(prod.listarProductos().Rows.Cast(Of DataRow).Single(Function(r) r("IDProducto") = idprod)("IDCategoria"), " " & idprod))
        Dim msgs = UI.Mensajes_de(Sub()
                                      Datos.AbreCaja()
                                      Dim principal = JalviNex.My.MyProject.Forms.frmPrincipal
                                      principal.Show()
                                      ' The table is opened, saved and closed, then clicked again,
                                      ' so the form must load the saved attention. The
                                      ' leading-space category name makes it the first category,
                                      ' which keeps the saved product selectable in cboProducto.
                                      AbreMesa(principal, 5, idprod).Close()
                                      DirectCast(principal.flpMesas.Controls("mesa5"), Button).PerformClick()
                                      Dim ped = JalviNex.My.MyProject.Forms.frmPedidos
                                      Assert.Equal(CObj(idprod), ped.cboProducto.SelectedValue)
                                      ped.btnTerminarPedido.PerformClick()
                                      Dim cobro = JalviNex.My.MyProject.Forms.frmCobrar
                                      ' The reopened 2000 order plus its tip is paid with 3000,
                                      ' and the table must then show Libre.
                                      cobro.txtPagaCon.Text = "3000"
                                      cobro.btnEfectivo.PerformClick()
                                      Assert.Contains("Libre", principal.flpMesas.Controls("mesa5").Text)
                                      principal.Hide()
                                  End Sub)
        Assert.Equal({"Guardado correcto", "Operación correcta"}, msgs)
    End Sub
End Class
