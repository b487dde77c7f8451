<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImpresora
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImpresora))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboDefinido = New System.Windows.Forms.ComboBox()
        Me.txtalto = New System.Windows.Forms.TextBox()
        Me.txtancho = New System.Windows.Forms.TextBox()
        Me.btnValoresdefecto = New System.Windows.Forms.Button()
        Me.btnSeleccionar = New System.Windows.Forms.Button()
        Me.btnGuardarconf = New System.Windows.Forms.Button()
        Me.lblimpresoraactual = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblIDConf = New System.Windows.Forms.Label()
        Me.prdImpresoras = New System.Windows.Forms.PrintDialog()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.lblIDConf)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(744, 220)
        Me.Panel2.TabIndex = 26
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.cboDefinido)
        Me.Panel3.Controls.Add(Me.txtalto)
        Me.Panel3.Controls.Add(Me.txtancho)
        Me.Panel3.Controls.Add(Me.btnValoresdefecto)
        Me.Panel3.Controls.Add(Me.btnSeleccionar)
        Me.Panel3.Controls.Add(Me.btnGuardarconf)
        Me.Panel3.Controls.Add(Me.lblimpresoraactual)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Location = New System.Drawing.Point(12, 24)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(720, 184)
        Me.Panel3.TabIndex = 20
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(16, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 16)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Anchos definidos"
        '
        'cboDefinido
        '
        Me.cboDefinido.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDefinido.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cboDefinido.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.cboDefinido.FormattingEnabled = True
        Me.cboDefinido.Items.AddRange(New Object() {"5.7 cm.", "8 cm. Tamaño standard", "11 cm."})
        Me.cboDefinido.Location = New System.Drawing.Point(158, 55)
        Me.cboDefinido.Name = "cboDefinido"
        Me.cboDefinido.Size = New System.Drawing.Size(230, 24)
        Me.cboDefinido.TabIndex = 34
        '
        'txtalto
        '
        Me.txtalto.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtalto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.txtalto.Location = New System.Drawing.Point(158, 95)
        Me.txtalto.MaxLength = 4
        Me.txtalto.Name = "txtalto"
        Me.txtalto.Size = New System.Drawing.Size(230, 23)
        Me.txtalto.TabIndex = 33
        '
        'txtancho
        '
        Me.txtancho.Enabled = False
        Me.txtancho.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtancho.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.txtancho.Location = New System.Drawing.Point(427, 55)
        Me.txtancho.MaxLength = 4
        Me.txtancho.Name = "txtancho"
        Me.txtancho.Size = New System.Drawing.Size(175, 23)
        Me.txtancho.TabIndex = 32
        '
        'btnValoresdefecto
        '
        Me.btnValoresdefecto.BackgroundImage = My.Resources.Resources.edit
        Me.btnValoresdefecto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnValoresdefecto.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnValoresdefecto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.btnValoresdefecto.Location = New System.Drawing.Point(427, 127)
        Me.btnValoresdefecto.Name = "btnValoresdefecto"
        Me.btnValoresdefecto.Size = New System.Drawing.Size(220, 47)
        Me.btnValoresdefecto.TabIndex = 21
        Me.btnValoresdefecto.Text = "Valores por defecto"
        Me.btnValoresdefecto.UseVisualStyleBackColor = True
        '
        'btnSeleccionar
        '
        Me.btnSeleccionar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSeleccionar.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnSeleccionar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.btnSeleccionar.Image = My.Resources.Resources.impresora
        Me.btnSeleccionar.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnSeleccionar.Location = New System.Drawing.Point(12, 8)
        Me.btnSeleccionar.Name = "btnSeleccionar"
        Me.btnSeleccionar.Size = New System.Drawing.Size(242, 26)
        Me.btnSeleccionar.TabIndex = 24
        Me.btnSeleccionar.Text = "Seleccionar Impresora"
        Me.btnSeleccionar.UseVisualStyleBackColor = True
        '
        'btnGuardarconf
        '
        Me.btnGuardarconf.BackgroundImage = My.Resources.Resources.save
        Me.btnGuardarconf.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnGuardarconf.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnGuardarconf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.btnGuardarconf.Location = New System.Drawing.Point(190, 127)
        Me.btnGuardarconf.Name = "btnGuardarconf"
        Me.btnGuardarconf.Size = New System.Drawing.Size(220, 47)
        Me.btnGuardarconf.TabIndex = 7
        Me.btnGuardarconf.Text = "Guardar"
        Me.btnGuardarconf.UseVisualStyleBackColor = True
        '
        'lblimpresoraactual
        '
        Me.lblimpresoraactual.AutoSize = True
        Me.lblimpresoraactual.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblimpresoraactual.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.lblimpresoraactual.Location = New System.Drawing.Point(300, 18)
        Me.lblimpresoraactual.Name = "lblimpresoraactual"
        Me.lblimpresoraactual.Size = New System.Drawing.Size(0, 16)
        Me.lblimpresoraactual.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(15, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 16)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Espacio fin papel"
        '
        'lblIDConf
        '
        Me.lblIDConf.AutoSize = True
        Me.lblIDConf.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblIDConf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.lblIDConf.Location = New System.Drawing.Point(21, 5)
        Me.lblIDConf.Name = "lblIDConf"
        Me.lblIDConf.Size = New System.Drawing.Size(17, 16)
        Me.lblIDConf.TabIndex = 19
        Me.lblIDConf.Text = "2"
        Me.lblIDConf.Visible = False
        '
        'prdImpresoras
        '
        Me.prdImpresoras.UseEXDialog = True
        '
        'frmImpresora
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(744, 220)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImpresora"
        Me.Text = "Impresora"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblimpresoraactual As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblIDConf As System.Windows.Forms.Label
    Friend WithEvents btnGuardarconf As System.Windows.Forms.Button
    Friend WithEvents btnValoresdefecto As System.Windows.Forms.Button
    Friend WithEvents btnSeleccionar As System.Windows.Forms.Button
    Friend WithEvents txtalto As System.Windows.Forms.TextBox
    Friend WithEvents txtancho As System.Windows.Forms.TextBox
    Friend WithEvents prdImpresoras As System.Windows.Forms.PrintDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboDefinido As System.Windows.Forms.ComboBox
End Class
