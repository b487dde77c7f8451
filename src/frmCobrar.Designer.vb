<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCobrar
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCobrar))
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lbldesde = New System.Windows.Forms.Label()
        Me.lblpesototal = New System.Windows.Forms.Label()
        Me.lblTotalgral = New System.Windows.Forms.Label()
        Me.lbltotgral = New System.Windows.Forms.Label()
        Me.lblObservaciones = New System.Windows.Forms.Label()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.lblRecargo = New System.Windows.Forms.Label()
        Me.txtRecargo = New System.Windows.Forms.TextBox()
        Me.btnDebito = New System.Windows.Forms.Button()
        Me.btnCredito = New System.Windows.Forms.Button()
        Me.btnNoPago = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnEfectivo = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblVuelto = New System.Windows.Forms.Label()
        Me.lblSubTotalPagar = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPagaCon = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancelar
        '
        Me.btnCancelar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCancelar.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancelar.ForeColor = System.Drawing.Color.Red
        Me.btnCancelar.Location = New System.Drawing.Point(288, 314)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(235, 32)
        Me.btnCancelar.TabIndex = 107
        Me.btnCancelar.Text = "Cancela Venta(ESC)"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.lbldesde)
        Me.GroupBox3.Controls.Add(Me.lblpesototal)
        Me.GroupBox3.Controls.Add(Me.lblTotalgral)
        Me.GroupBox3.Controls.Add(Me.lbltotgral)
        Me.GroupBox3.Controls.Add(Me.lblObservaciones)
        Me.GroupBox3.Controls.Add(Me.txtObservaciones)
        Me.GroupBox3.Controls.Add(Me.lblRecargo)
        Me.GroupBox3.Controls.Add(Me.txtRecargo)
        Me.GroupBox3.Controls.Add(Me.btnDebito)
        Me.GroupBox3.Controls.Add(Me.btnCredito)
        Me.GroupBox3.Controls.Add(Me.btnNoPago)
        Me.GroupBox3.Controls.Add(Me.btnCancelar)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.btnEfectivo)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.lblVuelto)
        Me.GroupBox3.Controls.Add(Me.lblSubTotalPagar)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtPagaCon)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Font = New System.Drawing.Font("Maiandra GD", 14.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Green
        Me.GroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(801, 371)
        Me.GroupBox3.TabIndex = 34
        Me.GroupBox3.TabStop = False
        '
        'lbldesde
        '
        Me.lbldesde.AutoSize = True
        Me.lbldesde.Location = New System.Drawing.Point(30, 232)
        Me.lbldesde.Name = "lbldesde"
        Me.lbldesde.Size = New System.Drawing.Size(65, 22)
        Me.lbldesde.TabIndex = 108
        Me.lbldesde.Text = "Desde"
        Me.lbldesde.Visible = False
        '
        'lblpesototal
        '
        Me.lblpesototal.AutoSize = True
        Me.lblpesototal.Font = New System.Drawing.Font("Maiandra GD", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblpesototal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblpesototal.Location = New System.Drawing.Point(57, 111)
        Me.lblpesototal.Name = "lblpesototal"
        Me.lblpesototal.Size = New System.Drawing.Size(22, 22)
        Me.lblpesototal.TabIndex = 46
        Me.lblpesototal.Text = "$"
        '
        'lblTotalgral
        '
        Me.lblTotalgral.AutoSize = True
        Me.lblTotalgral.Font = New System.Drawing.Font("Maiandra GD", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotalgral.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotalgral.Location = New System.Drawing.Point(84, 111)
        Me.lblTotalgral.Name = "lblTotalgral"
        Me.lblTotalgral.Size = New System.Drawing.Size(0, 22)
        Me.lblTotalgral.TabIndex = 45
        '
        'lbltotgral
        '
        Me.lbltotgral.AutoSize = True
        Me.lbltotgral.Font = New System.Drawing.Font("Maiandra GD", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lbltotgral.ForeColor = System.Drawing.Color.Navy
        Me.lbltotgral.Location = New System.Drawing.Point(43, 78)
        Me.lbltotgral.Name = "lbltotgral"
        Me.lbltotgral.Size = New System.Drawing.Size(75, 22)
        Me.lbltotgral.TabIndex = 44
        Me.lbltotgral.Text = "TOTAL"
        '
        'lblObservaciones
        '
        Me.lblObservaciones.AutoSize = True
        Me.lblObservaciones.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblObservaciones.ForeColor = System.Drawing.Color.Navy
        Me.lblObservaciones.Location = New System.Drawing.Point(623, 25)
        Me.lblObservaciones.Name = "lblObservaciones"
        Me.lblObservaciones.Size = New System.Drawing.Size(130, 16)
        Me.lblObservaciones.TabIndex = 43
        Me.lblObservaciones.Text = "OBSERVACIONES"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtObservaciones.ForeColor = System.Drawing.Color.Black
        Me.txtObservaciones.Location = New System.Drawing.Point(589, 48)
        Me.txtObservaciones.MaxLength = 256
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtObservaciones.Size = New System.Drawing.Size(189, 88)
        Me.txtObservaciones.TabIndex = 102
        Me.txtObservaciones.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRecargo
        '
        Me.lblRecargo.AutoSize = True
        Me.lblRecargo.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblRecargo.ForeColor = System.Drawing.Color.Navy
        Me.lblRecargo.Location = New System.Drawing.Point(215, 18)
        Me.lblRecargo.Name = "lblRecargo"
        Me.lblRecargo.Size = New System.Drawing.Size(202, 16)
        Me.lblRecargo.TabIndex = 41
        Me.lblRecargo.Text = "RECARGO POR DESPACHO"
        '
        'txtRecargo
        '
        Me.txtRecargo.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtRecargo.ForeColor = System.Drawing.Color.Black
        Me.txtRecargo.Location = New System.Drawing.Point(430, 15)
        Me.txtRecargo.MaxLength = 13
        Me.txtRecargo.Name = "txtRecargo"
        Me.txtRecargo.Size = New System.Drawing.Size(153, 23)
        Me.txtRecargo.TabIndex = 100
        Me.txtRecargo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnDebito
        '
        Me.btnDebito.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnDebito.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnDebito.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDebito.Image = My.Resources.Resources.debito1
        Me.btnDebito.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDebito.Location = New System.Drawing.Point(112, 232)
        Me.btnDebito.Name = "btnDebito"
        Me.btnDebito.Size = New System.Drawing.Size(261, 60)
        Me.btnDebito.TabIndex = 105
        Me.btnDebito.Text = "Tarjeta Débito"
        Me.btnDebito.UseVisualStyleBackColor = True
        '
        'btnCredito
        '
        Me.btnCredito.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCredito.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnCredito.ForeColor = System.Drawing.Color.Olive
        Me.btnCredito.Image = My.Resources.Resources.credito1
        Me.btnCredito.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCredito.Location = New System.Drawing.Point(429, 150)
        Me.btnCredito.Name = "btnCredito"
        Me.btnCredito.Size = New System.Drawing.Size(261, 61)
        Me.btnCredito.TabIndex = 104
        Me.btnCredito.Text = "Tarjeta Crédito"
        Me.btnCredito.UseVisualStyleBackColor = True
        '
        'btnNoPago
        '
        Me.btnNoPago.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnNoPago.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnNoPago.ForeColor = System.Drawing.Color.Red
        Me.btnNoPago.Image = My.Resources.Resources.anota
        Me.btnNoPago.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNoPago.Location = New System.Drawing.Point(429, 232)
        Me.btnNoPago.Name = "btnNoPago"
        Me.btnNoPago.Size = New System.Drawing.Size(261, 61)
        Me.btnNoPago.TabIndex = 106
        Me.btnNoPago.Text = "FIAR"
        Me.btnNoPago.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Maiandra GD", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Brown
        Me.Label2.Location = New System.Drawing.Point(339, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 22)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "$"
        '
        'btnEfectivo
        '
        Me.btnEfectivo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnEfectivo.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnEfectivo.ForeColor = System.Drawing.Color.Blue
        Me.btnEfectivo.Image = My.Resources.Resources.descuento
        Me.btnEfectivo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEfectivo.Location = New System.Drawing.Point(112, 150)
        Me.btnEfectivo.Name = "btnEfectivo"
        Me.btnEfectivo.Size = New System.Drawing.Size(261, 62)
        Me.btnEfectivo.TabIndex = 103
        Me.btnEfectivo.Text = "Efectivo"
        Me.btnEfectivo.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Maiandra GD", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(57, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 22)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "$"
        '
        'lblVuelto
        '
        Me.lblVuelto.AutoSize = True
        Me.lblVuelto.Font = New System.Drawing.Font("Maiandra GD", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblVuelto.ForeColor = System.Drawing.Color.Brown
        Me.lblVuelto.Location = New System.Drawing.Point(373, 101)
        Me.lblVuelto.Name = "lblVuelto"
        Me.lblVuelto.Size = New System.Drawing.Size(0, 22)
        Me.lblVuelto.TabIndex = 26
        '
        'lblSubTotalPagar
        '
        Me.lblSubTotalPagar.AutoSize = True
        Me.lblSubTotalPagar.Font = New System.Drawing.Font("Maiandra GD", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblSubTotalPagar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSubTotalPagar.Location = New System.Drawing.Point(84, 46)
        Me.lblSubTotalPagar.Name = "lblSubTotalPagar"
        Me.lblSubTotalPagar.Size = New System.Drawing.Size(0, 22)
        Me.lblSubTotalPagar.TabIndex = 25
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Maiandra GD", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(43, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(111, 22)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "SUBTOTAL"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(319, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 16)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "PAGA CON"
        '
        'txtPagaCon
        '
        Me.txtPagaCon.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtPagaCon.ForeColor = System.Drawing.Color.Black
        Me.txtPagaCon.Location = New System.Drawing.Point(430, 46)
        Me.txtPagaCon.MaxLength = 13
        Me.txtPagaCon.Name = "txtPagaCon"
        Me.txtPagaCon.Size = New System.Drawing.Size(153, 23)
        Me.txtPagaCon.TabIndex = 101
        Me.txtPagaCon.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Maiandra GD", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Brown
        Me.Label1.Location = New System.Drawing.Point(359, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 22)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "VUELTO"
        '
        'frmCobrar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 389)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCobrar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "COBRAR"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnEfectivo As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblVuelto As System.Windows.Forms.Label
    Friend WithEvents lblSubTotalPagar As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtPagaCon As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnNoPago As System.Windows.Forms.Button
    Friend WithEvents btnDebito As System.Windows.Forms.Button
    Friend WithEvents btnCredito As System.Windows.Forms.Button
    Friend WithEvents lblRecargo As System.Windows.Forms.Label
    Friend WithEvents txtRecargo As System.Windows.Forms.TextBox
    Friend WithEvents lblObservaciones As System.Windows.Forms.Label
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents lblpesototal As System.Windows.Forms.Label
    Friend WithEvents lblTotalgral As System.Windows.Forms.Label
    Friend WithEvents lbltotgral As System.Windows.Forms.Label
    Friend WithEvents lbldesde As System.Windows.Forms.Label
End Class
