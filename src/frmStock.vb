''' <summary>
''' A Windows Forms screen for viewing product stock and adjusting it. The grid is filled from one
''' of several clsReportes queries: by category, by EAN text, by a product picked in a combo, for
''' all products, or for products under a quantity threshold. Picking a row stores that product's id
''' and name in fields, and the add-stock and loss buttons read those fields. The export button
''' writes whatever the grid currently holds to an Excel workbook. On load, IDPERFIL decides the
''' layout and the module permissions, and it can close the form.
''' </summary>
Public Class frmStock
    Private objStock As New clsReportes
    Private objProductos As New clsProductos
    Private objGenericos As New clsGeneral
    Private objMermas As New clsMermas
    ''' <summary>
    ''' Product name from column 4 of the selected row, shown in the confirmation prompts of the
    ''' stock and loss buttons.
    ''' </summary>
    Private sNombreproducto As String
    ''' <summary>
    ''' Product id from column 0 of the selected row; it stays 0 until a row has been selected.
    ''' </summary>
    Private idpro As Integer
    ''' <summary>
    ''' File name typed in the export prompt, read by exportar_excel_stock when it builds the save
    ''' path.
    ''' </summary>
    Private archivoguardar As String
    Private Sub frmStock_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable
        Try
            ' Assigning DataSource can raise SelectedIndexChanged before ValueMember is set.
            ' listarProductos swallows any resulting exception, and the explicit call below
            ' reloads the grid once the value member is in place.
            objGenericos.insertaLog("Ingresa a formulario stock ", 0)
            dt = objProductos.listarCategorias
            cboBCat.DataSource = dt
            cboBCat.DisplayMember = "Descripcion"
            cboBCat.ValueMember = "IDCategoria"

            listarProductos()

            ' When IDPERFIL is 2, the product edit group is disabled and the grid is made taller
            ' to fill the space.
            If IDPERFIL = 2 Then
                gbProducto.Enabled = False
                dgvProductos.Height = 420
            End If
            listarComboProducto()
        Catch ex As Exception

        End Try
        ' Called outside the Try, so the permission check runs even if loading failed, and it may
        ' close the form.
        perfilqueIngresa()
    End Sub
    Sub listarProductos()
        Dim dt As DataTable
        Try
            ' Columns are resized by position, which assumes at least six columns. Per the export
            ' mapping they are 0 id, 1 EAN, 2 quantity, 3 unit, 4 description and 5 category.
            dt = objStock.listarProductosStock(CInt(Me.cboBCat.SelectedValue))
            dgvProductos.DataSource = dt
            ' Widths are applied only when rows came back; with an empty result the default widths
            ' are kept.
            If dt.Rows.Count > 0 Then
                dgvProductos.Columns(0).Width = 50
                dgvProductos.Columns(1).Width = 100
                dgvProductos.Columns(2).Width = 100
                dgvProductos.Columns(3).Width = 100
                dgvProductos.Columns(4).Width = 350
                dgvProductos.Columns(5).Width = 150
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cboBCat_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboBCat.SelectedIndexChanged

        listarProductos()
    End Sub

    Private Sub txtbuscar_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtbuscar.KeyPress
        ' Only the Enter key runs the EAN search. This handler has no Try, so a failing query
        ' raises an exception to the caller.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Dim dt As DataTable = objStock.listarProductosStockEan(txtbuscar.Text)
            dgvProductos.DataSource = dt
            If dt.Rows.Count > 0 Then
                dgvProductos.Columns(0).Width = 50
                dgvProductos.Columns(1).Width = 100
                dgvProductos.Columns(2).Width = 100
                dgvProductos.Columns(3).Width = 100
                dgvProductos.Columns(4).Width = 350
                dgvProductos.Columns(5).Width = 150
            End If
        End If
    End Sub

    Private Sub txtbuscar_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtbuscar.TextChanged


    End Sub

    ''' <summary>
    ''' No Handles clause, so this method runs only if it is attached elsewhere.
    ''' </summary>
    Private Sub cboTienda_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        listarProductos()
    End Sub

    Private Sub dgvProductos_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles dgvProductos.SelectionChanged
        ' CurrentRow is Nothing while the grid is being rebound or is empty, so the reads below
        ' are skipped.
        If dgvProductos.CurrentRow Is Nothing Then Exit Sub
        Try
            ' Reads the id, name and unit by fixed column position, matching the column layout of
            ' the stock queries.
            idpro = CInt(dgvProductos(0, dgvProductos.CurrentRow.Index).Value)
            sNombreproducto = CStr(dgvProductos(4, dgvProductos.CurrentRow.Index).Value)
            lblProducto.Text = sNombreproducto
            lblunidad.Text = CStr(dgvProductos(3, dgvProductos.CurrentRow.Index).Value)

            ' The purchase tab is loaded only when IDPERFIL is 1.
            If IDPERFIL = 1 Then
                listarTabCompras(idpro)
            End If


        Catch ex As Exception
        End Try
    End Sub
    Sub listarTabCompras(ByVal idproducto As Integer)

    End Sub
    Private Sub dgvTabCompras_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub cboProducto_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboProducto.SelectedIndexChanged

    End Sub

    Private Sub cboProducto_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cboProducto.SelectedValueChanged
        ' Skips the events raised while DataSource is bound before ValueMember is set in
        ' listarComboProducto. In that state SelectedValue is not yet the product id.
        If cboProducto.ValueMember <> "" Then

            ' The selected id is passed as a string. The grid then shows only that product,
            ' replacing the category listing.
            Dim dt As DataTable = objStock.listarProductosStockID(CStr(cboProducto.SelectedValue))
            dgvProductos.DataSource = dt
            If dt.Rows.Count > 0 Then
                dgvProductos.Columns(0).Width = 50
                dgvProductos.Columns(1).Width = 100
                dgvProductos.Columns(2).Width = 100
                dgvProductos.Columns(3).Width = 100
                dgvProductos.Columns(4).Width = 350
                dgvProductos.Columns(5).Width = 150
            End If
        End If
    End Sub
    Sub listarComboProducto()
        ' Assigning DataSource before the members raises SelectedValueChanged, and the handler's
        ' ValueMember guard absorbs it.
        cboProducto.DataSource = objProductos.listarcomboProducto(0)
        cboProducto.DisplayMember = "Descripcion"
        cboProducto.ValueMember = "IDProducto"
    End Sub
    Private Sub btnExpGrilla_Click(sender As System.Object, e As System.EventArgs) Handles btnExpGrilla.Click
        ' InputBox returns an empty string when cancelled, so cancelling skips the export.
        archivoguardar = InputBox("Ingrese el nombre del archivo", "Nombre")
        If archivoguardar <> "" Then
            exportar_excel_stock()
        End If

    End Sub

    Private Sub btnExpTodos_Click(sender As System.Object, e As System.EventArgs) Handles btnExpTodos.Click
        Dim dt As DataTable
        Try
            dt = objStock.listarProductosStockTodos()
            dgvProductos.DataSource = dt
            If dt.Rows.Count > 0 Then
                dgvProductos.Columns(0).Width = 50
                dgvProductos.Columns(1).Width = 100
                dgvProductos.Columns(2).Width = 100
                dgvProductos.Columns(3).Width = 100
                dgvProductos.Columns(4).Width = 350
                dgvProductos.Columns(5).Width = 150
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSinStock_Click(sender As System.Object, e As System.EventArgs) Handles btnSinStock.Click
        Dim dt As DataTable
        Try
            ' Same query as btnMenosde, with the threshold fixed at 1.
            dt = objStock.listarProductosStockCantidadMenor(1)
            dgvProductos.DataSource = dt
            If dt.Rows.Count > 0 Then
                dgvProductos.Columns(0).Width = 50
                dgvProductos.Columns(1).Width = 100
                dgvProductos.Columns(2).Width = 100
                dgvProductos.Columns(3).Width = 100
                dgvProductos.Columns(4).Width = 350
                dgvProductos.Columns(5).Width = 150
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnMenosde_Click(sender As System.Object, e As System.EventArgs) Handles btnMenosde.Click
        Dim dt As DataTable
        Try
            ' CInt rounds a fractional NumericUpDown value to the nearest integer, with halves
            ' going to the even neighbour, so 2.5 becomes 2.
            dt = objStock.listarProductosStockCantidadMenor(CInt(nuCantidad.Value))
            dgvProductos.DataSource = dt
            If dt.Rows.Count > 0 Then
                dgvProductos.Columns(0).Width = 50
                dgvProductos.Columns(1).Width = 100
                dgvProductos.Columns(2).Width = 100
                dgvProductos.Columns(3).Width = 100
                dgvProductos.Columns(4).Width = 350
                dgvProductos.Columns(5).Width = 150
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnExCompras_Click(sender As System.Object, e As System.EventArgs)
        archivoguardar = InputBox("Ingrese el nombre del archivo", "Nombre")
        If archivoguardar <> "" Then
            exportar_excel_compras()
        End If
    End Sub


    Private Sub btnExpVentas_Click(sender As System.Object, e As System.EventArgs)
        archivoguardar = InputBox("Ingrese el nombre del archivo", "Nombre")
        If archivoguardar <> "" Then
            exportar_excel_ventas()
        End If
    End Sub

    Sub exportar_excel_stock()
        ' Exports the grid as it stands, so the output follows whichever query last filled it.
        Dim fldr As New FolderBrowserDialog
        If fldr.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim carpeta As String = fldr.SelectedPath
            ' The name is used as typed. For example, a folder C:\Datos and the name inv give
            ' C:\Datos\inv.xlsx.
            Dim sNombrearchivo As String = carpeta + "\" + archivoguardar + ".xlsx"
            ' The progress form opens before Excel starts and is closed on both the success and
            ' the error path.
            frmProgress.Show()
            Try
                Dim excel As New Microsoft.Office.Interop.Excel.Application
                excel.SheetsInNewWorkbook = 1
                Dim libro As Microsoft.Office.Interop.Excel.Workbook = excel.Workbooks.Add
                Dim hoja As Microsoft.Office.Interop.Excel.Worksheet

                hoja = libro.Worksheets(1)
                hoja.Name = "Stock"
                frmProgress.ProgressBar1.Value = 0
                frmProgress.ProgressBar1.Maximum = dgvProductos.Rows.Count
                ' Rows 1 to 3 hold the title, the date and the column headers, so data starts at
                ' row 4. The headers are written only when the grid has rows.
                If dgvProductos.Rows.Count > 0 Then
                    hoja.Cells(3, 1) = "CATEGORIA"
                    hoja.Cells(3, 2) = "EAN"
                    hoja.Cells(3, 3) = "DESCRIPCION"
                    hoja.Cells(3, 4) = "CANTIDAD"
                    hoja.Cells(3, 5) = "UNIDAD"

                    hoja.Range("A1", "E3").Font.Bold = True
                    hoja.Range("A1", "E3").Interior.Color = Color.LightBlue

                    hoja.Range("A1", "E1").Merge(True)
                    hoja.Range("A1").Value = "STOCK"
                    hoja.Range("B2", "E2").Merge(True)
                    hoja.Range("A1").HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
                    hoja.Range("A2").Value = "Fecha"
                    hoja.Range("B2").Value = Date.Now.ToString("dd-MM-yyyy HH:mm:ss")

                End If

                ' Output columns are reordered from the grid: category, EAN, description,
                ' quantity, unit. The loop stops one row short of the grid count, so with 11 grid
                ' rows, i runs 0 to 9 and fills sheet rows 4 to 13.
                For i = 0 To dgvProductos.Rows.Count - 2
                    hoja.Cells(i + 4, 1) = dgvProductos(5, i).Value
                    hoja.Cells(i + 4, 2) = dgvProductos(1, i).Value
                    hoja.Cells(i + 4, 3) = dgvProductos(4, i).Value
                    hoja.Cells(i + 4, 4) = dgvProductos(2, i).Value
                    hoja.Cells(i + 4, 5) = dgvProductos(3, i).Value
                    frmProgress.ProgressBar1.Value = i + 1
                Next

                ' Count + 2 equals the last written row. With 11 grid rows that is A1:E13, which
                ' is 10 data rows plus the 3 header rows.
                hoja.Range("A1", "E" & dgvProductos.Rows.Count + 2).Borders.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                hoja.Range("A1:E" & dgvProductos.Rows.Count + 2).Columns.AutoFit()
                ' With alerts off, SaveAs overwrites an existing file of the same name without
                ' asking.
                excel.DisplayAlerts = False

                ' xlOpenXMLWorkbook matches the .xlsx extension added to the path.
                libro.SaveAs(sNombrearchivo, Microsoft.Office.Interop.Excel.XlFileFormat.xlOpenXMLWorkbook)
                libro.Close()
                excel.Quit()
                MessageBox.Show("Exportación guardada correctamente")
                frmProgress.Close()
                ' Opens the saved workbook with the application associated with .xlsx files.
                System.Diagnostics.Process.Start(sNombrearchivo)
            Catch ex As Exception
                MessageBox.Show("Error " & ex.Message)
                frmProgress.Close()
            End Try
        End If
    End Sub
    Sub exportar_excel_compras()

    End Sub
    Sub exportar_excel_ventas()

    End Sub


    Private Sub dgvProductos_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProductos.CellContentClick


    End Sub

    Private Sub btnAgregarstock_Click(sender As System.Object, e As System.EventArgs) Handles btnAgregarstock.Click
        ' idpro stays 0 until a grid row has been selected. The quantity is passed with its sign
        ' unchanged, so a negative number subtracts. A quantity that is not a whole number counts
        ' as missing data.
        Dim cantidad As Integer
        If Integer.TryParse(txtCantidad.Text, cantidad) And idpro > 0 Then
            If MessageBox.Show("Está seguro de sumar " & txtCantidad.Text & "  a producto " & sNombreproducto & " ?", "Sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then Exit Sub
            ' The timestamp is sent as a formatted string together with the "stock" tag. On
            ' success the grid is reloaded by category, even if it was showing a search result.
            If objStock.insertar_ingreso_salida_rapida(IDUSUARIO, idpro, cantidad, Date.Now.ToString("yyyy-MM-dd HH:mm:ss"), "stock") = True Then
                MessageBox.Show("Stock actualizado correctamente", "Sistema")
                txtCantidad.Text = ""
                listarProductos()
            Else
                MessageBox.Show("Falló operación", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

        Else
            MessageBox.Show("Faltan Datos", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If
    End Sub
    Private Sub btnPerdida_Click(sender As System.Object, e As System.EventArgs) Handles btnPerdida.Click
        ' The quantity is recorded as a loss (merma), which takes it out of stock together with a
        ' composite product's ingredients.
        Dim cantidad As Integer
        If Integer.TryParse(txtCantidad.Text, cantidad) And idpro > 0 Then
            If MessageBox.Show("Está seguro de registrar pérdida de " & txtCantidad.Text & "  de producto " & sNombreproducto & " ?", "Sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then Exit Sub
            ' On success the field is cleared and the grid is reloaded by category, as with the
            ' stock button.
            If objMermas.insertarMerma(idpro, cantidad) Then
                MessageBox.Show("Pérdida registrada correctamente", "Sistema")
                txtCantidad.Text = ""
                listarProductos()
            Else
                MessageBox.Show("Falló operación", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("Faltan Datos", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Sub perfilqueIngresa()
        Dim objGeneral As New clsGeneral
        Dim pPermisos() As Integer
        ' Permissions for module 15 under the current profile. Index 0 gates access to the whole
        ' form, and index 1 gates the add-stock button.
        pPermisos = objGeneral.permisomodulo(IDPERFIL, 15)
        ' The grid has already been loaded by this point, so a denied profile sees the form close
        ' right after loading.
        If pPermisos(0) = 0 Then
            Me.Close()
        End If
        ' Only the add-stock button is hidden; the loss button stays available.
        If pPermisos(1) = 0 Then
            btnAgregarstock.Visible = False
        End If
    End Sub
End Class
