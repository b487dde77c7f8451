''' <summary>
''' Lets the user choose a printer and a paper width and height, then saves them through clsGeneral
''' under the configuration id held in lblIDConf. ImpresoraActual keeps the last printer chosen, so
''' the print dialog reopens on it. The width can be typed, picked from the cboDefinido presets or
''' filled by the defaults button. Both size boxes use the same keystroke filter, and Enter moves
''' focus from width to height to the save button. Saving requires all three values and then closes
''' the form.
''' </summary>
Public Class frmImpresora
    Dim objGeneral As New clsGeneral
    Dim ImpresoraActual As System.Drawing.Printing.PrinterSettings = New System.Drawing.Printing.PrinterSettings

    Private Sub frmImpresora_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub btnGuardarconf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardarconf.Click
        ' The non-short-circuit And evaluates all three checks; an empty width, height or printer
        ' shows the error and keeps the form open.
        If txtalto.Text <> "" And txtancho.Text <> "" And lblimpresoraactual.Text <> "" Then
           

            objGeneral.updateDatosConfiguracion(lblIDConf.Text, lblimpresoraactual.Text, txtancho.Text, txtalto.Text)
            MessageBox.Show("Guardado correctamente")
            
            ' Only configuration id "2" is also copied into NOMBREIMPRESORA, ALTOPAPEL and
            ' ANCHOPAPEL; any other id is only stored.
            If lblIDConf.Text = "2" Then
                NOMBREIMPRESORA = lblimpresoraactual.Text
                ALTOPAPEL = txtalto.Text
                ANCHOPAPEL = txtancho.Text
            End If
            Me.Close()

        Else
            MessageBox.Show("Error, fantan datos")
        End If

    End Sub

    Private Sub txtancho_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtancho.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) And txtancho.Text > 0 Then
            txtalto.Focus()
        End If

        ' And binds tighter than Or, so a key is dropped if it lies outside ',' to '9' and is not
        ' Backspace, or if it is '-' or '+'. Digits, ',', '.' and '/' pass. Enter sits below ',',
        ' so it is dropped after moving focus.
        If (e.KeyChar < ","c Or e.KeyChar > "9"c) And e.KeyChar <> ChrW(Keys.Back) Or e.KeyChar = "-" Or e.KeyChar = "+" Then
            e.KeyChar = ChrW(0)
        End If
        If e.KeyChar = Chr(CARACTMAL) Then
            e.KeyChar = Chr(CARACTREPL)
        End If
    End Sub

    Private Sub txtancho_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtancho.TextChanged

    End Sub

    Private Sub txtalto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtalto.KeyPress
        ' Enter in the empty box does nothing; any other first key still goes through the filter.
        If txtalto.Text = "" And e.KeyChar = ChrW(Keys.Enter) Then
            Exit Sub
        End If
        ' AndAlso compares the text as a number only after IsNumeric has passed.
        If e.KeyChar = ChrW(Keys.Enter) AndAlso IsNumeric(txtalto.Text) AndAlso txtalto.Text > 0 Then
            btnGuardarconf.Focus()
        End If

        If (e.KeyChar < ","c Or e.KeyChar > "9"c) And e.KeyChar <> ChrW(Keys.Back) Or e.KeyChar = "-" Or e.KeyChar = "+" Then
            e.KeyChar = ChrW(0)
        End If
        If e.KeyChar = Chr(CARACTMAL) Then
            e.KeyChar = Chr(CARACTREPL)
        End If

    End Sub

    Private Sub txtalto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtalto.TextChanged

    End Sub

    Private Sub btnValoresdefecto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValoresdefecto.Click
        lblimpresoraactual.Text = "HP Officejet Pro 8610 (Red)"
        txtalto.Text = 10
        txtancho.Text = 320
    End Sub

    Private Sub btnSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeleccionar.Click
        Try

            prdImpresoras.PrinterSettings = ImpresoraActual

            ' On Cancel, ImpresoraActual and the label keep their previous values.
            If prdImpresoras.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ImpresoraActual = prdImpresoras.PrinterSettings
                lblimpresoraactual.Text = ImpresoraActual.PrinterName

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ex.Source, MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub cboDefinido_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDefinido.SelectedIndexChanged
        Try
            ' Indexes 0, 1 and 2 give widths 200, 320 and 420; any other index leaves the width
            ' unchanged.
            If cboDefinido.SelectedIndex = 0 Then
                txtancho.Text = 200

            ElseIf cboDefinido.SelectedIndex = 1 Then
                txtancho.Text = 320
            ElseIf cboDefinido.SelectedIndex = 2 Then
                txtancho.Text = 420
            End If
           

        Catch ex As Exception

        End Try
    End Sub
End Class
