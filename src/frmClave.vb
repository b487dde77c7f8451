''' <summary>
''' Passes the typed password to frmUsuarios, which then changes a user's password or creates a user
''' depending on this form's label text; opening the form is logged.
''' </summary>
Public Class frmClave
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        If txtClave.Text <> "" Then
            'Cargar la clave en el nuevo registro
            If lblPass.Text = "NUEVA CONTRASEÑA" Then
                ' Only the exact label "NUEVA CONTRASEÑA" leads to a password change; any other
                ' label text creates a user.
                frmUsuarios.txtClave.Text = txtClave.Text
                Me.Close()
                frmUsuarios.modificaPassUsuario()
            Else
                frmUsuarios.txtClave.Text = txtClave.Text
                Me.Close()
                frmUsuarios.creaUsuario()
            End If
        Else
            ' An empty entry leaves the dialog open.
            MessageBox.Show("La clave no puede ser vacío", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub frmClave_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim gen As New clsGeneral
        gen.insertaLog("Ingresa a formulario cambio de clave ", 0)
    End Sub
End Class
