<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompraVenta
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCompraVenta))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnExpVentas = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dteFechaHasta = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dteFechaDesde = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtusuario = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnEliminadetallevta = New System.Windows.Forms.Button()
        Me.lbltdebito = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lbltcredito = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblEfectivo = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTotalUtilidad = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblTotalCosto = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblTotalVenta = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnEliminarVenta = New System.Windows.Forms.Button()
        Me.dgvDetalleVentas = New System.Windows.Forms.DataGridView()
        Me.dgvVentas = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.lblTotalFiado = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dgvDetalleFiado = New System.Windows.Forms.DataGridView()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dgvFiados = New System.Windows.Forms.DataGridView()
        Me.btnEliminarFiado = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgvDetalleVentas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvVentas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgvDetalleFiado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFiados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(905, 591)
        Me.Panel2.TabIndex = 49
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnExpVentas)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Location = New System.Drawing.Point(4, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(897, 636)
        Me.Panel1.TabIndex = 10
        '
        'btnExpVentas
        '
        Me.btnExpVentas.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnExpVentas.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.btnExpVentas.Image = Global.JalviNex.My.Resources.Resources.excel1
        Me.btnExpVentas.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExpVentas.Location = New System.Drawing.Point(296, 71)
        Me.btnExpVentas.Name = "btnExpVentas"
        Me.btnExpVentas.Size = New System.Drawing.Size(231, 23)
        Me.btnExpVentas.TabIndex = 3
        Me.btnExpVentas.Text = "Exportar Ventas"
        Me.btnExpVentas.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.dteFechaHasta)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.dteFechaDesde)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtusuario)
        Me.GroupBox1.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(882, 62)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filtro"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(547, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 16)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Fecha Hasta"
        '
        'dteFechaHasta
        '
        Me.dteFechaHasta.CustomFormat = "dd-MM-yyy HH:mm:ss"
        Me.dteFechaHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteFechaHasta.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.dteFechaHasta.Location = New System.Drawing.Point(643, 21)
        Me.dteFechaHasta.MinDate = New Date(2014, 5, 1, 0, 0, 0, 0)
        Me.dteFechaHasta.Name = "dteFechaHasta"
        Me.dteFechaHasta.Size = New System.Drawing.Size(146, 23)
        Me.dteFechaHasta.TabIndex = 27
        Me.dteFechaHasta.Value = New Date(2014, 7, 7, 0, 0, 0, 0)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(273, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 16)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Fecha Desde"
        '
        'dteFechaDesde
        '
        Me.dteFechaDesde.CustomFormat = "dd-MM-yyy HH:mm:ss"
        Me.dteFechaDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteFechaDesde.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.dteFechaDesde.Location = New System.Drawing.Point(369, 21)
        Me.dteFechaDesde.MinDate = New Date(2014, 5, 1, 0, 0, 0, 0)
        Me.dteFechaDesde.Name = "dteFechaDesde"
        Me.dteFechaDesde.Size = New System.Drawing.Size(146, 23)
        Me.dteFechaDesde.TabIndex = 18
        Me.dteFechaDesde.Value = New Date(2014, 7, 7, 0, 0, 0, 0)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(53, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 16)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Usuario"
        '
        'txtusuario
        '
        Me.txtusuario.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtusuario.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtusuario.ForeColor = System.Drawing.Color.Black
        Me.txtusuario.Location = New System.Drawing.Point(120, 21)
        Me.txtusuario.Name = "txtusuario"
        Me.txtusuario.Size = New System.Drawing.Size(134, 22)
        Me.txtusuario.TabIndex = 1
        Me.txtusuario.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TabControl1.Location = New System.Drawing.Point(3, 80)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(891, 499)
        Me.TabControl1.TabIndex = 17
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.btnEliminadetallevta)
        Me.TabPage1.Controls.Add(Me.lbltdebito)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.lbltcredito)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.lblEfectivo)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.lblTotalUtilidad)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.lblTotalCosto)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.lblTotalVenta)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.btnEliminarVenta)
        Me.TabPage1.Controls.Add(Me.dgvDetalleVentas)
        Me.TabPage1.Controls.Add(Me.dgvVentas)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(883, 470)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "VENTAS"
        '
        'btnEliminadetallevta
        '
        Me.btnEliminadetallevta.BackgroundImage = Global.JalviNex.My.Resources.Resources.delete
        Me.btnEliminadetallevta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnEliminadetallevta.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnEliminadetallevta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.btnEliminadetallevta.Location = New System.Drawing.Point(719, 252)
        Me.btnEliminadetallevta.Name = "btnEliminadetallevta"
        Me.btnEliminadetallevta.Size = New System.Drawing.Size(149, 32)
        Me.btnEliminadetallevta.TabIndex = 43
        Me.btnEliminadetallevta.Text = "Eliminar Detalle"
        Me.btnEliminadetallevta.UseVisualStyleBackColor = True
        '
        'lbltdebito
        '
        Me.lbltdebito.AutoSize = True
        Me.lbltdebito.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lbltdebito.ForeColor = System.Drawing.Color.DarkRed
        Me.lbltdebito.Location = New System.Drawing.Point(348, 31)
        Me.lbltdebito.Name = "lbltdebito"
        Me.lbltdebito.Size = New System.Drawing.Size(17, 16)
        Me.lbltdebito.TabIndex = 42
        Me.lbltdebito.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(245, 31)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(94, 16)
        Me.Label14.TabIndex = 41
        Me.Label14.Text = "Tarj. Débito"
        '
        'lbltcredito
        '
        Me.lbltcredito.AutoSize = True
        Me.lbltcredito.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lbltcredito.ForeColor = System.Drawing.Color.DarkRed
        Me.lbltcredito.Location = New System.Drawing.Point(348, 6)
        Me.lbltcredito.Name = "lbltcredito"
        Me.lbltcredito.Size = New System.Drawing.Size(17, 16)
        Me.lbltcredito.TabIndex = 40
        Me.lbltcredito.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(244, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(99, 16)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "Tarj. Crédito"
        '
        'lblEfectivo
        '
        Me.lblEfectivo.AutoSize = True
        Me.lblEfectivo.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblEfectivo.ForeColor = System.Drawing.Color.DarkRed
        Me.lblEfectivo.Location = New System.Drawing.Point(113, 31)
        Me.lblEfectivo.Name = "lblEfectivo"
        Me.lblEfectivo.Size = New System.Drawing.Size(17, 16)
        Me.lblEfectivo.TabIndex = 38
        Me.lblEfectivo.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 16)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Efectivo"
        '
        'lblTotalUtilidad
        '
        Me.lblTotalUtilidad.AutoSize = True
        Me.lblTotalUtilidad.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotalUtilidad.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.lblTotalUtilidad.Location = New System.Drawing.Point(570, 31)
        Me.lblTotalUtilidad.Name = "lblTotalUtilidad"
        Me.lblTotalUtilidad.Size = New System.Drawing.Size(17, 16)
        Me.lblTotalUtilidad.TabIndex = 29
        Me.lblTotalUtilidad.Text = "0"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(499, 31)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(67, 16)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "Utilidad"
        '
        'lblTotalCosto
        '
        Me.lblTotalCosto.AutoSize = True
        Me.lblTotalCosto.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotalCosto.ForeColor = System.Drawing.Color.Sienna
        Me.lblTotalCosto.Location = New System.Drawing.Point(569, 6)
        Me.lblTotalCosto.Name = "lblTotalCosto"
        Me.lblTotalCosto.Size = New System.Drawing.Size(17, 16)
        Me.lblTotalCosto.TabIndex = 29
        Me.lblTotalCosto.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(499, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 16)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "Costo"
        '
        'lblTotalVenta
        '
        Me.lblTotalVenta.AutoSize = True
        Me.lblTotalVenta.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotalVenta.ForeColor = System.Drawing.Color.DarkRed
        Me.lblTotalVenta.Location = New System.Drawing.Point(113, 6)
        Me.lblTotalVenta.Name = "lblTotalVenta"
        Me.lblTotalVenta.Size = New System.Drawing.Size(17, 16)
        Me.lblTotalVenta.TabIndex = 29
        Me.lblTotalVenta.Text = "0"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(8, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 16)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Venta + Fiado"
        '
        'btnEliminarVenta
        '
        Me.btnEliminarVenta.BackgroundImage = Global.JalviNex.My.Resources.Resources.delete
        Me.btnEliminarVenta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnEliminarVenta.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnEliminarVenta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.btnEliminarVenta.Location = New System.Drawing.Point(719, 14)
        Me.btnEliminarVenta.Name = "btnEliminarVenta"
        Me.btnEliminarVenta.Size = New System.Drawing.Size(149, 32)
        Me.btnEliminarVenta.TabIndex = 33
        Me.btnEliminarVenta.Text = "Eliminar Venta"
        Me.btnEliminarVenta.UseVisualStyleBackColor = True
        '
        'dgvDetalleVentas
        '
        Me.dgvDetalleVentas.AllowUserToDeleteRows = False
        Me.dgvDetalleVentas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.dgvDetalleVentas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDetalleVentas.Location = New System.Drawing.Point(6, 285)
        Me.dgvDetalleVentas.MultiSelect = False
        Me.dgvDetalleVentas.Name = "dgvDetalleVentas"
        Me.dgvDetalleVentas.ReadOnly = True
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Maiandra GD", 10.0!)
        Me.dgvDetalleVentas.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDetalleVentas.Size = New System.Drawing.Size(862, 182)
        Me.dgvDetalleVentas.TabIndex = 36
        '
        'dgvVentas
        '
        Me.dgvVentas.AllowUserToDeleteRows = False
        Me.dgvVentas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.dgvVentas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVentas.Location = New System.Drawing.Point(6, 50)
        Me.dgvVentas.MultiSelect = False
        Me.dgvVentas.Name = "dgvVentas"
        Me.dgvVentas.ReadOnly = True
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Maiandra GD", 10.0!)
        Me.dgvVentas.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvVentas.Size = New System.Drawing.Size(862, 189)
        Me.dgvVentas.TabIndex = 32
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(6, 259)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(124, 16)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "DETALLE VENTA"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.lblTotalFiado)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.dgvDetalleFiado)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.dgvFiados)
        Me.TabPage3.Controls.Add(Me.btnEliminarFiado)
        Me.TabPage3.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(883, 470)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "FIADOS"
        '
        'lblTotalFiado
        '
        Me.lblTotalFiado.AutoSize = True
        Me.lblTotalFiado.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotalFiado.ForeColor = System.Drawing.Color.DarkRed
        Me.lblTotalFiado.Location = New System.Drawing.Point(239, 10)
        Me.lblTotalFiado.Name = "lblTotalFiado"
        Me.lblTotalFiado.Size = New System.Drawing.Size(17, 16)
        Me.lblTotalFiado.TabIndex = 38
        Me.lblTotalFiado.Text = "0"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(150, 10)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(89, 16)
        Me.Label16.TabIndex = 37
        Me.Label16.Text = "Total Fiado"
        '
        'dgvDetalleFiado
        '
        Me.dgvDetalleFiado.AllowUserToDeleteRows = False
        Me.dgvDetalleFiado.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetalleFiado.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvDetalleFiado.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDetalleFiado.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgvDetalleFiado.Location = New System.Drawing.Point(3, 270)
        Me.dgvDetalleFiado.MultiSelect = False
        Me.dgvDetalleFiado.Name = "dgvDetalleFiado"
        Me.dgvDetalleFiado.ReadOnly = True
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Maiandra GD", 10.0!)
        Me.dgvDetalleFiado.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvDetalleFiado.Size = New System.Drawing.Size(877, 200)
        Me.dgvDetalleFiado.TabIndex = 36
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(3, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 16)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "FIADO"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(1, 251)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(122, 16)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "DETALLE FIADO"
        '
        'dgvFiados
        '
        Me.dgvFiados.AllowUserToDeleteRows = False
        Me.dgvFiados.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFiados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvFiados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFiados.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgvFiados.Location = New System.Drawing.Point(4, 43)
        Me.dgvFiados.MultiSelect = False
        Me.dgvFiados.Name = "dgvFiados"
        Me.dgvFiados.ReadOnly = True
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Maiandra GD", 10.0!)
        Me.dgvFiados.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvFiados.Size = New System.Drawing.Size(874, 193)
        Me.dgvFiados.TabIndex = 32
        '
        'btnEliminarFiado
        '
        Me.btnEliminarFiado.BackgroundImage = Global.JalviNex.My.Resources.Resources.delete
        Me.btnEliminarFiado.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnEliminarFiado.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnEliminarFiado.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.btnEliminarFiado.Location = New System.Drawing.Point(447, 2)
        Me.btnEliminarFiado.Name = "btnEliminarFiado"
        Me.btnEliminarFiado.Size = New System.Drawing.Size(434, 32)
        Me.btnEliminarFiado.TabIndex = 33
        Me.btnEliminarFiado.Text = "Eliminar Fiado"
        Me.btnEliminarFiado.UseVisualStyleBackColor = True
        '
        'frmCompraVenta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(905, 591)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCompraVenta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VENTAS"
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.dgvDetalleVentas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvVentas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.dgvDetalleFiado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFiados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents btnEliminarVenta As System.Windows.Forms.Button
    Friend WithEvents dgvDetalleVentas As System.Windows.Forms.DataGridView
    Friend WithEvents dgvVentas As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dteFechaHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dteFechaDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtusuario As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents dgvDetalleFiado As System.Windows.Forms.DataGridView
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dgvFiados As System.Windows.Forms.DataGridView
    Friend WithEvents btnEliminarFiado As System.Windows.Forms.Button
    Friend WithEvents btnExpVentas As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblTotalUtilidad As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblTotalCosto As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblTotalVenta As System.Windows.Forms.Label
    Friend WithEvents lblTotalFiado As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblEfectivo As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbltdebito As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lbltcredito As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnEliminadetallevta As System.Windows.Forms.Button
End Class
