''' <summary>The maintenance screens, opened as Ventas' buttons open them.</summary>
Public Class MantenedoresTests

    <Fact>
    Public Sub Un_cliente_creado_en_frmClientes_se_lista_en_Ventas_y_sin_nombre_se_rechaza()
        Programa.Entra()
        Dim nombre = "Cliente " & Date.Now.Ticks
        Dim msgs = UI.Mensajes_de(Sub()
                                      Datos.AbreCaja()
                                      Dim v = JalviNex.My.MyProject.Forms.Ventas
                                      v.Show()
                                      ' Ventas' btnNuevoCliente opens frmClientes, whose default
                                      ' instance is used from here on.
                                      v.btnNuevoCliente.PerformClick()
                                      Dim f = JalviNex.My.MyProject.Forms.frmClientes
                                      ' Saving the empty form gives the first expected message and
                                      ' stores nothing.
                                      f.btnGuardar.PerformClick()
                                      ' A run and a name are enough for the save to succeed.
                                      f.txtRun.Text = "11-1"
                                      f.txtNombre.Text = nombre
                                      f.btnGuardar.PerformClick()
                                      Assert.Contains(DirectCast(f.dgvClientes.DataSource, DataTable).Rows.Cast(Of DataRow), Function(r) r("Nombre") = nombre)
                                      f.Close()
                                      ' The new client reaches Ventas' combo only after
                                      ' btnActualizarCliente reloads it.
                                      v.btnActualizarCliente.PerformClick()
                                      Assert.Contains(DirectCast(v.cboCliente.DataSource, DataTable).Rows.Cast(Of DataRow), Function(r) r("Nombre") = nombre)
                                      v.Close()
                                  End Sub)
        Assert.Equal({"Ingrese el nombre del cliente", "Cliente guardado correctamente"}, msgs)
    End Sub

    <Fact>
    Public Sub Un_producto_creado_en_frmProductos_se_vende_en_Ventas_se_modifica_y_se_elimina()
        Programa.Entra()
        Dim prod As New clsProductos
        ' Date.Now.Ticks keeps the EAN and its category new on each run.
        Dim ean = "77" & Date.Now.Ticks
        prod.insertarCategoria("QUESOS " & ean)
        Dim idcat = prod.buscaCategoriasDES("QUESOS " & ean).Rows(0)("IDCategoria")
        Dim msgs = UI.Mensajes_de(Sub()
                                      Datos.AbreCaja()
                                      Dim v = JalviNex.My.MyProject.Forms.Ventas
                                      v.Show()
                                      ' Button2 is the Ventas button that opens frmProductos.
                                      v.Button2.PerformClick()
                                      Dim f = JalviNex.My.MyProject.Forms.frmProductos
                                      f.txtDescripcion.Text = "Queso " & ean
                                      ' A description without an EAN gives "Ingrese el EAN y la
                                      ' descripción del producto".
                                      f.btnGuardar.PerformClick()
                                      f.txtEAN.Text = ean
                                      ' No category to choose, as on a new database.
                                      f.cboCategoria.DataSource = DirectCast(f.cboCategoria.DataSource, DataTable).Clone()
                                      f.btnGuardar.PerformClick()
                                      ' The full category list is bound again so the new category
                                      ' can be chosen.
                                      f.cboCategoria.DataSource = prod.listarCategorias()
                                      PrincipalTests.Elige(f.cboCategoria, idcat)
                                      ' 1190 with 19 % VAT is 1190 / 1.19 = 1000 before tax, the
                                      ' value txtPrecioSinIva shows once the row is selected.
                                      f.txtPrecioConIva.Text = "1190"
                                      f.txtIva.Text = "19"
                                      f.txtPrecioVenta.Text = "1500"
                                      ' KILO changes how the quantity counts. At the price of 2000
                                      ' set below, 500 totals 1000, so 500 is taken as 500/1000 of
                                      ' a kilo.
                                      f.cboUnidad.Text = "KILO"
                                      f.chkVentaSinStock.Checked = True
                                      f.btnGuardar.PerformClick()
                                      ' ultimoProducto's first row is the product just saved.
                                      Assert.Equal(ean, prod.ultimoProducto().Rows(0)("EAN"))
                                      f.dgvProductos.CurrentCell = f.dgvProductos.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("EAN").Value = ean).Cells(1)
                                      Assert.Equal("1000", f.txtPrecioSinIva.Text)
                                      ' The price is raised to 2000 before the sale below, and
                                      ' that is the price the sale uses.
                                      f.txtPrecioVenta.Text = "2000"
                                      f.btnModificar.PerformClick()
                                      f.Close()
                                      PrincipalTests.Elige(v.cboCategoria, idcat)
                                      PrincipalTests.Elige(v.cboProducto, prod.existeEanProducto(ean))
                                      v.txtCantidad.Text = "500"
                                      v.btnIngresar.PerformClick()
                                      Assert.Equal("1000", v.txtTotal.Text)
                                      v.Button2.PerformClick()
                                      f = JalviNex.My.MyProject.Forms.frmProductos
                                      f.dgvProductos.CurrentCell = f.dgvProductos.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("EAN").Value = ean).Cells(1)
                                      ' Deleting asks "¿Eliminar …?" first, then reports success;
                                      ' afterwards existeEanProducto gives 0 for the EAN.
                                      f.btnEliminar.PerformClick()
                                      f.Close()
                                      v.Close()
                                  End Sub)
        Assert.Equal(0, prod.existeEanProducto(ean))
        ' Two refusals, then one success each for create, modify and delete, with the delete
        ' question between the last two.
        Assert.Equal({"Ingrese el EAN y la descripción del producto", "Elija la categoría del producto", "Operación realizada correctamente", "Operación realizada correctamente", "¿Eliminar Queso " & ean & "?", "Operación realizada correctamente"}, msgs)
    End Sub

    <Fact>
    Public Sub Un_usuario_creado_en_frmUsuarios_ingresa_cambia_su_clave_y_su_cuenta_no_se_repite()
        Programa.Entra()
        Dim cuenta = "u" & Date.Now.Ticks
        Dim usuario As New clsUsuarios
        Dim msgs = UI.Mensajes_de(Sub()
                                      Dim principal = JalviNex.My.MyProject.Forms.frmPrincipal
                                      principal.Show()
                                      principal.mnuUsuarios.PerformClick()
                                      Dim f = JalviNex.My.MyProject.Forms.frmUsuarios
                                      ' A name without an account gives the first message, and
                                      ' frmClave must not open for it.
                                      f.txtNombre.Text = "Cajero"
                                      f.btnCrear.PerformClick()
                                      Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(x) x.Name = "frmClave")
                                      ' The same account is made twice. frmClave asks for the
                                      ' password on both passes, so the password is asked before
                                      ' the repeat is found, and only the second pass gives "ya
                                      ' existe".
                                      For i = 1 To 2
                                          f.txtNombre.Text = "Cajero"
                                          f.txtCuenta.Text = cuenta
                                          PrincipalTests.Elige(f.cboPerfil, 2)
                                          f.btnCrear.PerformClick()
                                          Assert.Equal("CONTRASEÑA", JalviNex.My.MyProject.Forms.frmClave.lblPass.Text)
                                          JalviNex.My.MyProject.Forms.frmClave.txtClave.Text = "uno"
                                          JalviNex.My.MyProject.Forms.frmClave.btnOk.PerformClick()
                                      Next
                                      ' validaLogin sets idperfil to the profile chosen, 2, and
                                      ' validaAdmin for profile 1 turns the account down.
                                      Assert.Equal("Cajero", usuario.validaLogin(cuenta, "uno"))
                                      Assert.Equal(2, usuario.idperfil)
                                      Assert.False(usuario.validaAdmin(cuenta, "uno", 1))
                                      f.dgvUsuarios.CurrentCell = f.dgvUsuarios.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("Cuenta").Value = cuenta).Cells(1)
                                      ' btnCambiarClave reuses frmClave with the label NUEVA
                                      ' CONTRASEÑA. After it the old password fails and the new
                                      ' one works.
                                      f.btnCambiarClave.PerformClick()
                                      Assert.Equal("NUEVA CONTRASEÑA", JalviNex.My.MyProject.Forms.frmClave.lblPass.Text)
                                      JalviNex.My.MyProject.Forms.frmClave.txtClave.Text = "dos"
                                      JalviNex.My.MyProject.Forms.frmClave.btnOk.PerformClick()
                                      Assert.Equal("", usuario.validaLogin(cuenta, "uno"))
                                      Assert.Equal("Cajero", usuario.validaLogin(cuenta, "dos"))
                                      f.dgvUsuarios.CurrentCell = f.dgvUsuarios.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("Cuenta").Value = cuenta).Cells(1)
                                      f.txtNombre.Text = "Cajera"
                                      ' Unticking chkActivo saves Activo as "0". The check after
                                      ' this block then shows that an inactive account can't log
                                      ' in even with its right password.
                                      f.chkActivo.Checked = False
                                      f.btnModificar.PerformClick()
                                      Dim fila = f.dgvUsuarios.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("Cuenta").Value = cuenta)
                                      Assert.Equal({"Cajera", "0"}, {CStr(fila.Cells("Nombre").Value), CStr(fila.Cells("Activo").Value)})
                                      f.Close()
                                      principal.Hide()
                                  End Sub)
        Assert.Equal("", usuario.validaLogin(cuenta, "dos"))
        Assert.Equal({"Ingrese el nombre y la cuenta del usuario", "Usuario creado correctamente", "La cuenta " & cuenta & " ya existe", "Clave modificada correctamente", "Usuario modificado correctamente"}, msgs)
    End Sub

    <Fact>
    Public Sub frmConfiguracion_guarda_la_empresa_que_lee_el_login_y_la_impresora_de_una_configuracion()
        Programa.Entra()
        Dim gen As New clsGeneral
        ' The Finally block sets printer configuration 2 to fixed values, so later tests read the
        ' same row whatever happens here.
        Try
            Dim msgs = UI.Mensajes_de(Sub()
                       Dim principal = JalviNex.My.MyProject.Forms.frmPrincipal
                       principal.Show()
                       principal.mnuConfiguracion.PerformClick()
                       Dim f = JalviNex.My.MyProject.Forms.frmConfiguracion
                       ' Saving writes the name, the fiscal printer flag as "1" and the head
                       ' office into the row datosEmpresa reads.
                       f.txtNombre.Text = "Almacén Sur"
                       f.chkImpFiscal.Checked = True
                       f.txtCasaMatriz.Text = "Calle 1"
                       f.btnGuardar.PerformClick()
                       Dim empresa = gen.datosEmpresa().Rows(0)
                       Assert.Equal("Almacén Sur", empresa("Nombre"))
                       Assert.Equal("1", CStr(empresa("UsaImpFsc")))
                       Assert.Equal("Calle 1", empresa("CasaMatriz"))
                       f.chkImpFiscal.Checked = False
                       f.btnGuardar.PerformClick()
                       Dim fila = f.dgvImpresoras.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("ID").Value) = "2")
                       ' "dos" is refused with the message checked after the block, and Param2
                       ' keeps 1.
                       fila.Cells("Impresiones").Value = "dos"
                       f.btnGuardarImpresiones.PerformClick()
                       Assert.Equal("1", CStr(gen.datosConfiguracionByID(2).Rows(0)("Param2")))
                       ' A number of at least 1 is stored as Param2.
                       fila.Cells("Impresiones").Value = "2"
                       f.btnGuardarImpresiones.PerformClick()
                       Assert.Equal("2", CStr(gen.datosConfiguracionByID(2).Rows(0)("Param2")))
                       f.dgvImpresoras.CurrentCell = f.dgvImpresoras.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("ID").Value) = "2").Cells(0)
                       ' frmImpresora opens on the selected row and carries its ID, 2, in
                       ' lblIDConf.
                       f.btnImpresora.PerformClick()
                       Dim imp = JalviNex.My.MyProject.Forms.frmImpresora
                       Assert.Equal("2", imp.lblIDConf.Text)
                       ' "PDF" is queued ahead of btnSeleccionar. It ends up in NOMBREIMPRESORA
                       ' and in the grid's Impresora cell.
                       UI.Respuestas.Enqueue("PDF")
                       imp.btnSeleccionar.PerformClick()
                       ' Option 2 of cboDefinido with a height of 12 stores 420 as Param4.
                       imp.cboDefinido.SelectedIndex = 2
                       imp.txtalto.Text = "12"
                       imp.btnGuardarconf.PerformClick()
                       Assert.Equal("PDF", NOMBREIMPRESORA)
                       Assert.Equal("PDF", CStr(f.dgvImpresoras.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("ID").Value) = "2").Cells("Impresora").Value))
                       Assert.Equal("420", CStr(gen.datosConfiguracionByID(2).Rows(0)("Param4")))
                       f.Close()
                       principal.Hide()
                   End Sub)
            ' Contains only asks for the refusal; the other messages are not checked.
            Assert.Contains("Ingrese las impresiones de Ticket como un número de al menos 1", msgs)
        Finally
            gen.updateConfiguracionImpresora(2, 1)
            gen.updateDatosConfiguracion("2", "", "320", "10")
        End Try
    End Sub

    <Fact>
    Public Sub frmCategoriaProductos_crea_rechaza_la_repetida_renombra_y_elimina()
        Programa.Entra()
        Dim nombre = "CAT" & Date.Now.Ticks
        Dim prod As New clsProductos
        Dim msgs = UI.Mensajes_de(Sub()
                                      Dim f = JalviNex.My.MyProject.Forms.frmCategoriaProductos
                                      f.Show()
                                      For i = 1 To 2
                                          ' The lower-case name is entered twice. The first entry
                                          ' is created, the second is taken as a repeat, and a
                                          ' search by the upper-case name still finds it.
                                          f.txtCategoria.Text = nombre.ToLower()
                                          f.btnCrearCateg.PerformClick()
                                      Next
                                      Dim id = prod.buscaCategoriasDES(nombre).Rows(0)("IDCategoria")
                                      ' The tree's nodes are keyed by the category ID as a string.
                                      f.TreeView1.SelectedNode = f.TreeView1.Nodes(CStr(id))
                                      f.txtCatmodificada.Text = nombre & "B"
                                      f.btnGuardarModifica.PerformClick()
                                      Assert.Equal(nombre & "B", prod.buscaCategoriasID(id).Rows(0)("Descripcion"))
                                      ' The node is selected again before deleting. The delete
                                      ' question uses the new name.
                                      f.TreeView1.SelectedNode = f.TreeView1.Nodes(CStr(id))
                                      f.btnEliminar.PerformClick()
                                      Assert.Equal(0, prod.buscaCategoriasID(id).Rows.Count)
                                      f.Close()
                                  End Sub)
        ' One message each for create, repeat and rename, then the delete question and its
        ' success.
        Assert.Equal({"Categoria nueva agregada Correctamente", "Esta Categoria ya existe", "Categoria modificada Correctamente", "Está seguro de eliminar " & nombre & "B ?", "Eliminado correctamente"}, msgs)
    End Sub

    <Fact>
    Public Sub frmPermisos_lista_y_guarda_los_permisos_del_perfil_2()
        Programa.Entra()
        Dim gen As New clsGeneral
        Try
            UI.Run(Sub()
                       Dim f = JalviNex.My.MyProject.Forms.frmPermisos
                       f.Show()
                       ' The grid has one row for each permission of profile 2.
                       Assert.Equal(gen.permisosperfil(2).Rows.Count, f.dgvPermisos.Rows.Count)
                       ' Column 2 is Ver and column 5 Eliminar, as the saved row shows: Ver and
                       ' Eliminar are False, Crear and Modificar stay True.
                       f.dgvPermisos.Item(2, 0).Value = False
                       f.dgvPermisos.Item(5, 0).Value = False
                       f.btnGuardar.PerformClick()
                       Assert.Equal(CObj(False), f.dgvPermisos.Item(2, 0).Value)
                       Assert.Equal(CObj(True), f.dgvPermisos.Item(3, 0).Value)
                       f.Close()
                   End Sub)
            Dim fila = gen.permisos().Rows(0)
            Assert.Equal({"False", "True", "True", "False"}, {fila("Ver"), fila("Crear"), fila("Modificar"), fila("Eliminar")})
        Finally
            ' The Finally block sets all four flags of that permission back to 1.
            gen.updatePermiso(gen.permisos().Rows(0)("IDPermiso"), 1, 1, 1, 1)
        End Try
    End Sub

    <Fact>
    Public Sub frmImpresora_sin_alto_no_guarda()
        Programa.Entra()
        Dim msgs = UI.Mensajes_de(Sub()
                                      Dim imp = JalviNex.My.MyProject.Forms.frmImpresora
                                      ' The configuration ID is set before the form is shown.
                                      imp.lblIDConf.Text = "2"
                                      imp.Show()
                                      imp.cboDefinido.SelectedIndex = 0
                                      imp.txtalto.Text = ""
                                      ' UI.Tecla gives back ChrW(0) for "a", so a letter typed in
                                      ' the height box is dropped.
                                      Assert.Equal(ChrW(0), UI.Tecla(imp.txtalto, "a"c))
                                      ' With no height the save gives the single expected error,
                                      ' and option 0 has set the width to 200.
                                      imp.btnGuardarconf.PerformClick()
                                      Assert.Equal("200", imp.txtancho.Text)
                                      imp.Close()
                                  End Sub)
        Assert.Equal({"Error, fantan datos"}, msgs)
    End Sub

    ''' <summary>The product's row selected in frmProductos, as a user clicks it.</summary>
    Private Shared Sub Selecciona(ByVal f As frmProductos, ByVal id As Integer)
        ' The row is picked by its IDProducto cell; Single fails if the product is missing from
        ' the grid.
        f.dgvProductos.CurrentCell = f.dgvProductos.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("IDProducto").Value) = id).Cells(1)
    End Sub

    ''' <summary>The total of a new sale of this quantity of the product in Ventas.</summary>
    Private Shared Function Vende(ByVal id As Integer, ByVal cantidad As String) As String
        Dim v = JalviNex.My.MyProject.Forms.Ventas
        v.Show()
        ' btnNueva starts a fresh sale on each call, so totals from earlier calls don't add up.
        v.btnNueva.PerformClick()
        PrincipalTests.Elige(v.cboCategoria, 0)
        PrincipalTests.Elige(v.cboProducto, id)
        v.txtCantidad.Text = cantidad
        v.btnIngresar.PerformClick()
        Return v.txtTotal.Text
    End Function

    <Fact>
    Public Sub Una_oferta_hecha_en_frmProductos_la_aplica_Ventas_y_se_modifica_y_elimina()
        Programa.Entra()
        Dim p = Datos.Producto(1000)
        Dim msgs = UI.Mensajes_de(Sub()
                                      Datos.AbreCaja()
                                      Dim principal = JalviNex.My.MyProject.Forms.frmPrincipal
                                      principal.Show()
                                      principal.mnuProductos.PerformClick()
                                      Dim f = JalviNex.My.MyProject.Forms.frmProductos
                                      ' The offer is tried before any product is chosen, giving
                                      ' "Seleccione un producto".
                                      f.txtOfCantidad.Text = "3"
                                      f.txtOfPrecio.Text = "800"
                                      f.btnAgregarOferta.PerformClick()
                                      Selecciona(f, p)
                                      ' "tres" is not a number, so the offer's quantity-and-price
                                      ' message follows.
                                      f.txtOfCantidad.Text = "tres"
                                      f.btnAgregarOferta.PerformClick()
                                      f.txtOfCantidad.Text = "3"
                                      ' With a minimum of 3 at 800 each, 3 units sell for 3 × 800
                                      ' = 2400 instead of 3000.
                                      f.chkOfIgual.Checked = True
                                      f.btnAgregarOferta.PerformClick()
                                      Assert.Equal("2400", Vende(p, "3"))
                                      f.dgvOfertas.CurrentCell = f.dgvOfertas.Rows(0).Cells(1)
                                      ' At 700 the same 3 units sell for 3 × 700 = 2100.
                                      f.txtOfPrecio.Text = "700"
                                      f.btnModificarOferta.PerformClick()
                                      Assert.Equal("2100", Vende(p, "3"))
                                      f.dgvOfertas.CurrentCell = f.dgvOfertas.Rows(0).Cells(1)
                                      ' Once the offer is gone, the 3 units sell at the full 3 ×
                                      ' 1000 = 3000.
                                      f.btnEliminarOferta.PerformClick()
                                      Assert.Equal(0, f.dgvOfertas.Rows.Count)
                                      Assert.Equal("3000", Vende(p, "3"))
                                      JalviNex.My.MyProject.Forms.Ventas.Close()
                                      f.Close()
                                      principal.Hide()
                                  End Sub)
        Assert.Equal({"Seleccione un producto", "Ingrese la cantidad mínima y el precio por unidad de la oferta", "Operación realizada correctamente", "Operación realizada correctamente", "Operación realizada correctamente"}, msgs)
    End Sub

    <Fact>
    Public Sub Un_compuesto_hecho_en_frmProductos_vendido_en_Ventas_baja_el_stock_de_sus_insumos()
        Programa.Entra()
        Dim plato = Datos.Producto(1000)
        Dim insumo = Datos.Producto(0)
        Dim msgs = UI.Mensajes_de(Sub()
                                      Datos.AbreCaja()
                                      Dim principal = JalviNex.My.MyProject.Forms.frmPrincipal
                                      principal.Show()
                                      principal.mnuProductos.PerformClick()
                                      Dim f = JalviNex.My.MyProject.Forms.frmProductos
                                      ' The ingredient is marked Insumo and the dish Compuesto
                                      ' before any ingredient is added.
                                      Selecciona(f, insumo)
                                      f.chkInsumo.Checked = True
                                      f.btnModificar.PerformClick()
                                      Selecciona(f, plato)
                                      f.chkCompuesto.Checked = True
                                      f.btnModificar.PerformClick()
                                      Selecciona(f, plato)
                                      ' "0,5" is refused with the "Seleccione el producto
                                      ' compuesto…" message and 100 is added. The second 100 gives
                                      ' "ya es ingrediente de", so the ingredient is listed once.
                                      For Each cantidad In {"0,5", "100", "100"}
                                          PrincipalTests.Elige(f.cboIngrediente, insumo)
                                          f.txtIngCantidad.Text = cantidad
                                          f.btnAgregarIngrediente.PerformClick()
                                      Next
                                      ' Changing to 150 succeeds, and "0,5" is refused again, so
                                      ' the quantity stays at 150.
                                      For Each cantidad In {"150", "0,5"}
                                          f.dgvIngredientes.CurrentCell = f.dgvIngredientes.Rows(0).Cells(1)
                                          f.txtIngCantidad.Text = cantidad
                                          f.btnModificarIngrediente.PerformClick()
                                      Next
                                      Assert.Equal(150.0, CDbl(f.dgvIngredientes.Rows(0).Cells("Cantidad").Value))
                                      ' Two dishes at 1000 total 2000, and the sale is saved and
                                      ' paid in cash.
                                      Assert.Equal("2000", Vende(plato, "2"))
                                      Dim v = JalviNex.My.MyProject.Forms.Ventas
                                      v.btnGuardar.PerformClick()
                                      JalviNex.My.MyProject.Forms.frmCobrar.txtPagaCon.Text = "2000"
                                      UI.Respuestas.Enqueue(DialogResult.Cancel)
                                      JalviNex.My.MyProject.Forms.frmCobrar.btnEfectivo.PerformClick()
                                      v.Close()
                                      ' Deleting the ingredient after the sale empties the grid.
                                      ' The stock taken by the sale stays taken, as the check
                                      ' after the block shows.
                                      f.dgvIngredientes.CurrentCell = f.dgvIngredientes.Rows(0).Cells(1)
                                      f.btnEliminarIngrediente.PerformClick()
                                      Assert.Equal(0, f.dgvIngredientes.Rows.Count)
                                      f.Close()
                                      principal.Hide()
                                  End Sub)
        ' Each dish used 150 of the ingredient: 2 × 150 = 300 off a stock of 0.
        Assert.Equal(-300.0, CDbl(New clsReportes().listarProductosStockID(insumo).Rows(0)("Cantidad")))
        Dim prod As New clsProductos
        ' A fractional quantity where the decimal separator is a comma.
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        ' es-CL writes decimals with a comma. The data calls must still store 1.5 and then 2.5,
        ' and the Finally restores the thread's culture.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-CL")
        Try
            Assert.True(prod.agregaProductoACompuesto(plato, insumo, 1.5, "GRAMOS"))
            Assert.True(prod.modificaProductoACompuesto(prod.listarProductosCompuestosxIDProductoCompuesto(plato).Rows(0)("IDCompuesto"), insumo, 2.5, "GRAMOS"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
        Assert.Equal(2.5, CDbl(prod.listarProductosCompuestosxIDProductoCompuesto(plato).Rows(0)("Cantidad")))
        ' The first two messages are skipped. The five kept are, in order: the refused add, the
        ' add of 100, the repeat, the change to 150 and the refused change.
        Dim cero = "Seleccione el producto compuesto, el insumo y su cantidad"
        Assert.Equal({cero, "Operación realizada correctamente", prod.buscarProductosID(insumo).Rows(0)("Descripcion") & " ya es ingrediente de " & prod.buscarProductosID(plato).Rows(0)("Descripcion"),
                      "Operación realizada correctamente", cero}, msgs.Skip(2).Take(5))
    End Sub
End Class
