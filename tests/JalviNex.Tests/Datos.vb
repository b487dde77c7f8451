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
End Module
