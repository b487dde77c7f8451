''' <summary>
''' Two button handlers each ask for a Yes/No confirmation and then call a clsGeneral method that
''' wipes data: limpiaBase for all data, limpiaOperaciones for operational data only. Each handler
''' builds its own clsGeneral per click, shares no state with the other, and turns the Boolean
''' result into a success or error dialog.
''' </summary>
Public Class LimpiarDatos
    Private Sub btnBorraTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorraTodo.Click
        Dim objGeneral As New clsGeneral
        ' Answering No exits before any deletion, so limpiaBase runs only after an explicit Yes.
        If MessageBox.Show("¿Está seguro que desea borrar todos los datos ? ", "Sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.No Then Exit Sub
        If objGeneral.limpiaBase() Then
            MessageBox.Show("Operación correcta", "Sistema")
        Else
            MessageBox.Show("Falló operación", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub btnBorraOperaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorraOperaciones.Click
        Dim objGeneral As New clsGeneral
        ' The same guard applies here, so limpiaOperaciones is never reached without a Yes.
        If MessageBox.Show("¿Está seguro que desea borrar todos los datos operacionales ? ", "Sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.No Then Exit Sub
        If objGeneral.limpiaOperaciones() Then
            MessageBox.Show("Operación correcta", "Sistema")
        Else
            MessageBox.Show("Falló operación", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
End Class
