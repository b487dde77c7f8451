''' <summary>
''' The purchase paid by deposit: sends the deposit to the vendor's licence service and checks
''' whether the purchase was validated, each through NService.
''' </summary>
Public Class frmDeposito
    Dim serv As New NService

    Private Sub btnEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnviar.Click
        serv.AFECHA = dtpFecha.Value.ToString("yyyy-MM-dd")
        serv.ADESCRIPCION = txtDescripcion.Text
        serv.ADOCUMENTO = txtDocumento.Text
        serv.register()
        MessageBox.Show(serv.FERT, "Sistema")
    End Sub

    Private Sub btnValidar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidar.Click
        serv.validateBuy()
        MessageBox.Show(serv.FERT, "Sistema")
    End Sub
End Class
