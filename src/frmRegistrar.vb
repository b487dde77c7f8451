''' <summary>
''' Registers the demo with the vendor's licence service through NService. frmLogin shows its
''' buttons according to the registration on its next load.
''' </summary>
Public Class frmRegistrar
    Dim serv As New NService

    Private Sub btnRegistrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegistrar.Click
        serv.AEMAIL = txtEmail.Text
        serv.demo()
        MessageBox.Show(serv.FERT, "Sistema")
        ' 201 is the service's code for a registered demo.
        If serv.TFR = 201 Then
            Me.Close()
        End If
    End Sub
End Class
