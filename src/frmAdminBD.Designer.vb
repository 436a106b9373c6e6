<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdminBD
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtBD = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtServidor = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtUsuario = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtContraseña = New System.Windows.Forms.TextBox()
        Me.cbTablas = New System.Windows.Forms.ComboBox()
        Me.btEstructura = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PanelHerramientas = New System.Windows.Forms.Panel()
        Me.txtLimite = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btEjecutarSQL = New System.Windows.Forms.Button()
        Me.txtSQL = New System.Windows.Forms.TextBox()
        Me.lbSeleccionados = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbAyuda = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.grupoNuevoIndice = New System.Windows.Forms.GroupBox()
        Me.btCerrarGrupoIndice = New System.Windows.Forms.Button()
        Me.btGrabarIndice = New System.Windows.Forms.Button()
        Me.txtCamposIndice = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtNombreIndice = New System.Windows.Forms.TextBox()
        Me.grupoRenombrarTabla = New System.Windows.Forms.GroupBox()
        Me.btGrabarRenombrarTabla = New System.Windows.Forms.Button()
        Me.btCerrarRenombrar = New System.Windows.Forms.Button()
        Me.txtRenombrar = New System.Windows.Forms.TextBox()
        Me.grupoAñadirCampo = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.btGrabarNuevoCampo = New System.Windows.Forms.Button()
        Me.txtValorCampo = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lb = New System.Windows.Forms.Label()
        Me.txtLongitudCampo = New System.Windows.Forms.TextBox()
        Me.cbTipoCampo = New System.Windows.Forms.ComboBox()
        Me.cbCampos = New System.Windows.Forms.ComboBox()
        Me.btCerrarAñadirCampo = New System.Windows.Forms.Button()
        Me.cbPosicion = New System.Windows.Forms.ComboBox()
        Me.lbNombre = New System.Windows.Forms.Label()
        Me.txtNombreCampo = New System.Windows.Forms.TextBox()
        Me.btAñadirCampo = New System.Windows.Forms.Button()
        Me.btRenombraTabla = New System.Windows.Forms.Button()
        Me.grupoEjemplo = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dgvIndex = New System.Windows.Forms.DataGridView()
        Me.btAnularTabla = New System.Windows.Forms.Button()
        Me.btNuevaTabla = New System.Windows.Forms.Button()
        Me.btGrabarTabla = New System.Windows.Forms.Button()
        Me.txtNombreTabla = New System.Windows.Forms.TextBox()
        Me.dgvT = New System.Windows.Forms.DataGridView()
        Me.btEliminarCampo = New System.Windows.Forms.Button()
        Me.btModificarCampo = New System.Windows.Forms.Button()
        Me.btNuevoIndice = New System.Windows.Forms.Button()
        Me.btEliminarIndice = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtNuevaBaseDeDatos = New System.Windows.Forms.TextBox()
        Me.btCrearDB = New System.Windows.Forms.Button()
        Me.btRestauraBD = New System.Windows.Forms.Button()
        Me.btRestaurarTabla = New System.Windows.Forms.Button()
        Me.btDumpearTabla = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtRutaDestino = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cbUnidad = New System.Windows.Forms.ComboBox()
        Me.btDumpearBD = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbUnidadMysql = New System.Windows.Forms.ComboBox()
        Me.cbUnidadGestionADOdb = New System.Windows.Forms.ComboBox()
        Me.opMySQL = New System.Windows.Forms.RadioButton()
        Me.opGestionADO = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btConectar = New System.Windows.Forms.Button()
        Me.txtPuerto = New System.Windows.Forms.TextBox()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.PanelHerramientas.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.grupoNuevoIndice.SuspendLayout()
        Me.grupoRenombrarTabla.SuspendLayout()
        Me.grupoAñadirCampo.SuspendLayout()
        Me.grupoEjemplo.SuspendLayout()
        CType(Me.dgvIndex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtBD
        '
        Me.txtBD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBD.Location = New System.Drawing.Point(196, 25)
        Me.txtBD.Name = "txtBD"
        Me.txtBD.Size = New System.Drawing.Size(178, 21)
        Me.txtBD.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Servidor"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(379, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Puerto"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(193, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Base de Datos"
        '
        'txtServidor
        '
        Me.txtServidor.Location = New System.Drawing.Point(12, 26)
        Me.txtServidor.Name = "txtServidor"
        Me.txtServidor.Size = New System.Drawing.Size(178, 20)
        Me.txtServidor.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(423, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Usuario"
        '
        'txtUsuario
        '
        Me.txtUsuario.Location = New System.Drawing.Point(423, 26)
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(67, 20)
        Me.txtUsuario.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(493, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Contraseña"
        '
        'txtContraseña
        '
        Me.txtContraseña.Location = New System.Drawing.Point(496, 26)
        Me.txtContraseña.Name = "txtContraseña"
        Me.txtContraseña.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtContraseña.Size = New System.Drawing.Size(98, 20)
        Me.txtContraseña.TabIndex = 4
        '
        'cbTablas
        '
        Me.cbTablas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTablas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTablas.FormattingEnabled = True
        Me.cbTablas.Location = New System.Drawing.Point(691, 26)
        Me.cbTablas.Name = "cbTablas"
        Me.cbTablas.Size = New System.Drawing.Size(178, 23)
        Me.cbTablas.TabIndex = 39
        '
        'btEstructura
        '
        Me.btEstructura.Location = New System.Drawing.Point(1040, 23)
        Me.btEstructura.Name = "btEstructura"
        Me.btEstructura.Size = New System.Drawing.Size(65, 20)
        Me.btEstructura.TabIndex = 43
        Me.btEstructura.Text = "Estructura "
        Me.btEstructura.UseVisualStyleBackColor = True
        Me.btEstructura.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 50)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(861, 379)
        Me.TabControl1.TabIndex = 46
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgv)
        Me.TabPage1.Controls.Add(Me.PanelHerramientas)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(853, 353)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Tabla"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'PanelHerramientas
        '
        Me.PanelHerramientas.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PanelHerramientas.Controls.Add(Me.txtLimite)
        Me.PanelHerramientas.Controls.Add(Me.Label9)
        Me.PanelHerramientas.Controls.Add(Me.btEjecutarSQL)
        Me.PanelHerramientas.Controls.Add(Me.txtSQL)
        Me.PanelHerramientas.Controls.Add(Me.lbSeleccionados)
        Me.PanelHerramientas.Controls.Add(Me.Label7)
        Me.PanelHerramientas.Controls.Add(Me.Label6)
        Me.PanelHerramientas.Controls.Add(Me.lbAyuda)
        Me.PanelHerramientas.Location = New System.Drawing.Point(3, 209)
        Me.PanelHerramientas.Name = "PanelHerramientas"
        Me.PanelHerramientas.Size = New System.Drawing.Size(435, 138)
        Me.PanelHerramientas.TabIndex = 30
        '
        'txtLimite
        '
        Me.txtLimite.Location = New System.Drawing.Point(9, 91)
        Me.txtLimite.Name = "txtLimite"
        Me.txtLimite.Size = New System.Drawing.Size(50, 20)
        Me.txtLimite.TabIndex = 47
        Me.txtLimite.Text = "500"
        Me.txtLimite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 79)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 13)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Mostrar"
        '
        'btEjecutarSQL
        '
        Me.btEjecutarSQL.Location = New System.Drawing.Point(65, 86)
        Me.btEjecutarSQL.Name = "btEjecutarSQL"
        Me.btEjecutarSQL.Size = New System.Drawing.Size(97, 29)
        Me.btEjecutarSQL.TabIndex = 44
        Me.btEjecutarSQL.Text = "Ejecutar SQL"
        Me.btEjecutarSQL.UseVisualStyleBackColor = True
        '
        'txtSQL
        '
        Me.txtSQL.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSQL.Location = New System.Drawing.Point(3, 0)
        Me.txtSQL.Multiline = True
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSQL.Size = New System.Drawing.Size(426, 80)
        Me.txtSQL.TabIndex = 43
        '
        'lbSeleccionados
        '
        Me.lbSeleccionados.AutoSize = True
        Me.lbSeleccionados.Location = New System.Drawing.Point(251, 94)
        Me.lbSeleccionados.Name = "lbSeleccionados"
        Me.lbSeleccionados.Size = New System.Drawing.Size(13, 13)
        Me.lbSeleccionados.TabIndex = 42
        Me.lbSeleccionados.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(168, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 13)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "Seleccionados"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(0, 13)
        Me.Label6.TabIndex = 31
        '
        'lbAyuda
        '
        Me.lbAyuda.BackColor = System.Drawing.Color.DimGray
        Me.lbAyuda.ForeColor = System.Drawing.Color.White
        Me.lbAyuda.Location = New System.Drawing.Point(3, 118)
        Me.lbAyuda.Name = "lbAyuda"
        Me.lbAyuda.Size = New System.Drawing.Size(242, 20)
        Me.lbAyuda.TabIndex = 28
        Me.lbAyuda.Text = "Ayuda"
        Me.lbAyuda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.grupoNuevoIndice)
        Me.TabPage2.Controls.Add(Me.grupoRenombrarTabla)
        Me.TabPage2.Controls.Add(Me.grupoAñadirCampo)
        Me.TabPage2.Controls.Add(Me.btAñadirCampo)
        Me.TabPage2.Controls.Add(Me.btRenombraTabla)
        Me.TabPage2.Controls.Add(Me.grupoEjemplo)
        Me.TabPage2.Controls.Add(Me.dgvIndex)
        Me.TabPage2.Controls.Add(Me.btAnularTabla)
        Me.TabPage2.Controls.Add(Me.btNuevaTabla)
        Me.TabPage2.Controls.Add(Me.btGrabarTabla)
        Me.TabPage2.Controls.Add(Me.txtNombreTabla)
        Me.TabPage2.Controls.Add(Me.dgvT)
        Me.TabPage2.Controls.Add(Me.btEliminarCampo)
        Me.TabPage2.Controls.Add(Me.btModificarCampo)
        Me.TabPage2.Controls.Add(Me.btNuevoIndice)
        Me.TabPage2.Controls.Add(Me.btEliminarIndice)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(853, 353)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Editar Tabla"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'grupoNuevoIndice
        '
        Me.grupoNuevoIndice.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.grupoNuevoIndice.Controls.Add(Me.btCerrarGrupoIndice)
        Me.grupoNuevoIndice.Controls.Add(Me.btGrabarIndice)
        Me.grupoNuevoIndice.Controls.Add(Me.txtCamposIndice)
        Me.grupoNuevoIndice.Controls.Add(Me.Label11)
        Me.grupoNuevoIndice.Controls.Add(Me.Label10)
        Me.grupoNuevoIndice.Controls.Add(Me.txtNombreIndice)
        Me.grupoNuevoIndice.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grupoNuevoIndice.Location = New System.Drawing.Point(622, 231)
        Me.grupoNuevoIndice.Name = "grupoNuevoIndice"
        Me.grupoNuevoIndice.Size = New System.Drawing.Size(287, 230)
        Me.grupoNuevoIndice.TabIndex = 65
        Me.grupoNuevoIndice.TabStop = False
        Me.grupoNuevoIndice.Text = "NUEVO INDICE"
        Me.grupoNuevoIndice.Visible = False
        '
        'btCerrarGrupoIndice
        '
        Me.btCerrarGrupoIndice.Location = New System.Drawing.Point(200, 121)
        Me.btCerrarGrupoIndice.Name = "btCerrarGrupoIndice"
        Me.btCerrarGrupoIndice.Size = New System.Drawing.Size(75, 31)
        Me.btCerrarGrupoIndice.TabIndex = 6
        Me.btCerrarGrupoIndice.Text = "Cerrar"
        Me.btCerrarGrupoIndice.UseVisualStyleBackColor = True
        '
        'btGrabarIndice
        '
        Me.btGrabarIndice.Location = New System.Drawing.Point(19, 121)
        Me.btGrabarIndice.Name = "btGrabarIndice"
        Me.btGrabarIndice.Size = New System.Drawing.Size(75, 31)
        Me.btGrabarIndice.TabIndex = 5
        Me.btGrabarIndice.Text = "Grabar"
        Me.btGrabarIndice.UseVisualStyleBackColor = True
        '
        'txtCamposIndice
        '
        Me.txtCamposIndice.Location = New System.Drawing.Point(106, 51)
        Me.txtCamposIndice.Name = "txtCamposIndice"
        Me.txtCamposIndice.Size = New System.Drawing.Size(175, 20)
        Me.txtCamposIndice.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(103, 33)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(179, 15)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Campos del índice (c1,c2, c3 ..)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 15)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Nombre Índice"
        '
        'txtNombreIndice
        '
        Me.txtNombreIndice.Location = New System.Drawing.Point(6, 51)
        Me.txtNombreIndice.Name = "txtNombreIndice"
        Me.txtNombreIndice.Size = New System.Drawing.Size(98, 20)
        Me.txtNombreIndice.TabIndex = 0
        '
        'grupoRenombrarTabla
        '
        Me.grupoRenombrarTabla.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.grupoRenombrarTabla.Controls.Add(Me.btGrabarRenombrarTabla)
        Me.grupoRenombrarTabla.Controls.Add(Me.btCerrarRenombrar)
        Me.grupoRenombrarTabla.Controls.Add(Me.txtRenombrar)
        Me.grupoRenombrarTabla.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grupoRenombrarTabla.Location = New System.Drawing.Point(9, 269)
        Me.grupoRenombrarTabla.Name = "grupoRenombrarTabla"
        Me.grupoRenombrarTabla.Size = New System.Drawing.Size(841, 65)
        Me.grupoRenombrarTabla.TabIndex = 62
        Me.grupoRenombrarTabla.TabStop = False
        Me.grupoRenombrarTabla.Text = "NUEVO NOMBRE DE TABLA"
        Me.grupoRenombrarTabla.Visible = False
        '
        'btGrabarRenombrarTabla
        '
        Me.btGrabarRenombrarTabla.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGrabarRenombrarTabla.Location = New System.Drawing.Point(363, 19)
        Me.btGrabarRenombrarTabla.Name = "btGrabarRenombrarTabla"
        Me.btGrabarRenombrarTabla.Size = New System.Drawing.Size(53, 27)
        Me.btGrabarRenombrarTabla.TabIndex = 5
        Me.btGrabarRenombrarTabla.Text = "Grabar"
        Me.btGrabarRenombrarTabla.UseVisualStyleBackColor = True
        '
        'btCerrarRenombrar
        '
        Me.btCerrarRenombrar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCerrarRenombrar.Location = New System.Drawing.Point(430, 20)
        Me.btCerrarRenombrar.Name = "btCerrarRenombrar"
        Me.btCerrarRenombrar.Size = New System.Drawing.Size(53, 26)
        Me.btCerrarRenombrar.TabIndex = 4
        Me.btCerrarRenombrar.Text = "Cerrar"
        Me.btCerrarRenombrar.UseVisualStyleBackColor = True
        '
        'txtRenombrar
        '
        Me.txtRenombrar.Location = New System.Drawing.Point(6, 20)
        Me.txtRenombrar.Name = "txtRenombrar"
        Me.txtRenombrar.Size = New System.Drawing.Size(294, 20)
        Me.txtRenombrar.TabIndex = 0
        '
        'grupoAñadirCampo
        '
        Me.grupoAñadirCampo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.grupoAñadirCampo.Controls.Add(Me.Label22)
        Me.grupoAñadirCampo.Controls.Add(Me.btGrabarNuevoCampo)
        Me.grupoAñadirCampo.Controls.Add(Me.txtValorCampo)
        Me.grupoAñadirCampo.Controls.Add(Me.Label20)
        Me.grupoAñadirCampo.Controls.Add(Me.lb)
        Me.grupoAñadirCampo.Controls.Add(Me.txtLongitudCampo)
        Me.grupoAñadirCampo.Controls.Add(Me.cbTipoCampo)
        Me.grupoAñadirCampo.Controls.Add(Me.cbCampos)
        Me.grupoAñadirCampo.Controls.Add(Me.btCerrarAñadirCampo)
        Me.grupoAñadirCampo.Controls.Add(Me.cbPosicion)
        Me.grupoAñadirCampo.Controls.Add(Me.lbNombre)
        Me.grupoAñadirCampo.Controls.Add(Me.txtNombreCampo)
        Me.grupoAñadirCampo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grupoAñadirCampo.Location = New System.Drawing.Point(9, 143)
        Me.grupoAñadirCampo.Name = "grupoAñadirCampo"
        Me.grupoAñadirCampo.Size = New System.Drawing.Size(847, 73)
        Me.grupoAñadirCampo.TabIndex = 59
        Me.grupoAñadirCampo.TabStop = False
        Me.grupoAñadirCampo.Text = "AÑADIR NUEVO CAMPO"
        Me.grupoAñadirCampo.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(445, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(116, 15)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "Posición del campo"
        '
        'btGrabarNuevoCampo
        '
        Me.btGrabarNuevoCampo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGrabarNuevoCampo.Location = New System.Drawing.Point(713, 33)
        Me.btGrabarNuevoCampo.Name = "btGrabarNuevoCampo"
        Me.btGrabarNuevoCampo.Size = New System.Drawing.Size(66, 28)
        Me.btGrabarNuevoCampo.TabIndex = 10
        Me.btGrabarNuevoCampo.Text = "Grabar"
        Me.btGrabarNuevoCampo.UseVisualStyleBackColor = True
        '
        'txtValorCampo
        '
        Me.txtValorCampo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorCampo.Location = New System.Drawing.Point(353, 38)
        Me.txtValorCampo.Name = "txtValorCampo"
        Me.txtValorCampo.Size = New System.Drawing.Size(84, 20)
        Me.txtValorCampo.TabIndex = 9
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(355, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 15)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "Valor"
        '
        'lb
        '
        Me.lb.AutoSize = True
        Me.lb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb.Location = New System.Drawing.Point(245, 19)
        Me.lb.Name = "lb"
        Me.lb.Size = New System.Drawing.Size(55, 15)
        Me.lb.TabIndex = 7
        Me.lb.Text = "Longitud"
        '
        'txtLongitudCampo
        '
        Me.txtLongitudCampo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLongitudCampo.Location = New System.Drawing.Point(245, 37)
        Me.txtLongitudCampo.Name = "txtLongitudCampo"
        Me.txtLongitudCampo.Size = New System.Drawing.Size(104, 20)
        Me.txtLongitudCampo.TabIndex = 6
        '
        'cbTipoCampo
        '
        Me.cbTipoCampo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTipoCampo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTipoCampo.FormattingEnabled = True
        Me.cbTipoCampo.Items.AddRange(New Object() {"bigint", "smallint", "integer", "double", "decimal", "char", "varchar", "text", "mediumtext", "date", "datetime"})
        Me.cbTipoCampo.Location = New System.Drawing.Point(158, 34)
        Me.cbTipoCampo.Name = "cbTipoCampo"
        Me.cbTipoCampo.Size = New System.Drawing.Size(81, 23)
        Me.cbTipoCampo.TabIndex = 5
        '
        'cbCampos
        '
        Me.cbCampos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCampos.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCampos.FormattingEnabled = True
        Me.cbCampos.Location = New System.Drawing.Point(579, 36)
        Me.cbCampos.Name = "cbCampos"
        Me.cbCampos.Size = New System.Drawing.Size(128, 23)
        Me.cbCampos.TabIndex = 4
        '
        'btCerrarAñadirCampo
        '
        Me.btCerrarAñadirCampo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCerrarAñadirCampo.Location = New System.Drawing.Point(785, 33)
        Me.btCerrarAñadirCampo.Name = "btCerrarAñadirCampo"
        Me.btCerrarAñadirCampo.Size = New System.Drawing.Size(56, 28)
        Me.btCerrarAñadirCampo.TabIndex = 3
        Me.btCerrarAñadirCampo.Text = "Cerrar"
        Me.btCerrarAñadirCampo.UseVisualStyleBackColor = True
        '
        'cbPosicion
        '
        Me.cbPosicion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPosicion.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPosicion.FormattingEnabled = True
        Me.cbPosicion.Items.AddRange(New Object() {"Al principio de la tabla", "Después del campo ...", "Al final de la tabla"})
        Me.cbPosicion.Location = New System.Drawing.Point(443, 36)
        Me.cbPosicion.Name = "cbPosicion"
        Me.cbPosicion.Size = New System.Drawing.Size(135, 23)
        Me.cbPosicion.TabIndex = 2
        '
        'lbNombre
        '
        Me.lbNombre.AutoSize = True
        Me.lbNombre.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNombre.Location = New System.Drawing.Point(4, 19)
        Me.lbNombre.Name = "lbNombre"
        Me.lbNombre.Size = New System.Drawing.Size(96, 15)
        Me.lbNombre.TabIndex = 1
        Me.lbNombre.Text = "Nombre Campo"
        '
        'txtNombreCampo
        '
        Me.txtNombreCampo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreCampo.Location = New System.Drawing.Point(6, 35)
        Me.txtNombreCampo.Name = "txtNombreCampo"
        Me.txtNombreCampo.Size = New System.Drawing.Size(146, 20)
        Me.txtNombreCampo.TabIndex = 0
        '
        'btAñadirCampo
        '
        Me.btAñadirCampo.Location = New System.Drawing.Point(277, 14)
        Me.btAñadirCampo.Name = "btAñadirCampo"
        Me.btAñadirCampo.Size = New System.Drawing.Size(81, 24)
        Me.btAñadirCampo.TabIndex = 60
        Me.btAñadirCampo.Text = "Añadir Campo"
        Me.btAñadirCampo.UseVisualStyleBackColor = True
        '
        'btRenombraTabla
        '
        Me.btRenombraTabla.Location = New System.Drawing.Point(174, 14)
        Me.btRenombraTabla.Name = "btRenombraTabla"
        Me.btRenombraTabla.Size = New System.Drawing.Size(97, 24)
        Me.btRenombraTabla.TabIndex = 58
        Me.btRenombraTabla.Text = "Renombrar Tabla"
        Me.btRenombraTabla.UseVisualStyleBackColor = True
        '
        'grupoEjemplo
        '
        Me.grupoEjemplo.Controls.Add(Me.Label19)
        Me.grupoEjemplo.Controls.Add(Me.Label18)
        Me.grupoEjemplo.Controls.Add(Me.Label17)
        Me.grupoEjemplo.Controls.Add(Me.Label16)
        Me.grupoEjemplo.Controls.Add(Me.Label15)
        Me.grupoEjemplo.Controls.Add(Me.Label14)
        Me.grupoEjemplo.Controls.Add(Me.Label13)
        Me.grupoEjemplo.Controls.Add(Me.Label12)
        Me.grupoEjemplo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grupoEjemplo.Location = New System.Drawing.Point(559, 242)
        Me.grupoEjemplo.Name = "grupoEjemplo"
        Me.grupoEjemplo.Size = New System.Drawing.Size(347, 127)
        Me.grupoEjemplo.TabIndex = 57
        Me.grupoEjemplo.TabStop = False
        Me.grupoEjemplo.Text = "Ejemplo"
        Me.grupoEjemplo.Visible = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(6, 106)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(269, 18)
        Me.Label19.TabIndex = 64
        Me.Label19.Text = "Todos los indices de campo necesarios"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(6, 88)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(269, 18)
        Me.Label18.TabIndex = 63
        Me.Label18.Text = "Sólo un PRIMARY "
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(103, 61)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(172, 21)
        Me.Label17.TabIndex = 62
        Me.Label17.Text = "Epresa,Cliente"
        '
        'Label16
        '
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 61)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(98, 21)
        Me.Label16.TabIndex = 61
        Me.Label16.Text = "Cliente"
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(103, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(172, 21)
        Me.Label15.TabIndex = 60
        Me.Label15.Text = "Epresa,Factura"
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 40)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(98, 21)
        Me.Label14.TabIndex = 59
        Me.Label14.Text = "PRIMARY"
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(103, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(172, 21)
        Me.Label13.TabIndex = 58
        Me.Label13.Text = "id"
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(98, 21)
        Me.Label12.TabIndex = 57
        Me.Label12.Text = "PRIMARY"
        '
        'dgvIndex
        '
        Me.dgvIndex.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvIndex.Location = New System.Drawing.Point(559, 69)
        Me.dgvIndex.Name = "dgvIndex"
        Me.dgvIndex.Size = New System.Drawing.Size(287, 167)
        Me.dgvIndex.TabIndex = 47
        '
        'btAnularTabla
        '
        Me.btAnularTabla.Location = New System.Drawing.Point(90, 13)
        Me.btAnularTabla.Name = "btAnularTabla"
        Me.btAnularTabla.Size = New System.Drawing.Size(78, 24)
        Me.btAnularTabla.TabIndex = 45
        Me.btAnularTabla.Text = "Anular Tabla"
        Me.btAnularTabla.UseVisualStyleBackColor = True
        '
        'btNuevaTabla
        '
        Me.btNuevaTabla.Location = New System.Drawing.Point(3, 13)
        Me.btNuevaTabla.Name = "btNuevaTabla"
        Me.btNuevaTabla.Size = New System.Drawing.Size(81, 24)
        Me.btNuevaTabla.TabIndex = 44
        Me.btNuevaTabla.Text = "Nueva Tabla"
        Me.btNuevaTabla.UseVisualStyleBackColor = True
        '
        'btGrabarTabla
        '
        Me.btGrabarTabla.Location = New System.Drawing.Point(310, 43)
        Me.btGrabarTabla.Name = "btGrabarTabla"
        Me.btGrabarTabla.Size = New System.Drawing.Size(91, 24)
        Me.btGrabarTabla.TabIndex = 43
        Me.btGrabarTabla.Text = "Grabar Tabla"
        Me.btGrabarTabla.UseVisualStyleBackColor = True
        Me.btGrabarTabla.Visible = False
        '
        'txtNombreTabla
        '
        Me.txtNombreTabla.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreTabla.Location = New System.Drawing.Point(3, 43)
        Me.txtNombreTabla.Name = "txtNombreTabla"
        Me.txtNombreTabla.Size = New System.Drawing.Size(301, 20)
        Me.txtNombreTabla.TabIndex = 42
        Me.txtNombreTabla.Visible = False
        '
        'dgvT
        '
        Me.dgvT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvT.Location = New System.Drawing.Point(3, 69)
        Me.dgvT.Name = "dgvT"
        Me.dgvT.Size = New System.Drawing.Size(550, 265)
        Me.dgvT.TabIndex = 40
        '
        'btEliminarCampo
        '
        Me.btEliminarCampo.Location = New System.Drawing.Point(364, 14)
        Me.btEliminarCampo.Name = "btEliminarCampo"
        Me.btEliminarCampo.Size = New System.Drawing.Size(87, 23)
        Me.btEliminarCampo.TabIndex = 61
        Me.btEliminarCampo.Text = "Eliminar Campo"
        Me.btEliminarCampo.UseVisualStyleBackColor = True
        '
        'btModificarCampo
        '
        Me.btModificarCampo.Location = New System.Drawing.Point(457, 13)
        Me.btModificarCampo.Name = "btModificarCampo"
        Me.btModificarCampo.Size = New System.Drawing.Size(96, 23)
        Me.btModificarCampo.TabIndex = 63
        Me.btModificarCampo.Text = "Modificar Campo"
        Me.btModificarCampo.UseVisualStyleBackColor = True
        '
        'btNuevoIndice
        '
        Me.btNuevoIndice.Location = New System.Drawing.Point(559, 12)
        Me.btNuevoIndice.Name = "btNuevoIndice"
        Me.btNuevoIndice.Size = New System.Drawing.Size(81, 24)
        Me.btNuevoIndice.TabIndex = 64
        Me.btNuevoIndice.Text = "Nuevo Indice"
        Me.btNuevoIndice.UseVisualStyleBackColor = True
        '
        'btEliminarIndice
        '
        Me.btEliminarIndice.Location = New System.Drawing.Point(646, 12)
        Me.btEliminarIndice.Name = "btEliminarIndice"
        Me.btEliminarIndice.Size = New System.Drawing.Size(88, 24)
        Me.btEliminarIndice.TabIndex = 66
        Me.btEliminarIndice.Text = "Eliminar Indice"
        Me.btEliminarIndice.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtNuevaBaseDeDatos)
        Me.TabPage3.Controls.Add(Me.btCrearDB)
        Me.TabPage3.Controls.Add(Me.btRestauraBD)
        Me.TabPage3.Controls.Add(Me.btRestaurarTabla)
        Me.TabPage3.Controls.Add(Me.btDumpearTabla)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.btDumpearBD)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(853, 353)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Utilidades"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'txtNuevaBaseDeDatos
        '
        Me.txtNuevaBaseDeDatos.Location = New System.Drawing.Point(618, 50)
        Me.txtNuevaBaseDeDatos.Name = "txtNuevaBaseDeDatos"
        Me.txtNuevaBaseDeDatos.Size = New System.Drawing.Size(231, 20)
        Me.txtNuevaBaseDeDatos.TabIndex = 62
        '
        'btCrearDB
        '
        Me.btCrearDB.Location = New System.Drawing.Point(618, 15)
        Me.btCrearDB.Name = "btCrearDB"
        Me.btCrearDB.Size = New System.Drawing.Size(232, 31)
        Me.btCrearDB.TabIndex = 61
        Me.btCrearDB.Text = "Crear Nueva Base de Datos"
        Me.btCrearDB.UseVisualStyleBackColor = True
        '
        'btRestauraBD
        '
        Me.btRestauraBD.Location = New System.Drawing.Point(29, 236)
        Me.btRestauraBD.Name = "btRestauraBD"
        Me.btRestauraBD.Size = New System.Drawing.Size(244, 36)
        Me.btRestauraBD.TabIndex = 60
        Me.btRestauraBD.Text = "Restaura Base de Datos"
        Me.btRestauraBD.UseVisualStyleBackColor = True
        '
        'btRestaurarTabla
        '
        Me.btRestaurarTabla.Location = New System.Drawing.Point(306, 236)
        Me.btRestaurarTabla.Name = "btRestaurarTabla"
        Me.btRestaurarTabla.Size = New System.Drawing.Size(232, 36)
        Me.btRestaurarTabla.TabIndex = 59
        Me.btRestaurarTabla.Text = "Restaurar Tabla"
        Me.btRestaurarTabla.UseVisualStyleBackColor = True
        '
        'btDumpearTabla
        '
        Me.btDumpearTabla.Location = New System.Drawing.Point(306, 181)
        Me.btDumpearTabla.Name = "btDumpearTabla"
        Me.btDumpearTabla.Size = New System.Drawing.Size(232, 36)
        Me.btDumpearTabla.TabIndex = 58
        Me.btDumpearTabla.Text = "Dumpear Tabla Actual"
        Me.btDumpearTabla.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtRutaDestino)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.cbUnidad)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(30, 88)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(243, 76)
        Me.GroupBox2.TabIndex = 57
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "DESTINO"
        '
        'txtRutaDestino
        '
        Me.txtRutaDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRutaDestino.Location = New System.Drawing.Point(6, 45)
        Me.txtRutaDestino.Name = "txtRutaDestino"
        Me.txtRutaDestino.Size = New System.Drawing.Size(218, 21)
        Me.txtRutaDestino.TabIndex = 59
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(7, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(121, 15)
        Me.Label21.TabIndex = 58
        Me.Label21.Text = "Seleccionar Unidad :"
        '
        'cbUnidad
        '
        Me.cbUnidad.FormattingEnabled = True
        Me.cbUnidad.Items.AddRange(New Object() {"C:", "D:", "E:", "F:", "G:", "H:", "I:", "J:", "K:", "L:", "M:", "N:", "O:", "P:", "Q:", "R:", "S:", "T:", "U:", "V:", "X:", "Y:", "Z:"})
        Me.cbUnidad.Location = New System.Drawing.Point(130, 17)
        Me.cbUnidad.Name = "cbUnidad"
        Me.cbUnidad.Size = New System.Drawing.Size(47, 22)
        Me.cbUnidad.TabIndex = 57
        '
        'btDumpearBD
        '
        Me.btDumpearBD.Location = New System.Drawing.Point(29, 181)
        Me.btDumpearBD.Name = "btDumpearBD"
        Me.btDumpearBD.Size = New System.Drawing.Size(244, 36)
        Me.btDumpearBD.TabIndex = 53
        Me.btDumpearBD.Text = "Dumpear Base de Datos"
        Me.btDumpearBD.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbUnidadMysql)
        Me.GroupBox1.Controls.Add(Me.cbUnidadGestionADOdb)
        Me.GroupBox1.Controls.Add(Me.opMySQL)
        Me.GroupBox1.Controls.Add(Me.opGestionADO)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(30, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(243, 67)
        Me.GroupBox1.TabIndex = 52
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "UBICACION B.D."
        '
        'cbUnidadMysql
        '
        Me.cbUnidadMysql.FormattingEnabled = True
        Me.cbUnidadMysql.Items.AddRange(New Object() {"C:", "D:", "E:", "F:", "G:", "H:", "I:", "J:", "K:", "L:", "M:", "N:", "O:", "P:", "Q:", "R:", "S:", "T:", "U:", "V:", "X:", "Y:", "Z:"})
        Me.cbUnidadMysql.Location = New System.Drawing.Point(140, 30)
        Me.cbUnidadMysql.Name = "cbUnidadMysql"
        Me.cbUnidadMysql.Size = New System.Drawing.Size(34, 22)
        Me.cbUnidadMysql.TabIndex = 59
        '
        'cbUnidadGestionADOdb
        '
        Me.cbUnidadGestionADOdb.FormattingEnabled = True
        Me.cbUnidadGestionADOdb.Items.AddRange(New Object() {"C:", "D:", "E:", "F:", "G:", "H:", "I:", "J:", "K:", "L:", "M:", "N:", "O:", "P:", "Q:", "R:", "S:", "T:", "U:", "V:", "X:", "Y:", "Z:"})
        Me.cbUnidadGestionADOdb.Location = New System.Drawing.Point(6, 33)
        Me.cbUnidadGestionADOdb.Name = "cbUnidadGestionADOdb"
        Me.cbUnidadGestionADOdb.Size = New System.Drawing.Size(31, 22)
        Me.cbUnidadGestionADOdb.TabIndex = 58
        '
        'opMySQL
        '
        Me.opMySQL.AutoSize = True
        Me.opMySQL.Location = New System.Drawing.Point(180, 34)
        Me.opMySQL.Name = "opMySQL"
        Me.opMySQL.Size = New System.Drawing.Size(63, 18)
        Me.opMySQL.TabIndex = 1
        Me.opMySQL.TabStop = True
        Me.opMySQL.Text = "MySQL"
        Me.opMySQL.UseVisualStyleBackColor = True
        '
        'opGestionADO
        '
        Me.opGestionADO.AutoSize = True
        Me.opGestionADO.Location = New System.Drawing.Point(43, 34)
        Me.opGestionADO.Name = "opGestionADO"
        Me.opGestionADO.Size = New System.Drawing.Size(91, 18)
        Me.opGestionADO.TabIndex = 0
        Me.opGestionADO.TabStop = True
        Me.opGestionADO.Text = "GestionADO"
        Me.opGestionADO.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(688, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(89, 13)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Tablas de la B.D."
        '
        'btConectar
        '
        Me.btConectar.Location = New System.Drawing.Point(600, 5)
        Me.btConectar.Name = "btConectar"
        Me.btConectar.Size = New System.Drawing.Size(79, 57)
        Me.btConectar.TabIndex = 5
        Me.btConectar.Text = "CONECTAR"
        Me.btConectar.UseVisualStyleBackColor = True
        '
        'txtPuerto
        '
        Me.txtPuerto.Location = New System.Drawing.Point(378, 25)
        Me.txtPuerto.Name = "txtPuerto"
        Me.txtPuerto.Size = New System.Drawing.Size(39, 20)
        Me.txtPuerto.TabIndex = 2
        Me.txtPuerto.Text = "3306"
        '
        'ofd
        '
        Me.ofd.FileName = "ofd"
        '
        'dgv
        '
        Me.dgv.AllowDrop = True
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgv.Location = New System.Drawing.Point(3, 6)
        Me.dgv.MultiSelect = False
        Me.dgv.Name = "dgv"
        Me.dgv.Size = New System.Drawing.Size(240, 150)
        Me.dgv.TabIndex = 31
        '
        'frmAdminBD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1127, 441)
        Me.Controls.Add(Me.txtPuerto)
        Me.Controls.Add(Me.btConectar)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btEstructura)
        Me.Controls.Add(Me.cbTablas)
        Me.Controls.Add(Me.txtContraseña)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtUsuario)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtServidor)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtBD)
        Me.Name = "frmAdminBD"
        Me.Text = "ADMIN BD"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.PanelHerramientas.ResumeLayout(False)
        Me.PanelHerramientas.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.grupoNuevoIndice.ResumeLayout(False)
        Me.grupoNuevoIndice.PerformLayout()
        Me.grupoRenombrarTabla.ResumeLayout(False)
        Me.grupoRenombrarTabla.PerformLayout()
        Me.grupoAñadirCampo.ResumeLayout(False)
        Me.grupoAñadirCampo.PerformLayout()
        Me.grupoEjemplo.ResumeLayout(False)
        CType(Me.dgvIndex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtBD As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtServidor As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtContraseña As System.Windows.Forms.TextBox
    Friend WithEvents cbTablas As System.Windows.Forms.ComboBox
    Friend WithEvents btEstructura As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents PanelHerramientas As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btEjecutarSQL As System.Windows.Forms.Button
    Friend WithEvents txtSQL As System.Windows.Forms.TextBox
    Friend WithEvents lbSeleccionados As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbAyuda As System.Windows.Forms.Label
    Friend WithEvents txtNombreTabla As System.Windows.Forms.TextBox
    Friend WithEvents dgvT As System.Windows.Forms.DataGridView
    Friend WithEvents btGrabarTabla As System.Windows.Forms.Button
    Friend WithEvents btNuevaTabla As System.Windows.Forms.Button
    Friend WithEvents btAnularTabla As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dgvIndex As System.Windows.Forms.DataGridView
    Friend WithEvents grupoEjemplo As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btRenombraTabla As System.Windows.Forms.Button
    Friend WithEvents grupoAñadirCampo As System.Windows.Forms.GroupBox
    Friend WithEvents cbPosicion As System.Windows.Forms.ComboBox
    Friend WithEvents lbNombre As System.Windows.Forms.Label
    Friend WithEvents txtNombreCampo As System.Windows.Forms.TextBox
    Friend WithEvents btAñadirCampo As System.Windows.Forms.Button
    Friend WithEvents btCerrarAñadirCampo As System.Windows.Forms.Button
    Friend WithEvents cbCampos As System.Windows.Forms.ComboBox
    Friend WithEvents cbTipoCampo As System.Windows.Forms.ComboBox
    Friend WithEvents lb As System.Windows.Forms.Label
    Friend WithEvents txtLongitudCampo As System.Windows.Forms.TextBox
    Friend WithEvents txtValorCampo As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btGrabarNuevoCampo As System.Windows.Forms.Button
    Friend WithEvents btEliminarCampo As System.Windows.Forms.Button
    Friend WithEvents grupoRenombrarTabla As System.Windows.Forms.GroupBox
    Friend WithEvents btCerrarRenombrar As System.Windows.Forms.Button
    Friend WithEvents txtRenombrar As System.Windows.Forms.TextBox
    Friend WithEvents btGrabarRenombrarTabla As System.Windows.Forms.Button
    Friend WithEvents btConectar As System.Windows.Forms.Button
    Friend WithEvents btModificarCampo As System.Windows.Forms.Button
    Friend WithEvents grupoNuevoIndice As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtNombreIndice As System.Windows.Forms.TextBox
    Friend WithEvents btNuevoIndice As System.Windows.Forms.Button
    Friend WithEvents txtCamposIndice As System.Windows.Forms.TextBox
    Friend WithEvents btCerrarGrupoIndice As System.Windows.Forms.Button
    Friend WithEvents btGrabarIndice As System.Windows.Forms.Button
    Friend WithEvents btEliminarIndice As System.Windows.Forms.Button
    Friend WithEvents txtPuerto As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents opMySQL As System.Windows.Forms.RadioButton
    Friend WithEvents opGestionADO As System.Windows.Forms.RadioButton
    Friend WithEvents btDumpearBD As System.Windows.Forms.Button
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRutaDestino As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cbUnidad As System.Windows.Forms.ComboBox
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btDumpearTabla As System.Windows.Forms.Button
    Friend WithEvents btRestaurarTabla As System.Windows.Forms.Button
    Friend WithEvents btRestauraBD As System.Windows.Forms.Button
    Friend WithEvents txtLimite As System.Windows.Forms.TextBox
    Friend WithEvents cbUnidadMysql As System.Windows.Forms.ComboBox
    Friend WithEvents cbUnidadGestionADOdb As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents btCrearDB As System.Windows.Forms.Button
    Friend WithEvents txtNuevaBaseDeDatos As System.Windows.Forms.TextBox
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
End Class
