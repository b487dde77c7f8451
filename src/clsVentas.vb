' Sales data access over a SQL Server Compact database: it lists and exports sales, credit sales
' (fiado) and line costs, records a sale with its detail lines, payment rows and stock movements,
' and handles customer payments (abonos) and fiscal numbering. Every query runs on the one
' connection held by oBcn; selects fill a new DataTable, while writes open that connection when it
' is closed and leave it open. A sale is recorded in this order: insertaVenta picks its numbers
' through ultimaVenta and nroFiscalSiguiente, inserts the header, finds the new IDVenta with
' getIDVentaxFolio, then calls insertaDetalleVenta for the grid lines and insertaVentaTipoPago for
' each payment method. Stock movements are tagged 'Venta <id>' and 'Insumo Venta <id>', and
' eliminaVenta and eliminaDetalleVenta find them again by those texts. Most methods overwrite the
' shared _query field with the SQL they run.
Imports System.Data.SqlServerCe
Public Class clsVentas

    ''' <summary>
    ''' Holds the SQL of the last statement built by any method of this instance; it is rebuilt
    ''' before each use, so it only reflects the most recent call.
    ''' </summary>
    Public _query As String = ""
    ''' <summary>
    ''' Each instance owns its own clsConexion, and its _cnn connection serves every query here.
    ''' DataAdapter.Fill opens and closes it when it is closed, while the write methods open it and
    ''' never close it.
    ''' </summary>
    Public oBcn As New clsConexion
    ''' <summary>
    ''' Fiscal number chosen by the last insertaVenta call: nroFiscalSiguiente's result when
    ''' IMPFISCAL is set, otherwise 0. It is stored in the new sale's NroDocFiscal column.
    ''' </summary>
    Public _nrodocfiscal As Integer

    ''' <summary>
    ''' Lists active credit sales (Estado=1, Fiado=1), newest first; the Fiado=1 filter means Estado
    ''' always shows DEBE. Each empty argument drops its filter, so three empty strings return every
    ''' active credit sale.
    ''' </summary>
    Function listaFiados(ByVal usuario As String, ByVal fechaDesde As String, ByVal fechaHasta As String) As DataTable

        Dim dt = New DataTable
        Dim condicion = ""

        ' Filters start with 'and' because they are appended after the fixed WHERE clause; usuario
        ' is matched against the account column Cuenta, not the user's display name.
        If usuario <> "" Then
            condicion &= " and usu.Cuenta=@usuario"
        End If

        If fechaDesde <> "" Then
            ' A time is appended to each date string inside the SQL, so the range takes in whole
            ' days, from 00:00:00 through 23:59:59. The strings must be in a form the database's
            ' convert to datetime accepts.
            condicion &= " and Fecha >=convert(datetime,@fechaDesde + ' 00:00:00')"
        End If

        If fechaHasta <> "" Then
            condicion &= " and Fecha <=convert(datetime,@fechaHasta + ' 23:59:59')"
        End If

        _query = "select ven.IDVenta,cl.Nombre as Cliente,NROFolio, ven.Total , Fecha,usu.Nombre as [Usuario],ven.Caja ,(case ven.Fiado when 1 then 'DEBE' else 'PAGÓ' end) as Estado from ventas ven  inner join clientes cl on(cl.IDCliente=ven.IDCliente) inner join usuarios usu  on(ven.IDUsuario=usu.IDUsuario) where ven.Estado=1 and ven.Fiado=1 " & condicion & " ORDER BY ven.Fecha DESC"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        ' Each parameter is added only when its clause was appended above; the two conditions must
        ' stay paired so the SQL and its parameters match.
        If usuario <> "" Then da.SelectCommand.Parameters.AddWithValue("@usuario", usuario)
        If fechaDesde <> "" Then da.SelectCommand.Parameters.AddWithValue("@fechaDesde", fechaDesde)
        If fechaHasta <> "" Then da.SelectCommand.Parameters.AddWithValue("@fechaHasta", fechaHasta)
        da.Fill(dt)

        Return dt
    End Function

    ''' <summary>
    ''' Same filters as listaFiados, but for paid sales (Fiado=0). The join with ventas_tipopago
    ''' gives one row per payment row, so a sale paid with cash and card appears twice, and its
    ''' Total column is that row's Monto rather than the sale total.
    ''' </summary>
    Function listaVentas(ByVal usuario As String, ByVal fechaDesde As String, ByVal fechaHasta As String) As DataTable

        Dim dt = New DataTable
        Dim condicion = ""

        If usuario <> "" Then
            condicion &= " and usu.Cuenta=@usuario"
        End If

        If fechaDesde <> "" Then
            condicion &= " and Fecha >=convert(datetime,@fechaDesde + ' 00:00:00')"
        End If

        If fechaHasta <> "" Then
            condicion &= " and Fecha <=convert(datetime,@fechaHasta + ' 23:59:59')"
        End If

        ' SIMBOLOM goes into the PagaCon column header, so that column's name changes with the
        ' global's value; callers that read it by name must build the same text.
        _query = "select ven.IDVenta,cl.Nombre as Cliente,NROFolio,vtp.Monto as[Total], Fecha,usu.Nombre as [Usuario],ven.Caja ,ven.PagaCon as [Paga con(" & SIMBOLOM & ")],tpa.Nombre as[Tipo Pago] ,(case ven.Externa when 1 then 'SI' else 'NO' end) as Externa,ven.Recargo,ven.Observacion,ven.IDAtencion from ventas ven inner join ventas_tipopago vtp on(vtp.IDVenta=ven.IDVenta) inner join tipopago tpa on(vtp.IDTipoPago=tpa.IDTipoPago) inner join clientes cl on(cl.IDCliente=ven.IDCliente) inner join usuarios usu  on(ven.IDUsuario=usu.IDUsuario) where ven.Estado=1 and ven.Fiado=0   " & condicion & " ORDER BY ven.Fecha DESC"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        If usuario <> "" Then da.SelectCommand.Parameters.AddWithValue("@usuario", usuario)
        If fechaDesde <> "" Then da.SelectCommand.Parameters.AddWithValue("@fechaDesde", fechaDesde)
        If fechaHasta <> "" Then da.SelectCommand.Parameters.AddWithValue("@fechaHasta", fechaHasta)
        da.Fill(dt)

        Return dt
    End Function


    ''' <summary>
    ''' Export at line level: one row per detail line and payment row of every active sale, credit
    ''' or not. A sale with 3 lines and 2 payment rows gives 6 rows, and the Fiado column shows SI
    ''' or NO.
    ''' </summary>
    Function listaVentasExportar(ByVal usuario As String, ByVal fechaDesde As String, ByVal fechaHasta As String) As DataTable

        Dim dt = New DataTable
        Dim condicion = ""

        If usuario <> "" Then
            condicion &= " and usu.Cuenta=@usuario"
        End If

        If fechaDesde <> "" Then
            condicion &= " and Fecha >=convert(datetime,@fechaDesde + ' 00:00:00')"
        End If

        If fechaHasta <> "" Then
            condicion &= " and Fecha <=convert(datetime,@fechaHasta + ' 23:59:59')"
        End If

        _query = " select cl.Nombre as Cliente,usu.Nombre as Vendedor,ven.IDVenta,ven.Fecha,pro.EAN,pro.Descripcion as Producto,pro.Unidad,dven.Precio,dven.Cantidad,dven.Subtotal,dven.Descuento,dven.Importe,tpa.Nombre as TipoPago,   (case ven.Fiado when 1 then 'SI' else 'NO' end) as Fiado from ventas ven inner join ventas_tipopago vtp on(vtp.IDVenta=ven.IDVenta)  inner join detalle_venta dven on ven.IDVenta=dven.IDVenta inner join productos pro on pro.IDProducto=dven.IDProducto inner join tipopago tpa on(vtp.IDTipoPago=tpa.IDTipoPago)  inner join clientes cl on(cl.IDCliente=ven.IDCliente) inner join usuarios usu  on(ven.IDUsuario=usu.IDUsuario) where ven.Estado=1  " & condicion & " ORDER BY ven.Fecha DESC"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        If usuario <> "" Then da.SelectCommand.Parameters.AddWithValue("@usuario", usuario)
        If fechaDesde <> "" Then da.SelectCommand.Parameters.AddWithValue("@fechaDesde", fechaDesde)
        If fechaHasta <> "" Then da.SelectCommand.Parameters.AddWithValue("@fechaHasta", fechaHasta)
        da.Fill(dt)

        Return dt
    End Function

    ''' <summary>
    ''' Sums the purchase cost of the detail lines of paid, active sales in the filtered range. Each
    ''' line costs Cantidad × PCompraCIVA, divided by 1000 for KILO products, minus the line's
    ''' Descuento: 500 of a KILO product at 2000 with a discount of 50 gives 500 × 2000 / 1000 − 50
    ''' = 950.
    ''' </summary>
    Function costoVenta(ByVal usuario As String, ByVal fechaDesde As String, ByVal fechaHasta As String) As Double

        Dim dt = New DataTable
        Dim condicion = ""

        If usuario <> "" Then
            condicion &= " and usu.Cuenta=@usuario"
        End If

        If fechaDesde <> "" Then
            condicion &= " and Fecha >=convert(datetime,@fechaDesde + ' 00:00:00')"
        End If

        If fechaHasta <> "" Then
            condicion &= " and Fecha <=convert(datetime,@fechaHasta + ' 23:59:59')"
        End If

        _query = "select (d.Cantidad * pro.PCompraCIVA / (case (pro.Unidad) when  'KILO' then 1000 else 1 end ) - d.Descuento) as Costo  from ventas ven INNER JOIN detalle_venta d on(ven.IDVenta=d.IDVenta) INNER JOIN productos pro on(pro.IDProducto=d.IDProducto) inner join clientes cl on(cl.IDCliente=ven.IDCliente) inner join usuarios usu  on(ven.IDUsuario=usu.IDUsuario) where ven.Estado=1 and ven.Fiado=0   " & condicion & " ORDER BY ven.Fecha DESC"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        If usuario <> "" Then da.SelectCommand.Parameters.AddWithValue("@usuario", usuario)
        If fechaDesde <> "" Then da.SelectCommand.Parameters.AddWithValue("@fechaDesde", fechaDesde)
        If fechaHasta <> "" Then da.SelectCommand.Parameters.AddWithValue("@fechaHasta", fechaHasta)
        da.Fill(dt)

        ' With no lines SUM gives DBNull, so the cost is 0.
        Dim costoTotal As Double = If(dt.Rows.Count > 0, dt.Compute("SUM(Costo)", ""), 0)

        Return costoTotal
    End Function
    ''' <summary>
    ''' Returns the lines of one active sale with the same cost formula as costoVenta and a unit
    ''' label: GRAMOS for KILO products, UNIDADES otherwise. It does not filter on Fiado, and an
    ''' unknown or deactivated idventa gives an empty table. The money column names include
    ''' SIMBOLOM.
    ''' </summary>
    Function detalleVenta(ByVal idventa As Integer) As DataTable

        Dim dt = New DataTable

        _query = "select ven.IDVenta,pro.Descripcion as Producto,d.Cantidad,(case (pro.Unidad) when  'KILO' then  'GRAMOS' else 'UNIDADES' end) as Unidad ,d.Precio as [Precio(" & SIMBOLOM & ")],d.Subtotal as [Subtotal(" & SIMBOLOM & ")],d.Descuento as [Descuento(" & SIMBOLOM & ")],d.Importe as [Importe(" & SIMBOLOM & ")],(d.Cantidad * pro.PCompraCIVA / (case (pro.Unidad) when  'KILO' then 1000 else 1 end ) - d.Descuento) as Costo,pro.IDProducto from ventas ven INNER JOIN detalle_venta d on(ven.IDVenta=d.IDVenta) INNER JOIN productos pro on(pro.IDProducto=d.IDProducto) inner join usuarios usu  on(ven.IDUsuario=usu.IDUsuario) where ven.Estado=1  and ven.IDVenta=" & idventa & "   ORDER BY ven.Fecha DESC"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)

        Return dt
    End Function



    ''' <summary>
    ''' Next folio. In fiscal mode it is the highest NroDocFiscal + 1. When that is 0, or there
    ''' are no sales, it is NroIniVale + 1, or 1 with no company row. Otherwise it is the highest
    ''' IDVenta + 1, or 1 on an empty table.
    ''' </summary>
    Function ultimaVenta(ByVal fiscal As Boolean) As Long
        Dim dt = New DataTable

        If fiscal = True Then

            _query = "select top(1) NroDocFiscal as IDVenta,NROFolio from ventas order by NroDocFiscal DESC   "
            Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
            da.Fill(dt)

            ' The value set here is kept only when the highest NroDocFiscal is not 0; otherwise
            ' the block below replaces it.
            If dt.Rows.Count > 0 Then ultimaVenta = dt.Rows(0)("IDVenta") + 1

            ' OrElse short-circuits, so Rows(0) is read only when a row exists; with And, an empty
            ' table would throw here.
            If dt.Rows.Count = 0 OrElse dt.Rows(0)("IDVenta") = 0 Then
                ' After reseteaFiscal every NroDocFiscal is 0, so numbering restarts from the
                ' company's NroIniVale: with NroIniVale 500 the next folio is 501.
                _query = "select NroIniVale as IDVenta from empresa   where IDEmpresa=1   "
                dt = New DataTable
                Dim da1 As New SqlCeDataAdapter(_query, oBcn._cnn)
                da1.Fill(dt)

                If dt.Rows.Count > 0 Then
                    ultimaVenta = dt.Rows(0)("IDVenta") + 1
                Else
                    ultimaVenta = 1
                End If

            End If

        Else

            ' Non-fiscal folios follow the highest IDVenta of any Estado, so deactivated sales
            ' still count: a highest IDVenta of 88 gives 89.
            _query = "select top(1) IDVenta,NROFolio from ventas order by IDVenta DESC   "
            Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
            da.Fill(dt)

            If dt.Rows.Count > 0 Then
                ultimaVenta = dt.Rows(0)("IDVenta") + 1
            Else
                ultimaVenta = 1
            End If
        End If

        Return ultimaVenta

    End Function

    ''' <summary>
    ''' Returns the next fiscal document number. A positive NROVALEFISCAL is returned as it is,
    ''' without touching the database; insertaVenta sets that global back to 0 once a stored sale is
    ''' found by folio, so later calls read the table again.
    ''' </summary>
    Function nroFiscalSiguiente() As Integer
        Dim dt = New DataTable

        If NROVALEFISCAL > 0 Then
            Return NROVALEFISCAL
        End If

        ' MAX always returns one row. On an empty table its value is DBNull, so the conversion
        ' below throws and the Catch makes the result 1.
        _query = "select max(NroDocFiscal) as nro  from Ventas  "
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)


        If dt.Rows.Count > 0 Then
            Try
                nroFiscalSiguiente = dt.Rows(0)("nro")

                ' A maximum of 0 happens after reseteaFiscal, and the count then continues from
                ' NroIniVale, or from 0 when the company row is missing. For example, NroIniVale
                ' 1000 gives 1001, and a maximum of 57 gives 58.
                If nroFiscalSiguiente = 0 Then
                    'buscamos nro inicio de fiscal
                    nroFiscalSiguiente = getNroInicioFiscal()
                End If

                nroFiscalSiguiente += 1
            Catch ex As Exception
                nroFiscalSiguiente = 1
            End Try
        End If

        Return nroFiscalSiguiente

    End Function

    ''' <summary>
    ''' Returns every sale with the given folio, whatever its Estado; Nothing is sent as an empty
    ''' string.
    ''' </summary>
    Function buscaFolio(ByVal nroFolio As String) As DataTable

        Dim dt = New DataTable

        _query = "select  IDVenta,NROFolio from ventas where NROFolio=@folio"

        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.SelectCommand.Parameters.AddWithValue("@folio", If(nroFolio, ""))
        da.Fill(dt)

        Return dt
    End Function


    ''' <summary>
    ''' Soft delete: Estado=0 hides the sale from every list and total here that filters on
    ''' Estado=1, while its detail lines, payment rows and stock movements stay. It returns False on
    ''' any exception, and True even when no row has that id.
    ''' </summary>
    Function desactivaVenta(ByVal id As Integer) As Boolean
        _query = "UPDATE ventas" & " SET Estado=0 WHERE" & " IDVenta=" & id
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
    ''' Stores a complete sale. It returns True only when the header was inserted, found again by
    ''' folio, and every grid line was stored. The result of each payment row insert is not checked,
    ''' and an exception at any step returns False without undoing rows already written.
    ''' </summary>
    Function insertaVenta(ByVal idcliente As Integer, ByVal idusuario As Integer, ByVal folio As String, ByVal total As Double, ByVal tipodoc As Integer, ByVal pagaCon As Double, ByVal fiado As Integer, ByVal efectivo As Double, ByVal tcredito As Double, ByVal tdebito As Double, ByVal recargodespacho As Double, ByVal vtaexterna As Integer, ByVal observaciondespacho As String, ByVal desde As String, idatencion As Integer) As Boolean

        Dim cmd As New SqlCeCommand, fechaPago As String, idventa As Integer = 0

        ' For tipodoc 2 the caller's folio is replaced by the next number from ultimaVenta, which
        ' is called once for the test and again for the value; any other tipodoc needs a folio
        ' from the caller.
        If tipodoc = 2 Then 'si es Factura

            If ultimaVenta(IMPFISCAL) > 0 Then
                folio = ultimaVenta(IMPFISCAL)
            Else
                folio = "1"
            End If

        ElseIf folio = "" Then

            ' Nothing in a Boolean function returns False, and nothing is written.
            Return Nothing

        End If

        ' A credit sale has no payment date yet, so the literal null goes into the SQL; otherwise
        ' the current time goes in as quoted text.
        If fiado = 1 Then
            fechaPago = "null"
        Else
            fechaPago = "'" & Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & "'"
        End If


        Try

            If IMPFISCAL = True Then
                ' The fiscal number is taken before the insert so it goes into the new row's
                ' NroDocFiscal.
                _nrodocfiscal = nroFiscalSiguiente()
            Else
                _nrodocfiscal = 0
            End If

            ' Amounts go into the SQL as point-decimal strings from dosDecimales, whatever the
            ' machine's culture.
            Dim _totalP As String = dosDecimales(total)
            Dim _pagaconP As String = dosDecimales(pagaCon)
            Dim _recargodespachoP As String = dosDecimales(recargodespacho)


            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If

            _query = "insert into ventas(IDCliente,IDUsuario,NROFolio,Total,Caja,PagaCon,CodigoCajaOperacion,FechaPago,Fiado,NroDocFiscal,Recargo,Observacion,Externa,IDAtencion) " & _
                     " values(" & idcliente & "," & idusuario & ",@folio,'" & _totalP & "'," & NROCAJA & ",'" & _pagaconP & "'," & CODIGOCAJAOPERACION & "," & fechaPago & "," & fiado & "," & _nrodocfiscal & ",'" & _recargodespachoP & "',@observacion," & vtaexterna & "," & idatencion & ")"

            cmd = New SqlCeCommand(_query, oBcn._cnn)
            cmd.Parameters.AddWithValue("@folio", If(folio, ""))
            cmd.Parameters.AddWithValue("@observacion", If(observaciondespacho, ""))
            cmd.ExecuteNonQuery()

            'insertamos detalle de venta
            idventa = getIDVentaxFolio(folio)
            ' The new IDVenta is found by folio right after the insert, so the lookup relies on
            ' the folio naming just this sale; 0 means no row carries it.
            If idventa > 0 Then
                ' The grid lines are read from the form named by desde, either 'Venta' or
                ' 'Pedido'.
                insertaVenta = insertaDetalleVenta(idventa, desde)
                'insertamos formas de pago
                If insertaVenta = True Then


                    ' Payment types as this code writes them: 0 cash, 2 credit card, 3 debit card,
                    ' and 1 for the amount left on credit. A fiado sale gets a type 1 row for the
                    ' full total besides any other payment rows; pagoTodo later turns type 1 rows
                    ' into type 0.
                    If efectivo > 0 Then insertaVentaTipoPago(idventa, 0, efectivo, idcliente)
                    If tcredito > 0 Then insertaVentaTipoPago(idventa, 2, tcredito, idcliente)
                    If tdebito > 0 Then insertaVentaTipoPago(idventa, 3, tdebito, idcliente)

                    'Si quedó fiado
                    If fiado = 1 Then insertaVentaTipoPago(idventa, 1, total, idcliente)

                End If

                ' Clearing the global makes the next nroFiscalSiguiente call read the table
                ' instead of reusing this number; it runs even when the detail insert failed.
                NROVALEFISCAL = 0

                ' For orders, clsPedidos sets the table in frmPedidos.lblidmesa to state 1 and
                ' gives the attention record the delivery surcharge.
                If desde = "Pedido" Then
                    Dim pedidos As New clsPedidos()
                    pedidos.modificaEstadoMesa(frmPedidos.lblidmesa.Text, 1)
                    pedidos.modificaAtencionDVta(idatencion, _recargodespachoP)
                End If
            Else
                'eliminamos lo que se habia ingresado con el folio

                eliminaVenta(idventa)
                ' With no IDVenta found the result is False, and no detail or payment row is
                ' written.
                insertaVenta = False
            End If

        Catch ex As Exception
            insertaVenta = False
        End Try

    End Function

    ''' <summary>
    ''' Writes one detalle_venta row per grid row. For each stored row it also records stock exits
    ''' through clsReportes: the product's quantity negated under 'Venta &lt;id&gt;', and, for a
    ''' composite product, each component's Cantidad times the sold quantity, negated, under 'Insumo
    ''' Venta &lt;id&gt;'. Selling 3 of a product whose component has Cantidad 2 records −3 and −6.
    ''' </summary>
    Function insertaDetalleVenta(ByVal IDVenta As Integer, ByVal desde As String) As Boolean

        Dim rep As New clsReportes()
        Dim grilla As New DataGridView
        Dim dt As DataTable

        ' Any other desde keeps the new empty grid, so no row is written and the result stays
        ' False.
        If desde = "Venta" Then
            grilla = Ventas.dgvProductos
        ElseIf desde = "Pedido" Then
            grilla = frmPedidos.dgvProductos
        End If


        Try

            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If

            dt = New DataTable

            ' The loop leaves out the grid's last row. The result starts False and is set True per
            ' row, so a grid with one row or none returns False. The first row whose insert
            ' affects nothing ends the loop with False, and earlier rows stay stored.
            For i As Integer = 0 To grilla.Rows.Count - 2
                insertaDetalleVenta = True

                ' Grid columns used: 1 product id, 4 quantity, 3 price, 6 subtotal, 7 discount, 8
                ' amount.
                _query = "insert into detalle_venta(IDVenta,IDProducto,Cantidad,Precio,Subtotal,Descuento,Importe) values(" & IDVenta & ",'" & grilla.Rows(i).Cells(1).Value & "','" & dosDecimales(grilla.Rows(i).Cells(4).Value) & "','" & dosDecimales(grilla.Rows(i).Cells(3).Value) & "','" & dosDecimales(grilla.Rows(i).Cells(6).Value) & "','" & dosDecimales(grilla.Rows(i).Cells(7).Value) & "','" & dosDecimales(grilla.Rows(i).Cells(8).Value) & "')"
                Dim cmd2 As New SqlCeCommand(_query, oBcn._cnn)
                Dim dataA As SqlCeDataAdapter

                If cmd2.ExecuteNonQuery() < 1 Then
                    insertaDetalleVenta = False
                Else
                    rep.insertar_ingreso_salida_rapida(IDUSUARIO, grilla.Rows(i).Cells(1).Value, grilla.Rows(i).Cells(4).Value * -1, Date.Now.ToString("yyyy-MM-dd HH:mm:ss"), "Venta " & IDVenta)

                    _query = "select pc.IDProducto,pc.Cantidad,pc.Unidad FROM productos_compuestos pc where pc.IDProductoCompuesto=" & grilla.Rows(i).Cells(1).Value
                    dataA = New SqlCeDataAdapter(_query, oBcn._cnn)
                    ' The table is reused across rows, so it is cleared before each fill to hold
                    ' only this product's components.
                    dt.Clear()
                    dataA.Fill(dt)

                    For n As Integer = 0 To dt.Rows.Count - 1
                        rep.insertar_ingreso_salida_rapida(IDUSUARIO, dt.Rows(n).Item("IDProducto"), grilla.Rows(i).Cells(4).Value * dt.Rows(n).Item("Cantidad") * -1, Date.Now.ToString("yyyy-MM-dd HH:mm:ss"), "Insumo Venta " & IDVenta)
                    Next

                End If

                If insertaDetalleVenta = False Then Exit For

            Next

        Catch ex As Exception
            insertaDetalleVenta = False
        End Try

    End Function

    ''' <summary>
    ''' Lists the customer's active payments, newest first, with the user who took them; pagoTodo
    ''' sets them to Estado 0, which removes them from this list.
    ''' </summary>
    Function getAbonosxCliente(ByVal idcliente As Integer) As DataTable

        Dim dt = New DataTable

        _query = "  SELECT IDAbono as ID,Abono,Comentario,Fecha,usu.Nombre as Vendedor FROM abonos ab   " & _
               " inner join usuarios usu on(usu.IDUsuario=ab.IDUsuario)   " & _
               " WHERE  ab.Estado=1  and ab.IDCliente= " & idcliente & " ORDER BY Fecha DESC "
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)

        Return dt
    End Function


    ''' <summary>
    ''' Active credit sales of one customer. Total is text made of SIMBOLOM and the amount, so it
    ''' cannot be summed as a number.
    ''' </summary>
    Function listaVentasFiadas(ByVal _idcliente As Integer) As DataTable

        Dim dt = New DataTable

        _query = "select ven.IDVenta,cl.Nombre as [Cliente],NROFolio,'" & SIMBOLOM & "' + convert(nvarchar(10),ven.Total) as [Total],Fecha as [Fecha],usu.Nombre as [Ejecuta operacion],ven.Caja  from ventas ven " & _
                 " inner join clientes cl on(cl.IDCliente=ven.IDCliente) inner join usuarios usu  on(ven.IDUsuario=usu.IDUsuario) where ven.Estado=1  and ven.IDCliente=" & _idcliente & " and ven.Fiado=1  ORDER BY ven.Fecha DESC"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)

        Return dt


    End Function


    ''' <summary>
    ''' Debt is credit sales minus active payments, both converted to Integer, so fractions are
    ''' rounded away: 1200 owed and 450 paid gives 750. The result is negative when payments exceed
    ''' the credit total.
    ''' </summary>
    Function getMiDeuda(ByVal _idcliente As Integer) As Integer
        Dim dt = New DataTable
        Dim deuda As Integer = 0

        _query = "select Sum(ven.Total) as Total from ventas ven " & _
                        " where ven.Estado=1  and ven.IDCliente=" & _idcliente & " and ven.Fiado=1  "
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)

        If dt.Rows.Count > 0 Then

            Try
                ' SUM over no rows gives DBNull, so the conversion throws and the Catch keeps 0;
                ' the same happens with the payment sum below, which then subtracts nothing.
                deuda = dt.Rows(0)("Total")
            Catch ex As Exception
                deuda = 0
            End Try

        End If


        _query = "select Sum(Abono) as Total from abonos  " & _
                         " where Estado=1 and IDCliente=" & _idcliente & "  "
        dt = New DataTable
        da = New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)

        If dt.Rows.Count > 0 Then

            Try
                deuda = deuda - dt.Rows(0)("Total")
            Catch ex As Exception
                deuda = deuda - 0
            End Try

        End If

        Return deuda
    End Function


    ''' <summary>
    ''' Same credit sum as getMiDeuda, but as a Double and without subtracting payments.
    ''' getTotalAbono gives the payment half, so a caller can work out the balance and keep the
    ''' decimals.
    ''' </summary>
    Function getTotalFiado(ByVal _idcliente As Integer) As Double
        Dim dt = New DataTable
        Dim deuda As Double = 0

        _query = "select Sum(ven.Total) as Total from ventas ven " & _
                        " where ven.Estado=1  and ven.IDCliente=" & _idcliente & " and ven.Fiado=1  "
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)

        If dt.Rows.Count > 0 Then

            Try
                deuda = dt.Rows(0)("Total")
            Catch ex As Exception
                deuda = 0
            End Try

        End If


        Return deuda
    End Function

    ''' <summary>
    ''' Sum of the customer's active payments, or 0 when there are none.
    ''' </summary>
    Function getTotalAbono(ByVal _idcliente As Integer) As Double
        Dim dt = New DataTable
        Dim totalAbono As Double = 0

        _query = "select Sum(Abono) as Total from abonos  " & _
                         " where Estado=1  and IDCliente=" & _idcliente & "  "
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)

        If dt.Rows.Count > 0 Then

            Try
                totalAbono = dt.Rows(0)("Total")
            Catch ex As Exception
                totalAbono = 0
            End Try

        End If

        Return totalAbono
    End Function

    ''' <summary>
    ''' Records a payment by the current IDUSUARIO at the current NROCAJA and cash operation, with
    ''' Estado 1 so it counts in getMiDeuda and getTotalAbono. The comment is passed as a parameter,
    ''' with Nothing sent as an empty string.
    ''' </summary>
    Function insertaAbono(ByVal abono As Double, ByVal comentario As String, ByVal idcliente As Integer) As Boolean
        Dim abonoP As String = dosDecimales(abono)
        Dim fecha As Date = Date.Now()
        Dim fechaStr As String = fecha.ToString("yyyy-MM-dd HH:mm:ss")

        _query = "insert into abonos(Abono,Comentario,IDCliente,IDUsuario,Estado,Caja,CodigoCaja,Fecha) " & _
                 "values('" & abonoP & "',@comentario,'" & idcliente & "','" & IDUSUARIO & "',1," & NROCAJA & "," & CODIGOCAJAOPERACION & ",'" & fechaStr & "')"
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn)
        cmd.Parameters.AddWithValue("@comentario", If(comentario, ""))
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
    ''' Settles a customer's account with three statements run in order: payments go to Estado 0,
    ''' every fiado sale becomes paid with the current FechaPago, and the customer's type 1 payment
    ''' rows become type 0. They are not in a transaction, so an exception after the first leaves
    ''' the earlier ones applied and returns False.
    ''' </summary>
    Function pagoTodo(ByVal idcliente As Integer) As Boolean

        Dim fechapago As String = Date.Now.ToString("yyyy-MM-dd HH:mm:ss")
        _query = " update abonos set Estado=0 where Estado=1  and IDCliente=" & idcliente & " ;"
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn)

        Try

            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            cmd.ExecuteNonQuery()

            ' This update has no Estado filter, so deactivated credit sales are marked paid too.
            _query = " update ventas set Fiado=0,FechaPago='" & fechapago & "' where Fiado=1 and   IDCliente=" & idcliente & " "
            Dim cmd1 As New SqlCeCommand(_query, oBcn._cnn)
            cmd1.ExecuteNonQuery()

            _query = " update ventas_tipopago set IDTipoPago=0 where IDTipoPago=1 and   IDCliente=" & idcliente & " "
            Dim cmd2 As New SqlCeCommand(_query, oBcn._cnn)
            cmd2.ExecuteNonQuery()

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Returns the IDVenta of the first row with the folio, or 0 when there is none; the folio is
    ''' bound as a parameter, with Nothing sent as an empty string.
    ''' </summary>
    Function getIDVentaxFolio(ByVal _folio As String) As Integer
        Dim dt = New DataTable
        Dim idventa As Integer = 0

        _query = "select IDVenta from ventas  " & _
                        " where NROFolio=@folio"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.SelectCommand.Parameters.AddWithValue("@folio", If(_folio, ""))
        da.Fill(dt)

        If dt.Rows.Count > 0 Then

            idventa = dt.Rows(0)("IDVenta")


        End If

        Return idventa
    End Function

    ''' <summary>
    ''' Hard delete of a sale, in this order: detail lines, payment rows, the header, then the stock
    ''' movements whose Concepto is 'Venta &lt;id&gt;' or 'Insumo Venta &lt;id&gt;', the texts
    ''' insertaDetalleVenta writes. Deleting the stock rows cancels the exits rather than recording
    ''' an entry. Any exception returns False, and earlier deletes are kept.
    ''' </summary>
    Function eliminaVenta(ByVal id As Integer) As Boolean
        _query = "delete from detalle_venta " & " WHERE" & " IDVenta=" & id
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn)

        Try

            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            cmd.ExecuteNonQuery()

            _query = "delete from ventas_tipopago " & " WHERE" & " IDVenta=" & id
            cmd = New SqlCeCommand(_query, oBcn._cnn)
            cmd.ExecuteNonQuery()

            _query = "delete from ventas " & " WHERE" & " IDVenta=" & id
            cmd = New SqlCeCommand(_query, oBcn._cnn)
            cmd.ExecuteNonQuery()

            _query = "delete from ingreso_salida_rapida " & " WHERE" & " Concepto='Insumo Venta " & id & "' or Concepto='Venta " & id & "'"
            cmd = New SqlCeCommand(_query, oBcn._cnn)
            cmd.ExecuteNonQuery()

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Removes every line of one product from a sale and takes total off the sale's Total and off
    ''' each of its payment rows, so a sale with a cash row and a card row has both reduced by the
    ''' full amount. Because total is an Integer, only whole amounts are taken off. It then deletes
    ''' the product's 'Venta &lt;id&gt;' movement and the 'Insumo Venta &lt;id&gt;' movements of its
    ''' components.
    ''' </summary>
    Function eliminaDetalleVenta(ByVal idventa As Integer, ByVal idproducto As Integer, ByVal total As Integer) As Boolean
        _query = "delete from detalle_venta " & " WHERE" & " IDVenta=" & idventa & " AND IDProducto=" & idproducto
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn)

        Try

            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            cmd.ExecuteNonQuery()

            _query = "update  ventas_tipopago set Monto=Monto-" & total & "  WHERE" & " IDVenta=" & idventa
            cmd = New SqlCeCommand(_query, oBcn._cnn)
            cmd.ExecuteNonQuery()

            _query = "update  ventas set Total=Total-" & total & "  WHERE" & " IDVenta=" & idventa
            cmd = New SqlCeCommand(_query, oBcn._cnn)
            cmd.ExecuteNonQuery()

            _query = "delete from ingreso_salida_rapida " & " WHERE" & " (Concepto='Venta " & idventa & "' and IDProducto='" & idproducto & "') or (Concepto='Insumo Venta " & idventa & "' and IDProducto in (select IDProducto from productos_compuestos where IDProductoCompuesto=" & idproducto & "))"
            cmd = New SqlCeCommand(_query, oBcn._cnn)
            cmd.ExecuteNonQuery()

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function


    ''' <summary>
    ''' True when any sale of any Estado has the folio.
    ''' </summary>
    Function existeFolioVenta(ByVal _folio As String) As Boolean
        Dim dt = New DataTable

        _query = "select IDVenta from ventas  " & _
                        " where NROFolio=@folio"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.SelectCommand.Parameters.AddWithValue("@folio", If(_folio, ""))
        da.Fill(dt)

        If dt.Rows.Count > 0 Then

            Return True

        End If
        Return False
    End Function

    ''' <summary>
    ''' Every sale, with no Estado filter, so deactivated ones are included.
    ''' </summary>
    Function todasVentas() As DataTable
        Dim dt = New DataTable

        _query = "SELECT IDVenta,Fiado,Total,IDCliente  from ventas"

        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)

        Return dt
    End Function

    ''' <summary>
    ''' Adds one payment row. IDCliente is stored on it so that pagoTodo can find a customer's
    ''' credit rows without joining ventas. Returns True whenever no exception occurs.
    ''' </summary>
    Function insertaVentaTipoPago(ByVal idventa As Integer, ByVal tipopago As Integer, ByVal monto As Double, ByVal idcliente As Integer) As Boolean
        Dim montoP As String = dosDecimales(monto)

        _query = "insert into ventas_tipopago " & _
                "(IDVenta,IDTipoPago,Monto,IDCliente)" & _
                "VALUES " & _
                "(" & idventa & "," & tipopago & ",'" & montoP & "'," & idcliente & " )"

        Dim cmd As New SqlCeCommand(_query, oBcn._cnn)

        Try

            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If

            ' Generalmente las sentencias Insert y Update se
            ' ejecutan con ExecuteNonQuery(). Este método
            ' devuelve el nº de filas afectadas.
            cmd.ExecuteNonQuery()

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Rounds to two decimals through FormatNumber and converts back to Double, so trailing zeros
    ''' and group separators are dropped: 7.456 gives "7.46", 3 gives "3", and 1234.5 gives
    ''' "1234.5".
    ''' </summary>
    Function dosDecimales(ByVal numero As Double) As String

        Dim _numero As Double = FormatNumber(numero, 2) ' número con 2 decimales


        'Utilizaremos el Replace de la clase String para sustituir   la coma decimal por el punto, y asi aceptarlo la base de datos.
        Dim _result As String = _numero.ToString.Replace(",", ".")

        Return _result

    End Function

    ''' <summary>
    ''' Sets NroDocFiscal to 0 on every sale, so ultimaVenta(True) and nroFiscalSiguiente then
    ''' restart from the company's NroIniVale.
    ''' </summary>
    Function reseteaFiscal() As Boolean
        _query = " update ventas set NroDocFiscal=0;"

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
    ''' Reads NroIniVale from company row 1, or returns 0 when that row is missing.
    ''' </summary>
    Public Function getNroInicioFiscal() As Integer
        Dim dt = New DataTable
        Dim nro As Integer = 0

        _query = "select NroIniVale from empresa   where IDEmpresa=1"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn)
        da.Fill(dt)

        If dt.Rows.Count > 0 Then

            nro = dt.Rows(0)("NroIniVale")
        End If

        Return nro
    End Function

End Class
