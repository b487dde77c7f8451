''' <summary>
''' Lists the clients and creates new ones; Ventas and frmPedidos list them again with their
''' refresh button.
''' </summary>
Public Class frmClientes
    Dim objClientes As New clsClientes

    Private Sub frmClientes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid is filled when the form opens and again after each successful save, so new
        ' clients appear at once.
        lista()
    End Sub

    Sub lista()
        dgvClientes.DataSource = objClientes.listarcomboClientes()
    End Sub

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        ' Only the name is required; Run, city and phone may be left empty and are stored as empty
        ' text.
        If txtNombre.Text.Trim() = "" Then
            MessageBox.Show("Ingrese el nombre del cliente", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre.Focus()
            Exit Sub
        End If
        Dim cli As New clsClientes
        cli.run = txtRun.Text
        cli.nombre = txtNombre.Text
        cli.ciudad = txtCiudad.Text
        cli.telefono = txtTelefono.Text
        ' Fields are cleared and the grid reloaded only on success, so a failed save keeps the
        ' typed values for another try.
        If objClientes.insertarCliente(cli) Then
            MessageBox.Show("Cliente guardado correctamente", "Sistema")
            txtRun.Text = ""
            txtNombre.Text = ""
            txtCiudad.Text = ""
            txtTelefono.Text = ""
            lista()
        Else
            MessageBox.Show("Falló operación", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
End Class
