Imports System.Collections.ObjectModel
Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices
Imports MySql.Data.MySqlClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests: makes the database prueba_admin with clientes (PRIMARY and nom_ciu on
''' nombre,ciudad, two rows) and facturas (PRIMARY only) before each test, and drops it after.
''' </summary>
Public MustInherit Class PruebaBD
    Implements IDisposable
    Protected Const BD As String = "prueba_admin"
    Protected f As frmAdminBD
    Private ReadOnly reloj As New Timer With {.Interval = 50}
    Private ReadOnly textos As New List(Of String)
    Private ReadOnly pulsados As New HashSet(Of FileDialog)
    Private respuesta As DialogResult = DialogResult.OK
    Private archivo As String

    Public Sub New()
        Sql("DROP DATABASE IF EXISTS " & BD)
        Sql("CREATE DATABASE " & BD)
        Sql("CREATE TABLE " & BD & ".clientes (id bigint auto_increment PRIMARY KEY, nombre varchar(50), ciudad varchar(50), INDEX nom_ciu (nombre, ciudad))")
        Sql("CREATE TABLE " & BD & ".facturas (id bigint auto_increment PRIMARY KEY, total decimal(13,2))")
        Sql("INSERT INTO " & BD & ".clientes (nombre, ciudad) VALUES (@p0, @p1), (@p2, @p3)", "Ana", "Lugo", "Luis", "Vigo")
        AddHandler reloj.Tick, AddressOf Reloj_Tick
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        reloj.Stop()
        If f IsNot Nothing Then f.Close()
        Sql("DROP DATABASE IF EXISTS " & BD)
    End Sub

    ''' <summary>Runs SQL on the server, values as parameters @p0, @p1 ...</summary>
    Protected Shared Function Sql(texto As String, ParamArray valores() As Object) As DataTable
        Using cn As New MySqlConnection("Server=localhost;Port=3306;User Id=root;Password=")
            Dim cmd As New MySqlCommand(texto, cn)
            For i As Integer = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            Dim t As New DataTable
            Call New MySqlDataAdapter(cmd).Fill(t)
            Return t
        End Using
    End Function

    ''' <summary>The first column of each row that the SQL gives.</summary>
    Protected Shared Function Lista(texto As String, ParamArray valores() As Object) As List(Of String)
        Return Sql(texto, valores).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()).ToList()
    End Function

    ''' <summary>Shows the form as the program starts it, with these command-line arguments.</summary>
    Protected Sub Abrir(ParamArray argumentos() As String)
        GetType(ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .SetValue(Global.WindowsApplication1.My.MyProject.Application, New ReadOnlyCollection(Of String)(argumentos))
        f = New frmAdminBD()
        reloj.Start()
        f.Show()
    End Sub

    Protected Sub Conectar(Optional argumento As String = "localhost," & BD & ",3306,root,")
        Abrir(argumento)
        f.btConectar.PerformClick()
    End Sub

    ''' <summary>A private field of the object, declared on its type or on a base type.</summary>
    Private Shared Function Campo(objeto As Object, nombre As String) As Object
        Dim tipo = objeto.GetType()
        Do While tipo.GetField(nombre, BindingFlags.NonPublic Or BindingFlags.Instance) Is Nothing
            tipo = tipo.BaseType
        Loop
        Return tipo.GetField(nombre, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(objeto)
    End Function

    ''' <summary>
    ''' Ticks while the form is open: answers every message box with respuesta, recording its text,
    ''' and a file dialog of the form with archivo, so that no modal window blocks a test.
    ''' </summary>
    Private Sub Reloj_Tick(sender As Object, e As EventArgs)
        For Each v As Form In Application.OpenForms.Cast(Of Form).ToList()
            If v.GetType().Name = "MessageBoxForm" Then
                textos.Add(Campo(v, "msgbox_text"))
                v.DialogResult = respuesta
                Return
            End If
        Next
        ' The button is clicked once, after this tick, so that the tick can answer a message box
        ' that the dialog shows.
        For Each d As FileDialog In {f.ofd, f.dlgSave}
            If d IsNot Nothing AndAlso CType(Campo(d, "form"), Form).Visible AndAlso pulsados.Add(d) Then
                CType(Campo(d, "fileNameComboBox"), ComboBox).Text = archivo
                f.BeginInvoke(New Action(AddressOf CType(Campo(d, "openSaveButton"), Button).PerformClick))
            End If
        Next
    End Sub

    ''' <summary>Runs accion with these answers; gives the texts of the message boxes in order.</summary>
    Protected Function Responder(accion As Action, Optional respuesta As DialogResult = DialogResult.OK, Optional archivo As String = Nothing) As List(Of String)
        textos.Clear()
        pulsados.Clear()
        Me.respuesta = respuesta
        Me.archivo = archivo
        Try
            accion()
        Finally
            Me.respuesta = DialogResult.OK
        End Try
        Return textos.ToList()
    End Function
End Class
