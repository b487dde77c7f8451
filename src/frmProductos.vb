Public Class frmProductos
End Class
