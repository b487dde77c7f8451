''' <summary>
''' The SQL CE dialect the data classes write, run on the program's database through their own
''' calls.
''' </summary>
Public Class DialectoTests

    <Fact>
    Public Sub Top_getdate_identity_y_fechas_en_la_caja()
        Programa.Entra()
        Dim gen As New clsGeneral
        ' TOP (1): the last till operation, then a new one numbered after it.
        CODIGOCAJAOPERACION = gen.getUltimoIDCajaOperacion()
        Assert.True(gen.abreCaja())
        Dim ultimo = gen.getUltimoIDCajaOperacion()
        Assert.True(ultimo > CODIGOCAJAOPERACION)
        ' GETDATE() default and CONVERT(datetime, @x + ' 00:00:00') bounds.
        Dim hoy = Date.Now.ToString("yyyy-MM-dd")
        Dim cierres = gen.listarCierres("admin", hoy, hoy)
        Assert.Contains(cierres.Rows.Cast(Of DataRow), Function(r) r("Codigo") = CODIGOCAJAOPERACION)
        Assert.Equal(0, gen.listarCierres("admin", "2001-01-01", "2001-01-02").Rows.Count)
        Assert.True(gen.cierraCaja(0, 0, ""))
    End Sub

    <Fact>
    Public Sub Convert_nvarchar_concatena_y_datepart_agrupa()
        Programa.Entra()
        Dim cli As New clsClientes With {.run = "1-9", .nombre = "Cliente " & Date.Now.Ticks, .ciudad = "", .telefono = ""}
        Assert.True(cli.insertarCliente(cli))
        Dim idcliente = cli.listarcomboClientes().Rows.Cast(Of DataRow).Last()("IDCliente")
        ' A sale on credit with no lines: the header is written, the lines step finds none.
        Dim ven As New clsVentas
        Dim folio = "D" & Date.Now.Ticks
        ven.insertaVenta(idcliente, IDUSUARIO, folio, 1500, 0, 0, 1, 0, 0, 0, 0, 0, "", "", 0)
        Dim id = ven.getIDVentaxFolio(folio)
        Assert.True(id > 0)
        Dim fiadas = ven.listaVentasFiadas(idcliente)
        Assert.Contains(fiadas.Rows.Cast(Of DataRow), Function(r) r("IDVenta") = id AndAlso r("Total") = SIMBOLOM & "1500")
        Dim hoy = Date.Now.ToString("yyyy-MM-dd")
        Assert.Contains(ven.listaFiados("", hoy, hoy).Rows.Cast(Of DataRow), Function(r) r("IDVenta") = id)
        Dim meses = New clsReportes().graficoVentasMes()
        Assert.Contains(meses.Rows.Cast(Of DataRow), Function(r) r("Mes") = New clsReportes().nombreMes(Date.Now.Month) AndAlso r("Total") >= 1500)
    End Sub
End Class
