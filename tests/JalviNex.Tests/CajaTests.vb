''' <summary>frmCaja, and the open till that sales need.</summary>
Public Class CajaTests

    <Fact>
    Public Sub La_caja_ingresa_retira_y_cierra_con_su_saldo_y_cerrada_Ventas_no_vende()
        Programa.Entra()
        Dim msgs = UI.Mensajes_de(Sub()
                                      Datos.AbreCaja()
                                      Dim caja = JalviNex.My.MyProject.Forms.frmCaja
                                      caja.Show()
                                      ' The balance is read before any move, so the final check
                                      ' holds for whatever the till already held.
                                      Dim saldo = CInt(caja.lblTotal.Text)
                                      ' A non-numeric amount is turned away with no message at
                                      ' all, since the expected list starts with the question for
                                      ' 1000.
                                      caja.txtDinero.Text = "abc"
                                      caja.btnIngresar.PerformClick()
                                      caja.txtDinero.Text = "1000"
                                      caja.btnIngresar.PerformClick()
                                      caja.txtDinero.Text = "300"
                                      caja.btnRetirar.PerformClick()
                                      Assert.True(New clsGeneral().pagoFiadoCaja(200))
                                      ' pagoFiadoCaja adds 200 to the till outside the form, so
                                      ' actualizaGrilla is called to refresh lblTotal. From a
                                      ' balance of 5000 the check expects 5000 + 1000 + 200 - 300
                                      ' = 5900.
                                      caja.actualizaGrilla()
                                      Assert.Equal(saldo + 1000 + 200 - 300, CInt(caja.lblTotal.Text))
                                      caja.btnCerrarCaja.PerformClick()
                                      Assert.True(caja.IsDisposed)
                                      ' With the till just closed, Ventas shows its warning and
                                      ' disposes itself as soon as it is shown.
                                      Dim v = JalviNex.My.MyProject.Forms.Ventas
                                      v.Show()
                                      Assert.True(v.IsDisposed)
                                  End Sub)
        Assert.Equal({"Esta seguro que deseas ingresar 1000  pesos ?", "Ingreso correcto", "Esta seguro que deseas retirar 300  pesos ?", "Salida correcta", "Esta seguro que deseas cerrar caja  ?", "Cierre correcto", "Para Iniciar ventas primero debe abrir caja "}, msgs)
    End Sub
End Class
