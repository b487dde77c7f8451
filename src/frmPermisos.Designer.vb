<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPermisos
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPermisos))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgvPermisos = New System.Windows.Forms.DataGridView()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVer = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colNuevo = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colModificar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colEliminar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.btnGuardar = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvPermisos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(842, 473)
        Me.Panel2.TabIndex = 25
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Panel1.Controls.Add(Me.dgvPermisos)
        Me.Panel1.Controls.Add(Me.btnGuardar)
        Me.Panel1.Location = New System.Drawing.Point(0, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(842, 449)
        Me.Panel1.TabIndex = 16
        '
        'dgvPermisos
        '
        Me.dgvPermisos.AllowUserToAddRows = False
        Me.dgvPermisos.AllowUserToDeleteRows = False
        Me.dgvPermisos.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPermisos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvPermisos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPermisos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colItem, Me.colVer, Me.colNuevo, Me.colModificar, Me.colEliminar})
        Me.dgvPermisos.Location = New System.Drawing.Point(3, 16)
        Me.dgvPermisos.Name = "dgvPermisos"
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Maiandra GD", 10.0!)
        Me.dgvPermisos.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvPermisos.Size = New System.Drawing.Size(836, 377)
        Me.dgvPermisos.TabIndex = 20
        '
        'colID
        '
        Me.colID.Frozen = True
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.Width = 30
        '
        'colItem
        '
        Me.colItem.Frozen = True
        Me.colItem.HeaderText = "Ventana"
        Me.colItem.Name = "colItem"
        Me.colItem.ReadOnly = True
        Me.colItem.Width = 300
        '
        'colVer
        '
        Me.colVer.HeaderText = "Ver"
        Me.colVer.Name = "colVer"
        Me.colVer.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colVer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colNuevo
        '
        Me.colNuevo.HeaderText = "Crear"
        Me.colNuevo.Name = "colNuevo"
        Me.colNuevo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colNuevo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colModificar
        '
        Me.colModificar.HeaderText = "Modificar"
        Me.colModificar.Name = "colModificar"
        Me.colModificar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colModificar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colEliminar
        '
        Me.colEliminar.HeaderText = "Eliminar"
        Me.colEliminar.Name = "colEliminar"
        Me.colEliminar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colEliminar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'btnGuardar
        '
        Me.btnGuardar.BackgroundImage = My.Resources.Resources.user
        Me.btnGuardar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnGuardar.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnGuardar.ForeColor = System.Drawing.Color.Green
        Me.btnGuardar.Location = New System.Drawing.Point(350, 399)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(146, 47)
        Me.btnGuardar.TabIndex = 7
        Me.btnGuardar.Text = "Guardar"
        Me.btnGuardar.UseVisualStyleBackColor = True
        '
        'frmPermisos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 473)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmPermisos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ACCESOS DE VENDEDOR"
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvPermisos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgvPermisos As System.Windows.Forms.DataGridView
    Friend WithEvents btnGuardar As System.Windows.Forms.Button
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVer As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colNuevo As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colModificar As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colEliminar As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
