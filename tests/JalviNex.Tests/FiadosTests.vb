''' <summary>frmFiados, opened from the main menu, on credit sales made in Ventas.</summary>
Public Class FiadosTests

    <Fact>
    Public Sub Un_fiado_de_Ventas_se_paga_con_abonos_que_suman_la_caja_o_se_salda_y_sin_caja_no_abre()
        Programa.Entra()
        ' At a price of 1000, each credit sale of one unit leaves a debt of 1000, the figure every
        ' check below starts from.
        Dim idprod = Datos.Producto(1000)
        Dim idcli = Datos.Cliente()
        Dim nombre = New clsClientes().listarcomboClientes().Rows.Cast(Of DataRow).Single(Function(r) r("IDCliente") = idcli)("Nombre")
        Dim folios As New List(Of String)
        Dim msgs = UI.Mensajes_de(Sub()
                                      Dim principal = JalviNex.My.MyProject.Forms.frmPrincipal
                                      principal.Show()
                                      ' The till is opened and then closed so that mnuFiados meets
                                      ' a closed till. The frmFiados instance taken before the
                                      ' click must be disposed after it.
                                      Datos.AbreCaja()
                                      JalviNex.My.MyProject.Forms.frmCaja.Show()
                                      JalviNex.My.MyProject.Forms.frmCaja.btnCerrarCaja.PerformClick()
                                      Dim sinCaja = JalviNex.My.MyProject.Forms.frmFiados
                                      principal.mnuFiados.PerformClick()
                                      Assert.True(sinCaja.IsDisposed)
                                      ' A credit sale of 1000 to the client, then frmFiados on that client.
                                      Dim fia = Function() As frmFiados
                                                    folios.Add(Datos.VentaFiada(idprod, idcli))
                                                    principal.mnuFiados.PerformClick()
                                                    Dim fiados = JalviNex.My.MyProject.Forms.frmFiados
                                                    PrincipalTests.Elige(fiados.cboCliente, idcli)
                                                    Assert.Equal("Deuda: $ 1000", fiados.lblDeuda.Text)
                                                    Assert.Equal(1, fiados.dgvVentasFiadas.Rows.Count)
                                                    Return fiados
                                                End Function
                                      ' Reads the till balance from frmCaja's lblTotal, then
                                      ' closes the form again.
                                      Dim saldo = Function() As Integer
                                                      Dim caja = JalviNex.My.MyProject.Forms.frmCaja
                                                      caja.Show()
                                                      Dim total = CInt(caja.lblTotal.Text)
                                                      caja.Close()
                                                      Return total
                                                  End Function
                                      Dim f = fia()
                                      Dim antes = saldo()
                                      ' "cien" is not a number and gives "Ingrese un monto mayor
                                      ' que 0"; nothing is paid.
                                      f.txtAbono.Text = "cien"
                                      f.btnAbonar.PerformClick()
                                      ' Paying 400 of 1000 leaves 600 owed, as the three labels
                                      ' show.
                                      f.txtAbono.Text = "400"
                                      f.btnAbonar.PerformClick()
                                      Assert.Equal({"Total fiado: $ 1000", "Abonado: $ 400", "Deuda: $ 600"}, {f.lblTotalFiado.Text, f.lblTotalAbono.Text, f.lblDeuda.Text})
                                      ' 700 is more than the 600 owed, so it is refused. The
                                      ' abonos grid keeps one row and the till has risen by the
                                      ' 400 only.
                                      f.txtAbono.Text = "700"
                                      f.btnAbonar.PerformClick()
                                      Assert.Equal(1, f.dgvAbonos.Rows.Count)
                                      Assert.Equal(antes + 400, saldo())
                                      ' 600 clears the debt exactly, and the sale leaves the
                                      ' credit list.
                                      f.txtAbono.Text = "600"
                                      f.btnAbonar.PerformClick()
                                      Assert.Equal("Deuda: $ 0", f.lblDeuda.Text)
                                      Assert.Equal(0, f.dgvVentasFiadas.Rows.Count)
                                      ' With nothing owed, 100 only gives the "no tiene deuda"
                                      ' message.
                                      f.txtAbono.Text = "100"
                                      f.btnAbonar.PerformClick()
                                      f.Close()
                                      f = fia()
                                      antes = saldo()
                                      ' Saldar pays the whole 1000 of the new sale at once, and
                                      ' the till rises by the same 1000.
                                      f.btnSaldar.PerformClick()
                                      Assert.Equal("Deuda: $ 0", f.lblDeuda.Text)
                                      Assert.Equal(0, f.dgvVentasFiadas.Rows.Count)
                                      f.Close()
                                      Assert.Equal(antes + 1000, saldo())
                                      principal.Hide()
                                  End Sub)
        ' Each credit sale asks the fiar question, then the print question. These line up with the
        ' OK and Cancel that Datos.VentaFiada queues.
        Dim fiar = "Está seguro que desea fiar venta de $ 1000 a " & nombre & " ?"
        Assert.Equal({"Esta seguro que deseas cerrar caja  ?", "Cierre correcto", "Para Iniciar ventas primero debe abrir caja ",
                      fiar, "Desea imprimir venta ?", "Ingrese un monto mayor que 0", "Abono registrado correctamente",
                      "El abono supera la deuda de $ 600", "Abono registrado correctamente", nombre & " no tiene deuda",
                      fiar, "Desea imprimir venta ?", "Deuda saldada correctamente"}, msgs)
        For Each folio In folios
            ' Both sales, one paid by abonos and one by saldar, end with Fiado set to 0.
            Assert.Equal(0, CInt(Datos.Consulta("select Fiado from ventas where IDVenta=" & New clsVentas().getIDVentaxFolio(folio)).Rows(0)(0)))
        Next
    End Sub
End Class
