Imports System.Data.SqlServerCe

Public Class clsUsuarios
    ''' <summary>
    ''' Holds the SQL text of the last statement built here; each method overwrites it.
    ''' </summary>
    Public _query As String = ""
    ''' <summary>
    ''' Every query runs on oBcn._cnn; an adapter's Fill opens and closes a closed connection by
    ''' itself, while the commands below open it explicitly and leave it open.
    ''' </summary>
    Public oBcn As New clsConexion
    Private _cuenta As String
    Private _password As String
    Private _nombre As String
    Private _idperfil As Integer
    ''' <summary>
    ''' Filled by validaLogin for the matched user; modificaClaveUsuario and modificaUsuario read it
    ''' from the object they are given.
    ''' </summary>
    Private _idusuario As Integer
    Private _activo As Integer
    Private _idcaja As Integer
    Public Function listarUsuarios(Optional ByVal cuenta As String = "") As DataTable
        Dim _oDaT As SqlCeDataAdapter
        Dim _oDT As New DataTable
        ' An empty cuenta lists every user; otherwise only the row whose Cuenta equals it, bound
        ' as a parameter rather than concatenated into the SQL.
        If cuenta <> "" Then
            _query = " select usu.IDUsuario,IDPerfil, Nombre,Cuenta,Activo  from usuarios usu  " & _
                    "where Cuenta=@cuenta"
        Else
            _query = " select usu.IDUsuario,IDPerfil, Nombre,Cuenta,Activo  from usuarios usu "
        End If


        _oDaT = New SqlCeDataAdapter(_query, oBcn._cnn)
        If cuenta <> "" Then
            _oDaT.SelectCommand.Parameters.AddWithValue("@cuenta", cuenta)
        End If
        _oDaT.Fill(_oDT)
        Return _oDT
    End Function
    Public Function validaAdmin(ByVal login As String, ByVal pass As String, ByVal idtienda As Integer) As Boolean
        Dim _oDaT As SqlCeDataAdapter
        Dim _oDT As New DataTable

        ' Password is written as varbinary (see insertarUsuario), so it is cast back to nvarchar
        ' to compare with the plain text argument; unlike validaLogin, Activo is not checked here.
        _query = "select IDPerfil as Perfil from usuarios where Cuenta=@login AND Cast(Password As nvarchar(255))=@pass"
        _oDaT = New SqlCeDataAdapter(_query, oBcn._cnn)
        _oDaT.SelectCommand.Parameters.AddWithValue("@login", If(login, ""))
        _oDaT.SelectCommand.Parameters.AddWithValue("@pass", If(pass, ""))

        _oDaT.Fill(_oDT)

        ' Only the first matching row is examined; no match returns False.
        If _oDT.Rows.Count > 0 Then
            ' Profile 2 is the seller; every other profile is an administrator, as at login.
            If _oDT.Rows(0)("Perfil") <> 2 Then
                Return True
            End If
        End If

        Return False
    End Function
    Public Function validaLogin(ByVal login As String, ByVal pass As String) As String
        Dim _oDaT As SqlCeDataAdapter
        Dim _oDT As New DataTable

        ' Only active users (Activo=1) can log in, using the same varbinary-to-nvarchar password
        ' comparison as validaAdmin.
        _query = " select usu.IDUsuario,IDPerfil,Nombre from usuarios usu where Activo=1 " & _
                 " AND Cuenta=@login AND Cast(Password As nvarchar(255))=@pass"
        _oDaT = New SqlCeDataAdapter(_query, oBcn._cnn)
        _oDaT.SelectCommand.Parameters.AddWithValue("@login", If(login, ""))
        _oDaT.SelectCommand.Parameters.AddWithValue("@pass", If(pass, ""))

        _oDaT.Fill(_oDT)
        Dim _nombre As String = ""
        ' On a match the user's id and profile are kept on this instance for later reads through
        ' idusuario and idperfil; with no match they keep earlier values, and the empty name
        ' returned signals failure.
        If _oDT.Rows.Count > 0 Then
            _nombre = _oDT.Rows(0)("Nombre")
            _idusuario = _oDT.Rows(0)("IDUsuario")
            _idperfil = _oDT.Rows(0)("IDPerfil")
        End If
        Return _nombre
    End Function
    ''' <summary>
    ''' Returns the register number assigned to the machine, or an empty string if the machine is
    ''' not registered; a found value is also stored in _idcaja.
    ''' </summary>
    Public Function obtieneNroCaja(ByVal idmaquina As String) As String
        Dim _oDaT As SqlCeDataAdapter
        Dim _oDT As New DataTable

        _query = "select empm.IDCaja  from  empresa_maquinas empm  where empm.IDMaquina=@idmaquina "
        _oDaT = New SqlCeDataAdapter(_query, oBcn._cnn)
        _oDaT.SelectCommand.Parameters.AddWithValue("@idmaquina", If(idmaquina, ""))

        _oDaT.Fill(_oDT)
        Dim nroCaja As String = ""
        If _oDT.Rows.Count > 0 Then
            _idcaja = _oDT.Rows(0)("IDCaja")
            ' IDCaja is numeric; assigning it to the String nroCaja converts it, so 4 becomes "4".
            nroCaja = _idcaja
        End If
        Return nroCaja
    End Function
    Public Function listarPerfiles() As DataTable
        Dim _oDaT As SqlCeDataAdapter
        Dim _oDT As New DataTable
        _query = "select IDPerfil,Descripcion FROM Perfiles"
        _oDaT = New SqlCeDataAdapter(_query, oBcn._cnn)
        _oDaT.Fill(_oDT)
        Return _oDT
    End Function
    ''' <summary>
    ''' Counts all registered machines; insertaNroCaja uses the count to derive the next register
    ''' number.
    ''' </summary>
    Public Function getCantidadMaquinas() As Integer
        Dim _oDaT As SqlCeDataAdapter
        Dim _oDT As New DataTable
        _query = "select count(*) as total from empresa_maquinas "
        _oDaT = New SqlCeDataAdapter(_query, oBcn._cnn)
        _oDaT.Fill(_oDT)
        Dim _total As Integer = 0
        If _oDT.Rows.Count > 0 Then
            _total = _oDT.Rows(0)("total")
        End If
        Return _total
    End Function
    Public Function insertaNroCaja(ByVal idMachine As String) As Boolean
        ' Register numbers follow the count: with 3 machines registered, the new machine gets
        ' IDCaja 4.
        Dim nroCaja As Integer = getCantidadMaquinas() + 1
        ' IDEmpresa is fixed at 1 for every inserted machine.
        _query = "insert into empresa_maquinas (IDEmpresa,IDMaquina,IDCaja)" & _
                                                  "values(1,@idmaquina, @idcaja);"
        Dim _cmd As New SqlCeCommand(_query, oBcn._cnn)
        _cmd.Parameters.AddWithValue("@idmaquina", If(idMachine, ""))
        _cmd.Parameters.AddWithValue("@idcaja", nroCaja)
        ' Any database error, including one raised while opening the connection, returns False
        ' without rethrowing.
        Try
            If (oBcn._cnn.State = ConnectionState.Closed) Then
                oBcn._cnn.Open()
            End If

            _cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function insertarUsuario(ByVal objUsuario As clsUsuarios) As Boolean
        ' An existing account returns False before any insert, the same result as a database
        ' failure.
        If existeCuenta(objUsuario.cuenta) = True Then
            Return False
        Else
            ' The password is cast to varbinary(255) on write; validaAdmin and validaLogin cast it
            ' back to nvarchar(255) to compare.
            _query = "insert into usuarios (IDPerfil,Nombre,Cuenta,Password,Activo)" & _
                                                  "values(@idperfil,@nombre,@cuenta,Cast(@password As varbinary(255)),@activo);"
            Dim _cmd As New SqlCeCommand(_query, oBcn._cnn)
            _cmd.Parameters.AddWithValue("@idperfil", objUsuario._idperfil)
            ' nombre and cuenta are Object-typed properties, so CStr converts them to String
            ' before the Nothing check.
            _cmd.Parameters.AddWithValue("@nombre", If(CStr(objUsuario.nombre), ""))
            _cmd.Parameters.AddWithValue("@cuenta", If(CStr(objUsuario.cuenta), ""))
            _cmd.Parameters.AddWithValue("@password", If(objUsuario._password, ""))
            _cmd.Parameters.AddWithValue("@activo", objUsuario._activo)
            Try
                If (oBcn._cnn.State = ConnectionState.Closed) Then
                    oBcn._cnn.Open()
                End If

                _cmd.ExecuteNonQuery()
                Return True
            Catch ex As Exception
                Return False
            End Try
        End If
    End Function

    ''' <summary>
    ''' True when at least one user already has this account name; insertarUsuario relies on it to
    ''' reject an existing Cuenta.
    ''' </summary>
    Public Function existeCuenta(ByVal cuenta As String) As Boolean
        Dim _oDaT As SqlCeDataAdapter
        Dim _oDT As New DataTable

        _query = "select IDUsuario  from usuarios where Cuenta=@cuenta"
        _oDaT = New SqlCeDataAdapter(_query, oBcn._cnn)
        _oDaT.SelectCommand.Parameters.AddWithValue("@cuenta", If(cuenta, ""))

        _oDaT.Fill(_oDT)

        If _oDT.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Changes only the password of the user with objUsuario's IDUsuario; True is returned even if
    ''' no row matched, since the affected-row count is ignored.
    ''' </summary>
    Public Function modificaClaveUsuario(ByVal objUsuario As clsUsuarios) As Boolean
        _query = "UPDATE usuarios SET Password=Cast(@password As varbinary(255)) WHERE IDUsuario=@idusuario"
        Dim _cmd As New SqlCeCommand(_query, oBcn._cnn)
        _cmd.Parameters.AddWithValue("@password", If(objUsuario._password, ""))
        _cmd.Parameters.AddWithValue("@idusuario", objUsuario._idusuario)
        Try
            If (oBcn._cnn.State = ConnectionState.Closed) Then
                oBcn._cnn.Open()
            End If

            _cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function modificaUsuario(ByVal objUsuario As clsUsuarios) As Boolean
        ' Updates profile, name and active flag by IDUsuario; Cuenta and Password are left
        ' unchanged.
        _query = "UPDATE usuarios SET IDPerfil=@idperfil,Nombre=@nombre,Activo=@activo WHERE IDUsuario=@idusuario"
        Dim _cmd As New SqlCeCommand(_query, oBcn._cnn)
        _cmd.Parameters.AddWithValue("@idperfil", objUsuario._idperfil)
        _cmd.Parameters.AddWithValue("@nombre", If(objUsuario._nombre, ""))
        _cmd.Parameters.AddWithValue("@activo", objUsuario._activo)
        _cmd.Parameters.AddWithValue("@idusuario", objUsuario._idusuario)
        Try
            If (oBcn._cnn.State = ConnectionState.Closed) Then
                oBcn._cnn.Open()
            End If

            _cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Properties declared without As are Object-typed; a set converts the value implicitly to the
    ''' backing field's type, so a non-numeric value for a numeric field fails at run time.
    ''' </summary>
    Public Property idusuario()
        Get
            Return _idusuario
        End Get
        Set(ByVal value)
            _idusuario = value
        End Set
    End Property
    Public Property activo()
        Get
            Return _activo
        End Get
        Set(ByVal value)
            _activo = value
        End Set
    End Property
    Public Property cuenta()
        Get
            Return _cuenta
        End Get
        Set(ByVal value)
            _cuenta = value
        End Set
    End Property
    Public Property nombre()
        Get
            Return _nombre
        End Get
        Set(ByVal value)
            _nombre = value
        End Set
    End Property
    Public Property password()
        Get
            Return _password
        End Get
        Set(ByVal value)
            _password = value
        End Set
    End Property
    Public Property idperfil()
        Get
            Return _idperfil
        End Get
        Set(ByVal value)
            _idperfil = value
        End Set
    End Property
    ''' <summary>
    ''' Also set by obtieneNroCaja when the machine is found.
    ''' </summary>
    Public Property idcaja()
        Get
            Return _idcaja
        End Get
        Set(ByVal value)
            _idcaja = value
        End Set
    End Property
End Class
