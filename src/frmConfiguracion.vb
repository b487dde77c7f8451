Public Class frmConfiguracion
End Class
