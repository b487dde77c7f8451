<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRespaldo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRespaldo))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSelectRespaldo = New System.Windows.Forms.Button()
        Me.txtRutaRespalda = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnRespaldar = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnSectImporta = New System.Windows.Forms.Button()
        Me.txtRutaImporta = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnImportar = New System.Windows.Forms.Button()
        Me.lblimpresoraactual = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(758, 313)
        Me.Panel2.TabIndex = 27
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.btnSelectRespaldo)
        Me.Panel1.Controls.Add(Me.txtRutaRespalda)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.btnRespaldar)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Location = New System.Drawing.Point(9, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(743, 123)
        Me.Panel1.TabIndex = 21
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Maiandra GD", 10.0!)
        Me.Label3.Location = New System.Drawing.Point(3, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(621, 13)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "Respalda la totalidad de los datos  en una ubicación local. Recomendado antes de " & _
    "una desinstalación, formateo o copia periódica"
        '
        'btnSelectRespaldo
        '
        Me.btnSelectRespaldo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSelectRespaldo.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnSelectRespaldo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.btnSelectRespaldo.Location = New System.Drawing.Point(114, 62)
        Me.btnSelectRespaldo.Name = "btnSelectRespaldo"
        Me.btnSelectRespaldo.Size = New System.Drawing.Size(89, 26)
        Me.btnSelectRespaldo.TabIndex = 42
        Me.btnSelectRespaldo.Text = "Seleccionar"
        Me.btnSelectRespaldo.UseVisualStyleBackColor = True
        '
        'txtRutaRespalda
        '
        Me.txtRutaRespalda.Enabled = False
        Me.txtRutaRespalda.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtRutaRespalda.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.txtRutaRespalda.Location = New System.Drawing.Point(228, 61)
        Me.txtRutaRespalda.MaxLength = 255
        Me.txtRutaRespalda.Name = "txtRutaRespalda"
        Me.txtRutaRespalda.Size = New System.Drawing.Size(388, 23)
        Me.txtRutaRespalda.TabIndex = 41
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(8, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 16)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "Ruta Destino"
        '
        'btnRespaldar
        '
        Me.btnRespaldar.BackgroundImage = My.Resources.Resources.save
        Me.btnRespaldar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnRespaldar.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnRespaldar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.btnRespaldar.Location = New System.Drawing.Point(621, 51)
        Me.btnRespaldar.Name = "btnRespaldar"
        Me.btnRespaldar.Size = New System.Drawing.Size(108, 41)
        Me.btnRespaldar.TabIndex = 38
        Me.btnRespaldar.Text = "Respaldar"
        Me.btnRespaldar.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Green
        Me.Label7.Location = New System.Drawing.Point(316, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 16)
        Me.Label7.TabIndex = 39
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Green
        Me.Label10.Location = New System.Drawing.Point(289, 62)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(0, 16)
        Me.Label10.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Maiandra GD", 10.0!)
        Me.Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Label11.Location = New System.Drawing.Point(3, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(131, 16)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "RESPALDAR DATOS"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.btnSectImporta)
        Me.Panel3.Controls.Add(Me.txtRutaImporta)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.btnImportar)
        Me.Panel3.Controls.Add(Me.lblimpresoraactual)
        Me.Panel3.Location = New System.Drawing.Point(9, 151)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(743, 119)
        Me.Panel3.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Maiandra GD", 10.0!)
        Me.Label1.Location = New System.Drawing.Point(5, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(725, 16)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Si no está seguro no use esta opción.Todos los datos actuales se perderán y serán" & _
    " remplazados con la nueva selección"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Green
        Me.Label4.Location = New System.Drawing.Point(312, 121)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 16)
        Me.Label4.TabIndex = 39
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Maiandra GD", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(3, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(143, 16)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "REEMPLAZAR DATOS"
        '
        'btnSectImporta
        '
        Me.btnSectImporta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSectImporta.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnSectImporta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.btnSectImporta.Location = New System.Drawing.Point(100, 60)
        Me.btnSectImporta.Name = "btnSectImporta"
        Me.btnSectImporta.Size = New System.Drawing.Size(89, 26)
        Me.btnSectImporta.TabIndex = 36
        Me.btnSectImporta.Text = "Selecciona"
        Me.btnSectImporta.UseVisualStyleBackColor = True
        '
        'txtRutaImporta
        '
        Me.txtRutaImporta.Enabled = False
        Me.txtRutaImporta.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtRutaImporta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.txtRutaImporta.Location = New System.Drawing.Point(214, 59)
        Me.txtRutaImporta.MaxLength = 255
        Me.txtRutaImporta.Name = "txtRutaImporta"
        Me.txtRutaImporta.Size = New System.Drawing.Size(388, 23)
        Me.txtRutaImporta.TabIndex = 35
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(6, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 16)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Archivo"
        '
        'btnImportar
        '
        Me.btnImportar.BackgroundImage = My.Resources.Resources.save
        Me.btnImportar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnImportar.Font = New System.Drawing.Font("Maiandra GD", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnImportar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.btnImportar.Location = New System.Drawing.Point(619, 53)
        Me.btnImportar.Name = "btnImportar"
        Me.btnImportar.Size = New System.Drawing.Size(108, 41)
        Me.btnImportar.TabIndex = 7
        Me.btnImportar.Text = "Reemplazar"
        Me.btnImportar.UseVisualStyleBackColor = True
        '
        'lblimpresoraactual
        '
        Me.lblimpresoraactual.AutoSize = True
        Me.lblimpresoraactual.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblimpresoraactual.ForeColor = System.Drawing.Color.Green
        Me.lblimpresoraactual.Location = New System.Drawing.Point(275, 66)
        Me.lblimpresoraactual.Name = "lblimpresoraactual"
        Me.lblimpresoraactual.Size = New System.Drawing.Size(0, 16)
        Me.lblimpresoraactual.TabIndex = 22
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmRespaldo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(758, 313)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRespaldo"
        Me.Text = "Respaldo"
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnImportar As System.Windows.Forms.Button
    Friend WithEvents lblimpresoraactual As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSelectRespaldo As System.Windows.Forms.Button
    Friend WithEvents txtRutaRespalda As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnRespaldar As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSectImporta As System.Windows.Forms.Button
    Friend WithEvents txtRutaImporta As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
