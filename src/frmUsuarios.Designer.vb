<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUsuarios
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
        Me.lblCuenta = New System.Windows.Forms.Label()
        Me.txtCuenta = New System.Windows.Forms.TextBox()
        Me.lblPerfil = New System.Windows.Forms.Label()
        Me.cboPerfil = New System.Windows.Forms.ComboBox()
        Me.chkActivo = New System.Windows.Forms.CheckBox()
        Me.txtClave = New System.Windows.Forms.TextBox()
        Me.lblID = New System.Windows.Forms.Label()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.btnCrear = New System.Windows.Forms.Button()
        Me.btnCambiarClave = New System.Windows.Forms.Button()
        Me.btnModificar = New System.Windows.Forms.Button()
        Me.dgvUsuarios = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        '
        'lblNombre
        '
        Me.lblNombre.Location = New System.Drawing.Point(12, 15)
        Me.lblNombre.Size = New System.Drawing.Size(80, 20)
        Me.lblNombre.Text = "Nombre"
        Me.lblNombre.Name = "lblNombre"
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(95, 12)
        Me.txtNombre.Size = New System.Drawing.Size(250, 20)
        Me.txtNombre.Name = "txtNombre"
        '
        'lblCuenta
        '
        Me.lblCuenta.Location = New System.Drawing.Point(12, 45)
        Me.lblCuenta.Size = New System.Drawing.Size(80, 20)
        Me.lblCuenta.Text = "Cuenta"
        Me.lblCuenta.Name = "lblCuenta"
        '
        'txtCuenta
        '
        Me.txtCuenta.Location = New System.Drawing.Point(95, 42)
        Me.txtCuenta.Size = New System.Drawing.Size(150, 20)
        Me.txtCuenta.Name = "txtCuenta"
        '
        'lblPerfil
        '
        Me.lblPerfil.Location = New System.Drawing.Point(12, 75)
        Me.lblPerfil.Size = New System.Drawing.Size(80, 20)
        Me.lblPerfil.Text = "Perfil"
        Me.lblPerfil.Name = "lblPerfil"
        '
        'cboPerfil
        '
        Me.cboPerfil.Location = New System.Drawing.Point(95, 72)
        Me.cboPerfil.Size = New System.Drawing.Size(150, 21)
        Me.cboPerfil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPerfil.Name = "cboPerfil"
        '
        'chkActivo
        '
        Me.chkActivo.Location = New System.Drawing.Point(95, 100)
        Me.chkActivo.Size = New System.Drawing.Size(150, 20)
        Me.chkActivo.Text = "Activo"
        Me.chkActivo.UseVisualStyleBackColor = True
        Me.chkActivo.Name = "chkActivo"
        '
        'txtClave
        '
        Me.txtClave.Location = New System.Drawing.Point(12, 12)
        Me.txtClave.Size = New System.Drawing.Size(100, 20)
        Me.txtClave.Visible = False
        Me.txtClave.Name = "txtClave"
        '
        'lblID
        '
        Me.lblID.Location = New System.Drawing.Point(260, 100)
        Me.lblID.Size = New System.Drawing.Size(50, 20)
        Me.lblID.Text = ""
        Me.lblID.Visible = False
        Me.lblID.Name = "lblID"
        '
        'btnNuevo
        '
        Me.btnNuevo.Location = New System.Drawing.Point(480, 12)
        Me.btnNuevo.Size = New System.Drawing.Size(140, 30)
        Me.btnNuevo.Text = "Nuevo"
        Me.btnNuevo.UseVisualStyleBackColor = True
        Me.btnNuevo.Name = "btnNuevo"
        '
        'btnCrear
        '
        Me.btnCrear.Location = New System.Drawing.Point(480, 47)
        Me.btnCrear.Size = New System.Drawing.Size(140, 30)
        Me.btnCrear.Text = "Crear"
        Me.btnCrear.UseVisualStyleBackColor = True
        Me.btnCrear.Name = "btnCrear"
        '
        'btnCambiarClave
        '
        Me.btnCambiarClave.Location = New System.Drawing.Point(480, 82)
        Me.btnCambiarClave.Size = New System.Drawing.Size(140, 30)
        Me.btnCambiarClave.Text = "Cambiar clave"
        Me.btnCambiarClave.UseVisualStyleBackColor = True
        Me.btnCambiarClave.Name = "btnCambiarClave"
        '
        'btnModificar
        '
        Me.btnModificar.Location = New System.Drawing.Point(330, 47)
        Me.btnModificar.Size = New System.Drawing.Size(140, 30)
        Me.btnModificar.Text = "Modificar"
        Me.btnModificar.UseVisualStyleBackColor = True
        Me.btnModificar.Name = "btnModificar"
        '
        'dgvUsuarios
        '
        Me.dgvUsuarios.Location = New System.Drawing.Point(12, 130)
        Me.dgvUsuarios.Size = New System.Drawing.Size(616, 278)
        Me.dgvUsuarios.AllowUserToAddRows = False
        Me.dgvUsuarios.ReadOnly = True
        Me.dgvUsuarios.MultiSelect = False
        Me.dgvUsuarios.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvUsuarios.Name = "dgvUsuarios"
        '
        'frmUsuarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 420)
        Me.Controls.Add(Me.dgvUsuarios)
        Me.Controls.Add(Me.btnModificar)
        Me.Controls.Add(Me.btnCambiarClave)
        Me.Controls.Add(Me.btnCrear)
        Me.Controls.Add(Me.btnNuevo)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.txtClave)
        Me.Controls.Add(Me.chkActivo)
        Me.Controls.Add(Me.cboPerfil)
        Me.Controls.Add(Me.lblPerfil)
        Me.Controls.Add(Me.txtCuenta)
        Me.Controls.Add(Me.lblCuenta)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.lblNombre)
        Me.Name = "frmUsuarios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Usuarios"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNombre As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents lblCuenta As System.Windows.Forms.Label
    Friend WithEvents txtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents lblPerfil As System.Windows.Forms.Label
    Friend WithEvents cboPerfil As System.Windows.Forms.ComboBox
    Friend WithEvents chkActivo As System.Windows.Forms.CheckBox
    Friend WithEvents txtClave As System.Windows.Forms.TextBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents btnCrear As System.Windows.Forms.Button
    Friend WithEvents btnCambiarClave As System.Windows.Forms.Button
    Friend WithEvents btnModificar As System.Windows.Forms.Button
    Friend WithEvents dgvUsuarios As System.Windows.Forms.DataGridView
End Class
