''' <summary>
''' Credit accounts: the chosen client's credit sales and payments, what it owes, paid and still
''' owes; a payment (abono) or the whole debt goes into the open till as PAGO FIADO.
''' </summary>
Public Class frmFiados
    Dim objVentas As New clsVentas
    Dim objGeneral As New clsGeneral
    Dim objClientes As New clsClientes

    Private Sub frmFiados_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Payments go into the till, so exactly one must be open, as for sales.
        Dim caja As DataTable = objGeneral.cajaAbierta()
        If caja.Rows.Count <> 1 Then
            MessageBox.Show("Para Iniciar ventas primero debe abrir caja ", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        End If
        CODIGOCAJAOPERACION = caja.Rows(0).Item("Codigo")
        cboCliente.DisplayMember = "Nombre"
        cboCliente.ValueMember = "IDCliente"
        cboCliente.DataSource = objClientes.listarcomboClientes()
        lista()
    End Sub

    Sub lista()
        Dim idcliente As Integer = CInt(cboCliente.SelectedValue)
        dgvVentasFiadas.DataSource = objVentas.listaVentasFiadas(idcliente)
        dgvAbonos.DataSource = objVentas.getAbonosxCliente(idcliente)
        lblTotalFiado.Text = "Total fiado: " & SIMBOLOM & " " & objVentas.getTotalFiado(idcliente)
        lblTotalAbono.Text = "Abonado: " & SIMBOLOM & " " & objVentas.getTotalAbono(idcliente)
        lblDeuda.Text = "Deuda: " & SIMBOLOM & " " & objVentas.getMiDeuda(idcliente)
    End Sub

    Private Sub cboCliente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCliente.SelectedIndexChanged
        If TypeOf cboCliente.SelectedValue Is Integer Then lista()
    End Sub

    Private Sub btnAbonar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbonar.Click
        ' A payment may not exceed the debt; one that brings it to 0 settles the account, as Saldar does.
        Dim idcliente As Integer = CInt(cboCliente.SelectedValue)
        Dim deuda As Integer = objVentas.getMiDeuda(idcliente)
        If Not IsNumeric(txtAbono.Text) OrElse CDbl(txtAbono.Text) <= 0 Then
            MessageBox.Show("Ingrese un monto mayor que 0", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf deuda <= 0 Then
            MessageBox.Show(cboCliente.Text & " no tiene deuda", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf CDbl(txtAbono.Text) > deuda Then
            MessageBox.Show("El abono supera la deuda de " & SIMBOLOM & " " & deuda, "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf objVentas.insertaAbono(CDbl(txtAbono.Text), txtComentario.Text, idcliente) AndAlso objGeneral.pagoFiadoCaja(CDbl(txtAbono.Text)) _
               AndAlso (CDbl(txtAbono.Text) < deuda OrElse objVentas.pagoTodo(idcliente)) Then
            MessageBox.Show("Abono registrado correctamente", "Sistema")
            txtAbono.Text = ""
            txtComentario.Text = ""
            lista()
        Else
            MessageBox.Show("Falló operación", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub btnSaldar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaldar.Click
        ' What is still owed goes into the till; then the credit sales are paid and the payments
        ' settled.
        Dim idcliente As Integer = CInt(cboCliente.SelectedValue)
        Dim deuda As Integer = objVentas.getMiDeuda(idcliente)
        If deuda <= 0 Then
            MessageBox.Show(cboCliente.Text & " no tiene deuda", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf objGeneral.pagoFiadoCaja(deuda) AndAlso objVentas.pagoTodo(idcliente) Then
            MessageBox.Show("Deuda saldada correctamente", "Sistema")
            lista()
        Else
            MessageBox.Show("Falló operación", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
End Class
