''' <summary>
''' Windows form that lists stock movements between two dates, filtered by category and product, and
''' totals the quantities per unit of measure. On load it fills the category combo, sets both date
''' pickers to now and runs the query. The search button reruns the same query. Changing the
''' category refills the product combo, so the product list follows the chosen category. grilla
''' reads the pickers and combos, fetches the table, sums Cantidad per unit, writes the three labels
''' and binds the grid.
''' </summary>
Public Class frmMovimientoStock
    Dim objStock As New clsReportes
    Dim objProductos As New clsProductos
    Private Sub btnBuscar_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscar.Click
        grilla()
    End Sub

    Private Sub frmMovimientoStock_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        listarComboCategorias()
        dteFechaDesde.Value = Now
        dteFechaHasta.Value = Now
        grilla()
    End Sub
    Sub grilla()
        Dim fechaDesde As String = dteFechaDesde.Value.ToString("yyyy-MM-dd")
        Dim fechaHasta As String = dteFechaHasta.Value.ToString("yyyy-MM-dd")
        If (fechaDesde = "2014-07-07" Or fechaHasta = "2014-07-07") Then
            Return
        End If
        Dim dtb As DataTable
        Dim idProducto As Integer
        Try
            ' If SelectedValue is Nothing or cannot convert to Integer, the exception is swallowed
            ' and the id stays 0, which is then passed on as is.
            idProducto = cboProducto.SelectedValue
        Catch ex As Exception

        End Try

        Dim idCateg As Integer
        Try
            idCateg = cboCategoria.SelectedValue
        Catch ex As Exception

        End Try

        dtb = objStock.listaMovimientoStock(fechaDesde, fechaHasta, idCateg, idProducto)
        Dim gramos As Double
        Dim mililitros As Double
        Dim unidad As Double
        If (dtb.Rows.Count > 0) Then
            Try
                ' Compute returns DBNull when no row matches the filter; converting that to Double
                ' throws, so the total stays 0.
                gramos = dtb.Compute("SUM(Cantidad)", "Unidad='GRAMOS'")
            Catch ex As Exception

            End Try
            Try
                mililitros = dtb.Compute("SUM(Cantidad)", "Unidad='MILILITROS'")
            Catch ex As Exception

            End Try
            Try
                unidad = dtb.Compute("SUM(Cantidad)", "Unidad='UNIDADES'")
            Catch ex As Exception

            End Try
        End If

        lblkilo.Text = gramos & " g."
        ' Example: 2500 shows "2500 g.(2.5 kg.)", -1500 shows "-1500 g.(-1.5 kg.)".
        If (gramos >= 1000 Or gramos <= -1000) Then
            lblkilo.Text &= "(" & gramos / 1000 & " kg.)"
        End If

        lbllitro.Text = mililitros & " ml."
        If (mililitros >= 1000 Or mililitros <= -1000) Then
            lbllitro.Text &= "(" & mililitros / 1000 & " l.)"
        End If

        lblunidad.Text = unidad & " u."

        ' Columns are sized to the cells once bound: Mono's grid fails to bind rows while it
        ' sizes them itself.
        dgvStock.DataSource = dtb
        dgvStock.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        dgvStock.Refresh()
    End Sub
    Public Sub listarComboCategorias()
        cboCategoria.DataSource = objProductos.listarcomboCategoriasmtodos
        cboCategoria.DisplayMember = "Descripcion"
        cboCategoria.ValueMember = "IDCategoria"
        ' Selects the item whose IDCategoria is 0, if one exists, and raises SelectedValueChanged.
        cboCategoria.SelectedValue = 0
    End Sub
    Public Sub listarComboProducto(ByVal categ As Integer)
        cboProducto.DataSource = objProductos.listarcomboProductomtodos(categ)
        cboProducto.DisplayMember = "Descripcion"
        cboProducto.ValueMember = "IDProducto"
        cboProducto.SelectedValue = 0
    End Sub
    Private Sub cboCategoria_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboCategoria.SelectedIndexChanged

    End Sub
    Private Sub cboCategoria_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cboCategoria.SelectedValueChanged
        ' Setting DataSource raises this event before ValueMember is assigned, when SelectedValue
        ' is not yet an id; the guard skips that call.
        If cboCategoria.ValueMember <> "" Then
            listarComboProducto(cboCategoria.SelectedValue)
        End If

    End Sub
End Class
