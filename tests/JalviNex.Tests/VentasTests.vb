''' <summary>Ventas with frmCobrar, as the main menu opens it, and the sale's own records.</summary>
Public Class VentasTests

    <Fact>
    Public Sub Una_venta_en_efectivo_guarda_lineas_pago_y_stock_y_al_borrarla_vuelve_el_stock()
        Programa.Entra()
        Dim prod As New clsProductos
        Dim plato = Datos.Producto(1000)
        Dim insumo = Datos.Producto(0)
        Assert.True(prod.actualizaProducto(plato, "E" & plato & Date.Now.Ticks, "Plato " & plato, prod.listarProductos().Rows.Cast(Of DataRow).First(Function(r) r("IDProducto") = plato)("IDCategoria"), 0, 0, 1000, "UNIDAD", 19, 30, 0, 1, 0, 1, 0))
        Assert.True(prod.agregaProductoACompuesto(plato, insumo, 150, "GRAMOS"))
        Dim folio As String = ""
        UI.Run(Sub()
                   Datos.AbreCaja()
                   Dim v = JalviNex.My.MyProject.Forms.Ventas
                   v.Show()
                   folio = v.txtNroDoc.Text
                   PrincipalTests.Elige(v.cboCategoria, 0)
                   PrincipalTests.Elige(v.cboProducto, plato)
                   v.txtCantidad.Text = "2"
                   v.btnIngresar.PerformClick()
                   Assert.Equal("2000", v.txtTotal.Text)
                   v.btnGuardar.PerformClick()
                   Dim cobro = JalviNex.My.MyProject.Forms.frmCobrar
                   cobro.txtPagaCon.Text = "5000"
                   Assert.Equal("3000", cobro.lblVuelto.Text)
                   UI.Respuestas.Enqueue(DialogResult.Cancel)
                   cobro.btnEfectivo.PerformClick()
                   v.Close()
               End Sub)
        Dim ven As New clsVentas
        Dim id = ven.getIDVentaxFolio(folio)
        Assert.True(id > 0)
        Dim hoy = Date.Now.ToString("yyyy-MM-dd")
        Dim fila = ven.listaVentas("admin", hoy, hoy).Rows.Cast(Of DataRow).Single(Function(r) r("IDVenta") = id)
        Assert.Equal(2000.0, CDbl(fila("Total")))
        Assert.Equal("Efectivo", fila("Tipo Pago"))
        Assert.Equal(2.0, CDbl(ven.detalleVenta(id).Rows(0)("Cantidad")))
        Dim rep As New clsReportes
        Assert.Equal(-2.0, CDbl(rep.listarProductosStockID(plato).Rows(0)("Cantidad")))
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
        Dim dt As New DataTable
        Dim da As New System.Data.SqlServerCe.SqlCeDataAdapter("select Evento,Error from logs where Evento like '%intruso'", gen.oBcn._cnn)
        da.Fill(dt)
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(1, CInt(dt.Rows(0)("Error")))
    End Sub
End Class
