''' <summary>The database's own screens: frmRespaldo and LimpiarDatos.</summary>
Public Class RespaldoTests

    ''' <summary>
    ''' A backup is made with btnRespaldar. Then three paths go through btnImportar in order: a .txt
    ''' path, an .sdf file that holds plain text, and the real backup. The first two are refused
    ''' with different errors. Only the backup reaches the replace question, and that question gets
    ''' the message box's first button, since nothing is queued for it.
    ''' </summary>
    <Fact>
    Public Sub frmRespaldo_copia_la_base_y_solo_restaura_un_respaldo_con_usuarios()
        Programa.Entra()
        Dim carpeta = Datos.Carpeta("resp")
        Dim falsa = IO.Path.Combine(carpeta, "falsa.sdf")
        IO.File.WriteAllText(falsa, "no es una base")
        ' The import is checked by comparing this file under ApplicationData with the backup. The
        ' Finally deletes it so that a later run starts without it.
        Dim restaurada = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "/bdpventresTmp.sdf"
        Dim respaldo As String = ""
        Try
            Dim msgs = UI.Mensajes_de(Sub()
                                          Dim f = JalviNex.My.MyProject.Forms.frmRespaldo
                                          f.Show()
                                          ' The folder dialog that btnSelectRespaldo opens takes
                                          ' this queued string as its selected path; with nothing
                                          ' queued it would get Cancel.
                                          UI.Respuestas.Enqueue(carpeta)
                                          f.btnSelectRespaldo.PerformClick()
                                          f.btnRespaldar.PerformClick()
                                          ' Single fails on none or on several matches, so the one
                                          ' click on btnRespaldar must leave exactly one
                                          ' Respaldo*.sdf in the folder.
                                          respaldo = IO.Directory.GetFiles(carpeta, "Respaldo*.sdf").Single()
                                          ' ChangeExtension gives falsa.txt in the same folder, a
                                          ' path that was never written.
                                          For Each archivo In {IO.Path.ChangeExtension(falsa, ".txt"), falsa, respaldo}
                                              f.txtRutaImporta.Text = archivo
                                              f.btnImportar.PerformClick()
                                          Next
                                          f.Close()
                                      End Sub)
            ' StartsWith, because the backup's name follows the fixed text.
            Assert.StartsWith("Respaldo correcto ha sido guardado como Respaldo", msgs(0))
            ' One error or question per imported path, in the loop's order, right after the backup
            ' message.
            Assert.Equal({"Error, archivo incorrecto, seleccione un archivo correcto y luego continúe", "Error,La data seleccionada no es la respaldada. Verifique antes de continuar", "¿Está seguro que desea reemplazar datos ?"}, msgs.Skip(1).Take(3))
            ' Equal bytes show that the replace question was accepted and the backup was copied
            ' over the restored file.
            Assert.Equal(IO.File.ReadAllBytes(respaldo), IO.File.ReadAllBytes(restaurada))
        Finally
            IO.File.Delete(restaurada)
        End Try
    End Sub

    ''' <summary>
    ''' Both buttons ask first and then report "Operación correcta", and nothing is queued, so each
    ''' question gets its first button. btnBorraOperaciones runs first and btnBorraTodo after it, so
    ''' the checks in between see what survives only the operational wipe.
    ''' </summary>
    <Fact>
    Public Sub LimpiarDatos_borra_las_operaciones_o_todo_y_la_numeracion_vuelve_a_1()
        Programa.Entra()
        Dim gen As New clsGeneral
        ' A product exists before the wipe, so the check inside the action can show that products
        ' outlive btnBorraOperaciones but not btnBorraTodo.
        Datos.Producto(100)
        ' This log gives btnBorraOperaciones something to delete, so the empty logs table proves
        ' it ran.
        gen.insertaLog("antes de limpiar", 0)
        Dim msgs = UI.Mensajes_de(Sub()
                                      Dim f = JalviNex.My.MyProject.Forms.LimpiarDatos
                                      f.Show()
                                      f.btnBorraOperaciones.PerformClick()
                                      Assert.Equal(0, Datos.Consulta("select * from logs").Rows.Count)
                                      ' With no sales, the fiscal folio starts from the company's first number.
                                      Dim ven As New clsVentas
                                      Assert.Equal(CLng(ven.getNroInicioFiscal() + 1), ven.ultimaVenta(True))
                                      Assert.NotEqual(0, Datos.Consulta("select * from productos").Rows.Count)
                                      gen.insertaLog("después de limpiar", 0)
                                      ' The first log written after the wipe gets IDLog 1, so the
                                      ' numbering is reset, not just the rows deleted.
                                      Assert.Equal(1, CInt(Datos.Consulta("select IDLog from logs").Rows(0)(0)))
                                      f.btnBorraTodo.PerformClick()
                                      f.Close()
                                  End Sub)
        Assert.Equal(0, Datos.Consulta("select * from productos").Rows.Count)
        Dim clientes = Datos.Consulta("select IDCliente,Nombre from clientes")
        ' After btnBorraTodo exactly one client is left: ID 1, "Genérico".
        Assert.Equal(1, clientes.Rows.Count)
        Assert.Equal({"1", "Genérico"}, {CStr(clientes.Rows(0)(0)), CStr(clientes.Rows(0)(1))})
        Dim prod As New clsProductos
        prod.insertarCategoria("PRIMERA")
        ' The first category inserted after the full wipe also gets ID 1.
        Assert.Equal(1, CInt(prod.buscaCategoriasDES("PRIMERA").Rows(0)("IDCategoria")))
        ' The trailing spaces of the two questions are part of their texts.
        Assert.Equal({"¿Está seguro que desea borrar todos los datos operacionales ? ", "Operación correcta", "¿Está seguro que desea borrar todos los datos ? ", "Operación correcta"}, msgs)
    End Sub
End Class
