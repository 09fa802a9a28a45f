Partial Class form1
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArchivoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinimizarAIconoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsuariosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AltaUsuariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoDeUsuariosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprobacionDeHuellasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepartamentosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepartamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeccionesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FichajesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoDeFichajesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoDeFichajesEmparejadosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoDeFichajesTotalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmpleadosTrabajandoActualmenteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncidenciasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposDeIncidenciasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoDeIncidenciasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmpleadosEnIncidenciaActualementeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PartesDeTrabajoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrearNuevoParteDeTrabajoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoDePartesDeTrabajoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HorariosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoHorarioToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoDeHorariosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsociarABaseDeDatosNETToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualizarBaseDatosDeHuellasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipoConexionEspecialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrearBaseDeDatosLocalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfiguracionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TerminalBiometricoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnviarMensajeAlTerminalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DistribuidorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SLKServicioLocalizacionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SirenaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FichajeManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpresoraDePartesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmpresaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcercaDeVELTEVIKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrarVELTEVIKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinimizarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsuariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AltaDeUsuarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FicharToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoDeUsuariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprobacionDeHuellasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrarIncidenciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepartamentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepartametosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeccionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FichajesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoDeFichaesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoDeFichajesEmparejadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmpleadosTrabajandoActualmenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrearBaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ElimiarBaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncidenciasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposDeIncidenciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoDeIncidenciasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmpleadosEnIncidenciaAcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HorariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoHorarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoDeHorariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcercaDeVELTEVIKRetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcercaDeVELTEVIKRetailToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrarVELTEVIKRetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.server = New System.Windows.Forms.TextBox()
        Me.password = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ok = New System.Windows.Forms.Button()
        Me.textcompro2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.textcompro = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.impre = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ver = New System.Windows.Forms.Label()
        Me.checkbd = New System.Windows.Forms.Label()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.distri = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer9 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ntarjeta = New System.Windows.Forms.TextBox()
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.nserie = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5e = New System.Windows.Forms.Timer(Me.components)
        Me.desc1 = New System.Windows.Forms.TextBox()
        Me.ip1 = New System.Windows.Forms.TextBox()
        Me.desc2 = New System.Windows.Forms.TextBox()
        Me.ip2 = New System.Windows.Forms.TextBox()
        Me.desc5 = New System.Windows.Forms.TextBox()
        Me.ip5 = New System.Windows.Forms.TextBox()
        Me.desc4 = New System.Windows.Forms.TextBox()
        Me.ip4 = New System.Windows.Forms.TextBox()
        Me.desc3 = New System.Windows.Forms.TextBox()
        Me.ip3 = New System.Windows.Forms.TextBox()
        Me.kbio2 = New System.Windows.Forms.TextBox()
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.prtDialog = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.la_ID_IAD = New System.Windows.Forms.Label()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.iadok = New System.Windows.Forms.Label()
        Me.iad = New System.Windows.Forms.Label()
        Me.aviso = New System.Windows.Forms.Label()
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.msgIAD = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ultima_version_Autorizada = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.asis_cuidado = New System.Windows.Forms.PictureBox()
        Me.asis_no = New System.Windows.Forms.PictureBox()
        Me.comen_asis = New System.Windows.Forms.Label()
        Me.asis_si = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.asis_nose = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.f_hasta_Asis = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.est_Asis = New System.Windows.Forms.Label()
        Me.mejoras = New System.Windows.Forms.RichTextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ml = New System.Windows.Forms.Label()
        Me.pass_Ad = New System.Windows.Forms.TextBox()
        Me.pass_usu = New System.Windows.Forms.TextBox()
        Me.ID_USU = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.asis_cuidado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.asis_no, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.asis_si, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.asis_nose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivoToolStripMenuItem1, Me.UsuariosToolStripMenuItem1, Me.DepartamentosToolStripMenuItem1, Me.FichajesToolStripMenuItem1, Me.IncidenciasToolStripMenuItem1, Me.PartesDeTrabajoToolStripMenuItem, Me.HorariosToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ConfiguracionToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(981, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArchivoToolStripMenuItem1
        '
        Me.ArchivoToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MinimizarAIconoToolStripMenuItem})
        Me.ArchivoToolStripMenuItem1.Name = "ArchivoToolStripMenuItem1"
        Me.ArchivoToolStripMenuItem1.Size = New System.Drawing.Size(55, 20)
        Me.ArchivoToolStripMenuItem1.Text = "Archivo"
        '
        'MinimizarAIconoToolStripMenuItem
        '
        Me.MinimizarAIconoToolStripMenuItem.Name = "MinimizarAIconoToolStripMenuItem"
        Me.MinimizarAIconoToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.MinimizarAIconoToolStripMenuItem.Text = "Minimizar a icono"
        '
        'UsuariosToolStripMenuItem1
        '
        Me.UsuariosToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AltaUsuariosToolStripMenuItem, Me.ListadoDeUsuariosToolStripMenuItem1, Me.ComprobacionDeHuellasToolStripMenuItem1})
        Me.UsuariosToolStripMenuItem1.Name = "UsuariosToolStripMenuItem1"
        Me.UsuariosToolStripMenuItem1.Size = New System.Drawing.Size(60, 20)
        Me.UsuariosToolStripMenuItem1.Text = "Usuarios"
        '
        'AltaUsuariosToolStripMenuItem
        '
        Me.AltaUsuariosToolStripMenuItem.Name = "AltaUsuariosToolStripMenuItem"
        Me.AltaUsuariosToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.AltaUsuariosToolStripMenuItem.Text = "Alta Usuarios"
        '
        'ListadoDeUsuariosToolStripMenuItem1
        '
        Me.ListadoDeUsuariosToolStripMenuItem1.Name = "ListadoDeUsuariosToolStripMenuItem1"
        Me.ListadoDeUsuariosToolStripMenuItem1.Size = New System.Drawing.Size(205, 22)
        Me.ListadoDeUsuariosToolStripMenuItem1.Text = "Listado de Usuarios"
        '
        'ComprobacionDeHuellasToolStripMenuItem1
        '
        Me.ComprobacionDeHuellasToolStripMenuItem1.Name = "ComprobacionDeHuellasToolStripMenuItem1"
        Me.ComprobacionDeHuellasToolStripMenuItem1.Size = New System.Drawing.Size(205, 22)
        Me.ComprobacionDeHuellasToolStripMenuItem1.Text = "Comprobacion de Huellas"
        '
        'DepartamentosToolStripMenuItem1
        '
        Me.DepartamentosToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DepartamentoToolStripMenuItem, Me.SeccionesToolStripMenuItem1})
        Me.DepartamentosToolStripMenuItem1.Name = "DepartamentosToolStripMenuItem1"
        Me.DepartamentosToolStripMenuItem1.Size = New System.Drawing.Size(93, 20)
        Me.DepartamentosToolStripMenuItem1.Text = "Departamentos"
        '
        'DepartamentoToolStripMenuItem
        '
        Me.DepartamentoToolStripMenuItem.Name = "DepartamentoToolStripMenuItem"
        Me.DepartamentoToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.DepartamentoToolStripMenuItem.Text = "Departamento"
        '
        'SeccionesToolStripMenuItem1
        '
        Me.SeccionesToolStripMenuItem1.Name = "SeccionesToolStripMenuItem1"
        Me.SeccionesToolStripMenuItem1.Size = New System.Drawing.Size(154, 22)
        Me.SeccionesToolStripMenuItem1.Text = "Secciones"
        '
        'FichajesToolStripMenuItem1
        '
        Me.FichajesToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadoDeFichajesToolStripMenuItem, Me.ListadoDeFichajesEmparejadosToolStripMenuItem1, Me.ListadoDeFichajesTotalesToolStripMenuItem, Me.EmpleadosTrabajandoActualmenteToolStripMenuItem1})
        Me.FichajesToolStripMenuItem1.Name = "FichajesToolStripMenuItem1"
        Me.FichajesToolStripMenuItem1.Size = New System.Drawing.Size(58, 20)
        Me.FichajesToolStripMenuItem1.Text = "Fichajes"
        '
        'ListadoDeFichajesToolStripMenuItem
        '
        Me.ListadoDeFichajesToolStripMenuItem.Name = "ListadoDeFichajesToolStripMenuItem"
        Me.ListadoDeFichajesToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.ListadoDeFichajesToolStripMenuItem.Text = "Listado de Fichajes"
        '
        'ListadoDeFichajesEmparejadosToolStripMenuItem1
        '
        Me.ListadoDeFichajesEmparejadosToolStripMenuItem1.Name = "ListadoDeFichajesEmparejadosToolStripMenuItem1"
        Me.ListadoDeFichajesEmparejadosToolStripMenuItem1.Size = New System.Drawing.Size(257, 22)
        Me.ListadoDeFichajesEmparejadosToolStripMenuItem1.Text = "Listado de Fichajes Emparejados"
        '
        'ListadoDeFichajesTotalesToolStripMenuItem
        '
        Me.ListadoDeFichajesTotalesToolStripMenuItem.Name = "ListadoDeFichajesTotalesToolStripMenuItem"
        Me.ListadoDeFichajesTotalesToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.ListadoDeFichajesTotalesToolStripMenuItem.Text = "Listado de Fichajes Totales"
        '
        'EmpleadosTrabajandoActualmenteToolStripMenuItem1
        '
        Me.EmpleadosTrabajandoActualmenteToolStripMenuItem1.Name = "EmpleadosTrabajandoActualmenteToolStripMenuItem1"
        Me.EmpleadosTrabajandoActualmenteToolStripMenuItem1.Size = New System.Drawing.Size(257, 22)
        Me.EmpleadosTrabajandoActualmenteToolStripMenuItem1.Text = "Empleados Trabajando Actualmente"
        '
        'IncidenciasToolStripMenuItem1
        '
        Me.IncidenciasToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TiposDeIncidenciasToolStripMenuItem, Me.ListadoDeIncidenciasToolStripMenuItem1, Me.EmpleadosEnIncidenciaActualementeToolStripMenuItem})
        Me.IncidenciasToolStripMenuItem1.Name = "IncidenciasToolStripMenuItem1"
        Me.IncidenciasToolStripMenuItem1.Size = New System.Drawing.Size(72, 20)
        Me.IncidenciasToolStripMenuItem1.Text = "Incidencias"
        '
        'TiposDeIncidenciasToolStripMenuItem
        '
        Me.TiposDeIncidenciasToolStripMenuItem.Name = "TiposDeIncidenciasToolStripMenuItem"
        Me.TiposDeIncidenciasToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.TiposDeIncidenciasToolStripMenuItem.Text = "Tipos de Incidencias"
        '
        'ListadoDeIncidenciasToolStripMenuItem1
        '
        Me.ListadoDeIncidenciasToolStripMenuItem1.Name = "ListadoDeIncidenciasToolStripMenuItem1"
        Me.ListadoDeIncidenciasToolStripMenuItem1.Size = New System.Drawing.Size(265, 22)
        Me.ListadoDeIncidenciasToolStripMenuItem1.Text = "Listado de Incidencias"
        '
        'EmpleadosEnIncidenciaActualementeToolStripMenuItem
        '
        Me.EmpleadosEnIncidenciaActualementeToolStripMenuItem.Name = "EmpleadosEnIncidenciaActualementeToolStripMenuItem"
        Me.EmpleadosEnIncidenciaActualementeToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.EmpleadosEnIncidenciaActualementeToolStripMenuItem.Text = "Empleados en Incidencia Actualmente"
        '
        'PartesDeTrabajoToolStripMenuItem
        '
        Me.PartesDeTrabajoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CrearNuevoParteDeTrabajoToolStripMenuItem, Me.ListadoDePartesDeTrabajoToolStripMenuItem})
        Me.PartesDeTrabajoToolStripMenuItem.Name = "PartesDeTrabajoToolStripMenuItem"
        Me.PartesDeTrabajoToolStripMenuItem.Size = New System.Drawing.Size(105, 20)
        Me.PartesDeTrabajoToolStripMenuItem.Text = "Partes de Trabajo"
        '
        'CrearNuevoParteDeTrabajoToolStripMenuItem
        '
        Me.CrearNuevoParteDeTrabajoToolStripMenuItem.Name = "CrearNuevoParteDeTrabajoToolStripMenuItem"
        Me.CrearNuevoParteDeTrabajoToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.CrearNuevoParteDeTrabajoToolStripMenuItem.Text = "Crear Nuevo Parte de Trabajo"
        '
        'ListadoDePartesDeTrabajoToolStripMenuItem
        '
        Me.ListadoDePartesDeTrabajoToolStripMenuItem.Name = "ListadoDePartesDeTrabajoToolStripMenuItem"
        Me.ListadoDePartesDeTrabajoToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.ListadoDePartesDeTrabajoToolStripMenuItem.Text = "Listado de Partes de Trabajo"
        '
        'HorariosToolStripMenuItem1
        '
        Me.HorariosToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoHorarioToolStripMenuItem1, Me.ListadoDeHorariosToolStripMenuItem1})
        Me.HorariosToolStripMenuItem1.Name = "HorariosToolStripMenuItem1"
        Me.HorariosToolStripMenuItem1.Size = New System.Drawing.Size(59, 20)
        Me.HorariosToolStripMenuItem1.Text = "Horarios"
        '
        'NuevoHorarioToolStripMenuItem1
        '
        Me.NuevoHorarioToolStripMenuItem1.Name = "NuevoHorarioToolStripMenuItem1"
        Me.NuevoHorarioToolStripMenuItem1.Size = New System.Drawing.Size(177, 22)
        Me.NuevoHorarioToolStripMenuItem1.Text = "Nuevo Horario"
        '
        'ListadoDeHorariosToolStripMenuItem1
        '
        Me.ListadoDeHorariosToolStripMenuItem1.Name = "ListadoDeHorariosToolStripMenuItem1"
        Me.ListadoDeHorariosToolStripMenuItem1.Size = New System.Drawing.Size(177, 22)
        Me.ListadoDeHorariosToolStripMenuItem1.Text = "Listado de Horarios"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.AsociarABaseDeDatosNETToolStripMenuItem, Me.ActualizarBaseDatosDeHuellasToolStripMenuItem, Me.ToolStripMenuItem4, Me.TipoConexionEspecialToolStripMenuItem, Me.CrearBaseDeDatosLocalToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(88, 20)
        Me.ToolStripMenuItem2.Text = "Base de Datos"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(241, 22)
        Me.ToolStripMenuItem3.Text = "Crear Base de Datos"
        '
        'AsociarABaseDeDatosNETToolStripMenuItem
        '
        Me.AsociarABaseDeDatosNETToolStripMenuItem.Name = "AsociarABaseDeDatosNETToolStripMenuItem"
        Me.AsociarABaseDeDatosNETToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.AsociarABaseDeDatosNETToolStripMenuItem.Text = "Asociar a Base de Datos .NET"
        '
        'ActualizarBaseDatosDeHuellasToolStripMenuItem
        '
        Me.ActualizarBaseDatosDeHuellasToolStripMenuItem.Name = "ActualizarBaseDatosDeHuellasToolStripMenuItem"
        Me.ActualizarBaseDatosDeHuellasToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.ActualizarBaseDatosDeHuellasToolStripMenuItem.Text = "Actualizar Base Datos de Huellas"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(241, 22)
        Me.ToolStripMenuItem4.Text = "Eliminar Base de Datos"
        '
        'TipoConexionEspecialToolStripMenuItem
        '
        Me.TipoConexionEspecialToolStripMenuItem.Name = "TipoConexionEspecialToolStripMenuItem"
        Me.TipoConexionEspecialToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.TipoConexionEspecialToolStripMenuItem.Text = "Tipo Conexion Especial"
        '
        'CrearBaseDeDatosLocalToolStripMenuItem
        '
        Me.CrearBaseDeDatosLocalToolStripMenuItem.Name = "CrearBaseDeDatosLocalToolStripMenuItem"
        Me.CrearBaseDeDatosLocalToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.CrearBaseDeDatosLocalToolStripMenuItem.Text = "Crear Base de Datos Local"
        '
        'ConfiguracionToolStripMenuItem
        '
        Me.ConfiguracionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TerminalBiometricoToolStripMenuItem, Me.EnviarMensajeAlTerminalToolStripMenuItem, Me.DistribuidorToolStripMenuItem, Me.SLKServicioLocalizacionToolStripMenuItem, Me.SirenaToolStripMenuItem, Me.FichajeManualToolStripMenuItem, Me.ImpresoraDePartesToolStripMenuItem, Me.EmpresaToolStripMenuItem})
        Me.ConfiguracionToolStripMenuItem.Name = "ConfiguracionToolStripMenuItem"
        Me.ConfiguracionToolStripMenuItem.Size = New System.Drawing.Size(85, 20)
        Me.ConfiguracionToolStripMenuItem.Text = "Configuracion"
        '
        'TerminalBiometricoToolStripMenuItem
        '
        Me.TerminalBiometricoToolStripMenuItem.Name = "TerminalBiometricoToolStripMenuItem"
        Me.TerminalBiometricoToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.TerminalBiometricoToolStripMenuItem.Text = "Terminal Biometrico"
        '
        'EnviarMensajeAlTerminalToolStripMenuItem
        '
        Me.EnviarMensajeAlTerminalToolStripMenuItem.Name = "EnviarMensajeAlTerminalToolStripMenuItem"
        Me.EnviarMensajeAlTerminalToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.EnviarMensajeAlTerminalToolStripMenuItem.Text = "Enviar Mensaje al Terminal"
        '
        'DistribuidorToolStripMenuItem
        '
        Me.DistribuidorToolStripMenuItem.Name = "DistribuidorToolStripMenuItem"
        Me.DistribuidorToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.DistribuidorToolStripMenuItem.Text = "Distribuidor"
        Me.DistribuidorToolStripMenuItem.Visible = False
        '
        'SLKServicioLocalizacionToolStripMenuItem
        '
        Me.SLKServicioLocalizacionToolStripMenuItem.Enabled = False
        Me.SLKServicioLocalizacionToolStripMenuItem.Name = "SLKServicioLocalizacionToolStripMenuItem"
        Me.SLKServicioLocalizacionToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.SLKServicioLocalizacionToolStripMenuItem.Text = "SLK Servicio Localizacion"
        '
        'SirenaToolStripMenuItem
        '
        Me.SirenaToolStripMenuItem.Name = "SirenaToolStripMenuItem"
        Me.SirenaToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.SirenaToolStripMenuItem.Text = "Sirena"
        '
        'FichajeManualToolStripMenuItem
        '
        Me.FichajeManualToolStripMenuItem.Name = "FichajeManualToolStripMenuItem"
        Me.FichajeManualToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.FichajeManualToolStripMenuItem.Text = "Fichajes e Incidencias Manual"
        '
        'ImpresoraDePartesToolStripMenuItem
        '
        Me.ImpresoraDePartesToolStripMenuItem.Name = "ImpresoraDePartesToolStripMenuItem"
        Me.ImpresoraDePartesToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.ImpresoraDePartesToolStripMenuItem.Text = "Impresora de Partes"
        '
        'EmpresaToolStripMenuItem
        '
        Me.EmpresaToolStripMenuItem.Name = "EmpresaToolStripMenuItem"
        Me.EmpresaToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.EmpresaToolStripMenuItem.Text = "Empresa"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AcercaDeVELTEVIKToolStripMenuItem, Me.AyudaToolStripMenuItem1, Me.RegistrarVELTEVIKToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem1.Text = "?"
        '
        'AcercaDeVELTEVIKToolStripMenuItem
        '
        Me.AcercaDeVELTEVIKToolStripMenuItem.Name = "AcercaDeVELTEVIKToolStripMenuItem"
        Me.AcercaDeVELTEVIKToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.AcercaDeVELTEVIKToolStripMenuItem.Text = "Acerca de VELTEVIK"
        '
        'AyudaToolStripMenuItem1
        '
        Me.AyudaToolStripMenuItem1.Name = "AyudaToolStripMenuItem1"
        Me.AyudaToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.AyudaToolStripMenuItem1.Text = "Ayuda"
        '
        'RegistrarVELTEVIKToolStripMenuItem
        '
        Me.RegistrarVELTEVIKToolStripMenuItem.Name = "RegistrarVELTEVIKToolStripMenuItem"
        Me.RegistrarVELTEVIKToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.RegistrarVELTEVIKToolStripMenuItem.Text = "Registrar VELTEVIK"
        '
        'ArchivoToolStripMenuItem
        '
        Me.ArchivoToolStripMenuItem.Name = "ArchivoToolStripMenuItem"
        Me.ArchivoToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.ArchivoToolStripMenuItem.Text = "Archivo"
        '
        'MinimizarToolStripMenuItem
        '
        Me.MinimizarToolStripMenuItem.Name = "MinimizarToolStripMenuItem"
        Me.MinimizarToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.MinimizarToolStripMenuItem.Text = "Minimizar a Icono"
        '
        'UsuariosToolStripMenuItem
        '
        Me.UsuariosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AltaDeUsuarioToolStripMenuItem, Me.FicharToolStripMenuItem, Me.ListadoDeUsuariosToolStripMenuItem, Me.ComprobacionDeHuellasToolStripMenuItem, Me.RegistrarIncidenciaToolStripMenuItem})
        Me.UsuariosToolStripMenuItem.Name = "UsuariosToolStripMenuItem"
        Me.UsuariosToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.UsuariosToolStripMenuItem.Text = "Usuarios"
        '
        'AltaDeUsuarioToolStripMenuItem
        '
        Me.AltaDeUsuarioToolStripMenuItem.Name = "AltaDeUsuarioToolStripMenuItem"
        Me.AltaDeUsuarioToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.AltaDeUsuarioToolStripMenuItem.Text = "Alta de Usuario"
        '
        'FicharToolStripMenuItem
        '
        Me.FicharToolStripMenuItem.Name = "FicharToolStripMenuItem"
        Me.FicharToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.FicharToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.FicharToolStripMenuItem.Text = "Fichar Usuario"
        '
        'ListadoDeUsuariosToolStripMenuItem
        '
        Me.ListadoDeUsuariosToolStripMenuItem.Name = "ListadoDeUsuariosToolStripMenuItem"
        Me.ListadoDeUsuariosToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ListadoDeUsuariosToolStripMenuItem.Text = "Listado de Usuarios"
        '
        'ComprobacionDeHuellasToolStripMenuItem
        '
        Me.ComprobacionDeHuellasToolStripMenuItem.Name = "ComprobacionDeHuellasToolStripMenuItem"
        Me.ComprobacionDeHuellasToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ComprobacionDeHuellasToolStripMenuItem.Text = "Comprobacion de Huellas"
        '
        'RegistrarIncidenciaToolStripMenuItem
        '
        Me.RegistrarIncidenciaToolStripMenuItem.Name = "RegistrarIncidenciaToolStripMenuItem"
        Me.RegistrarIncidenciaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.RegistrarIncidenciaToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.RegistrarIncidenciaToolStripMenuItem.Text = "Registrar Incidencia"
        '
        'DepartamentosToolStripMenuItem
        '
        Me.DepartamentosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DepartametosToolStripMenuItem, Me.SeccionesToolStripMenuItem})
        Me.DepartamentosToolStripMenuItem.Name = "DepartamentosToolStripMenuItem"
        Me.DepartamentosToolStripMenuItem.Size = New System.Drawing.Size(93, 20)
        Me.DepartamentosToolStripMenuItem.Text = "Departamentos"
        '
        'DepartametosToolStripMenuItem
        '
        Me.DepartametosToolStripMenuItem.Name = "DepartametosToolStripMenuItem"
        Me.DepartametosToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.DepartametosToolStripMenuItem.Text = "Departametos"
        '
        'SeccionesToolStripMenuItem
        '
        Me.SeccionesToolStripMenuItem.Name = "SeccionesToolStripMenuItem"
        Me.SeccionesToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.SeccionesToolStripMenuItem.Text = "Secciones"
        '
        'FichajesToolStripMenuItem
        '
        Me.FichajesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadoDeFichaesToolStripMenuItem, Me.ListadoDeFichajesEmparejadosToolStripMenuItem, Me.EmpleadosTrabajandoActualmenteToolStripMenuItem})
        Me.FichajesToolStripMenuItem.Name = "FichajesToolStripMenuItem"
        Me.FichajesToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.FichajesToolStripMenuItem.Text = "Fichajes"
        '
        'ListadoDeFichaesToolStripMenuItem
        '
        Me.ListadoDeFichaesToolStripMenuItem.Name = "ListadoDeFichaesToolStripMenuItem"
        Me.ListadoDeFichaesToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.ListadoDeFichaesToolStripMenuItem.Text = "Listado de Fichajes"
        '
        'ListadoDeFichajesEmparejadosToolStripMenuItem
        '
        Me.ListadoDeFichajesEmparejadosToolStripMenuItem.Name = "ListadoDeFichajesEmparejadosToolStripMenuItem"
        Me.ListadoDeFichajesEmparejadosToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.ListadoDeFichajesEmparejadosToolStripMenuItem.Text = "Listado de Fichajes Emparejados"
        '
        'EmpleadosTrabajandoActualmenteToolStripMenuItem
        '
        Me.EmpleadosTrabajandoActualmenteToolStripMenuItem.Name = "EmpleadosTrabajandoActualmenteToolStripMenuItem"
        Me.EmpleadosTrabajandoActualmenteToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.EmpleadosTrabajandoActualmenteToolStripMenuItem.Text = "Empleados Trabajando Actualmente"
        '
        'BaseDeDatosToolStripMenuItem
        '
        Me.BaseDeDatosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CrearBaseDeDatosToolStripMenuItem, Me.ElimiarBaseDeDatosToolStripMenuItem})
        Me.BaseDeDatosToolStripMenuItem.Name = "BaseDeDatosToolStripMenuItem"
        Me.BaseDeDatosToolStripMenuItem.Size = New System.Drawing.Size(88, 20)
        Me.BaseDeDatosToolStripMenuItem.Text = "Base de Datos"
        '
        'CrearBaseDeDatosToolStripMenuItem
        '
        Me.CrearBaseDeDatosToolStripMenuItem.Name = "CrearBaseDeDatosToolStripMenuItem"
        Me.CrearBaseDeDatosToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.CrearBaseDeDatosToolStripMenuItem.Text = "Crear Base de Datos"
        '
        'ElimiarBaseDeDatosToolStripMenuItem
        '
        Me.ElimiarBaseDeDatosToolStripMenuItem.Name = "ElimiarBaseDeDatosToolStripMenuItem"
        Me.ElimiarBaseDeDatosToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ElimiarBaseDeDatosToolStripMenuItem.Text = "Eliminar Base de Datos"
        '
        'IncidenciasToolStripMenuItem
        '
        Me.IncidenciasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TiposDeIncidenciaToolStripMenuItem, Me.ListadoDeIncidenciasToolStripMenuItem, Me.EmpleadosEnIncidenciaAcToolStripMenuItem})
        Me.IncidenciasToolStripMenuItem.Name = "IncidenciasToolStripMenuItem"
        Me.IncidenciasToolStripMenuItem.Size = New System.Drawing.Size(72, 20)
        Me.IncidenciasToolStripMenuItem.Text = "Incidencias"
        '
        'TiposDeIncidenciaToolStripMenuItem
        '
        Me.TiposDeIncidenciaToolStripMenuItem.Name = "TiposDeIncidenciaToolStripMenuItem"
        Me.TiposDeIncidenciaToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.TiposDeIncidenciaToolStripMenuItem.Text = "Tipos de Incidencia"
        '
        'ListadoDeIncidenciasToolStripMenuItem
        '
        Me.ListadoDeIncidenciasToolStripMenuItem.Name = "ListadoDeIncidenciasToolStripMenuItem"
        Me.ListadoDeIncidenciasToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.ListadoDeIncidenciasToolStripMenuItem.Text = "Listado de Incidencias"
        '
        'EmpleadosEnIncidenciaAcToolStripMenuItem
        '
        Me.EmpleadosEnIncidenciaAcToolStripMenuItem.Name = "EmpleadosEnIncidenciaAcToolStripMenuItem"
        Me.EmpleadosEnIncidenciaAcToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.EmpleadosEnIncidenciaAcToolStripMenuItem.Text = "Empleados en Incidencia Actualmente"
        '
        'HorariosToolStripMenuItem
        '
        Me.HorariosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoHorarioToolStripMenuItem, Me.ListadoDeHorariosToolStripMenuItem})
        Me.HorariosToolStripMenuItem.Name = "HorariosToolStripMenuItem"
        Me.HorariosToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.HorariosToolStripMenuItem.Text = "Horarios"
        '
        'NuevoHorarioToolStripMenuItem
        '
        Me.NuevoHorarioToolStripMenuItem.Name = "NuevoHorarioToolStripMenuItem"
        Me.NuevoHorarioToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.NuevoHorarioToolStripMenuItem.Text = "Nuevo Horario"
        '
        'ListadoDeHorariosToolStripMenuItem
        '
        Me.ListadoDeHorariosToolStripMenuItem.Name = "ListadoDeHorariosToolStripMenuItem"
        Me.ListadoDeHorariosToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.ListadoDeHorariosToolStripMenuItem.Text = "Listado de Horarios"
        '
        'AcercaDeVELTEVIKRetailToolStripMenuItem
        '
        Me.AcercaDeVELTEVIKRetailToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AcercaDeVELTEVIKRetailToolStripMenuItem1, Me.AyudaToolStripMenuItem, Me.RegistrarVELTEVIKRetailToolStripMenuItem})
        Me.AcercaDeVELTEVIKRetailToolStripMenuItem.Name = "AcercaDeVELTEVIKRetailToolStripMenuItem"
        Me.AcercaDeVELTEVIKRetailToolStripMenuItem.Size = New System.Drawing.Size(24, 20)
        Me.AcercaDeVELTEVIKRetailToolStripMenuItem.Text = "?"
        '
        'AcercaDeVELTEVIKRetailToolStripMenuItem1
        '
        Me.AcercaDeVELTEVIKRetailToolStripMenuItem1.Name = "AcercaDeVELTEVIKRetailToolStripMenuItem1"
        Me.AcercaDeVELTEVIKRetailToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.AcercaDeVELTEVIKRetailToolStripMenuItem1.Text = "Acerca de VELTEVIK"
        '
        'AyudaToolStripMenuItem
        '
        Me.AyudaToolStripMenuItem.Name = "AyudaToolStripMenuItem"
        Me.AyudaToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.AyudaToolStripMenuItem.Text = "Ayuda"
        '
        'RegistrarVELTEVIKRetailToolStripMenuItem
        '
        Me.RegistrarVELTEVIKRetailToolStripMenuItem.Name = "RegistrarVELTEVIKRetailToolStripMenuItem"
        Me.RegistrarVELTEVIKRetailToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.RegistrarVELTEVIKRetailToolStripMenuItem.Text = "Registrar VELTEVIK"
        '
        'server
        '
        Me.server.Location = New System.Drawing.Point(829, 37)
        Me.server.Name = "server"
        Me.server.Size = New System.Drawing.Size(120, 20)
        Me.server.TabIndex = 7
        Me.server.Visible = False
        '
        'password
        '
        Me.password.Location = New System.Drawing.Point(677, 37)
        Me.password.Name = "password"
        Me.password.Size = New System.Drawing.Size(120, 20)
        Me.password.TabIndex = 8
        Me.password.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.ok)
        Me.GroupBox1.Controls.Add(Me.textcompro2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.textcompro)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(221, 64)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(271, 163)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Comprobacion de Huellas"
        Me.GroupBox1.Visible = False
        '
        'ok
        '
        Me.ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ok.Location = New System.Drawing.Point(188, 99)
        Me.ok.Name = "ok"
        Me.ok.Size = New System.Drawing.Size(54, 25)
        Me.ok.TabIndex = 17
        Me.ok.Text = "Ok"
        Me.ok.UseVisualStyleBackColor = True
        '
        'textcompro2
        '
        Me.textcompro2.Location = New System.Drawing.Point(131, 69)
        Me.textcompro2.Name = "textcompro2"
        Me.textcompro2.Size = New System.Drawing.Size(112, 20)
        Me.textcompro2.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(26, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Nombre Usuario"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(26, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Codigo Usuario"
        '
        'textcompro
        '
        Me.textcompro.Location = New System.Drawing.Point(132, 39)
        Me.textcompro.Name = "textcompro"
        Me.textcompro.Size = New System.Drawing.Size(112, 20)
        Me.textcompro.TabIndex = 13
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripProgressBar1, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel2, Me.impre})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 661)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(981, 22)
        Me.StatusStrip1.TabIndex = 14
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(55, 17)
        Me.ToolStripStatusLabel1.Text = "Sin datos"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(69, 17)
        Me.ToolStripProgressBar1.Text = "Conexion OK"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(15, 17)
        Me.ToolStripStatusLabel4.Text = "."
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(98, 17)
        Me.ToolStripStatusLabel2.Text = "Impresora Partes:"
        '
        'impre
        '
        Me.impre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.impre.Name = "impre"
        Me.impre.Size = New System.Drawing.Size(46, 17)
        Me.impre.Text = "Ninguna"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(55, 17)
        Me.ToolStripStatusLabel3.Text = "Sin datos."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(828, 621)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Version"
        '
        'ver
        '
        Me.ver.AutoSize = True
        Me.ver.BackColor = System.Drawing.Color.Transparent
        Me.ver.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ver.ForeColor = System.Drawing.Color.White
        Me.ver.Location = New System.Drawing.Point(876, 621)
        Me.ver.Name = "ver"
        Me.ver.Size = New System.Drawing.Size(49, 13)
        Me.ver.TabIndex = 16
        Me.ver.Text = "Version"
        '
        'checkbd
        '
        Me.checkbd.AutoSize = True
        Me.checkbd.BackColor = System.Drawing.Color.Transparent
        Me.checkbd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkbd.ForeColor = System.Drawing.Color.White
        Me.checkbd.Location = New System.Drawing.Point(798, 637)
        Me.checkbd.Name = "checkbd"
        Me.checkbd.Size = New System.Drawing.Size(160, 13)
        Me.checkbd.TabIndex = 17
        Me.checkbd.Text = "Es preciso actualizar la BD"
        Me.checkbd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "VELTEVIK"
        Me.NotifyIcon1.Visible = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "C:\Documents and Settings\Usuario\Mis documentos\Ayuda VELTEVIK.chm"
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(39, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Label4"
        Me.Label4.Visible = False
        '
        'distri
        '
        Me.distri.AutoSize = True
        Me.distri.BackColor = System.Drawing.Color.Transparent
        Me.distri.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.distri.ForeColor = System.Drawing.Color.White
        Me.distri.Location = New System.Drawing.Point(443, 637)
        Me.distri.Name = "distri"
        Me.distri.Size = New System.Drawing.Size(15, 13)
        Me.distri.TabIndex = 20
        Me.distri.Text = "--"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'Timer3
        '
        Me.Timer3.Interval = 9999
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.ntarjeta)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(498, 64)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(271, 105)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tarjeta de Proximidad Desconocida"
        Me.GroupBox2.Visible = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(190, 65)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(54, 25)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "Ok"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(18, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Numero de Tarjeta"
        '
        'ntarjeta
        '
        Me.ntarjeta.Location = New System.Drawing.Point(132, 39)
        Me.ntarjeta.Name = "ntarjeta"
        Me.ntarjeta.Size = New System.Drawing.Size(112, 20)
        Me.ntarjeta.TabIndex = 13
        '
        'Timer8
        '
        Me.Timer8.Interval = 1000
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(775, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(194, 44)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "VELTEVIK .NET"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(780, 78)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(181, 15)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Velnenix Control de Presencia"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(5, 575)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(103, 83)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 25
        Me.PictureBox1.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Kabel Ult BT", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(111, 608)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(149, 35)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "VelneNix"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Kabel Ult BT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(83, 642)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(204, 16)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Software - Biometria - Seguridad"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.nserie)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.White
        Me.GroupBox5.Location = New System.Drawing.Point(369, 174)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(191, 100)
        Me.GroupBox5.TabIndex = 92
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Aviso Importante"
        Me.GroupBox5.Visible = False
        '
        'nserie
        '
        Me.nserie.Location = New System.Drawing.Point(6, 82)
        Me.nserie.Name = "nserie"
        Me.nserie.Size = New System.Drawing.Size(179, 13)
        Me.nserie.TabIndex = 1
        Me.nserie.Text = "Label14"
        Me.nserie.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(176, 58)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Durante los proximos dias se cambiará el sistema. Por favor anote este Nº de ser" & _
    "ie para insertarlo cuando se lo pida: "
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer4
        '
        Me.Timer4.Interval = 1000
        '
        'Timer5e
        '
        Me.Timer5e.Interval = 1000
        '
        'desc1
        '
        Me.desc1.Location = New System.Drawing.Point(498, 279)
        Me.desc1.Name = "desc1"
        Me.desc1.Size = New System.Drawing.Size(100, 20)
        Me.desc1.TabIndex = 102
        Me.desc1.Visible = False
        '
        'ip1
        '
        Me.ip1.Location = New System.Drawing.Point(382, 279)
        Me.ip1.Name = "ip1"
        Me.ip1.Size = New System.Drawing.Size(100, 20)
        Me.ip1.TabIndex = 101
        Me.ip1.Visible = False
        '
        'desc2
        '
        Me.desc2.Location = New System.Drawing.Point(498, 305)
        Me.desc2.Name = "desc2"
        Me.desc2.Size = New System.Drawing.Size(100, 20)
        Me.desc2.TabIndex = 100
        Me.desc2.Visible = False
        '
        'ip2
        '
        Me.ip2.Location = New System.Drawing.Point(382, 305)
        Me.ip2.Name = "ip2"
        Me.ip2.Size = New System.Drawing.Size(100, 20)
        Me.ip2.TabIndex = 99
        Me.ip2.Visible = False
        '
        'desc5
        '
        Me.desc5.Location = New System.Drawing.Point(498, 383)
        Me.desc5.Name = "desc5"
        Me.desc5.Size = New System.Drawing.Size(100, 20)
        Me.desc5.TabIndex = 98
        Me.desc5.Visible = False
        '
        'ip5
        '
        Me.ip5.Location = New System.Drawing.Point(382, 383)
        Me.ip5.Name = "ip5"
        Me.ip5.Size = New System.Drawing.Size(100, 20)
        Me.ip5.TabIndex = 97
        Me.ip5.Visible = False
        '
        'desc4
        '
        Me.desc4.Location = New System.Drawing.Point(498, 357)
        Me.desc4.Name = "desc4"
        Me.desc4.Size = New System.Drawing.Size(100, 20)
        Me.desc4.TabIndex = 96
        Me.desc4.Visible = False
        '
        'ip4
        '
        Me.ip4.Location = New System.Drawing.Point(382, 357)
        Me.ip4.Name = "ip4"
        Me.ip4.Size = New System.Drawing.Size(100, 20)
        Me.ip4.TabIndex = 95
        Me.ip4.Visible = False
        '
        'desc3
        '
        Me.desc3.Location = New System.Drawing.Point(498, 331)
        Me.desc3.Name = "desc3"
        Me.desc3.Size = New System.Drawing.Size(100, 20)
        Me.desc3.TabIndex = 94
        Me.desc3.Visible = False
        '
        'ip3
        '
        Me.ip3.Location = New System.Drawing.Point(382, 331)
        Me.ip3.Name = "ip3"
        Me.ip3.Size = New System.Drawing.Size(100, 20)
        Me.ip3.TabIndex = 93
        Me.ip3.Visible = False
        '
        'kbio2
        '
        Me.kbio2.Location = New System.Drawing.Point(259, 396)
        Me.kbio2.Name = "kbio2"
        Me.kbio2.Size = New System.Drawing.Size(28, 20)
        Me.kbio2.TabIndex = 103
        Me.kbio2.Visible = False
        '
        'Timer6
        '
        Me.Timer6.Interval = 1000
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(847, 549)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(65, 55)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 104
        Me.PictureBox3.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(844, 533)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 13)
        Me.Label10.TabIndex = 105
        Me.Label10.Text = "Valido para"
        '
        'prtDialog
        '
        Me.prtDialog.UseEXDialog = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(4, 59)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(25, 12)
        Me.Label11.TabIndex = 313
        Me.Label11.Text = "IAD:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'la_ID_IAD
        '
        Me.la_ID_IAD.AutoSize = True
        Me.la_ID_IAD.BackColor = System.Drawing.Color.Transparent
        Me.la_ID_IAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.la_ID_IAD.ForeColor = System.Drawing.Color.White
        Me.la_ID_IAD.Location = New System.Drawing.Point(28, 59)
        Me.la_ID_IAD.Name = "la_ID_IAD"
        Me.la_ID_IAD.Size = New System.Drawing.Size(8, 12)
        Me.la_ID_IAD.TabIndex = 312
        Me.la_ID_IAD.Text = "-"
        Me.la_ID_IAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.White
        Me.PictureBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(5, 27)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(31, 31)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox11.TabIndex = 311
        Me.PictureBox11.TabStop = False
        Me.PictureBox11.Visible = False
        '
        'PictureBox12
        '
        Me.PictureBox12.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(5, 27)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(31, 31)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox12.TabIndex = 310
        Me.PictureBox12.TabStop = False
        Me.PictureBox12.Visible = False
        '
        'iadok
        '
        Me.iadok.AutoSize = True
        Me.iadok.BackColor = System.Drawing.Color.Transparent
        Me.iadok.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iadok.ForeColor = System.Drawing.Color.White
        Me.iadok.Location = New System.Drawing.Point(38, 30)
        Me.iadok.Name = "iadok"
        Me.iadok.Size = New System.Drawing.Size(155, 12)
        Me.iadok.TabIndex = 309
        Me.iadok.Text = "I.A.D.: Sistema Comprobado."
        Me.iadok.Visible = False
        '
        'iad
        '
        Me.iad.AutoSize = True
        Me.iad.BackColor = System.Drawing.Color.Transparent
        Me.iad.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iad.ForeColor = System.Drawing.Color.White
        Me.iad.Location = New System.Drawing.Point(38, 30)
        Me.iad.Name = "iad"
        Me.iad.Size = New System.Drawing.Size(184, 12)
        Me.iad.TabIndex = 308
        Me.iad.Text = "I.A.D.: Comprobando el Sistema ..."
        Me.iad.Visible = False
        '
        'aviso
        '
        Me.aviso.AutoSize = True
        Me.aviso.BackColor = System.Drawing.Color.White
        Me.aviso.Location = New System.Drawing.Point(39, 45)
        Me.aviso.Name = "aviso"
        Me.aviso.Size = New System.Drawing.Size(39, 13)
        Me.aviso.TabIndex = 307
        Me.aviso.Text = "Label3"
        Me.aviso.Visible = False
        '
        'Timer5
        '
        Me.Timer5.Interval = 1000
        '
        'msgIAD
        '
        Me.msgIAD.BackColor = System.Drawing.Color.Transparent
        Me.msgIAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.msgIAD.ForeColor = System.Drawing.Color.White
        Me.msgIAD.Location = New System.Drawing.Point(174, 518)
        Me.msgIAD.Name = "msgIAD"
        Me.msgIAD.Size = New System.Drawing.Size(615, 66)
        Me.msgIAD.TabIndex = 314
        Me.msgIAD.Text = "Mensaje IAD"
        Me.msgIAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.msgIAD.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ultima_version_Autorizada)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.asis_cuidado)
        Me.Panel1.Controls.Add(Me.asis_no)
        Me.Panel1.Controls.Add(Me.comen_asis)
        Me.Panel1.Controls.Add(Me.asis_si)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.asis_nose)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.f_hasta_Asis)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.est_Asis)
        Me.Panel1.Location = New System.Drawing.Point(3, 77)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(212, 197)
        Me.Panel1.TabIndex = 315
        '
        'ultima_version_Autorizada
        '
        Me.ultima_version_Autorizada.AutoSize = True
        Me.ultima_version_Autorizada.BackColor = System.Drawing.Color.Transparent
        Me.ultima_version_Autorizada.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultima_version_Autorizada.ForeColor = System.Drawing.Color.White
        Me.ultima_version_Autorizada.Location = New System.Drawing.Point(105, 107)
        Me.ultima_version_Autorizada.Name = "ultima_version_Autorizada"
        Me.ultima_version_Autorizada.Size = New System.Drawing.Size(72, 11)
        Me.ultima_version_Autorizada.TabIndex = 308
        Me.ultima_version_Autorizada.Text = "Sin determinar"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(105, 90)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(99, 12)
        Me.Label28.TabIndex = 307
        Me.Label28.Text = "Version Permitida:"
        '
        'asis_cuidado
        '
        Me.asis_cuidado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.asis_cuidado.Image = CType(resources.GetObject("asis_cuidado.Image"), System.Drawing.Image)
        Me.asis_cuidado.Location = New System.Drawing.Point(5, 23)
        Me.asis_cuidado.Name = "asis_cuidado"
        Me.asis_cuidado.Size = New System.Drawing.Size(96, 96)
        Me.asis_cuidado.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.asis_cuidado.TabIndex = 304
        Me.asis_cuidado.TabStop = False
        Me.asis_cuidado.Visible = False
        '
        'asis_no
        '
        Me.asis_no.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.asis_no.Image = CType(resources.GetObject("asis_no.Image"), System.Drawing.Image)
        Me.asis_no.Location = New System.Drawing.Point(4, 23)
        Me.asis_no.Name = "asis_no"
        Me.asis_no.Size = New System.Drawing.Size(96, 96)
        Me.asis_no.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.asis_no.TabIndex = 303
        Me.asis_no.TabStop = False
        Me.asis_no.Visible = False
        '
        'comen_asis
        '
        Me.comen_asis.BackColor = System.Drawing.Color.Transparent
        Me.comen_asis.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comen_asis.ForeColor = System.Drawing.Color.White
        Me.comen_asis.Location = New System.Drawing.Point(3, 133)
        Me.comen_asis.Name = "comen_asis"
        Me.comen_asis.Size = New System.Drawing.Size(204, 62)
        Me.comen_asis.TabIndex = 303
        Me.comen_asis.Text = "Sin Comentarios."
        '
        'asis_si
        '
        Me.asis_si.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.asis_si.Image = CType(resources.GetObject("asis_si.Image"), System.Drawing.Image)
        Me.asis_si.Location = New System.Drawing.Point(3, 23)
        Me.asis_si.Name = "asis_si"
        Me.asis_si.Size = New System.Drawing.Size(96, 96)
        Me.asis_si.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.asis_si.TabIndex = 302
        Me.asis_si.TabStop = False
        Me.asis_si.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(3, 120)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 12)
        Me.Label14.TabIndex = 302
        Me.Label14.Text = "Nota:"
        '
        'asis_nose
        '
        Me.asis_nose.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.asis_nose.Image = CType(resources.GetObject("asis_nose.Image"), System.Drawing.Image)
        Me.asis_nose.Location = New System.Drawing.Point(3, 23)
        Me.asis_nose.Name = "asis_nose"
        Me.asis_nose.Size = New System.Drawing.Size(96, 96)
        Me.asis_nose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.asis_nose.TabIndex = 296
        Me.asis_nose.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(2, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(192, 12)
        Me.Label12.TabIndex = 297
        Me.Label12.Text = "Asistencia Tecnica / Actualizaciones"
        '
        'f_hasta_Asis
        '
        Me.f_hasta_Asis.AutoSize = True
        Me.f_hasta_Asis.BackColor = System.Drawing.Color.Transparent
        Me.f_hasta_Asis.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f_hasta_Asis.ForeColor = System.Drawing.Color.White
        Me.f_hasta_Asis.Location = New System.Drawing.Point(105, 74)
        Me.f_hasta_Asis.Name = "f_hasta_Asis"
        Me.f_hasta_Asis.Size = New System.Drawing.Size(72, 11)
        Me.f_hasta_Asis.TabIndex = 301
        Me.f_hasta_Asis.Text = "Sin determinar"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(105, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 12)
        Me.Label15.TabIndex = 298
        Me.Label15.Text = "Estado:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(105, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 12)
        Me.Label16.TabIndex = 300
        Me.Label16.Text = "Valida Hasta:"
        '
        'est_Asis
        '
        Me.est_Asis.AutoSize = True
        Me.est_Asis.BackColor = System.Drawing.Color.Transparent
        Me.est_Asis.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.est_Asis.ForeColor = System.Drawing.Color.White
        Me.est_Asis.Location = New System.Drawing.Point(105, 38)
        Me.est_Asis.Name = "est_Asis"
        Me.est_Asis.Size = New System.Drawing.Size(72, 11)
        Me.est_Asis.TabIndex = 299
        Me.est_Asis.Text = "Sin determinar"
        '
        'mejoras
        '
        Me.mejoras.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mejoras.BackColor = System.Drawing.Color.MistyRose
        Me.mejoras.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mejoras.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mejoras.Location = New System.Drawing.Point(691, 188)
        Me.mejoras.Name = "mejoras"
        Me.mejoras.ReadOnly = True
        Me.mejoras.Size = New System.Drawing.Size(287, 282)
        Me.mejoras.TabIndex = 317
        Me.mejoras.Text = resources.GetString("mejoras.Text")
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(749, 174)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(163, 17)
        Me.CheckBox1.TabIndex = 316
        Me.CheckBox1.Text = "Mostrar Nuevas Mejoras"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'ml
        '
        Me.ml.AutoSize = True
        Me.ml.BackColor = System.Drawing.Color.Green
        Me.ml.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ml.ForeColor = System.Drawing.Color.White
        Me.ml.Location = New System.Drawing.Point(826, 106)
        Me.ml.Name = "ml"
        Me.ml.Size = New System.Drawing.Size(73, 13)
        Me.ml.TabIndex = 318
        Me.ml.Text = "Modo Local"
        Me.ml.Visible = False
        '
        'pass_Ad
        '
        Me.pass_Ad.Location = New System.Drawing.Point(36, 502)
        Me.pass_Ad.Name = "pass_Ad"
        Me.pass_Ad.Size = New System.Drawing.Size(120, 20)
        Me.pass_Ad.TabIndex = 324
        Me.pass_Ad.Visible = False
        '
        'pass_usu
        '
        Me.pass_usu.Location = New System.Drawing.Point(191, 502)
        Me.pass_usu.Name = "pass_usu"
        Me.pass_usu.Size = New System.Drawing.Size(120, 20)
        Me.pass_usu.TabIndex = 323
        Me.pass_usu.Visible = False
        '
        'ID_USU
        '
        Me.ID_USU.Location = New System.Drawing.Point(227, 420)
        Me.ID_USU.Name = "ID_USU"
        Me.ID_USU.Size = New System.Drawing.Size(120, 20)
        Me.ID_USU.TabIndex = 322
        Me.ID_USU.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(498, 924)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(156, 47)
        Me.Button2.TabIndex = 321
        Me.Button2.Text = "Fichaje Rapido"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(382, 420)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(120, 20)
        Me.TextBox1.TabIndex = 320
        Me.TextBox1.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(534, 420)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(120, 20)
        Me.TextBox2.TabIndex = 319
        Me.TextBox2.Visible = False
        '
        'form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(981, 683)
        Me.Controls.Add(Me.pass_Ad)
        Me.Controls.Add(Me.pass_usu)
        Me.Controls.Add(Me.ID_USU)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.ml)
        Me.Controls.Add(Me.mejoras)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.msgIAD)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.la_ID_IAD)
        Me.Controls.Add(Me.PictureBox11)
        Me.Controls.Add(Me.PictureBox12)
        Me.Controls.Add(Me.iadok)
        Me.Controls.Add(Me.iad)
        Me.Controls.Add(Me.aviso)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.kbio2)
        Me.Controls.Add(Me.desc1)
        Me.Controls.Add(Me.ip1)
        Me.Controls.Add(Me.desc2)
        Me.Controls.Add(Me.ip2)
        Me.Controls.Add(Me.desc5)
        Me.Controls.Add(Me.ip5)
        Me.Controls.Add(Me.desc4)
        Me.Controls.Add(Me.ip4)
        Me.Controls.Add(Me.desc3)
        Me.Controls.Add(Me.ip3)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.distri)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.checkbd)
        Me.Controls.Add(Me.ver)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.password)
        Me.Controls.Add(Me.server)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox5)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VELTEVIK .NET"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.asis_cuidado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.asis_no, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.asis_si, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.asis_nose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
