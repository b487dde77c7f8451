<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipal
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuOperacion = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInventario = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdministracion = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFiados = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCaja = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVentas = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAtenciones = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCompraVenta = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStock = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMovimientoStock = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPerdidas = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProductos = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCategorias = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClientes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUsuarios = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPermisos = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConfiguracion = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRespaldo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBorrar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSalir = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.flpMesas = New System.Windows.Forms.FlowLayoutPanel()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Size = New System.Drawing.Size(900, 24)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOperacion, Me.mnuInventario, Me.mnuAdministracion})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'mnuOperacion
        '
        Me.mnuOperacion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCaja, Me.mnuVentas, Me.mnuAtenciones, Me.mnuFiados, Me.mnuCompraVenta})
        Me.mnuOperacion.Text = "Operación"
        Me.mnuOperacion.Name = "mnuOperacion"
        '
        'mnuInventario
        '
        Me.mnuInventario.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStock, Me.mnuMovimientoStock, Me.mnuPerdidas, Me.mnuProductos, Me.mnuCategorias})
        Me.mnuInventario.Text = "Inventario"
        Me.mnuInventario.Name = "mnuInventario"
        '
        'mnuAdministracion
        '
        Me.mnuAdministracion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuClientes, Me.mnuUsuarios, Me.mnuPermisos, Me.mnuConfiguracion, Me.mnuRespaldo, Me.mnuBorrar, Me.mnuSalir})
        Me.mnuAdministracion.Text = "Administración"
        Me.mnuAdministracion.Name = "mnuAdministracion"
        '
        'mnuFiados
        '
        Me.mnuFiados.Text = "Fiados"
        Me.mnuFiados.Tag = 12
        Me.mnuFiados.Name = "mnuFiados"
        '
        'mnuCaja
        '
        Me.mnuCaja.Text = "Caja"
        Me.mnuCaja.Tag = 9
        Me.mnuCaja.Name = "mnuCaja"
        '
        'mnuVentas
        '
        Me.mnuVentas.Text = "Ventas"
        Me.mnuVentas.Tag = 10
        Me.mnuVentas.Name = "mnuVentas"
        '
        'mnuAtenciones
        '
        Me.mnuAtenciones.Text = "Atenciones"
        Me.mnuAtenciones.Tag = 18
        Me.mnuAtenciones.Name = "mnuAtenciones"
        '
        'mnuCompraVenta
        '
        Me.mnuCompraVenta.Text = "Reporte compra y venta"
        Me.mnuCompraVenta.Tag = 18
        Me.mnuCompraVenta.Name = "mnuCompraVenta"
        '
        'mnuStock
        '
        Me.mnuStock.Text = "Stock"
        Me.mnuStock.Tag = 15
        Me.mnuStock.Name = "mnuStock"
        '
        'mnuMovimientoStock
        '
        Me.mnuMovimientoStock.Text = "Movimiento de stock"
        Me.mnuMovimientoStock.Tag = 15
        Me.mnuMovimientoStock.Name = "mnuMovimientoStock"
        '
        'mnuPerdidas
        '
        Me.mnuPerdidas.Text = "Pérdidas"
        Me.mnuPerdidas.Tag = 11
        Me.mnuPerdidas.Name = "mnuPerdidas"
        '
        'mnuProductos
        '
        Me.mnuProductos.Text = "Productos"
        Me.mnuProductos.Tag = 4
        Me.mnuProductos.Name = "mnuProductos"
        '
        'mnuCategorias
        '
        Me.mnuCategorias.Text = "Categorías"
        Me.mnuCategorias.Tag = 6
        Me.mnuCategorias.Name = "mnuCategorias"
        '
        'mnuClientes
        '
        Me.mnuClientes.Text = "Clientes"
        Me.mnuClientes.Tag = 8
        Me.mnuClientes.Name = "mnuClientes"
        '
        'mnuUsuarios
        '
        Me.mnuUsuarios.Text = "Usuarios"
        Me.mnuUsuarios.Tag = 5
        Me.mnuUsuarios.Name = "mnuUsuarios"
        '
        'mnuPermisos
        '
        Me.mnuPermisos.Text = "Permisos"
        Me.mnuPermisos.Tag = 5
        Me.mnuPermisos.Name = "mnuPermisos"
        '
        'mnuConfiguracion
        '
        Me.mnuConfiguracion.Text = "Configuración"
        Me.mnuConfiguracion.Tag = 1
        Me.mnuConfiguracion.Name = "mnuConfiguracion"
        '
        'mnuRespaldo
        '
        Me.mnuRespaldo.Text = "Respaldar datos"
        Me.mnuRespaldo.Tag = 2
        Me.mnuRespaldo.Name = "mnuRespaldo"
        '
        'mnuBorrar
        '
        Me.mnuBorrar.Text = "Borrar datos"
        Me.mnuBorrar.Tag = 3
        Me.mnuBorrar.Name = "mnuBorrar"
        '
        'mnuSalir
        '
        Me.mnuSalir.Text = "Salir"
        Me.mnuSalir.Tag = 0
        Me.mnuSalir.Name = "mnuSalir"
        '
        'lblNombre
        '
        Me.lblNombre.Location = New System.Drawing.Point(12, 34)
        Me.lblNombre.Size = New System.Drawing.Size(400, 20)
        Me.lblNombre.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblNombre.Name = "lblNombre"
        '
        'flpMesas
        '
        Me.flpMesas.Location = New System.Drawing.Point(12, 64)
        Me.flpMesas.Size = New System.Drawing.Size(876, 520)
        Me.flpMesas.AutoScroll = True
        Me.flpMesas.Name = "flpMesas"
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.flpMesas)
        Me.Controls.Add(Me.lblNombre)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "JalviNex"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuOperacion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInventario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdministracion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFiados As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCaja As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuVentas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAtenciones As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCompraVenta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMovimientoStock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPerdidas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProductos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCategorias As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClientes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUsuarios As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPermisos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConfiguracion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRespaldo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBorrar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSalir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblNombre As System.Windows.Forms.Label
    Friend WithEvents flpMesas As System.Windows.Forms.FlowLayoutPanel
End Class
