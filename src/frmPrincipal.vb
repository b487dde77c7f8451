Public Class frmPrincipal
    Public Sub imprimir(ByVal tipo As Integer, ByVal nrodoc As String, ByVal textopaga As String, ByVal vuelto As String, ByVal recargo As Double, ByVal externa As Long, ByVal observacion As String, ByVal total As Double, ByVal mesa As String, ByVal formulario As Form)
    End Sub
End Class
