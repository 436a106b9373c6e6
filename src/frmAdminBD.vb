' Administers a MySQL database from a Windows form: the user types server, database, port, user
' and password, connects, browses tables in a grid, runs SQL, edits table structure (fields,
' indexes, rename, drop, create) and backs up or restores with the MySQL command-line tools. All
' database work goes through the one connection cn opened by AbrirConexion, and the shared fields
' obTabla, obDatos, obComando and vSQL are reused by every handler, so each call replaces what the
' previous one left there. Table operations act on the name shown in cbTablas; SeleccionarTablas
' refills that list after each change, and selecting its first entry reloads the record grid
' through cbTablas_SelectedIndexChanged. Backup and restore write Dumpea.bat in the current
' directory with arguments quoted by ArgumentoLote, keep the password in a temporary option file
' from FicheroContraseña, and start the batch.
Imports System.IO
Imports MySql.Data.MySqlClient
Public Class frmAdminBD
#Region "CONEXION A MYSQL"
    Private cn As MySqlConnection 'Conexión con la base de datos
    ''' <summary>
    ''' Holds the result of the latest query; every loader replaces it with a new DataTable, so a
    ''' grid bound earlier keeps its own table while this field moves on.
    ''' </summary>
    Dim obTabla As DataTable
    ''' <summary>
    ''' Adapter of the latest query, rebuilt for each one; Fill runs the SQL text on cn.
    ''' </summary>
    Dim obDatos As MySqlDataAdapter
    ''' <summary>
    ''' Command of the latest statement that returns no rows (ALTER, DROP, CREATE and the like),
    ''' rebuilt before each use.
    ''' </summary>
    Dim obComando As MySqlCommand
    ''' <summary>
    ''' Statement text assembled by the structure handlers from the grids and text boxes before it
    ''' is run.
    ''' </summary>
    Dim vSQL As String
    ''' <summary>
    ''' dgv is first bound to this source's DataSource in Load; SeleccionarRegistros later binds dgv
    ''' straight to a DataTable.
    ''' </summary>
    Private BindingSource1 As New BindingSource()
    ''' <summary>
    ''' Stays empty until the first backup or restore; from then on the same temporary path is
    ''' rewritten each time.
    ''' </summary>
    Private vRutaContraseña As String = "" 'Fichero de opciones con la contraseña para Dumpea.bat

    'Abre la base de datos
    Public Sub AbrirConexion()
        ' Replaces cn with a connection built from the five text fields; on failure cn stays
        ' assigned but closed.
        Dim strConexion As New MySqlConnectionStringBuilder

        cn = New MySqlConnection
        Try
            'Inicializar la cadena de conexión
            ' The builder quotes each value, so a ; or = in the password stays part of it, and a
            ' port that is not a number fails like any other value that does not connect.
            strConexion.Server = txtServidor.Text
            strConexion.Database = txtBD.Text
            strConexion.Port = txtPuerto.Text
            strConexion.UserID = txtUsuario.Text
            strConexion.Password = txtContraseña.Text
            cn.ConnectionString = strConexion.ConnectionString
            'Intentamos abrir la base de datos
            cn.Open()

        Catch exc As Exception
            'Si se produjo un error, avisamos de que no se pudo conectar.
            MessageBox.Show("No se ha podido establecer la conexión con la base de datos.")
        End Try
    End Sub

    Private Sub frmAdminBD_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The backup and restore buttons write this file with the user name on its command lines,
        ' and the password to the file of FicheroContraseña; both are deleted when the form closes.
        Dim vRuta As String = Environment.CurrentDirectory & "\Dumpea.bat"
        'Al cerrar el programa, cerramos la conexión con la base de datos
        Try
            ' The empty Catch also covers cn being Nothing, when the form closes before any
            ' connect attempt.
            If cn.State = ConnectionState.Open Then cn.Close()
        Catch
        End Try
        If System.IO.File.Exists(vRuta) Then My.Computer.FileSystem.DeleteFile(vRuta)
        ' When no backup or restore has run, the path is empty, File.Exists returns False and
        ' nothing is deleted.
        If System.IO.File.Exists(vRutaContraseña) Then My.Computer.FileSystem.DeleteFile(vRutaContraseña)
    End Sub
#End Region

    'Devuelve el valor entre comillas para escribirlo como argumento en el fichero .bat
    Private Function ArgumentoLote(ByVal valor As String) As String
        ' Builds one quoted argument for a batch line. Backslashes are counted and written only
        ' once the next character is known: before a quote they are doubled and the quote becomes
        ' "", before a % they stay as they are and the % becomes %%, and at the end they are
        ' doubled so they cannot escape the closing quote. Traced: a\"b gives "a\\""b", and
        ' C:\dir\ gives "C:\dir\\".
        Dim sb As New System.Text.StringBuilder("""")
        Dim barras As Integer = 0
        ' Carriage returns and line feeds are dropped, so a value can never break a batch line in
        ' two.
        For Each c As Char In valor.Replace(vbCr, "").Replace(vbLf, "")
            If c = "\"c Then
                barras += 1
                Continue For
            End If
            If c = """"c Then
                sb.Append("\"c, barras * 2)
                sb.Append("""""")
            ElseIf c = "%"c Then
                sb.Append("\"c, barras)
                sb.Append("%%")
            Else
                sb.Append("\"c, barras)
                sb.Append(c)
            End If
            ' Any character other than a backslash ends the run, so only the backslashes directly
            ' before a quote, a % or the end are affected by the rules above.
            barras = 0
        Next
        ' Trailing backslashes are doubled here, because the closing quote follows directly.
        sb.Append("\"c, barras * 2)
        sb.Append(""""c)
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Writes the password to an option file of the MySQL client tools in the user's temporary
    ''' folder, so that it is on no line of Dumpea.bat nor on a command line; the tools read it
    ''' through --defaults-extra-file, which must come before their other options. Backslashes
    ''' and quotes are escaped inside the quoted value: a"b\ is written password="a\"b\\".
    ''' </summary>
    Private Function FicheroContraseña() As String
        ' GetTempFileName creates a uniquely named empty file on the first call only; later calls
        ' overwrite that same file, so a password changed in txtContraseña between backups is
        ' picked up.
        If vRutaContraseña = "" Then vRutaContraseña = Path.GetTempFileName()
        File.WriteAllText(vRutaContraseña, "[client]" & vbCrLf & "password=""" & txtContraseña.Text.Replace("\", "\\").Replace("""", "\""") & """" & vbCrLf)
        Return vRutaContraseña
    End Function

    Private Sub frmAdminBD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only the first command-line argument is read. It is split on commas into server,
        ' database, port, user and password, in that order, so it needs at least five parts, e.g.
        ' localhost,shop,3306,root,pw; extra parts are ignored.
        If My.Application.CommandLineArgs.Count > 0 Then
            Dim ArrArgumentos() As String = My.Application.CommandLineArgs(0).Split(","c)
            txtServidor.Text = ArrArgumentos(0)
            txtBD.Text = ArrArgumentos(1)
            txtPuerto.Text = ArrArgumentos(2)
            txtUsuario.Text = ArrArgumentos(3)
            txtContraseña.Text = ArrArgumentos(4)
        Else
            ' With no argument the form starts with a local server on port 3306, user root, no
            ' database and no password.
            txtServidor.Text = "localhost"
            txtBD.Text = ""
            txtPuerto.Text = "3306"
            txtUsuario.Text = "root"
            txtContraseña.Text = ""
        End If


        'TABLA--------------------------------
        With dgv
            .RowHeadersVisible = False
            .AllowUserToResizeRows = False
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Full-row, single selection; the records grid is read-only in practice because the
            ' SQL box is the only way to change data.
            .DataSource = BindingSource1.DataSource
        End With

        dgvT.AllowUserToResizeRows = False
        dgvIndex.RowHeadersVisible = False


        ' Setting cbUnidad raises its SelectedIndexChanged, which fills the default dump path. The
        ' drives are set before the tool folders below are looked for on them.
        cbUnidad.SelectedIndex = 0
        ' Picks the drives used below to look for the two tool folders.
        cbUnidadGestionADOdb.SelectedIndex = 0
        cbUnidadMysql.SelectedIndex = 0

        'Ubicación de B.D.
        If Directory.Exists(cbUnidadGestionADOdb.Text & "\gestionado\gestionadodb\bin\") And Directory.Exists("c:\mysql\bin\") Then
            opGestionADO.Checked = False
            opMySQL.Checked = False
        ElseIf Directory.Exists(cbUnidadGestionADOdb.Text & "\gestionado\gestionadodb\bin\") Then
            opGestionADO.Checked = True
            opMySQL.Checked = False
        ElseIf Directory.Exists(cbUnidadMysql.Text & "\mysql\bin\") Then
            opGestionADO.Checked = False
            opMySQL.Checked = True
        Else
            opGestionADO.Enabled = False
            opMySQL.Enabled = False
        End If
    End Sub

    Private Sub frmAdminBD_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Layout follows the form size: for an 800 x 600 form the tab control is 783 x 500 at (2,
        ' 50), the tool panel sits 30 pixels above its bottom, and dgv takes the height left above
        ' the panel, 500 minus the panel height minus 32.
        With TabControl1
            .Top = 50
            .Left = 2
            .Width = Me.Width - 17
            .Height = Me.Height - 100
        End With

        With PanelHerramientas
            .Left = 0
            .Top = TabControl1.Height - .Height - 30
            .Width = TabControl1.Width - 2
            lbAyuda.Width = .Width
            txtSQL.Width = .Width - 6
        End With

        With dgv
            .Top = 0
            .Left = 2
            .Width = TabControl1.Width - 7
            .Height = TabControl1.Height - PanelHerramientas.Height - 32
        End With

        With dgvT
            .Location = New Point(6, 70)
            .Height = TabControl1.Height - dgvT.Top - 30
        End With
    End Sub

    ''' <summary>
    ''' Lists the connected database's tables with SHOW TABLES and selects the first one, which
    ''' loads its rows; any error, including an unopened connection, is shown in a message box.
    ''' </summary>
    Private Sub SeleccionarTablas()

        Try
            ' The Items collection cannot be changed while the combo is bound, so binding is
            ' dropped before Clear.
            cbTablas.DataSource = Nothing
            obTabla = New DataTable
            obDatos = New MySqlDataAdapter("show tables", cn)
            obDatos.Fill(obTabla)
            cbTablas.Items.Clear()
            For Each fila As DataRow In obTabla.Rows
                ' SHOW TABLES returns a single column, the table name.
                cbTablas.Items.Add(fila(0))
            Next

            cbTablas.DropDownStyle = ComboBoxStyle.DropDownList
            If cbTablas.Items.Count > 0 Then
                ' Clear left SelectedIndex at -1, so this assignment raises SelectedIndexChanged
                ' and loads the first table.
                cbTablas.SelectedIndex = 0
            Else
                ' With no tables no selection event fires, so the previous database's columns are
                ' cleared here.
                dgv.Columns.Clear()
            End If

        Catch ex As Exception
            'Mostrar posible excepción
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub SeleccionarRegistros()
        Dim vLimite As String = ""

        ' Unbinding first leaves the grid empty when the query below fails.
        dgv.DataSource = Nothing
        ' LIMIT is added only to text beginning with SELECT, with no check for an existing LIMIT:
        ' SELECT * from t with 500 becomes SELECT * from t LIMIT 500.
        If txtSQL.Text.ToUpper.StartsWith("SELECT") And txtLimite.Text <> "" Then
            vLimite = " LIMIT " & txtLimite.Text
        End If

        Try
            obTabla = New DataTable
            ' The SQL box text runs as typed, plus the optional LIMIT.
            obDatos = New MySqlDataAdapter(txtSQL.Text & vLimite, cn)
            obDatos.Fill(obTabla)
            dgv.DataSource = obTabla
            ' RowCount includes the empty new-record row the grid shows for adding rows, so 10
            ' fetched rows give 11 grid rows and the label shows 10.
            lbSeleccionados.Text = dgv.RowCount - 1
        Catch ex As Exception
            'Mostrar posible excepción
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cbTablas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTablas.SelectedIndexChanged
        ' Selecting a table always replaces the SQL box with a full SELECT of it and shows the
        ' records tab.
        txtSQL.Text = "SELECT * from " & cbTablas.Text
        TabControl1.SelectedIndex = 0
        SeleccionarRegistros()
    End Sub

    Private Sub btEstructura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEstructura.Click
        dgv.DataSource = Nothing
        Try
            obTabla = New DataTable
            ' DESCRIBE returns one row per field: Field, Type, Null, Key, Default and Extra.
            obDatos = New MySqlDataAdapter("describe " & cbTablas.Text, cn)
            obDatos.Fill(obTabla)
            dgv.DataSource = obTabla
        Catch ex As Exception
            'Mostrar posible excepción
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Tab 0 holds records, tab 1 the structure editor and tab 2 the utilities; only tab 1 does
        ' work, reloading the structure of the selected table each time it is opened.
        If TabControl1.SelectedIndex = 0 Then
            btGrabarTabla.Visible = False
        ElseIf TabControl1.SelectedIndex = 1 Then
            txtNombreTabla.Text = ""
            btAnularTabla.Visible = True
            btRenombraTabla.Visible = True
            ' The field and index buttons act on a row of the structure, which a database with no
            ' tables does not have.
            btAñadirCampo.Visible = cbTablas.Items.Count > 0
            btEliminarCampo.Visible = cbTablas.Items.Count > 0
            btModificarCampo.Visible = cbTablas.Items.Count > 0
            btNuevoIndice.Visible = cbTablas.Items.Count > 0
            btEliminarIndice.Visible = cbTablas.Items.Count > 0
            txtNombreTabla.Visible = False
            grupoEjemplo.Visible = False
            grupoRenombrarTabla.Visible = False
            MostrarEstructuraTabla()
        ElseIf TabControl1.SelectedIndex = 2 Then
            ' Default dump name is the drive, then Datos_, the weekday name in the current culture
            ' and .SQL, e.g. C: on a Monday in English gives C:\Datos_Monday.SQL, so seven names
            ' recur each week and a later dump on the same weekday overwrites the earlier one.
            txtRutaDestino.Text = cbUnidad.Text & "\" & "Datos_" & String.Format("{0:dddd}", DateTime.Now) & ".SQL"
        End If
    End Sub
#Region "EDITAR TABLA"

    Private Sub MostrarEstructuraTabla()
        ' With no tables there is nothing to describe, and the grids keep what they showed.
        If cbTablas.Items.Count = 0 Then Exit Sub
        dgvT.DataSource = Nothing
        ' Columns are removed from last to first so the remaining indexes stay valid; unbinding
        ' alone does not remove the unbound columns added by btNuevaTabla.
        For i As Integer = dgvT.Columns.Count - 1 To 0 Step -1
            dgvT.Columns.Remove(dgvT.Columns(i))
        Next
        ' The structure view is read-only; changes go through the field and index buttons, which
        ' read the current row.
        dgvT.EditMode = DataGridViewEditMode.EditProgrammatically
        dgvT.RowHeadersVisible = False

        With dgvIndex
            For i As Integer = .Columns.Count - 1 To 0 Step -1
                .Columns.Remove(.Columns(i))
            Next
            .EditMode = DataGridViewEditMode.EditProgrammatically
            ' The index grid is unbound and filled by hand from SHOW INDEX below.
            .Columns.Add("NombreIndice", "Indice")
            .Columns.Add("NombreCampo", "Campos")
            .Columns(1).Width = 160
        End With
        Try
            obTabla = New DataTable
            obDatos = New MySqlDataAdapter("describe " & cbTablas.Text, cn)
            obDatos.Fill(obTabla)
            ' From here dgvT column 0 is the field name, which btEliminarCampo, btModificarCampo
            ' and btNuevoIndice read.
            dgvT.DataSource = obTabla
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Try

            obTabla = New DataTable
            obDatos = New MySqlDataAdapter("show index from " & cbTablas.Text, cn)
            obDatos.Fill(obTabla)
            ' SHOW INDEX returns one row per indexed column, Key_name in column 2 and Column_name
            ' in column 4. Adjacent rows with the same key name are merged, so the result relies
            ' on rows of one index being adjacent: (PRIMARY,id),(idx,a),(idx,b) gives PRIMARY | id
            ' and idx | a,b. RowCount is sized to the raw row count plus the new-record row, so
            ' spare rows stay blank.
            If obTabla.Rows.Count > 0 Then
                dgvIndex.RowCount = obTabla.Rows.Count + 1
                Dim FilaIndice As Integer = 0
                Dim FilaPrevia As Integer = 0
                Dim IndexAnt As String = ""
                Dim CamposActuales As String = ""
                For Each FilaDatos As DataRow In obTabla.Rows
                    ' FilaPrevia is 0 only on the first row, which seeds the running key so that its
                    ' column is not joined twice.
                    If FilaPrevia = 0 Then
                        IndexAnt = FilaDatos(2)
                        CamposActuales = FilaDatos(4)
                    End If
                    If IndexAnt <> FilaDatos(2) Then
                        dgvIndex.Item(0, FilaIndice).Value = IndexAnt
                        dgvIndex.Item(1, FilaIndice).Value = CamposActuales
                        FilaIndice += 1
                        IndexAnt = FilaDatos(2)
                        CamposActuales = FilaDatos(4)
                    Else
                        If FilaPrevia > 0 Then
                            CamposActuales = CamposActuales & "," & FilaDatos(4)
                        End If
                    End If
                    FilaPrevia = 1
                Next
                dgvIndex.Item(0, FilaIndice).Value = IndexAnt
                dgvIndex.Item(1, FilaIndice).Value = CamposActuales
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' Insert in dgvT adds an empty row above the current one, never above the first row, and
        ' only in the new-table grid: the structure view is bound to its DataTable, and an empty
        ' grid has no current row. The key is consumed even when nothing is inserted.
        If dgvT.Focused AndAlso keyData = Keys.Insert Then
            If dgvT.DataSource IsNot Nothing OrElse dgvT.CurrentRow Is Nothing Then Return True

            Dim Filaactual As Integer = dgvT.CurrentRow.Index
            If Filaactual > 0 Then
                dgvT.Rows.Insert(Filaactual, 1)
                dgvT.CurrentCell = dgvT.Rows(Filaactual).Cells(0)
            End If
            Return True
        End If
        ' Every other key, and Insert outside dgvT, gets the normal handling.
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' The combo editor gets this handler each time it is shown, once only, even when an earlier
    ''' edit left it attached; SelectedValueChanged removes it after one run, so a type choice sets
    ''' the defaults once per edit.
    ''' </summary>
    Private Sub dgvT_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvT.EditingControlShowing
        If e.Control.GetType() Is GetType(DataGridViewComboBoxEditingControl) Then
            Dim cbTipo As ComboBox = CType(e.Control, ComboBox)
            RemoveHandler cbTipo.SelectedValueChanged, AddressOf SelectedValueChanged
            AddHandler cbTipo.SelectedValueChanged, AddressOf SelectedValueChanged
        End If
    End Sub

    ''' <summary>
    ''' Runs when a type is picked in the new-table grid and fills Longitud (column 2) and Valor
    ''' (column 3) of the current row, e.g. varchar sets 50 and '' and decimal sets 13,2 and 0.
    ''' mediumtext matches no branch and leaves both cells as they were. btGrabarTabla later puts
    ''' column 2 in parentheses after the type and column 3 after default.
    ''' </summary>
    Private Sub SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim cbSender As ComboBox = CType(sender, ComboBox)
        Dim NumFilas As Integer = dgvT.CurrentCell.RowIndex
        If cbSender.Text = "bigint" Then
            dgvT(2, NumFilas).Value = "20"
            dgvT(3, NumFilas).Value = "auto_increment"
        ElseIf cbSender.Text = "smallint" Or cbSender.Text = "integer" Or cbSender.Text = "double" Then
            dgvT(2, NumFilas).Value = ""
            dgvT(3, NumFilas).Value = "0"
        ElseIf cbSender.Text = "decimal" Then
            dgvT(2, NumFilas).Value = "13,2"
            dgvT(3, NumFilas).Value = "0"
        ElseIf cbSender.Text = "char" Then
            dgvT(2, NumFilas).Value = "1"
            dgvT(3, NumFilas).Value = "''"
        ElseIf cbSender.Text = "varchar" Then
            dgvT(2, NumFilas).Value = "50"
            dgvT(3, NumFilas).Value = "''"
        ElseIf cbSender.Text = "text" Then
            dgvT(2, NumFilas).Value = ""
            dgvT(3, NumFilas).Value = "''"
        ElseIf cbSender.Text = "date" Or cbSender.Text = "datetime" Then
            dgvT(2, NumFilas).Value = ""
            dgvT(3, NumFilas).Value = "Null"
        End If
        ' Detached after one run, so scrolling through the list in a later edit does not keep
        ' overwriting values typed by hand.
        RemoveHandler cbSender.SelectedValueChanged, AddressOf SelectedValueChanged
    End Sub

    Private Sub btEjecutarSQL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEjecutarSQL.Click
        If txtSQL.Text = "" Then Exit Sub
        ' Text starting with INSERT, UPDATE, DELETE or ALTER (any case, no leading spaces) runs as
        ' a command that returns no rows; any other text, CREATE and DROP included, goes through
        ' SeleccionarRegistros and shows whatever rows come back, an empty grid if none.
        If Not txtSQL.Text.ToUpper.StartsWith("INSERT") And Not txtSQL.Text.ToUpper.StartsWith("UPDATE") And Not txtSQL.Text.ToUpper.StartsWith("DELETE") And Not txtSQL.Text.ToUpper.StartsWith("ALTER") Then
            SeleccionarRegistros()
        Else
            Try
                obComando = New MySqlCommand(txtSQL.Text, cn)
                obComando.ExecuteNonQuery()
                MessageBox.Show("Comando Ejecutado")
            Catch ex As Exception
                'Mostrar posible excepción
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds CREATE TABLE from the two new-table grids. With the seeded rows it produces CREATE
    ''' TABLE t (id bigint(20) auto_increment,PRIMARY KEY (id)) ENGINE=MyISAM;.
    ''' </summary>
    Private Sub btGrabarTabla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGrabarTabla.Click
        Dim ParemtesisLongitud As String = ""
        Dim vsqlAutoIncrement As String
        vSQL = "CREATE TABLE " + txtNombreTabla.Text + " ("
        ' RowCount - 2 stops before the grid's empty new-record row.
        For i As Integer = 0 To dgvT.RowCount - 2
            ' Valor decides the field's tail: auto_increment is written as the keyword, an empty
            ' cell gives default NULL, anything else gives default followed by the cell text, e.g.
            ' '' gives default ''.
            If dgvT.Item(3, i).Value = "auto_increment" Then
                vsqlAutoIncrement = "auto_increment"
            ElseIf dgvT.Item(3, i).Value = "" Then
                vsqlAutoIncrement = " default NULL"
            Else
                vsqlAutoIncrement = " default " & dgvT.Item(3, i).Value
            End If
            If dgvT.Item(2, i).Value = "" Then
                ParemtesisLongitud = ""
            Else
                ParemtesisLongitud = "(" & dgvT.Item(2, i).Value & ")"
            End If
            vSQL = vSQL & dgvT.Item(0, i).Value & " " & dgvT.Item(1, i).Value & ParemtesisLongitud & " " & vsqlAutoIncrement & ","
        Next
        Dim vIndex As String = ""
        ' Every index row is read, the new-record row included; rows with an empty name add
        ' nothing. PRIMARY in any case becomes PRIMARY KEY (cols); any other name becomes KEY
        ' name(cols).
        For i As Integer = 0 To dgvIndex.RowCount - 1
            If dgvIndex.Item(0, i).Value <> "" Then
                vIndex = dgvIndex.Item(0, i).Value
                If vIndex.ToUpper.Trim = "PRIMARY" Then
                    vSQL = vSQL & "PRIMARY KEY " & "(" & dgvIndex.Item(1, i).Value & "),"
                Else
                    vSQL = vSQL & "KEY " & vIndex & "(" & dgvIndex.Item(1, i).Value & "),"
                End If
            End If
        Next

        ' Every field and key clause ends in a comma; the last one is cut here before the closing
        ' parenthesis.
        vSQL = vSQL.Substring(0, vSQL.Length - 1)
        vSQL = vSQL + ") ENGINE=MyISAM;"

        Try
            ' An existing table with this name is dropped before the CREATE runs, once the user
            ' agrees to lose it; if the CREATE then fails, the old table is already gone.
            obComando = New MySqlCommand("SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = DATABASE() AND table_name = @tabla", cn)
            ' The name is passed as a parameter and looked up only in the connection's current
            ' database.
            obComando.Parameters.AddWithValue("@tabla", txtNombreTabla.Text)
            ' The prompt appears only when the table exists and defaults to No; when the table
            ' does not exist the DROP below finds nothing to remove.
            If obComando.ExecuteScalar() > 0 AndAlso MessageBox.Show("Estas Seguro de Borrar la tabla (" & txtNombreTabla.Text & ")", "REEMPLAZAR TABLA DE LA B.D.", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> MsgBoxResult.Yes Then Exit Sub
            obComando = New MySqlCommand("DROP TABLE IF EXISTS " & txtNombreTabla.Text, cn)
            obComando.ExecuteNonQuery()
            obComando = New MySqlCommand(vSQL, cn)
            obComando.ExecuteNonQuery()
            ' Refreshes the table list, which also selects the first table and shows its records.
            SeleccionarTablas()
            MessageBox.Show("Tabla Creada")
        Catch ex As Exception
            'Mostrar posible excepción
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Switches the structure tab to new-table mode: buttons that act on an existing table are
    ''' hidden, dgvT gets four unbound columns (name, type list, length, value) and a seeded id row,
    ''' and dgvIndex gets a PRIMARY index on id.
    ''' </summary>
    Private Sub btNuevaTabla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNuevaTabla.Click
        txtNombreTabla.Text = "nombre_nueva_tabla"
        txtNombreTabla.Visible = True
        btGrabarTabla.Visible = True
        btAnularTabla.Visible = False
        btRenombraTabla.Visible = False
        btAñadirCampo.Visible = False
        btEliminarCampo.Visible = False
        btModificarCampo.Visible = False
        btNuevoIndice.Visible = False
        btEliminarIndice.Visible = False
        grupoEjemplo.Visible = True

        txtNombreTabla.Visible = True

        Dim dgvCMBTipo As New DataGridViewComboBoxColumn
        With dgvCMBTipo
            .Width = 70
            .Items.Add("bigint")
            .Items.Add("smallint")
            .Items.Add("integer")
            .Items.Add("double")
            .Items.Add("decimal")
            .Items.Add("char")
            .Items.Add("varchar")
            .Items.Add("text")
            .Items.Add("mediumtext")
            .Items.Add("date")
            .Items.Add("datetime")

            .DataPropertyName = "Tipo"
            .HeaderText = "Tipo"
        End With
        With dgvT
            .RowHeadersVisible = True
            .DataSource = Nothing
            For i As Integer = .Columns.Count - 1 To 0 Step -1
                .Columns.Remove(.Columns(i))
            Next
            .Columns.Add("NombreCampo", "Nombre del Campo")
            .Columns(0).Width = 150
            .Columns.Add(dgvCMBTipo)
            .Columns.Add("Longitud", "Longitud")
            .Columns.Add("Valor", "Valor")
            ' Two rows: the seeded id row plus the grid's new-record row, which btGrabarTabla
            ' skips.
            .RowCount = 2
            .Item(0, 0).Value = "id"
            .Item(1, 0).Value = "bigint"
            .Item(2, 0).Value = "20"
            .Item(3, 0).Value = "auto_increment"
            ' Cells open for editing as soon as they are entered, unlike the read-only structure
            ' view; with DataSource now Nothing, Insert in ProcessCmdKey can add rows.
            .EditMode = DataGridViewEditMode.EditOnEnter
        End With

        With dgvIndex
            For i As Integer = .Columns.Count - 1 To 0 Step -1
                .Columns.Remove(.Columns(i))
            Next
            .Columns.Add("NombreIndice", "Indice")
            .Columns.Add("NombreCampo", "Campos")
            .Columns(0).Width = 160
            .RowCount = 2
            .Item(0, 0).Value = "PRIMARY"
            .Item(1, 0).Value = "id"
            .EditMode = DataGridViewEditMode.EditOnEnter
        End With
    End Sub
#Region "ESTRUCTURA TABLAS"
    Private Sub btAnularTabla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAnularTabla.Click
        ' The default button is No, so Enter alone never drops the table.
        If MessageBox.Show("Estas de Borrar la tabla (" & cbTablas.Text & ")", "ELIMINAR TABLA DE LA B.D.", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> MsgBoxResult.Yes Then Exit Sub

        Try
            obComando = New MySqlCommand("DROP table " & cbTablas.Text, cn)
            obComando.ExecuteNonQuery()
            ' The list is reloaded and the first remaining table selected.
            SeleccionarTablas()
        Catch ex As Exception
            'Mostrar posible excepción
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btRenombraTabla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRenombraTabla.Click
        ' Only shows the rename box; btGrabarRenombrarTabla runs the rename.
        grupoRenombrarTabla.Location = New Point(3, 0)
        grupoRenombrarTabla.Visible = True
        txtRenombrar.Text = "nuevo_nombre_tabla"
    End Sub

    Private Sub btAñadirCampo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAñadirCampo.Click
        ' The same group serves adding and modifying; btGrabarNuevoCampo reads the caption set
        ' here to pick ADD over CHANGE COLUMN.
        With grupoAñadirCampo
            .Location = New Point(3, 0)
            .Text = "NUEVO CAMPO"
            .Visible = True
        End With
        lbNombre.Text = "NOMBRE CAMPO"
        cbTipoCampo.SelectedIndex = 6
        ' Set after the type, so the length is 50 even when the type change just filled another
        ' default.
        txtLongitudCampo.Text = 50
        ' Index 2 is neither FIRST (0) nor AFTER (1), so by default the field is added with no
        ' position clause.
        cbPosicion.SelectedIndex = 2

        LlenarComboCampos()
        txtNombreCampo.Focus()

    End Sub

    ''' <summary>
    ''' Fills cbCampos with the table's field names for the AFTER position. It has no Try of its
    ''' own, so a failing DESCRIBE throws to the caller.
    ''' </summary>
    Private Sub LlenarComboCampos()
        obTabla = New DataTable
        obDatos = New MySqlDataAdapter("describe " & cbTablas.Text, cn)
        obDatos.Fill(obTabla)
        cbCampos.Items.Clear()
        For Each fila As DataRow In obTabla.Rows
            cbCampos.Items.Add(fila(0))
        Next
        cbCampos.SelectedIndex = 0
    End Sub

    Private Sub btCerrarAñadirCampo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCerrarAñadirCampo.Click
        ' Undoes what btModificarCampo changed: the grid is enabled again and the position list is
        ' shown.
        dgvT.Enabled = True
        cbPosicion.Visible = True
        grupoAñadirCampo.Visible = False
    End Sub

    Private Sub cbPosicion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPosicion.SelectedIndexChanged
        ' Only AFTER (index 1) needs a field to follow, so the field list is shown only then.
        If cbPosicion.SelectedIndex = 1 Then
            cbCampos.Visible = True
            cbCampos.SelectedIndex = 0
        Else
            cbCampos.Visible = False
        End If
    End Sub

    Private Sub cbTipoCampo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTipoCampo.SelectedIndexChanged
        ' Each type sets its default length and value and whether they may be edited, e.g. decimal
        ' gives 13,2 and 0 and leaves both editable; any type not listed gets no length and a
        ' value of 0.
        If cbTipoCampo.Text = "bigint" Then
            txtLongitudCampo.Text = "20"
            txtLongitudCampo.Enabled = False
            txtValorCampo.Text = "auto_increment"
            txtValorCampo.Enabled = False
        ElseIf cbTipoCampo.Text = "char" Then
            txtLongitudCampo.Text = "1"
            txtLongitudCampo.Enabled = True
            txtValorCampo.Text = "''"
            txtValorCampo.Enabled = True
        ElseIf cbTipoCampo.Text = "varchar" Then
            txtLongitudCampo.Text = "50"
            txtLongitudCampo.Enabled = True
            txtValorCampo.Text = "''"
            txtValorCampo.Enabled = True
        ElseIf cbTipoCampo.Text = "text" Then
            txtLongitudCampo.Text = ""
            txtLongitudCampo.Enabled = False
            txtValorCampo.Text = "''"
            txtValorCampo.Enabled = False
        ElseIf cbTipoCampo.Text = "decimal" Then
            txtLongitudCampo.Text = "13,2"
            txtLongitudCampo.Enabled = True
            txtValorCampo.Text = 0
            txtValorCampo.Enabled = True
        ElseIf cbTipoCampo.Text = "date" Or cbTipoCampo.Text = "datetime" Then
            txtLongitudCampo.Text = ""
            txtLongitudCampo.Enabled = False
            txtValorCampo.Text = "Null"
            txtValorCampo.Enabled = False
        Else
            txtLongitudCampo.Text = ""
            txtLongitudCampo.Enabled = False
            txtValorCampo.Text = 0
            txtValorCampo.Enabled = True
        End If
    End Sub

    Private Sub btGrabarNuevoCampo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGrabarNuevoCampo.Click

        If txtNombreCampo.Text = "" Then
            MessageBox.Show("El nombre de campo es incorrecto")
            txtNombreCampo.Focus()
            Exit Sub
        End If


        ' Example in add mode: table t, field precio, decimal, length 13,2, value 0, position
        ' AFTER nombre builds ALTER TABLE t ADD precio decimal(13,2) default 0 AFTER nombre.
        Dim vsqlValor As String = ""
        Dim vsqlLongitud As String = ""
        Dim vsqlNombreCampoPrevio As String = ""
        ' An empty value adds no default clause, and an empty length no parentheses.
        If txtValorCampo.Text <> "" Then vsqlValor = " default " & txtValorCampo.Text
        If txtLongitudCampo.Text = "" Then
            vsqlLongitud = ""
        Else
            vsqlLongitud = "(" & txtLongitudCampo.Text & ")"
        End If

        If grupoAñadirCampo.Text = "NUEVO CAMPO" Then
            If cbPosicion.SelectedIndex = 0 Then
                vsqlNombreCampoPrevio = " FIRST"
            ElseIf cbPosicion.SelectedIndex = 1 Then
                vsqlNombreCampoPrevio = " AFTER " & cbCampos.Text
            End If
            vSQL = "ALTER TABLE " & cbTablas.Text & " ADD " & txtNombreCampo.Text & " " & cbTipoCampo.Text & vsqlLongitud & vsqlValor & vsqlNombreCampoPrevio
            Try
                obComando = New MySqlCommand(vSQL, cn)
                obComando.ExecuteNonQuery()
                MostrarEstructuraTabla()
                LlenarComboCampos()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            ' The old name comes from the current dgvT row, which cannot move while the group is
            ' open because btModificarCampo disabled the grid. Example: old nombre, new
            ' nombre_cliente, varchar, 50, '' gives ALTER TABLE t CHANGE COLUMN nombre
            ' nombre_cliente varchar(50) default ''.
            vSQL = "ALTER TABLE " & cbTablas.Text & " CHANGE COLUMN " & dgvT.Item(0, dgvT.CurrentCell.RowIndex).Value & " " & txtNombreCampo.Text & " " & cbTipoCampo.Text & vsqlLongitud & vsqlValor
            Try
                obComando = New MySqlCommand(vSQL, cn)
                obComando.ExecuteNonQuery()
                MostrarEstructuraTabla()
                ' In modify mode a successful change closes the group; in add mode it stays open
                ' for another field with a refreshed field list.
                dgvT.Enabled = True
                cbPosicion.Visible = True
                grupoAñadirCampo.Visible = False
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If

    End Sub

    Private Sub btEliminarCampo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEliminarCampo.Click
        ' Uses the field name in column 0 of the current structure row; the default button is No.
        If MessageBox.Show("Estas Seguro de Borrar el Campo (" & dgvT.CurrentRow.Cells(0).Value & ")", "ELIMINAR CAMPO DE LA TABLA", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> MsgBoxResult.Yes Then Exit Sub
        vSQL = "ALTER TABLE " & cbTablas.Text & " DROP " & dgvT.CurrentRow.Cells(0).Value
        Try
            obComando = New MySqlCommand(vSQL, cn)
            obComando.ExecuteNonQuery()
            MostrarEstructuraTabla()
            LlenarComboCampos()
        Catch ex As Exception
            'Mostrar posible excepción
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btCerrarRenombrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCerrarRenombrar.Click
        grupoRenombrarTabla.Visible = False
    End Sub

    Private Sub btGrabarRenombrarTabla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGrabarRenombrarTabla.Click
        If txtRenombrar.Text = "" Then
            MessageBox.Show("Tienes que escribir un nombre de tabla")
            txtRenombrar.Focus()
            Exit Sub
        End If

        Try
            ' After the rename the list is reloaded and its first table selected, which need not
            ' be the renamed one.
            obComando = New MySqlCommand("ALTER TABLE " & cbTablas.Text & " RENAME TO " & txtRenombrar.Text, cn)
            obComando.ExecuteNonQuery()
            SeleccionarTablas()
        Catch ex As Exception
            'Mostrar posible excepción
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btConectar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConectar.Click
        'Abrimos la conexión
        Try
            ' The empty Catch also covers the first click, when cn is still Nothing.
            If cn.State = ConnectionState.Open Then cn.Close()
        Catch
        End Try
        AbrirConexion()

        ' Runs whether or not the open succeeded; a failure there is reported by its own Catch.
        SeleccionarTablas()
    End Sub

    Private Sub dgvT_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvT.CellDoubleClick
        ' A double click on a structure row opens the same modify box as the button.
        btModificarCampo_Click(sender, e)
    End Sub

    Private Sub btModificarCampo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btModificarCampo.Click
        With grupoAñadirCampo
            .Location = New Point(3, 0)
            .Text = "MODIFICAR CAMPO"
            .Visible = True
        End With
        lbNombre.Text = "NUEVO NOMBRE DE CAMPO"

        ' Only the name is taken from the row; type and length are reset below, so the field's
        ' current type has to be chosen again.
        txtNombreCampo.Text = dgvT.Item(0, dgvT.CurrentCell.RowIndex).Value
        cbPosicion.Visible = False
        ' Keeps the current row fixed on the field being changed until the box is closed.
        dgvT.Enabled = False
        cbTipoCampo.SelectedIndex = 6
        txtLongitudCampo.Text = 50
        cbPosicion.SelectedIndex = 2
        LlenarComboCampos()
        txtNombreCampo.Focus()
    End Sub
#End Region

    Private Sub btNuevoIndice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNuevoIndice.Click
        With grupoNuevoIndice
            .Location = New Point(559, 3)
            .Visible = True
        End With

        grupoEjemplo.Visible = True

        ' Both boxes start with the current field's name, which suits a single-column index named
        ' after its field.
        txtNombreIndice.Text = dgvT.CurrentRow.Cells(0).Value
        txtCamposIndice.Text = dgvT.CurrentRow.Cells(0).Value
        txtNombreIndice.Focus()
    End Sub

    Private Sub btCerrarGrupoIndice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCerrarGrupoIndice.Click
        grupoNuevoIndice.Visible = False
        grupoEjemplo.Visible = False
    End Sub

    Private Sub btGrabarIndice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGrabarIndice.Click
        Dim vsqlIndexPrimaryKey As String = ""
        ' A name whose first seven characters are PRIMARY in any case adds a primary key with no
        ' name; any other name adds a named index. The length test keeps Substring(0, 7) from
        ' throwing on shorter names. Example: idx_nombre with columns nombre,apellido gives ALTER
        ' TABLE t ADD INDEX idx_nombre (nombre,apellido).
        If txtNombreIndice.Text.Length > 6 Then
            If txtNombreIndice.Text.ToUpper.Substring(0, 7) = "PRIMARY" Then
                vsqlIndexPrimaryKey = " ADD PRIMARY KEY"
            Else
                vsqlIndexPrimaryKey = " ADD INDEX " & txtNombreIndice.Text
            End If
        Else
            vsqlIndexPrimaryKey = " ADD INDEX " & txtNombreIndice.Text
        End If

        vSQL = "ALTER TABLE " & cbTablas.Text & vsqlIndexPrimaryKey & " (" & txtCamposIndice.Text & ")"

        Try
            obComando = New MySqlCommand(vSQL, cn)
            obComando.ExecuteNonQuery()
            MostrarEstructuraTabla()
            grupoNuevoIndice.Visible = False
            grupoEjemplo.Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btEliminarIndice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEliminarIndice.Click
        ' A blank spare row of the grid names no index.
        If dgvIndex.CurrentRow.Cells(0).Value Is Nothing Then Exit Sub
        If MessageBox.Show("Estas Seguro de Borrar el Indice (" & dgvIndex.CurrentRow.Cells(0).Value & ")", "ELIMINAR INDICE DE LA TABLA", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> MsgBoxResult.Yes Then Exit Sub
        ' Same PRIMARY test as btGrabarIndice; SHOW INDEX names the primary key PRIMARY, which
        ' gives DROP PRIMARY KEY.
        If dgvIndex.CurrentRow.Cells(0).Value.Length > 6 Then
            If dgvIndex.CurrentRow.Cells(0).Value.ToUpper.Substring(0, 7) = "PRIMARY" Then
                vSQL = "ALTER TABLE " & cbTablas.Text & " DROP PRIMARY KEY"
            Else
                vSQL = "ALTER TABLE " & cbTablas.Text & " DROP INDEX " & dgvIndex.CurrentRow.Cells(0).Value
            End If
        Else
            vSQL = "ALTER TABLE " & cbTablas.Text & " DROP INDEX " & dgvIndex.CurrentRow.Cells(0).Value
        End If
        Try
            obComando = New MySqlCommand(vSQL, cn)
            obComando.ExecuteNonQuery()
            MostrarEstructuraTabla()
        Catch ex As Exception
            'Mostrar posible excepción
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region "UTILIDADES"

    ''' <summary>
    ''' Writes two batch lines, a mysqlcheck --auto-repair of the database and then a mysqldump of
    ''' it with --databases and --add-drop-table into the destination file, and starts the batch.
    ''' </summary>
    Private Sub btDumpearBD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDumpearBD.Click
        Dim vpassword As String = ""
        Dim vRuta As String = Environment.CurrentDirectory & "\Dumpea.bat"
        Dim vRutaBin As String
        ' The path is written back to the box with é and á replaced, e.g. a Spanish weekday name
        ' such as sábado in the default name becomes sabado.
        txtRutaDestino.Text = txtRutaDestino.Text.Replace("é", "e")
        txtRutaDestino.Text = txtRutaDestino.Text.Replace("á", "a")

        ' The batch is opened and truncated before the tool folder is known; with no folder it is
        ' closed empty and nothing runs.
        Dim swFich As New System.IO.StreamWriter(vRuta, False)
        If opGestionADO.Checked Then
            vRutaBin = cbUnidadGestionADOdb.Text & "\gestionado\gestionadodb\bin\"
        ElseIf opMySQL.Checked Then
            vRutaBin = cbUnidadMysql.Text & "\mysql\bin\"
        Else
            MessageBox.Show("No existe ruta del MySQL. No se puede realizar la copia")
            swFich.Close()
            Exit Sub
        End If

        ' The option file goes directly after the program name, before the other options; with an
        ' empty password no option file is written and no password option is passed.
        If txtContraseña.Text <> "" Then vpassword = " --defaults-extra-file=" & ArgumentoLote(FicheroContraseña())
        Dim vLinea1 As String = ArgumentoLote(vRutaBin & "mysqlcheck") & vpassword & " -u" & ArgumentoLote(txtUsuario.Text) & " --host=" & ArgumentoLote(txtServidor.Text) & " --port=" & ArgumentoLote(txtPuerto.Text) & " --databases " & ArgumentoLote(txtBD.Text) & " --auto-repair"
        Dim vLinea2 As String = ArgumentoLote(vRutaBin & "mysqldump") & vpassword & " -u" & ArgumentoLote(txtUsuario.Text) & " --host=" & ArgumentoLote(txtServidor.Text) & " --port=" & ArgumentoLote(txtPuerto.Text) & " --databases " & ArgumentoLote(txtBD.Text) & " --add-drop-table > " & ArgumentoLote(txtRutaDestino.Text)
        swFich.WriteLine(vLinea1)
        swFich.WriteLine(vLinea2)
        swFich.Close()

        ' Starting the batch returns at once; the check and dump run in their own console without
        ' being awaited.
        Process.Start(vRuta)
    End Sub

    Private Sub cbUnidad_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUnidad.SelectedIndexChanged
        ' Same default name as when tab 2 is opened, rebuilt whenever the drive changes.
        txtRutaDestino.Text = cbUnidad.Text & "\" & "Datos_" & String.Format("{0:dddd}", DateTime.Now) & ".SQL"
    End Sub

    Private Sub btDumpearTabla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDumpearTabla.Click
        Dim vpassword = ""
        Dim vArchivo As String
        Dim vRutaBin As String
        ' A new dialog each time, with the selected table's name as the suggested file name.
        dlgSave = New SaveFileDialog() ' Configuro el cuadro para guardar archivos           

        ' Indica que solo se mostrarán los archivos
        ' con extensión *.sql o *.txt

        dlgSave.Filter = "Archivos SQL (*.SQL)|*.sql|" + _
              "Archivos de Texto (*.txt)|*.txt"

        ' Titulo del cuadro
        dlgSave.Title = "Guarda como archivo SQL o TXT"

        ' Archivo que se guardará
        dlgSave.FileName = cbTablas.Text

        ' Pregunto si se seleccionó algún archivo y lo guardo
        If dlgSave.ShowDialog = DialogResult.OK Then
            vArchivo = dlgSave.FileName
        Else
            Exit Sub
        End If

        'Dumpear la tabla:
        Dim vRuta As String = Environment.CurrentDirectory & "\Dumpea.bat"

        Dim swFich As New System.IO.StreamWriter(vRuta, False)
        If opGestionADO.Checked Then
            vRutaBin = cbUnidadGestionADOdb.Text & "\gestionado\gestionadodb\bin\"
        ElseIf opMySQL.Checked Then
            vRutaBin = cbUnidadMysql.Text & "\mysql\bin\"
        Else
            MessageBox.Show("No existe ruta del MySQL. No se puede realizar la copia")
            swFich.Close()
            Exit Sub
        End If
        If txtContraseña.Text <> "" Then vpassword = " --defaults-extra-file=" & ArgumentoLote(FicheroContraseña())
        ' Without --databases, mysqldump with a database and a table name dumps only that table,
        ' with no CREATE DATABASE or USE line.
        Dim vLinea1 As String = ArgumentoLote(vRutaBin & "mysqldump") & vpassword & " -u" & ArgumentoLote(txtUsuario.Text) & " --host=" & ArgumentoLote(txtServidor.Text) & " --port=" & ArgumentoLote(txtPuerto.Text) & " " & ArgumentoLote(txtBD.Text) & " " & ArgumentoLote(cbTablas.Text) & " > " & ArgumentoLote(vArchivo)
        swFich.WriteLine(vLinea1)
        swFich.Close()

        Process.Start(vRuta)
    End Sub

    Private Sub btRestaurarTabla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRestaurarTabla.Click
        Dim vpassword As String = ""
        Dim vArchivo As String
        Dim vRutaBin As String
        ofd.Filter = "Archivos SQL (*.SQL)|*.sql|" + _
                  "Archivos de Texto (*.txt)|*.txt"
        ' Cleared so the previous choice is not offered again.
        ofd.FileName = ""
        ' Pregunto si se seleccionó algún archivo
        If ofd.ShowDialog = DialogResult.OK Then
            vArchivo = ofd.FileName
        Else
            Exit Sub
        End If

        'Restaurar la tabla:
        Dim vRuta As String = Environment.CurrentDirectory & "\Dumpea.bat"
        Dim swFich As New System.IO.StreamWriter(vRuta, False)
        If opGestionADO.Checked Then
            vRutaBin = cbUnidadGestionADOdb.Text & "\gestionado\gestionadodb\bin\"
        ElseIf opMySQL.Checked Then
            vRutaBin = cbUnidadMysql.Text & "\mysql\bin\"
        Else
            MessageBox.Show("No existe ruta del MySQL. No se puede realizar la copia")
            swFich.Close()
            Exit Sub
        End If
        If txtContraseña.Text <> "" Then vpassword = " --defaults-extra-file=" & ArgumentoLote(FicheroContraseña())
        ' The database is named on the command line, so statements in the file that have no USE
        ' run in it.
        Dim vLinea1 As String = ArgumentoLote(vRutaBin & "mysql") & vpassword & " -u" & ArgumentoLote(txtUsuario.Text) & " --host=" & ArgumentoLote(txtServidor.Text) & " --port=" & ArgumentoLote(txtPuerto.Text) & " " & ArgumentoLote(txtBD.Text) & " < " & ArgumentoLote(vArchivo)
        swFich.WriteLine(vLinea1)
        swFich.Close()

        Process.Start(vRuta)
    End Sub

    Private Sub btRestauraBD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRestauraBD.Click
        Dim vpassword As String = ""
        Dim vArchivo As String
        Dim vRutaBin As String
        ofd.Filter = "Archivos SQL (*.SQL)|*.sql|" + _
                  "Archivos de Texto (*.txt)|*.txt"
        ofd.FileName = ""

        ' Pregunta si se seleccionó algún archivo
        If ofd.ShowDialog = DialogResult.OK Then
            vArchivo = ofd.FileName
        Else
            Exit Sub
        End If

        'Restaurar la base de datos:
        Dim vRuta As String = Environment.CurrentDirectory & "\Dumpea.bat"
        Dim swFich As New System.IO.StreamWriter(vRuta, False)
        If opGestionADO.Checked Then
            vRutaBin = cbUnidadGestionADOdb.Text & "\gestionado\gestionadodb\bin\"
        ElseIf opMySQL.Checked Then
            vRutaBin = cbUnidadMysql.Text & "\mysql\bin\"
        Else
            MessageBox.Show("No existe ruta del MySQL. No se puede realizar la copia")
            swFich.Close()
            Exit Sub
        End If
        If txtContraseña.Text <> "" Then vpassword = " --defaults-extra-file=" & ArgumentoLote(FicheroContraseña())
        ' No database is named, so the file must select its own, as dumps made with --databases
        ' do.
        Dim vLinea1 As String = ArgumentoLote(vRutaBin & "mysql") & vpassword & " -u" & ArgumentoLote(txtUsuario.Text) & " --host=" & ArgumentoLote(txtServidor.Text) & " --port=" & ArgumentoLote(txtPuerto.Text) & " < " & ArgumentoLote(vArchivo)
        swFich.WriteLine(vLinea1)
        swFich.Close()

        ' Asked after the batch is written; answering No leaves the batch written but not started.
        If MessageBox.Show("Estas Seguro de Restaurar la Base de Datos (" & vArchivo & ")", "SE ELIMINARAN LOS DATOS ACTUALES", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) <> MsgBoxResult.Yes Then Exit Sub
        Process.Start(vRuta)
    End Sub

    Private Sub txtLimite_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLimite.KeyUp
        ' Enter reruns the SQL box, so the new limit applies at once.
        If e.KeyCode = Keys.Enter Then
            btEjecutarSQL.Focus()
            btEjecutarSQL_Click(sender, e)
        End If
    End Sub

    Private Sub txtLimite_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLimite.LostFocus
        If txtLimite.Text = "" Then
            Exit Sub
        End If

        ' Only text with no digit at all is rejected and reset to 100, e.g. abc; text such as 5x
        ' passes and goes into the LIMIT clause as typed.
        If txtLimite.Text.IndexOfAny("0123456789") = -1 Then
            MessageBox.Show("Debes escribir un número")
            txtLimite.Text = 100
            txtLimite.Focus()
        End If

    End Sub

    Private Sub btCrearDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCrearDB.Click
        Try
            ' Runs on the current connection, so a server must already be connected. On success
            ' the new database becomes the one in txtBD and btConectar_Click reconnects to it and
            ' lists its tables, none yet.
            obComando = New MySqlCommand("CREATE DATABASE " & txtNuevaBaseDeDatos.Text, cn)
            obComando.ExecuteNonQuery()
            MessageBox.Show("B.D. Creada")
            txtBD.Text = txtNuevaBaseDeDatos.Text
            btConectar_Click(sender, e)
        Catch ex As Exception
            'Mostrar posible excepción
            MessageBox.Show(ex.Message)
        End Try

    End Sub
#End Region
End Class
