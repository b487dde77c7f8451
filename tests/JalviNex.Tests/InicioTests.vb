''' <summary>The program's start and its login, behind the licence check.</summary>
Public Class InicioTests

    <Fact>
    Public Sub El_inicio_crea_la_base_y_modificaBase_la_pone_al_dia()
        Programa.Inicia()
        Dim gen As New clsGeneral
        ' The second argument names the missing table or column when an assertion fails.
        For Each tabla In {"ventas_tipopago", "mesas", "permiso_perfil", "atenciones", "ingreso_salida_rapida", "productos_compuestos"}
            Assert.True(gen.existeTabla(tabla), tabla)
        Next
        For Each columna In {"ofertas.MIN_VtaIgual", "empresa.Delivery", "ventas.IDAtencion", "productos.Insumo", "clientes.Estado", "ingreso_salida_rapida.Concepto"}
            Dim p = columna.Split("."c)
            Assert.True(gen.existeColumna(p(0), p(1)), columna)
        Next
        ' After the start there are 10 mesas and 19 permission rows for profile 1.
        Assert.Equal(10, gen.listaMesas().Rows.Count)
        Assert.Equal(19, gen.permisosperfil(1).Rows.Count)
        ' A second run, at the next start, changes nothing.
        Dim forma = Function()
                        ' Sums up each listed table as its name, column count and row count, so an
                        ' added column or row anywhere changes the string.
                        Return String.Join(";", From t In {"ventas", "empresa", "ofertas", "productos", "clientes", "modulos", "permiso_perfil", "tipopago", "mesas", "estado_mesa"}
                                                Let dt = Datos.Consulta("select * from " & t)
                                                Select t & ":" & dt.Columns.Count & "x" & dt.Rows.Count)
                    End Function
        Dim antes = forma()
        ' modificaBase is run a second time through UI.Run. An equal string shows it added no
        ' column and no row.
        UI.Run(Sub() JalviNex.My.MyProject.Forms.frmLogin.modificaBase())
        Assert.Equal(antes, forma())
    End Sub

    <Fact>
    Public Sub Sin_licencia_el_login_pide_registrarse()
        Programa.Inicia()
        ' Without a licence btnRegistrar is visible, and btnEntrar only asks for registration.
        Dim visible = UI.Run(Function() JalviNex.My.MyProject.Forms.frmLogin.btnRegistrar.Visible)
        Assert.True(visible)
        Dim msgs = UI.Mensajes_de(Sub() JalviNex.My.MyProject.Forms.frmLogin.btnEntrar.PerformClick())
        Assert.Equal({"Regístrese para su primer uso"}, msgs)
    End Sub

    <Fact>
    Public Sub validaLogin_da_el_nombre_de_la_cuenta_sembrada_y_vacio_con_clave_mala_y_validaAdmin_la_admite()
        Programa.Inicia()
        Dim usuario As New clsUsuarios
        ' A right password gives the account's name and sets idperfil to 1. A wrong password or an
        ' unknown account gives an empty string.
        Assert.Equal("Administrador", usuario.validaLogin("admin", "admin"))
        Assert.Equal(1, CInt(usuario.idperfil))
        Assert.Equal("", New clsUsuarios().validaLogin("admin", "otra"))
        Assert.Equal("", New clsUsuarios().validaLogin("nadie", "admin"))
        ' validaAdmin admits the account only with its right password.
        Assert.True(usuario.validaAdmin("admin", "admin", 1))
        Assert.False(usuario.validaAdmin("admin", "otra", 1))
    End Sub
End Class
