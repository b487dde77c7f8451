''' <summary>
''' Starts the program as its own start does (frmLogin's load brings the database up to date)
''' and sets what a good login sets, since the licence check stays in force and tests begin
''' behind it.
''' </summary>
Public Module Programa
    Private iniciado As Boolean

    Public Sub Inicia()
        If iniciado Then Return
        UI.Run(Sub() JalviNex.My.MyProject.Forms.frmLogin.Show())
        iniciado = True
    End Sub

    ''' <summary>The globals frmLogin sets for a good login with this account, and its till.</summary>
    Public Sub Entra(Optional ByVal cuenta As String = "admin", Optional ByVal clave As String = "admin")
        Inicia()
        Dim usuario As New clsUsuarios
        Dim nombre = usuario.validaLogin(cuenta, clave)
        Assert.NotEqual("", nombre)
        usuario.obtieneNroCaja("TEST")
        If usuario.idcaja < 1 Then
            usuario.insertaNroCaja("TEST")
            usuario.obtieneNroCaja("TEST")
        End If
        USUARIOLOGUEADO = nombre
        NOMBREVENDEDOR = nombre
        IDUSUARIO = usuario.idusuario
        IDPERFIL = usuario.idperfil
        NROCAJA = usuario.idcaja
        ' A registered licence's login leaves the demo limits off (frmLogin_Load); the test of the
        ' demo limit turns them on for itself.
        DEMO = False
        Dim conf = New clsGeneral().datosConfiguracion()
        MONEDA = conf.Rows(0)("Param2")
        SIMBOLOM = conf.Rows(0)("SimboloM")
    End Sub
End Module
