''' <summary>Jobs 5 to 13: the tab "Editar Tabla".</summary>
Public Class TestsEstructura
    Inherits PruebaBD

    ''' <summary>Connects and opens the tab "Editar Tabla" on clientes.</summary>
    Private Sub EditarClientes()
        Conectar()
        f.TabControl1.SelectedIndex = 1
    End Sub

    ''' <summary>The rows of dgvIndex that hold an index, as name|fields.</summary>
    Private Function Indices() As String()
        Return f.dgvIndex.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow AndAlso r.Cells(0).Value IsNot Nothing) _
            .Select(Function(r) CStr(r.Cells(0).Value & "|" & r.Cells(1).Value)).ToArray()
    End Function

    Private Function Columnas(tabla As String) As List(Of String)
        Return Lista("SHOW COLUMNS FROM " & BD & "." & tabla)
    End Function

    <Fact>
    Public Sub Estructura_campos_e_indices_con_sus_campos_unidos()
        EditarClientes()
        Assert.Equal({"id", "nombre", "ciudad"}, f.dgvT.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value))
        Assert.Equal({"PRIMARY|id", "nom_ciu|nombre,ciudad"}, Indices())
        ' A table whose every index has one column still shows its last index.
        f.cbTablas.SelectedIndex = 1
        f.TabControl1.SelectedIndex = 1
        Assert.Equal({"PRIMARY|id"}, Indices())
    End Sub

    <Fact>
    Public Sub Nueva_tabla_con_tipo_elegido_insertar_fila_y_grabar()
        EditarClientes()
        f.btNuevaTabla.PerformClick()
        Dim t = f.dgvT
        Assert.Equal({"PRIMARY|id"}, Indices())
        ' Moving to another cell keeps the seeded field.
        t.CurrentCell = t(1, 1)
        Assert.Equal({"id", "bigint", "20", "auto_increment"}, {t(0, 0).Value, t(1, 0).Value, t(2, 0).Value, t(3, 0).Value})
        t.BeginEdit(True)
        CType(t.EditingControl, ComboBox).SelectedItem = "varchar"
        t.EndEdit()
        t(0, 1).Value = "nombre"
        Assert.Equal({"50", "''"}, {t(2, 1).Value, t(3, 1).Value})
        ' Insert on the selected second row adds a blank row above it.
        t.CurrentCell = t(0, 1)
        t.EndEdit()
        t.Focus()
        GetType(frmAdminBD).GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New Message(), Keys.Insert})
        Assert.Null(t(0, 1).Value)
        Assert.Equal("nombre", t(0, 2).Value)
        t(0, 1).Value = "alta"
        t(1, 1).Value = "date"
        f.txtNombreTabla.Text = "nueva"
        Assert.Equal({"Tabla Creada"}, Responder(Sub() f.btGrabarTabla.PerformClick()))
        Assert.Equal({"id", "alta", "nombre"}, Columnas("nueva"))
        Assert.Contains("nueva", f.cbTablas.Items.Cast(Of String))
    End Sub
End Class
