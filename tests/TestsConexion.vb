''' <summary>Jobs 1 to 4: start, connect, browse a table and run SQL.</summary>
Public Class TestsConexion
    Inherits PruebaBD

    <Fact>
    Public Sub Inicio_con_y_sin_argumento()
        ' The argument is split on commas into server, database, port, user and password, in that
        ' order.
        Abrir("srv,bd,3307,usu,clave")
        Assert.Equal({"srv", "bd", "3307", "usu", "clave"}, {f.txtServidor.Text, f.txtBD.Text, f.txtPuerto.Text, f.txtUsuario.Text, f.txtContraseña.Text})
        ' Abrir replaces f without closing it, and Dispose closes only the last form, so the first
        ' form is closed here before a second one is opened.
        f.Close()
        Abrir()
        ' With no argument the form falls back to localhost, port 3306 and user root, and leaves
        ' the database and password empty.
        Assert.Equal({"localhost", "", "3306", "root", ""}, {f.txtServidor.Text, f.txtBD.Text, f.txtPuerto.Text, f.txtUsuario.Text, f.txtContraseña.Text})
    End Sub

    <Fact>
    Public Sub Conectar_lista_las_tablas_y_muestra_la_primera()
        ' A ; or = in the password is part of it.
        Sql("CREATE USER prueba_clave@localhost IDENTIFIED BY 'a;b=c'")
        Try
            Sql("GRANT ALL ON " & BD & ".* TO prueba_clave@localhost")
            Conectar("localhost," & BD & ",3306,prueba_clave,a;b=c")
            ' The tables are listed alphabetically, so index 0 is clientes and index 1 is
            ' facturas.
            Assert.Equal({"clientes", "facturas"}, f.cbTablas.Items.Cast(Of Object).Select(Function(t) t.ToString()))
            Assert.Equal("clientes", f.cbTablas.Text)
            ' Column 0 holds id, so column 1 of the first row is the nombre of the first seeded
            ' row.
            Assert.Equal("Ana", f.dgv.Item(1, 0).Value)
            ' The label counts the shown rows, which here are the two seeded ones.
            Assert.Equal("2", f.lbSeleccionados.Text)
        Finally
            ' The user belongs to the server rather than to the database, so Dispose does not
            ' remove it, and it is dropped here even when an assert fails.
            Sql("DROP USER prueba_clave@localhost")
        End Try
    End Sub

    <Fact>
    Public Sub Conectar_con_contraseña_erronea_lo_avisa()
        ' A wrong password and a port that is not a number must both end in the same message.
        For Each argumento In {"localhost," & BD & ",3306,root,mala", "localhost," & BD & ",abc,root,"}
            Dim textos = Responder(Sub() Conectar(argumento))
            Assert.Equal("No se ha podido establecer la conexión con la base de datos.", textos(0))
            ' After a failed connection no table is listed.
            Assert.Empty(f.cbTablas.Items)
        Next
    End Sub

    <Fact>
    Public Sub Elegir_tabla_muestra_sus_registros_hasta_el_limite()
        Conectar()
        ' The limit is set first, so the query run when the table changes is cut to one row.
        f.txtLimite.Text = "1"
        f.cbTablas.SelectedIndex = 1
        Assert.Equal("SELECT * from facturas", f.txtSQL.Text)
        Assert.Equal("total", f.dgv.Columns(1).Name)
        f.cbTablas.SelectedIndex = 0
        ' Going back to clientes with a limit of 1 shows only Ana, not both seeded rows.
        Assert.Equal("1", f.lbSeleccionados.Text)
        Assert.Equal("Ana", f.dgv.Item(1, 0).Value)
    End Sub

    <Fact>
    Public Sub Ejecutar_SQL_de_insercion()
        Conectar()
        f.txtSQL.Text = "INSERT INTO clientes (nombre) VALUES ('Eva')"
        ' Exactly one message box is expected, and it confirms the insertion.
        Assert.Equal({"Comando Ejecutado"}, Responder(Sub() f.btEjecutarSQL.PerformClick()))
        ' Ordering by id puts Eva last, because auto_increment gives her id 3.
        Assert.Equal({"Ana", "Luis", "Eva"}, Lista("SELECT nombre FROM " & BD & ".clientes ORDER BY id"))
    End Sub

    <Fact>
    Public Sub Ejecutar_SQL_comandos_consultas_limite_y_errores()
        Conectar()
        For Each texto In {"update clientes set ciudad = 'Lugo'", "Delete FROM clientes WHERE id = 2", "alter table clientes add edad int"}
            f.txtSQL.Text = texto
            Assert.Equal({"Comando Ejecutado"}, Responder(Sub() f.btEjecutarSQL.PerformClick()))
        Next
        ' The update set every city to Lugo, and the delete left only id 1, so a single value
        ' remains.
        Assert.Equal({"Lugo"}, Lista("SELECT ciudad FROM " & BD & ".clientes"))
        Assert.Contains("edad", Lista("SHOW COLUMNS FROM " & BD & ".clientes"))

        ' Only text that begins with SELECT gets the LIMIT of Mostrar.
        f.txtLimite.Text = "1"
        f.txtSQL.Text = "SHOW TABLES"
        ' A statement that returns rows raises no message box.
        Assert.Empty(Responder(Sub() f.btEjecutarSQL.PerformClick()))
        ' A second row is shown even though the limit is 1, which shows that no LIMIT was added to
        ' SHOW.
        Assert.Equal("facturas", f.dgv(0, 1).Value)

        ' Enter in a Mostrar with no digit: the message, 100, then the query runs.
        f.txtSQL.Text = "SELECT * FROM clientes"
        f.txtLimite.Text = "abc"
        f.txtLimite.Focus()
        ' OnKeyUp is protected, so it is called by reflection to act as Enter released in
        ' txtLimite.
        Dim textos = Responder(Sub() GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txtLimite, {New KeyEventArgs(Keys.Enter)}))
        Assert.Equal({"Debes escribir un número"}, textos)
        Assert.Equal("100", f.txtLimite.Text)
        ' One row is shown because the earlier delete left clientes with a single row, not because
        ' of the limit.
        Assert.Equal("1", f.lbSeleccionados.Text)

        ' A statement shorter than six characters runs too.
        f.txtSQL.Text = "DO 1"
        Assert.Empty(Responder(Sub() f.btEjecutarSQL.PerformClick()))

        f.txtSQL.Text = "SELECT * FROM noexiste"
        ' Single requires exactly one message, and the server's error names the missing table.
        Assert.Contains("noexiste", Responder(Sub() f.btEjecutarSQL.PerformClick()).Single())
    End Sub
End Class
