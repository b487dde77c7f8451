''' <summary>
''' Builds stock, movement, sales and purchase reports from the SQL Server Compact database reached
''' through oBcn, returning them as DataTables or single totals, and also writes stock adjustments.
''' The stock queries share one formula: the stored CantidadStock plus the summed Cantidad of that
''' product's ingreso_salida_rapida rows, with the Unidad code mapped to a display unit. Movements
''' added by insertar_ingreso_salida_rapida therefore change the reported stock without touching
''' CantidadStock, while modificaStock changes CantidadStock itself. Every method overwrites the
''' shared _query field. Write methods open the connection when it is closed and leave it open.
''' </summary>
Public Class clsReportes

    Public _query As String = ""
    Public oBcn As New clsConexion
    ''' <summary>
    ''' The inner join drops products whose IDCategoria has no categoria_producto row. The left join
    ''' to t2, which holds one pre-summed row per product, keeps products that have no movements,
    ''' and the CASE turns their missing sum into 0. Example: CantidadStock 10 with movements +5 and
    ''' -3 gives t2.Cantidad 2 and a reported Cantidad of 12. UNIDAD maps to UNIDADES, LITRO to
    ''' MILILITROS, and any other code to GRAMOS.
    ''' </summary>
    Public Function listarProductosStockTodos() As DataTable
        Dim dat As New DataTable
        _query = "Select prod.IDProducto,prod.EAN, (prod.CantidadStock  + sum(case when t2.Cantidad is null then 0 else t2.Cantidad end ) ) as Cantidad,(CASE WHEN prod.Unidad ='UNIDAD' THEN 'UNIDADES' WHEN prod.Unidad ='LITRO' THEN 'MILILITROS' ELSE 'GRAMOS' END) as Unidad,prod.Descripcion as Descripción,cat.Descripcion as Categoría  from productos prod  inner join categoria_producto cat on cat.IDCategoria=prod.IDCategoria left join (select IDProducto,sum(Cantidad) as Cantidad from ingreso_salida_rapida ing group by IDProducto) as t2  on t2.IDProducto=prod.IDProducto group by prod.IDProducto,prod.EAN,prod.Descripcion,prod.Unidad,prod.CantidadStock,cat.Descripcion order by prod.Descripcion"

        Dim adp As New SqlServerCe.SqlCeDataAdapter(_query, oBcn._cnn)
        adp.Fill(dat)
        Return dat
    End Function
    ''' <summary>
    ''' Wraps the stock query in t0 so that the computed Cantidad alias can be filtered. A row is
    ''' kept when Cantidad is strictly below the threshold, or when it is null, which happens when
    ''' CantidadStock is null because adding to null yields null. Example with cantidad 5: a
    ''' computed 4 is listed and a computed 5 is not. The default of 0 keeps only negative or null
    ''' stock.
    ''' </summary>
    Public Function listarProductosStockCantidadMenor(Optional cantidad As Integer = 0) As DataTable
        Dim dat As New DataTable
        _query = "select * from (Select prod.IDProducto,prod.EAN, (prod.CantidadStock  + sum(case when t2.Cantidad is null then 0 else t2.Cantidad end ) ) as Cantidad,(CASE WHEN prod.Unidad ='UNIDAD'  THEN 'UNIDADES' WHEN prod.Unidad ='LITRO' THEN 'MILILITROS' ELSE 'GRAMOS' END) as Unidad,prod.Descripcion as Descripción,cat.Descripcion as Categoría  from productos prod  inner join categoria_producto cat on cat.IDCategoria=prod.IDCategoria left join (select IDProducto,sum(Cantidad) as Cantidad from ingreso_salida_rapida ing group by IDProducto) as t2  on t2.IDProducto=prod.IDProducto group by prod.IDProducto,prod.EAN,prod.Descripcion,prod.Unidad,prod.CantidadStock,cat.Descripcion ) as t0 where Cantidad <" & cantidad & " or Cantidad is null order by Descripción"

        Dim adp As New SqlServerCe.SqlCeDataAdapter(_query, oBcn._cnn)
        adp.Fill(dat)
        Return dat
    End Function

    ''' <summary>
    ''' Same stock figures limited to one category. With the default CAT of 0, rows appear only if a
    ''' category whose IDCategoria is 0 exists.
    ''' </summary>
    Public Function listarProductosStock(Optional CAT As Integer = 0) As DataTable
        Dim dat As New DataTable
        _query = "Select prod.IDProducto,prod.EAN, (prod.CantidadStock + sum(case when t2.Cantidad is null then 0 else t2.Cantidad end ) ) as Cantidad,(CASE WHEN prod.Unidad ='UNIDAD' THEN 'UNIDADES' WHEN prod.Unidad ='LITRO' THEN 'MILILITROS' ELSE 'GRAMOS' END) as Unidad,prod.Descripcion as Descripción,cat.Descripcion as Categoría  from productos prod  inner join categoria_producto cat on cat.IDCategoria=prod.IDCategoria left join (select IDProducto,sum(Cantidad) as Cantidad from ingreso_salida_rapida ing group by IDProducto) as t2  on t2.IDProducto=prod.IDProducto where cat.IDCategoria= " & CAT & " group by prod.IDProducto,prod.EAN,prod.Descripcion,prod.Unidad,prod.CantidadStock,cat.Descripcion order by prod.Descripcion"

        Dim adp As New SqlServerCe.SqlCeDataAdapter(_query, oBcn._cnn)
        adp.Fill(dat)
        Return dat
    End Function

    ''' <summary>
    ''' Filters on EAN through a parameter, with Nothing sent as an empty string. It returns one row
    ''' for each product carrying that EAN, or none.
    ''' </summary>
    Public Function listarProductosStockEan(ean As String) As DataTable
        Dim dat As New DataTable

        _query = "Select prod.IDProducto,prod.EAN, (prod.CantidadStock + sum(case when t2.Cantidad is null then 0 else t2.Cantidad end ) ) as Cantidad,(CASE WHEN prod.Unidad ='UNIDAD' THEN 'UNIDADES' WHEN prod.Unidad ='LITRO' THEN 'MILILITROS' ELSE 'GRAMOS' END) as Unidad,prod.Descripcion as Descripción,cat.Descripcion as Categoría  from productos prod  inner join categoria_producto cat on cat.IDCategoria=prod.IDCategoria left join (select IDProducto,sum(Cantidad) as Cantidad from ingreso_salida_rapida ing group by IDProducto) as t2  on t2.IDProducto=prod.IDProducto where prod.EAN= @ean group by prod.IDProducto,prod.EAN,prod.Descripcion,prod.Unidad,prod.CantidadStock,cat.Descripcion order by prod.Descripcion"
        Dim adp As New SqlServerCe.SqlCeDataAdapter(_query, oBcn._cnn)
        adp.SelectCommand.Parameters.AddWithValue("@ean", If(ean, ""))
        adp.Fill(dat)
        Return dat
    End Function

    ''' <summary>
    ''' The id arrives as a string and is passed as a parameter, leaving its conversion to the
    ''' database.
    ''' </summary>
    Public Function listarProductosStockID(idproducto As String) As DataTable
        Dim dat As New DataTable

        _query = "Select prod.IDProducto,prod.EAN, (prod.CantidadStock + sum(case when t2.Cantidad is null then 0 else t2.Cantidad end ) ) as Cantidad,(CASE WHEN prod.Unidad ='UNIDAD' THEN 'UNIDADES' WHEN prod.Unidad ='LITRO' THEN 'MILILITROS' ELSE 'GRAMOS' END) as Unidad,prod.Descripcion as Descripción,cat.Descripcion as Categoría  from productos prod  inner join categoria_producto cat on cat.IDCategoria=prod.IDCategoria left join (select IDProducto,sum(Cantidad) as Cantidad from ingreso_salida_rapida ing group by IDProducto) as t2  on t2.IDProducto=prod.IDProducto where prod.IDProducto= @idproducto group by prod.IDProducto,prod.EAN,prod.Descripcion,prod.Unidad,prod.CantidadStock,cat.Descripcion order by prod.Descripcion"
        Dim adp As New SqlServerCe.SqlCeDataAdapter(_query, oBcn._cnn)
        adp.SelectCommand.Parameters.AddWithValue("@idproducto", If(idproducto, ""))
        adp.Fill(dat)
        Return dat
    End Function


    ''' <summary>
    ''' Lists purchase lines for one product from purchases with Estado=1, dated within the last 90
    ''' days, newest first. The unit mapping here differs from the stock queries: KILO maps to
    ''' GRAMOS and every other code, LITRO included, maps to UNIDADES. The price and subtotal
    ''' headers embed the value of SIMBOLOM in brackets.
    ''' </summary>
    Public Function listarComprasProducto(idproducto As Integer) As DataTable
        Dim dat As New DataTable
        Dim fecha90dias As String

        ' The cutoff comes from the client clock and keeps the current time of day. It is inserted
        ' as literal text that convert(datetime, ...) parses on the database side.
        fecha90dias = Now.AddDays(-90).ToString("yyyy-MM-dd HH:mm:ss")
        _query = "select c.IDCompra,p.Nombre as Proveedor,NROFolio, Fecha,d.IDProducto,d.Cantidad,(case (pro.Unidad) when  'KILO' then  'GRAMOS' else 'UNIDADES' end) as Unidad  ,d.Precio as [Precio(" & SIMBOLOM & ")],d.Subtotal as [Subtotal(" & SIMBOLOM & ")],usu.Nombre as [Usuario] from compras c INNER JOIN detalle_compra d on(c.IDCompra=d.IDCompra) inner join proveedor p on(c.IDProveedor=p.IDProveedor) inner join usuarios usu  on(c.IDUsuario=usu.IDUsuario) inner join productos pro on(d.IDProducto=pro.IDProducto)  where c.Estado=1  AND d.IDProducto=" & idproducto & " AND Fecha >=convert(datetime,'" & fecha90dias & "') ORDER BY c.Fecha DESC"


        Dim adp As New SqlServerCe.SqlCeDataAdapter(_query, oBcn._cnn)
        adp.Fill(dat)
        Return dat

    End Function

    ''' <summary>
    ''' Mirrors listarComprasProducto for sales lines with Estado=1, adding the client name and the
    ''' line Descuento.
    ''' </summary>
    Public Function listarVentasProducto(idproducto As Integer) As DataTable
        Dim dat As New DataTable
        Dim fecha90dias As String

        fecha90dias = Now.AddDays(-90).ToString("yyyy-MM-dd HH:mm:ss")
        _query = "select ven.IDVenta,cl.Nombre as Cliente,NROFolio, Fecha,det.IDProducto,det.Cantidad,(case (pro.Unidad) when  'KILO' then  'GRAMOS' else 'UNIDADES' end) as Unidad  ,det.Precio as [Precio(" & SIMBOLOM & ")],det.Subtotal as [Subtotal(" & SIMBOLOM & ")],usu.Nombre as [Usuario],det.Descuento from ventas ven INNER JOIN detalle_venta det on(ven.IDVenta=det.IDVenta) inner join clientes cl on(cl.IDCliente=ven.IDCliente) inner join usuarios usu  on(ven.IDUsuario=usu.IDUsuario) inner join productos pro on(det.IDProducto=pro.IDProducto) where ven.Estado=1 AND det.IDProducto=" & idproducto & " AND Fecha >=convert(datetime,'" & fecha90dias & "') ORDER BY ven.Fecha DESC"

        Dim adp As New SqlServerCe.SqlCeDataAdapter(_query, oBcn._cnn)
        adp.Fill(dat)
        Return dat

    End Function

    ''' <summary>
    ''' Covers the same 90-day window for the product's mermas rows. It applies no Estado filter and
    ''' includes the Caja column.
    ''' </summary>
    Public Function listarMermasProducto(idproducto As Integer) As DataTable
        Dim dat As New DataTable
        Dim fecha90dias As String

        fecha90dias = Now.AddDays(-90).ToString("yyyy-MM-dd HH:mm:ss")
        _query = "select IDMerma as ID,Fecha,pro.Descripcion as Producto,mer.Cantidad,(case (pro.Unidad) when  'KILO' then 'GRAMOS' else 'UNIDADES' end) as Unidad,usu.Nombre as [Usuario],mer.Caja from mermas mer inner join usuarios usu  on(mer.IDUsuario=usu.IDUsuario) inner join productos pro on mer.IDProducto=pro.IDProducto where   mer.IDProducto=" & idproducto & " AND Fecha >=convert(datetime,'" & fecha90dias & "') ORDER BY mer.Fecha DESC"

        Dim adp As New SqlServerCe.SqlCeDataAdapter(_query, oBcn._cnn)
        adp.Fill(dat)
        Return dat

    End Function

    ''' <summary>
    ''' Sums Total per month over sales with Estado=1 in the current year, then copies the result
    ''' into a table of month names. Months without sales produce no row. Because the query has no
    ''' ORDER BY, rows keep whatever order the database returns. Example: a row with Mes 3 and Total
    ''' 1500 becomes ("Marzo", 1500).
    ''' </summary>
    Public Function graficoVentasMes() As DataTable
        Dim dat As New DataTable
        Dim datTemp As New DataTable
        Dim año, strmes As String
        Dim mesEntero As Integer

        año = Now.Year

        _query = "select datepart(month,Fecha)  AS Mes,SUM(Total)as Total  from ventas WHERE Estado=1  and datepart(year,Fecha)=" & año & " group by  datepart(year,Fecha), datepart(month,Fecha) "

        Dim adp As New SqlServerCe.SqlCeDataAdapter(_query, oBcn._cnn)
        adp.Fill(datTemp)


        ' The columns are defined before the loop because Rows.Add fills them by position, Mes
        ' first and Total second.
        dat.Columns.Add("Mes", Type.GetType("System.String"))
        dat.Columns.Add("Total", Type.GetType("System.Double"))
        For i As Integer = 0 To datTemp.Rows.Count - 1
            ' The datepart result is converted to Integer by the assignment so that nombreMes can
            ' map it.
            mesEntero = datTemp.Rows(i)("Mes")
            strmes = nombreMes(mesEntero)
            dat.Rows.Add(strmes, datTemp.Rows(i)("Total"))
        Next

        Return dat

    End Function


    ''' <summary>
    ''' Returns raw day numbers with per-day totals of sales with Estado=1 in the current month and
    ''' year. Days without sales are absent, and no ordering is applied.
    ''' </summary>
    Public Function graficoVentasDiaMes() As DataTable
        Dim dat As New DataTable
        Dim anno, mesActual As String

        mesActual = Now.Month
        anno = Now.Year

        _query = "select datepart(day,Fecha)  AS Dia,SUM(Total)as Total from ventas  WHERE Estado=1  and datepart(year,Fecha)=" & anno & " and datepart(month,Fecha)=" & mesActual & "  group by  datepart(year,Fecha), datepart(month,Fecha),datepart(day,Fecha) "

        Dim adp As New SqlServerCe.SqlCeDataAdapter(_query, oBcn._cnn)
        adp.Fill(dat)
        Return dat
    End Function

    ''' <summary>
    ''' Sums Total over sales with Estado=1 and Fiado=0 between the two strings inclusive, and the
    ''' database converts both strings to datetime. When the summed value cannot be parsed, as with
    ''' the null that SUM returns over no rows, the Catch returns 0.
    ''' </summary>
    Public Function totalVentaDesdeHasta(desde As String, hasta As String) As Double
        Dim dat As New DataTable
        _query = "select SUM(Total) as Total from ventas  WHERE  Estado=1 and Fiado=0 and Fecha>= convert(datetime,@desde) and  Fecha <= convert(datetime,@hasta) "

        Dim adp As New SqlServerCe.SqlCeDataAdapter(_query, oBcn._cnn)
        adp.SelectCommand.Parameters.AddWithValue("@desde", If(desde, ""))
        adp.SelectCommand.Parameters.AddWithValue("@hasta", If(hasta, ""))
        adp.Fill(dat)

        If dat.Rows.Count > 0 Then
            Try
                Return Double.Parse(dat.Rows(0)("Total"))

            Catch ex As Exception
                Return 0
            End Try
        End If
    End Function

    ''' <summary>
    ''' Totals purchased quantity over all purchases with Estado=1, with no date window, unlike
    ''' listarComprasProducto. A null sum falls to the Catch and becomes 0.
    ''' </summary>
    Public Function totalCompraxProducto(idproducto As Integer) As Double
        Dim dat As New DataTable
        _query = " select sum(sdetalle.Cantidad) as Total from detalle_compra sdetalle join compras scom on(scom.IDCompra = sdetalle.IDCompra)  where sdetalle.IDProducto = " & idproducto & " And scom.Estado = 1  "

        Dim adp As New SqlServerCe.SqlCeDataAdapter(_query, oBcn._cnn)
        adp.Fill(dat)

        If dat.Rows.Count > 0 Then
            Try
                Return Double.Parse(dat.Rows(0)("Total"))

            Catch ex As Exception
                Return 0
            End Try
        End If

    End Function

    ''' <summary>
    ''' Totals sold quantity over sales with Estado=1. Unlike totalVentaDesdeHasta, fiado sales are
    ''' not excluded.
    ''' </summary>
    Public Function totalVentaxProducto(idproducto As Integer) As Double

        Dim dat As New DataTable
        _query = " select sum(sdet.Cantidad) as Total from detalle_venta sdet join ventas sven on(sven.IDVenta = sdet.IDVenta) where sdet.IDProducto = " & idproducto & " and sven.Estado = 1 "

        Dim adp As New SqlServerCe.SqlCeDataAdapter(_query, oBcn._cnn)
        adp.Fill(dat)

        If dat.Rows.Count > 0 Then
            Try
                Return Double.Parse(dat.Rows(0)("Total"))

            Catch ex As Exception
                Return 0
            End Try
        End If

    End Function
    ''' <summary>
    ''' Totals every merma quantity for the product, with no state or date filter.
    ''' </summary>
    Public Function totalMermaxProducto(idproducto As Integer) As Double

        Dim dat As New DataTable
        _query = " select sum(smer.Cantidad) as Total from mermas smer where smer.IDProducto = " & idproducto

        Dim adp As New SqlServerCe.SqlCeDataAdapter(_query, oBcn._cnn)
        adp.Fill(dat)

        If dat.Rows.Count > 0 Then
            Try
                Return Double.Parse(dat.Rows(0)("Total"))

            Catch ex As Exception
                Return 0
            End Try
        End If

    End Function
    ''' <summary>
    ''' Adds cantidad to CantidadStock, so a negative amount subtracts. Example: stock 10 with
    ''' cantidad -4 leaves 6. Because the return type is Integer, True reaches callers as -1 and
    ''' False as 0. An id that matches no product still returns -1.
    ''' </summary>
    Public Function modificaStock(idproducto As Integer, cantidad As Integer) As Integer

        _query = "update productos set CantidadStock=CantidadStock + " & cantidad & " where IDProducto=" & idproducto


        Dim cmd As New SqlServerCe.SqlCeCommand(_query, oBcn._cnn)
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then oBcn._cnn.Open()
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Lists products that have a StockMinimo above 0 and whose computed stock is at or below that
    ''' minimum, or null. Example with StockMinimo 5: a computed 5 is listed and a computed 6 is
    ''' not. There is no category join, so products without a category still appear. The short
    ''' aliases are Cant and U.
    ''' </summary>
    Public Function listarProductosStockMinimo() As DataTable
        Dim dat As New DataTable

        _query = "select * from ( Select prod.Descripcion, (prod.CantidadStock  + sum(case when t2.Cantidad is null then 0 else t2.Cantidad end ) ) as Cant,(CASE WHEN prod.Unidad ='UNIDAD' THEN 'UNIDADES' WHEN prod.Unidad ='LITRO' THEN 'MILILITROS' ELSE 'GRAMOS' END) AS U,prod.StockMinimo  from productos prod  left join (select IDProducto,sum(Cantidad) as Cantidad from ingreso_salida_rapida ing group by IDProducto) as t2  on t2.IDProducto=prod.IDProducto where StockMinimo > 0 group by prod.IDProducto,prod.Descripcion,prod.Unidad,prod.CantidadStock,prod.StockMinimo) as t0 where t0.Cant < = StockMinimo or Cant is null ORDER BY Descripcion "

        Dim adp As New SqlServerCe.SqlCeDataAdapter(_query, oBcn._cnn)
        adp.Fill(dat)
        Return dat
    End Function

    ''' <summary>
    ''' Records a quick stock movement. The stock queries add these amounts, so a negative cantidad
    ''' lowers the reported stock. The ids and quantity are written as quoted literals that the
    ''' database converts, while fecha and concepto travel as parameters.
    ''' </summary>
    Public Function insertar_ingreso_salida_rapida(idusuario As Integer, idproducto As Integer, cantidad As Integer, fecha As String, concepto As String) As Boolean

        _query = "insert into ingreso_salida_rapida(IDProducto,IDUsuario,Cantidad,Fecha,Concepto)VALUES('" & idproducto & "','" & idusuario & "','" & cantidad & "',@fecha,@concepto)"

        Dim cmd As New SqlServerCe.SqlCeCommand(_query, oBcn._cnn)
        cmd.Parameters.AddWithValue("@fecha", If(fecha, ""))
        cmd.Parameters.AddWithValue("@concepto", If(concepto, ""))
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then oBcn._cnn.Open()
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Builds the optional filters into condicion; the "where 1=1" lets every filter begin with "
    ''' and". An empty date string skips that bound, and a categoria or producto of 0 or less skips
    ''' that filter. The date bounds are widened to the start of fechaDesde's day and the end of
    ''' fechaHasta's day, so both days are fully included.
    ''' </summary>
    Public Function listaMovimientoStock(fechaDesde As String, fechaHasta As String, categoria As Integer, producto As Integer) As DataTable
        Dim dat As New DataTable
        Dim condicion As String
        condicion = ""
        If fechaDesde <> "" Then
            condicion += " and Fecha >=convert(datetime,@fechaDesde + ' 00:00:00')"
        End If
        If fechaHasta <> "" Then
            condicion += " and Fecha <=convert(datetime,@fechaHasta + ' 23:59:59')"
        End If
        If categoria > 0 Then
            condicion += " and p.IDCategoria=" & categoria
        End If
        If producto > 0 Then
            condicion += " and p.IDProducto=" & producto
        End If


        _query = "select u.Cuenta as Usuario,p.Descripcion as Producto,isr.Cantidad,(CASE WHEN p.Unidad ='UNIDAD' THEN 'UNIDADES' WHEN p.Unidad ='LITRO' THEN 'MILILITROS' ELSE 'GRAMOS' END) as Unidad, isr.Fecha,isr.Concepto from ingreso_salida_rapida isr inner join productos p on isr.IDProducto=p.IDProducto inner join usuarios u on isr.IDUsuario=u.IDUsuario where 1=1  " & condicion & " ORDER BY isr.Fecha DESC"

        Dim adp As New SqlServerCe.SqlCeDataAdapter(_query, oBcn._cnn)
        ' These parameters are added under the same tests that put @fechaDesde and @fechaHasta
        ' into condicion, so the query text and its parameters must change together.
        If fechaDesde <> "" Then adp.SelectCommand.Parameters.AddWithValue("@fechaDesde", fechaDesde)
        If fechaHasta <> "" Then adp.SelectCommand.Parameters.AddWithValue("@fechaHasta", fechaHasta)
        adp.Fill(dat)
        Return dat

    End Function

    ''' <summary>
    ''' Maps month numbers 1 to 12 to the Spanish names shown by graficoVentasMes.
    ''' </summary>
    Public Function nombreMes(mes As Integer) As String
        Dim strMes As String

        Select Case mes
            Case 1
                strMes = "Enero"
            Case 2
                strMes = "Febrero"
            Case 3
                strMes = "Marzo"
            Case 4
                strMes = "Abril"
            Case 5
                strMes = "Mayo"
            Case 6
                strMes = "Junio"
            Case 7
                strMes = "Julio"
            Case 8
                strMes = "Agosto"
            Case 9
                strMes = "Septiembre"
            Case 10
                strMes = "Octubre"
            Case 11
                strMes = "Noviembre"
            Case 12
                strMes = "Diciembre"
        End Select
        Return strMes

    End Function

End Class
