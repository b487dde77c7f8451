''' <summary>
''' Lists the users, creates them and saves the selected one's (lblID) name, profile and Activo;
''' frmClave asks for the password and calls back creaUsuario, or modificaPassUsuario for the
''' selected user when opened as NUEVA CONTRASEÑA.
''' </summary>
Public Class frmUsuarios
    Dim objUsuarios As New clsUsuarios

    Private Sub frmUsuarios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboPerfil.DisplayMember = "Descripcion"
        cboPerfil.ValueMember = "IDPerfil"
        ' DisplayMember and ValueMember are set before DataSource so the combo binds the right
        ' columns from the start; SelectedValue then gives the IDPerfil that the save methods
        ' store.
        cboPerfil.DataSource = objUsuarios.listarPerfiles()
        lista()
    End Sub

    Sub lista()
        dgvUsuarios.DataSource = objUsuarios.listarUsuarios()
        ' Setting the grid's DataSource can select a row and fire SelectionChanged, which would
        ' fill the fields; calling limpia afterwards leaves the form blank with nothing selected.
        limpia()
    End Sub

    Sub limpia()
        txtNombre.Text = ""
        txtCuenta.Text = ""
        txtClave.Text = ""
        chkActivo.Checked = True
        ' An empty lblID means no user is selected; btnModificar and btnCambiarClave refuse to run
        ' while it is empty.
        lblID.Text = ""
        dgvUsuarios.ClearSelection()
    End Sub

    Private Sub dgvUsuarios_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvUsuarios.SelectionChanged
        ' ClearSelection in limpia also raises this event with no rows selected; leaving here
        ' keeps the cleared fields.
        If dgvUsuarios.SelectedRows.Count = 0 Then Exit Sub
        Dim fila As DataRowView = dgvUsuarios.SelectedRows(0).DataBoundItem
        lblID.Text = fila("IDUsuario")
        txtNombre.Text = fila("Nombre")
        txtCuenta.Text = fila("Cuenta")
        cboPerfil.SelectedValue = fila("IDPerfil")
        ' Activo is stored as a number: 1 checks the box and any other value clears it, matching
        ' the 1/0 that the save methods write.
        chkActivo.Checked = fila("Activo") = 1
    End Sub

    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        limpia()
    End Sub

    Private Sub btnCrear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCrear.Click
        If txtNombre.Text.Trim() = "" Or txtCuenta.Text.Trim() = "" Then
            MessageBox.Show("Ingrese el nombre y la cuenta del usuario", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' frmClave's label text tells it which callback to run: CONTRASEÑA leads to creaUsuario.
        frmClave.lblPass.Text = "CONTRASEÑA"
        frmClave.Show()
    End Sub

    Private Sub btnModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        If lblID.Text = "" Then
            MessageBox.Show("Seleccione un usuario", "Sistema")
            Exit Sub
        End If
        Dim usu As New clsUsuarios
        ' Only name, profile and Activo are sent; the account and password are changed only
        ' through creation or modificaPassUsuario.
        usu.idusuario = lblID.Text
        usu.nombre = txtNombre.Text
        usu.idperfil = cboPerfil.SelectedValue
        usu.activo = If(chkActivo.Checked, 1, 0)
        If objUsuarios.modificaUsuario(usu) Then
            MessageBox.Show("Usuario modificado correctamente", "Sistema")
            lista()
        Else
            MessageBox.Show("Falló operación", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub btnCambiarClave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCambiarClave.Click
        If lblID.Text = "" Then
            MessageBox.Show("Seleccione un usuario", "Sistema")
            Exit Sub
        End If
        frmClave.lblPass.Text = "NUEVA CONTRASEÑA"
        frmClave.Show()
    End Sub

    Public Sub creaUsuario()
        Dim usu As New clsUsuarios
        usu.nombre = txtNombre.Text
        usu.cuenta = txtCuenta.Text
        usu.password = txtClave.Text
        usu.idperfil = cboPerfil.SelectedValue
        usu.activo = If(chkActivo.Checked, 1, 0)
        ' A duplicate account shows an error and inserts nothing.
        If objUsuarios.existeCuenta(txtCuenta.Text) Then
            MessageBox.Show("La cuenta " & txtCuenta.Text & " ya existe", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf objUsuarios.insertarUsuario(usu) Then
            MessageBox.Show("Usuario creado correctamente", "Sistema")
            lista()
        Else
            MessageBox.Show("Falló operación", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' The typed password is cleared whatever the outcome.
        txtClave.Text = ""
    End Sub

    Public Sub modificaPassUsuario()
        Dim usu As New clsUsuarios
        usu.idusuario = lblID.Text
        usu.password = txtClave.Text
        ' The grid is not reloaded here, so the selected user and lblID stay as they were.
        If objUsuarios.modificaClaveUsuario(usu) Then
            MessageBox.Show("Clave modificada correctamente", "Sistema")
        Else
            MessageBox.Show("Falló operación", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        txtClave.Text = ""
    End Sub
End Class
