<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientes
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
        Me.lblRun = New System.Windows.Forms.Label()
        Me.txtRun = New System.Windows.Forms.TextBox()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.lblCiudad = New System.Windows.Forms.Label()
        Me.txtCiudad = New System.Windows.Forms.TextBox()
        Me.lblTelefono = New System.Windows.Forms.Label()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.btnGuardar = New System.Windows.Forms.Button()
        Me.dgvClientes = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        '
        'lblRun
        '
        Me.lblRun.Location = New System.Drawing.Point(12, 15)
        Me.lblRun.Size = New System.Drawing.Size(70, 20)
        Me.lblRun.Text = "RUN"
        Me.lblRun.Name = "lblRun"
        '
        'txtRun
        '
        Me.txtRun.Location = New System.Drawing.Point(90, 12)
        Me.txtRun.Size = New System.Drawing.Size(150, 20)
        Me.txtRun.Name = "txtRun"
        '
        'lblNombre
        '
        Me.lblNombre.Location = New System.Drawing.Point(12, 45)
        Me.lblNombre.Size = New System.Drawing.Size(70, 20)
        Me.lblNombre.Text = "Nombre"
        Me.lblNombre.Name = "lblNombre"
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(90, 42)
        Me.txtNombre.Size = New System.Drawing.Size(300, 20)
        Me.txtNombre.Name = "txtNombre"
        '
        'lblCiudad
        '
        Me.lblCiudad.Location = New System.Drawing.Point(12, 75)
        Me.lblCiudad.Size = New System.Drawing.Size(70, 20)
        Me.lblCiudad.Text = "Ciudad"
        Me.lblCiudad.Name = "lblCiudad"
        '
        'txtCiudad
        '
        Me.txtCiudad.Location = New System.Drawing.Point(90, 72)
        Me.txtCiudad.Size = New System.Drawing.Size(150, 20)
        Me.txtCiudad.Name = "txtCiudad"
        '
        'lblTelefono
        '
        Me.lblTelefono.Location = New System.Drawing.Point(250, 75)
        Me.lblTelefono.Size = New System.Drawing.Size(70, 20)
        Me.lblTelefono.Text = "Teléfono"
        Me.lblTelefono.Name = "lblTelefono"
        '
        'txtTelefono
        '
        Me.txtTelefono.Location = New System.Drawing.Point(320, 72)
        Me.txtTelefono.Size = New System.Drawing.Size(150, 20)
        Me.txtTelefono.Name = "txtTelefono"
        '
        'btnGuardar
        '
        Me.btnGuardar.Location = New System.Drawing.Point(490, 40)
        Me.btnGuardar.Size = New System.Drawing.Size(110, 50)
        Me.btnGuardar.Text = "Guardar"
        Me.btnGuardar.UseVisualStyleBackColor = True
        Me.btnGuardar.Name = "btnGuardar"
        '
        'dgvClientes
        '
        Me.dgvClientes.Location = New System.Drawing.Point(12, 110)
        Me.dgvClientes.Size = New System.Drawing.Size(596, 278)
        Me.dgvClientes.AllowUserToAddRows = False
        Me.dgvClientes.ReadOnly = True
        Me.dgvClientes.Name = "dgvClientes"
        '
        'frmClientes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 400)
        Me.Controls.Add(Me.dgvClientes)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.txtTelefono)
        Me.Controls.Add(Me.lblTelefono)
        Me.Controls.Add(Me.txtCiudad)
        Me.Controls.Add(Me.lblCiudad)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.lblNombre)
        Me.Controls.Add(Me.txtRun)
        Me.Controls.Add(Me.lblRun)
        Me.Name = "frmClientes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Clientes"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblRun As System.Windows.Forms.Label
    Friend WithEvents txtRun As System.Windows.Forms.TextBox
    Friend WithEvents lblNombre As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents lblCiudad As System.Windows.Forms.Label
    Friend WithEvents txtCiudad As System.Windows.Forms.TextBox
    Friend WithEvents lblTelefono As System.Windows.Forms.Label
    Friend WithEvents txtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents btnGuardar As System.Windows.Forms.Button
    Friend WithEvents dgvClientes As System.Windows.Forms.DataGridView
End Class
