''' <summary>
''' Shows the orders served in a date range, filtered by the user text, with their totals, and the
''' lines of whichever order is selected. Changing the text box or either date picker calls grilla,
''' which fills the top grid from objPedido and sums its totals into the labels. Moving the
''' selection in that grid loads the matching order lines into the lower grid. The amounts are
''' formatted by puntos, which adds thousands separators only when MONEDA is 14.
''' </summary>
Public Class frmAtenciones
    Dim objPedido As New clsPedidos
    Private Sub txtusuario_TextChanged(sender As Object, e As EventArgs) Handles txtusuario.TextChanged
        grilla()
    End Sub
    Public Sub grilla()
        Dim DT As DataTable
        Dim fechaDesde As String = dteFechaDesde.Value.ToString("yyyy-MM-dd")
        Dim fechaHasta As String = dteFechaHasta.Value.ToString("yyyy-MM-dd")
        ' If either date is this fixed value, grilla returns at once and the grid and labels keep
        ' their previous contents.
        If fechaDesde = "2014-07-07" Or fechaHasta = "2014-07-07" Then Exit Sub


        DT = objPedido.listaAtenciones(txtusuario.Text, fechaDesde, fechaHasta)
        
        Dim totalsp As Double = 0.0
        Dim propina As Double = 0.0
        ' On an empty table Compute's SUM gives DBNull, which cannot be stored in a Double, so
        ' both totals stay at zero when there are no rows.
        If DT.Rows.Count > 0 Then
            ' The column name is bracketed because it contains a space and a slash.
            totalsp = DT.Compute("SUM([Total s/prop.])", "")
            propina = DT.Compute("SUM(Propina)", "")
        End If

        lblTotal.Text = SIMBOLOM & " " & puntos(totalsp, 0)
        lblPropina.Text = SIMBOLOM & " " & puntos(propina, 0)
        ' The grand total is summed as Doubles before formatting, not parsed back from the two
        ' labels.
        lblsumatotal.Text = SIMBOLOM & " " & puntos(propina + totalsp, 0)
        ' Columns are sized to the cells once bound: Mono's grid fails to bind rows while it
        ' sizes them itself.
        Me.dgvAtenciones.DataSource = DT
        Me.dgvAtenciones.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        Me.dgvAtenciones.Refresh()

    End Sub


    Private Sub dgvAtenciones_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAtenciones.CellContentClick

    End Sub


    Private Sub dgvAtenciones_SelectionChanged(sender As Object, e As EventArgs) Handles dgvAtenciones.SelectionChanged
        ' CurrentRow is Nothing while the grid is empty or being rebound, and that rebinding also
        ' raises this event.
        If Me.dgvAtenciones.CurrentRow Is Nothing Then Exit Sub
        Try

            ' The first column of the top grid is taken to be the order id passed to
            ' listaDetalleAtencion.
            Dim idpedido As Integer = dgvAtenciones.Item(0, dgvAtenciones.CurrentRow.Index).Value
            Dim DT As DataTable

            DT = objPedido.listaDetalleAtencion(idpedido)

            Me.dgvDetalle.DataSource = DT
            Me.dgvDetalle.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)

        Catch ex As Exception

        End Try
    End Sub


    Private Sub dteFechaDesde_ValueChanged(sender As Object, e As EventArgs) Handles dteFechaDesde.ValueChanged
        grilla()
    End Sub

    Private Sub dteFechaHasta_ValueChanged(sender As Object, e As EventArgs) Handles dteFechaHasta.ValueChanged
        grilla()
    End Sub


    Private Sub frmAtenciones_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Setting the pickers raises their ValueChanged events, so the first load of the grid
        ' happens through grilla from here.
        dteFechaDesde.Value = Now()
        dteFechaHasta.Value = Now()
    End Sub

    Function puntos(ByVal strValor As String, ByVal intNumDecimales As Integer) As String
        ' For any other MONEDA value the text is returned as it came in, with no separators added.
        If MONEDA <> 14 Then Return strValor
        Dim strNumero As String = ""
        Dim strDecimales As String = ""
        Dim strReturnValue As String = ""
        Dim booNegativo As Boolean = False

        If strValor.Length = 0 Then
            Return ""
        End If

        'Quita los puntos existentes en el strValor
        strValor = strValor.Replace(Application.CurrentCulture.NumberFormat.NumberGroupSeparator, "") 'Quito los puntos

        If strValor.Contains(Application.CurrentCulture.NumberFormat.NumberDecimalSeparator) Then
            strNumero = strValor.Substring(0, strValor.LastIndexOf(Application.CurrentCulture.NumberFormat.NumberDecimalSeparator))
            strDecimales = strValor.Substring(strValor.LastIndexOf(Application.CurrentCulture.NumberFormat.NumberDecimalSeparator) + 1)
        Else
            strNumero = strValor
        End If

        ' Comprueba si el Numero es negativo
        If strNumero.Substring(0, 1) = Application.CurrentCulture.NumberFormat.NegativeSign Then
            booNegativo = True
            strNumero = strNumero.Substring(1)
        End If

        strReturnValue = strNumero

        strNumero = ""
        ' Peels off three digits at a time from the right, each with a group separator in front.
        ' With "." as separator, 1234567 gives ".567" then ".234.567", leaving "1", so the result
        ' is "1.234.567".
        Do While strReturnValue.Length > 3
            strNumero = Application.CurrentCulture.NumberFormat.NumberGroupSeparator + strReturnValue.Substring(strReturnValue.Length - 3, 3) + strNumero
            strReturnValue = strReturnValue.Substring(0, strReturnValue.Length - 3)
        Loop

        ' Añade la coma + los decimales.
        If intNumDecimales > 0 Then
            If strValor.Contains(Application.CurrentCulture.NumberFormat.PercentDecimalSeparator) Then
                strDecimales = Application.CurrentCulture.NumberFormat.PercentDecimalSeparator + strValor.Substring(strValor.LastIndexOf(Application.CurrentCulture.NumberFormat.PercentDecimalSeparator) + 1)
                If strDecimales.Length > intNumDecimales Then
                    strDecimales = strDecimales.Substring(0, intNumDecimales + 1)
                End If
            End If
        End If

        ' Compone el número: ENTERO + PUNTOS
        strNumero = strReturnValue + strNumero
        Return strNumero
    End Function
End Class
