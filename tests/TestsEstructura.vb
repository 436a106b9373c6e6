''' <summary>Jobs 5 to 13: the tab "Editar Tabla".</summary>
Public Class TestsEstructura
    Inherits PruebaBD

    ''' <summary>Connects and opens the tab "Editar Tabla" on clientes.</summary>
    Private Sub EditarClientes()
        Conectar()
        ' Tab index 1 is Editar Tabla; selecting it fills dgvT and dgvIndex for the current table.
        f.TabControl1.SelectedIndex = 1
    End Sub

    ''' <summary>The rows of dgvIndex that hold an index, as name|fields.</summary>
    Private Function Indices() As String()
        ' The spare new row and rows with an empty name are skipped; column 1 holds the index's
        ' fields joined with commas.
        Return f.dgvIndex.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow AndAlso r.Cells(0).Value IsNot Nothing) _
            .Select(Function(r) CStr(r.Cells(0).Value & "|" & r.Cells(1).Value)).ToArray()
    End Function

    Private Sub PulsarInsert()
        f.dgvT.Focus()
        ' ProcessCmdKey is protected, so it is invoked by reflection with an empty Message, as if
        ' Insert were pressed while dgvT has focus.
        GetType(frmAdminBD).GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New Message(), Keys.Insert})
    End Sub

    Private Function Columnas(tabla As String) As List(Of String)
        ' The first column of SHOW COLUMNS is the field name, in the table's column order.
        Return Lista("SHOW COLUMNS FROM " & BD & "." & tabla)
    End Function

    <Fact>
    Public Sub Estructura_campos_e_indices_con_sus_campos_unidos()
        EditarClientes()
        Assert.Equal({"id", "nombre", "ciudad"}, f.dgvT.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value))
        ' The server keeps one statistics row per column of nom_ciu, but the grid shows the index
        ' once, with nombre,ciudad joined.
        Assert.Equal({"PRIMARY|id", "nom_ciu|nombre,ciudad"}, Indices())
        ' A table whose every index has one column still shows its last index.
        f.cbTablas.SelectedIndex = 1
        ' The tab is selected again so that the structure of facturas is loaded.
        f.TabControl1.SelectedIndex = 1
        Assert.Equal({"PRIMARY|id"}, Indices())
    End Sub

    <Fact>
    Public Sub Nueva_tabla_con_tipo_elegido_insertar_fila_y_grabar()
        ' Insert does nothing in an empty grid, nor in the structure of a table.
        Abrir("localhost," & BD & ",3306,root,")
        f.TabControl1.SelectedIndex = 1
        ' The grid is still empty because nothing is connected yet, so Insert must do nothing.
        PulsarInsert()
        f.btConectar.PerformClick()
        f.TabControl1.SelectedIndex = 1
        f.dgvT.CurrentCell = f.dgvT(0, 1)
        PulsarInsert()
        ' Three fields of clientes plus the spare new row make 4, so Insert added no row to an
        ' existing table's structure.
        Assert.Equal(4, f.dgvT.RowCount)
        ' A new table starts seeded with an id field and a PRIMARY index on it.
        f.btNuevaTabla.PerformClick()
        Dim t = f.dgvT
        Assert.Equal({"PRIMARY|id"}, Indices())
        ' Moving to another cell keeps the seeded field.
        t.CurrentCell = t(1, 1)
        ' The seeded first row is id, bigint, length 20, auto_increment.
        Assert.Equal({"id", "bigint", "20", "auto_increment"}, {t(0, 0).Value, t(1, 0).Value, t(2, 0).Value, t(3, 0).Value})
        t.BeginEdit(True)
        ' The type is chosen through the cell's editing ComboBox, the way a user would pick it.
        CType(t.EditingControl, ComboBox).SelectedItem = "varchar"
        t.EndEdit()
        t(0, 1).Value = "nombre"
        ' Choosing varchar fills a length of 50 and a default of '' in that row.
        Assert.Equal({"50", "''"}, {t(2, 1).Value, t(3, 1).Value})
        ' Insert on the selected second row adds a blank row above it.
        t.CurrentCell = t(0, 1)
        ' The edit is committed first so that Insert acts on a settled current row.
        t.EndEdit()
        PulsarInsert()
        ' The blank row takes index 1 and pushes nombre down to index 2.
        Assert.Null(t(0, 1).Value)
        Assert.Equal("nombre", t(0, 2).Value)
        t(0, 1).Value = "alta"
        t(1, 1).Value = "date"
        ' An existing table is dropped only when the user agrees.
        f.txtNombreTabla.Text = "facturas"
        Assert.Equal({"Estas Seguro de Borrar la tabla (facturas)"}, Responder(Sub() f.btGrabarTabla.PerformClick(), DialogResult.No))
        ' Answering No leaves facturas with its own columns.
        Assert.Equal({"id", "total"}, Columnas("facturas"))
        f.txtNombreTabla.Text = "nueva"
        Assert.Equal({"Tabla Creada"}, Responder(Sub() f.btGrabarTabla.PerformClick()))
        ' The columns follow the grid rows in order: id, then the inserted alta, then nombre.
        Assert.Equal({"id", "alta", "nombre"}, Columnas("nueva"))
        ' Saving the new table also adds it to the table list.
        Assert.Contains("nueva", f.cbTablas.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub Anular_tabla_pregunta_y_la_borra()
        EditarClientes()
        ' Answering Yes to the question drops clientes.
        Assert.Equal({"Estas de Borrar la tabla (clientes)"}, Responder(Sub() f.btAnularTabla.PerformClick(), DialogResult.Yes))
        Assert.Equal({"facturas"}, Lista("SHOW TABLES FROM " & BD))
        ' The table list is refreshed to match the server.
        Assert.Equal({"facturas"}, f.cbTablas.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub Renombrar_tabla_pide_nombre_y_la_renombra()
        EditarClientes()
        f.btRenombraTabla.PerformClick()
        f.txtRenombrar.Text = ""
        ' An empty name gives a warning and renames nothing.
        Assert.Equal({"Tienes que escribir un nombre de tabla"}, Responder(Sub() f.btGrabarRenombrarTabla.PerformClick()))
        f.txtRenombrar.Text = "socios"
        f.btGrabarRenombrarTabla.PerformClick()
        ' SHOW TABLES lists alphabetically, so socios comes after facturas.
        Assert.Equal({"facturas", "socios"}, Lista("SHOW TABLES FROM " & BD))
        Assert.Equal({"facturas", "socios"}, f.cbTablas.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub Añadir_campo_pide_nombre_y_lo_añade_al_final()
        EditarClientes()
        f.btAñadirCampo.PerformClick()
        ' Saving with no field name typed gives a warning.
        Assert.Equal({"El nombre de campo es incorrecto"}, Responder(Sub() f.btGrabarNuevoCampo.PerformClick()))
        f.txtNombreCampo.Text = "telefono"
        f.btGrabarNuevoCampo.PerformClick()
        ' Row 3 is the fourth column, after id, nombre and ciudad, so the field was added at the
        ' end.
        Dim campo = Sql("SHOW COLUMNS FROM " & BD & ".clientes").Rows(3)
        ' Without other choices the field is varchar(50) with an empty default.
        Assert.Equal({"telefono", "varchar(50)", ""}, {campo("Field"), campo("Type"), campo("Default")})
        Assert.Equal("telefono", f.dgvT(0, 3).Value)
    End Sub

    <Fact>
    Public Sub Añadir_campo_posicion_y_valores_segun_el_tipo()
        EditarClientes()
        f.btAñadirCampo.PerformClick()
        f.cbTipoCampo.Text = "bigint"
        ' Each type fills its own length and default: bigint gives 20 and auto_increment.
        Assert.Equal({"20", "auto_increment"}, {f.txtLongitudCampo.Text, f.txtValorCampo.Text})
        f.cbTipoCampo.Text = "decimal"
        Assert.Equal({"13,2", "0"}, {f.txtLongitudCampo.Text, f.txtValorCampo.Text})
        f.txtNombreCampo.Text = "importe"
        ' Position 0 adds the field first, while position 1 adds it after the field named in
        ' cbCampos.
        f.cbPosicion.SelectedIndex = 0
        f.btGrabarNuevoCampo.PerformClick()
        f.cbTipoCampo.Text = "date"
        Assert.Equal({"", "Null"}, {f.txtLongitudCampo.Text, f.txtValorCampo.Text})
        f.txtNombreCampo.Text = "alta"
        f.cbPosicion.SelectedIndex = 1
        f.cbCampos.Text = "id"
        f.btGrabarNuevoCampo.PerformClick()
        ' importe was added first and alta after id, which gives this order.
        Assert.Equal({"importe", "id", "alta", "nombre", "ciudad"}, Columnas("clientes"))
        Assert.Equal("decimal(13,2)", Sql("SHOW COLUMNS FROM " & BD & ".clientes").Rows(0)("Type"))
    End Sub

    <Fact>
    Public Sub Modificar_campo_de_la_fila_elegida()
        EditarClientes()
        ' Row 1 of the structure is nombre.
        f.dgvT.CurrentCell = f.dgvT(0, 1)
        f.btModificarCampo.PerformClick()
        Assert.Equal("nombre", f.txtNombreCampo.Text)
        f.txtNombreCampo.Text = "apellido"
        f.txtLongitudCampo.Text = "80"
        f.btGrabarNuevoCampo.PerformClick()
        Assert.Equal({"id", "apellido", "ciudad"}, Columnas("clientes"))
        Assert.Equal("varchar(80)", Sql("SHOW COLUMNS FROM " & BD & ".clientes").Rows(1)("Type"))
        ' After saving the change, the structure grid is enabled again.
        Assert.True(f.dgvT.Enabled)
    End Sub

    <Fact>
    Public Sub Eliminar_campo_pregunta_y_lo_borra()
        EditarClientes()
        ' Row 2 of the structure is ciudad.
        f.dgvT.CurrentCell = f.dgvT(0, 2)
        Assert.Equal({"Estas Seguro de Borrar el Campo (ciudad)"}, Responder(Sub() f.btEliminarCampo.PerformClick(), DialogResult.Yes))
        Assert.Equal({"id", "nombre"}, Columnas("clientes"))
    End Sub

    <Fact>
    Public Sub Nuevo_indice_sobre_el_campo_elegido()
        EditarClientes()
        f.dgvT.CurrentCell = f.dgvT(0, 2)
        f.btNuevoIndice.PerformClick()
        ' The index takes both its name and its field from the chosen field.
        Assert.Equal({"ciudad", "ciudad"}, {f.txtNombreIndice.Text, f.txtCamposIndice.Text})
        f.btGrabarIndice.PerformClick()
        Assert.Contains("ciudad|ciudad", Indices())
        ' Saving the index hides the new-index group.
        Assert.False(f.grupoNuevoIndice.Visible)
    End Sub

    <Fact>
    Public Sub Eliminar_indice_pregunta_y_lo_borra()
        EditarClientes()
        ' A blank spare row names no index.
        f.dgvIndex.CurrentCell = f.dgvIndex(0, 2)
        Assert.Empty(Responder(Sub() f.btEliminarIndice.PerformClick(), DialogResult.Yes))
        f.dgvIndex.CurrentCell = f.dgvIndex(0, 1)
        Assert.Equal({"Estas Seguro de Borrar el Indice (nom_ciu)"}, Responder(Sub() f.btEliminarIndice.PerformClick(), DialogResult.Yes))
        Assert.Equal({"PRIMARY|id"}, Indices())
        ' Checking information_schema confirms that only PRIMARY is left on the server.
        Assert.Equal({"PRIMARY"}, Lista("SELECT DISTINCT index_name FROM information_schema.statistics WHERE table_schema = @p0 AND table_name = @p1", BD, "clientes"))
    End Sub

    <Fact>
    Public Sub Indices_con_nombre_PRIMARY_son_la_clave_primaria()
        ' The table starts with no index at all.
        Sql("CREATE TABLE " & BD & ".sinclave (codigo int, nombre varchar(20))")
        Conectar()
        f.cbTablas.Text = "sinclave"
        f.TabControl1.SelectedIndex = 1
        For Each nombre In {"primary_codigo", "idx_nombre"}
            f.btNuevoIndice.PerformClick()
            f.txtNombreIndice.Text = nombre
            ' The text after the underscore is the field, so primary_codigo gives codigo and
            ' idx_nombre gives nombre.
            f.txtCamposIndice.Text = nombre.Substring(nombre.IndexOf("_") + 1)
            f.btGrabarIndice.PerformClick()
        Next
        ' The index named primary_codigo became the primary key, which is shown as PRIMARY.
        Assert.Equal({"PRIMARY|codigo", "idx_nombre|nombre"}, Indices())
        ' Row 1 is deleted before row 0 so that row 0 still names PRIMARY when its turn comes.
        For Each fila In {1, 0}
            f.dgvIndex.CurrentCell = f.dgvIndex(0, fila)
            Responder(Sub() f.btEliminarIndice.PerformClick(), DialogResult.Yes)
        Next
        ' No index is left, not even the primary key.
        Assert.Empty(Sql("SHOW INDEX FROM " & BD & ".sinclave").Rows)
    End Sub

    <Fact>
    Public Sub Responder_No_deja_tabla_campo_e_indice()
        EditarClientes()
        f.dgvT.CurrentCell = f.dgvT(0, 1)
        ' A field and an index are selected so that each delete button has something to ask about.
        f.dgvIndex.CurrentCell = f.dgvIndex(0, 1)
        For Each boton In {f.btAnularTabla, f.btEliminarCampo, f.btEliminarIndice}
            ' Each button must ask exactly one question; answering No must change nothing.
            Assert.Single(Responder(Sub() boton.PerformClick(), DialogResult.No))
        Next
        Assert.Equal({"clientes", "facturas"}, Lista("SHOW TABLES FROM " & BD))
        Assert.Equal({"id", "nombre", "ciudad"}, Columnas("clientes"))
        Assert.Equal({"PRIMARY|id", "nom_ciu|nombre,ciudad"}, Indices())
        ' Three rows: one for PRIMARY and one for each of the two columns of nom_ciu.
        Assert.Equal(3, Sql("SHOW INDEX FROM " & BD & ".clientes").Rows.Count)
    End Sub
End Class
