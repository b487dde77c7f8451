<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeposito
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
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.lblDescripcion = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.lblDocumento = New System.Windows.Forms.Label()
        Me.txtDocumento = New System.Windows.Forms.TextBox()
        Me.btnEnviar = New System.Windows.Forms.Button()
        Me.btnValidar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(12, 20)
        Me.lblFecha.Size = New System.Drawing.Size(100, 20)
        Me.lblFecha.Text = "Fecha depósito"
        Me.lblFecha.Name = "lblFecha"
        '
        'dtpFecha
        '
        Me.dtpFecha.Location = New System.Drawing.Point(130, 17)
        Me.dtpFecha.Size = New System.Drawing.Size(270, 20)
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecha.Name = "dtpFecha"
        '
        'lblDescripcion
        '
        Me.lblDescripcion.Location = New System.Drawing.Point(12, 50)
        Me.lblDescripcion.Size = New System.Drawing.Size(100, 20)
        Me.lblDescripcion.Text = "Descripción"
        Me.lblDescripcion.Name = "lblDescripcion"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(130, 47)
        Me.txtDescripcion.Size = New System.Drawing.Size(270, 20)
        Me.txtDescripcion.Name = "txtDescripcion"
        '
        'lblDocumento
        '
        Me.lblDocumento.Location = New System.Drawing.Point(12, 80)
        Me.lblDocumento.Size = New System.Drawing.Size(110, 20)
        Me.lblDocumento.Text = "Nro. documento"
        Me.lblDocumento.Name = "lblDocumento"
        '
        'txtDocumento
        '
        Me.txtDocumento.Location = New System.Drawing.Point(130, 77)
        Me.txtDocumento.Size = New System.Drawing.Size(270, 20)
        Me.txtDocumento.Name = "txtDocumento"
        '
        'btnEnviar
        '
        Me.btnEnviar.Location = New System.Drawing.Point(130, 115)
        Me.btnEnviar.Size = New System.Drawing.Size(130, 40)
        Me.btnEnviar.Text = "Enviar depósito"
        Me.btnEnviar.UseVisualStyleBackColor = True
        Me.btnEnviar.Name = "btnEnviar"
        '
        'btnValidar
        '
        Me.btnValidar.Location = New System.Drawing.Point(270, 115)
        Me.btnValidar.Size = New System.Drawing.Size(130, 40)
        Me.btnValidar.Text = "Validar compra"
        Me.btnValidar.UseVisualStyleBackColor = True
        Me.btnValidar.Name = "btnValidar"
        '
        'frmDeposito
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 220)
        Me.Controls.Add(Me.btnValidar)
        Me.Controls.Add(Me.btnEnviar)
        Me.Controls.Add(Me.txtDocumento)
        Me.Controls.Add(Me.lblDocumento)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.lblDescripcion)
        Me.Controls.Add(Me.dtpFecha)
        Me.Controls.Add(Me.lblFecha)
        Me.Name = "frmDeposito"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Comprar"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDescripcion As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents lblDocumento As System.Windows.Forms.Label
    Friend WithEvents txtDocumento As System.Windows.Forms.TextBox
    Friend WithEvents btnEnviar As System.Windows.Forms.Button
    Friend WithEvents btnValidar As System.Windows.Forms.Button
End Class
