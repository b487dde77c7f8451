''' <summary>frmPedidos with frmCobrar, opened from a table of frmPrincipal, and frmAtenciones.</summary>
Public Class PedidosTests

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
        Dim msgs = UI.Mensajes_de(Sub()
                                      Datos.AbreCaja()
                                      Dim principal = JalviNex.My.MyProject.Forms.frmPrincipal
                                      principal.Show()
                                      Dim ped = AbreMesa(principal, 2, idprod)
                                      folio = ped.txtNroDoc.Text
                                      ped.dgvProductos.CurrentCell = ped.dgvProductos.Item(2, 0)
                                      ped.btnmas.PerformClick()
                                      Assert.Equal("3000", ped.txtTotal.Text)
                                      ped.btnmenos.PerformClick()
                                      ped.btnmenos.PerformClick()
                                      Assert.Equal("1000", ped.txtTotal.Text)
                                      Assert.Equal(1, CInt(ped.dgvProductos.Item(4, 0).Value))
                                      ped.btnTerminarPedido.PerformClick()
                                      Dim cobro = JalviNex.My.MyProject.Forms.frmCobrar
                                      Assert.Equal("PROPINA  (10%)", cobro.lblRecargo.Text)
                                      Assert.Equal("100", cobro.txtRecargo.Text)
                                      cobro.txtPagaCon.Text = "2000"
                                      cobro.btnEfectivo.PerformClick()
                                      Assert.True(ped.IsDisposed)
                                      Assert.Contains("Libre", principal.flpMesas.Controls("mesa2").Text)
                                      Dim aten = JalviNex.My.MyProject.Forms.frmAtenciones
                                      aten.Show()
                                      aten.txtusuario.Text = "admin"
                                      Dim fila = aten.dgvAtenciones.Rows.Cast(Of DataGridViewRow).First()
                                      Assert.Equal("100", CStr(fila.Cells("Propina").Value))
                                      aten.dgvAtenciones.CurrentCell = fila.Cells(1)
                                      Assert.Equal(1, aten.dgvDetalle.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                                      aten.dteFechaDesde.Value = Date.Now.AddDays(1)
                                      Assert.Equal(0, aten.dgvAtenciones.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                                      aten.Close()
                                      principal.Hide()
                                  End Sub)
        Assert.Equal({"Guardado correcto", "Operación correcta"}, msgs)
        Dim ven As New clsVentas
        Dim id = ven.getIDVentaxFolio(folio)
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
                                      Assert.True(New clsPedidos().buscaAtencionActiva(4).Rows.Count > 0)
                                      ped.btnCancelarPedido.PerformClick()
                                      Assert.Equal(0, New clsPedidos().buscaAtencionActiva(4).Rows.Count)
                                      Assert.Contains("Libre", principal.flpMesas.Controls("mesa4").Text)
                                      principal.Hide()
                                  End Sub)
        Assert.Equal({"Guardado correcto", "¿Está seguro que desea eliminar atencion y dejar mesa 4libre? ", "Operación correcta"}, msgs)
    End Sub
End Class
