Imports System.Data.SqlServerCe

''' <summary>
''' Each instance owns its own clsConexion, so every method here runs on that one connection object
''' and shares the single _query text.
''' </summary>
Public Class clsClientes
    ''' <summary>
    ''' Holds the SQL of the most recent call; each method overwrites it before building its adapter
    ''' or command.
    ''' </summary>
    Public _query As String = ""
    Public oBcn As New clsConexion
    Private _id As Integer
    Private _run As String
    Private _nombre As String
    Private _ciudad As String
    Private _telefono As String

    ''' <summary>
    ''' Every client, the generic one (IDCliente 1) first. The combos show Nombre and keep
    ''' IDCliente; frmClientes shows all the columns.
    ''' </summary>
    Public Function listarcomboClientes() As DataTable
        Dim _oDaT As SqlCeDataAdapter
        Dim _oDT As New DataTable
        _query = "select IDCliente,Run,Nombre,Ciudad,Telefono from clientes order by IDCliente"
        _oDaT = New SqlCeDataAdapter(_query, oBcn._cnn)
        ' Fill opens the connection itself when it is closed and returns it to the state it found,
        ' so no explicit Open is needed here.
        _oDaT.Fill(_oDT)
        Return _oDT
    End Function

    ''' <summary>
    ''' The id is numbered by the table, so objCliente.id is not stored.
    ''' </summary>
    Public Function insertarCliente(ByVal objCliente As clsClientes) As Boolean
        _query = "insert into clientes (Run,Nombre,Ciudad,Telefono)" & _
                 "values(@run,@nombre,@ciudad,@telefono);"
        Dim _cmd As New SqlCeCommand(_query, oBcn._cnn)
        ' CStr turns an unset property into Nothing and If then substitutes an empty string, so
        ' unset fields are stored as empty text rather than null.
        _cmd.Parameters.AddWithValue("@run", If(CStr(objCliente.run), ""))
        _cmd.Parameters.AddWithValue("@nombre", If(CStr(objCliente.nombre), ""))
        _cmd.Parameters.AddWithValue("@ciudad", If(CStr(objCliente.ciudad), ""))
        _cmd.Parameters.AddWithValue("@telefono", If(CStr(objCliente.telefono), ""))
        Try
            ' The connection is opened only when closed, so one already open is reused instead of
            ' being opened a second time.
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
    ''' These properties are declared without a type, so they store Object and accept any value
    ''' until insertarCliente converts each one with CStr.
    ''' </summary>
    Public Property id()
        Get
            Return _id
        End Get
        Set(ByVal value)
            _id = value
        End Set
    End Property
    Public Property run()
        Get
            Return _run
        End Get
        Set(ByVal value)
            _run = value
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
    Public Property ciudad()
        Get
            Return _ciudad
        End Get
        Set(ByVal value)
            _ciudad = value
        End Set
    End Property
    Public Property telefono()
        Get
            Return _telefono
        End Get
        Set(ByVal value)
            _telefono = value
        End Set
    End Property
End Class
