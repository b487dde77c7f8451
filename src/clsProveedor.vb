''' <summary>
''' Reads and writes rows of the proveedor table through the connection held by oBcn. Reads use SQL
''' Server Compact data adapters, and writes use commands. Every method first stores its SQL text in
''' the public _query field, so afterwards that field holds the last statement issued. Reads let
''' Fill deal with the connection. The insert, update and delete methods open the connection
''' themselves if it is closed and leave it open, returning True when the statement runs and False
''' when any exception is raised.
''' </summary>
Public Class clsProveedor
    ''' <summary>
    ''' Shared by all methods and overwritten on every call, so it only reflects the most recent
    ''' statement.
    ''' </summary>
    Public _query As String = ""
    Public oBcn As New clsConexion

    Public Function listarProveedor(Optional run As String = "") As DataTable
        Dim dat As New DataTable
        If run <> "" Then
            _query = "SELECT IDProveedor,Rut, Nombre, Direccion, FNOFijo, FNOCelular, Ciudad, Email, Web FROM proveedor WHERE Rut=@rut"
        Else
            _query = "SELECT IDProveedor,Rut, Nombre, Direccion, FNOFijo, FNOCelular, Ciudad, Email, Web FROM proveedor"
        End If

        Dim adp As New SqlServerCe.SqlCeDataAdapter(_query, oBcn._cnn)
        ' This condition must match the one that chose the query text, because @rut appears only
        ' in the filtered query.
        If run <> "" Then adp.SelectCommand.Parameters.AddWithValue("@rut", run)
        adp.Fill(dat)
        Return dat
    End Function
    ''' <summary>
    ''' Returns only the id and the name, the two columns needed to fill a selection list.
    ''' </summary>
    Public Function listarcomboProveedor() As DataTable
        Dim dat As New DataTable
        _query = "select IDProveedor, Nombre FROM proveedor"
        Dim adp As New SqlServerCe.SqlCeDataAdapter(_query, oBcn._cnn)
        adp.Fill(dat)
        Return dat
    End Function

    ''' <summary>
    ''' Each Nothing argument is replaced by an empty string through If(x, ""), so the update writes
    ''' "" rather than NULL. The row is matched on IDProveedor. If the id matches nothing, zero rows
    ''' are affected and the method still returns True, because the count from ExecuteNonQuery is
    ''' not checked.
    ''' </summary>
    Public Function actualizarProveedor(id As String, rut As String, nombre As String, direccion As String, telefonoF As String, telefonoC As String, ciudad As String, email As String, paginaw As String) As Boolean
        _query = "update proveedor set Rut=@rut, Nombre=@nombre,Direccion=@direccion,FNOFijo=@telefonoF,FNOCelular=@telefonoC,Ciudad=@ciudad,Email=@email,Web=@paginaw WHERE IDProveedor=@id"
        Dim cmd As New SqlServerCe.SqlCeCommand(_query, oBcn._cnn)
        cmd.Parameters.AddWithValue("@rut", If(rut, ""))
        cmd.Parameters.AddWithValue("@nombre", If(nombre, ""))
        cmd.Parameters.AddWithValue("@direccion", If(direccion, ""))
        cmd.Parameters.AddWithValue("@telefonoF", If(telefonoF, ""))
        cmd.Parameters.AddWithValue("@telefonoC", If(telefonoC, ""))
        cmd.Parameters.AddWithValue("@ciudad", If(ciudad, ""))
        cmd.Parameters.AddWithValue("@email", If(email, ""))
        cmd.Parameters.AddWithValue("@paginaw", If(paginaw, ""))
        cmd.Parameters.AddWithValue("@id", If(id, ""))
        Try
            ' The connection is opened only when it is closed and is never closed here, so later
            ' calls on the same oBcn find it already open.
            If oBcn._cnn.State = ConnectionState.Closed Then oBcn._cnn.Open()
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Uses the same Nothing-to-empty-string rule as actualizarProveedor. IDProveedor is not
    ''' supplied and is left for the table to fill. Any exception is discarded and reported only as
    ''' False.
    ''' </summary>
    Public Function insertarProveedor(rut As String, nombre As String, direccion As String, telefonoF As String, telefonoC As String, ciudad As String, email As String, paginaw As String) As Boolean
        _query = "insert into proveedor (Rut, Nombre, Direccion, FNOFijo, FNOCelular, Ciudad, Email, Web)values(@rut,@nombre,@direccion,@telefonoF,@telefonoC,@ciudad,@email,@paginaw)"
        Dim cmd As New SqlServerCe.SqlCeCommand(_query, oBcn._cnn)
        cmd.Parameters.AddWithValue("@rut", If(rut, ""))
        cmd.Parameters.AddWithValue("@nombre", If(nombre, ""))
        cmd.Parameters.AddWithValue("@direccion", If(direccion, ""))
        cmd.Parameters.AddWithValue("@telefonoF", If(telefonoF, ""))
        cmd.Parameters.AddWithValue("@telefonoC", If(telefonoC, ""))
        cmd.Parameters.AddWithValue("@ciudad", If(ciudad, ""))
        cmd.Parameters.AddWithValue("@email", If(email, ""))
        cmd.Parameters.AddWithValue("@paginaw", If(paginaw, ""))
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then oBcn._cnn.Open()
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The argument is compared with IDProveedor, not with Rut. A delete that matches no row still
    ''' returns True.
    ''' </summary>
    Public Function eliminarProveedor(run As String) As Boolean
        _query = "delete from proveedor where IDProveedor=@id"
        Dim cmd As New SqlServerCe.SqlCeCommand(_query, oBcn._cnn)
        cmd.Parameters.AddWithValue("@id", If(run, ""))
        Try
            If oBcn._cnn.State = ConnectionState.Closed Then oBcn._cnn.Open()
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
