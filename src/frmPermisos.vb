''' <summary>
''' Shows the permission rows returned by objGeneral.permisos() in dgvPermisos and saves edits back.
''' lista fills the grid on load, placing two text columns and four checkbox values in each row.
''' btnGuardar walks every grid row, turns the four checkboxes into 1 or 0, and calls updatePermiso
''' with the first column as the id. It then calls lista again to reload the grid.
''' </summary>
Public Class frmPermisos
    Dim objGeneral As New clsGeneral
    Private Sub frmPermisos_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call lista()
    End Sub
    Sub lista()
        Dim dtpermiso As DataTable = objGeneral.permisos()
        ' The grid is cleared first, so each call replaces the rows rather than adding to them.
        dgvPermisos.Rows.Clear()
        dgvPermisos.Refresh()
        For Each dtr As DataRow In dtpermiso.Rows
            Dim row() As Object = New Object() {CStr(dtr(0)), CStr(dtr(1)), CBool(dtr(2)), CBool(dtr(3)), CBool(dtr(4)), CBool(dtr(5))}
            dgvPermisos.Rows.Add(row)
        Next
    End Sub

    Private Sub btnGuardar_Click(sender As System.Object, e As System.EventArgs) Handles btnGuardar.Click
        Dim ver, crear, actualizar, eliminar As Boolean
        Dim verind, crearind, actualizarind, eliminarind As Integer
        For i As Integer = 0 To dgvPermisos.Rows.Count - 1
            ' Grid columns 2 to 5 map in order to the ver, crear, actualizar and eliminar
            ' parameters of updatePermiso.
            ver = CBool(dgvPermisos.Item(2, i).Value)
            crear = CBool(dgvPermisos.Item(3, i).Value)
            actualizar = CBool(dgvPermisos.Item(4, i).Value)
            eliminar = CBool(dgvPermisos.Item(5, i).Value)
            If ver = True Then
                verind = 1
            End If
            If crear = True Then
                crearind = 1
            End If
            If actualizar = True Then
                actualizarind = 1
            End If
            If eliminar = True Then
                eliminarind = 1
            End If
            objGeneral.updatePermiso(CInt(dgvPermisos.Item(0, i).Value), verind, crearind, actualizarind, eliminarind)
            ' The flags are only ever set to 1, never back to 0. Without this reset, a box checked
            ' in one row would also be saved as 1 for every later row.
            verind = 0
            crearind = 0
            actualizarind = 0
            eliminarind = 0
        Next
        Call lista()
        MessageBox.Show("Operación correcta.")
    End Sub
End Class
