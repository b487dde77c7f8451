' Records stock losses (mermas) and lists them. insertarMerma saves the merma row with the current
' user and till number and reads back the highest merma ID. It then posts negative stock movements
' through clsReportes: one for the product and, when clsProductos reports the product as compound,
' one more for each component. The two list functions share one join of mermas, usuarios and
' productos and differ only in their filter. All queries run on the connection held in oBcn, which
' is opened when closed and left open.
Imports System.Data.SqlServerCe
Public Class clsMermas

    ''' <summary>
    ''' Every method shares _query and overwrites it, so it only holds the last statement built.
    ''' </summary>
    Public _query As String = ""
    Public oBcn As New clsConexion

    ''' <summary>
    ''' Returns True once the merma row and its ID are read. Any exception after that, including one
    ''' from the stock movements, turns the result False even though the merma row is already saved.
    ''' </summary>
    Public Function insertarMerma(ByVal idProd As Integer, ByVal cantidad As Integer) As Boolean
        Dim resultado As Boolean
        _query = "insert into mermas(IDProducto,Cantidad,IDUsuario,Caja) values('" & idProd & "'," & cantidad & "," & IDUSUARIO & "," & NROCAJA & ")"
        Dim _cms As New SqlCeCommand(_query, oBcn._cnn)
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            _cms.ExecuteNonQuery()
            Dim lastId As Integer
            ' The highest IDMerma is taken as the ID of the row just inserted and labels the stock
            ' movements, e.g. Merma 42.
            _query = "select max(IDMerma) as IDMerma from mermas "
            Dim _da As New SqlCeDataAdapter(_query, oBcn._cnn)
            Dim _dt As New DataTable
            _da.Fill(_dt)
            lastId = _dt.Rows(0).Item("IDMerma")
            resultado = True

            Dim productos As New clsProductos
            Dim oRepo As New clsReportes
            ' In both branches the product itself is debited by cantidad; the compound branch then
            ' also debits each component.
            If productos.esCompuestoProducto(idProd) = False Then
                'descontando del producto sin componentes
                oRepo.insertar_ingreso_salida_rapida(IDUSUARIO, idProd, cantidad * -1, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), "Merma " & lastId)
            Else
                'descontando del producto compuesto y sus componentes
                oRepo.insertar_ingreso_salida_rapida(IDUSUARIO, idProd, cantidad * -1, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), "Merma " & lastId)

                _query = "select pc.IDProducto,pc.Cantidad,pc.Unidad FROM productos_compuestos pc where pc.IDProductoCompuesto=" & idProd
                Dim _daP As New SqlCeDataAdapter(_query, oBcn._cnn)
                Dim dtProductos As New DataTable
                _daP.Fill(dtProductos)

                ' Each component is debited by cantidad times its per-unit Cantidad, negated: a
                ' merma of 3 of a compound that uses 2 of a component posts -6, labelled Insumo en
                ' Merma plus the merma ID.
                For i = 0 To dtProductos.Rows.Count - 1
                    Dim IDproducto As Integer = dtProductos.Rows(i).Item("IDProducto")
                    Dim cantidadProducto As Integer = cantidad * dtProductos.Rows(i).Item("Cantidad") * -1

                    oRepo.insertar_ingreso_salida_rapida(IDUSUARIO, IDproducto, cantidadProducto, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), "Insumo en Merma " & lastId)
                Next
            End If

        Catch ex As Exception
            resultado = False
        End Try
        Return resultado
    End Function

    Public Function listarMermasProducto(ByVal idproducto As Integer) As DataTable
        Dim dt As New DataTable
        ' Unidad shows GRAMOS for products sold by KILO and UNIDADES otherwise, and rows come
        ' newest first.
        _query = "select IDMerma as ID,Fecha,pro.Descripcion as Producto,mer.Cantidad,(case (pro.Unidad) when  'KILO' then 'GRAMOS' else 'UNIDADES' end) as Unidad,usu.Nombre as [Usuario],mer.Caja from mermas mer " & _
                 "inner join usuarios usu  on(mer.IDUsuario=usu.IDUsuario) " & _
                 "inner join productos pro on mer.IDProducto=pro.IDProducto " & _
                 "where   mer.IDProducto=" & idproducto & "  " & _
                 "ORDER BY mer.Fecha DESC"

        Dim _dab As New SqlCeDataAdapter(_query, oBcn._cnn)
        _dab.Fill(dt)
        Return dt
    End Function

    Public Function listarMermas(ByVal fechaDesde As String, ByVal fechaHasta As String) As DataTable
        Dim dt As New DataTable
        Dim filtro As String = ""
        ' Each bound adds a clause only when given. The 1=1 in the WHERE lets every clause start
        ' with and, and with no bounds all mermas are listed.
        If fechaDesde <> "" Then
            filtro += " and Fecha >=convert(datetime,@fechaDesde)"
        End If
        If fechaHasta <> "" Then
            filtro += " and Fecha <=convert(datetime,@fechaHasta)"
        End If
        _query = "select IDMerma as ID,Fecha,pro.Descripcion as Producto,mer.Cantidad,(case (pro.Unidad) when  'KILO' then 'GRAMOS' else 'UNIDADES' end) as Unidad,usu.Nombre as [Usuario],mer.Caja from mermas mer " & _
                 "inner join usuarios usu  on(mer.IDUsuario=usu.IDUsuario) " & _
                 "inner join productos pro on mer.IDProducto=pro.IDProducto " & _
                 "where   1=1 " & filtro & "  " & _
                 "ORDER BY mer.Fecha DESC"

        Dim _dab As New SqlCeDataAdapter(_query, oBcn._cnn)
        ' Parameters are added under the same tests as their clauses, so each placeholder has a
        ' value. Appending 00:00:00 and 23:59:59 makes both dates cover their whole day.
        If fechaDesde <> "" Then
            _dab.SelectCommand.Parameters.AddWithValue("@fechaDesde", fechaDesde & " 00:00:00")
        End If
        If fechaHasta <> "" Then
            _dab.SelectCommand.Parameters.AddWithValue("@fechaHasta", fechaHasta & " 23:59:59")
        End If
        _dab.Fill(dt)
        Return dt
    End Function


End Class
