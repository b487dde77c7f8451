''' <summary>frmCompraVenta: the sales report, its deletes and its export.</summary>
Public Class CompraVentaTests

    <Fact>
    Public Sub Lista_ventas_y_fiados_con_costo_borra_una_linea_una_venta_y_un_fiado_con_su_stock_y_exporta()
        Programa.Entra()
        ' p1 sells at 1000 with a cost of 400; p2 sells at 500 with no cost.
        Dim p1 = Datos.Producto(1000, "UNIDAD", 400)
        Dim p2 = Datos.Producto(500)
        Dim idcli = Datos.Cliente()
        Dim folios As New List(Of String)
        UI.Run(Sub()
                   Dim v = Datos.VentaCon(p1, p2)
                   ' The folio is read before saving. folios(0) is this cash sale and folios(1),
                   ' added below, the credit sale of p1.
                   folios.Add(v.txtNroDoc.Text)
                   v.btnGuardar.PerformClick()
                   ' The cash sale of one p1 and one p2 comes to 1500, paid exactly.
                   JalviNex.My.MyProject.Forms.frmCobrar.txtPagaCon.Text = "1500"
                   UI.Respuestas.Enqueue(DialogResult.Cancel)
                   JalviNex.My.MyProject.Forms.frmCobrar.btnEfectivo.PerformClick()
                   folios.Add(Datos.VentaFiada(p1, idcli))
               End Sub)
        Dim ven As New clsVentas
        Dim rep As New clsReportes
        Dim venta = ven.getIDVentaxFolio(folios(0))
        Dim fiado = ven.getIDVentaxFolio(folios(1))
        Dim stock = Function(id As Integer) CDbl(rep.listarProductosStockID(id).Rows(0)("Cantidad"))
        ' Finds the one data row whose first cell holds the ID; Single throws if that row is
        ' missing or repeated.
        Dim fila = Function(grilla As DataGridView, id As Integer) grilla.Rows.Cast(Of DataGridViewRow).Single(Function(r) Not r.IsNewRow AndAlso CInt(r.Cells(0).Value) = id)
        Dim carpeta = Datos.Carpeta("ventas")
        Dim msgs = UI.Mensajes_de(Sub()
                                      Dim f = JalviNex.My.MyProject.Forms.frmCompraVenta
                                      f.Show()
                                      f.txtusuario.Text = "admin"
                                      ' The two queued answers go with the export click: first the
                                      ' file name, then the folder, which is why ventas.xlsx is
                                      ' looked for in that folder at the end.
                                      UI.Respuestas.Enqueue("ventas")
                                      UI.Respuestas.Enqueue(carpeta)
                                      f.btnExpVentas.PerformClick()
                                      ' A user with no sales empties the sales grid, so the list
                                      ' follows txtusuario.
                                      f.txtusuario.Text = "nadie"
                                      Assert.Equal(0, f.dgvVentas.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                                      f.txtusuario.Text = "admin"
                                      f.dgvVentas.CurrentCell = fila(f.dgvVentas, venta).Cells(1)
                                      Assert.Equal(2, f.dgvDetalleVentas.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                                      ' Cell 9 of a detail line holds the product ID and cell 8
                                      ' its cost, which is 400 for p1.
                                      Dim linea = f.dgvDetalleVentas.Rows.Cast(Of DataGridViewRow).Single(Function(r) Not r.IsNewRow AndAlso CInt(r.Cells(9).Value) = p1)
                                      Assert.Equal(400.0, CDbl(linea.Cells(8).Value))
                                      f.dgvDetalleVentas.CurrentCell = f.dgvDetalleVentas.Rows.Cast(Of DataGridViewRow).Single(Function(r) Not r.IsNewRow AndAlso CInt(r.Cells(9).Value) = p2).Cells(1)
                                      f.btnEliminadetallevta.PerformClick()
                                      Assert.Equal(1, ven.detalleVenta(venta).Rows.Count)
                                      ' Both sales took one unit of p1, so its stock reads -2.
                                      ' Deleting p2's line gave back its one unit, so p2 is back
                                      ' to 0.
                                      Assert.Equal(0.0, stock(p2))
                                      Assert.Equal(-2.0, stock(p1))
                                      f.dgvVentas.CurrentCell = fila(f.dgvVentas, venta).Cells(1)
                                      f.btnEliminarVenta.PerformClick()
                                      ' Deleting the whole sale gives back the p1 unit still on
                                      ' it: -2 + 1 = -1.
                                      Assert.Equal(-1.0, stock(p1))
                                      f.TabControl1.SelectedTab = f.TabPage3
                                      f.dgvFiados.CurrentCell = fila(f.dgvFiados, fiado).Cells(1)
                                      ' SIMBOLOM is stripped so the label parses. Deleting the
                                      ' credit sale must lower the total by its 1000 and return
                                      ' the last p1 unit.
                                      Dim vendido = CDbl(f.lblTotalVenta.Text.Replace(SIMBOLOM, ""))
                                      f.btnEliminarFiado.PerformClick()
                                      Assert.Equal(0.0, stock(p1))
                                      Assert.Equal(vendido - 1000, CDbl(f.lblTotalVenta.Text.Replace(SIMBOLOM, "")))
                                      f.Close()
                                  End Sub)
        ' Deleted sales leave no folio behind, so getIDVentaxFolio gives 0 for both.
        Assert.Equal(0, ven.getIDVentaxFolio(folios(0)))
        Assert.Equal(0, ven.getIDVentaxFolio(folios(1)))
        Assert.Equal(0.0, ven.costoVenta("nadie", "", ""))
        Assert.Equal("Exportación guardada correctamente", msgs(0))
        Assert.True(IO.File.Exists(IO.Path.Combine(carpeta, "ventas.xlsx")))
    End Sub
End Class
