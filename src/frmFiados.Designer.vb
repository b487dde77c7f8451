<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFiados
    Inherits System.Windows.Forms.Form

    'Form invalida a Dispose para limpiar la lista de componentes.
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
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.cboCliente = New System.Windows.Forms.ComboBox()
        Me.lblVentas = New System.Windows.Forms.Label()
        Me.dgvVentasFiadas = New System.Windows.Forms.DataGridView()
        Me.lblAbonos = New System.Windows.Forms.Label()
        Me.dgvAbonos = New System.Windows.Forms.DataGridView()
        Me.lblTotalFiado = New System.Windows.Forms.Label()
        Me.lblTotalAbono = New System.Windows.Forms.Label()
        Me.lblDeuda = New System.Windows.Forms.Label()
        Me.lblMonto = New System.Windows.Forms.Label()
        Me.txtAbono = New System.Windows.Forms.TextBox()
        Me.lblComentario = New System.Windows.Forms.Label()
        Me.txtComentario = New System.Windows.Forms.TextBox()
        Me.btnAbonar = New System.Windows.Forms.Button()
        Me.btnSaldar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(12, 15)
        Me.lblCliente.Size = New System.Drawing.Size(65, 20)
        Me.lblCliente.Text = "Cliente"
        Me.lblCliente.Name = "lblCliente"
        '
        'cboCliente
        '
        Me.cboCliente.Location = New System.Drawing.Point(80, 12)
        Me.cboCliente.Size = New System.Drawing.Size(300, 21)
        Me.cboCliente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCliente.Name = "cboCliente"
        '
        'lblVentas
        '
        Me.lblVentas.Location = New System.Drawing.Point(12, 45)
        Me.lblVentas.Size = New System.Drawing.Size(300, 20)
        Me.lblVentas.Text = "Ventas fiadas"
        Me.lblVentas.Name = "lblVentas"
        '
        'dgvVentasFiadas
        '
        Me.dgvVentasFiadas.Location = New System.Drawing.Point(12, 65)
        Me.dgvVentasFiadas.Size = New System.Drawing.Size(560, 220)
        Me.dgvVentasFiadas.AllowUserToAddRows = False
        Me.dgvVentasFiadas.ReadOnly = True
        Me.dgvVentasFiadas.Name = "dgvVentasFiadas"
        '
        'lblAbonos
        '
        Me.lblAbonos.Location = New System.Drawing.Point(12, 295)
        Me.lblAbonos.Size = New System.Drawing.Size(300, 20)
        Me.lblAbonos.Text = "Abonos"
        Me.lblAbonos.Name = "lblAbonos"
        '
        'dgvAbonos
        '
        Me.dgvAbonos.Location = New System.Drawing.Point(12, 315)
        Me.dgvAbonos.Size = New System.Drawing.Size(560, 220)
        Me.dgvAbonos.AllowUserToAddRows = False
        Me.dgvAbonos.ReadOnly = True
        Me.dgvAbonos.Name = "dgvAbonos"
        '
        'lblTotalFiado
        '
        Me.lblTotalFiado.Location = New System.Drawing.Point(590, 65)
        Me.lblTotalFiado.Size = New System.Drawing.Size(290, 20)
        Me.lblTotalFiado.Name = "lblTotalFiado"
        '
        'lblTotalAbono
        '
        Me.lblTotalAbono.Location = New System.Drawing.Point(590, 90)
        Me.lblTotalAbono.Size = New System.Drawing.Size(290, 20)
        Me.lblTotalAbono.Name = "lblTotalAbono"
        '
        'lblDeuda
        '
        Me.lblDeuda.Location = New System.Drawing.Point(590, 115)
        Me.lblDeuda.Size = New System.Drawing.Size(290, 20)
        Me.lblDeuda.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblDeuda.Name = "lblDeuda"
        '
        'lblMonto
        '
        Me.lblMonto.Location = New System.Drawing.Point(590, 160)
        Me.lblMonto.Size = New System.Drawing.Size(85, 20)
        Me.lblMonto.Text = "Monto"
        Me.lblMonto.Name = "lblMonto"
        '
        'txtAbono
        '
        Me.txtAbono.Location = New System.Drawing.Point(680, 157)
        Me.txtAbono.Size = New System.Drawing.Size(120, 20)
        Me.txtAbono.Name = "txtAbono"
        '
        'lblComentario
        '
        Me.lblComentario.Location = New System.Drawing.Point(590, 190)
        Me.lblComentario.Size = New System.Drawing.Size(85, 20)
        Me.lblComentario.Text = "Comentario"
        Me.lblComentario.Name = "lblComentario"
        '
        'txtComentario
        '
        Me.txtComentario.Location = New System.Drawing.Point(680, 187)
        Me.txtComentario.Size = New System.Drawing.Size(200, 20)
        Me.txtComentario.Name = "txtComentario"
        '
        'btnAbonar
        '
        Me.btnAbonar.Location = New System.Drawing.Point(590, 225)
        Me.btnAbonar.Size = New System.Drawing.Size(140, 30)
        Me.btnAbonar.Text = "Abonar"
        Me.btnAbonar.UseVisualStyleBackColor = True
        Me.btnAbonar.Name = "btnAbonar"
        '
        'btnSaldar
        '
        Me.btnSaldar.Location = New System.Drawing.Point(740, 225)
        Me.btnSaldar.Size = New System.Drawing.Size(140, 30)
        Me.btnSaldar.Text = "Saldar deuda"
        Me.btnSaldar.UseVisualStyleBackColor = True
        Me.btnSaldar.Name = "btnSaldar"
        '
        'frmFiados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 550)
        Me.Controls.Add(Me.btnSaldar)
        Me.Controls.Add(Me.btnAbonar)
        Me.Controls.Add(Me.txtComentario)
        Me.Controls.Add(Me.lblComentario)
        Me.Controls.Add(Me.txtAbono)
        Me.Controls.Add(Me.lblMonto)
        Me.Controls.Add(Me.lblDeuda)
        Me.Controls.Add(Me.lblTotalAbono)
        Me.Controls.Add(Me.lblTotalFiado)
        Me.Controls.Add(Me.dgvAbonos)
        Me.Controls.Add(Me.lblAbonos)
        Me.Controls.Add(Me.dgvVentasFiadas)
        Me.Controls.Add(Me.lblVentas)
        Me.Controls.Add(Me.cboCliente)
        Me.Controls.Add(Me.lblCliente)
        Me.Name = "frmFiados"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fiados"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents cboCliente As System.Windows.Forms.ComboBox
    Friend WithEvents lblVentas As System.Windows.Forms.Label
    Friend WithEvents dgvVentasFiadas As System.Windows.Forms.DataGridView
    Friend WithEvents lblAbonos As System.Windows.Forms.Label
    Friend WithEvents dgvAbonos As System.Windows.Forms.DataGridView
    Friend WithEvents lblTotalFiado As System.Windows.Forms.Label
    Friend WithEvents lblTotalAbono As System.Windows.Forms.Label
    Friend WithEvents lblDeuda As System.Windows.Forms.Label
    Friend WithEvents lblMonto As System.Windows.Forms.Label
    Friend WithEvents txtAbono As System.Windows.Forms.TextBox
    Friend WithEvents lblComentario As System.Windows.Forms.Label
    Friend WithEvents txtComentario As System.Windows.Forms.TextBox
    Friend WithEvents btnAbonar As System.Windows.Forms.Button
    Friend WithEvents btnSaldar As System.Windows.Forms.Button
End Class
