' Builds a report of sales and fiados for a date range, shows totals by payment type, lets the
' user delete records or single sale lines, and exports the sales to Excel. Each change to either
' date or to txtusuario calls iniciaGrids. iniciaGrids runs fiados before ventas, so _totFiado is
' up to date when ventas adds it to the sales total. Selecting a row in either list loads that
' record's lines through detalleVenta into the matching detail grid. Deletions ask for
' confirmation, call clsVentas and then rebind the affected grids. The export writes
' listaVentasExportar rows to a new workbook through Excel interop and adds SUM/SUMIF totals
' beside the data.
Imports System.Data.SqlServerCe
Imports Microsoft.Office.Interop.Excel

Public Class frmCompraVenta
    Dim objGenericos As New clsGeneral
    Dim objCompras As New clsCompras
    Dim objVentas As New clsVentas

    ''' <summary>
    ''' Snapshots of the selected row. The venta and fiado sets are filled by the two
    ''' SelectionChanged handlers from grid columns 0 (id), 5, 3, 4 and 1.
    ''' </summary>
    Private _idventa As Integer = 0
    Private _idcompra As Integer = 0
    Private _idfiado As Integer = 0

    Private _vendedorventa As String = ""
    Private _vendedorcompra As String = ""
    Private _vendedorfiado As String = ""

    Private _totalventas As String = ""
    Private _totalcompra As String = ""
    Private _totalfiado As String = ""

    Private _fechaventa As String = ""
    Private _fechacompra As String = ""
    Private _fechafiado As String = ""

    Private _cliente As String = ""
    Private _proveedor As String = ""
    Private _fiador As String = ""

    ''' <summary>
    ''' Written only by fiados() and read by ventas(), which adds it to the sales total. It holds
    ''' whatever the most recent fiados() run computed.
    ''' </summary>
    Private _totFiado As Double = 0
    ''' <summary>
    ''' Holds the file name typed in btnExpVentas_Click. exportar_excel_ventas reads it to build the
    ''' .xlsx path.
    ''' </summary>
    Dim archivoguardar As String

    ''' <summary>
    ''' Setting both pickers to Now can raise their ValueChanged handlers, which load all grids
    ''' while the form opens. Profile 2 loses the buttons that delete a whole sale or fiado.
    ''' </summary>
    Private Sub frmCompraVenta_Load(sender As Object, e As EventArgs) Handles Me.Load
        objGenericos.insertaLog("Ingresa a formulario reporte compra y venta ", 0)
        dteFechaDesde.Value = Now()
        dteFechaHasta.Value = Now()
        If IDPERFIL = 2 Then
            btnEliminarVenta.Visible = False
            btnEliminarFiado.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Sends both dates as yyyy-MM-dd text, with txtusuario, to listaFiados. It binds the result
    ''' and sums its Total column with DataTable.Compute, keeping that sum in _totFiado for
    ''' ventas().
    ''' </summary>
    Public Sub fiados()
        Dim dt As DataTable
        Dim fechaDesde As String
        Dim fechaHasta As String

        fechaDesde = dteFechaDesde.Value.ToString("yyyy-MM-dd")
        fechaHasta = dteFechaHasta.Value.ToString("yyyy-MM-dd")
        ' If either bound formats to this fixed date string, the method returns before touching
        ' the grid, the label or _totFiado.
        If fechaDesde = "2014-07-07" Or fechaHasta = "2014-07-07" Then Exit Sub

        Dim total As Double = 0
        dt = objVentas.listaFiados(txtusuario.Text, fechaDesde, fechaHasta)

        ' Compute over an empty table gives DBNull rather than 0, so the sum runs only when rows
        ' exist; otherwise total stays 0.
        If dt.Rows.Count > 0 Then
            total = dt.Compute("SUM(Total)", "")
        End If
        _totFiado = total
        lblTotalFiado.Text = SIMBOLOM & " " & total
        ' Columns are sized to the cells once bound: Mono's grid fails to bind rows while it
        ' sizes them itself.
        dgvFiados.DataSource = dt
        dgvFiados.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        dgvFiados.Refresh()

        If dt.Rows.Count > 0 Then
            ' The currency symbol is added to the Total header only when rows came back. Columns 3
            ' and 7 are located by position, so they depend on the column order listaFiados
            ' returns.
            dgvFiados.Columns(3).HeaderText = "Total(" & SIMBOLOM & ")"
        End If

        dgvFiados.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvFiados.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    ''' <summary>
    ''' Fills the sales grid and labels. The grand total and the three payment-type totals come from
    ''' filtered Compute calls on the Total column, and cost comes from a separate costoVenta query
    ''' made only when the table has rows.
    ''' </summary>
    Public Sub ventas()

        Dim totalefectivo As Object
        Dim totalefectivoval As Double = 0
        Dim dt As DataTable
        Dim fechaDesde As String
        Dim fechaHasta As String

        fechaDesde = dteFechaDesde.Value.ToString("yyyy-MM-dd")
        fechaHasta = dteFechaHasta.Value.ToString("yyyy-MM-dd")
        If fechaDesde = "2014-07-07" Or fechaHasta = "2014-07-07" Then Exit Sub
        lblTotalCosto.Text = SIMBOLOM & " " & 0

        dt = objVentas.listaVentas(txtusuario.Text, fechaDesde, fechaHasta)
        Dim endebito, encredito As Double

        Dim valor As Double = 0
        Dim valorcosto As Double = 0

        Dim credito As Object
        Dim debito As Object
        endebito = 0
        encredito = 0

        If dt.Rows.Count > 0 Then
            valor = dt.Compute("SUM(Total)", "")
            valorcosto = objVentas.costoVenta(txtusuario.Text, fechaDesde, fechaHasta)

            ' Filters match the payment-type text exactly. A filter with no matching rows returns
            ' DBNull, so the guard keeps the 0 default. Rows with any other payment text count in
            ' valor but in none of the three payment labels.
            totalefectivo = dt.Compute("SUM(Total)", "[Tipo Pago] = 'Efectivo'")
            If Not IsDBNull(totalefectivo) Then
                totalefectivoval = totalefectivo
            End If

            credito = dt.Compute("SUM(Total)", "[Tipo Pago] = 'Tarjeta crédito'")
            If Not IsDBNull(credito) Then
                encredito = credito
            End If

            debito = dt.Compute("SUM(Total)", "[Tipo Pago] = 'Tarjeta débito'")
            If Not IsDBNull(debito) Then
                endebito = debito
            End If

        Else
            lblTotalVenta.Text = SIMBOLOM & " " & 0
        End If

        ' Fiados count in the sales total but not in the profit. For example, valor 1000,
        ' _totFiado 200 and valorcosto 600 show Venta 1200, Costo 600 and Utilidad 400.
        lblTotalVenta.Text = SIMBOLOM & " " & valor + _totFiado
        lblTotalCosto.Text = SIMBOLOM & " " & valorcosto
        lblTotalUtilidad.Text = SIMBOLOM & " " & valor - valorcosto
        lblEfectivo.Text = SIMBOLOM & " " & totalefectivoval
        lbltcredito.Text = SIMBOLOM & " " & encredito
        lbltdebito.Text = SIMBOLOM & " " & endebito
        dgvVentas.DataSource = dt
        dgvVentas.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        dgvVentas.Refresh()
        If dt.Rows.Count > 0 Then

            dgvVentas.Columns(3).HeaderText = "Total(" & SIMBOLOM & ")"
        End If
        dgvVentas.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvVentas.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    ''' <summary>
    ''' Records the selected sale's id, client, total, date and seller, then loads its lines into
    ''' dgvDetalleVentas.
    ''' </summary>
    Private Sub dgvVentas_SelectionChanged(sender As Object, e As EventArgs) Handles dgvVentas.SelectionChanged

        Dim id As Integer
        Dim dt As DataTable

        If dgvVentas.CurrentRow Is Nothing Then
            Exit Sub
        End If

        Try
            ' Any exception, such as CInt or a String assignment meeting an empty cell, ends the
            ' handler silently. Fields set before the failing line keep their new values, and the
            ' detail grid keeps its previous rows.
            id = CInt(dgvVentas.Item(0, dgvVentas.CurrentRow.Index).Value)
            _idventa = id
            _vendedorventa = dgvVentas.Item(5, dgvVentas.CurrentRow.Index).Value
            _totalventas = dgvVentas.Item(3, dgvVentas.CurrentRow.Index).Value
            _fechaventa = dgvVentas.Item(4, dgvVentas.CurrentRow.Index).Value
            _cliente = dgvVentas.Item(1, dgvVentas.CurrentRow.Index).Value

            ' Loads the lines of the selected sale into the detail grid. Column 8 is cost, and
            ' column 9 holds the product id used when deleting a line.
            dt = objVentas.detalleVenta(id)
            dgvDetalleVentas.DataSource = dt
            dgvDetalleVentas.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
            If dt.Rows.Count > 0 Then
                dgvDetalleVentas.Columns(8).HeaderText = "Costo(" & SIMBOLOM & ")"
            End If
            dgvDetalleVentas.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvDetalleVentas.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvDetalleVentas.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvDetalleVentas.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Catch ex As Exception

        End Try

    End Sub
    Private Sub cboTienda_SelectedValueChanged(sender As Object, e As EventArgs)
        iniciaGrids(True, True, True)
    End Sub
    ''' <summary>
    ''' Both refreshes share one Try. An exception in fiados() therefore also skips ventas(), and
    ''' neither one reports the error.
    ''' </summary>
    Public Sub iniciaGrids(ByVal bcompra As Boolean, ByVal bventa As Boolean, ByVal bfiado As Boolean)
        Try
            If bfiado Then fiados()
            If bventa Then ventas()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deletes the whole selected sale through eliminaVenta. Afterwards only the sales grid is
    ''' rebound, so the sales total reuses the _totFiado from the last fiados() run.
    ''' </summary>
    Private Sub btnEliminarVenta_Click(sender As Object, e As EventArgs) Handles btnEliminarVenta.Click
        Dim eliminado As Boolean
        Dim id As Integer
        Dim respuesta As MsgBoxResult
        Dim total As String

        If dgvVentas.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione registro de venta que desea Eliminar", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        id = CInt(dgvVentas.Item(0, dgvVentas.CurrentRow.Index).Value)

        total = dgvVentas.Item(3, dgvVentas.CurrentRow.Index).Value


        ' MessageBox.Show returns a DialogResult. It is compared with MsgBoxResult.Ok, and both
        ' enums give OK the value 1, so the test matches the OK button.
        respuesta = MessageBox.Show("Está seguro que desea eliminar venta con ID " & id & " equivalente a un total de " & total & " ?.Esta operación eliminará venta con su detalle y no tiene opción de volver atrás", "Sistema", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
        If respuesta = MsgBoxResult.Ok Then
            eliminado = objVentas.eliminaVenta(id)
            If eliminado = True Then
                iniciaGrids(False, True, False)
            Else
                MessageBox.Show("Hubo un problema en eliminar, inténtelo mas tarde", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub dgvVentas_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvVentas.CellContentClick

    End Sub

    Private Sub dteFechaDesde_ValueChanged(sender As Object, e As EventArgs) Handles dteFechaDesde.ValueChanged
        iniciaGrids(True, True, True)
        ' Keeps Hasta from going before Desde. When Desde moves past Hasta, the picker lifts Hasta
        ' to the new minimum, which raises Hasta's own ValueChanged and a second refresh.
        dteFechaHasta.MinDate = dteFechaDesde.Value
    End Sub

    Private Sub dteFechaHasta_ValueChanged(sender As Object, e As EventArgs) Handles dteFechaHasta.ValueChanged
        iniciaGrids(True, True, True)
    End Sub

    Private Sub txtusuario_TextChanged(sender As Object, e As EventArgs) Handles txtusuario.TextChanged
        ' Every keystroke in txtusuario re-queries both the fiado list and the sales list.
        iniciaGrids(True, True, True)
    End Sub

    ''' <summary>
    ''' Removes the selected fiado with the same eliminaVenta call used for sales. It then rebinds
    ''' fiados and sales, in that order, so the sales total picks up the new _totFiado.
    ''' </summary>
    Private Sub btnEliminarFiado_Click(sender As Object, e As EventArgs) Handles btnEliminarFiado.Click
        Dim eliminado As Boolean
        Dim id As Integer
        Dim respuesta As MsgBoxResult
        Dim total As String

        If dgvFiados.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione registro de venta que desea Eliminar", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        id = CInt(dgvFiados.Item(0, dgvFiados.CurrentRow.Index).Value)
        total = dgvFiados.Item(3, dgvFiados.CurrentRow.Index).Value


        respuesta = MessageBox.Show("Está seguro que desea eliminar fiado con ID " & id & " equivalente a un total de " & total & " ?.Esta operación eliminará fiado con su detalle y no tiene opción de volver atrás", "Sistema", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
        If respuesta = MsgBoxResult.Ok Then
            eliminado = objVentas.eliminaVenta(id)
            If eliminado = True Then
                iniciaGrids(False, True, True)
            Else
                MessageBox.Show("Hubo un problema en eliminar, inténtelo mas tarde", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub dgvFiados_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvFiados.CellContentClick

    End Sub

    ''' <summary>
    ''' Same snapshot as dgvVentas_SelectionChanged, taken from the fiado grid. The record's lines
    ''' come from detalleVenta. Any conversion error is discarded, and only the fields assigned so
    ''' far change.
    ''' </summary>
    Private Sub dgvFiados_SelectionChanged(sender As Object, e As EventArgs) Handles dgvFiados.SelectionChanged
        Dim id As Integer

        If dgvFiados.CurrentRow Is Nothing Then
            Exit Sub
        End If

        Try
            id = CInt(dgvFiados.Item(0, dgvFiados.CurrentRow.Index).Value)
            _idfiado = id
            _vendedorfiado = dgvFiados.Item(5, dgvFiados.CurrentRow.Index).Value
            _totalfiado = dgvFiados.Item(3, dgvFiados.CurrentRow.Index).Value
            _fechafiado = dgvFiados.Item(4, dgvFiados.CurrentRow.Index).Value
            _fiador = dgvFiados.Item(1, dgvFiados.CurrentRow.Index).Value

            dgvDetalleFiado.DataSource = objVentas.detalleVenta(id)
            dgvDetalleFiado.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)

            dgvDetalleFiado.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvDetalleFiado.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvDetalleFiado.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvDetalleFiado.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dgvDetalleFiado_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDetalleFiado.CellContentClick

    End Sub

    Private Sub btnExpVentas_Click(sender As Object, e As EventArgs) Handles btnExpVentas.Click
        ' InputBox returns an empty string on Cancel or on blank input, and both cases skip the
        ' export.
        archivoguardar = InputBox("Escriba un nombre al archivo", "Nombre")
        If archivoguardar <> "" Then
            exportar_excel_ventas()
        End If

    End Sub
    ''' <summary>
    ''' Asks for a folder, queries the export rows for the current dates and txtusuario, writes them
    ''' to a one-sheet workbook with a totals block, saves the workbook as .xlsx and opens it.
    ''' </summary>
    Sub exportar_excel_ventas()
        Dim fechaDesde, fechaHasta, ruta As String
        Dim ruta_principal As String
        Dim FolderBD As New FolderBrowserDialog

        If FolderBD.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ruta_principal = FolderBD.SelectedPath
            Dim dtCliente As DataTable
            fechaDesde = dteFechaDesde.Value.ToString("yyyy-MM-dd")
            fechaHasta = dteFechaHasta.Value.ToString("yyyy-MM-dd")

            ' For example, folder D:\out and name julio give D:\out\julio.xlsx.
            ruta = ruta_principal & "\" & archivoguardar & ".xlsx"

            frmProgress.Show()

            Try

                Dim app As New Microsoft.Office.Interop.Excel.Application
                Dim wb As Workbook
                Dim ws As Worksheet
                'Registro ventas clientes
                dtCliente = objVentas.listaVentasExportar(txtusuario.Text, fechaDesde, fechaHasta)

                'hoja excel
                app.SheetsInNewWorkbook = 1
                ' SheetsInNewWorkbook was set to 1 beforehand, so the new workbook holds exactly
                ' one sheet. Excel collections start at 1, hence Worksheets(1).
                wb = app.Workbooks.Add()


                ws = wb.Worksheets(1)
                ws.Name = "Ventas"
                frmProgress.ProgressBar1.Value = 0
                ' The bar runs from 0 to the row count and advances once per exported row.
                frmProgress.ProgressBar1.Maximum = dtCliente.Rows.Count
                'Encabezados
                If dtCliente.Rows.Count > 0 Then
                    ' Headers A–N are written only when there is data. The column order of
                    ' listaVentasExportar must match them, because the totals formulas read L as
                    ' TOTAL, M as TIPO PAGO and N as FIADO.
                    ws.Cells(1, 1) = "CLIENTE"
                    ws.Cells(1, 2) = "VENDEDOR"
                    ws.Cells(1, 3) = "CODIGO VENTA"
                    ws.Cells(1, 4) = "FECHA"
                    ws.Cells(1, 5) = "EAN"
                    ws.Cells(1, 6) = "PRODUCTO"
                    ws.Cells(1, 7) = "UNIDAD"
                    ws.Cells(1, 8) = "PRECIO"
                    ws.Cells(1, 9) = "CANTIDAD"
                    ws.Cells(1, 10) = "SUBTOTAL"
                    ws.Cells(1, 11) = "DESCUENTO"
                    ws.Cells(1, 12) = "TOTAL"
                    ws.Cells(1, 13) = "TIPO PAGO"
                    ws.Cells(1, 14) = "FIADO"

                    ws.Range("A1", "N1").Font.Bold = True
                    ws.Range("A1", "N1").Interior.Color = Color.LightBlue

                End If


                For I = 0 To dtCliente.Rows.Count - 1
                    For J = 0 To dtCliente.Columns.Count - 1
                        ws.Cells(I + 2, J + 1) = dtCliente.Rows(I)(J)
                    Next
                    frmProgress.ProgressBar1.Value = I + 1
                Next

                'Totales dentro de libro
                ws.Range("P1", "Q6").Font.Bold = True
                ws.Range("P1", "Q6").Borders.LineStyle = XlLineStyle.xlContinuous
                ws.Range("P1", "Q1").Merge(True)
                ws.Range("P1", "Q1").Interior.Color = Color.Gold

                ws.Range("P1").Value = "TOTALES"
                ws.Range("P1").HorizontalAlignment = Constants.xlCenter

                ws.Range("P2").Value = "TOTAL VENTA + FIADO"
                ws.Range("P3").Value = "TOTAL EFECTIVO"
                ws.Range("P4").Value = "TOTAL TARJETA DÉBITO"
                ws.Range("P5").Value = "TOTAL TARJETA CRÉDITO"
                ws.Range("P6").Value = "TOTAL FIADOS"

                ' n data rows end at sheet row n+1, so 10 rows give L2:L11. Q3–Q5 sum L where
                ' column M equals each payment text, and Q6 sums L where column N is "SI".
                ws.Range("Q2").Formula = "=SUM(L2:L" & dtCliente.Rows.Count + 1 & ")"
                ws.Range("Q3").Formula = "=SUMIF(M2:M" & dtCliente.Rows.Count + 1 & ",""=Efectivo"",L2:L" & dtCliente.Rows.Count + 1 & ")"
                ws.Range("Q4").Formula = "=SUMIF(M2:M" & dtCliente.Rows.Count + 1 & ",""=Tarjeta débito"",L2:L" & dtCliente.Rows.Count + 1 & ")"
                ws.Range("Q5").Formula = "=SUMIF(M2:M" & dtCliente.Rows.Count + 1 & ",""=Tarjeta crédito"",L2:L" & dtCliente.Rows.Count + 1 & ")"
                ws.Range("Q6").Formula = "=SUMIF(N2:N" & dtCliente.Rows.Count + 1 & ",""=SI"",L2:L" & dtCliente.Rows.Count + 1 & ")"

                ws.Range("P1", "Q6").Columns.AutoFit()
                ws.Range("A1", "N" & dtCliente.Rows.Count + 1).Borders.LineStyle = XlLineStyle.xlContinuous
                ws.Range("A1:N" & dtCliente.Rows.Count + 1).Columns.AutoFit()

                ' With alerts off, SaveAs replaces an existing file of the same name without
                ' asking.
                app.DisplayAlerts = False
                ' xlOpenXMLWorkbook is the format that matches the .xlsx extension built into
                ' ruta.
                wb.SaveAs(ruta,
                         Microsoft.Office.Interop.Excel.XlFileFormat.xlOpenXMLWorkbook)
                wb.Close()
                app.Quit()


                MessageBox.Show("Exportación guardada correctamente")
                frmProgress.Close()
                ' Opens the saved workbook with whatever program is associated with .xlsx files.
                Process.Start(ruta)

            Catch ex As Exception

                ' Any failure while querying, writing or saving shows only the exception text and
                ' closes the progress form.
                MessageBox.Show("Error " & ex.Message)
                frmProgress.Close()


            End Try

        End If
    End Sub

    Private Sub TabPage1_Click(sender As Object, e As EventArgs) Handles TabPage1.Click

    End Sub

    ''' <summary>
    ''' Deletes one line of the selected sale. It passes the sale id, the product id from column 9
    ''' and the line total from column 7 to eliminaDetalleVenta.
    ''' </summary>
    Private Sub btnEliminadetallevta_Click(sender As Object, e As EventArgs) Handles btnEliminadetallevta.Click

        Dim eliminado As Boolean
        Dim id As Integer
        Dim idproducto As Integer
        Dim producto As String
        Dim respuesta As MsgBoxResult
        Dim total As String

        If dgvDetalleVentas.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione registro del detalle que desea Eliminar", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Column 0 is the sale id, and column 9 is the product of the line inside that sale.
        id = CInt(dgvDetalleVentas.Item(0, dgvDetalleVentas.CurrentRow.Index).Value)
        producto = dgvDetalleVentas.Item(1, dgvDetalleVentas.CurrentRow.Index).Value

        ' The total is read as text and is passed to eliminaDetalleVenta as that text.
        total = dgvDetalleVentas.Item(7, dgvDetalleVentas.CurrentRow.Index).Value
        idproducto = dgvDetalleVentas.Item(9, dgvDetalleVentas.CurrentRow.Index).Value

        respuesta = MessageBox.Show("Está seguro que desea eliminar detalle para producto " & producto & " equivalente a un total de " & total & " ?.Esta operación no tiene opción de volver atrás", "Sistema", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
        If respuesta = MsgBoxResult.Ok Then
            eliminado = objVentas.eliminaDetalleVenta(id, idproducto, total)
            If eliminado = True Then
                ' Only the sales list is rebound, so its totals reflect the removed line while
                ' _totFiado keeps its earlier value.
                iniciaGrids(False, True, False)
            Else
                MessageBox.Show("Hubo un problema en eliminar, inténtelo mas tarde", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub
End Class
