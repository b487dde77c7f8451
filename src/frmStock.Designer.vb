<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStock
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStock))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnExpGrilla = New System.Windows.Forms.Button()
        Me.dgvProductos = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.nuCantidad = New System.Windows.Forms.NumericUpDown()
        Me.btnMenosde = New System.Windows.Forms.Button()
        Me.btnSinStock = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnExpTodos = New System.Windows.Forms.Button()
        Me.cboProducto = New System.Windows.Forms.ComboBox()
        Me.cboBCat = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtbuscar = New System.Windows.Forms.TextBox()
        Me.gbProducto = New System.Windows.Forms.GroupBox()
        Me.lblunidad = New System.Windows.Forms.Label()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblProducto = New System.Windows.Forms.Label()
        Me.btnAgregarstock = New System.Windows.Forms.Button()
        Me.btnPerdida = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvProductos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nuCantidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbProducto.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Location = New System.Drawing.Point(0, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(925, 407)
        Me.Panel2.TabIndex = 26
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnExpGrilla)
        Me.Panel1.Controls.Add(Me.dgvProductos)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(3, 7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(921, 397)
        Me.Panel1.TabIndex = 26
        '
        'btnExpGrilla
        '
        Me.btnExpGrilla.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnExpGrilla.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.btnExpGrilla.Image = Global.JalviNex.My.Resources.Resources.excel1
        Me.btnExpGrilla.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExpGrilla.Location = New System.Drawing.Point(806, 130)
        Me.btnExpGrilla.Name = "btnExpGrilla"
        Me.btnExpGrilla.Size = New System.Drawing.Size(106, 23)
        Me.btnExpGrilla.TabIndex = 1
        Me.btnExpGrilla.Text = "Exportar"
        Me.btnExpGrilla.UseVisualStyleBackColor = True
        '
        'dgvProductos
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProductos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvProductos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvProductos.Location = New System.Drawing.Point(7, 157)
        Me.dgvProductos.Name = "dgvProductos"
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Maiandra GD", 10.0!)
        Me.dgvProductos.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvProductos.Size = New System.Drawing.Size(906, 233)
        Me.dgvProductos.TabIndex = 18
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.nuCantidad)
        Me.GroupBox1.Controls.Add(Me.btnMenosde)
        Me.GroupBox1.Controls.Add(Me.btnSinStock)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.btnExpTodos)
        Me.GroupBox1.Controls.Add(Me.cboProducto)
        Me.GroupBox1.Controls.Add(Me.cboBCat)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtbuscar)
        Me.GroupBox1.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(909, 119)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Búsqueda"
        '
        'nuCantidad
        '
        Me.nuCantidad.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.nuCantidad.Location = New System.Drawing.Point(736, 20)
        Me.nuCantidad.Name = "nuCantidad"
        Me.nuCantidad.Size = New System.Drawing.Size(120, 23)
        Me.nuCantidad.TabIndex = 32
        '
        'btnMenosde
        '
        Me.btnMenosde.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnMenosde.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.btnMenosde.Location = New System.Drawing.Point(632, 21)
        Me.btnMenosde.Name = "btnMenosde"
        Me.btnMenosde.Size = New System.Drawing.Size(98, 23)
        Me.btnMenosde.TabIndex = 31
        Me.btnMenosde.Text = "Menos de"
        Me.btnMenosde.UseVisualStyleBackColor = True
        '
        'btnSinStock
        '
        Me.btnSinStock.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnSinStock.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.btnSinStock.Location = New System.Drawing.Point(211, 20)
        Me.btnSinStock.Name = "btnSinStock"
        Me.btnSinStock.Size = New System.Drawing.Size(131, 23)
        Me.btnSinStock.TabIndex = 30
        Me.btnSinStock.Text = "Sin Stock"
        Me.btnSinStock.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(30, 89)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 16)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "Producto"
        '
        'btnExpTodos
        '
        Me.btnExpTodos.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnExpTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.btnExpTodos.Location = New System.Drawing.Point(112, 20)
        Me.btnExpTodos.Name = "btnExpTodos"
        Me.btnExpTodos.Size = New System.Drawing.Size(75, 23)
        Me.btnExpTodos.TabIndex = 0
        Me.btnExpTodos.Text = "Todos"
        Me.btnExpTodos.UseVisualStyleBackColor = True
        '
        'cboProducto
        '
        Me.cboProducto.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboProducto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboProducto.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.cboProducto.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cboProducto.FormattingEnabled = True
        Me.cboProducto.Location = New System.Drawing.Point(112, 79)
        Me.cboProducto.Name = "cboProducto"
        Me.cboProducto.Size = New System.Drawing.Size(744, 24)
        Me.cboProducto.TabIndex = 28
        '
        'cboBCat
        '
        Me.cboBCat.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.cboBCat.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cboBCat.FormattingEnabled = True
        Me.cboBCat.Location = New System.Drawing.Point(571, 49)
        Me.cboBCat.Name = "cboBCat"
        Me.cboBCat.Size = New System.Drawing.Size(285, 24)
        Me.cboBCat.TabIndex = 27
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(466, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 16)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "CATEGORÍA"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(30, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 16)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "EAN"
        '
        'txtbuscar
        '
        Me.txtbuscar.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtbuscar.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtbuscar.ForeColor = System.Drawing.Color.Black
        Me.txtbuscar.Location = New System.Drawing.Point(112, 49)
        Me.txtbuscar.MaxLength = 13
        Me.txtbuscar.Name = "txtbuscar"
        Me.txtbuscar.Size = New System.Drawing.Size(285, 23)
        Me.txtbuscar.TabIndex = 1
        Me.txtbuscar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gbProducto
        '
        Me.gbProducto.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.gbProducto.Controls.Add(Me.lblunidad)
        Me.gbProducto.Controls.Add(Me.txtCantidad)
        Me.gbProducto.Controls.Add(Me.Label1)
        Me.gbProducto.Controls.Add(Me.lblProducto)
        Me.gbProducto.Controls.Add(Me.btnAgregarstock)
        Me.gbProducto.Controls.Add(Me.btnPerdida)
        Me.gbProducto.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.gbProducto.ForeColor = System.Drawing.Color.Black
        Me.gbProducto.Location = New System.Drawing.Point(9, 416)
        Me.gbProducto.Name = "gbProducto"
        Me.gbProducto.Size = New System.Drawing.Size(906, 82)
        Me.gbProducto.TabIndex = 28
        Me.gbProducto.TabStop = False
        Me.gbProducto.Text = "Sumar o Restar Stock( + - )"
        '
        'lblunidad
        '
        Me.lblunidad.AutoSize = True
        Me.lblunidad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.lblunidad.Location = New System.Drawing.Point(360, 56)
        Me.lblunidad.Name = "lblunidad"
        Me.lblunidad.Size = New System.Drawing.Size(27, 16)
        Me.lblunidad.TabIndex = 4
        Me.lblunidad.Text = "gr."
        '
        'txtCantidad
        '
        Me.txtCantidad.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtCantidad.Location = New System.Drawing.Point(245, 53)
        Me.txtCantidad.MaxLength = 8
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(100, 23)
        Me.txtCantidad.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(174, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Cantidad"
        '
        'lblProducto
        '
        Me.lblProducto.AutoSize = True
        Me.lblProducto.ForeColor = System.Drawing.Color.Maroon
        Me.lblProducto.Location = New System.Drawing.Point(174, 32)
        Me.lblProducto.Name = "lblProducto"
        Me.lblProducto.Size = New System.Drawing.Size(16, 16)
        Me.lblProducto.TabIndex = 1
        Me.lblProducto.Text = "|"
        '
        'btnAgregarstock
        '
        Me.btnAgregarstock.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.btnAgregarstock.Location = New System.Drawing.Point(512, 32)
        Me.btnAgregarstock.Name = "btnAgregarstock"
        Me.btnAgregarstock.Size = New System.Drawing.Size(142, 37)
        Me.btnAgregarstock.TabIndex = 0
        Me.btnAgregarstock.Text = "Agregar"
        Me.btnAgregarstock.UseVisualStyleBackColor = True
        '
        'btnPerdida
        '
        Me.btnPerdida.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.btnPerdida.Location = New System.Drawing.Point(670, 32)
        Me.btnPerdida.Name = "btnPerdida"
        Me.btnPerdida.Size = New System.Drawing.Size(142, 37)
        Me.btnPerdida.TabIndex = 5
        Me.btnPerdida.Text = "Pérdida"
        Me.btnPerdida.UseVisualStyleBackColor = True
        '
        'frmStock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(924, 507)
        Me.Controls.Add(Me.gbProducto)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "STOCK ACTUAL"
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvProductos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nuCantidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbProducto.ResumeLayout(False)
        Me.gbProducto.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgvProductos As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboBCat As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtbuscar As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboProducto As System.Windows.Forms.ComboBox
    Friend WithEvents btnExpGrilla As System.Windows.Forms.Button
    Friend WithEvents btnExpTodos As System.Windows.Forms.Button
    Friend WithEvents gbProducto As System.Windows.Forms.GroupBox
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblProducto As System.Windows.Forms.Label
    Friend WithEvents btnAgregarstock As System.Windows.Forms.Button
    Friend WithEvents btnPerdida As System.Windows.Forms.Button
    Friend WithEvents nuCantidad As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnMenosde As System.Windows.Forms.Button
    Friend WithEvents btnSinStock As System.Windows.Forms.Button
    Friend WithEvents lblunidad As System.Windows.Forms.Label
End Class
