<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProductos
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
        Me.lblEAN = New System.Windows.Forms.Label()
        Me.txtEAN = New System.Windows.Forms.TextBox()
        Me.lblDescripcion = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.lblCategoria = New System.Windows.Forms.Label()
        Me.cboCategoria = New System.Windows.Forms.ComboBox()
        Me.lblPrecioSinIva = New System.Windows.Forms.Label()
        Me.txtPrecioSinIva = New System.Windows.Forms.TextBox()
        Me.lblIva = New System.Windows.Forms.Label()
        Me.txtIva = New System.Windows.Forms.TextBox()
        Me.lblPrecioConIva = New System.Windows.Forms.Label()
        Me.txtPrecioConIva = New System.Windows.Forms.TextBox()
        Me.lblGanancia = New System.Windows.Forms.Label()
        Me.txtGanancia = New System.Windows.Forms.TextBox()
        Me.lblPrecioVenta = New System.Windows.Forms.Label()
        Me.txtPrecioVenta = New System.Windows.Forms.TextBox()
        Me.lblUnidad = New System.Windows.Forms.Label()
        Me.cboUnidad = New System.Windows.Forms.ComboBox()
        Me.lblStockMinimo = New System.Windows.Forms.Label()
        Me.txtStockMinimo = New System.Windows.Forms.TextBox()
        Me.lblStock = New System.Windows.Forms.Label()
        Me.txtStock = New System.Windows.Forms.TextBox()
        Me.chkVentaSinStock = New System.Windows.Forms.CheckBox()
        Me.chkCompuesto = New System.Windows.Forms.CheckBox()
        Me.chkInsumo = New System.Windows.Forms.CheckBox()
        Me.lblID = New System.Windows.Forms.Label()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.btnGuardar = New System.Windows.Forms.Button()
        Me.btnModificar = New System.Windows.Forms.Button()
        Me.btnEliminar = New System.Windows.Forms.Button()
        Me.lblBCategoria = New System.Windows.Forms.Label()
        Me.cboBCategoria = New System.Windows.Forms.ComboBox()
        Me.dgvProductos = New System.Windows.Forms.DataGridView()
        Me.gbOfertas = New System.Windows.Forms.GroupBox()
        Me.dgvOfertas = New System.Windows.Forms.DataGridView()
        Me.lblOfCantidad = New System.Windows.Forms.Label()
        Me.txtOfCantidad = New System.Windows.Forms.TextBox()
        Me.lblOfPrecio = New System.Windows.Forms.Label()
        Me.txtOfPrecio = New System.Windows.Forms.TextBox()
        Me.chkOfIgual = New System.Windows.Forms.CheckBox()
        Me.btnAgregarOferta = New System.Windows.Forms.Button()
        Me.btnModificarOferta = New System.Windows.Forms.Button()
        Me.btnEliminarOferta = New System.Windows.Forms.Button()
        Me.gbIngredientes = New System.Windows.Forms.GroupBox()
        Me.dgvIngredientes = New System.Windows.Forms.DataGridView()
        Me.lblIngrediente = New System.Windows.Forms.Label()
        Me.cboIngrediente = New System.Windows.Forms.ComboBox()
        Me.lblIngCantidad = New System.Windows.Forms.Label()
        Me.txtIngCantidad = New System.Windows.Forms.TextBox()
        Me.btnAgregarIngrediente = New System.Windows.Forms.Button()
        Me.btnModificarIngrediente = New System.Windows.Forms.Button()
        Me.btnEliminarIngrediente = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblEAN
        '
        Me.lblEAN.Location = New System.Drawing.Point(12, 15)
        Me.lblEAN.Size = New System.Drawing.Size(110, 20)
        Me.lblEAN.Text = "EAN"
        Me.lblEAN.Name = "lblEAN"
        '
        'txtEAN
        '
        Me.txtEAN.Location = New System.Drawing.Point(125, 12)
        Me.txtEAN.Size = New System.Drawing.Size(150, 20)
        Me.txtEAN.Name = "txtEAN"
        '
        'lblDescripcion
        '
        Me.lblDescripcion.Location = New System.Drawing.Point(12, 45)
        Me.lblDescripcion.Size = New System.Drawing.Size(110, 20)
        Me.lblDescripcion.Text = "Descripción"
        Me.lblDescripcion.Name = "lblDescripcion"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(125, 42)
        Me.txtDescripcion.Size = New System.Drawing.Size(300, 20)
        Me.txtDescripcion.Name = "txtDescripcion"
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(12, 75)
        Me.lblCategoria.Size = New System.Drawing.Size(110, 20)
        Me.lblCategoria.Text = "Categoría"
        Me.lblCategoria.Name = "lblCategoria"
        '
        'cboCategoria
        '
        Me.cboCategoria.Location = New System.Drawing.Point(125, 72)
        Me.cboCategoria.Size = New System.Drawing.Size(200, 21)
        Me.cboCategoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategoria.Name = "cboCategoria"
        '
        'lblPrecioSinIva
        '
        Me.lblPrecioSinIva.Location = New System.Drawing.Point(12, 105)
        Me.lblPrecioSinIva.Size = New System.Drawing.Size(110, 20)
        Me.lblPrecioSinIva.Text = "P. compra s/IVA"
        Me.lblPrecioSinIva.Name = "lblPrecioSinIva"
        '
        'txtPrecioSinIva
        '
        Me.txtPrecioSinIva.Location = New System.Drawing.Point(125, 102)
        Me.txtPrecioSinIva.Size = New System.Drawing.Size(100, 20)
        Me.txtPrecioSinIva.Name = "txtPrecioSinIva"
        '
        'lblIva
        '
        Me.lblIva.Location = New System.Drawing.Point(240, 105)
        Me.lblIva.Size = New System.Drawing.Size(60, 20)
        Me.lblIva.Text = "IVA %"
        Me.lblIva.Name = "lblIva"
        '
        'txtIva
        '
        Me.txtIva.Location = New System.Drawing.Point(300, 102)
        Me.txtIva.Size = New System.Drawing.Size(50, 20)
        Me.txtIva.Name = "txtIva"
        '
        'lblPrecioConIva
        '
        Me.lblPrecioConIva.Location = New System.Drawing.Point(12, 135)
        Me.lblPrecioConIva.Size = New System.Drawing.Size(110, 20)
        Me.lblPrecioConIva.Text = "P. compra c/IVA"
        Me.lblPrecioConIva.Name = "lblPrecioConIva"
        '
        'txtPrecioConIva
        '
        Me.txtPrecioConIva.Location = New System.Drawing.Point(125, 132)
        Me.txtPrecioConIva.Size = New System.Drawing.Size(100, 20)
        Me.txtPrecioConIva.Name = "txtPrecioConIva"
        '
        'lblGanancia
        '
        Me.lblGanancia.Location = New System.Drawing.Point(240, 135)
        Me.lblGanancia.Size = New System.Drawing.Size(60, 20)
        Me.lblGanancia.Text = "Margen %"
        Me.lblGanancia.Name = "lblGanancia"
        '
        'txtGanancia
        '
        Me.txtGanancia.Location = New System.Drawing.Point(300, 132)
        Me.txtGanancia.Size = New System.Drawing.Size(50, 20)
        Me.txtGanancia.Name = "txtGanancia"
        '
        'lblPrecioVenta
        '
        Me.lblPrecioVenta.Location = New System.Drawing.Point(12, 165)
        Me.lblPrecioVenta.Size = New System.Drawing.Size(110, 20)
        Me.lblPrecioVenta.Text = "Precio venta"
        Me.lblPrecioVenta.Name = "lblPrecioVenta"
        '
        'txtPrecioVenta
        '
        Me.txtPrecioVenta.Location = New System.Drawing.Point(125, 162)
        Me.txtPrecioVenta.Size = New System.Drawing.Size(100, 20)
        Me.txtPrecioVenta.Name = "txtPrecioVenta"
        '
        'lblUnidad
        '
        Me.lblUnidad.Location = New System.Drawing.Point(240, 165)
        Me.lblUnidad.Size = New System.Drawing.Size(60, 20)
        Me.lblUnidad.Text = "Unidad"
        Me.lblUnidad.Name = "lblUnidad"
        '
        'cboUnidad
        '
        Me.cboUnidad.Location = New System.Drawing.Point(300, 162)
        Me.cboUnidad.Size = New System.Drawing.Size(100, 21)
        Me.cboUnidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnidad.Items.AddRange(New Object() {"UNIDAD", "KILO"})
        Me.cboUnidad.Name = "cboUnidad"
        '
        'lblStockMinimo
        '
        Me.lblStockMinimo.Location = New System.Drawing.Point(440, 15)
        Me.lblStockMinimo.Size = New System.Drawing.Size(90, 20)
        Me.lblStockMinimo.Text = "Stock mínimo"
        Me.lblStockMinimo.Name = "lblStockMinimo"
        '
        'txtStockMinimo
        '
        Me.txtStockMinimo.Location = New System.Drawing.Point(535, 12)
        Me.txtStockMinimo.Size = New System.Drawing.Size(80, 20)
        Me.txtStockMinimo.Name = "txtStockMinimo"
        '
        'lblStock
        '
        Me.lblStock.Location = New System.Drawing.Point(440, 45)
        Me.lblStock.Size = New System.Drawing.Size(90, 20)
        Me.lblStock.Text = "Stock"
        Me.lblStock.Name = "lblStock"
        '
        'txtStock
        '
        Me.txtStock.Location = New System.Drawing.Point(535, 42)
        Me.txtStock.Size = New System.Drawing.Size(80, 20)
        Me.txtStock.Name = "txtStock"
        '
        'chkVentaSinStock
        '
        Me.chkVentaSinStock.Location = New System.Drawing.Point(440, 75)
        Me.chkVentaSinStock.Size = New System.Drawing.Size(200, 20)
        Me.chkVentaSinStock.Text = "Vender sin stock"
        Me.chkVentaSinStock.UseVisualStyleBackColor = True
        Me.chkVentaSinStock.Name = "chkVentaSinStock"
        '
        'chkCompuesto
        '
        Me.chkCompuesto.Location = New System.Drawing.Point(440, 100)
        Me.chkCompuesto.Size = New System.Drawing.Size(200, 20)
        Me.chkCompuesto.Text = "Compuesto"
        Me.chkCompuesto.UseVisualStyleBackColor = True
        Me.chkCompuesto.Name = "chkCompuesto"
        '
        'chkInsumo
        '
        Me.chkInsumo.Location = New System.Drawing.Point(440, 125)
        Me.chkInsumo.Size = New System.Drawing.Size(200, 20)
        Me.chkInsumo.Text = "Insumo"
        Me.chkInsumo.UseVisualStyleBackColor = True
        Me.chkInsumo.Name = "chkInsumo"
        '
        'lblID
        '
        Me.lblID.Location = New System.Drawing.Point(440, 165)
        Me.lblID.Size = New System.Drawing.Size(50, 20)
        Me.lblID.Text = ""
        Me.lblID.Visible = False
        Me.lblID.Name = "lblID"
        '
        'btnNuevo
        '
        Me.btnNuevo.Location = New System.Drawing.Point(660, 12)
        Me.btnNuevo.Size = New System.Drawing.Size(140, 30)
        Me.btnNuevo.Text = "Nuevo"
        Me.btnNuevo.UseVisualStyleBackColor = True
        Me.btnNuevo.Name = "btnNuevo"
        '
        'btnGuardar
        '
        Me.btnGuardar.Location = New System.Drawing.Point(660, 47)
        Me.btnGuardar.Size = New System.Drawing.Size(140, 30)
        Me.btnGuardar.Text = "Guardar"
        Me.btnGuardar.UseVisualStyleBackColor = True
        Me.btnGuardar.Name = "btnGuardar"
        '
        'btnModificar
        '
        Me.btnModificar.Location = New System.Drawing.Point(660, 82)
        Me.btnModificar.Size = New System.Drawing.Size(140, 30)
        Me.btnModificar.Text = "Modificar"
        Me.btnModificar.UseVisualStyleBackColor = True
        Me.btnModificar.Name = "btnModificar"
        '
        'btnEliminar
        '
        Me.btnEliminar.Location = New System.Drawing.Point(660, 117)
        Me.btnEliminar.Size = New System.Drawing.Size(140, 30)
        Me.btnEliminar.Text = "Eliminar"
        Me.btnEliminar.UseVisualStyleBackColor = True
        Me.btnEliminar.Name = "btnEliminar"
        '
        'lblBCategoria
        '
        Me.lblBCategoria.Location = New System.Drawing.Point(12, 200)
        Me.lblBCategoria.Size = New System.Drawing.Size(110, 20)
        Me.lblBCategoria.Text = "Ver categoría"
        Me.lblBCategoria.Name = "lblBCategoria"
        '
        'cboBCategoria
        '
        Me.cboBCategoria.Location = New System.Drawing.Point(125, 197)
        Me.cboBCategoria.Size = New System.Drawing.Size(200, 21)
        Me.cboBCategoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBCategoria.Name = "cboBCategoria"
        '
        'dgvProductos
        '
        Me.dgvProductos.Location = New System.Drawing.Point(12, 228)
        Me.dgvProductos.Size = New System.Drawing.Size(796, 220)
        Me.dgvProductos.AllowUserToAddRows = False
        Me.dgvProductos.ReadOnly = True
        Me.dgvProductos.MultiSelect = False
        Me.dgvProductos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvProductos.Name = "dgvProductos"
        '
        'gbOfertas
        '
        Me.gbOfertas.Controls.AddRange(New System.Windows.Forms.Control() {Me.dgvOfertas, Me.lblOfCantidad, Me.txtOfCantidad, Me.lblOfPrecio, Me.txtOfPrecio, Me.chkOfIgual, Me.btnAgregarOferta, Me.btnModificarOferta, Me.btnEliminarOferta})
        Me.gbOfertas.Location = New System.Drawing.Point(12, 456)
        Me.gbOfertas.Size = New System.Drawing.Size(395, 260)
        Me.gbOfertas.Text = "Ofertas"
        Me.gbOfertas.Name = "gbOfertas"
        '
        'dgvOfertas
        '
        Me.dgvOfertas.Location = New System.Drawing.Point(10, 20)
        Me.dgvOfertas.Size = New System.Drawing.Size(375, 130)
        Me.dgvOfertas.AllowUserToAddRows = False
        Me.dgvOfertas.ReadOnly = True
        Me.dgvOfertas.MultiSelect = False
        Me.dgvOfertas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvOfertas.Name = "dgvOfertas"
        '
        'lblOfCantidad
        '
        Me.lblOfCantidad.Location = New System.Drawing.Point(10, 163)
        Me.lblOfCantidad.Size = New System.Drawing.Size(85, 20)
        Me.lblOfCantidad.Text = "Cantidad mín."
        Me.lblOfCantidad.Name = "lblOfCantidad"
        '
        'txtOfCantidad
        '
        Me.txtOfCantidad.Location = New System.Drawing.Point(95, 160)
        Me.txtOfCantidad.Size = New System.Drawing.Size(55, 20)
        Me.txtOfCantidad.Name = "txtOfCantidad"
        '
        'lblOfPrecio
        '
        Me.lblOfPrecio.Location = New System.Drawing.Point(155, 163)
        Me.lblOfPrecio.Size = New System.Drawing.Size(80, 20)
        Me.lblOfPrecio.Text = "Precio unidad"
        Me.lblOfPrecio.Name = "lblOfPrecio"
        '
        'txtOfPrecio
        '
        Me.txtOfPrecio.Location = New System.Drawing.Point(235, 160)
        Me.txtOfPrecio.Size = New System.Drawing.Size(65, 20)
        Me.txtOfPrecio.Name = "txtOfPrecio"
        '
        'chkOfIgual
        '
        Me.chkOfIgual.Location = New System.Drawing.Point(305, 160)
        Me.chkOfIgual.Size = New System.Drawing.Size(60, 20)
        Me.chkOfIgual.Text = "Igual"
        Me.chkOfIgual.Name = "chkOfIgual"
        '
        'btnAgregarOferta
        '
        Me.btnAgregarOferta.Location = New System.Drawing.Point(10, 200)
        Me.btnAgregarOferta.Size = New System.Drawing.Size(115, 30)
        Me.btnAgregarOferta.Text = "Agregar"
        Me.btnAgregarOferta.Name = "btnAgregarOferta"
        '
        'btnModificarOferta
        '
        Me.btnModificarOferta.Location = New System.Drawing.Point(130, 200)
        Me.btnModificarOferta.Size = New System.Drawing.Size(115, 30)
        Me.btnModificarOferta.Text = "Modificar"
        Me.btnModificarOferta.Name = "btnModificarOferta"
        '
        'btnEliminarOferta
        '
        Me.btnEliminarOferta.Location = New System.Drawing.Point(250, 200)
        Me.btnEliminarOferta.Size = New System.Drawing.Size(115, 30)
        Me.btnEliminarOferta.Text = "Eliminar"
        Me.btnEliminarOferta.Name = "btnEliminarOferta"
        '
        'gbIngredientes
        '
        Me.gbIngredientes.Controls.AddRange(New System.Windows.Forms.Control() {Me.dgvIngredientes, Me.lblIngrediente, Me.cboIngrediente, Me.lblIngCantidad, Me.txtIngCantidad, Me.btnAgregarIngrediente, Me.btnModificarIngrediente, Me.btnEliminarIngrediente})
        Me.gbIngredientes.Location = New System.Drawing.Point(413, 456)
        Me.gbIngredientes.Size = New System.Drawing.Size(395, 260)
        Me.gbIngredientes.Text = "Ingredientes (compuesto)"
        Me.gbIngredientes.Enabled = False
        Me.gbIngredientes.Name = "gbIngredientes"
        '
        'dgvIngredientes
        '
        Me.dgvIngredientes.Location = New System.Drawing.Point(10, 20)
        Me.dgvIngredientes.Size = New System.Drawing.Size(375, 130)
        Me.dgvIngredientes.AllowUserToAddRows = False
        Me.dgvIngredientes.ReadOnly = True
        Me.dgvIngredientes.MultiSelect = False
        Me.dgvIngredientes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvIngredientes.Name = "dgvIngredientes"
        '
        'lblIngrediente
        '
        Me.lblIngrediente.Location = New System.Drawing.Point(10, 163)
        Me.lblIngrediente.Size = New System.Drawing.Size(60, 20)
        Me.lblIngrediente.Text = "Insumo"
        Me.lblIngrediente.Name = "lblIngrediente"
        '
        'cboIngrediente
        '
        Me.cboIngrediente.Location = New System.Drawing.Point(70, 160)
        Me.cboIngrediente.Size = New System.Drawing.Size(170, 21)
        Me.cboIngrediente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIngrediente.Name = "cboIngrediente"
        '
        'lblIngCantidad
        '
        Me.lblIngCantidad.Location = New System.Drawing.Point(250, 163)
        Me.lblIngCantidad.Size = New System.Drawing.Size(60, 20)
        Me.lblIngCantidad.Text = "Cantidad"
        Me.lblIngCantidad.Name = "lblIngCantidad"
        '
        'txtIngCantidad
        '
        Me.txtIngCantidad.Location = New System.Drawing.Point(310, 160)
        Me.txtIngCantidad.Size = New System.Drawing.Size(65, 20)
        Me.txtIngCantidad.Name = "txtIngCantidad"
        '
        'btnAgregarIngrediente
        '
        Me.btnAgregarIngrediente.Location = New System.Drawing.Point(10, 200)
        Me.btnAgregarIngrediente.Size = New System.Drawing.Size(115, 30)
        Me.btnAgregarIngrediente.Text = "Agregar"
        Me.btnAgregarIngrediente.Name = "btnAgregarIngrediente"
        '
        'btnModificarIngrediente
        '
        Me.btnModificarIngrediente.Location = New System.Drawing.Point(130, 200)
        Me.btnModificarIngrediente.Size = New System.Drawing.Size(115, 30)
        Me.btnModificarIngrediente.Text = "Modificar"
        Me.btnModificarIngrediente.Name = "btnModificarIngrediente"
        '
        'btnEliminarIngrediente
        '
        Me.btnEliminarIngrediente.Location = New System.Drawing.Point(250, 200)
        Me.btnEliminarIngrediente.Size = New System.Drawing.Size(115, 30)
        Me.btnEliminarIngrediente.Text = "Quitar"
        Me.btnEliminarIngrediente.Name = "btnEliminarIngrediente"
        '
        'frmProductos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 726)
        Me.Controls.Add(Me.gbIngredientes)
        Me.Controls.Add(Me.gbOfertas)
        Me.Controls.Add(Me.dgvProductos)
        Me.Controls.Add(Me.cboBCategoria)
        Me.Controls.Add(Me.lblBCategoria)
        Me.Controls.Add(Me.btnEliminar)
        Me.Controls.Add(Me.btnModificar)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.btnNuevo)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.chkInsumo)
        Me.Controls.Add(Me.chkCompuesto)
        Me.Controls.Add(Me.chkVentaSinStock)
        Me.Controls.Add(Me.txtStock)
        Me.Controls.Add(Me.lblStock)
        Me.Controls.Add(Me.txtStockMinimo)
        Me.Controls.Add(Me.lblStockMinimo)
        Me.Controls.Add(Me.cboUnidad)
        Me.Controls.Add(Me.lblUnidad)
        Me.Controls.Add(Me.txtPrecioVenta)
        Me.Controls.Add(Me.lblPrecioVenta)
        Me.Controls.Add(Me.txtGanancia)
        Me.Controls.Add(Me.lblGanancia)
        Me.Controls.Add(Me.txtPrecioConIva)
        Me.Controls.Add(Me.lblPrecioConIva)
        Me.Controls.Add(Me.txtIva)
        Me.Controls.Add(Me.lblIva)
        Me.Controls.Add(Me.txtPrecioSinIva)
        Me.Controls.Add(Me.lblPrecioSinIva)
        Me.Controls.Add(Me.cboCategoria)
        Me.Controls.Add(Me.lblCategoria)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.lblDescripcion)
        Me.Controls.Add(Me.txtEAN)
        Me.Controls.Add(Me.lblEAN)
        Me.Name = "frmProductos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Productos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblEAN As System.Windows.Forms.Label
    Friend WithEvents txtEAN As System.Windows.Forms.TextBox
    Friend WithEvents lblDescripcion As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents lblCategoria As System.Windows.Forms.Label
    Friend WithEvents cboCategoria As System.Windows.Forms.ComboBox
    Friend WithEvents lblPrecioSinIva As System.Windows.Forms.Label
    Friend WithEvents txtPrecioSinIva As System.Windows.Forms.TextBox
    Friend WithEvents lblIva As System.Windows.Forms.Label
    Friend WithEvents txtIva As System.Windows.Forms.TextBox
    Friend WithEvents lblPrecioConIva As System.Windows.Forms.Label
    Friend WithEvents txtPrecioConIva As System.Windows.Forms.TextBox
    Friend WithEvents lblGanancia As System.Windows.Forms.Label
    Friend WithEvents txtGanancia As System.Windows.Forms.TextBox
    Friend WithEvents lblPrecioVenta As System.Windows.Forms.Label
    Friend WithEvents txtPrecioVenta As System.Windows.Forms.TextBox
    Friend WithEvents lblUnidad As System.Windows.Forms.Label
    Friend WithEvents cboUnidad As System.Windows.Forms.ComboBox
    Friend WithEvents lblStockMinimo As System.Windows.Forms.Label
    Friend WithEvents txtStockMinimo As System.Windows.Forms.TextBox
    Friend WithEvents lblStock As System.Windows.Forms.Label
    Friend WithEvents txtStock As System.Windows.Forms.TextBox
    Friend WithEvents chkVentaSinStock As System.Windows.Forms.CheckBox
    Friend WithEvents chkCompuesto As System.Windows.Forms.CheckBox
    Friend WithEvents chkInsumo As System.Windows.Forms.CheckBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents btnGuardar As System.Windows.Forms.Button
    Friend WithEvents btnModificar As System.Windows.Forms.Button
    Friend WithEvents btnEliminar As System.Windows.Forms.Button
    Friend WithEvents lblBCategoria As System.Windows.Forms.Label
    Friend WithEvents cboBCategoria As System.Windows.Forms.ComboBox
    Friend WithEvents dgvProductos As System.Windows.Forms.DataGridView
    Friend WithEvents gbOfertas As System.Windows.Forms.GroupBox
    Friend WithEvents dgvOfertas As System.Windows.Forms.DataGridView
    Friend WithEvents lblOfCantidad As System.Windows.Forms.Label
    Friend WithEvents txtOfCantidad As System.Windows.Forms.TextBox
    Friend WithEvents lblOfPrecio As System.Windows.Forms.Label
    Friend WithEvents txtOfPrecio As System.Windows.Forms.TextBox
    Friend WithEvents chkOfIgual As System.Windows.Forms.CheckBox
    Friend WithEvents btnAgregarOferta As System.Windows.Forms.Button
    Friend WithEvents btnModificarOferta As System.Windows.Forms.Button
    Friend WithEvents btnEliminarOferta As System.Windows.Forms.Button
    Friend WithEvents gbIngredientes As System.Windows.Forms.GroupBox
    Friend WithEvents dgvIngredientes As System.Windows.Forms.DataGridView
    Friend WithEvents lblIngrediente As System.Windows.Forms.Label
    Friend WithEvents cboIngrediente As System.Windows.Forms.ComboBox
    Friend WithEvents lblIngCantidad As System.Windows.Forms.Label
    Friend WithEvents txtIngCantidad As System.Windows.Forms.TextBox
    Friend WithEvents btnAgregarIngrediente As System.Windows.Forms.Button
    Friend WithEvents btnModificarIngrediente As System.Windows.Forms.Button
    Friend WithEvents btnEliminarIngrediente As System.Windows.Forms.Button
End Class
