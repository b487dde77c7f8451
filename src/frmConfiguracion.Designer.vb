<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfiguracion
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
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.lblRut = New System.Windows.Forms.Label()
        Me.txtRut = New System.Windows.Forms.TextBox()
        Me.lblGiro = New System.Windows.Forms.Label()
        Me.txtGiro = New System.Windows.Forms.TextBox()
        Me.lblDireccion = New System.Windows.Forms.Label()
        Me.txtDireccion = New System.Windows.Forms.TextBox()
        Me.lblCiudad = New System.Windows.Forms.Label()
        Me.txtCiudad = New System.Windows.Forms.TextBox()
        Me.lblTelefono = New System.Windows.Forms.Label()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.chkDelivery = New System.Windows.Forms.CheckBox()
        Me.chkImpFiscal = New System.Windows.Forms.CheckBox()
        Me.lblRolUnico = New System.Windows.Forms.Label()
        Me.txtRolUnico = New System.Windows.Forms.TextBox()
        Me.lblFechaRes = New System.Windows.Forms.Label()
        Me.txtFechaRes = New System.Windows.Forms.TextBox()
        Me.lblNroIniVale = New System.Windows.Forms.Label()
        Me.txtNroIniVale = New System.Windows.Forms.TextBox()
        Me.lblCasaMatriz = New System.Windows.Forms.Label()
        Me.txtCasaMatriz = New System.Windows.Forms.TextBox()
        Me.btnGuardar = New System.Windows.Forms.Button()
        Me.dgvImpresoras = New System.Windows.Forms.DataGridView()
        Me.btnGuardarImpresiones = New System.Windows.Forms.Button()
        Me.btnImpresora = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblNombre
        '
        Me.lblNombre.Location = New System.Drawing.Point(12, 15)
        Me.lblNombre.Size = New System.Drawing.Size(100, 20)
        Me.lblNombre.Text = "Nombre"
        Me.lblNombre.Name = "lblNombre"
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(115, 12)
        Me.txtNombre.Size = New System.Drawing.Size(300, 20)
        Me.txtNombre.Name = "txtNombre"
        '
        'lblRut
        '
        Me.lblRut.Location = New System.Drawing.Point(12, 40)
        Me.lblRut.Size = New System.Drawing.Size(100, 20)
        Me.lblRut.Text = "RUT"
        Me.lblRut.Name = "lblRut"
        '
        'txtRut
        '
        Me.txtRut.Location = New System.Drawing.Point(115, 37)
        Me.txtRut.Size = New System.Drawing.Size(150, 20)
        Me.txtRut.Name = "txtRut"
        '
        'lblGiro
        '
        Me.lblGiro.Location = New System.Drawing.Point(12, 65)
        Me.lblGiro.Size = New System.Drawing.Size(100, 20)
        Me.lblGiro.Text = "Giro"
        Me.lblGiro.Name = "lblGiro"
        '
        'txtGiro
        '
        Me.txtGiro.Location = New System.Drawing.Point(115, 62)
        Me.txtGiro.Size = New System.Drawing.Size(300, 20)
        Me.txtGiro.Name = "txtGiro"
        '
        'lblDireccion
        '
        Me.lblDireccion.Location = New System.Drawing.Point(12, 90)
        Me.lblDireccion.Size = New System.Drawing.Size(100, 20)
        Me.lblDireccion.Text = "Dirección"
        Me.lblDireccion.Name = "lblDireccion"
        '
        'txtDireccion
        '
        Me.txtDireccion.Location = New System.Drawing.Point(115, 87)
        Me.txtDireccion.Size = New System.Drawing.Size(300, 20)
        Me.txtDireccion.Name = "txtDireccion"
        '
        'lblCiudad
        '
        Me.lblCiudad.Location = New System.Drawing.Point(12, 115)
        Me.lblCiudad.Size = New System.Drawing.Size(100, 20)
        Me.lblCiudad.Text = "Ciudad"
        Me.lblCiudad.Name = "lblCiudad"
        '
        'txtCiudad
        '
        Me.txtCiudad.Location = New System.Drawing.Point(115, 112)
        Me.txtCiudad.Size = New System.Drawing.Size(150, 20)
        Me.txtCiudad.Name = "txtCiudad"
        '
        'lblTelefono
        '
        Me.lblTelefono.Location = New System.Drawing.Point(12, 140)
        Me.lblTelefono.Size = New System.Drawing.Size(100, 20)
        Me.lblTelefono.Text = "Teléfono"
        Me.lblTelefono.Name = "lblTelefono"
        '
        'txtTelefono
        '
        Me.txtTelefono.Location = New System.Drawing.Point(115, 137)
        Me.txtTelefono.Size = New System.Drawing.Size(150, 20)
        Me.txtTelefono.Name = "txtTelefono"
        '
        'chkDelivery
        '
        Me.chkDelivery.Location = New System.Drawing.Point(115, 162)
        Me.chkDelivery.Size = New System.Drawing.Size(200, 20)
        Me.chkDelivery.Text = "Venta externa (delivery)"
        Me.chkDelivery.UseVisualStyleBackColor = True
        Me.chkDelivery.Name = "chkDelivery"
        '
        'chkImpFiscal
        '
        Me.chkImpFiscal.Location = New System.Drawing.Point(115, 192)
        Me.chkImpFiscal.Size = New System.Drawing.Size(200, 20)
        Me.chkImpFiscal.Text = "Usa impresora fiscal"
        Me.chkImpFiscal.UseVisualStyleBackColor = True
        Me.chkImpFiscal.Name = "chkImpFiscal"
        '
        'lblRolUnico
        '
        Me.lblRolUnico.Location = New System.Drawing.Point(12, 217)
        Me.lblRolUnico.Size = New System.Drawing.Size(100, 20)
        Me.lblRolUnico.Text = "Rol único trib."
        Me.lblRolUnico.Name = "lblRolUnico"
        '
        'txtRolUnico
        '
        Me.txtRolUnico.Location = New System.Drawing.Point(115, 214)
        Me.txtRolUnico.Size = New System.Drawing.Size(150, 20)
        Me.txtRolUnico.Name = "txtRolUnico"
        '
        'lblFechaRes
        '
        Me.lblFechaRes.Location = New System.Drawing.Point(12, 242)
        Me.lblFechaRes.Size = New System.Drawing.Size(100, 20)
        Me.lblFechaRes.Text = "N° y fecha res."
        Me.lblFechaRes.Name = "lblFechaRes"
        '
        'txtFechaRes
        '
        Me.txtFechaRes.Location = New System.Drawing.Point(115, 239)
        Me.txtFechaRes.Size = New System.Drawing.Size(300, 20)
        Me.txtFechaRes.Name = "txtFechaRes"
        '
        'lblNroIniVale
        '
        Me.lblNroIniVale.Location = New System.Drawing.Point(12, 267)
        Me.lblNroIniVale.Size = New System.Drawing.Size(100, 20)
        Me.lblNroIniVale.Text = "N° inicial vale"
        Me.lblNroIniVale.Name = "lblNroIniVale"
        '
        'txtNroIniVale
        '
        Me.txtNroIniVale.Location = New System.Drawing.Point(115, 264)
        Me.txtNroIniVale.Size = New System.Drawing.Size(100, 20)
        Me.txtNroIniVale.Name = "txtNroIniVale"
        '
        'lblCasaMatriz
        '
        Me.lblCasaMatriz.Location = New System.Drawing.Point(12, 292)
        Me.lblCasaMatriz.Size = New System.Drawing.Size(100, 20)
        Me.lblCasaMatriz.Text = "Casa matriz"
        Me.lblCasaMatriz.Name = "lblCasaMatriz"
        '
        'txtCasaMatriz
        '
        Me.txtCasaMatriz.Location = New System.Drawing.Point(115, 289)
        Me.txtCasaMatriz.Size = New System.Drawing.Size(300, 20)
        Me.txtCasaMatriz.Name = "txtCasaMatriz"
        '
        'btnGuardar
        '
        Me.btnGuardar.Location = New System.Drawing.Point(460, 12)
        Me.btnGuardar.Size = New System.Drawing.Size(160, 30)
        Me.btnGuardar.Text = "Guardar"
        Me.btnGuardar.UseVisualStyleBackColor = True
        Me.btnGuardar.Name = "btnGuardar"
        '
        'dgvImpresoras
        '
        Me.dgvImpresoras.Location = New System.Drawing.Point(12, 325)
        Me.dgvImpresoras.Size = New System.Drawing.Size(440, 180)
        Me.dgvImpresoras.AllowUserToAddRows = False
        Me.dgvImpresoras.MultiSelect = False
        Me.dgvImpresoras.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvImpresoras.Name = "dgvImpresoras"
        '
        'btnGuardarImpresiones
        '
        Me.btnGuardarImpresiones.Location = New System.Drawing.Point(460, 325)
        Me.btnGuardarImpresiones.Size = New System.Drawing.Size(160, 30)
        Me.btnGuardarImpresiones.Text = "Guardar impresiones"
        Me.btnGuardarImpresiones.UseVisualStyleBackColor = True
        Me.btnGuardarImpresiones.Name = "btnGuardarImpresiones"
        '
        'btnImpresora
        '
        Me.btnImpresora.Location = New System.Drawing.Point(460, 360)
        Me.btnImpresora.Size = New System.Drawing.Size(160, 30)
        Me.btnImpresora.Text = "Impresora"
        Me.btnImpresora.UseVisualStyleBackColor = True
        Me.btnImpresora.Name = "btnImpresora"
        '
        'frmConfiguracion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 520)
        Me.Controls.Add(Me.btnImpresora)
        Me.Controls.Add(Me.btnGuardarImpresiones)
        Me.Controls.Add(Me.dgvImpresoras)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.txtCasaMatriz)
        Me.Controls.Add(Me.lblCasaMatriz)
        Me.Controls.Add(Me.txtNroIniVale)
        Me.Controls.Add(Me.lblNroIniVale)
        Me.Controls.Add(Me.txtFechaRes)
        Me.Controls.Add(Me.lblFechaRes)
        Me.Controls.Add(Me.txtRolUnico)
        Me.Controls.Add(Me.lblRolUnico)
        Me.Controls.Add(Me.chkImpFiscal)
        Me.Controls.Add(Me.chkDelivery)
        Me.Controls.Add(Me.txtTelefono)
        Me.Controls.Add(Me.lblTelefono)
        Me.Controls.Add(Me.txtCiudad)
        Me.Controls.Add(Me.lblCiudad)
        Me.Controls.Add(Me.txtDireccion)
        Me.Controls.Add(Me.lblDireccion)
        Me.Controls.Add(Me.txtGiro)
        Me.Controls.Add(Me.lblGiro)
        Me.Controls.Add(Me.txtRut)
        Me.Controls.Add(Me.lblRut)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.lblNombre)
        Me.Name = "frmConfiguracion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuración"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNombre As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents lblRut As System.Windows.Forms.Label
    Friend WithEvents txtRut As System.Windows.Forms.TextBox
    Friend WithEvents lblGiro As System.Windows.Forms.Label
    Friend WithEvents txtGiro As System.Windows.Forms.TextBox
    Friend WithEvents lblDireccion As System.Windows.Forms.Label
    Friend WithEvents txtDireccion As System.Windows.Forms.TextBox
    Friend WithEvents lblCiudad As System.Windows.Forms.Label
    Friend WithEvents txtCiudad As System.Windows.Forms.TextBox
    Friend WithEvents lblTelefono As System.Windows.Forms.Label
    Friend WithEvents txtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents chkDelivery As System.Windows.Forms.CheckBox
    Friend WithEvents chkImpFiscal As System.Windows.Forms.CheckBox
    Friend WithEvents lblRolUnico As System.Windows.Forms.Label
    Friend WithEvents txtRolUnico As System.Windows.Forms.TextBox
    Friend WithEvents lblFechaRes As System.Windows.Forms.Label
    Friend WithEvents txtFechaRes As System.Windows.Forms.TextBox
    Friend WithEvents lblNroIniVale As System.Windows.Forms.Label
    Friend WithEvents txtNroIniVale As System.Windows.Forms.TextBox
    Friend WithEvents lblCasaMatriz As System.Windows.Forms.Label
    Friend WithEvents txtCasaMatriz As System.Windows.Forms.TextBox
    Friend WithEvents btnGuardar As System.Windows.Forms.Button
    Friend WithEvents dgvImpresoras As System.Windows.Forms.DataGridView
    Friend WithEvents btnGuardarImpresiones As System.Windows.Forms.Button
    Friend WithEvents btnImpresora As System.Windows.Forms.Button
End Class
