' Lets the user list losses (mermas) for a date range and export that list to an Excel workbook.
' Either date picker changing calls grilla, which queries clsMermas and binds the resulting table
' to dgvTabMermas. The export button asks for a file name, stores it in a form field and calls
' exportar_excel_mermas. That method asks for a folder, then copies the grid through Excel
' automation while frmProgress shows the progress.
Option Explicit On

Public Class frmListaMermas
    Private objStock As New clsReportes
    Private objProductos As New clsProductos
    Private objGenericos As New clsGeneral
    ''' <summary>
    ''' File name typed in btnExMermas_Click, kept as form state because exportar_excel_mermas reads
    ''' it to build the output path.
    ''' </summary>
    Private archivoguardar As String
    Private objMermas As New clsMermas

    Private Sub btnExMermas_Click(sender As System.Object, e As System.EventArgs) Handles btnExMermas.Click
        archivoguardar = InputBox("Ingrese el nombre del archivo", "Nombre") ' pide el nombre

        ' An empty answer, which InputBox also returns on Cancel, skips the export.
        If archivoguardar = "" Then
        Else
            exportar_excel_mermas()
        End If
    End Sub

    Sub exportar_excel_mermas()

        Dim rutaguardar As String

        Dim folder As New System.Windows.Forms.FolderBrowserDialog
        If folder.ShowDialog = Windows.Forms.DialogResult.OK Then
            rutaguardar = folder.SelectedPath
            ' For example, folder D and name x give D\x.xlsx.
            Dim ArchivoaGuardar As String = rutaguardar & "\" & archivoguardar & ".xlsx"
            frmProgress.Show()
            '' Creamos las variables

            Dim exApp As Microsoft.Office.Interop.Excel.Application
            Dim exLibro As Microsoft.Office.Interop.Excel.Workbook
            Dim exHoja As Microsoft.Office.Interop.Excel.Worksheet
            Dim i As Integer  'Para los bucles

            Try
                exApp = New Microsoft.Office.Interop.Excel.Application
                exApp.SheetsInNewWorkbook = 1

                ' Añadimos el Libro al programa, y la hoja al libro

                exLibro = exApp.Workbooks.Add
                exHoja = exLibro.Worksheets(1)
                exHoja.Name = "Mermas"

                frmProgress.ProgressBar1.Value = 0          'Inicializamos la barra de progreso
                ' The maximum is the full row count, while the loop below stops one row earlier.
                frmProgress.ProgressBar1.Maximum = dgvTabMermas.Rows.Count
                ' The title, export date and column headers are written only when the grid has
                ' rows.
                If dgvTabMermas.Rows.Count > 0 Then 'Quitar el If si se pierden los nombres
                    'Ponemos los nombres de las columnas
                    exHoja.Cells(4, 1) = "VENDEDOR"
                    exHoja.Cells(4, 2) = "FECHA"
                    exHoja.Cells(4, 3) = "CANTIDAD"
                    exHoja.Cells(4, 4) = "UNIDAD"
                    exHoja.Cells(4, 5) = "PRODUCTO"

                    exHoja.Range("A1", "E3").Font.Bold = True ' pone en negritas los encabezados
                    exHoja.Range("A4", "E4").Interior.Color = System.Drawing.Color.LightBlue

                    exHoja.Range("A1", "E1").Merge(True) ' une las columnas
                    exHoja.Range("A1").Value = "MERMAS " & "(" & dteFechaDesde.Value.ToString("dd-MM-yyyy") _
                                                           & "  " & dteFechaHasta.Value.ToString("dd-MM-yyyy") & ")"
                    exHoja.Range("A1").HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter

                    exHoja.Range("A2").Value = "Fecha exporta:"
                    exHoja.Range("B2").Value = Date.Now.ToString("dd-MM-yyyy HH:mm:ss")
                    exHoja.Range("B2", "E2").Merge(True)
                    exHoja.Range("B3", "E3").Merge(True)

                End If

                ' The grid's last row is skipped. With 10 grid rows, indexes 0 to 8 go to sheet
                ' rows 5 to 13, under the headers in row 4.
                For i = 0 To dgvTabMermas.Rows.Count - 2
                    ' Sheet columns follow the header order, so grid columns 5, 1, 3, 4 and 2 are
                    ' read in that sequence. A change to the column order of listarMermas's table
                    ' shifts this mapping.
                    exHoja.Cells(i + 5, 1) = dgvTabMermas.Item(5, i).Value
                    exHoja.Cells(i + 5, 2) = dgvTabMermas.Item(1, i).Value
                    exHoja.Cells(i + 5, 3) = dgvTabMermas.Item(3, i).Value
                    exHoja.Cells(i + 5, 4) = dgvTabMermas.Item(4, i).Value
                    exHoja.Cells(i + 5, 5) = dgvTabMermas.Item(2, i).Value
                    frmProgress.ProgressBar1.Value = i + 1
                Next
                ' Rows.Count + 3 is the last data row. With 10 grid rows, borders and AutoFit
                ' cover A1 to E13.
                exHoja.Range("A1", "E" & dgvTabMermas.Rows.Count + 3).Borders.LineStyle = _
                                                   Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                exHoja.Range("A1" & ":" & "E" & dgvTabMermas.Rows.Count + 3).Columns.AutoFit()

                ' Turning alerts off lets SaveAs replace an existing file of the same name without
                ' an Excel prompt.
                exApp.DisplayAlerts = False
                exLibro.SaveAs(ArchivoaGuardar, Microsoft.Office.Interop.Excel.XlFileFormat.xlOpenXMLWorkbook, _
                               Type.Missing, Type.Missing, Type.Missing, Type.Missing, _
                               Microsoft.Office.Interop.Excel.XlSaveAsAccessMode.xlNoChange, _
                               Microsoft.Office.Interop.Excel.XlSaveConflictResolution.xlLocalSessionChanges)

                exLibro.Close()
                exApp.Quit()
                MessageBox.Show("Exportación guardada correctamente")
                frmProgress.Close()
                ' The saved workbook opens in its associated application once Excel has quit.
                System.Diagnostics.Process.Start(ArchivoaGuardar)
            Catch ex As Exception
                ' Any failure in the Excel calls or in saving is reported here, and the progress
                ' form is closed.
                MessageBox.Show("Error " & ex.Message)
                frmProgress.Close()
            End Try
        End If
    End Sub

    Private Sub dgvTabMermas_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTabMermas.CellContentClick

    End Sub

    Private Sub dgvTabMermas_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles dgvTabMermas.SelectionChanged

    End Sub


    Private Sub frmListaMermas_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Setting the pickers raises their ValueChanged handlers when the value actually changes,
        ' which reloads the grid.
        dteFechaDesde.Value = Now
        dteFechaHasta.Value = Now
    End Sub

    Sub grilla()
        Dim dtMermas As DataTable
        ' Dates are passed to listarMermas as yyyy-MM-dd strings.
        Dim FechaDesde As String = dteFechaDesde.Value.ToString("yyyy-MM-dd")
        Dim FechaHasta As String = dteFechaHasta.Value.ToString("yyyy-MM-dd")
        ' When either date matches this fixed literal, the method returns without querying and the
        ' grid keeps its current data.
        If FechaDesde = "2014-07-07" Or FechaHasta = "2014-07-07" Then
            Exit Sub
        End If

        dtMermas = objMermas.listarMermas(FechaDesde, FechaHasta)
        ' The new DataTable replaces the previous data source, and the export reads the grid
        ' through it.
        dgvTabMermas.DataSource = dtMermas
        dgvTabMermas.Refresh()
    End Sub
    Private Sub dteFechaDesde_ValueChanged(sender As System.Object, e As System.EventArgs) _
    Handles dteFechaDesde.ValueChanged
        ' Each date change reloads the grid with the current range.
        grilla()
    End Sub

    Private Sub dteFechaHasta_ValueChanged(sender As System.Object, e As System.EventArgs) _
    Handles dteFechaHasta.ValueChanged
        grilla()
    End Sub
End Class
