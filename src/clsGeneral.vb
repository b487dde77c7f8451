' Wraps a SQL Server Compact database in one class. Each method either fills a new DataTable
' through a SqlCeDataAdapter or runs a single command and reports success as a Boolean. Every
' query uses the connection returned by oBcn._cnn; command methods open it only when its state is
' Closed and leave it open afterwards. The cash-register methods share a lifecycle: abreCaja
' writes an open ABRIR row under the current CODIGOCAJAOPERACION, ingresos, retiros and credit
' payments add open rows to that code, and cierraCaja writes the closing rows and then marks every
' row of that code closed. The reset methods chain ejecutaQuery calls, which swallow failures one
' statement at a time.
Imports System.Data.SqlServerCe
Public Class clsGeneral

    ''' <summary>
    ''' Holds the SQL text most recently built by any method of this instance; most methods
    ''' overwrite it before use, so its value reflects only the last call.
    ''' </summary>
    Public _query As String
    ''' <summary>
    ''' Supplies the connection that every query here uses through _cnn; each clsGeneral instance
    ''' creates its own clsConexion.
    ''' </summary>
    Public oBcn As New clsConexion
    ''' <summary>
    ''' Receives the exception text when baseActiva fails; no other method here writes it, so it
    ''' keeps its previous value across other calls.
    ''' </summary>
    Public message As String
    ''' <summary>
    ''' Records an event for the current user and box; the event text goes in as a parameter while
    ''' the error code is concatenated as a number. Any exception, including a connection that
    ''' cannot open, yields False and the log entry is dropped without a retry.
    ''' </summary>
    Public Function insertaLog(ByVal evento As String, ByVal err As Integer) As Boolean
        _query = "insert into logs(IDUsuario,Caja,Evento,Error) values('" & IDUSUARIO & "','" & NROCAJA & "',@evento,'" & err & "')"
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn())
        ' If(evento, "") turns Nothing into an empty string so the parameter receives a string
        ' value.
        cmd.Parameters.AddWithValue("@evento", If(evento, ""))
        Try
            ' Only a closed connection is opened; an open one is reused, and no method in this
            ' class closes it again.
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
    ''' Reads configuration row 1 together with its currency symbol; because this is an inner join,
    ''' a Param2 that matches no IDMoneda yields an empty table rather than a row with a null
    ''' symbol.
    ''' </summary>
    Public Function datosConfiguracion() As DataTable
        Dim dt As New DataTable
        _query = "select IDConfiguracion,Param1,Param2,Param3,SimboloM From configuracion conf inner join monedas mo on(conf.Param2=mo.IDMoneda)  WHERE  IDConfiguracion=1"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        ' Fill opens a closed connection by itself and closes it again afterwards, so the read
        ' methods need no explicit Open.
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Returns Param1 to Param5 of any configuration row; id is an Integer, so the concatenation
    ''' can only add digits and a sign to the query text.
    ''' </summary>
    Public Function datosConfiguracionByID(ByVal id As Integer) As DataTable
        Dim dt As New DataTable
        _query = "select IDConfiguracion,Param1,Param2,Param3,Param4,Param5 From configuracion conf  WHERE  IDConfiguracion=" & id
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Same shape as datosConfiguracion but for row 2 and without the currency join, so only Param1
    ''' to Param3 come back.
    ''' </summary>
    Public Function datosConfiguracionImpresora() As DataTable
        Dim dt As New DataTable
        _query = "select IDConfiguracion,Param1,Param2,Param3 From configuracion conf  WHERE  IDConfiguracion=2"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Overwrites Param3 to Param5 of one configuration row, with Nothing arguments stored as empty
    ''' strings. Returns True even when no row matches, because the affected row count is not
    ''' checked.
    ''' </summary>
    Public Function updateDatosConfiguracion(ByVal idconfiguracion As String, ByVal param3 As String, ByVal param4 As String, ByVal param5 As String) As Boolean
        _query = "UPDATE configuracion set Param3=@param3,Param4=@param4,Param5=@param5 where IDConfiguracion=@idconfiguracion"
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn())
        cmd.Parameters.AddWithValue("@param3", If(param3, ""))
        cmd.Parameters.AddWithValue("@param4", If(param4, ""))
        cmd.Parameters.AddWithValue("@param5", If(param5, ""))
        cmd.Parameters.AddWithValue("@idconfiguracion", If(idconfiguracion, ""))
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
    ''' Finds the company name linked to a machine id through empresa_maquinas. When several
    ''' companies match, the first row wins. When none match, the function ends without a Return, so
    ''' the String result is Nothing.
    ''' </summary>
    Public Function datosEmpresa(ByVal maquina As String) As String
        Dim dt As New DataTable
        _query = "select Nombre FROM empresa em inner join empresa_maquinas maq on em.IDEmpresa=maq.IDEmpresa where IDMaquina=@maquina"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        da.SelectCommand.Parameters.AddWithValue("@maquina", If(maquina, ""))
        da.Fill(dt)
        If dt.Rows.Count > 0 Then

            ' The cell is an Object and is converted implicitly to the String return type.
            Return dt.Rows(0)("Nombre")
        End If
    End Function
    Public Function listarPerfiles() As DataTable
        Dim dt As New DataTable
        _query = " select *  from perfiles"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        da.Fill(dt)
        Return dt
    End Function

    Public Function listarTiendas() As DataTable
        Dim dt As New DataTable
        _query = " select 0 as IDTienda,'Todos' as NombreTienda union all select IDTienda,NombreTienda from tiendas"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Queries WMI on the local machine ("." as host) for Win32_Processor and concatenates the
    ''' ProcessorId of each processor found.
    ''' </summary>
    Function CpuId() As String
        Dim dir As String = "."
        Dim obj As Object = GetObject("winmgmts:{impersonationLevel=impersonate}!\\" + dir + "\root\cimv2") '此两行作用是创建wmi在要控制的目标系统内实体
        Dim items As Object = obj.ExecQuery("Select * from Win32_Processor") ' 列出目标系统内处理器在win32_Processor所规定属性
        Dim item As Object
        Dim info1 As String = ""  ' 定义处理器唯一值
        For Each item In items
            info1 += ", " & item.ProcessorId
        Next
        ' For two processors reporting A and B, the loop builds ", A, B" and Substring(2) strips
        ' the leading separator to give "A, B"; with no processors the Length check skips the
        ' Substring and an empty string is returned.
        If info1.Length > 0 Then info1 = info1.Substring(2)
        Return info1

    End Function


    ''' <summary>
    ''' Returns the hardware address of the first interface in the order GetAllNetworkInterfaces
    ''' reports them, formatted by PhysicalAddress.ToString as hex digits without separators. The
    ''' return type is undeclared, so callers receive an Object.
    ''' </summary>
    Public Function getMacAddress()

        Dim adaptadores As NetworkInformation.NetworkInterface() = NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        Return adaptadores(0).GetPhysicalAddress.ToString()

    End Function
    ''' <summary>
    ''' Probes the database by reading the usuarios table and discards the rows. Any failure, such
    ''' as a missing file or table, returns False and leaves the reason in message.
    ''' </summary>
    Public Function baseActiva() As Boolean
        Dim dt As New DataTable
        _query = "select * FROM usuarios "
        Try
            Dim da1 As New SqlCeDataAdapter(_query, oBcn._cnn())
            da1.Fill(dt)
            Return True
        Catch ex As Exception
            message = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns every empresa row with the fiscal and delivery columns; unlike listarEmpresa, it
    ''' does not filter on IDEmpresa=1.
    ''' </summary>
    Public Function datosEmpresa() As DataTable
        Dim dt As New DataTable
        _query = "select Nombre,Rut,Giro,Direccion,Ciudad,Telefono,UsaImpFsc,RolUnicoTributa,NFechaRes,NroIniVale,CasaMatriz,Delivery FROM empresa "
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        da.Fill(dt)
        Return dt
    End Function


    ''' <summary>
    ''' Builds the WHERE clause only from non-empty filters. It checks whether wh is still the bare
    ''' keyword to decide if "and" is needed before the next condition.
    ''' </summary>
    Public Function listarCierres(ByVal usuario As String, ByVal fechaDesde As String, ByVal fechaHasta As String) As DataTable
        Dim dt As New DataTable
        Dim wh As String = "where"

        ' In VB a Nothing string compares equal to "", so Nothing is also treated as no filter.
        If usuario <> "" Then
            wh = wh & "  usu.Cuenta=@usuario"
        End If

        If fechaDesde <> "" Then

            If wh = "where" Then
                wh = wh & "  Fecha >=convert(datetime,@fechaDesde)"
            Else
                wh = wh & " and Fecha >=convert(datetime,@fechaDesde)"
            End If
        End If

        If fechaHasta <> "" Then

            If wh = "where" Then
                wh = wh & " Fecha <=convert(datetime,@fechaHasta)"
            Else
                wh = wh & " and Fecha <=convert(datetime,@fechaHasta)"
            End If
        End If

        ' With usuario empty and both dates given, wh becomes "where  Fecha
        ' >=convert(datetime,@fechaDesde) and Fecha <=convert(datetime,@fechaHasta)". With all
        ' three empty it is still "where" and is cleared here, so the query runs with no WHERE at
        ' all.
        If wh = "where" Then
            wh = ""
        End If
        _query = " SELECT Codigo,IDCaja as Caja,Operacion,Descripcion,Total,usu.Nombre,Fecha FROM cajaoperacion caj  inner join usuarios usu on(caj.IDUsuario=usu.IDUsuario)  " & wh & " Order BY Codigo desc, ID,Fecha DESC"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        ' Parameters are added under the same conditions as their clauses, so every placeholder in
        ' the text gets a value and no unused parameter is attached.
        If usuario <> "" Then
            da.SelectCommand.Parameters.AddWithValue("@usuario", usuario)
        End If
        If fechaDesde <> "" Then
            ' Appending 00:00:00 to the start date and 23:59:59 to the end date makes both bounds
            ' whole days, so a range from a day to itself returns that entire day. The date
            ' strings must be in a form that convert(datetime, ...) accepts.
            da.SelectCommand.Parameters.AddWithValue("@fechaDesde", fechaDesde & " 00:00:00")
        End If
        If fechaHasta <> "" Then
            da.SelectCommand.Parameters.AddWithValue("@fechaHasta", fechaHasta & " 23:59:59")
        End If
        da.Fill(dt)
        Return dt
    End Function


    ''' <summary>
    ''' Builds a summary of the open session for the current user: one Ventas row with the summed
    ''' sale totals, followed by each open cajaoperacion row of the same code with its operation,
    ''' total, description and date. With no sales, SUM over no rows still gives one Ventas row
    ''' whose total is NULL.
    ''' </summary>
    Public Function listaCajaAbierta() As DataTable
        Dim dt As New DataTable
        _query = "select 'Ventas' as [Item], sum(ven.Total) as [Total],'' as [Comentario],null as [Fecha]  from ventas ven inner join  cajaoperacion scaj on (ven.CodigoCajaOperacion=scaj.Codigo ) where  ven.CodigoCajaOperacion= '" & CODIGOCAJAOPERACION & "' AND ven.IDUsuario= " & IDUSUARIO & "  and  scaj.Abierto=1 and scaj.Operacion='ABRIR' union all select  Operacion  as [Item],Total,Descripcion as [Comentario],Fecha FROM cajaoperacion  where Abierto=1 and Codigo= '" & CODIGOCAJAOPERACION & "' AND IDUsuario= " & IDUSUARIO & ""

        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Finds the open ABRIR row for this box and user; an empty table means no session is open.
    ''' </summary>
    Public Function cajaAbierta() As DataTable
        Dim dt As New DataTable
        _query = "select ID,Codigo FROM cajaoperacion where IDCaja='" & NROCAJA & "'  AND Operacion='ABRIR' AND IDUsuario=" & IDUSUARIO & " and Abierto=1"

        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Returns the highest ID in cajaoperacion, or 0 when the table is empty; top (1) limits the
    ''' row count to 0 or 1.
    ''' </summary>
    Public Function getUltimoIDCajaOperacion() As Integer
        Dim dt As New DataTable
        _query = "select top (1) ID FROM cajaoperacion order by ID DESC "

        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        da.Fill(dt)
        If dt.Rows.Count = 1 Then
            Return dt.Rows(0)("ID")
        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Starts a session by inserting an ABRIR row with Total 0 and Abierto=1 under the current
    ''' CODIGOCAJAOPERACION. cajaAbierta and listaCajaAbierta later match on that row.
    ''' </summary>
    Public Function abreCaja() As Boolean
        _query = "insert into cajaoperacion(IDCaja,Operacion,Descripcion,IDUsuario,Total,Abierto,Codigo) values('" & NROCAJA & "','ABRIR','abre caja'," & IDUSUARIO & ",0,1,'" & CODIGOCAJAOPERACION & "')"
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn())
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
    ''' Closes the session in three steps. It inserts a VENTAS row carrying ventas, then a CERRAR
    ''' row carrying total and the note, and only if the CERRAR insert succeeded it sets Abierto=0
    ''' on every row of the code. resultado is reassigned by the CERRAR insert, so the returned
    ''' value reflects that insert alone, and a failure of the final update is ignored.
    ''' </summary>
    Public Function cierraCaja(ByVal total As Int32, ByVal ventas As Integer, ByVal anotacion As String) As Boolean
        Dim resultado As Boolean
        _query = "insert into cajaoperacion(IDCaja,Operacion,Descripcion,Total,IDUsuario,Codigo,Abierto) values('" & NROCAJA & "','VENTAS','Total vendido','" & ventas & "'," & IDUSUARIO & "," & CODIGOCAJAOPERACION & ",0)"
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn())
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            cmd.ExecuteNonQuery()
            resultado = True
        Catch ex As Exception
            resultado = False
        End Try

        _query = "insert into cajaoperacion(IDCaja,Operacion,Descripcion,Total,IDUsuario,Codigo,Abierto) values('" & NROCAJA & "','CERRAR',@anotacion,'" & total & "'," & IDUSUARIO & "," & CODIGOCAJAOPERACION & ",0)"
        cmd = New SqlCeCommand(_query, oBcn._cnn())
        cmd.Parameters.AddWithValue("@anotacion", If(anotacion, ""))
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then
                oBcn._cnn.Open()
            End If
            cmd.ExecuteNonQuery()
            resultado = True
        Catch ex As Exception
            resultado = False
        End Try

        If resultado Then
            ' This update also closes the ABRIR, INGRESO, RETIRO and PAGO FIADO rows of the code,
            ' which removes them from cajaAbierta and listaCajaAbierta, since both filter on
            ' Abierto=1.
            _query = "update  cajaoperacion set Abierto=0 where Codigo='" & CODIGOCAJAOPERACION & "' "
            cmd = New SqlCeCommand(_query, oBcn._cnn())
            Try
                If oBcn._cnn.State = ConnectionState.Closed Then
                    oBcn._cnn.Open()
                End If
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        End If
        Return resultado
    End Function
    ''' <summary>
    ''' Adds a cash-in row with Abierto=1 to the current session, so it appears in listaCajaAbierta
    ''' until cierraCaja closes the code. The note is a parameter and the amount is written as
    ''' quoted text.
    ''' </summary>
    Public Function ingresaDineroCaja(ByVal dinero As Integer, ByVal anotacion As String) As Boolean
        _query = "insert into cajaoperacion(IDCaja,Operacion,Descripcion,Total,IDUsuario,Codigo,Abierto) values('" & NROCAJA & "','INGRESO',@anotacion,'" & dinero & "'," & IDUSUARIO & "," & CODIGOCAJAOPERACION & ",1)"
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn())
        cmd.Parameters.AddWithValue("@anotacion", If(anotacion, ""))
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
    ''' Records a withdrawal the same way as ingresaDineroCaja, with the RETIRO operation; the
    ''' amount is stored as passed and is not negated here.
    ''' </summary>
    Public Function retiraDineroCaja(ByVal dinero As Integer, ByVal anotacion As String) As Boolean
        _query = "insert into cajaoperacion(IDCaja,Operacion,Descripcion,Total,IDUsuario,Codigo,Abierto) values('" & NROCAJA & "','RETIRO',@anotacion,'" & dinero & "'," & IDUSUARIO & "," & CODIGOCAJAOPERACION & ",1)"
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn())
        cmd.Parameters.AddWithValue("@anotacion", If(anotacion, ""))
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
    ''' Adds a PAGO FIADO row with an empty description and Abierto=1 to the current session.
    ''' </summary>
    Public Function pagoFiadoCaja(ByVal total As Integer) As Boolean
        _query = "insert into cajaoperacion(IDCaja,Operacion,Descripcion,IDUsuario,Total,Abierto,Codigo) values('" & NROCAJA & "','PAGO FIADO',''," & IDUSUARIO & "," & total & ",1,'" & CODIGOCAJAOPERACION & "')"
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn())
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
    ''' Lists every configuration row after row 1 with its columns renamed for display, so for those
    ''' rows the Param columns read as Concepto, Impresiones, Impresora, Ancho and Alto.
    ''' </summary>
    Public Function configuracionImpresora() As DataTable
        Dim dt As New DataTable
        _query = "select IDConfiguracion as ID,Param1 as Concepto,Param2 as Impresiones,Param3 as Impresora,Param4 as Ancho,Param5 as Alto from configuracion where IDConfiguracion>1 "
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Stores the copy count in Param2, the column that configuracionImpresora shows as
    ''' Impresiones; both Integer values are joined directly into the text.
    ''' </summary>
    Public Function updateConfiguracionImpresora(ByVal id As Integer, ByVal cant As Integer) As Boolean
        _query = "UPDATE configuracion set Param2='" & cant & "' where IDConfiguracion=" & id
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn())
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

    Public Function listaMonedas() As DataTable
        Dim dt As New DataTable
        _query = "select IDMoneda,Nombre from monedas "

        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Updates company 1 only. The six text fields are parameters with Nothing replaced by empty
    ''' strings, while deliv is concatenated into Delivery as a number.
    ''' </summary>
    Public Function updateEmpresa(ByVal nombre As String, ByVal rut As String, ByVal giro As String, ByVal direccion As String, ByVal ciudad As String, ByVal telefono As String, ByVal deliv As Integer) As Boolean
        _query = "UPDATE empresa set Nombre=@nombre,Rut=@rut,Giro=@giro,Direccion=@direccion ,Ciudad=@ciudad,Telefono=@telefono,Delivery=" & deliv & " where IDEmpresa=1"
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn())
        cmd.Parameters.AddWithValue("@nombre", If(nombre, ""))
        cmd.Parameters.AddWithValue("@rut", If(rut, ""))
        cmd.Parameters.AddWithValue("@giro", If(giro, ""))
        cmd.Parameters.AddWithValue("@direccion", If(direccion, ""))
        cmd.Parameters.AddWithValue("@ciudad", If(ciudad, ""))
        cmd.Parameters.AddWithValue("@telefono", If(telefono, ""))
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
    ''' Updates the fiscal settings of company 1; the two Integer values are written as quoted text
    ''' and the three strings as parameters.
    ''' </summary>
    Public Function updateEmpresaImpFiscal(ByVal usaimpfsc As Integer, ByVal rolunicotrib As String, ByVal nfechares As String, ByVal nroinivale As Integer, ByVal casa As String) As Boolean
        _query = "UPDATE empresa set UsaImpFsc='" & usaimpfsc & "',RolUnicoTributa=@rolunicotrib,NFechaRes=@nfechares,NroIniVale='" & nroinivale & "',CasaMatriz=@casa  where IDEmpresa=1"
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn())
        cmd.Parameters.AddWithValue("@rolunicotrib", If(rolunicotrib, ""))
        cmd.Parameters.AddWithValue("@nfechares", If(nfechares, ""))
        cmd.Parameters.AddWithValue("@casa", If(casa, ""))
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
    ''' Same columns as datosEmpresa but restricted to IDEmpresa=1, the row that updateEmpresa and
    ''' updateEmpresaImpFiscal write.
    ''' </summary>
    Public Function listarEmpresa() As DataTable
        Dim dt As New DataTable
        _query = " select Nombre,Rut,Giro,Direccion,Ciudad,Telefono,UsaImpFsc,RolUnicoTributa,NFechaRes,NroIniVale,CasaMatriz,Delivery  from empresa where IDEmpresa=1"
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Looks up an exact table and column pair in information_schema.columns; any matching row
    ''' gives True and none gives False.
    ''' </summary>
    Public Function existeColumna(ByVal tabla As String, ByVal columna As String) As Boolean
        Dim dt As New DataTable
        _query = "SELECT *  FROM information_schema.columns  WHERE  Table_Name = @tabla AND Column_Name = @columna "

        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        da.SelectCommand.Parameters.AddWithValue("@tabla", If(tabla, ""))
        da.SelectCommand.Parameters.AddWithValue("@columna", If(columna, ""))
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same check as existeColumna, made against information_schema.tables.
    ''' </summary>
    Public Function existeTabla(ByVal tabla As String) As Boolean
        Dim dt As New DataTable
        _query = "SELECT *  FROM information_schema.tables where TABLE_NAME= @tabla "
        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        da.SelectCommand.Parameters.AddWithValue("@tabla", If(tabla, ""))
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Adds a NOT NULL column whose DEFAULT fills the existing rows. The table name is
    ''' bracket-quoted with ] doubled, so a]b becomes [a]]b]. The default becomes a quoted literal
    ''' with ' doubled, so it's becomes 'it''s'. columna and tipo are inserted unchanged.
    ''' </summary>
    Public Function agregaColumna(ByVal tabla As String, ByVal columna As String, ByVal tipo As String, ByVal defecto As String) As Boolean
        _query = "ALTER TABLE [" & If(tabla, "").Replace("]", "]]") & "] ADD " & columna & " " & tipo & "  NOT NULL DEFAULT '" & If(defecto, "").Replace("'", "''") & "'"
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn())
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
    ''' Runs any statement text as given and reports only success or failure. Because every
    ''' exception is caught here, callers such as limpiaBase and limpiaOperaciones keep going after
    ''' a failed statement.
    ''' </summary>
    Public Function ejecutaQuery(ByVal query As String) As Boolean
        Dim cmd As New SqlCeCommand(query, oBcn._cnn())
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
    ''' Deletes every cajaoperacion row with that Codigo, which removes a whole session in one
    ''' statement: its opening, its movements and its closing.
    ''' </summary>
    Public Function eliminaCierre(ByVal codigocierre As Integer) As Boolean
        _query = "delete from cajaoperacion where Codigo='" & codigocierre & "'"
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn())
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
    ''' Empties the operation tables first through limpiaOperaciones, then the product, category,
    ''' client and supplier tables. Each identity is restarted at 1, so new rows number from 1
    ''' again. It then reinserts one generic client with id 1 and run 0-0; the statement calls
    ''' cannot reach the Catch, since ejecutaQuery catches its own exceptions.
    ''' </summary>
    Public Function limpiaBase() As Boolean
        Try
            limpiaOperaciones()
            ejecutaQuery("delete from productos_compuestos")
            ejecutaQuery("ALTER TABLE productos_compuestos ALTER COLUMN IDCompuesto IDENTITY (1, 1)")
            ejecutaQuery("delete from categoria_producto")
            ejecutaQuery("ALTER TABLE categoria_producto ALTER COLUMN IDCategoria IDENTITY (1, 1)")
            ejecutaQuery("delete from productos")
            ejecutaQuery("ALTER TABLE productos ALTER COLUMN IDProducto IDENTITY (1, 1)")
            ejecutaQuery("delete from clientes")
            ejecutaQuery("ALTER TABLE clientes ALTER COLUMN IDCliente IDENTITY (1, 1)")
            ejecutaQuery("delete from proveedor")
            ejecutaQuery("ALTER TABLE proveedor ALTER COLUMN IDProveedor IDENTITY (1, 1)")
            Dim cli As New clsClientes
            cli.id = 1
            cli.run = "0-0"
            cli.nombre = "Genérico"
            cli.ciudad = ""
            cli.telefono = 0
            cli.insertarCliente(cli)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Clears sales, payments, cash operations, logs and service records, restarting the identity
    ''' wherever an ALTER follows a delete. Detail tables such as detalle_venta and detalle_atencion
    ''' are deleted before their header tables. ventas_tipopago and the two detail tables get no
    ''' identity reset.
    ''' </summary>
    Public Function limpiaOperaciones() As Boolean
        Try
            ejecutaQuery("delete from   ventas_tipopago")
            ejecutaQuery("delete from ingreso_salida_rapida")
            ejecutaQuery("ALTER TABLE ingreso_salida_rapida ALTER COLUMN ID IDENTITY (1, 1)")
            ejecutaQuery("delete from ofertas")
            ejecutaQuery("ALTER TABLE ofertas ALTER COLUMN IDOferta IDENTITY (1, 1)")
            ejecutaQuery("delete from detalle_venta")
            ejecutaQuery("delete from cajaoperacion")
            ejecutaQuery("ALTER TABLE cajaoperacion ALTER COLUMN ID IDENTITY (1, 1)")
            ejecutaQuery("delete from abonos")
            ejecutaQuery("ALTER TABLE abonos ALTER COLUMN IDAbono IDENTITY (1, 1)")
            ejecutaQuery("delete from logs")
            ejecutaQuery("ALTER TABLE logs ALTER COLUMN IDLog IDENTITY (1, 1)")
            ejecutaQuery("delete from mermas")
            ejecutaQuery("ALTER TABLE mermas ALTER COLUMN IDMerma IDENTITY (1, 1)")
            ejecutaQuery("delete from ventas")
            ejecutaQuery("ALTER TABLE ventas ALTER COLUMN IDVenta IDENTITY (1, 1)")
            ejecutaQuery("delete from detalle_atencion")
            ejecutaQuery("delete from atenciones")
            ejecutaQuery("ALTER TABLE atenciones ALTER COLUMN IDAtencion IDENTITY (1, 1)")
            ' Every mesas row is set back to state 1 once the service records are gone.
            ejecutaQuery("update mesas set IDEstado=1")

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Lists module permissions for profile 2 only, turning each flag equal to 1 into the text True
    ''' and any other value into False.
    ''' </summary>
    Public Function permisos() As DataTable
        Dim dt As New DataTable
        _query = "select pp.IDPermiso, mo.Modulo,case pp.Ver when 1 then 'True' ELSE 'False' END as Ver,case pp.Crear when 1 then 'True' ELSE 'False' END as Crear,case pp.Modificar when 1 then 'True' ELSE 'False' END as Modificar,case pp.Eliminar when 1 then 'True' ELSE 'False' END as Eliminar FROM permiso_perfil pp inner join modulos mo on pp.IDModulo=mo.IDModulo where pp.IDPerfil=2"

        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Writes the four flags of one permission row as quoted numbers; passing 1 makes that flag
    ''' read True in permisos.
    ''' </summary>
    Public Function updatePermiso(ByVal idpermiso As Integer, ByVal ver As Integer, ByVal crear As Integer, ByVal modifica As Integer, ByVal elimina As Integer) As Boolean
        _query = "UPDATE permiso_perfil set Ver='" & ver & "',Crear='" & crear & "',Modificar='" & modifica & "',Eliminar='" & elimina & "'  where IDPermiso=" & idpermiso
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn())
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
    ''' Returns the flags of one profile and module in the order Ver, Crear, Modificar, Eliminar.
    ''' per(4) declares five elements, indexes 0 to 4, and index 4 stays 0. With no matching row all
    ''' entries stay 0, and with several rows the last row read wins.
    ''' </summary>
    Public Function permisomodulo(ByVal perfillog As Integer, ByVal idmodulo As Integer) As Int32()
        Dim per(4) As Integer
        Dim dt As New DataTable


        _query = "select Ver,Crear,Modificar, Eliminar FROM permiso_perfil  where IDPerfil=" & perfillog & " AND IDModulo=" & idmodulo

        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        da.Fill(dt)
        Dim row As DataRow
        For Each row In dt.Rows
            per(0) = row.Item(0)
            per(1) = row.Item(1)
            per(2) = row.Item(2)
            per(3) = row.Item(3)
        Next
        Return per

    End Function

    ''' <summary>
    ''' Returns every module's raw flags for the given profile, unlike permisos, which fixes profile
    ''' 2 and converts the flags to text.
    ''' </summary>
    Public Function permisosperfil(ByVal perfillog As Integer) As DataTable
        Dim dt As New DataTable
        _query = "select IDModulo,Ver,Crear,Modificar, Eliminar FROM permiso_perfil  where IDPerfil=" & perfillog

        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        da.Fill(dt)
        Return dt
    End Function


    ''' <summary>
    ''' Lists the mesas rows whose state is anything other than 4.
    ''' </summary>
    Public Function listaMesas() As DataTable
        Dim dt As New DataTable
        _query = "select IDMesa,Nombre,IDEstado FROM mesas where  IDEstado!=4"

        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Lists every mesas row and maps state 4 to 0 and any other state to 1 in Estado, the same
    ''' split that listaMesas uses to exclude rows.
    ''' </summary>
    Public Function listaTodasMesas() As DataTable
        Dim dt As New DataTable
        _query = "select IDMesa,Nombre,(case IDEstado when 4 then 0 else 1 end) as Estado FROM mesas "

        Dim da As New SqlCeDataAdapter(_query, oBcn._cnn())
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Sets the state and name of one mesas row; the state is quoted as text and the name is passed
    ''' as a parameter.
    ''' </summary>
    Public Function modificaMesa(ByVal idmesa As Integer, ByVal estado As Integer, ByVal nombre As String) As Boolean
        _query = "UPDATE mesas set IDEstado='" & estado & "',Nombre=@nombre  where IDMesa=" & idmesa
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn())
        cmd.Parameters.AddWithValue("@nombre", If(nombre, ""))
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
    ''' Inserts a mesas row with the given state and name, leaving IDMesa to the database.
    ''' </summary>
    Public Function insertaMesa(ByVal estado As Integer, ByVal nombre As String) As Boolean
        _query = "insert into mesas (IDEstado,Nombre) values('" & estado & "',@nombre) "
        Dim cmd As New SqlCeCommand(_query, oBcn._cnn())
        cmd.Parameters.AddWithValue("@nombre", If(nombre, ""))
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
End Class
