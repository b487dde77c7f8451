''' <summary>
''' Runs the cash-register screen. On load it asks clsGeneral for the open register session. If
''' exactly one row comes back, it stores that session's code in the shared CODIGOCAJAOPERACION and
''' enables the deposit, withdraw and close buttons; otherwise it enables only the open button.
''' actualizaGrilla reloads the session's movements into the grid and recomputes the balance and
''' sales labels, and each successful open, deposit or withdrawal calls it again. Closing sends
''' those label texts to cierraCaja, so they must reflect the latest refresh.
''' </summary>
Public Class frmCaja
    Dim objGeneral As New clsGeneral

    Private Sub frmCaja_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        objGeneral.insertaLog("Ingresa a formulario caja", 0)
        Dim dtCompara As DataTable = objGeneral.cajaAbierta()

        ' Zero rows and several rows are both treated as no usable open session.
        If dtCompara.Rows.Count <> 1 Then
            btnCerrarCaja.Enabled = False
            btnIngresar.Enabled = False
            btnRetirar.Enabled = False
            btnAbrirCaja.Enabled = True
        Else
            CODIGOCAJAOPERACION = dtCompara.Rows(0).Item("Codigo")
            btnIngresar.Enabled = True
            btnRetirar.Enabled = True
            btnCerrarCaja.Enabled = True
            btnAbrirCaja.Enabled = False
        End If

        actualizaGrilla()

        Ventas.Close()
    End Sub

    Public Sub actualizaGrilla()
        Dim dtLista As DataTable = objGeneral.listaCajaAbierta
        dgvCaja.DataSource = (dtLista)
        dgvCaja.Refresh()

        ' All sums are kept as Integer, so each Total is converted to Integer as it is added.
        Dim total As Integer = 0
        Dim retiro As Integer = 0
        Dim ingreso As Integer = 0
        For Each datarow As DataRow In dtLista.Rows
            ' Only Ventas rows fall back to 0 when Total cannot be converted, such as DBNull. An
            ' unconvertible Total in the other categories throws, and the labels are not updated.
            ' Rows with any other Item value are ignored.
            If datarow.Item("Item") = "Ventas" Then
                Dim intTmpVen As Integer = 0
                Try
                    intTmpVen = datarow.Item("Total")
                Catch ex As Exception
                    intTmpVen = 0
                End Try
                total += intTmpVen
            ElseIf datarow.Item("Item") = "INGRESO" Then
                ingreso += datarow.Item("Total")
            ElseIf datarow.Item("Item") = "PAGO FIADO" Then
                ingreso += datarow.Item("Total")
            ElseIf datarow.Item("Item") = "RETIRO" Then
                retiro += datarow.Item("Total")
            End If
        Next
        ' These fixed column indexes require listaCajaAbierta to return at least four columns;
        ' otherwise this throws.
        dgvCaja.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvCaja.Columns(2).Width = 200
        dgvCaja.Columns(3).Width = 200


        ' Balance is sales plus deposits minus withdrawals. For example, Ventas 5000, INGRESO
        ' 1000, PAGO FIADO 500 and RETIRO 2000 give 5000 + 1500 − 2000 = 4500.
        lblTotal.Text = (total + ingreso) - retiro
        lblVentas.Text = total

    End Sub

    Private Sub btnIngresar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIngresar.Click
        ' An empty grid serves as the sign that no session is open. A non-numeric amount makes the
        ' click do nothing, with no message.
        If dgvCaja.RowCount < 1 Then
            MessageBox.Show("Falta abrir caja", "Sistema")
            Return
        End If
        If IsNumeric(txtDinero.Text) Then
            If MessageBox.Show("Esta seguro que deseas ingresar " & txtDinero.Text & "  pesos ?",
                           "Sistema",
                           MessageBoxButtons.YesNo,
                           MessageBoxIcon.Information) = DialogResult.No Then
                Return
            End If
            ' The amount goes to clsGeneral as the raw text, not a parsed number.
            If objGeneral.ingresaDineroCaja(txtDinero.Text, txtComentario.Text) Then
                MessageBox.Show("Ingreso correcto", "Sistema")
                actualizaGrilla()
                txtDinero.Text = "0"
                txtDinero.Focus()

            Else
                MessageBox.Show("Falló Ingreso", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If


    End Sub

    Private Sub btnRetirar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetirar.Click
        ' Unlike the deposit button, this returns silently when the grid is empty.
        If dgvCaja.RowCount < 1 Then
            Return
        End If
        If IsNumeric(txtDinero.Text) Then
            If MessageBox.Show("Esta seguro que deseas retirar " & txtDinero.Text & "  pesos ?",
                              "Sistema",
                              MessageBoxButtons.YesNo,
                              MessageBoxIcon.Information) = DialogResult.No Then
                Return
            End If
            If objGeneral.retiraDineroCaja(txtDinero.Text, txtComentario.Text) Then
                MessageBox.Show("Salida correcta", "Sistema")
                actualizaGrilla()
                txtDinero.Text = "0"
                txtDinero.Focus()
            Else
                MessageBox.Show("Falló Descuento", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

    End Sub

    Private Sub btnCerrarCaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerrarCaja.Click
        If dgvCaja.RowCount < 1 Then
            MessageBox.Show("La caja no esta abierta", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        If MessageBox.Show("Esta seguro que deseas cerrar caja  ?",
                          "Sistema",
                          MessageBoxButtons.YesNo,
                          MessageBoxIcon.Information) = DialogResult.No Then
            Return
        End If
        ' The totals come from the label texts, so they are whatever the last actualizaGrilla
        ' computed.
        If objGeneral.cierraCaja(lblTotal.Text, lblVentas.Text, txtComentario.Text) Then
            MessageBox.Show("Cierre correcto", "Sistema")
            Me.Close()
        Else
            MessageBox.Show("Falló Cierre", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub txtDinero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDinero.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            txtComentario.Focus()
        End If
        ' Keeps Backspace and the characters from ',' through '9': comma, hyphen, period, slash
        ' and digits. Everything else becomes Chr(0) and is discarded, including Enter after it
        ' has moved focus.
        If (e.KeyChar < ","c Or e.KeyChar > "9"c) And e.KeyChar <> ControlChars.Back Then
            e.KeyChar = Chr(0)
        End If
        ' Runs after the filter, so only a character that survived it can be swapped.
        If (e.KeyChar = Chr(CARACTMAL)) Then
            e.KeyChar = Chr(CARACTREPL)
        End If
    End Sub

    Private Sub txtDinero_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDinero.TextChanged
    End Sub


    Private Sub btnAbrirCaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbrirCaja.Click
        ' The code is assigned before abreCaja runs, so it stays changed even when opening fails.
        CODIGOCAJAOPERACION = objGeneral.getUltimoIDCajaOperacion
        If objGeneral.abreCaja Then
            actualizaGrilla()
            btnCerrarCaja.Enabled = True
            btnAbrirCaja.Enabled = False
            btnIngresar.Enabled = True
            btnRetirar.Enabled = True
        Else
            MessageBox.Show("Error al abrir caja", "Error")
        End If
    End Sub
End Class
