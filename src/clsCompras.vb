''' <summary>
''' Purchases. frmCompraVenta keeps an instance and calls nothing on it.
''' </summary>
Public Class clsCompras
End Class
