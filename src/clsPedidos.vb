' Manages atenciones, the orders served at a mesa, and their detail lines. An atención is open
' while FechaFin is null. insertaAtencion creates one and sets the mesa to state 2,
' insertaDetalleAtencion copies lines from the order grid on frmPedidos, and idAtencionActiva and
' buscaAtencionActiva find the open one for a mesa. modificaAtencionDVta closes an atención by
' stamping the tip and FechaFin, and listaAtenciones reports only closed ones. Every method shares
' the connection in oBcn, opening it only when closed, and overwrites the shared _query.
Imports System.Data.SqlServerCe
Public Class clsPedidos
    Public _query As String
    Public oBcn As New clsConexion
    Public message As String

    ''' <summary>
    ''' Lists closed atenciones, newest first. The user filter matches usu.Cuenta, while the result
    ''' shows the user's Nombre.
    ''' </summary>
    Function listaAtenciones(ByVal usuario As String, ByVal fechaDesde As String, ByVal fechaHasta As String) As DataTable
        Dim dt As New DataTable
        Dim filtro As String = ""
        ' Each clause is added only for a non-empty argument, and its parameter is added below
        ' under the same test. The date bounds get 00:00:00 and 23:59:59 so they cover whole days.
        If usuario <> "" Then
            filtro += " and usu.Cuenta=@usuario"
        End If
        If fechaDesde <> "" Then
            filtro += " and FechaFin >=convert(datetime,@fechaDesde)"
        End If
        If fechaHasta <> "" Then
            filtro += " and FechaFin <=convert(datetime,@fechaHasta)"
        End If
        _query = " select ate.IDAtencion,mes.Nombre as Mesa," & _
                 "ate.TotalSPropina as[Total s/prop.],ate.Propina, FechaInicio,FechaFin,cl.Nombre as Cliente,usu.Nombre as [Usuario]  from atenciones ate " & _
                  " inner join mesas mes on(mes.IDMesa=ate.IDMesa) " & _
                  " inner join clientes cl on(cl.IDCliente=ate.IDCliente) " & _
                  " inner join usuarios usu  on(ate.IDUsuario=usu.IDUsuario) " & _
                  "where ate.FechaFin is not null   " & filtro & _
                  " ORDER BY ate.FechaFin DESC"
        Dim _da As New SqlCeDataAdapter(_query, oBcn._cnn)
        If usuario <> "" Then
            _da.SelectCommand.Parameters.AddWithValue("@usuario", usuario)
        End If
        If fechaDesde <> "" Then
            _da.SelectCommand.Parameters.AddWithValue("@fechaDesde", fechaDesde & " 00:00:00")
        End If
        If fechaHasta <> "" Then
            _da.SelectCommand.Parameters.AddWithValue("@fechaHasta", fechaHasta & " 23:59:59")
        End If
        _da.Fill(dt)
        Return dt
    End Function

    Function listaDetalleAtencion(ByVal idatencion As Integer) As DataTable
        Dim dt As New DataTable
        ' Returns the saved lines of one atención with each product's EAN and description; an
        ' unknown ID yields an empty table.
        _query = " select prod.EAN,prod.Descripcion, det.Cantidad,det.Precio,det.Subtotal,det.Descuento,det.Total  from  detalle_atencion det " & _
                 " inner join productos prod on(prod.IDProducto=det.IDProducto) " & _
                  " where det.IDAtencion=" & idatencion
        Dim _da As New SqlCeDataAdapter(_query, oBcn._cnn)
        _da.Fill(dt)
        Return dt
    End Function


    Function buscaAtencionActiva(ByVal idmesa As Integer) As DataTable
        Dim dt As New DataTable
        ' Returns one row per detail line of the mesa's open atención, repeating the header
        ' columns on each row. The left join keeps atenciones with no client, and the CASE turns
        ' that into IDCliente 0. Because detail lines use an inner join, an open atención without
        ' lines returns no rows. Only mesas in state 2 or 3 match, and Unidad is u. for UNIDAD
        ' products and gr. otherwise.
        _query = "SELECT pe.IDAtencion,pe.TotalSPropina as Total,cl.Nombre as Cliente,usu.Nombre as Atiende, " & _
                  "  (case when cl.IDCliente is null then 0 else cl.IDCliente end) as IDCliente,dp.IDProducto,dp.Cantidad,dp.Precio,dp.Subtotal,dp.Descuento,dp.Total as Importe,pro.Descripcion as Producto,(case pro.Unidad when 'UNIDAD' then 'u.' else 'gr.' end) as Unidad FROM atenciones pe " & _
                "left join clientes  cl on pe.IDCliente=cl.IDCliente " & _
                "inner join mesas mes on pe.IDMesa=mes.IDMesa " & _
                "inner join estado_mesa eme on eme.IDEstado=mes.IDEstado " & _
                "inner join detalle_atencion dp on pe.IDAtencion=dp.IDAtencion " & _
                "inner join productos pro on dp.IDProducto=pro.IDProducto " & _
                "inner join usuarios usu on usu.IDUsuario=pe.IDUsuario " & _
                "where pe.FechaFin is null and (mes.IDEstado=2 OR mes.IDEstado=3)  AND pe.IDMesa=" & idmesa


        Dim _da As New SqlCeDataAdapter(_query, oBcn._cnn)
        _da.Fill(dt)
        Return dt

    End Function

    Function idAtencionActiva(ByVal idmesa As Integer) As Integer
        Dim dt As New DataTable
        _query = "SELECT pe.IDAtencion FROM atenciones pe " & _
                 " where pe.FechaFin is null " & _
                 " and pe.IDMesa=" & idmesa


        Dim _da As New SqlCeDataAdapter(_query, oBcn._cnn)
        _da.Fill(dt)
        ' Returns the first open atención found for the mesa, or 0 when it has none.
        If dt.Rows.Count > 0 Then
            Return dt.Rows(0).Item("IDAtencion")

        End If
        Return 0

    End Function

    Function insertaAtencion(ByVal idcliente As Integer, ByVal idmesa As Integer, ByVal idusuario As Integer, ByVal totalspropina As Long) As Integer
        Dim resultado As Integer
        ' The database clock sets FechaInicio and Propina starts at 0. FechaFin stays null, which
        ' marks the atención as open.
        _query = "insert into atenciones (IDCliente,IDMesa,IDUsuario,FechaInicio,Propina,TotalSPropina)values(" & idcliente & "," & idmesa & "," & idusuario & ",GETDATE(),0," & totalspropina & ")"
        Dim _cms As New SqlCeCommand(_query, oBcn._cnn)
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            _cms.ExecuteNonQuery()
            ' Sets the mesa to state 2, one of the two states buscaAtencionActiva accepts; its
            ' Boolean result is ignored.
            modificaEstadoMesa(idmesa, 2)
            ' The highest IDAtencion is returned as the new atención's ID, and any exception along
            ' the way returns 0 instead.
            _query = "select max(IDAtencion) as id FROM atenciones"
            Dim _da As New SqlCeDataAdapter(_query, oBcn._cnn)
            Dim _dt As New DataTable
            _da.Fill(_dt)
            resultado = _dt.Rows(0).Item("id")
        Catch ex As Exception
            resultado = 0
        End Try
        Return resultado

    End Function

    Function modificaAtencion(ByVal idatencion As Integer, ByVal idcliente As Integer, ByVal idusuario As Integer, ByVal totalspropina As Long) As Boolean
        Dim resultado As Boolean
        ' Overwrites only the client, user and pre-tip total; FechaInicio, Propina and FechaFin
        ' keep their values.
        _query = "UPDATE atenciones set IDCliente='" & idcliente & "',IDUsuario='" & idusuario & "',TotalSPropina='" & totalspropina & "' " & _
                " where IDAtencion=" & idatencion
        Dim _cms As New SqlCeCommand(_query, oBcn._cnn)
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            _cms.ExecuteNonQuery()
            resultado = True
        Catch ex As Exception
            resultado = False
        End Try
        Return resultado
    End Function

    Function modificaAtencionDVta(ByVal idatencion As Integer, ByVal propina As String) As Boolean
        Dim resultado As Boolean
        ' Setting FechaFin closes the atención: idAtencionActiva and buscaAtencionActiva no longer
        ' find it, and listaAtenciones does. The tip arrives as text and is sent as a parameter.
        _query = "UPDATE atenciones set Propina=@propina,FechaFin=getdate() " & _
                " where IDAtencion=" & idatencion
        Dim _cms As New SqlCeCommand(_query, oBcn._cnn)
        _cms.Parameters.AddWithValue("@propina", propina)
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            _cms.ExecuteNonQuery()
            resultado = True
        Catch ex As Exception
            resultado = False
        End Try
        Return resultado
    End Function

    ''' <summary>
    ''' Like the other update and delete methods, this returns True whenever no exception occurs,
    ''' even if no row matched.
    ''' </summary>
    Function modificaEstadoMesa(ByVal idmesa As Integer, ByVal idestado As Integer) As Boolean
        Dim resultado As Boolean
        _query = "update mesas set IDEstado=" & idestado & " where IDMesa=" & idmesa
        Dim _cms As New SqlCeCommand(_query, oBcn._cnn)
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            _cms.ExecuteNonQuery()
            resultado = True
        Catch ex As Exception
            resultado = False
        End Try
        Return resultado
    End Function

    Function eliminaDetalleAtencion(ByVal idatencion As Integer) As Boolean
        Dim resultado As Boolean
        ' Removes every line of the atención. insertaDetalleAtencion only inserts, so stored lines
        ' remain unless they are removed here.
        _query = "delete from detalle_atencion where IDAtencion=" & idatencion
        Dim _cms As New SqlCeCommand(_query, oBcn._cnn)
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            _cms.ExecuteNonQuery()
            resultado = True
        Catch ex As Exception
            resultado = False
        End Try
        Return resultado
    End Function

    Function eliminaAtencion(ByVal idatencion As Integer) As Boolean
        Dim resultado As Boolean
        ' Deletes only the header row; eliminaDetalleAtencion removes the detail lines.
        _query = "delete from atenciones where IDAtencion=" & idatencion
        Dim _cms As New SqlCeCommand(_query, oBcn._cnn)
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            _cms.ExecuteNonQuery()
            resultado = True
        Catch ex As Exception
            resultado = False
        End Try
        Return resultado
    End Function


    ''' <summary>
    ''' Reads lines straight from the grid on frmPedidos. Column 1 is the product ID and column 4
    ''' the quantity; columns 3, 6, 7 and 8 hold price, subtotal, discount and total, which pass
    ''' through dosDecimales into quoted literals.
    ''' </summary>
    Function insertaDetalleAtencion(ByVal IDAtencion As Integer) As Boolean
        Dim resultado As Boolean
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If

            ' The loop stops one row short of the grid's count, so the last grid row is never
            ' saved. When no rows are saved, resultado keeps its default False. Otherwise it is
            ' set True for each row, and the loop exits at the first insert that affects no row,
            ' keeping the lines already inserted.
            For i = 0 To frmPedidos.dgvProductos.Rows.Count - 2
                resultado = True
                _query = "insert into detalle_atencion(IDAtencion,IDProducto,Cantidad,Precio,Subtotal,Descuento,Total) " & _
                        "values(" & IDAtencion & ",@idProducto,@cantidad,'" & dosDecimales(frmPedidos.dgvProductos.Item(3, i).Value) & "','" & dosDecimales(frmPedidos.dgvProductos.Item(6, i).Value) & "','" & dosDecimales(frmPedidos.dgvProductos.Item(7, i).Value) & "','" & dosDecimales(frmPedidos.dgvProductos.Item(8, i).Value) & "')"
                Dim _cms As New SqlCeCommand(_query, oBcn._cnn)
                _cms.Parameters.AddWithValue("@idProducto", frmPedidos.dgvProductos.Item(1, i).Value)
                _cms.Parameters.AddWithValue("@cantidad", frmPedidos.dgvProductos.Item(4, i).Value)
                If _cms.ExecuteNonQuery < 1 Then
                    resultado = False
                End If
                If resultado = False Then
                    Exit For
                End If
            Next
        Catch ex As Exception
            resultado = False
        Finally

        End Try
        Return resultado
    End Function

    Function dosDecimales(ByVal numero As Double) As String
        ' FormatNumber rounds to two decimals as text in the current culture. That text becomes a
        ' Double again, which is printed with any comma replaced by a dot, giving literals such as
        ' 7.5 for 7.50 or 3.14 for 3.14159.
        Dim num As Double = FormatNumber(numero, 2)
        Dim devolver As String = num.ToString.Replace(",", ".")
        Return devolver
    End Function

End Class
