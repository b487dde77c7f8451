''' <summary>Data the tests make through the program's own data classes.</summary>
Public Module Datos
    ''' <summary>A new product of price pventa in a new category; gives its IDProducto.</summary>
    Public Function Producto(ByVal pventa As Double, Optional ByVal unidad As String = "UNIDAD", Optional ByVal costo As Double = 0) As Integer
        Dim prod As New clsProductos
        Dim nombre = "P" & Date.Now.Ticks
        prod.insertarCategoria("C" & nombre)
        Dim idcat = prod.buscaCategoriasDES("C" & nombre).Rows(0)("IDCategoria")
        Assert.True(prod.insertarProducto(nombre, nombre, idcat, costo, costo, pventa, unidad, 19, 30, 0, 1, 0, 0, 0))
        Return prod.existeEanProducto(nombre)
    End Function

    ''' <summary>Opens the till with frmCaja's Abrir, unless it is open already.</summary>
    Public Sub AbreCaja()
        Dim caja = JalviNex.My.MyProject.Forms.frmCaja
        caja.Show()
        If caja.btnAbrirCaja.Enabled Then caja.btnAbrirCaja.PerformClick()
        caja.Close()
    End Sub

    ''' <summary>Ventas, opened on an open till, with one unit of each product added.</summary>
    Public Function VentaCon(ByVal ParamArray productos() As Integer) As Ventas
        AbreCaja()
        Dim v = JalviNex.My.MyProject.Forms.Ventas
        v.Show()
        For Each id In productos
            PrincipalTests.Elige(v.cboCategoria, 0)
            PrincipalTests.Elige(v.cboProducto, id)
            v.txtCantidad.Text = "1"
            v.btnIngresar.PerformClick()
        Next
        Return v
    End Function

    ''' <summary>A credit sale (btnNoPago) of one unit of the product to the client through Ventas; gives its folio.</summary>
    Public Function VentaFiada(ByVal idproducto As Integer, ByVal idcliente As Integer) As String
        Dim v = VentaCon(idproducto)
        Dim folio = v.txtNroDoc.Text
        PrincipalTests.Elige(v.cboCliente, idcliente)
        v.btnGuardar.PerformClick()
        UI.Respuestas.Enqueue(DialogResult.OK)
        UI.Respuestas.Enqueue(DialogResult.Cancel)
        JalviNex.My.MyProject.Forms.frmCobrar.btnNoPago.PerformClick()
        v.Close()
        Return folio
    End Function

    ''' <summary>A new client; gives its IDCliente.</summary>
    Public Function Cliente() As Integer
        Dim cli As New clsClientes
        cli.run = ""
        cli.nombre = "Cliente " & Date.Now.Ticks
        cli.ciudad = ""
        cli.telefono = ""
        Assert.True(cli.insertarCliente(cli))
        Return cli.listarcomboClientes().Rows.Cast(Of DataRow).Single(Function(r) r("Nombre") = cli.nombre)("IDCliente")
    End Function

    ''' <summary>The rows a query gives on the program's database.</summary>
    Public Function Consulta(ByVal sql As String) As DataTable
        Dim dt As New DataTable
        Dim da As New System.Data.SqlServerCe.SqlCeDataAdapter(sql, New clsGeneral().oBcn._cnn)
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>A new empty folder for the files a screen saves.</summary>
    Public Function Carpeta(ByVal nombre As String) As String
        Dim ruta = IO.Path.Combine(IO.Path.GetTempPath(), nombre & Date.Now.Ticks)
        IO.Directory.CreateDirectory(ruta)
        Return ruta
    End Function
End Module
