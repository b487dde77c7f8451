Public Class frmUsuarios
    Public Sub creaUsuario()
    End Sub
    Public Sub modificaPassUsuario()
    End Sub
End Class
