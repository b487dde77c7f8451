''' <summary>
''' Shows how far an export to Excel has gone; the exports set ProgressBar1 and close it.
''' </summary>
Public Class frmProgress
End Class
