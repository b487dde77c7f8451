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
                                      v.btnNuevoCliente.PerformClick()
                                      Dim f = JalviNex.My.MyProject.Forms.frmClientes
                                      f.btnGuardar.PerformClick()
                                      f.txtRun.Text = "11-1"
                                      f.txtNombre.Text = nombre
                                      f.btnGuardar.PerformClick()
                                      Assert.Contains(DirectCast(f.dgvClientes.DataSource, DataTable).Rows.Cast(Of DataRow), Function(r) r("Nombre") = nombre)
                                      f.Close()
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
        Dim ean = "77" & Date.Now.Ticks
        prod.insertarCategoria("QUESOS " & ean)
        Dim idcat = prod.buscaCategoriasDES("QUESOS " & ean).Rows(0)("IDCategoria")
        Dim msgs = UI.Mensajes_de(Sub()
                                      Datos.AbreCaja()
                                      Dim v = JalviNex.My.MyProject.Forms.Ventas
                                      v.Show()
                                      v.Button2.PerformClick()
                                      Dim f = JalviNex.My.MyProject.Forms.frmProductos
                                      f.txtDescripcion.Text = "Queso " & ean
                                      f.btnGuardar.PerformClick()
                                      f.txtEAN.Text = ean
                                      PrincipalTests.Elige(f.cboCategoria, idcat)
                                      f.txtPrecioConIva.Text = "1190"
                                      f.txtIva.Text = "19"
                                      f.txtPrecioVenta.Text = "1500"
                                      f.cboUnidad.Text = "KILO"
                                      f.chkVentaSinStock.Checked = True
                                      f.btnGuardar.PerformClick()
                                      f.dgvProductos.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("EAN").Value = ean).Selected = True
                                      Assert.Equal("1000", f.txtPrecioSinIva.Text)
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
                                      f.dgvProductos.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("EAN").Value = ean).Selected = True
                                      f.btnEliminar.PerformClick()
                                      f.Close()
                                      v.Close()
                                  End Sub)
        Assert.Equal(0, prod.existeEanProducto(ean))
        Assert.Equal({"Ingrese el EAN y la descripción del producto", "Operación realizada correctamente", "Operación realizada correctamente", "¿Eliminar Queso " & ean & "?", "Operación realizada correctamente"}, msgs)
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
                                      For i = 1 To 2
                                          f.txtNombre.Text = "Cajero"
                                          f.txtCuenta.Text = cuenta
                                          PrincipalTests.Elige(f.cboPerfil, 2)
                                          f.btnCrear.PerformClick()
                                          Assert.Equal("CONTRASEÑA", JalviNex.My.MyProject.Forms.frmClave.lblPass.Text)
                                          JalviNex.My.MyProject.Forms.frmClave.txtClave.Text = "uno"
                                          JalviNex.My.MyProject.Forms.frmClave.btnOk.PerformClick()
                                      Next
                                      Assert.Equal("Cajero", usuario.validaLogin(cuenta, "uno"))
                                      Assert.Equal(2, usuario.idperfil)
                                      f.dgvUsuarios.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("Cuenta").Value = cuenta).Selected = True
                                      f.btnCambiarClave.PerformClick()
                                      Assert.Equal("NUEVA CONTRASEÑA", JalviNex.My.MyProject.Forms.frmClave.lblPass.Text)
                                      JalviNex.My.MyProject.Forms.frmClave.txtClave.Text = "dos"
                                      JalviNex.My.MyProject.Forms.frmClave.btnOk.PerformClick()
                                      f.Close()
                                      principal.Hide()
                                  End Sub)
        Assert.Equal("", usuario.validaLogin(cuenta, "uno"))
        Assert.Equal("Cajero", usuario.validaLogin(cuenta, "dos"))
        Assert.Equal({"Usuario creado correctamente", "La cuenta " & cuenta & " ya existe", "Clave modificada correctamente"}, msgs)
    End Sub

    <Fact>
    Public Sub frmConfiguracion_guarda_la_empresa_que_lee_el_login_y_la_impresora_de_una_configuracion()
        Programa.Entra()
        Dim gen As New clsGeneral
        Try
            UI.Run(Sub()
                       Dim principal = JalviNex.My.MyProject.Forms.frmPrincipal
                       principal.Show()
                       principal.mnuConfiguracion.PerformClick()
                       Dim f = JalviNex.My.MyProject.Forms.frmConfiguracion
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
                       fila.Cells("Impresiones").Value = "2"
                       f.btnGuardarImpresiones.PerformClick()
                       Assert.Equal("2", CStr(gen.datosConfiguracionByID(2).Rows(0)("Param2")))
                       f.dgvImpresoras.CurrentCell = f.dgvImpresoras.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("ID").Value) = "2").Cells(0)
                       f.btnImpresora.PerformClick()
                       Dim imp = JalviNex.My.MyProject.Forms.frmImpresora
                       Assert.Equal("2", imp.lblIDConf.Text)
                       UI.Respuestas.Enqueue("PDF")
                       imp.btnSeleccionar.PerformClick()
                       imp.cboDefinido.SelectedIndex = 2
                       imp.txtalto.Text = "12"
                       imp.btnGuardarconf.PerformClick()
                       Assert.Equal("PDF", NOMBREIMPRESORA)
                       Assert.Equal("PDF", CStr(f.dgvImpresoras.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("ID").Value) = "2").Cells("Impresora").Value))
                       Assert.Equal("420", CStr(gen.datosConfiguracionByID(2).Rows(0)("Param4")))
                       f.Close()
                       principal.Hide()
                   End Sub)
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
                                          f.txtCategoria.Text = nombre.ToLower()
                                          f.btnCrearCateg.PerformClick()
                                      Next
                                      Dim id = prod.buscaCategoriasDES(nombre).Rows(0)("IDCategoria")
                                      f.TreeView1.SelectedNode = f.TreeView1.Nodes(CStr(id))
                                      f.txtCatmodificada.Text = nombre & "B"
                                      f.btnGuardarModifica.PerformClick()
                                      Assert.Equal(nombre & "B", prod.buscaCategoriasID(id).Rows(0)("Descripcion"))
                                      f.TreeView1.SelectedNode = f.TreeView1.Nodes(CStr(id))
                                      f.btnEliminar.PerformClick()
                                      Assert.Equal(0, prod.buscaCategoriasID(id).Rows.Count)
                                      f.Close()
                                  End Sub)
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
                       Assert.Equal(gen.permisosperfil(2).Rows.Count, f.dgvPermisos.Rows.Count)
                       f.dgvPermisos.Item(2, 0).Value = False
                       f.dgvPermisos.Item(5, 0).Value = False
                       f.btnGuardar.PerformClick()
                       Assert.Equal("False", f.dgvPermisos.Item(2, 0).Value)
                       Assert.Equal("True", f.dgvPermisos.Item(3, 0).Value)
                       f.Close()
                   End Sub)
            Dim fila = gen.permisos().Rows(0)
            Assert.Equal({"False", "True", "True", "False"}, {fila("Ver"), fila("Crear"), fila("Modificar"), fila("Eliminar")})
        Finally
            gen.updatePermiso(gen.permisos().Rows(0)("IDPermiso"), 1, 1, 1, 1)
        End Try
    End Sub

    <Fact>
    Public Sub frmImpresora_sin_alto_no_guarda()
        Programa.Entra()
        Dim msgs = UI.Mensajes_de(Sub()
                                      Dim imp = JalviNex.My.MyProject.Forms.frmImpresora
                                      imp.lblIDConf.Text = "2"
                                      imp.Show()
                                      imp.cboDefinido.SelectedIndex = 0
                                      imp.txtalto.Text = ""
                                      imp.btnGuardarconf.PerformClick()
                                      Assert.Equal("200", imp.txtancho.Text)
                                      imp.Close()
                                  End Sub)
        Assert.Equal({"Error, fantan datos"}, msgs)
    End Sub
End Class
