Imports System.Drawing.Printing
''' <summary>
''' The main window after login: opens every screen from its menu, loads the settings the screens
''' read, shows the tables and prints the tickets. Each menu entry's Tag is its module in
''' modulos, whose Ver permission for the logged profile enables it; the entries are grouped
''' under a few drop-down menus so that all of them fit the bar.
''' </summary>
Public Class frmPrincipal
    Dim objGeneral As New clsGeneral
    Dim objPedidos As New clsPedidos
    ''' <summary>The lines of the last ticket, as imprimir prints them.</summary>
    Public lineasTicket As New List(Of String)

    Private Sub frmPrincipal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable = objGeneral.datosConfiguracion()
        If dt.Rows.Count > 0 Then
            MONEDA = dt.Rows(0).Item("Param2")
            SIMBOLOM = dt.Rows(0).Item("SimboloM")
        End If
        dt = objGeneral.datosConfiguracionByID(2)
        If dt.Rows.Count > 0 Then
            NOMBREIMPRESORA = dt.Rows(0).Item("Param3").ToString
            ANCHOPAPEL = dt.Rows(0).Item("Param4").ToString
            ALTOPAPEL = dt.Rows(0).Item("Param5").ToString
        End If
        For Each row As DataRow In objGeneral.permisosperfil(IDPERFIL).Rows
            For Each grupo As ToolStripMenuItem In MenuStrip1.Items
                For Each item As ToolStripItem In grupo.DropDownItems
                    If CInt(item.Tag) = CInt(row.Item("IDModulo")) And CInt(row.Item("Ver")) = 0 Then item.Enabled = False
                Next
            Next
        Next
        listaMesas()
    End Sub

    Private Sub frmPrincipal_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' frmLogin, the program's main form, is only hidden after the login.
        frmLogin.Close()
    End Sub

    Private Sub mnu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCaja.Click, mnuVentas.Click, mnuAtenciones.Click, mnuFiados.Click, mnuCompraVenta.Click, mnuStock.Click, mnuMovimientoStock.Click, mnuPerdidas.Click, mnuProductos.Click, mnuCategorias.Click, mnuClientes.Click, mnuUsuarios.Click, mnuPermisos.Click, mnuConfiguracion.Click, mnuRespaldo.Click, mnuBorrar.Click, mnuSalir.Click
        Dim pantalla As Form = Nothing
        Select Case DirectCast(sender, ToolStripItem).Name
            Case "mnuCaja" : pantalla = frmCaja
            Case "mnuVentas" : pantalla = Ventas
            Case "mnuAtenciones" : pantalla = frmAtenciones
            Case "mnuFiados" : pantalla = frmFiados
            Case "mnuCompraVenta" : pantalla = frmCompraVenta
            Case "mnuStock" : pantalla = frmStock
            Case "mnuMovimientoStock" : pantalla = frmMovimientoStock
            Case "mnuPerdidas" : pantalla = frmListaMermas
            Case "mnuProductos" : pantalla = frmProductos
            Case "mnuCategorias" : pantalla = frmCategoriaProductos
            Case "mnuClientes" : pantalla = frmClientes
            Case "mnuUsuarios" : pantalla = frmUsuarios
            Case "mnuPermisos" : pantalla = frmPermisos
            Case "mnuConfiguracion" : pantalla = frmConfiguracion
            Case "mnuRespaldo" : pantalla = frmRespaldo
            Case "mnuBorrar" : pantalla = LimpiarDatos
            Case "mnuSalir" : Me.Close()
        End Select
        If pantalla IsNot Nothing Then
            pantalla.Show()
            ' A screen may close itself while loading.
            If Not pantalla.IsDisposed Then pantalla.Focus()
        End If
    End Sub

    ''' <summary>
    ''' One button for each table, with its name and state (estado_mesa).
    ''' </summary>
    Public Sub listaMesas()
        flpMesas.Controls.Clear()
        For Each row As DataRow In objGeneral.listaMesas().Rows
            Dim estado As String = "Libre"
            If row.Item("IDEstado") = 2 Then estado = "Ocupada"
            If row.Item("IDEstado") = 3 Then estado = "La cuenta"
            Dim boton As New Button
            boton.Size = New Size(120, 80)
            boton.Text = row.Item("Nombre") & vbCrLf & estado
            boton.Tag = row.Item("IDMesa")
            boton.Name = "mesa" & row.Item("IDMesa")
            boton.BackColor = If(estado = "Libre", Color.LightGreen, If(estado = "Ocupada", Color.Orange, Color.Gold))
            AddHandler boton.Click, AddressOf mesa_Click
            flpMesas.Controls.Add(boton)
        Next
    End Sub

    ''' <summary>
    ''' Opens the order of the table: its open attention (with or without lines) and its lines,
    ''' or an empty order with the generic client when it has none.
    ''' </summary>
    Private Sub mesa_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim boton As Button = sender
        frmPedidos.Show()
        frmPedidos.lblidmesa.Text = boton.Tag
        frmPedidos.lblmesa.Text = boton.Text.Split(vbCrLf.ToCharArray())(0)
        frmPedidos.lblidatencion.Text = objPedidos.idAtencionActiva(boton.Tag)
        frmPedidos.cboCliente.SelectedValue = 1
        frmPedidos.dgvProductos.Rows.Clear()
        Dim total As Double = 0
        Dim dt As DataTable = objPedidos.buscaAtencionActiva(boton.Tag)
        If dt.Rows.Count > 0 Then
            frmPedidos.cboCliente.SelectedValue = dt.Rows(0).Item("IDCliente")
            For Each row As DataRow In dt.Rows
                frmPedidos.dgvProductos.Rows.Add(frmPedidos.dgvProductos.Rows.Count, row.Item("IDProducto"), row.Item("Producto"), row.Item("Precio"), row.Item("Cantidad"), row.Item("Unidad"), row.Item("Subtotal"), row.Item("Descuento"), row.Item("Importe"))
                total += row.Item("Importe")
            Next
        End If
        frmPedidos.txtTotal.Text = total
        frmPedidos.txtIva.Text = CLng(total * IMPUESTO / 100)
        frmPedidos.txtSubtotal.Text = CLng(total - CLng(frmPedidos.txtIva.Text))
        ' Once per order window, however often its table is clicked.
        RemoveHandler frmPedidos.FormClosed, AddressOf pedido_FormClosed
        AddHandler frmPedidos.FormClosed, AddressOf pedido_FormClosed
    End Sub

    Private Sub pedido_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        listaMesas()
    End Sub

    ''' <summary>
    ''' Prints a ticket on NOMBREIMPRESORA, ANCHOPAPEL wide and ALTOPAPEL longer than its lines,
    ''' in as many copies as configuration 2 says: tipo 1 is the sale with folio nrodoc, tipo 4
    ''' the bill of attention nrodoc at table mesa. The lines come from formulario's dgvProductos.
    ''' </summary>
    Public Sub imprimir(ByVal tipo As Integer, ByVal nrodoc As String, ByVal textopaga As String, ByVal vuelto As String, ByVal recargo As Double, ByVal externa As Long, ByVal observacion As String, ByVal total As Double, ByVal mesa As String, ByVal formulario As Form)
        lineasTicket = New List(Of String) From {NOMBRENEGOCIO, "RUT: " & RUTNEGOCIO, GIRONEGOCIO, DIRECCIONNEGOCIO, CIUDADNEGOCIO, "Fono: " & TELEFONONEGOCIO}
        If IMPFISCAL Then
            lineasTicket.AddRange({ROLUNTRIB, NROFECHARES, CASAMATRIZ})
        End If
        If tipo = 4 Then
            lineasTicket.Add("CUENTA MESA " & mesa & "  Atención N° " & nrodoc)
        Else
            lineasTicket.Add("VENTA N° " & nrodoc)
        End If
        lineasTicket.Add("Fecha: " & Date.Now.ToString("dd-MM-yyyy HH:mm"))
        lineasTicket.Add("Vendedor: " & NOMBREVENDEDOR)
        lineasTicket.Add("")
        Dim grilla As DataGridView = formulario.Controls.Find("dgvProductos", True)(0)
        For Each fila As DataGridViewRow In grilla.Rows
            If Not fila.IsNewRow Then
                lineasTicket.Add(fila.Cells(2).Value)
                lineasTicket.Add("  " & fila.Cells(4).Value & " " & fila.Cells(5).Value & "   " & SIMBOLOM & fila.Cells(8).Value)
            End If
        Next
        lineasTicket.Add("")
        lineasTicket.Add("TOTAL: " & SIMBOLOM & total)
        If tipo = 1 Then
            lineasTicket.Add("Pago: " & textopaga)
            lineasTicket.Add("Vuelto: " & SIMBOLOM & vuelto)
            If externa = 1 Then
                lineasTicket.Add("Recargo: " & SIMBOLOM & recargo)
                lineasTicket.Add("Observación: " & observacion)
            End If
        End If

        Dim documento As New PrintDocument
        If NOMBREIMPRESORA <> "" Then documento.PrinterSettings.PrinterName = NOMBREIMPRESORA
        Dim copias As DataTable = objGeneral.datosConfiguracionByID(2)
        If copias.Rows.Count > 0 AndAlso IsNumeric(copias.Rows(0).Item("Param2")) Then
            documento.PrinterSettings.Copies = copias.Rows(0).Item("Param2")
        End If
        Dim ancho As Integer = If(IsNumeric(ANCHOPAPEL), CInt(ANCHOPAPEL), 320)
        Dim alto As Integer = If(IsNumeric(ALTOPAPEL), CInt(ALTOPAPEL), 0)
        documento.DefaultPageSettings.PaperSize = New PaperSize("Ticket", ancho, 40 + lineasTicket.Count * 16 + alto)
        documento.DefaultPageSettings.Margins = New Margins(5, 5, 5, 5)
        AddHandler documento.PrintPage, AddressOf imprimeTicket
        Try
            documento.Print()
        Catch ex As Exception
            MessageBox.Show("Error al imprimir: " & ex.Message, "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub imprimeTicket(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        ' The lines are placed in hundredths of an inch, like the paper size; Mono's printing
        ' graphics take points instead.
        Dim escala As Single = If(Type.GetType("Mono.Runtime") Is Nothing, 1, 0.72F)
        Using fuente As New Font("Courier New", 8)
            Dim y As Single = e.MarginBounds.Top
            For Each linea As String In lineasTicket
                e.Graphics.DrawString(linea, fuente, Brushes.Black, e.MarginBounds.Left * escala, y * escala)
                y += 16
            Next
        End Using
    End Sub
End Class
