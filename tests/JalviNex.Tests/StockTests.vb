''' <summary>frmStock, frmMovimientoStock and frmListaMermas.</summary>
Public Class StockTests

    ''' <summary>
    ''' The grid is filled three ways: by category, by EAN with Enter, and by the product combo.
    ''' Then 5 is added to stock, the form filters by no stock and by less than a number, and the
    ''' grid is exported.
    ''' </summary>
    <Fact>
    Public Sub frmStock_busca_suma_stock_y_exporta_la_grilla()
        Programa.Entra()
        Dim idprod = Datos.Producto(300)
        ' The new product's row supplies the category and EAN that the form is searched with.
        Dim prod = New clsProductos().listarProductos().Rows.Cast(Of DataRow).Single(Function(r) r("IDProducto") = idprod)
        Dim carpeta = Datos.Carpeta("stock")
        Dim msgs = UI.Mensajes_de(Sub()
                                      Dim f = JalviNex.My.MyProject.Forms.frmStock
                                      f.Show()
                                      PrincipalTests.Elige(f.cboBCat, prod("IDCategoria"))
                                      Assert.Equal(idprod, CInt(f.dgvProductos.Item(0, 0).Value))
                                      ' The grid is emptied between searches, so each check sees
                                      ' the new search's result and not the previous one's.
                                      f.dgvProductos.DataSource = Nothing
                                      f.txtbuscar.Text = prod("EAN")
                                      ' ChrW(13) is Enter; UI.Tecla raises OnKeyPress directly.
                                      UI.Tecla(f.txtbuscar, ChrW(13))
                                      Assert.Equal(idprod, CInt(f.dgvProductos.Item(0, 0).Value))
                                      f.dgvProductos.DataSource = Nothing
                                      PrincipalTests.Elige(f.cboProducto, idprod)
                                      Assert.Equal(1, f.dgvProductos.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                                      ' Row 0 becomes the current row; the add confirmation names
                                      ' that row's product.
                                      f.dgvProductos.CurrentCell = f.dgvProductos.Item(1, 0)
                                      ' "cinco" is not a number, so this click only shows "Faltan
                                      ' Datos". The later check of exactly 5 in stock shows it
                                      ' added nothing.
                                      f.txtCantidad.Text = "cinco"
                                      f.btnAgregarstock.PerformClick()
                                      f.txtCantidad.Text = "5"
                                      f.btnAgregarstock.PerformClick()
                                      ' After the 5 units the product has stock, so the no-stock
                                      ' filter leaves it out. With 6 as the limit, btnMenosde
                                      ' lists it, since 5 is less than 6.
                                      f.btnSinStock.PerformClick()
                                      Assert.DoesNotContain(f.dgvProductos.Rows.Cast(Of DataGridViewRow), Function(r) Not r.IsNewRow AndAlso CInt(r.Cells(0).Value) = idprod)
                                      f.nuCantidad.Value = 6
                                      f.btnMenosde.PerformClick()
                                      Assert.Contains(f.dgvProductos.Rows.Cast(Of DataGridViewRow), Function(r) Not r.IsNewRow AndAlso CInt(r.Cells(0).Value) = idprod)
                                      ' Nothing is queued yet, so any input box or folder dialog
                                      ' that btnExpTodos opens gets Cancel.
                                      f.btnExpTodos.PerformClick()
                                      ' The strings are taken in this order, the file name by the
                                      ' input box and then the folder by the folder dialog, which
                                      ' gives stock.xlsx in carpeta.
                                      UI.Respuestas.Enqueue("stock")
                                      UI.Respuestas.Enqueue(carpeta)
                                      f.btnExpGrilla.PerformClick()
                                      f.Close()
                                  End Sub)
        Assert.Equal(5.0, CDbl(New clsReportes().listarProductosStockID(idprod).Rows(0)("Cantidad")))
        ' The two spaces after the 5 are part of the message.
        Assert.Equal({"Faltan Datos", "Está seguro de sumar 5  a producto " & prod("Descripcion") & " ?", "Stock actualizado correctamente", "Exportación guardada correctamente"}, msgs.Take(4))
        Assert.True(IO.File.Exists(IO.Path.Combine(carpeta, "stock.xlsx")))
    End Sub

    <Fact>
    Public Sub frmStock_se_cierra_sin_permiso_de_ver_y_oculta_sumar_sin_permiso_de_crear()
        Programa.Entra()
        Dim gen As New clsGeneral
        ' Permission 34: profile 2, module 15 (Stock).
        IDPERFIL = 2
        Try
            UI.Run(Sub()
                       gen.updatePermiso(34, 1, 0, 1, 1)
                       Dim f = JalviNex.My.MyProject.Forms.frmStock
                       f.Show()
                       Assert.False(f.btnAgregarstock.Visible)
                       f.Close()
                       gen.updatePermiso(34, 0, 1, 1, 1)
                       ' The closed default instance is disposed, so My.Forms is asked again and
                       ' gives a new one.
                       f = JalviNex.My.MyProject.Forms.frmStock
                       f.Show()
                       Assert.True(f.IsDisposed)
                   End Sub)
        Finally
            ' Permission 34 goes back to all ones, and Programa.Entra is called again because this
            ' test set IDPERFIL to 2.
            gen.updatePermiso(34, 1, 1, 1, 1)
            Programa.Entra()
        End Try
    End Sub

    <Fact>
    Public Sub frmMovimientoStock_filtra_por_fechas_categoria_y_producto()
        Programa.Entra()
        Dim idprod = Datos.Producto(300)
        Dim idcat = New clsProductos().listarProductos().Rows.Cast(Of DataRow).Single(Function(r) r("IDProducto") = idprod)("IDCategoria")
        ' The movement of 7 units is stamped now, so it falls inside the form's default date range
        ' and outside a range that starts tomorrow.
        Assert.True(New clsReportes().insertar_ingreso_salida_rapida(IDUSUARIO, idprod, 7, Date.Now.ToString("yyyy-MM-dd HH:mm:ss"), "stock"))
        UI.Run(Sub()
                   Dim f = JalviNex.My.MyProject.Forms.frmMovimientoStock
                   f.Show()
                   PrincipalTests.Elige(f.cboCategoria, idcat)
                   PrincipalTests.Elige(f.cboProducto, idprod)
                   f.btnBuscar.PerformClick()
                   Dim filas = f.dgvStock.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToList()
                   ' The product is new, so its one movement is the only row left after filtering
                   ' by category and product.
                   Assert.Single(filas)
                   Assert.Equal(7.0, CDbl(filas(0).Cells("Cantidad").Value))
                   Assert.Equal("7 u.", f.lblunidad.Text)
                   ' Moving the start date to tomorrow leaves today's movement out, so the grid
                   ' comes back empty.
                   f.dteFechaDesde.Value = Date.Now.AddDays(1)
                   f.btnBuscar.PerformClick()
                   Assert.Equal(0, f.dgvStock.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Una_perdida_de_frmStock_baja_el_stock_y_frmListaMermas_la_lista_y_exporta()
        Programa.Entra()
        Dim idprod = Datos.Producto(300)
        Dim nombre = New clsProductos().buscarProductosID(idprod).Rows(0)("Descripcion")
        Dim carpeta = Datos.Carpeta("mermas")
        Dim msgs = UI.Mensajes_de(Sub()
                                      Dim principal = JalviNex.My.MyProject.Forms.frmPrincipal
                                      principal.Show()
                                      ' frmStock is opened through the main menu, and the default
                                      ' instance fetched next is the one the menu showed.
                                      principal.mnuStock.PerformClick()
                                      Dim s = JalviNex.My.MyProject.Forms.frmStock
                                      PrincipalTests.Elige(s.cboProducto, idprod)
                                      s.dgvProductos.CurrentCell = s.dgvProductos.Item(1, 0)
                                      ' The first click has no quantity and only shows "Faltan
                                      ' Datos". The second one, with 3, is confirmed with the
                                      ' first button.
                                      s.btnPerdida.PerformClick()
                                      s.txtCantidad.Text = "3"
                                      s.btnPerdida.PerformClick()
                                      s.Close()
                                      principal.mnuPerdidas.PerformClick()
                                      Dim f = JalviNex.My.MyProject.Forms.frmListaMermas
                                      ' The loss is found by the product's description in the list
                                      ' that mnuPerdidas opens.
                                      Dim fila = f.dgvTabMermas.Rows.Cast(Of DataGridViewRow).Single(Function(r) Not r.IsNewRow AndAlso r.Cells("Producto").Value = nombre)
                                      Assert.Equal(3.0, CDbl(fila.Cells("Cantidad").Value))
                                      ' As with the stock export, the file name is taken first and
                                      ' then the folder, which gives mermas.xlsx.
                                      UI.Respuestas.Enqueue("mermas")
                                      UI.Respuestas.Enqueue(carpeta)
                                      f.btnExMermas.PerformClick()
                                      ' No button is pressed after changing the end date, yet the
                                      ' grid is empty, so the date change alone refilters it.
                                      f.dteFechaHasta.Value = Date.Now.AddDays(-1)
                                      Assert.Equal(0, f.dgvTabMermas.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                                      f.Close()
                                      principal.Hide()
                                  End Sub)
        Assert.Equal({"Faltan Datos", "Está seguro de registrar pérdida de 3  de producto " & nombre & " ?", "Pérdida registrada correctamente", "Exportación guardada correctamente"}, msgs.Take(4))
        ' The new product had no stock movements, so the loss of 3 leaves -3.
        Assert.Equal(-3.0, CDbl(New clsReportes().listarProductosStockID(idprod).Rows(0)("Cantidad")))
        Assert.True(IO.File.Exists(IO.Path.Combine(carpeta, "mermas.xlsx")))
    End Sub
End Class
