Public Class frmClientes
End Class
