<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClave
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClave))
        Me.grbPass = New System.Windows.Forms.GroupBox()
        Me.lblPass = New System.Windows.Forms.Label()
        Me.txtClave = New System.Windows.Forms.TextBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.grbPass.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbPass
        '
        Me.grbPass.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.grbPass.Controls.Add(Me.lblPass)
        Me.grbPass.Controls.Add(Me.txtClave)
        Me.grbPass.Controls.Add(Me.btnOk)
        Me.grbPass.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbPass.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbPass.ForeColor = System.Drawing.Color.Green
        Me.grbPass.Location = New System.Drawing.Point(0, 0)
        Me.grbPass.Name = "grbPass"
        Me.grbPass.Size = New System.Drawing.Size(443, 120)
        Me.grbPass.TabIndex = 17
        Me.grbPass.TabStop = False
        '
        'lblPass
        '
        Me.lblPass.AutoSize = True
        Me.lblPass.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblPass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.lblPass.Location = New System.Drawing.Point(24, 35)
        Me.lblPass.Name = "lblPass"
        Me.lblPass.Size = New System.Drawing.Size(109, 16)
        Me.lblPass.TabIndex = 16
        Me.lblPass.Text = "CONTRASEÑA"
        '
        'txtClave
        '
        Me.txtClave.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtClave.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtClave.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.txtClave.Location = New System.Drawing.Point(183, 32)
        Me.txtClave.MaxLength = 6
        Me.txtClave.Name = "txtClave"
        Me.txtClave.Size = New System.Drawing.Size(208, 23)
        Me.txtClave.TabIndex = 1
        Me.txtClave.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnOk
        '
        Me.btnOk.AutoEllipsis = True
        Me.btnOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnOk.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnOk.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.btnOk.Location = New System.Drawing.Point(183, 60)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(208, 43)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "OK"
        Me.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'frmClave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(443, 120)
        Me.Controls.Add(Me.grbPass)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClave"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CLAVE"
        Me.grbPass.ResumeLayout(False)
        Me.grbPass.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grbPass As System.Windows.Forms.GroupBox
    Friend WithEvents lblPass As System.Windows.Forms.Label
    Friend WithEvents txtClave As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
End Class
