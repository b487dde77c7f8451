''' <summary>
''' The licence screens that frmLogin opens. Here NService can't read the processor id, so a
''' valid entry ends in its own "not compatible" answer before the service is reached.
''' </summary>
Public Class LicenciaTests

    <Fact>
    Public Sub frmRegistrar_muestra_la_respuesta_de_NService()
        Programa.Inicia()
        Dim msgs = UI.Mensajes_de(Sub()
                                      JalviNex.My.MyProject.Forms.frmLogin.btnRegistrar.PerformClick()
                                      Dim f = JalviNex.My.MyProject.Forms.frmRegistrar
                                      f.txtEmail.Text = "no es un correo"
                                      f.btnRegistrar.PerformClick()
                                      f.txtEmail.Text = "tienda@ejemplo.cl"
                                      f.btnRegistrar.PerformClick()
                                      f.Close()
                                  End Sub)
        Assert.Equal({"Email inválido", "Computador no compatible para programa"}, msgs)
    End Sub

    <Fact>
    Public Sub frmDeposito_envia_y_valida_por_NService()
        Programa.Inicia()
        Dim msgs = UI.Mensajes_de(Sub()
                                      ' As frmLogin's btnComprar opens it once a demo is registered.
                                      Dim f = JalviNex.My.MyProject.Forms.frmDeposito
                                      f.Show()
                                      f.txtDescripcion.Text = "Depósito"
                                      f.txtDocumento.Text = "123"
                                      f.btnEnviar.PerformClick()
                                      f.btnValidar.PerformClick()
                                      f.Close()
                                  End Sub)
        Assert.Equal({"Computador no compatible para programa", "Computador no compatible para programa"}, msgs)
    End Sub
End Class
