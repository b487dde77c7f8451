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
End Class
