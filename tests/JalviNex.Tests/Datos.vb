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

    ''' <summary>Opens the till as frmCaja's Abrir does.</summary>
    Public Sub AbreCaja()
        Dim gen As New clsGeneral
        Dim abierta = gen.cajaAbierta()
        If abierta.Rows.Count = 1 Then
            CODIGOCAJAOPERACION = abierta.Rows(0)("Codigo")
        Else
            CODIGOCAJAOPERACION = gen.getUltimoIDCajaOperacion()
            Assert.True(gen.abreCaja())
        End If
    End Sub
End Module
