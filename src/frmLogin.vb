''' <summary>
''' A login form that updates the database schema on load and then admits a user whose credentials
''' the database accepts. On load, modificaBase adds any missing columns and tables. The form then
''' records the culture's decimal separator in shared globals and shows the register or buy button
''' according to the registration state that serv reports. When the enter button is clicked, login
''' goes ahead only if serv.isRegDemo returns true. It checks that the database answers, finds or
''' creates a till row for this machine's id, and validates the account and password. On success it
''' copies company data and user identity into shared globals, then hides itself and shows
''' frmPrincipal. The order matters: modificaBase must run before login because login reads empresa
''' columns that modificaBase may have just added.
''' </summary>
Public Class frmLogin

  
    ''' <summary>
    ''' Used for the schema checks and changes, the database liveness check, reading the company row
    ''' and logging failed logins.
    ''' </summary>
    Dim objGeneral As New clsGeneral
  
    ''' <summary>
    ''' Holds state across calls: obtieneNroCaja fills idcaja, and login later reads cuenta,
    ''' password, idusuario and idperfil from the same instance, so it must not be replaced in the
    ''' middle of a click.
    ''' </summary>
    Dim objUsuario As New clsUsuarios
    ''' <summary>
    ''' Used only by modificaBase, to backfill payment rows for existing sales when ventas_tipopago
    ''' is first created.
    ''' </summary>
    Dim objVenta As New clsVentas
    ''' <summary>
    ''' Answers the registration questions (isRegSis, isRegDemo) and supplies the machine id used to
    ''' find this computer's till.
    ''' </summary>
    Dim serv As New NService
    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Runs first so that columns such as UsaImpFsc, Delivery, RolUnicoTributa and NFechaRes
        ' exist before the login click reads the empresa row.
        modificaBase()

        Dim separador As String
        ' Reads the separator from the current thread culture, so the stored globals follow the
        ' Windows regional settings of whoever starts the program.
        separador = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
       
        SEPARATORDEC = separador

        ' CARACTMAL gets the code of the separator the culture does not use, and CARACTREPL gets
        ' the code of the one it does. For example, with a "." culture, CARACTMAL = 44 (",") and
        ' CARACTREPL = 46 ("."); with a "," culture the two values are swapped.
        If SEPARATORDEC.Equals(".") Then
            CARACTMAL = Asc(",")
            CARACTREPL = Asc(".")
        Else
            CARACTMAL = Asc(".")
            CARACTREPL = Asc(",")
        End If
        ' There are three states: fully registered hides both buttons and clears DEMO,
        ' demo-registered offers only the buy button, and unregistered offers only the register
        ' button. DEMO is assigned only in the first branch.
        If serv.isRegSis() Then
            btnRegistrar.Visible = False
            btnComprar.Visible = False
            DEMO = False
        Else
            If serv.isRegDemo() Then

                btnRegistrar.Visible = False
                btnComprar.Visible = True
            Else

                btnRegistrar.Visible = True
                btnComprar.Visible = False
            End If
        End If


    End Sub

    ''' <summary>
    ''' Handles the enter button despite its name, and drives the whole login sequence.
    ''' </summary>
    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEntrar.Click
        ' Everything below depends on isRegDemo. When it returns false, the only outcome is the
        ' prompt to register at the end of this method.
        If serv.isRegDemo Then
            Dim baseEstaActiva As Boolean
            Dim razon As String

            ' An exception from the liveness check is treated the same as an inactive database,
            ' and its message becomes the reason shown to the user.
            Try
                baseEstaActiva = objGeneral.baseActiva
                razon = objGeneral.message
            Catch ex As Exception
                baseEstaActiva = False
                razon = ex.Message
            End Try

            If baseEstaActiva Then
                ' The machine id is kept in a shared global as well as being used here to look up
                ' the till.
                IDMAQUINA = serv.getMachine


                ' Leaves objUsuario.idcaja set for this machine. A value below 1 is taken to mean
                ' that no till is registered yet.
                objUsuario.obtieneNroCaja(IDMAQUINA)

                'Comprobar si existe
                If objUsuario.idcaja < 1 Then
                    ' After a successful insert, the till is read again so that idcaja holds the
                    ' newly created id rather than the earlier value below 1.
                    If objUsuario.insertaNroCaja(IDMAQUINA) Then
                        'Seleccionar guardado
                        objUsuario.obtieneNroCaja(IDMAQUINA)
                    Else
                        MessageBox.Show("Vuelva a instalar y configure correctamente")
                        ' Disables further clicks, and this click goes no further without a till.
                        Me.btnEntrar.Enabled = False
                        Exit Sub
                    End If
                End If
            Else
                ' End terminates the whole process at once. No other form gets a chance to run
                ' when the database does not answer.
                MessageBox.Show("Base no responde " & razon)
                End
            End If

            ' NROCAJA is set before the credentials are checked, so it holds this machine's till
            ' even after a failed or empty attempt. It is assigned again after a successful login.
            NROCAJA = objUsuario.idcaja
            Dim nombreUsuario As String
            ' Or evaluates both comparisons, which is harmless with two string tests. If either
            ' field is empty, no query is made and focus returns to the user field.
            If txtusuario.Text = "" Or txtclave.Text = "" Then
                MessageBox.Show("Rellene campos")
                txtusuario.Focus()
            Else
                objUsuario.cuenta = txtusuario.Text
                objUsuario.password = txtclave.Text
                Try


                    ' validaLogin returns the user's name, and an empty string means the
                    ' credentials were rejected. An exception here ends the application rather
                    ' than counting as a failed login.
                    nombreUsuario = objUsuario.validaLogin(objUsuario.cuenta, objUsuario.password)
                Catch ex As Exception
                    MessageBox.Show("Base no responde, intente mas tarde")
                    End
                End Try

                If nombreUsuario <> "" Then
                    ' Company details come from the empresa table, which modificaBase has already
                    ' brought up to date.
                    Dim dt As DataTable = objGeneral.datosEmpresa()
                    ' The globals are copied only when exactly one company row exists. With zero
                    ' rows or several, they keep their earlier values, but the login still
                    ' completes below.
                    If dt.Rows.Count = 1 Then
                        NOMBREVENDEDOR = nombreUsuario
                        NOMBRENEGOCIO = dt.Rows(0).Item("Nombre")
                        DIRECCIONNEGOCIO = dt.Rows(0).Item("Direccion")
                        TELEFONONEGOCIO = dt.Rows(0).Item("Telefono")
                        RUTNEGOCIO = dt.Rows(0).Item("Rut")
                        CIUDADNEGOCIO = dt.Rows(0).Item("Ciudad")
                        GIRONEGOCIO = dt.Rows(0).Item("Giro")
                        ROLUNTRIB = dt.Rows(0).Item("RolUnicoTributa")
                        NROFECHARES = dt.Rows(0).Item("NFechaRes")
                        ' The fiscal voucher counter restarts at 0 on every successful login with
                        ' a single company row.
                        NROVALEFISCAL = 0
                        CASAMATRIZ = dt.Rows(0).Item("CasaMatriz")
                        ' Any value other than 1 leaves fiscal printing off. Rows that existed
                        ' before the column was added get the default 0 from agregaColumna, so
                        ' they start with it off.
                        If dt.Rows(0).Item("UsaImpFsc") = "1" Then
                            IMPFISCAL = True
                        Else
                            IMPFISCAL = False
                        End If
                        ' Same rule as the fiscal flag: only 1 turns delivery on, and the column's
                        ' default of 0 leaves it off for older rows.
                        If dt.Rows(0).Item("Delivery") = 1 Then
                            DELIVERY = True
                        Else
                            DELIVERY = False
                        End If

                    End If

                    ' These identity globals are read from objUsuario after validaLogin and
                    ' obtieneNroCaja, so they reflect the user who has just been accepted.
                    USUARIOLOGUEADO = nombreUsuario
                    NROCAJA = objUsuario.idcaja
                    IDUSUARIO = objUsuario.idusuario
                    IDPERFIL = objUsuario.idperfil
                    Dim tipoUsuario As String


                    If IDPERFIL = 2 Then
                        tipoUsuario = "(VENDEDOR)"
                    Else

                        tipoUsuario = "(ADMIN)"
                    End If

                    ' The main form's default instance receives the user name. The login form is
                    ' hidden rather than closed, so it stays alive behind the main form.
                    frmPrincipal.lblNombre.Text = nombreUsuario
                    Me.Hide()
                    frmPrincipal.Show()

                Else
                    ' A failed attempt is logged together with the user name as typed, and the
                    ' second argument is passed as 1.
                    MessageBox.Show("Usuario o clave mal ingresados")
                    objGeneral.insertaLog("Se intentó ingresar al sistema con usuario :" & txtusuario.Text, 1)
                End If

            End If
        Else
            MessageBox.Show("Regístrese para su primer uso")
        End If

    End Sub

    ''' <summary>
    ''' End stops the process immediately, without raising the usual form closing events.
    ''' </summary>
    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        End
    End Sub
   
    Private Sub txtusuario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtusuario.KeyPress
        ' Enter in the user field moves focus to the password field instead of submitting.
        If e.KeyChar = ChrW(Keys.Return) Then
            txtclave.Focus()
        End If
    End Sub

    Private Sub txtusuario_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtusuario.TextChanged

    End Sub

    Private Sub txtclave_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtclave.KeyPress
        ' Enter in the password field moves focus to the enter button, so pressing Enter once more
        ' activates that button in the usual WinForms way.
        If e.KeyChar = ChrW(Keys.Return) Then
            btnEntrar.Focus()
        End If
    End Sub

    Private Sub txtclave_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtclave.TextChanged

    End Sub

    Private Sub btnEntrar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles btnEntrar.KeyPress

    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub btnlistar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub
    
    Private Sub btnComprar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComprar.Click
        ' Opens the purchase form. This button is visible only in the demo-registered state set on
        ' load.
        frmDeposito.Show()
    End Sub

    Private Sub btnRegistrar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegistrar.Click
        ' Opens the registration form. This button is visible only when neither registration check
        ' passes.
        frmRegistrar.Show()

    End Sub

    ''' <summary>
    ''' Brings an existing database up to the schema the rest of the program expects. Every step is
    ''' guarded by an existence check, so running it on each start makes no changes once the
    ''' database is current. New steps should be added with the same guard and placed after any
    ''' table they depend on.
    ''' </summary>
    Public Sub modificaBase()


        ' agregaColumna takes the table, the column, the SQL type and a default given as text, and
        ' the default fills the new column for rows that already exist.
        If Not objGeneral.existeColumna("ofertas", "MIN_VtaIgual") Then
            objGeneral.agregaColumna("ofertas", "MIN_VtaIgual", "tinyint", "0")
        End If

        If Not objGeneral.existeColumna("empresa", "UsaImpFsc") Then
            objGeneral.agregaColumna("empresa", "UsaImpFsc", "tinyint", "0")
        End If
        If Not objGeneral.existeColumna("empresa", "RolUnicoTributa") Then
            objGeneral.agregaColumna("empresa", "RolUnicoTributa", "nvarchar(256)", "")
        End If
        If Not objGeneral.existeColumna("empresa", "NFechaRes") Then
            objGeneral.agregaColumna("empresa", "NFechaRes", "nvarchar(256)", "")
        End If
        If Not objGeneral.existeColumna("empresa", "NroIniVale") Then
            objGeneral.agregaColumna("empresa", "NroIniVale", "int", "1")
        End If
        If Not objGeneral.existeColumna("empresa", "CasaMatriz") Then
            objGeneral.agregaColumna("empresa", "CasaMatriz", "nvarchar(256)", "")
        End If
        If Not objGeneral.existeColumna("empresa", "Delivery") Then
            objGeneral.agregaColumna("empresa", "Delivery", "tinyint", "0")
        End If


        ' Payment types are seeded with fixed ids 0 to 3, and sales are tied to them through
        ' ventas_tipopago below.
        If Not objGeneral.existeTabla("tipopago") Then
            objGeneral.ejecutaQuery("CREATE TABLE [tipopago] ([IDTipoPago] int  NOT NULL PRIMARY KEY , [Nombre] nvarchar(100) NOT NULL);")
            objGeneral.ejecutaQuery("INSERT INTO tipopago(IDTipoPago,Nombre)values(0,'Efectivo');")
            objGeneral.ejecutaQuery("INSERT INTO tipopago(IDTipoPago,Nombre)values(1,'Fiado');")
            objGeneral.ejecutaQuery("INSERT INTO tipopago(IDTipoPago,Nombre)values(2,'Tarjeta crédito');")
            objGeneral.ejecutaQuery("INSERT INTO tipopago(IDTipoPago,Nombre)values(3,'Tarjeta débito');")
        End If

        ' Existing sales are backfilled only on the run that creates this table. Each sale gets
        ' one row built from its IDVenta, Fiado, Total and IDCliente, and with no sales the loop
        ' is skipped.
        If Not objGeneral.existeTabla("ventas_tipopago") Then
            objGeneral.ejecutaQuery("CREATE TABLE [ventas_tipopago] ([IDVenta] int  NOT NULL,[IDTipoPago] int  NOT NULL , [Monto] real  NOT NULL,[IDCliente] int  NOT NULL);")

            Dim dt As DataTable = objVenta.todasVentas()

            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    ' The arguments follow the new table's column order, so the sale's Fiado value
                    ' lands in the IDTipoPago position, where 0 and 1 match the seeded payment
                    ' types Efectivo and Fiado.
                    objVenta.insertaVentaTipoPago(dt.Rows(i).Item("IDVenta"), dt.Rows(i).Item("Fiado"), dt.Rows(i).Item("Total"), dt.Rows(i).Item("IDCliente"))
                Next
            End If

        End If
        ' Columns added to ventas default to 0 or an empty text, which keeps older sales valid.
        If Not objGeneral.existeColumna("ventas", "NroDocFiscal") Then
            objGeneral.agregaColumna("ventas", "NroDocFiscal", "int", "0")
        End If

        If Not objGeneral.existeColumna("ventas", "Recargo") Then
            objGeneral.agregaColumna("ventas", "Recargo", "real", "0")
        End If

        If Not objGeneral.existeColumna("ventas", "Observacion") Then
            objGeneral.agregaColumna("ventas", "Observacion", "nvarchar(256)", "")
        End If

        If Not objGeneral.existeColumna("ventas", "Externa") Then
            objGeneral.agregaColumna("ventas", "Externa", "tinyint", "0")
        End If

        If Not objGeneral.existeTabla("ingreso_salida_rapida") Then
            ' The id is generated by IDENTITY(1,1), starting at 1 and rising by 1.
            objGeneral.ejecutaQuery("CREATE TABLE [ingreso_salida_rapida] ([ID] int  NOT NULL PRIMARY KEY IDENTITY(1,1),[IDProducto] int  NOT NULL , [IDUsuario] int  NOT NULL,[Cantidad] real  NOT NULL,[Fecha] datetime );")
            ' The foreign keys are added in separate statements after the table is created, and
            ' they need productos and usuarios to exist already.
            objGeneral.ejecutaQuery("ALTER TABLE [ingreso_salida_rapida] ADD CONSTRAINT [FK_ingreso_salida_rapida_idproducto] FOREIGN KEY ([IDProducto]) REFERENCES [productos] ([IDProducto]);")
            objGeneral.ejecutaQuery("ALTER TABLE [ingreso_salida_rapida] ADD CONSTRAINT [FK_ingreso_salida_rapida_idusuario] FOREIGN KEY ([IDUsuario]) REFERENCES [usuarios] ([IDUsuario]);")
        End If

        ' The module ids 1 to 19 seeded here are the ids that permiso_perfil refers to below.
        If Not objGeneral.existeTabla("modulos") Then
            objGeneral.ejecutaQuery("CREATE TABLE [modulos] ([IDModulo] int  NOT NULL PRIMARY KEY , [Modulo] nvarchar(256) NOT NULL);")
            objGeneral.ejecutaQuery("INSERT INTO modulos(IDModulo,Modulo)values(1,'Configuracion');")
            objGeneral.ejecutaQuery("INSERT INTO modulos(IDModulo,Modulo)values(2,'Respaldar datos');")
            objGeneral.ejecutaQuery("INSERT INTO modulos(IDModulo,Modulo)values(3,'Borrar datos');")
            objGeneral.ejecutaQuery("INSERT INTO modulos(IDModulo,Modulo)values(4,'Mantenedor productos');")
            objGeneral.ejecutaQuery("INSERT INTO modulos(IDModulo,Modulo)values(5,'Mantenedor usuarios');")
            objGeneral.ejecutaQuery("INSERT INTO modulos(IDModulo,Modulo)values(6,'Mantenedor categorías');")
            objGeneral.ejecutaQuery("INSERT INTO modulos(IDModulo,Modulo)values(7,'Mantenedor descuentos');")
            objGeneral.ejecutaQuery("INSERT INTO modulos(IDModulo,Modulo)values(8,'Mantenedor clientes');")
            objGeneral.ejecutaQuery("INSERT INTO modulos(IDModulo,Modulo)values(9,'Caja');")
            objGeneral.ejecutaQuery("INSERT INTO modulos(IDModulo,Modulo)values(10,'Ventas');")
            objGeneral.ejecutaQuery("INSERT INTO modulos(IDModulo,Modulo)values(11,'Pérdidas');")
            objGeneral.ejecutaQuery("INSERT INTO modulos(IDModulo,Modulo)values(12,'Fiados');")
            objGeneral.ejecutaQuery("INSERT INTO modulos(IDModulo,Modulo)values(13,'Importar productos');")
            objGeneral.ejecutaQuery("INSERT INTO modulos(IDModulo,Modulo)values(14,'Exportar productos');")
            objGeneral.ejecutaQuery("INSERT INTO modulos(IDModulo,Modulo)values(15,'Stock');")
            objGeneral.ejecutaQuery("INSERT INTO modulos(IDModulo,Modulo)values(16,'Totales');")
            objGeneral.ejecutaQuery("INSERT INTO modulos(IDModulo,Modulo)values(17,'Cierres caja');")
            objGeneral.ejecutaQuery("INSERT INTO modulos(IDModulo,Modulo)values(18,'Reporte ventas');")
            objGeneral.ejecutaQuery("INSERT INTO modulos(IDModulo,Modulo)values(19,'Reporte gráfico');")
        End If


        ' Seeds 38 rows that grant profiles 1 and 2 every flag on all 19 modules. IDPermiso equals
        ' the module id for profile 1 and the module id plus 19 for profile 2; for example,
        ' profile 2 on module 5 gets IDPermiso 24. A new module therefore needs a row for each
        ' profile, with fresh, unused IDPermiso values.
        If Not objGeneral.existeTabla("permiso_perfil") Then
            objGeneral.ejecutaQuery("CREATE TABLE [permiso_perfil] ([IDPermiso] int  NOT NULL PRIMARY KEY , [IDPerfil] int  NOT NULL , [IDModulo] INT NOT NULL,[Ver] tinyint , [Crear] tinyint , [Modificar] tinyint , [Eliminar] tinyint  );")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(1,1,1,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(2,1,2,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(3,1,3,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(4,1,4,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(5,1,5,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(6,1,6,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(7,1,7,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(8,1,8,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(9,1,9,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(10,1,10,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(11,1,11,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(12,1,12,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(13,1,13,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(14,1,14,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(15,1,15,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(16,1,16,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(17,1,17,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(18,1,18,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(19,1,19,1,1,1,1);")

            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(20,2,1,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(21,2,2,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(22,2,3,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(23,2,4,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(24,2,5,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(25,2,6,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(26,2,7,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(27,2,8,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(28,2,9,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(29,2,10,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(30,2,11,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(31,2,12,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(32,2,13,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(33,2,14,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(34,2,15,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(35,2,16,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(36,2,17,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(37,2,18,1,1,1,1);")
            objGeneral.ejecutaQuery("INSERT INTO permiso_perfil(IDPermiso,IDPerfil,IDModulo,Ver,Crear,Modificar,Eliminar)values(38,2,19,1,1,1,1);")
        End If

        ' Existing clients receive Estado 1 when this column is added.
        If Not objGeneral.existeColumna("clientes", "Estado") Then
            objGeneral.agregaColumna("clientes", "Estado", "tinyint", "1")
        End If

        ' Ten tables named M1 to M10 are created with IDEstado 1, which the next block seeds as
        ' 'Libre'. No foreign key links the two tables, so creating estado_mesa afterwards does
        ' not matter.
        If Not objGeneral.existeTabla("mesas") Then
            objGeneral.ejecutaQuery("CREATE TABLE [mesas] ([IDMesa] int  NOT NULL PRIMARY KEY IDENTITY(1,1),[IDEstado] int  NOT NULL , [Nombre] nvarchar(100)  NOT NULL);")
            objGeneral.ejecutaQuery("INSERT INTO mesas(IDEstado,Nombre)values(1,'M1');")
            objGeneral.ejecutaQuery("INSERT INTO mesas(IDEstado,Nombre)values(1,'M2');")
            objGeneral.ejecutaQuery("INSERT INTO mesas(IDEstado,Nombre)values(1,'M3');")
            objGeneral.ejecutaQuery("INSERT INTO mesas(IDEstado,Nombre)values(1,'M4');")
            objGeneral.ejecutaQuery("INSERT INTO mesas(IDEstado,Nombre)values(1,'M5');")
            objGeneral.ejecutaQuery("INSERT INTO mesas(IDEstado,Nombre)values(1,'M6');")
            objGeneral.ejecutaQuery("INSERT INTO mesas(IDEstado,Nombre)values(1,'M7');")
            objGeneral.ejecutaQuery("INSERT INTO mesas(IDEstado,Nombre)values(1,'M8');")

            objGeneral.ejecutaQuery("INSERT INTO mesas(IDEstado,Nombre)values(1,'M9');")
            objGeneral.ejecutaQuery("INSERT INTO mesas(IDEstado,Nombre)values(1,'M10');")

        End If

        If Not objGeneral.existeTabla("estado_mesa") Then
            objGeneral.ejecutaQuery("CREATE TABLE [estado_mesa] ([IDEstado] int  NOT NULL PRIMARY KEY, [Nombre] nvarchar(100)  NOT NULL);")
            objGeneral.ejecutaQuery("INSERT INTO estado_mesa(IDEstado,Nombre)values(1,'Libre');")
            objGeneral.ejecutaQuery("INSERT INTO estado_mesa(IDEstado,Nombre)values(2,'Ocupada');")
            objGeneral.ejecutaQuery("INSERT INTO estado_mesa(IDEstado,Nombre)values(3,'La cuenta');")
            objGeneral.ejecutaQuery("INSERT INTO estado_mesa(IDEstado,Nombre)values(4,'Desactivado');")
        End If

        ' Detail rows are grouped by IDAtencion and have no primary key of their own, so one
        ' atencion can hold several product lines.
        If Not objGeneral.existeTabla("detalle_atencion") Then
            objGeneral.ejecutaQuery("CREATE TABLE [detalle_atencion] ([IDAtencion] int  NOT NULL ,[IDProducto] int  NOT NULL , [Cantidad] real  NOT NULL,[Precio] real  NOT NULL,[Subtotal] real  NOT NULL,[Descuento] real  NOT NULL, [Total] real  NOT NULL );")

        End If

        ' The atencion id is generated by IDENTITY, and detail rows and the ventas.IDAtencion
        ' column below refer to it.
        If Not objGeneral.existeTabla("atenciones") Then
            objGeneral.ejecutaQuery("CREATE TABLE [atenciones] ([IDAtencion] int  NOT NULL PRIMARY KEY IDENTITY(1,1),[IDCliente] int  NOT NULL , [IDMesa] int  NOT NULL , [IDUsuario] int  NOT NULL,[FechaInicio] datetime,[FechaFin] datetime, [Propina] real  NOT NULL,[TotalSPropina] real  NOT NULL);")
        End If

        ' Existing sales get IDAtencion 0, which no row in atenciones can have, because its ids
        ' start at 1.
        If Not objGeneral.existeColumna("ventas", "IDAtencion") Then
            objGeneral.agregaColumna("ventas", "IDAtencion", "int", "0")
        End If

        ' Each row links a product to one of its components, with a quantity and a unit.
        If Not objGeneral.existeTabla("productos_compuestos") Then
            objGeneral.ejecutaQuery("CREATE TABLE [productos_compuestos] ([IDCompuesto] int  NOT NULL PRIMARY KEY IDENTITY(1,1),[IDProducto] int  NOT NULL , [IDProductoCompuesto] int  NOT NULL , [Cantidad] real  NOT NULL,[Unidad] NVARCHAR(50)  NOT NULL);")

        End If

        ' Both product flags default to 0, so existing products start as neither composite nor
        ' input.
        If Not objGeneral.existeColumna("productos", "Compuesto") Then
            objGeneral.agregaColumna("productos", "Compuesto", "tinyint", "0")
        End If
        If Not objGeneral.existeColumna("productos", "Insumo") Then
            objGeneral.agregaColumna("productos", "Insumo", "tinyint", "0")
        End If
        ' This runs after the block that creates ingreso_salida_rapida, so new databases get the
        ' column too. Rows that already exist are set to 'stock'.
        If Not objGeneral.existeColumna("ingreso_salida_rapida", "Concepto") Then
            objGeneral.agregaColumna("ingreso_salida_rapida", "Concepto", "nvarchar(100)", "stock")

        End If
       
      

    End Sub
End Class
