' Gives the rest of the program access to products, product categories, offers and the ingredients
' of composed products, all stored in a SQL Server Compact database. Every read builds SQL into
' _query, fills a new DataTable through a SqlCeDataAdapter on the shared connection oBcn._cnn, and
' returns the table. Every write builds an SqlCeCommand on that same connection, opens it if it is
' closed, runs it, and returns True, or False on any exception. Some values travel as command
' parameters while others are concatenated into the SQL text. productoOferta reports through
' fields instead of a return value, so callers read _cant_minima_oferta, _precio_oferta and
' _min_vta_igual after calling it.
Imports System.Data.SqlServerCe
Public Class clsProductos
    ''' <summary>
    ''' Holds the SQL text built by the most recent call; every method overwrites it, so it only
    ''' ever reflects the last query.
    ''' </summary>
    Public _query As String = ""
    ''' <summary>
    ''' Outputs of productoOferta: the minimum quantity and unit price of the offer tier that
    ''' applies, both 0 when none does. They are declared Integer, so database values stored here
    ''' are converted to whole numbers.
    ''' </summary>
    Public _precio_oferta, _cant_minima_oferta As Integer
    ''' <summary>
    ''' Output of productoOferta: True when the chosen tier's MIN_VtaIgual column equals 1.
    ''' </summary>
    Public _min_vta_igual As Boolean
    ''' <summary>
    ''' Connection holder shared by every method; all adapters and commands use its _cnn, and the
    ''' write methods leave it open after opening it.
    ''' </summary>
    Public oBcn As New clsConexion

    ''' <summary>
    ''' Returns every category as IDCategoria and Descripcion, sorted by description. The adapter
    ''' opens and closes the connection itself when it finds it closed.
    ''' </summary>
    Public Function listarCategorias() As DataTable
        Dim dt As New DataTable
        _query = "select IDCategoria,Descripcion FROM categoria_producto order by Descripcion"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Gives the same result as listarCategorias, except that the row whose IDCategoria is 6 is
    ''' left out.
    ''' </summary>
    Public Function listarCategorias2() As DataTable
        Dim dt As New DataTable
        _query = "select IDCategoria,Descripcion FROM categoria_producto WHERE IDCategoria<>6 order by Descripcion"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Looks up one category by ID and returns a table named table1, which is empty when no
    ''' category has that ID. The integer is concatenated into the SQL text.
    ''' </summary>
    Public Function buscaCategoriasID(ByVal id As Integer) As DataTable
        Dim dt As New DataTable("table1")
        _query = "select IDCategoria,Descripcion FROM categoria_producto where IDCategoria=" & id
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Exact-match lookup by description. A null argument is sent as an empty string, so it only
    ''' matches a category whose description is empty.
    ''' </summary>
    Public Function buscaCategoriasDES(ByVal des As String) As DataTable
        Dim dt As New DataTable("table1")
        _query = "select IDCategoria,Descripcion FROM categoria_producto where Descripcion=@des"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.SelectCommand.Parameters.AddWithValue("@des", If(des, ""))
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Returns the full product row for an EAN, with the category name joined in and prices and
    ''' stock under display headers. VentaSinStock, Insumo and Compuesto become SI when 1 and NO
    ''' otherwise. The inner join drops products whose category row does not exist.
    ''' </summary>
    Public Function buscarProductosxEan(ByVal ean As String) As DataTable
        Dim dt As New DataTable
        _query = "select  IDProducto,EAN,P.Descripcion,C.Descripcion AS [Categoria],PVenta AS [P. Venta],IVA,PCompraCIVA as [P. Neto],PorcentajeGanancia AS [Ganancia(%)] ,Unidad,P.IDCategoria,StockMinimo,case VentaSinStock when 1 then 'SI' ELSE 'NO' END AS [V. S/Stock],CantidadStock,case Insumo when 1 then 'SI' ELSE 'NO' END AS [Insumo],case Compuesto when 1 then 'SI' ELSE 'NO' END AS [Compuesto] FROM productos  as P inner join categoria_producto as C on(P.IDCategoria=C.IDCategoria) WHERE P.EAN=@ean"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.SelectCommand.Parameters.AddWithValue("@ean", If(ean, ""))
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Lighter EAN lookup returning only ID, EAN, description and sale price. It has no category
    ''' join, so a product with a missing category is still found.
    ''' </summary>
    Public Function buscarProductoxEan(ByVal ean As String) As DataTable
        Dim dt As New DataTable
        _query = "select IDProducto,EAN,P.Descripcion,PVenta FROM productos  as P  WHERE P.EAN=@ean"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.SelectCommand.Parameters.AddWithValue("@ean", If(ean, ""))
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Returns the same columns as buscarProductosxEan minus Insumo and Compuesto, filtered by a
    ''' category ID passed as a parameter.
    ''' </summary>
    Public Function buscarProductosxCategoria(ByVal idcategoria As String) As DataTable
        Dim dt As New DataTable
        _query = "select  IDProducto,EAN,P.Descripcion,C.Descripcion AS [Categoria],PVenta AS [P. Venta],IVA,PCompraCIVA as [P. Neto],PorcentajeGanancia AS [Ganancia(%)] ,Unidad,P.IDCategoria,StockMinimo,case VentaSinStock when 1 then 'SI' ELSE 'NO' END AS [V. S/Stock],CantidadStock FROM productos  as P inner join categoria_producto as C on(P.IDCategoria=C.IDCategoria) WHERE P.IDCategoria=@idcategoria"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.SelectCommand.Parameters.AddWithValue("@idcategoria", If(idcategoria, ""))
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Returns the IDProducto of the first product with this EAN. When none matches, execution
    ''' reaches the end of the function and VB returns the Integer default of 0, so 0 means not
    ''' found.
    ''' </summary>
    Public Function existeEanProducto(ByVal ean As String) As Integer

        Dim dt As New DataTable
        _query = "select IDProducto FROM productos  WHERE EAN=@ean"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.SelectCommand.Parameters.AddWithValue("@ean", If(ean, ""))
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            Return dt.Rows.Item(0).Item(0)
        End If
    End Function
    ''' <summary>
    ''' Returns True only when the product exists and its Compuesto column is 1; a missing product
    ''' and a plain product both give False.
    ''' </summary>
    Public Function esCompuestoProducto(ByVal idproducto As Integer) As Boolean

        Dim dt As New DataTable
        Dim status As Boolean = False
        _query = "select IDProducto FROM productos  WHERE IDProducto='" & idproducto & "' and Compuesto=1"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            status = True
        End If
        Return status
    End Function
    ''' <summary>
    ''' Returns ID, EAN, description, category name, price, unit and stock for one product.
    ''' </summary>
    Public Function buscarProductosID(ByVal ID As String) As DataTable
        Dim dt As New DataTable
        ' For a String, VB compares Nothing and the empty string as equal, so both skip the query
        ' and return an empty table with no columns.
        If ID <> Nothing Then
            _query = "select IDProducto,EAN,P.Descripcion,C.Descripcion AS Categoria,PVenta,Unidad,CantidadStock FROM productos  as P inner join categoria_producto as C on(P.IDCategoria=C.IDCategoria) WHERE P.IDProducto =@id"
            Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
            da.SelectCommand.Parameters.AddWithValue("@id", ID)
            da.Fill(dt)
        End If
        Return dt
    End Function
    ''' <summary>
    ''' CAT 0, the default, lists all products; any other value filters on that category ID. Both
    ''' branches return the same columns, sorted by product description.
    ''' </summary>
    Public Function listarProductos(Optional ByVal CAT As Integer = 0) As DataTable
        Dim dt As New DataTable
        If CAT = 0 Then
            _query = "select IDProducto,EAN,P.Descripcion,C.Descripcion AS [Categoria],PVenta AS [P. Venta],IVA,PCompraCIVA as [P. Neto],PorcentajeGanancia AS [Ganancia(%)] ,Unidad,P.IDCategoria,StockMinimo,case VentaSinStock when 1 then 'SI' ELSE 'NO' END AS [V. S/Stock],CantidadStock,case Insumo when 1 then 'SI' ELSE 'NO' END AS [Insumo],case Compuesto when 1 then 'SI' ELSE 'NO' END AS [Compuesto] FROM productos  as P inner join categoria_producto as C on(P.IDCategoria=C.IDCategoria) order by P.Descripcion"
        Else
            _query = "select IDProducto,EAN,P.Descripcion,C.Descripcion AS [Categoria],PVenta AS [P. Venta],IVA ,PCompraCIVA as [P. Neto],PorcentajeGanancia AS [Ganancia(%)],Unidad,P.IDCategoria,StockMinimo,case VentaSinStock when 1 then 'SI' ELSE 'NO' END AS [V. S/Stock],CantidadStock,case Insumo when 1 then 'SI' ELSE 'NO' END AS [Insumo],case Compuesto when 1 then 'SI' ELSE 'NO' END AS [Compuesto] FROM productos  as P inner join categoria_producto as C on(P.IDCategoria=C.IDCategoria) WHERE P.IDCategoria=" & CAT & " order by P.Descripcion"
        End If

        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Returns ID, EAN and description of the products whose Insumo column is 1, in no set order.
    ''' </summary>
    Public Function listarCboProductosIngredientes() As DataTable
        Dim dt As New DataTable
        _query = "select IDProducto,EAN,P.Descripcion FROM productos  as P where Insumo=1"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Lists the ingredient rows of one composed product. Each productos_compuestos row whose
    ''' IDProductoCompuesto matches is joined to productos on IDProducto to show the ingredient's
    ''' description with its quantity and unit. IDCompuesto is the row key that
    ''' modificaProductoACompuesto and eliminaProductoCompuesto take.
    ''' </summary>
    Public Function listarProductosCompuestosxIDProductoCompuesto(ByVal idproductocompuesto As Integer) As DataTable
        Dim dt As New DataTable
        _query = "select pc.IDCompuesto,p.IDProducto,p.Descripcion,pc.Cantidad,pc.Unidad FROM productos_compuestos pc inner join productos p on (pc.IDProducto=p.IDProducto) where pc.IDProductoCompuesto=" & idproductocompuesto
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Unlike the on-screen listings, this adds the pre-tax purchase price PCompraSIVA and keeps
    ''' Compuesto and Insumo as raw values instead of SI/NO; it has no ID column.
    ''' </summary>
    Public Function listarProductosExportar() As DataTable
        Dim dt As New DataTable
        'Exportacion de productos
        _query = "select EAN,P.Descripcion,C.Descripcion AS [Categoria],PVenta AS [P. Venta],PCompraSIVA as [P. Bruto],IVA ,PCompraCIVA as [P. Neto],Unidad,StockMinimo,CantidadStock,Compuesto,Insumo FROM productos  as P inner join categoria_producto as C on(P.IDCategoria=C.IDCategoria) WHERE 1=1 order by P.Descripcion"

        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' With no EAN it lists every offer row joined to its product; with an EAN it lists only that
    ''' product's offers. A product with several offers appears once per offer, and Activo is not
    ''' checked here, so inactive offers are included.
    ''' </summary>
    Public Function listarProductosconOferta(Optional ByVal EAN As String = "") As DataTable
        Dim dt As New DataTable
        If EAN = "" Then
            _query = "select p.EAN,p.Descripcion,MIN_Vta as [Cantidad],P_Unid_Oferta as [PrecioUnidad], p.IDProducto,ofe.IDOferta,ofe.MIN_VtaIgual as[Igual] FROM productos p inner join ofertas ofe on p.IDProducto=ofe.IDProducto order by p.Descripcion"
        Else
            _query = " select P.EAN,P.Descripcion,MIN_Vta as [Cantidad],P_Unid_Oferta as [PrecioUnidad],P.IDProducto,ofe.IDOferta,ofe.MIN_VtaIgual as[Igual] FROM productos  as P inner join ofertas ofe on P.IDProducto=ofe.IDProducto  where EAN=@ean order by P.Descripcion"
        End If
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        ' The parameter is added only when the chosen SQL contains @ean.
        If EAN <> "" Then
            da.SelectCommand.Parameters.AddWithValue("@ean", EAN)
        End If
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Returns the offers for one product ID, with the same columns as listarProductosconOferta;
    ''' the integer is written into the SQL as a quoted literal.
    ''' </summary>
    Public Function listarProductosconOfertaxId(ByVal idproducto As Integer) As DataTable
        Dim dt As New DataTable

        _query = " select P.EAN,P.Descripcion,MIN_Vta as [Cantidad],P_Unid_Oferta as [PrecioUnidad],P.IDProducto,ofe.IDOferta,ofe.MIN_VtaIgual as[Igual] FROM productos  as P inner join ofertas ofe on P.IDProducto=ofe.IDProducto  where ofe.IDProducto='" & idproducto & "' order by P.Descripcion"

        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Returns a single-row table holding the product with the highest IDProducto, or an empty
    ''' table when there are no products.
    ''' </summary>
    Public Function ultimoProducto() As DataTable
        Dim dt As New DataTable
        _query = "select top(1) IDProducto,EAN,P.Descripcion from productos as P order by IDProducto DESC  "
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Counts the products. If reading or converting the Total cell throws, the exception is
    ''' swallowed and 0 is returned.
    ''' </summary>
    Public Function totalProductos() As Integer
        Dim dt As New DataTable
        _query = "select count(IDProducto) as Total from productos   "
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            Try
                Return dt.Rows(0).Item("Total")
            Catch ex As Exception

            End Try
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Inserts a product and returns True on success or False on any exception. Prices are first
    ''' normalized by dosDecimales and written as quoted text, while category, stock and flag values
    ''' are concatenated as numbers. Only EAN, description and unit go through parameters, each with
    ''' null turned into an empty string.
    ''' </summary>
    Public Function insertarProducto(ByVal EAN As String, ByVal DESCRIPCION As String, ByVal CATEGORIA As Integer, ByVal PRECIO_BRUTO As Double, ByVal PRECIO_NETO As Double, ByVal PRECIO_VENTA As Double, ByVal unid As String, ByVal IVA As Integer, ByVal GANANCIA As Integer, ByVal STOCKMINIMO As Integer, ByVal VENTASINSTOCK As Integer, ByVal cantidadstock As Integer, ByVal compuesto As Integer, ByVal insumo As Integer) As Boolean
        Dim Bruto As String = dosDecimales(PRECIO_BRUTO)
        Dim Neto As String = dosDecimales(PRECIO_NETO)
        Dim Precio As String = dosDecimales(PRECIO_VENTA)
        ' IDUSUARIO is not an argument; whatever value it holds when this runs is stored in the
        ' IDUsuario column.
        _query = "insert into productos(EAN,Descripcion,IDCategoria,PCompraSIVA,IVA,PCompraCIVA,PorcentajeGanancia,PVenta,Unidad,StockMinimo,VentaSinStock,IDUsuario,CantidadStock,Compuesto,Insumo) values(@ean,@descripcion," & CATEGORIA & ",'" & Bruto & "','" & IVA & "','" & Neto & "','" & GANANCIA & "','" & Precio & "',@unid," & STOCKMINIMO & "," & VENTASINSTOCK & "," & IDUSUARIO & "," & cantidadstock & "," & compuesto & "," & insumo & ")"
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn)
        cmd.Parameters.AddWithValue("@ean", If(EAN, ""))
        cmd.Parameters.AddWithValue("@descripcion", If(DESCRIPCION, ""))
        cmd.Parameters.AddWithValue("@unid", If(unid, ""))
        Try
            ' The connection is opened only when closed and is not closed afterwards, so it stays
            ' open for later calls on oBcn.
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Adds an offer tier: minimum quantity minvta, unit price precio_unidad, and the MIN_VtaIgual
    ''' flag that productoOferta reads back. Activo is not set by this insert.
    ''' </summary>
    Public Function insertarProductoOferta(ByVal idproducto As Integer, ByVal minvta As Integer, ByVal precio_unidad As Integer, ByVal cantidadporigual As Integer) As Boolean
        _query = "insert into ofertas(IDProducto,MIN_Vta,P_Unid_Oferta,MIN_VtaIgual) values('" & idproducto & "','" & minvta & "'," & precio_unidad & "," & cantidadporigual & ")"
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn)
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Rewrites every column of the offer with the given IDOferta. An unknown ID updates nothing
    ''' and still returns True, since ExecuteNonQuery does not throw when zero rows change.
    ''' </summary>
    Public Function modificarProductoOferta(ByVal idoferta As Integer, ByVal idproducto As Integer, ByVal minvta As Integer, ByVal precio_unidad As Integer, ByVal cantidadporigual As Integer) As Boolean
        _query = "update ofertas set IDProducto='" & idproducto & "',MIN_Vta='" & minvta & "',P_Unid_Oferta=" & precio_unidad & ",MIN_VtaIgual=" & cantidadporigual & " where IDOferta=" & idoferta & ""
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn)
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Adds a category with the given description; no duplicate check is made here.
    ''' </summary>
    Public Function insertarCategoria(ByVal CATEGORIA As String) As Boolean
        _query = "insert into categoria_producto (Descripcion)VALUES(@categoria)"

        Dim cmd As New SqlCeCommand(_query, oBcn._cnn)
        cmd.Parameters.AddWithValue("@categoria", If(CATEGORIA, ""))
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Renames a category: the ID is concatenated into the SQL and the new description is a
    ''' parameter.
    ''' </summary>
    Public Function modificarCategoria(ByVal idcategoria As Integer, ByVal categoria As String) As Boolean
        _query = "update categoria_producto set Descripcion=@categoria where IDCategoria=" & idcategoria & ""
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn)
        cmd.Parameters.AddWithValue("@categoria", If(categoria, ""))
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Deletes a category by ID. Products that still point at it drop out of every listing that
    ''' inner joins categoria_producto. If the database refuses the delete, False is returned.
    ''' </summary>
    Public Function eliminaCategoria(ByVal id As Integer) As Boolean
        _query = "delete from categoria_producto where IDCategoria=" & id & ""
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn)
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes a product in two steps on the same connection: first its rows in
    ''' ingreso_salida_rapida, then the product itself. No transaction wraps the two, so a failure
    ''' in the second delete leaves the first one done and returns False. Offers and
    ''' composed-product rows of the product are not touched.
    ''' </summary>
    Public Function eliminaProductoID(ByVal id As String) As Boolean
        Dim sql As String = "delete from ingreso_salida_rapida where IDProducto=@id"
        _query = "delete from productos where IDProducto=@id"
        Dim cmd As New SqlCeCommand(sql, oBcn._cnn)
        cmd.Parameters.AddWithValue("@id", If(id, ""))
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            cmd.ExecuteNonQuery()
            Dim cmd2 As New SqlCeCommand(_query, oBcn._cnn)
            cmd2.Parameters.AddWithValue("@id", If(id, ""))
            cmd2.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns products for a selection list, keeping only rows with Insumo=0. A categ of 0 or
    ''' below means all categories.
    ''' </summary>
    Public Function listarcomboProducto(Optional ByVal categ As Integer = 0) As DataTable
        Dim dt As New DataTable
        If categ > 0 Then
            _query = "select IDProducto,Descripcion FROM productos where IDCategoria=" & categ & " and Insumo=0 order by Descripcion asc"
        Else
            _query = "select IDProducto,Descripcion FROM productos where  Insumo=0 order by Descripcion asc"
        End If
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)
        Return dt
    End Function
    Public Function listarcomboProductomtodos(Optional ByVal categ As Integer = 0) As DataTable
        Dim dt As New DataTable
        If categ > 0 Then
            _query = "select 0 as IDProducto,'Todos' as Descripcion union select IDProducto,Descripcion FROM productos where IDCategoria=" & categ & " order by Descripcion asc"
        Else
            _query = "select 0 as IDProducto,'Todos' as Descripcion union select IDProducto,Descripcion FROM productos order by Descripcion asc"
        End If
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)
        Return dt
    End Function
    Public Function listarcomboCategoriasmtodos() As DataTable
        Dim dt As New DataTable
        _query = "select 0 as IDCategoria,'Todos' as Descripcion union select IDCategoria,Descripcion FROM categoria_producto order by Descripcion asc"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Updates every editable column of the product identified by id, taking the same values as
    ''' insertarProducto except that IDUsuario is left unchanged. Here the normalized prices go into
    ''' the SQL unquoted, so they rely on dosDecimales giving a dot as the decimal separator, while
    ''' the integer columns are written as quoted literals.
    ''' </summary>
    Public Function actualizaProducto(ByVal id As String, ByVal EAN As String, ByVal DESCRIPCION As String, ByVal CATEGORIA As Integer, ByVal PRECIO_BRUTO As Double, ByVal PRECIO_NETO As Double, ByVal PRECIO_VENTA As Double, ByVal unid As String, ByVal IVA As Integer, ByVal GANANCIA As Integer, ByVal STOCKMINIMO As Integer, ByVal VENTASINSTOCK As Integer, ByVal cantstock As Integer, ByVal compuesto As Integer, ByVal insumo As Integer) As Boolean
        Dim Bruto As String = dosDecimales(PRECIO_BRUTO)
        Dim Neto As String = dosDecimales(PRECIO_NETO)
        Dim Precio As String = dosDecimales(PRECIO_VENTA)
        _query = "update productos set EAN=@ean,Descripcion=@descripcion,IDCategoria=" & CATEGORIA & ",PCompraSIVA=" & Bruto & ",PCompraCIVA=" & Neto & ",PVenta=" & Precio & ",Unidad=@unid,IVA='" & IVA & "',PorcentajeGanancia='" & GANANCIA & "',StockMinimo='" & STOCKMINIMO & "',VentaSinStock='" & VENTASINSTOCK & "',CantidadStock='" & cantstock & "',Compuesto='" & compuesto & "',Insumo='" & insumo & "' where IDProducto=@id"
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn)
        cmd.Parameters.AddWithValue("@ean", If(EAN, ""))
        cmd.Parameters.AddWithValue("@descripcion", If(DESCRIPCION, ""))
        cmd.Parameters.AddWithValue("@unid", If(unid, ""))
        cmd.Parameters.AddWithValue("@id", If(id, ""))
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Finds the offer tier that applies to selling cantvende units of a product and stores it in
    ''' the public fields. The declared return type is Object and nothing is returned. Only rows
    ''' with Activo=1 count.
    ''' </summary>
    Public Function productoOferta(ByVal idproducto As Integer, ByVal cantvende As Integer)
        Dim dt As New DataTable
        ' Resets the fields first, so a product with no applicable tier reports 0, 0 and False
        ' rather than the previous call's result.
        _min_vta_igual = False
        _cant_minima_oferta = 0
        _precio_oferta = 0

        _query = "select MIN_Vta,P_Unid_Oferta,MIN_VtaIgual from ofertas where IDProducto=" & idproducto & "  and Activo=1 order by MIN_Vta "
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)
        If (dt.Rows.Count > 0) Then
            ' Tiers come sorted by MIN_Vta ascending, and the loop keeps the last one whose
            ' MIN_Vta is not above cantvende. For example, with tiers of 3 units at 90 and 6 at 80
            ' and cantvende 5, the first tier sets 3 and 90; the second has 6 > 5 and stops the
            ' loop, so the result is 3 and 90. With cantvende 2 the loop stops at once and the
            ' fields stay 0.
            For index = 0 To dt.Rows.Count - 1 Step 1
                If dt.Rows(index).Item("MIN_Vta") > cantvende Then
                    Exit For
                End If
                If dt.Rows(index).Item("MIN_VtaIgual") = 1 Then
                    _min_vta_igual = True
                Else
                    _min_vta_igual = False
                End If
                _cant_minima_oferta = dt.Rows(index).Item("MIN_Vta")
                _precio_oferta = dt.Rows(index).Item("P_Unid_Oferta")
            Next
        Else
            _cant_minima_oferta = 0
            _precio_oferta = 0
        End If
    End Function
    ''' <summary>
    ''' Deletes one offer by IDOferta; the integer is written as a quoted literal.
    ''' </summary>
    Public Function eliminaOferta(ByVal idoferta As Integer) As Boolean
        _query = "delete from ofertas where IDOferta='" & idoferta & "'"
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn)
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Adds idproductoadd as an ingredient of the composed product with the given quantity and
    ''' unit. The two IDs are quoted literals, while the quantity goes as a Double parameter, so no
    ''' culture formatting touches its decimals. No check is made for an ingredient already present;
    ''' existeProductoenCompuesto answers that.
    ''' </summary>
    Public Function agregaProductoACompuesto(ByVal idproductocompuesto As Integer, ByVal idproductoadd As Integer, ByVal cantidad As Double, ByVal unidad As String) As Boolean
        _query = "insert into productos_compuestos(IDProducto,IDProductoCompuesto,Cantidad,Unidad) values('" & idproductoadd & "','" & idproductocompuesto & "',@cantidad,@unidad)"
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn)
        cmd.Parameters.AddWithValue("@cantidad", cantidad)
        cmd.Parameters.AddWithValue("@unidad", If(unidad, ""))
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Changes the product, quantity and unit held by one ingredient row, found by IDCompuesto; the
    ''' composed product the row belongs to stays the same.
    ''' </summary>
    Public Function modificaProductoACompuesto(ByVal idcompuesto As Integer, ByVal idproductoadd As Integer, ByVal cantidad As Double, ByVal unidad As String) As Boolean
        _query = "update productos_compuestos set IDProducto='" & idproductoadd & "',Cantidad=@cantidad, Unidad=@unidad where IDCompuesto=" & idcompuesto & ""
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn)
        cmd.Parameters.AddWithValue("@cantidad", cantidad)
        cmd.Parameters.AddWithValue("@unidad", If(unidad, ""))
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Removes one ingredient row by IDCompuesto.
    ''' </summary>
    Public Function eliminaProductoCompuesto(ByVal idcompuesto As Integer) As Boolean
        _query = "delete from productos_compuestos  where IDCompuesto=" & idcompuesto & ""
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn)
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the IDCompuesto of the row linking this ingredient to this composed product, or 0
    ''' when there is none, because idcompuesto starts at its default of 0.
    ''' </summary>
    Public Function existeProductoenCompuesto(ByVal idproductocompuesto As Integer, ByVal idproducto As Integer) As Integer
        Dim dt As New DataTable
        Dim idcompuesto As Integer
        _query = "select IDCompuesto from productos_compuestos where IDProductoCompuesto= " & idproductocompuesto & " and IDProducto=" & idproducto
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            idcompuesto = dt.Rows.Item(0).Item("IDCompuesto")
        End If
        Return idcompuesto
    End Function
    ''' <summary>
    ''' Rounds to two decimals and returns text with a dot as the decimal separator, for use inside
    ''' SQL. For example, in a culture whose decimal separator is a comma, 3.14159 gives the
    ''' FormatNumber text 3,14, which converts back to the Double 3.14; its ToString is 3,14 and the
    ''' replace yields 3.14.
    ''' </summary>
    Public Function dosDecimales(ByVal numero As Double) As String
        ' FormatNumber returns text, which may include group separators; assigning it to a Double
        ' parses it back using the current culture.
        Dim numero2 As Double = FormatNumber(numero, 2)
        Dim reemplazo = numero2.ToString().Replace(",", ".")
        Return reemplazo
    End Function

End Class
