<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListaMermas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListaMermas))
        Me.btnExMermas = New System.Windows.Forms.Button()
        Me.TabMermas = New System.Windows.Forms.TabPage()
        Me.dgvTabMermas = New System.Windows.Forms.DataGridView()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dteFechaHasta = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dteFechaDesde = New System.Windows.Forms.DateTimePicker()
        Me.TabMermas.SuspendLayout()
        CType(Me.dgvTabMermas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExMermas
        '
        Me.btnExMermas.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnExMermas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.btnExMermas.Image = My.Resources.Resources.excel1
        Me.btnExMermas.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnExMermas.Location = New System.Drawing.Point(731, 5)
        Me.btnExMermas.Name = "btnExMermas"
        Me.btnExMermas.Size = New System.Drawing.Size(115, 33)
        Me.btnExMermas.TabIndex = 4
        Me.btnExMermas.Text = "Eportar"
        Me.btnExMermas.UseVisualStyleBackColor = True
        '
        'TabMermas
        '
        Me.TabMermas.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.TabMermas.Controls.Add(Me.dgvTabMermas)
        Me.TabMermas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabMermas.Location = New System.Drawing.Point(4, 28)
        Me.TabMermas.Name = "TabMermas"
        Me.TabMermas.Size = New System.Drawing.Size(844, 441)
        Me.TabMermas.TabIndex = 2
        Me.TabMermas.Text = "Mermas"
        '
        'dgvTabMermas
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTabMermas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvTabMermas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTabMermas.Location = New System.Drawing.Point(9, 20)
        Me.dgvTabMermas.Name = "dgvTabMermas"
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Maiandra GD", 10.0!)
        Me.dgvTabMermas.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvTabMermas.Size = New System.Drawing.Size(825, 409)
        Me.dgvTabMermas.TabIndex = 29
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabMermas)
        Me.TabControl1.Font = New System.Drawing.Font("Maiandra GD", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TabControl1.Location = New System.Drawing.Point(-2, 41)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(852, 473)
        Me.TabControl1.TabIndex = 27
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(414, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 16)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Fecha Hasta"
        '
        'dteFechaHasta
        '
        Me.dteFechaHasta.CustomFormat = "dd-MM-yyy HH:mm:ss"
        Me.dteFechaHasta.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.dteFechaHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteFechaHasta.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.dteFechaHasta.Location = New System.Drawing.Point(528, 9)
        Me.dteFechaHasta.MinDate = New Date(2014, 5, 1, 0, 0, 0, 0)
        Me.dteFechaHasta.Name = "dteFechaHasta"
        Me.dteFechaHasta.Size = New System.Drawing.Size(146, 23)
        Me.dteFechaHasta.TabIndex = 38
        Me.dteFechaHasta.Value = New Date(2014, 7, 7, 0, 0, 0, 0)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(86, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 16)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "Fecha Desde"
        '
        'dteFechaDesde
        '
        Me.dteFechaDesde.CustomFormat = "dd-MM-yyy HH:mm:ss"
        Me.dteFechaDesde.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.dteFechaDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteFechaDesde.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.dteFechaDesde.Location = New System.Drawing.Point(187, 8)
        Me.dteFechaDesde.MinDate = New Date(2014, 5, 1, 0, 0, 0, 0)
        Me.dteFechaDesde.Name = "dteFechaDesde"
        Me.dteFechaDesde.Size = New System.Drawing.Size(146, 23)
        Me.dteFechaDesde.TabIndex = 36
        Me.dteFechaDesde.Value = New Date(2014, 7, 7, 0, 0, 0, 0)
        '
        'frmListaMermas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(848, 524)
        Me.Controls.Add(Me.btnExMermas)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dteFechaHasta)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.dteFechaDesde)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmListaMermas"
        Me.Text = "MERMAS"
        Me.TabMermas.ResumeLayout(False)
        CType(Me.dgvTabMermas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnExMermas As System.Windows.Forms.Button
    Friend WithEvents TabMermas As System.Windows.Forms.TabPage
    Friend WithEvents dgvTabMermas As System.Windows.Forms.DataGridView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dteFechaHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dteFechaDesde As System.Windows.Forms.DateTimePicker
End Class
