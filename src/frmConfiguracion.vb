''' <summary>
''' The business data (empresa 1), read again at the next login, and the printer
''' configurations: copies edited in the grid, and frmImpresora for the selected one.
''' </summary>
Public Class frmConfiguracion
    Dim objGeneral As New clsGeneral

    Private Sub frmConfiguracion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt = objGeneral.listarEmpresa()
        ' With no empresa row the text fields stay empty and only the printer grid is loaded.
        If dt.Rows.Count > 0 Then
            Dim fila = dt.Rows(0)
            txtNombre.Text = fila("Nombre")
            txtRut.Text = fila("Rut")
            txtGiro.Text = fila("Giro")
            txtDireccion.Text = fila("Direccion")
            txtCiudad.Text = fila("Ciudad")
            txtTelefono.Text = fila("Telefono")
            ' Delivery is compared as a number and UsaImpFsc as the text "1", so a checked box
            ' needs a 1 in either column.
            chkDelivery.Checked = fila("Delivery") = 1
            chkImpFiscal.Checked = fila("UsaImpFsc") = "1"
            txtRolUnico.Text = fila("RolUnicoTributa")
            txtFechaRes.Text = fila("NFechaRes")
            txtNroIniVale.Text = fila("NroIniVale")
            txtCasaMatriz.Text = fila("CasaMatriz")
        End If
        listaImpresoras()
    End Sub

    Sub listaImpresoras()
        dgvImpresoras.DataSource = objGeneral.configuracionImpresora()
    End Sub

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        ' AndAlso makes the tax-printer data be written only after the business data update
        ' succeeds; either one failing shows the error.
        If objGeneral.updateEmpresa(txtNombre.Text, txtRut.Text, txtGiro.Text, txtDireccion.Text, txtCiudad.Text, txtTelefono.Text, If(chkDelivery.Checked, 1, 0)) _
            AndAlso objGeneral.updateEmpresaImpFiscal(If(chkImpFiscal.Checked, 1, 0), txtRolUnico.Text, txtFechaRes.Text, Val(txtNroIniVale.Text), txtCasaMatriz.Text) Then
            MessageBox.Show("Datos guardados, se usarán al volver a ingresar", "Sistema")
        Else
            MessageBox.Show("Falló operación", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub btnGuardarImpresiones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardarImpresiones.Click
        ' EndEdit commits the cell still being edited into the bound DataTable, so the loops below
        ' see the last value typed.
        dgvImpresoras.EndEdit()
        Dim copias As Integer
        ' This first pass checks every row before anything is written, so one bad count such as 0,
        ' -1 or "2a" stops the whole save with no row changed.
        For Each fila As DataRow In DirectCast(dgvImpresoras.DataSource, DataTable).Rows
            If Not Integer.TryParse(fila("Impresiones").ToString(), copias) OrElse copias < 1 Then
                MessageBox.Show("Ingrese las impresiones de " & fila("Concepto") & " como un número de al menos 1", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Next
        For Each fila As DataRow In DirectCast(dgvImpresoras.DataSource, DataTable).Rows
            ' Each row is written without checking its result; the grid is then reloaded from the
            ' database.
            objGeneral.updateConfiguracionImpresora(fila("ID"), Val(fila("Impresiones")))
        Next
        MessageBox.Show("Guardado correctamente", "Sistema")
        listaImpresoras()
    End Sub

    Private Sub btnImpresora_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImpresora.Click
        If dgvImpresoras.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione una configuración", "Sistema")
            Exit Sub
        End If
        frmImpresora.lblIDConf.Text = dgvImpresoras.CurrentRow.Cells("ID").Value
        ' The handler reloads the grid when frmImpresora closes, so changes made there appear
        ' here.
        AddHandler frmImpresora.FormClosed, Sub() listaImpresoras()
        frmImpresora.Show()
    End Sub
End Class
