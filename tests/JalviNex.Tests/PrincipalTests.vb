''' <summary>frmPrincipal, the main window that frmLogin shows after a good login.</summary>
Public Class PrincipalTests

    <Fact>
    Public Sub Al_abrir_carga_la_configuracion_y_los_permisos()
        Programa.Entra()
        Dim gen As New clsGeneral
        ' The configuration holds printer "PDF", width "420" and height "12". frmPrincipal's load
        ' copies these into NOMBREIMPRESORA, ANCHOPAPEL and ALTOPAPEL, and sets MONEDA to 14 and
        ' SIMBOLOM to "$".
        gen.updateDatosConfiguracion("2", "PDF", "420", "12")
        ' Profile 2 without Ver on module 15 (Stock).
        Assert.True(gen.updatePermiso(34, 0, 1, 1, 1))
        ' The globals are cleared first, so the asserts show that loading the form set them.
        ' Profile 2 is used so the permission change applies.
        MONEDA = 0 : SIMBOLOM = "" : IDPERFIL = 2
        Try
            UI.Run(Sub()
                       Dim f As New frmPrincipal
                       f.Show()
                       Assert.Equal(14, MONEDA)
                       Assert.Equal("$", SIMBOLOM)
                       Assert.Equal("PDF", NOMBREIMPRESORA)
                       Assert.Equal("420", ANCHOPAPEL)
                       Assert.Equal("12", ALTOPAPEL)
                       Assert.False(f.mnuStock.Enabled)
                       Assert.True(f.mnuVentas.Enabled)
                       f.Hide()
                   End Sub)
        Finally
            ' The permission, the configuration and the login globals are restored even when an
            ' assert fails, since later tests share the same database and globals.
            gen.updatePermiso(34, 1, 1, 1, 1)
            gen.updateDatosConfiguracion("2", "", "320", "10")
            Programa.Entra()
        End Try
    End Sub

    <Fact>
    Public Sub Una_mesa_abre_su_pedido_y_la_cuenta_imprime_sus_lineas()
        Programa.Entra()
        Dim idprod = Datos.Producto(1200)
        UI.Run(Sub()
                   Dim principal = JalviNex.My.MyProject.Forms.frmPrincipal
                   principal.Show()
                   Dim boton = principal.flpMesas.Controls("mesa7")
                   DirectCast(boton, Button).PerformClick()
                   Dim ped = JalviNex.My.MyProject.Forms.frmPedidos
                   ' The clicked table's number reaches lblidmesa, and a free table starts with
                   ' attention 0.
                   Assert.Equal("7", ped.lblidmesa.Text)
                   Assert.Equal("0", ped.lblidatencion.Text)
                   Elige(ped.cboCategoria, 0)
                   Elige(ped.cboProducto, idprod)
                   ped.txtCantidad.Text = "2"
                   ped.btnIngresar.PerformClick()
                   ped.btnGuardar.PerformClick()
                   ped.Close()
                   Assert.Contains("Ocupada", principal.flpMesas.Controls("mesa7").Text)
                   DirectCast(principal.flpMesas.Controls("mesa7"), Button).PerformClick()
                   ped = JalviNex.My.MyProject.Forms.frmPedidos
                   Assert.NotEqual("0", ped.lblidatencion.Text)
                   Assert.Equal(1, ped.dgvProductos.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                   Assert.Equal(CStr(idprod), CStr(ped.dgvProductos.Item(1, 0).Value))
                   ' Product price 1200 × 2 units = 2400, read back from the saved attention after
                   ' reopening.
                   Assert.Equal("2400", ped.txtTotal.Text)
                   ' btnlacuenta builds the bill in principal.lineasTicket, with a line per
                   ' product and the total. After closing, the table's button shows "La cuenta".
                   ped.btnlacuenta.PerformClick()
                   Assert.Contains("  2 u.   $2400", principal.lineasTicket)
                   Assert.Contains("TOTAL: $2400", principal.lineasTicket)
                   ped.Close()
                   Assert.Contains("La cuenta", principal.flpMesas.Controls("mesa7").Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Cada_entrada_del_menu_abre_su_pantalla()
        Programa.Entra()
        Dim abiertas As New List(Of String)
        Dim msgs = UI.Mensajes_de(Sub()
                                      Datos.AbreCaja()
                                      Dim principal = JalviNex.My.MyProject.Forms.frmPrincipal
                                      principal.Show()
                                      ' Each item in each top menu is clicked except mnuSalir. The
                                      ' last open form is taken to be the screen it opened, and it
                                      ' is closed before the next click.
                                      For Each grupo As ToolStripMenuItem In principal.MenuStrip1.Items
                                          For Each item In grupo.DropDownItems.Cast(Of ToolStripItem).Where(Function(i) i.Name <> "mnuSalir")
                                              item.PerformClick()
                                              Dim pantalla = Application.OpenForms.Cast(Of Form).Last()
                                              abiertas.Add(pantalla.Name)
                                              pantalla.Close()
                                          Next
                                      Next
                                      principal.Hide()
                                  End Sub)
        ' The 16 form names must appear in menu order.
        Assert.Equal({"frmCaja", "Ventas", "frmAtenciones", "frmFiados", "frmCompraVenta", "frmStock", "frmMovimientoStock", "frmListaMermas", "frmProductos", "frmCategoriaProductos", "frmClientes", "frmUsuarios", "frmPermisos", "frmConfiguracion", "frmRespaldo", "LimpiarDatos"}, abiertas)
        ' No message may appear while any screen opens, and the till is opened before the loop.
        Assert.Empty(msgs)
    End Sub

    <Fact>
    Public Sub Una_venta_guardada_imprime_su_ticket_como_PDF_en_cups_pdf()
        Programa.Entra()
        Dim idprod = Datos.Producto(700)
        ' cups-pdf writes each job to ~/PDF of the user who prints (README).
        Dim carpeta = IO.Path.Combine(IO.File.ReadAllLines("/etc/passwd").First(Function(l) l.StartsWith(Environment.UserName & ":")).Split(":"c)(5), "PDF")
        ' The file count before the sale lets the loop below tell a new PDF from earlier ones.
        Dim antes = If(IO.Directory.Exists(carpeta), IO.Directory.GetFiles(carpeta).Length, 0)
        Dim folio As String = ""
        ' ALTOPAPEL is saved and set to "100" and the printer to "PDF". Both are put back in the
        ' Finally block.
        Dim alto = ALTOPAPEL
        NOMBREIMPRESORA = "PDF"
        ALTOPAPEL = "100"
        Try
            Dim msgs = UI.Mensajes_de(Sub()
                                          Datos.AbreCaja()
                                          Dim v = JalviNex.My.MyProject.Forms.Ventas
                                          v.Show()
                                          folio = v.txtNroDoc.Text
                                          Elige(v.cboCategoria, 0)
                                          Elige(v.cboProducto, idprod)
                                          v.txtCantidad.Text = "3"
                                          v.btnIngresar.PerformClick()
                                          v.btnGuardar.PerformClick()
                                          Dim cobro = JalviNex.My.MyProject.Forms.frmCobrar
                                          cobro.txtPagaCon.Text = "3000"
                                          ' The queued OK answers "Desea imprimir venta ?" so the
                                          ' ticket is printed after the cash payment.
                                          UI.Respuestas.Enqueue(DialogResult.OK)
                                          cobro.btnEfectivo.PerformClick()
                                          v.Close()
                                      End Sub)
            Assert.Equal({"Desea imprimir venta ?"}, msgs)
        Finally
            NOMBREIMPRESORA = ""
            ALTOPAPEL = alto
        End Try
        Dim lineas = UI.Run(Function() JalviNex.My.MyProject.Forms.frmPrincipal.lineasTicket)
        Assert.Contains("VENTA N° " & folio, lineas)
        ' 3 units at 700 make 2100. Paying 3000 leaves 900 change.
        Assert.Contains("  3 u.   $2100", lineas)
        Assert.Contains("TOTAL: $2100", lineas)
        Assert.Contains("Vuelto: $900", lineas)
        ' The page is as long as the lines (16 each, 40 of margins) and ALTOPAPEL, in hundredths of
        ' an inch; the PDF gives it in points.
        Dim pagina As Text.RegularExpressions.Match = Text.RegularExpressions.Match.Empty
        ' cups-pdf writes the file some time after the print job, so the folder is polled every
        ' 500 ms for up to 30 seconds. The newest file is read for its MediaBox height.
        Dim espera = Date.Now.AddSeconds(30)
        Do While Not pagina.Success AndAlso Date.Now < espera
            Threading.Thread.Sleep(500)
            If IO.Directory.Exists(carpeta) AndAlso IO.Directory.GetFiles(carpeta).Length > antes Then
                Dim pdf = IO.Directory.GetFiles(carpeta).OrderBy(Function(a) IO.File.GetLastWriteTime(a)).Last()
                pagina = Text.RegularExpressions.Regex.Match(IO.File.ReadAllText(pdf, Text.Encoding.ASCII), "MediaBox \[0 0 \d+ (\d+)\]")
            End If
        Loop
        Assert.True(pagina.Success)
        ' The expected height in points is (40 + 16 per line + 100) hundredths of an inch × 0.72,
        ' give or take 1. For example, 10 lines give 300 hundredths, which is 216 points.
        Assert.InRange(CDbl(pagina.Groups(1).Value), (40 + lineas.Count * 16 + 100) * 0.72 - 1, (40 + lineas.Count * 16 + 100) * 0.72 + 1)
    End Sub

    ''' <summary>
    ''' Picks the item as a user does. Under Mono, binding a list selects its first item without
    ''' raising SelectedValueChanged, so the pick starts from no selection.
    ''' </summary>
    Public Shared Sub Elige(ByVal combo As ComboBox, ByVal valor As Object)
        ' Clearing the selection first makes assigning the value a real change, even when it
        ' matches the item that binding already selected.
        combo.SelectedIndex = -1
        combo.SelectedValue = valor
    End Sub
End Class
