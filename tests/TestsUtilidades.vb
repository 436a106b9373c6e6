Imports System.ComponentModel
Imports System.IO

''' <summary>
''' Jobs 14 to 19: the tab Utilidades writes Dumpea.bat, which Mono cannot start (Process.Start
''' raises Win32Exception), and closing the form deletes it.
''' </summary>
Public Class TestsUtilidades
    Inherits PruebaBD

    ''' <summary>
    ''' This file in the temp folder is the name that Responder types into the form's file dialogs.
    ''' </summary>
    Private ReadOnly archivo As String = Path.Combine(Path.GetTempPath(), "copia_prueba.sql")
    ''' <summary>
    ''' Dumpea.bat is written in the current directory, where Bat reads it.
    ''' </summary>
    Private ReadOnly lote As String = Path.Combine(Environment.CurrentDirectory, "Dumpea.bat")
    ''' <summary>
    ''' This is the connection part expected in the batch lines when the user is root with an empty
    ''' password.
    ''' </summary>
    Private Const Conexion As String = " -u""root"" --host=""localhost"" --port=""3306"""

    Public Sub New()
        ' The file is created empty so that an open dialog can accept its name.
        File.WriteAllText(archivo, "")
    End Sub

    ''' <summary>Connects, opens Utilidades and picks the tools under D:\mysql\bin\.</summary>
    Private Sub Utilidades()
        Conectar()
        f.TabControl1.SelectedIndex = 2
        f.opMySQL.Checked = True
        ' Index 1 of cbUnidadMysql gives the tools under D:\mysql\bin.
        f.cbUnidadMysql.SelectedIndex = 1
    End Sub

    Private Function Bat() As String()
        Return File.ReadAllLines(lote)
    End Function

    <Fact>
    Public Sub Dumpear_base_de_datos_entrecomilla_cada_valor()
        ' Split on commas, the user is u"s%r\ and the password is a"b%c;d=e\, which exercises
        ' quotes, percent signs and backslashes.
        Abrir("localhost," & BD & ",3306,u""s%r\,a""b%c;d=e\")
        f.TabControl1.SelectedIndex = 2
        f.opMySQL.Checked = True
        f.cbUnidadMysql.SelectedIndex = 1
        f.txtRutaDestino.Text = "E:\copias\Datos_lunes.SQL"
        ' The batch file is written before Process.Start fails, so its lines can still be checked.
        Assert.IsType(Of Win32Exception)(Record.Exception(Sub() f.btDumpearBD.PerformClick()))
        ' The password goes to an option file, which the client tools read as it was typed.
        Dim opciones = Bat()(0).Split(""""c)(3)
        ' In the batch text, the user u"s%r\ becomes u""s%%r\\: the quote is doubled, % is doubled
        ' and the backslash is doubled.
        Dim argumentos = " --defaults-extra-file=""" & opciones & """ -u""u""""s%%r\\"" --host=""localhost"" --port=""3306"" --databases ""prueba_admin"""
        Assert.Equal({"""D:\mysql\bin\mysqlcheck""" & argumentos & " --auto-repair",
                      """D:\mysql\bin\mysqldump""" & argumentos & " --add-drop-table > ""E:\copias\Datos_lunes.SQL"""}, Bat())
        ' my_print_defaults prints the client group of the option file the same way the tools read
        ' it.
        Dim leidas = Process.Start(New ProcessStartInfo("my_print_defaults", "--defaults-extra-file=" & opciones & " client") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd()
        Assert.Contains("--password=a""b%c;d=e\" & vbLf, leidas)
        f.Close()
        Assert.False(File.Exists(opciones))
    End Sub

    <Fact>
    Public Sub Dumpear_tabla_actual_al_archivo_elegido()
        Utilidades()
        f.opGestionADO.Checked = True
        ' Index 5 gives the tools under H:\gestionado\gestionadodb\bin.
        f.cbUnidadGestionADOdb.SelectedIndex = 5
        ' Deleting the file makes the saved path name a file that does not exist yet.
        File.Delete(archivo)
        Responder(Sub() Assert.IsType(Of Win32Exception)(Record.Exception(Sub() f.btDumpearTabla.PerformClick())), archivo:=archivo)
        ' A table dump names the database and then the table, and redirects the output to the
        ' chosen file.
        Assert.Equal({"""H:\gestionado\gestionadodb\bin\mysqldump""" & Conexion & " ""prueba_admin"" ""clientes"" > """ & archivo & """"}, Bat())
    End Sub

    <Fact>
    Public Sub Restaurar_tabla_desde_el_archivo_elegido()
        Utilidades()
        Responder(Sub() Assert.IsType(Of Win32Exception)(Record.Exception(Sub() f.btRestaurarTabla.PerformClick())), archivo:=archivo)
        ' A table restore feeds the file into mysql for the connected database.
        Assert.Equal({"""D:\mysql\bin\mysql""" & Conexion & " ""prueba_admin"" < """ & archivo & """"}, Bat())
    End Sub

    <Fact>
    Public Sub Restaurar_base_de_datos_solo_arranca_si_se_confirma()
        Utilidades()
        ' Answering No starts no process, so no exception is raised.
        Dim textos = Responder(Sub() Assert.Null(Record.Exception(Sub() f.btRestauraBD.PerformClick())), DialogResult.No, archivo)
        Assert.Equal({"Estas Seguro de Restaurar la Base de Datos (" & archivo & ")"}, textos)
        ' The batch line is written even though the answer was No.
        Assert.Equal({"""D:\mysql\bin\mysql""" & Conexion & " < """ & archivo & """"}, Bat())
        ' Answering Yes starts the process, which raises the exception.
        Responder(Sub() Assert.IsType(Of Win32Exception)(Record.Exception(Sub() f.btRestauraBD.PerformClick())), DialogResult.Yes, archivo)
    End Sub

    <Fact>
    Public Sub Sin_ruta_de_MySQL_avisa_y_no_escribe_ninguna_linea()
        Utilidades()
        ' With opMySQL unchecked, no tool folder is chosen.
        f.opMySQL.Checked = False
        For Each boton In {f.btDumpearBD, f.btDumpearTabla, f.btRestaurarTabla, f.btRestauraBD}
            ' The warning is expected to be the last message that the button shows.
            Assert.Equal("No existe ruta del MySQL. No se puede realizar la copia", Responder(Sub() boton.PerformClick(), archivo:=archivo).Last())
            ' Dumpea.bat exists but holds no lines.
            Assert.Empty(Bat())
        Next
    End Sub

    <Fact>
    Public Sub Crear_base_de_datos_y_conectarse_a_ella()
        Utilidades()
        f.txtNuevaBaseDeDatos.Text = BD & "_nueva"
        Try
            Assert.Equal({"B.D. Creada"}, Responder(Sub() f.btCrearDB.PerformClick()))
            Assert.Contains(BD & "_nueva", Lista("SHOW DATABASES"))
            ' After creating the database, the form connects to it.
            Assert.Equal(BD & "_nueva", f.txtBD.Text)
            Assert.Empty(f.cbTablas.Items)
            ' With no table, no field or index button is there to act on a missing row.
            f.TabControl1.SelectedIndex = 1
            For Each boton In {f.btAñadirCampo, f.btModificarCampo, f.btEliminarCampo, f.btNuevoIndice, f.btEliminarIndice}
                ' Each button is only clicked; the test requires that none of them throws with no
                ' table.
                boton.PerformClick()
            Next
        Finally
            ' Dispose drops only the main test database, so this one is dropped here.
            Sql("DROP DATABASE IF EXISTS " & BD & "_nueva")
        End Try
    End Sub

    <Fact>
    Public Sub Cerrar_borra_Dumpea()
        Utilidades()
        ' The exception is ignored; only the written batch file matters here.
        Record.Exception(Sub() f.btDumpearBD.PerformClick())
        Assert.True(File.Exists(lote))
        f.Close()
        ' Closing the form deletes Dumpea.bat.
        Assert.False(File.Exists(lote))
    End Sub
End Class
