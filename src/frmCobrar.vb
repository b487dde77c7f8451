''' <summary>
''' Payment dialog that takes the amount paid, shows the change and, for external sales, a dispatch
''' surcharge and grand total, then passes the sale to confirmaVenta and closes. lbldesde decides
''' the target: "Venta" sends the sale to Ventas, and any other value sends it to frmPedidos.
''' Ventas.chkvtaexterna switches the form into delivery mode, which changes the visible fields, the
''' Enter-key focus chain and whether the End key pays cash. Each payment button follows the same
''' order: validate the paid amount, fill empty fields with 0, reset paid and change, call
''' confirmaVenta, clear the fields and close.
''' </summary>
Public Class frmCobrar

    Private Sub frmCobrar_Load(sender As Object, e As EventArgs) Handles Me.Load
        txtPagaCon.Text = "0"
        lblVuelto.Text = "0"

        Label4.Text = SIMBOLOM
        Label2.Text = SIMBOLOM
        ' For orders, a tab is not allowed. camposdelivery(False) hides lblRecargo and txtRecargo,
        ' so the two lines after it must run afterwards to show them again as the 10% tip field.
        If lbldesde.Text = "Pedido" Then
            btnNoPago.Enabled = False

            camposdelivery(False)
            lblRecargo.Text = "PROPINA  (10%)"
            lblRecargo.Visible = True
            txtRecargo.Visible = True

        Else
            btnNoPago.Enabled = True

            ' camposdelivery(True) also sets the surcharge to 0, so focus starts on the surcharge
            ' box for external sales.
            If Ventas.chkvtaexterna.Checked = True Then
                camposdelivery(True)
                txtRecargo.Focus()
            Else
                camposdelivery(False)
                txtPagaCon.Focus()
            End If
        End If


    End Sub
    Private Sub txtPagaCon_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtPagaCon.KeyDown
        ' Enter walks the focus chain: for external sales it goes on to the notes box, otherwise
        ' straight to the cash button. End pays cash at once, but only for non-external sales.
        If e.KeyValue = Keys.Enter Then

            If Ventas.chkvtaexterna.Checked = True Then
                txtObservaciones.Focus()
            Else
                btnEfectivo.Focus()
            End If
        ElseIf e.KeyValue = Keys.Escape Then
            btnCancelar.PerformClick()
            e.Handled = True
        ElseIf e.KeyValue = Keys.End Then
            If Ventas.chkvtaexterna.Checked = False Then
                btnEfectivo.PerformClick()
                e.Handled = True
            End If
        End If
    End Sub


    Private Sub txtPagaCon_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPagaCon.KeyPress

        ' And binds tighter than Or, so only characters from ',' through '9' pass, plus backspace,
        ' with '-' excluded. Everything else is swallowed by setting KeyChar to 0.
        If (e.KeyChar < ","c Or e.KeyChar > "9"c) And e.KeyChar <> Chr(Keys.Back) Or e.KeyChar = "-" Or e.KeyChar = "+" Then
            e.KeyChar = ChrW(0)
        End If

        ' Runs after the filter, so the replacement character is never filtered itself.
        If e.KeyChar = Chr(CARACTMAL) Then
            e.KeyChar = Chr(CARACTREPL)
        End If

    End Sub

    Private Sub txtPagaCon_TextChanged(sender As Object, e As EventArgs) Handles txtPagaCon.TextChanged

        ' The surcharge stays 0 when its box is empty or cannot be parsed.
        Dim recargo As Double = 0

        Try
            recargo = Double.Parse(txtRecargo.Text)
        Catch ex As Exception

        End Try

        Try


            ' Change is paid minus (subtotal + surcharge). For example, paid 100 with subtotal 80
            ' and surcharge 5 gives 15. An empty or unparsable paid box throws, and the change
            ' falls back to 0.
            lblVuelto.Text = Double.Parse(txtPagaCon.Text) - (Val(lblSubTotalPagar.Text) + recargo)


        Catch ex As Exception
            lblVuelto.Text = 0
        End Try

    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub


    Private Sub btnNoPago_Click(sender As Object, e As EventArgs) Handles btnNoPago.Click

        If lblTotalgral.Text = "" Then
            lblTotalgral.Text = 0
        End If
        If txtRecargo.Text = "" Then
            txtRecargo.Text = 0
        End If
        ' A tab needs a client whose value is above 1, because client 1 is the generic one.
        If Ventas.cboCliente.SelectedValue > 1 Then


            Dim confirmaFiado As MsgBoxResult = MessageBox.Show("Está seguro que desea fiar venta de $ " + lblSubTotalPagar.Text + " a " + Ventas.cboCliente.GetItemText(Ventas.cboCliente.SelectedItem) + " ?", "Sistema", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
            If confirmaFiado = vbOK Then

                If lblTotalgral.Text = "" Then
                    lblTotalgral.Text = 0
                End If
                If txtRecargo.Text = "" Then
                    txtRecargo.Text = 0
                End If

                ' This is checked only after the user confirms; paid and change are reset to 0
                ' only for a tab that goes ahead.
                If Ventas.chkvtaexterna.Checked = True Then
                    MessageBox.Show("No se puede fiar cuando la venta es externa", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Else
                    txtPagaCon.Text = "0"
                    lblVuelto.Text = "0"
                    ' The tab is always booked on Ventas with nothing paid: 1 in the second slot
                    ' and the label "Fiado", plus the grand total. This button is disabled when
                    ' the form is opened from an order.
                    Ventas.confirmaVenta(0, 1, 0, 0, 0, "0", "Fiado", 0, 0, "", Val(lblTotalgral.Text))

                    Me.Close()
                    ' After the dialog closes, focus returns to the barcode box on the sales
                    ' screen.
                    Ventas.txtEan.Focus()
                End If

            End If

        Else
            MessageBox.Show("Para poder fiar se necesita elegir un cliente válido. El primer cliente solo es genérico para cualquier venta mas no fiado", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub btnCredito_Click(sender As Object, e As EventArgs) Handles btnCredito.Click
        Dim montopaga As Double
        Dim venexterna As Integer = 0

        ' venexterna is passed to confirmaVenta as 1 for external sales and 0 otherwise.
        If Ventas.chkvtaexterna.Checked = True Then
            venexterna = 1

        End If


        If txtPagaCon.Text <> "" Then
            ' montopaga stays 0 when the box is empty. Text that CDbl cannot convert, such as a
            ' lone comma, is refused.
            If Not montoValido() Then Exit Sub
            montopaga = CDbl(txtPagaCon.Text)
        End If
        If lblTotalgral.Text = "" Then
            lblTotalgral.Text = 0
        End If
        If txtRecargo.Text = "" Then
            txtRecargo.Text = 0
        End If

        ' Setting the paid box fires TextChanged, which writes a negative change, so lblVuelto
        ' must be reset to 0 after it.
        txtPagaCon.Text = "0"
        lblVuelto.Text = "0"

        If lbldesde.Text = "Venta" Then


            ' Credit puts the subtotal in the fourth slot. Debit uses the fifth and cash the
            ' third, which is how confirmaVenta tells the methods apart.
            Ventas.confirmaVenta(montopaga, 0, 0, Val(lblSubTotalPagar.Text), 0, "0", "T. Crédito", txtRecargo.Text, venexterna, txtObservaciones.Text, Val(lblTotalgral.Text))
        Else
            frmPedidos.confirmaVenta(montopaga, 0, 0, Val(lblSubTotalPagar.Text), 0, "0", "T. Crédito", txtRecargo.Text, venexterna, txtObservaciones.Text, Val(lblTotalgral.Text))
        End If
        ' Clearing the surcharge fires TextChanged, which sets lblTotalgral back to the subtotal.
        ' Clearing lblTotalgral only after this line leaves it empty.
        txtRecargo.Text = ""
        txtObservaciones.Text = ""

        lblTotalgral.Text = ""
        Me.Close()
    End Sub

    Private Sub btnDebito_Click(sender As Object, e As EventArgs) Handles btnDebito.Click

        Dim montopaga As Double
        Dim venexterna As Integer = 0

        If Ventas.chkvtaexterna.Checked = True Then
            venexterna = 1

        End If


        If txtPagaCon.Text <> "" Then
            If Not montoValido() Then Exit Sub
            ' As with credit, an empty paid box leaves montopaga at 0, and non-numeric text stops
            ' the payment.
            montopaga = CDbl(txtPagaCon.Text)
        End If

        If lblTotalgral.Text = "" Then
            lblTotalgral.Text = 0
        End If
        If txtRecargo.Text = "" Then
            txtRecargo.Text = 0
        End If

        txtPagaCon.Text = "0"
        lblVuelto.Text = "0"

        If lbldesde.Text = "Venta" Then
            ' Same call as credit, with the subtotal moved to the debit slot.
            Ventas.confirmaVenta(montopaga, 0, 0, 0, Val(lblSubTotalPagar.Text), "0", "T. Débito", txtRecargo.Text, venexterna, txtObservaciones.Text, Val(lblTotalgral.Text))
        Else
            frmPedidos.confirmaVenta(montopaga, 0, 0, 0, Val(lblSubTotalPagar.Text), "0", "T. Débito", txtRecargo.Text, venexterna, txtObservaciones.Text, Val(lblTotalgral.Text))
        End If


        txtRecargo.Text = ""
        txtObservaciones.Text = ""

        lblTotalgral.Text = ""

        Me.Close()
    End Sub


    Private Sub btnEfectivo_Click(sender As Object, e As EventArgs) Handles btnEfectivo.Click
        Dim montopaga As Double
        ' The change is captured here because lines below reset lblVuelto before confirmaVenta
        ' runs.
        Dim vuelto As String = lblVuelto.Text
        Dim venexterna As Integer = 0

        If Ventas.chkvtaexterna.Checked = True Then
            venexterna = 1

        End If


        If txtPagaCon.Text <> "" Then
            If Not montoValido() Then Exit Sub
            montopaga = CDbl(txtPagaCon.Text)
        End If

        If lblTotalgral.Text = "" Then
            lblTotalgral.Text = 0
        End If
        If txtRecargo.Text = "" Then
            txtRecargo.Text = 0
        End If

        txtPagaCon.Text = "0"
        lblVuelto.Text = "0"
        If lbldesde.Text = "Venta" Then

            ' Cash also sends the captured change and the paid amount as text in the slot where
            ' the other methods send their payment label.
            Ventas.confirmaVenta(montopaga, 0, Val(lblSubTotalPagar.Text), 0, 0, vuelto, CStr(montopaga), txtRecargo.Text, venexterna, txtObservaciones.Text, Val(lblTotalgral.Text))
        Else
            frmPedidos.confirmaVenta(montopaga, 0, Val(lblSubTotalPagar.Text), 0, 0, vuelto, CStr(montopaga), txtRecargo.Text, venexterna, txtObservaciones.Text, Val(lblTotalgral.Text))
        End If
        txtRecargo.Text = ""
        txtObservaciones.Text = ""

        lblTotalgral.Text = ""

        Me.Close()

    End Sub


    Private Sub txtRecargo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtRecargo.KeyDown
        If e.KeyValue = Keys.Enter Then

            ' In delivery mode the chain is surcharge, then paid amount, then notes, then the cash
            ' button.
            If Ventas.chkvtaexterna.Checked = True Then
                txtPagaCon.Focus()
            Else
                btnEfectivo.Focus()
            End If
        ElseIf e.KeyValue = Keys.Escape Then
            btnCancelar.PerformClick()
            e.Handled = True
        ElseIf e.KeyValue = Keys.End Then

            If Ventas.chkvtaexterna.Checked = False Then
                btnEfectivo.PerformClick()
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same character filter and replacement as the paid box.
    ''' </summary>
    Private Sub txtRecargo_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtRecargo.KeyPress
        If (e.KeyChar < ","c Or e.KeyChar > "9"c) And e.KeyChar <> Chr(Keys.Back) Or e.KeyChar = "-" Or e.KeyChar = "+" Then
            e.KeyChar = ChrW(0)
        End If

        If e.KeyChar = Chr(CARACTMAL) Then
            e.KeyChar = Chr(CARACTREPL)
        End If
    End Sub

    Private Sub txtRecargo_TextChanged(sender As Object, e As EventArgs) Handles txtRecargo.TextChanged
        Dim recargo As Double = 0

        Try
            recargo = Double.Parse(txtRecargo.Text)
        Catch ex As Exception

        End Try

        Try


            ' For example, subtotal 80 with surcharge 5 gives a total of 85. If the paid box
            ' cannot be parsed, the exception is raised before the total line, so lblTotalgral
            ' keeps its old value.
            lblVuelto.Text = Double.Parse(txtPagaCon.Text) - (Val(lblSubTotalPagar.Text) + recargo)
            lblTotalgral.Text = Val(lblSubTotalPagar.Text) + recargo

        Catch ex As Exception
            lblVuelto.Text = 0

        End Try
    End Sub
    ''' <summary>
    ''' Notes is the last box in the chain, so Enter moves to the cash button.
    ''' </summary>
    Private Sub txtObservaciones_KeyDown(sender As Object, e As KeyEventArgs) Handles txtObservaciones.KeyDown
        If e.KeyValue = Keys.Enter Then

            btnEfectivo.Focus()
        ElseIf e.KeyValue = Keys.Escape Then
            btnCancelar.PerformClick()
            e.Handled = True
        ElseIf e.KeyValue = Keys.End Then
            If Ventas.chkvtaexterna.Checked = False Then
                btnEfectivo.PerformClick()
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtObservaciones_TextChanged(sender As Object, e As EventArgs) Handles txtObservaciones.TextChanged

    End Sub

    ''' <summary>
    ''' False, after saying so, when the paid amount is not a number.
    ''' </summary>
    Private Function montoValido() As Boolean
        ' IsNumeric uses the current culture, so a lone separator fails here instead of throwing
        ' later in CDbl.
        If IsNumeric(txtPagaCon.Text) Then Return True
        MessageBox.Show("Ingrese un monto válido", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return False
    End Function

    ''' <summary>
    ''' Shows or hides the delivery group: notes, grand total and surcharge. Showing it also
    ''' relabels the surcharge box, sets it to 0 and clears the notes.
    ''' </summary>
    Sub camposdelivery(valor As Boolean)
        lblObservaciones.Visible = valor
        txtObservaciones.Visible = valor
        lblTotalgral.Visible = valor
        lbltotgral.Visible = valor

        lblRecargo.Visible = valor
        lblpesototal.Visible = valor
        txtRecargo.Visible = valor

        If valor = True Then
            lblRecargo.Text = "RECARGO POR DESPACHO"
            ' Setting the surcharge fires its TextChanged, which recomputes the change and grand
            ' total from a surcharge of 0.
            txtRecargo.Text = 0

            txtObservaciones.Text = ""
        End If
    End Sub

    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles GroupBox3.Enter

    End Sub
End Class
