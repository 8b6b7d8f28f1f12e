Partial Class frmPacientes
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.imgIconos = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuEscaneos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuEscaneoFosas = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEscaneoTotal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEscaneoCervical = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEscaneoLumbar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNeuroCalometro = New System.Windows.Forms.ToolStripMenuItem()
        Me.tabPacientes = New System.Windows.Forms.TabControl()
        Me.tabDatosPacientes = New System.Windows.Forms.TabPage()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.lblDni = New System.Windows.Forms.Label()
        Me.txtDni = New System.Windows.Forms.TextBox()
        Me.lblSexo = New System.Windows.Forms.Label()
        Me.cboSexo = New System.Windows.Forms.ComboBox()
        Me.lblDireccion = New System.Windows.Forms.Label()
        Me.txtDireccion = New System.Windows.Forms.TextBox()
        Me.lblLocalidad = New System.Windows.Forms.Label()
        Me.txtLocalidad = New System.Windows.Forms.TextBox()
        Me.lblProvincia = New System.Windows.Forms.Label()
        Me.txtProvincia = New System.Windows.Forms.TextBox()
        Me.lblTelefono = New System.Windows.Forms.Label()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.lblMail = New System.Windows.Forms.Label()
        Me.txtMail = New System.Windows.Forms.TextBox()
        Me.lblFechaNacimiento = New System.Windows.Forms.Label()
        Me.dtFechaNacimiento = New System.Windows.Forms.DateTimePicker()
        Me.txtEdad = New System.Windows.Forms.TextBox()
        Me.lblEdad = New System.Windows.Forms.Label()
        Me.lblObservaciones = New System.Windows.Forms.Label()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.cmdLimpiarCampos = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.cmdModificar = New System.Windows.Forms.Button()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.tabHistoriaClinica = New System.Windows.Forms.TabPage()
        Me.lstDatos = New System.Windows.Forms.ListView()
        Me.colFecha = New System.Windows.Forms.ColumnHeader()
        Me.colTratamiento = New System.Windows.Forms.ColumnHeader()
        Me.colEscaneo = New System.Windows.Forms.ColumnHeader()
        Me.cmdEliminarHC = New System.Windows.Forms.Button()
        Me.tabTratamientos = New System.Windows.Forms.TabPage()
        Me.lblFechaSeleccionada = New System.Windows.Forms.Label()
        Me.cboTipoTratamiento = New System.Windows.Forms.ComboBox()
        Me.chkNoAsistio = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtOCC = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtC1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtC2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtC3 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtC4 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtC5 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtC6 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtC7 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtD1 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtD2 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtD3 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtD4 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtD5 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtD6 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtD7 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtD8 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtD9 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtD10 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtD11 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtD12 = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtL1 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtL2 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtL3 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtL4 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtL5 = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtLS = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtLII = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtLID = New System.Windows.Forms.TextBox()
        Me.lblObservacionesTratamiento = New System.Windows.Forms.Label()
        Me.txtObservacionesPaciente = New System.Windows.Forms.TextBox()
        Me.cmdGuardarTratamiento = New System.Windows.Forms.Button()
        Me.cmdEliminarTratamiento = New System.Windows.Forms.Button()
        Me.tabEscaneos = New System.Windows.Forms.TabPage()
        Me.panelLecturas = New System.Windows.Forms.FlowLayoutPanel()
        Me.panelLectura1 = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblHoraPre1 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lblHoraPost1 = New System.Windows.Forms.Label()
        Me.lblClose01 = New System.Windows.Forms.Label()
        Me.picPre1 = New System.Windows.Forms.PictureBox()
        Me.picPost1 = New System.Windows.Forms.PictureBox()
        Me.cmdAddPre1 = New System.Windows.Forms.Button()
        Me.cmdQuitPre1 = New System.Windows.Forms.Button()
        Me.cmdAddPost1 = New System.Windows.Forms.Button()
        Me.cmdQuitPost1 = New System.Windows.Forms.Button()
        Me.panelLectura2 = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lblHoraPre2 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lblHoraPost2 = New System.Windows.Forms.Label()
        Me.lblClose02 = New System.Windows.Forms.Label()
        Me.picPre2 = New System.Windows.Forms.PictureBox()
        Me.picPost2 = New System.Windows.Forms.PictureBox()
        Me.cmdAddPre2 = New System.Windows.Forms.Button()
        Me.cmdQuitPre2 = New System.Windows.Forms.Button()
        Me.cmdAddPost2 = New System.Windows.Forms.Button()
        Me.cmdQuitPost2 = New System.Windows.Forms.Button()
        Me.panelLectura3 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lblHoraPre3 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblHoraPost3 = New System.Windows.Forms.Label()
        Me.lblClose03 = New System.Windows.Forms.Label()
        Me.picPre3 = New System.Windows.Forms.PictureBox()
        Me.picPost3 = New System.Windows.Forms.PictureBox()
        Me.cmdAddPre3 = New System.Windows.Forms.Button()
        Me.cmdQuitPre3 = New System.Windows.Forms.Button()
        Me.cmdAddPost3 = New System.Windows.Forms.Button()
        Me.cmdQuitPost3 = New System.Windows.Forms.Button()
        Me.panelLectura4 = New System.Windows.Forms.Panel()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lblHoraPre4 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.lblHoraPost4 = New System.Windows.Forms.Label()
        Me.lblClose04 = New System.Windows.Forms.Label()
        Me.picPre4 = New System.Windows.Forms.PictureBox()
        Me.picPost4 = New System.Windows.Forms.PictureBox()
        Me.cmdAddPre4 = New System.Windows.Forms.Button()
        Me.cmdQuitPre4 = New System.Windows.Forms.Button()
        Me.cmdAddPost4 = New System.Windows.Forms.Button()
        Me.cmdQuitPost4 = New System.Windows.Forms.Button()
        Me.panelLectura5 = New System.Windows.Forms.Panel()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.lblHoraPre5 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.lblHoraPost5 = New System.Windows.Forms.Label()
        Me.lblClose05 = New System.Windows.Forms.Label()
        Me.picPre5 = New System.Windows.Forms.PictureBox()
        Me.picPost5 = New System.Windows.Forms.PictureBox()
        Me.cmdAddPre5 = New System.Windows.Forms.Button()
        Me.cmdQuitPre5 = New System.Windows.Forms.Button()
        Me.cmdAddPost5 = New System.Windows.Forms.Button()
        Me.cmdQuitPost5 = New System.Windows.Forms.Button()
        Me.panelLectura6 = New System.Windows.Forms.Panel()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.lblHoraPre6 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.lblHoraPost6 = New System.Windows.Forms.Label()
        Me.lblClose06 = New System.Windows.Forms.Label()
        Me.picPre6 = New System.Windows.Forms.PictureBox()
        Me.picPost6 = New System.Windows.Forms.PictureBox()
        Me.cmdAddPre6 = New System.Windows.Forms.Button()
        Me.cmdQuitPre6 = New System.Windows.Forms.Button()
        Me.cmdAddPost6 = New System.Windows.Forms.Button()
        Me.cmdQuitPost6 = New System.Windows.Forms.Button()
        Me.cmdEscaneoFosas = New System.Windows.Forms.Button()
        Me.cmdEscaneoTotal = New System.Windows.Forms.Button()
        Me.cmdEscaneoCervical = New System.Windows.Forms.Button()
        Me.cmdEscaneoLumbar = New System.Windows.Forms.Button()
        Me.cmdNeurocalometro = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdGuardarLecturas = New System.Windows.Forms.Button()
        Me.tabAfecciones = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.panelLectura1_a = New System.Windows.Forms.Panel()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.lblHoraPre1_a = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.lblHoraPost1_a = New System.Windows.Forms.Label()
        Me.PicPre1_a = New System.Windows.Forms.PictureBox()
        Me.PicPost1_a = New System.Windows.Forms.PictureBox()
        Me.panelLectura2_a = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblHoraPre2_a = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblHoraPost2_a = New System.Windows.Forms.Label()
        Me.PicPre2_a = New System.Windows.Forms.PictureBox()
        Me.PicPost2_a = New System.Windows.Forms.PictureBox()
        Me.panelLectura3_a = New System.Windows.Forms.Panel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblHoraPre3_a = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lblHoraPost3_a = New System.Windows.Forms.Label()
        Me.PicPre3_a = New System.Windows.Forms.PictureBox()
        Me.PicPost3_a = New System.Windows.Forms.PictureBox()
        Me.panelLectura4_a = New System.Windows.Forms.Panel()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.lblHoraPre4_a = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.lblHoraPost4_a = New System.Windows.Forms.Label()
        Me.PicPre4_a = New System.Windows.Forms.PictureBox()
        Me.PicPost4_a = New System.Windows.Forms.PictureBox()
        Me.panelLectura5_a = New System.Windows.Forms.Panel()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.lblHoraPre5_a = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.lblHoraPost5_a = New System.Windows.Forms.Label()
        Me.PicPre5_a = New System.Windows.Forms.PictureBox()
        Me.PicPost5_a = New System.Windows.Forms.PictureBox()
        Me.panelLectura6_a = New System.Windows.Forms.Panel()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.lblHoraPre6_a = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.lblHoraPost6_a = New System.Windows.Forms.Label()
        Me.PicPre6_a = New System.Windows.Forms.PictureBox()
        Me.PicPost6_a = New System.Windows.Forms.PictureBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Pic_Organos = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Pic_Nervioso = New System.Windows.Forms.PictureBox()
        Me.lblPacienteSeleccionado = New System.Windows.Forms.Label()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.mnuNuevoPaciente = New System.Windows.Forms.ToolStripButton()
        Me.mnuAbrirPaciente = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLimpiarCampos = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportePacientes = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIdiomaEspanol = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIdiomaIngles = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIdiomaPortugues = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuEstabilizarTemperaturas = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraficoLineas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuProfesional = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportDataBase = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackUpBaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestaurarBaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuElegirIdioma = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuConfigurarPuerto = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInstalarDriver = New System.Windows.Forms.ToolStripMenuItem()
        Me.InstalarCrystalReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompilacionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuArchivo = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbrir = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuImprimir = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSalir = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVerBarraHerramientas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVerBarraEstado = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpciones = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportarBaseDatos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPuertoComunicaciones = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuIdioma = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHerramientas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAyuda = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContents = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIndice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBuscar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAcercade = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.toolStript1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CachedcrystalReportPacientes1 = New CachedcrystalReportPacientes()
        Me.CachedcrystalReportVistaPrevia1 = New CachedcrystalReportVistaPrevia()
        Me.mnuEscaneos.SuspendLayout()
        Me.tabPacientes.SuspendLayout()
        Me.tabDatosPacientes.SuspendLayout()
        Me.tabHistoriaClinica.SuspendLayout()
        Me.tabTratamientos.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tabEscaneos.SuspendLayout()
        Me.panelLecturas.SuspendLayout()
        Me.panelLectura1.SuspendLayout()
        CType(Me.picPre1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPost1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelLectura2.SuspendLayout()
        CType(Me.picPre2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPost2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelLectura3.SuspendLayout()
        CType(Me.picPre3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPost3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelLectura4.SuspendLayout()
        CType(Me.picPre4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPost4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelLectura5.SuspendLayout()
        CType(Me.picPre5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPost5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelLectura6.SuspendLayout()
        CType(Me.picPre6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPost6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAfecciones.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.panelLectura1_a.SuspendLayout()
        CType(Me.PicPre1_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPost1_a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelLectura2_a.SuspendLayout()
        CType(Me.PicPre2_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPost2_a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelLectura3_a.SuspendLayout()
        CType(Me.PicPre3_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPost3_a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelLectura4_a.SuspendLayout()
        CType(Me.PicPre4_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPost4_a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelLectura5_a.SuspendLayout()
        CType(Me.PicPre5_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPost5_a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelLectura6_a.SuspendLayout()
        CType(Me.PicPre6_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPost6_a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Pic_Organos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.Pic_Nervioso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'imgIconos
        '
        Me.imgIconos.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgIconos.Images.Add(My.Resources.Resources.OK)
        Me.imgIconos.Images.Add(My.Resources.Resources.No_entry)
        Me.imgIconos.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgIconos.TransparentColor = System.Drawing.Color.Transparent
        '
        'mnuEscaneos
        '
        Me.mnuEscaneos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEscaneoFosas, Me.mnuEscaneoTotal, Me.mnuEscaneoCervical, Me.mnuEscaneoLumbar, Me.mnuNeuroCalometro})
        Me.mnuEscaneos.Name = "mnuEscaneos"
        '
        'mnuEscaneoFosas
        '
        Me.mnuEscaneoFosas.Name = "mnuEscaneoFosas"
        Me.mnuEscaneoFosas.Text = "Escaneo de fosas"
        '
        'mnuEscaneoTotal
        '
        Me.mnuEscaneoTotal.Name = "mnuEscaneoTotal"
        Me.mnuEscaneoTotal.Text = "Escaneo total"
        '
        'mnuEscaneoCervical
        '
        Me.mnuEscaneoCervical.Name = "mnuEscaneoCervical"
        Me.mnuEscaneoCervical.Text = "Escaneo cervical"
        '
        'mnuEscaneoLumbar
        '
        Me.mnuEscaneoLumbar.Name = "mnuEscaneoLumbar"
        Me.mnuEscaneoLumbar.Text = "Escaneo lumbar"
        '
        'mnuNeuroCalometro
        '
        Me.mnuNeuroCalometro.Name = "mnuNeuroCalometro"
        Me.mnuNeuroCalometro.Text = "Neurocalómetro"
        '
        'tabPacientes
        '
        Me.tabPacientes.Controls.Add(Me.tabDatosPacientes)
        Me.tabPacientes.Controls.Add(Me.tabHistoriaClinica)
        Me.tabPacientes.Controls.Add(Me.tabTratamientos)
        Me.tabPacientes.Controls.Add(Me.tabEscaneos)
        Me.tabPacientes.Controls.Add(Me.tabAfecciones)
        Me.tabPacientes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPacientes.Location = New System.Drawing.Point(0, 77)
        Me.tabPacientes.Name = "tabPacientes"
        Me.tabPacientes.SelectedIndex = 0
        Me.tabPacientes.Size = New System.Drawing.Size(1000, 600)
        Me.tabPacientes.TabIndex = 2
        '
        'tabDatosPacientes
        '
        Me.tabDatosPacientes.Controls.Add(Me.lblNombre)
        Me.tabDatosPacientes.Controls.Add(Me.txtNombre)
        Me.tabDatosPacientes.Controls.Add(Me.lblDni)
        Me.tabDatosPacientes.Controls.Add(Me.txtDni)
        Me.tabDatosPacientes.Controls.Add(Me.lblSexo)
        Me.tabDatosPacientes.Controls.Add(Me.cboSexo)
        Me.tabDatosPacientes.Controls.Add(Me.lblDireccion)
        Me.tabDatosPacientes.Controls.Add(Me.txtDireccion)
        Me.tabDatosPacientes.Controls.Add(Me.lblLocalidad)
        Me.tabDatosPacientes.Controls.Add(Me.txtLocalidad)
        Me.tabDatosPacientes.Controls.Add(Me.lblProvincia)
        Me.tabDatosPacientes.Controls.Add(Me.txtProvincia)
        Me.tabDatosPacientes.Controls.Add(Me.lblTelefono)
        Me.tabDatosPacientes.Controls.Add(Me.txtTelefono)
        Me.tabDatosPacientes.Controls.Add(Me.lblMail)
        Me.tabDatosPacientes.Controls.Add(Me.txtMail)
        Me.tabDatosPacientes.Controls.Add(Me.lblFechaNacimiento)
        Me.tabDatosPacientes.Controls.Add(Me.dtFechaNacimiento)
        Me.tabDatosPacientes.Controls.Add(Me.txtEdad)
        Me.tabDatosPacientes.Controls.Add(Me.lblEdad)
        Me.tabDatosPacientes.Controls.Add(Me.lblObservaciones)
        Me.tabDatosPacientes.Controls.Add(Me.txtObservaciones)
        Me.tabDatosPacientes.Controls.Add(Me.cmdLimpiarCampos)
        Me.tabDatosPacientes.Controls.Add(Me.cmdNuevo)
        Me.tabDatosPacientes.Controls.Add(Me.cmdModificar)
        Me.tabDatosPacientes.Controls.Add(Me.cmdEliminar)
        Me.tabDatosPacientes.Location = New System.Drawing.Point(4, 22)
        Me.tabDatosPacientes.Name = "tabDatosPacientes"
        Me.tabDatosPacientes.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDatosPacientes.Size = New System.Drawing.Size(992, 574)
        Me.tabDatosPacientes.TabIndex = 0
        Me.tabDatosPacientes.Text = "Datos del paciente"
        Me.tabDatosPacientes.UseVisualStyleBackColor = True
        '
        'lblNombre
        '
        Me.lblNombre.Location = New System.Drawing.Point(10, 18)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(130, 13)
        Me.lblNombre.Text = "Nombre"
        Me.lblNombre.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(150, 15)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(400, 20)
        Me.txtNombre.TabIndex = 0
        '
        'lblDni
        '
        Me.lblDni.Location = New System.Drawing.Point(10, 48)
        Me.lblDni.Name = "lblDni"
        Me.lblDni.Size = New System.Drawing.Size(130, 13)
        Me.lblDni.Text = "Dni"
        Me.lblDni.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDni
        '
        Me.txtDni.Location = New System.Drawing.Point(150, 45)
        Me.txtDni.Name = "txtDni"
        Me.txtDni.Size = New System.Drawing.Size(150, 20)
        Me.txtDni.TabIndex = 1
        '
        'lblSexo
        '
        Me.lblSexo.Location = New System.Drawing.Point(10, 78)
        Me.lblSexo.Name = "lblSexo"
        Me.lblSexo.Size = New System.Drawing.Size(130, 13)
        Me.lblSexo.Text = "Sexo"
        Me.lblSexo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboSexo
        '
        Me.cboSexo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSexo.FormattingEnabled = True
        Me.cboSexo.Location = New System.Drawing.Point(150, 75)
        Me.cboSexo.Name = "cboSexo"
        Me.cboSexo.Size = New System.Drawing.Size(150, 21)
        Me.cboSexo.TabIndex = 2
        '
        'lblDireccion
        '
        Me.lblDireccion.Location = New System.Drawing.Point(10, 108)
        Me.lblDireccion.Name = "lblDireccion"
        Me.lblDireccion.Size = New System.Drawing.Size(130, 13)
        Me.lblDireccion.Text = "Dirección"
        Me.lblDireccion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDireccion
        '
        Me.txtDireccion.Location = New System.Drawing.Point(150, 105)
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Size = New System.Drawing.Size(400, 20)
        Me.txtDireccion.TabIndex = 3
        '
        'lblLocalidad
        '
        Me.lblLocalidad.Location = New System.Drawing.Point(10, 138)
        Me.lblLocalidad.Name = "lblLocalidad"
        Me.lblLocalidad.Size = New System.Drawing.Size(130, 13)
        Me.lblLocalidad.Text = "Localidad"
        Me.lblLocalidad.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLocalidad
        '
        Me.txtLocalidad.Location = New System.Drawing.Point(150, 135)
        Me.txtLocalidad.Name = "txtLocalidad"
        Me.txtLocalidad.Size = New System.Drawing.Size(250, 20)
        Me.txtLocalidad.TabIndex = 4
        '
        'lblProvincia
        '
        Me.lblProvincia.Location = New System.Drawing.Point(10, 168)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(130, 13)
        Me.lblProvincia.Text = "Provincia"
        Me.lblProvincia.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtProvincia
        '
        Me.txtProvincia.Location = New System.Drawing.Point(150, 165)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(250, 20)
        Me.txtProvincia.TabIndex = 5
        '
        'lblTelefono
        '
        Me.lblTelefono.Location = New System.Drawing.Point(10, 198)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(130, 13)
        Me.lblTelefono.Text = "Teléfono"
        Me.lblTelefono.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTelefono
        '
        Me.txtTelefono.Location = New System.Drawing.Point(150, 195)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(200, 20)
        Me.txtTelefono.TabIndex = 6
        '
        'lblMail
        '
        Me.lblMail.Location = New System.Drawing.Point(10, 228)
        Me.lblMail.Name = "lblMail"
        Me.lblMail.Size = New System.Drawing.Size(130, 13)
        Me.lblMail.Text = "Email"
        Me.lblMail.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMail
        '
        Me.txtMail.Location = New System.Drawing.Point(150, 225)
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Size = New System.Drawing.Size(300, 20)
        Me.txtMail.TabIndex = 7
        '
        'lblFechaNacimiento
        '
        Me.lblFechaNacimiento.Location = New System.Drawing.Point(10, 258)
        Me.lblFechaNacimiento.Name = "lblFechaNacimiento"
        Me.lblFechaNacimiento.Size = New System.Drawing.Size(130, 13)
        Me.lblFechaNacimiento.Text = "Fecha de nacimiento"
        Me.lblFechaNacimiento.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dtFechaNacimiento
        '
        Me.dtFechaNacimiento.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtFechaNacimiento.Location = New System.Drawing.Point(150, 255)
        Me.dtFechaNacimiento.Name = "dtFechaNacimiento"
        Me.dtFechaNacimiento.Size = New System.Drawing.Size(120, 20)
        Me.dtFechaNacimiento.TabIndex = 8
        '
        'txtEdad
        '
        Me.txtEdad.Location = New System.Drawing.Point(280, 255)
        Me.txtEdad.Name = "txtEdad"
        Me.txtEdad.ReadOnly = True
        Me.txtEdad.Size = New System.Drawing.Size(40, 20)
        Me.txtEdad.TabIndex = 9
        '
        'lblEdad
        '
        Me.lblEdad.Location = New System.Drawing.Point(326, 258)
        Me.lblEdad.Name = "lblEdad"
        Me.lblEdad.Size = New System.Drawing.Size(60, 13)
        Me.lblEdad.Text = "Años"
        '
        'lblObservaciones
        '
        Me.lblObservaciones.Location = New System.Drawing.Point(10, 288)
        Me.lblObservaciones.Name = "lblObservaciones"
        Me.lblObservaciones.Size = New System.Drawing.Size(130, 13)
        Me.lblObservaciones.Text = "Observaciones"
        Me.lblObservaciones.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Location = New System.Drawing.Point(150, 285)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(400, 90)
        Me.txtObservaciones.TabIndex = 10
        '
        'cmdLimpiarCampos
        '
        Me.cmdLimpiarCampos.Location = New System.Drawing.Point(150, 395)
        Me.cmdLimpiarCampos.Name = "cmdLimpiarCampos"
        Me.cmdLimpiarCampos.Size = New System.Drawing.Size(130, 30)
        Me.cmdLimpiarCampos.TabIndex = 11
        Me.cmdLimpiarCampos.Text = "Nuevo paciente"
        '
        'cmdNuevo
        '
        Me.cmdNuevo.Location = New System.Drawing.Point(285, 395)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(130, 30)
        Me.cmdNuevo.TabIndex = 12
        Me.cmdNuevo.Text = "Guardar"
        '
        'cmdModificar
        '
        Me.cmdModificar.Enabled = False
        Me.cmdModificar.Location = New System.Drawing.Point(420, 395)
        Me.cmdModificar.Name = "cmdModificar"
        Me.cmdModificar.Size = New System.Drawing.Size(130, 30)
        Me.cmdModificar.TabIndex = 13
        Me.cmdModificar.Text = "Modificar"
        '
        'cmdEliminar
        '
        Me.cmdEliminar.Enabled = False
        Me.cmdEliminar.Location = New System.Drawing.Point(555, 395)
        Me.cmdEliminar.Name = "cmdEliminar"
        Me.cmdEliminar.Size = New System.Drawing.Size(130, 30)
        Me.cmdEliminar.TabIndex = 14
        Me.cmdEliminar.Text = "Eliminar"
        '
        'tabHistoriaClinica
        '
        Me.tabHistoriaClinica.Controls.Add(Me.lstDatos)
        Me.tabHistoriaClinica.Controls.Add(Me.cmdEliminarHC)
        Me.tabHistoriaClinica.Location = New System.Drawing.Point(4, 22)
        Me.tabHistoriaClinica.Name = "tabHistoriaClinica"
        Me.tabHistoriaClinica.Padding = New System.Windows.Forms.Padding(3)
        Me.tabHistoriaClinica.Size = New System.Drawing.Size(992, 574)
        Me.tabHistoriaClinica.TabIndex = 1
        Me.tabHistoriaClinica.Text = "Historia clínica"
        Me.tabHistoriaClinica.UseVisualStyleBackColor = True
        '
        'lstDatos
        '
        Me.lstDatos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDatos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFecha, Me.colTratamiento, Me.colEscaneo})
        Me.lstDatos.FullRowSelect = True
        Me.lstDatos.HideSelection = False
        Me.lstDatos.Location = New System.Drawing.Point(8, 8)
        Me.lstDatos.MultiSelect = False
        Me.lstDatos.Name = "lstDatos"
        Me.lstDatos.Size = New System.Drawing.Size(976, 516)
        Me.lstDatos.SmallImageList = Me.imgIconos
        Me.lstDatos.TabIndex = 0
        Me.lstDatos.UseCompatibleStateImageBehavior = False
        Me.lstDatos.View = System.Windows.Forms.View.Details
        '
        'colFecha
        '
        Me.colFecha.Text = "Fecha"
        Me.colFecha.Width = 200
        '
        'colTratamiento
        '
        Me.colTratamiento.Text = "Tratamientos"
        Me.colTratamiento.Width = 200
        '
        'colEscaneo
        '
        Me.colEscaneo.Text = "Escaneos"
        Me.colEscaneo.Width = 200
        '
        'cmdEliminarHC
        '
        Me.cmdEliminarHC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEliminarHC.Location = New System.Drawing.Point(684, 532)
        Me.cmdEliminarHC.Name = "cmdEliminarHC"
        Me.cmdEliminarHC.Size = New System.Drawing.Size(300, 30)
        Me.cmdEliminarHC.TabIndex = 1
        Me.cmdEliminarHC.Text = "Eliminar historia clínica seleccionada"
        '
        'tabTratamientos
        '
        Me.tabTratamientos.Controls.Add(Me.lblFechaSeleccionada)
        Me.tabTratamientos.Controls.Add(Me.cboTipoTratamiento)
        Me.tabTratamientos.Controls.Add(Me.chkNoAsistio)
        Me.tabTratamientos.Controls.Add(Me.GroupBox1)
        Me.tabTratamientos.Controls.Add(Me.GroupBox2)
        Me.tabTratamientos.Controls.Add(Me.GroupBox3)
        Me.tabTratamientos.Controls.Add(Me.GroupBox4)
        Me.tabTratamientos.Controls.Add(Me.lblObservacionesTratamiento)
        Me.tabTratamientos.Controls.Add(Me.txtObservacionesPaciente)
        Me.tabTratamientos.Controls.Add(Me.cmdGuardarTratamiento)
        Me.tabTratamientos.Controls.Add(Me.cmdEliminarTratamiento)
        Me.tabTratamientos.Location = New System.Drawing.Point(4, 22)
        Me.tabTratamientos.Name = "tabTratamientos"
        Me.tabTratamientos.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTratamientos.Size = New System.Drawing.Size(992, 574)
        Me.tabTratamientos.TabIndex = 2
        Me.tabTratamientos.Text = "Tratamientos"
        Me.tabTratamientos.UseVisualStyleBackColor = True
        '
        'lblFechaSeleccionada
        '
        Me.lblFechaSeleccionada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFechaSeleccionada.Location = New System.Drawing.Point(10, 12)
        Me.lblFechaSeleccionada.Name = "lblFechaSeleccionada"
        Me.lblFechaSeleccionada.Size = New System.Drawing.Size(300, 16)
        '
        'cboTipoTratamiento
        '
        Me.cboTipoTratamiento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoTratamiento.FormattingEnabled = True
        Me.cboTipoTratamiento.Location = New System.Drawing.Point(330, 9)
        Me.cboTipoTratamiento.Name = "cboTipoTratamiento"
        Me.cboTipoTratamiento.Size = New System.Drawing.Size(160, 21)
        Me.cboTipoTratamiento.TabIndex = 1
        '
        'chkNoAsistio
        '
        Me.chkNoAsistio.Location = New System.Drawing.Point(510, 11)
        Me.chkNoAsistio.Name = "chkNoAsistio"
        Me.chkNoAsistio.Size = New System.Drawing.Size(200, 17)
        Me.chkNoAsistio.TabIndex = 2
        Me.chkNoAsistio.Text = "No asistió"
        Me.chkNoAsistio.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtOCC)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtC1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtC2)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtC3)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtC4)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtC5)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtC6)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.txtC7)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(228, 238)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.Text = "Cervicales"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.Text = "OCC"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtOCC
        '
        Me.txtOCC.Location = New System.Drawing.Point(54, 20)
        Me.txtOCC.Name = "txtOCC"
        Me.txtOCC.Size = New System.Drawing.Size(160, 20)
        Me.txtOCC.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.Text = "C1"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtC1
        '
        Me.txtC1.Location = New System.Drawing.Point(54, 46)
        Me.txtC1.Name = "txtC1"
        Me.txtC1.Size = New System.Drawing.Size(160, 20)
        Me.txtC1.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.Text = "C2"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtC2
        '
        Me.txtC2.Location = New System.Drawing.Point(54, 72)
        Me.txtC2.Name = "txtC2"
        Me.txtC2.Size = New System.Drawing.Size(160, 20)
        Me.txtC2.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 101)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.Text = "C3"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtC3
        '
        Me.txtC3.Location = New System.Drawing.Point(54, 98)
        Me.txtC3.Name = "txtC3"
        Me.txtC3.Size = New System.Drawing.Size(160, 20)
        Me.txtC3.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 127)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.Text = "C4"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtC4
        '
        Me.txtC4.Location = New System.Drawing.Point(54, 124)
        Me.txtC4.Name = "txtC4"
        Me.txtC4.Size = New System.Drawing.Size(160, 20)
        Me.txtC4.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 153)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.Text = "C5"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtC5
        '
        Me.txtC5.Location = New System.Drawing.Point(54, 150)
        Me.txtC5.Name = "txtC5"
        Me.txtC5.Size = New System.Drawing.Size(160, 20)
        Me.txtC5.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 179)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 13)
        Me.Label10.Text = "C6"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtC6
        '
        Me.txtC6.Location = New System.Drawing.Point(54, 176)
        Me.txtC6.Name = "txtC6"
        Me.txtC6.Size = New System.Drawing.Size(160, 20)
        Me.txtC6.TabIndex = 6
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 205)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(40, 13)
        Me.Label23.Text = "C7"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtC7
        '
        Me.txtC7.Location = New System.Drawing.Point(54, 202)
        Me.txtC7.Name = "txtC7"
        Me.txtC7.Size = New System.Drawing.Size(160, 20)
        Me.txtC7.TabIndex = 7
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.txtD1)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txtD2)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtD3)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtD4)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtD5)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtD6)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtD7)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.txtD8)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txtD9)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.txtD10)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.txtD11)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.txtD12)
        Me.GroupBox2.Location = New System.Drawing.Point(248, 40)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(228, 342)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.Text = "Dorsales"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(8, 23)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 13)
        Me.Label17.Text = "D1"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtD1
        '
        Me.txtD1.Location = New System.Drawing.Point(54, 20)
        Me.txtD1.Name = "txtD1"
        Me.txtD1.Size = New System.Drawing.Size(160, 20)
        Me.txtD1.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 49)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 13)
        Me.Label16.Text = "D2"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtD2
        '
        Me.txtD2.Location = New System.Drawing.Point(54, 46)
        Me.txtD2.Name = "txtD2"
        Me.txtD2.Size = New System.Drawing.Size(160, 20)
        Me.txtD2.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 75)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 13)
        Me.Label15.Text = "D3"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtD3
        '
        Me.txtD3.Location = New System.Drawing.Point(54, 72)
        Me.txtD3.Name = "txtD3"
        Me.txtD3.Size = New System.Drawing.Size(160, 20)
        Me.txtD3.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 101)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 13)
        Me.Label14.Text = "D4"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtD4
        '
        Me.txtD4.Location = New System.Drawing.Point(54, 98)
        Me.txtD4.Name = "txtD4"
        Me.txtD4.Size = New System.Drawing.Size(160, 20)
        Me.txtD4.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 127)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 13)
        Me.Label13.Text = "D5"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtD5
        '
        Me.txtD5.Location = New System.Drawing.Point(54, 124)
        Me.txtD5.Name = "txtD5"
        Me.txtD5.Size = New System.Drawing.Size(160, 20)
        Me.txtD5.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 153)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 13)
        Me.Label12.Text = "D6"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtD6
        '
        Me.txtD6.Location = New System.Drawing.Point(54, 150)
        Me.txtD6.Name = "txtD6"
        Me.txtD6.Size = New System.Drawing.Size(160, 20)
        Me.txtD6.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 179)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.Text = "D7"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtD7
        '
        Me.txtD7.Location = New System.Drawing.Point(54, 176)
        Me.txtD7.Name = "txtD7"
        Me.txtD7.Size = New System.Drawing.Size(160, 20)
        Me.txtD7.TabIndex = 6
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(8, 205)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 13)
        Me.Label18.Text = "D8"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtD8
        '
        Me.txtD8.Location = New System.Drawing.Point(54, 202)
        Me.txtD8.Name = "txtD8"
        Me.txtD8.Size = New System.Drawing.Size(160, 20)
        Me.txtD8.TabIndex = 7
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 231)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 13)
        Me.Label19.Text = "D9"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtD9
        '
        Me.txtD9.Location = New System.Drawing.Point(54, 228)
        Me.txtD9.Name = "txtD9"
        Me.txtD9.Size = New System.Drawing.Size(160, 20)
        Me.txtD9.TabIndex = 8
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 257)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(40, 13)
        Me.Label20.Text = "D10"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtD10
        '
        Me.txtD10.Location = New System.Drawing.Point(54, 254)
        Me.txtD10.Name = "txtD10"
        Me.txtD10.Size = New System.Drawing.Size(160, 20)
        Me.txtD10.TabIndex = 9
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 283)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 13)
        Me.Label21.Text = "D11"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtD11
        '
        Me.txtD11.Location = New System.Drawing.Point(54, 280)
        Me.txtD11.Name = "txtD11"
        Me.txtD11.Size = New System.Drawing.Size(160, 20)
        Me.txtD11.TabIndex = 10
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 309)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 13)
        Me.Label22.Text = "D12"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtD12
        '
        Me.txtD12.Location = New System.Drawing.Point(54, 306)
        Me.txtD12.Name = "txtD12"
        Me.txtD12.Size = New System.Drawing.Size(160, 20)
        Me.txtD12.TabIndex = 11
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.txtL1)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.txtL2)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.txtL3)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.txtL4)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.txtL5)
        Me.GroupBox3.Location = New System.Drawing.Point(486, 40)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(228, 160)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.Text = "Lumbares"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(8, 23)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(40, 13)
        Me.Label28.Text = "L1"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtL1
        '
        Me.txtL1.Location = New System.Drawing.Point(54, 20)
        Me.txtL1.Name = "txtL1"
        Me.txtL1.Size = New System.Drawing.Size(160, 20)
        Me.txtL1.TabIndex = 0
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(8, 49)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(40, 13)
        Me.Label27.Text = "L2"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtL2
        '
        Me.txtL2.Location = New System.Drawing.Point(54, 46)
        Me.txtL2.Name = "txtL2"
        Me.txtL2.Size = New System.Drawing.Size(160, 20)
        Me.txtL2.TabIndex = 1
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 75)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(40, 13)
        Me.Label26.Text = "L3"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtL3
        '
        Me.txtL3.Location = New System.Drawing.Point(54, 72)
        Me.txtL3.Name = "txtL3"
        Me.txtL3.Size = New System.Drawing.Size(160, 20)
        Me.txtL3.TabIndex = 2
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(8, 101)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(40, 13)
        Me.Label25.Text = "L4"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtL4
        '
        Me.txtL4.Location = New System.Drawing.Point(54, 98)
        Me.txtL4.Name = "txtL4"
        Me.txtL4.Size = New System.Drawing.Size(160, 20)
        Me.txtL4.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 127)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 13)
        Me.Label24.Text = "L5"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtL5
        '
        Me.txtL5.Location = New System.Drawing.Point(54, 124)
        Me.txtL5.Name = "txtL5"
        Me.txtL5.Size = New System.Drawing.Size(160, 20)
        Me.txtL5.TabIndex = 4
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.txtLS)
        Me.GroupBox4.Controls.Add(Me.Label32)
        Me.GroupBox4.Controls.Add(Me.txtLII)
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox4.Controls.Add(Me.txtLID)
        Me.GroupBox4.Location = New System.Drawing.Point(724, 40)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(228, 108)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.Text = "Sacro e ilíacos"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(8, 23)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(40, 13)
        Me.Label33.Text = "LS"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLS
        '
        Me.txtLS.Location = New System.Drawing.Point(54, 20)
        Me.txtLS.Name = "txtLS"
        Me.txtLS.Size = New System.Drawing.Size(160, 20)
        Me.txtLS.TabIndex = 0
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(8, 49)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(40, 13)
        Me.Label32.Text = "LII"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLII
        '
        Me.txtLII.Location = New System.Drawing.Point(54, 46)
        Me.txtLII.Name = "txtLII"
        Me.txtLII.Size = New System.Drawing.Size(160, 20)
        Me.txtLII.TabIndex = 1
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(8, 75)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(40, 13)
        Me.Label31.Text = "LID"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLID
        '
        Me.txtLID.Location = New System.Drawing.Point(54, 72)
        Me.txtLID.Name = "txtLID"
        Me.txtLID.Size = New System.Drawing.Size(160, 20)
        Me.txtLID.TabIndex = 2
        '
        'lblObservacionesTratamiento
        '
        Me.lblObservacionesTratamiento.Location = New System.Drawing.Point(486, 196)
        Me.lblObservacionesTratamiento.Name = "lblObservacionesTratamiento"
        Me.lblObservacionesTratamiento.Size = New System.Drawing.Size(200, 13)
        Me.lblObservacionesTratamiento.Text = "Observaciones"
        '
        'txtObservacionesPaciente
        '
        Me.txtObservacionesPaciente.Location = New System.Drawing.Point(486, 214)
        Me.txtObservacionesPaciente.Multiline = True
        Me.txtObservacionesPaciente.Name = "txtObservacionesPaciente"
        Me.txtObservacionesPaciente.Size = New System.Drawing.Size(466, 168)
        Me.txtObservacionesPaciente.TabIndex = 7
        '
        'cmdGuardarTratamiento
        '
        Me.cmdGuardarTratamiento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGuardarTratamiento.Location = New System.Drawing.Point(720, 390)
        Me.cmdGuardarTratamiento.Name = "cmdGuardarTratamiento"
        Me.cmdGuardarTratamiento.Size = New System.Drawing.Size(113, 30)
        Me.cmdGuardarTratamiento.TabIndex = 8
        Me.cmdGuardarTratamiento.Text = "Guardar"
        '
        'cmdEliminarTratamiento
        '
        Me.cmdEliminarTratamiento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEliminarTratamiento.Location = New System.Drawing.Point(839, 390)
        Me.cmdEliminarTratamiento.Name = "cmdEliminarTratamiento"
        Me.cmdEliminarTratamiento.Size = New System.Drawing.Size(113, 30)
        Me.cmdEliminarTratamiento.TabIndex = 9
        Me.cmdEliminarTratamiento.Text = "Eliminar"
        '
        'tabEscaneos
        '
        Me.tabEscaneos.Controls.Add(Me.panelLecturas)
        Me.tabEscaneos.Controls.Add(Me.cmdEscaneoFosas)
        Me.tabEscaneos.Controls.Add(Me.cmdEscaneoTotal)
        Me.tabEscaneos.Controls.Add(Me.cmdEscaneoCervical)
        Me.tabEscaneos.Controls.Add(Me.cmdEscaneoLumbar)
        Me.tabEscaneos.Controls.Add(Me.cmdNeurocalometro)
        Me.tabEscaneos.Controls.Add(Me.Button1)
        Me.tabEscaneos.Controls.Add(Me.cmdGuardarLecturas)
        Me.tabEscaneos.Location = New System.Drawing.Point(4, 22)
        Me.tabEscaneos.Name = "tabEscaneos"
        Me.tabEscaneos.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEscaneos.Size = New System.Drawing.Size(992, 574)
        Me.tabEscaneos.TabIndex = 3
        Me.tabEscaneos.Text = "Escaneos"
        Me.tabEscaneos.UseVisualStyleBackColor = True
        '
        'panelLecturas
        '
        Me.panelLecturas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelLecturas.AutoScroll = True
        Me.panelLecturas.Controls.Add(Me.panelLectura1)
        Me.panelLecturas.Controls.Add(Me.panelLectura2)
        Me.panelLecturas.Controls.Add(Me.panelLectura3)
        Me.panelLecturas.Controls.Add(Me.panelLectura4)
        Me.panelLecturas.Controls.Add(Me.panelLectura5)
        Me.panelLecturas.Controls.Add(Me.panelLectura6)
        Me.panelLecturas.Location = New System.Drawing.Point(3, 3)
        Me.panelLecturas.Name = "panelLecturas"
        Me.panelLecturas.Size = New System.Drawing.Size(986, 524)
        Me.panelLecturas.TabIndex = 0
        '
        'panelLectura1
        '
        Me.panelLectura1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelLectura1.Controls.Add(Me.Label34)
        Me.panelLectura1.Controls.Add(Me.lblHoraPre1)
        Me.panelLectura1.Controls.Add(Me.Label35)
        Me.panelLectura1.Controls.Add(Me.lblHoraPost1)
        Me.panelLectura1.Controls.Add(Me.lblClose01)
        Me.panelLectura1.Controls.Add(Me.picPre1)
        Me.panelLectura1.Controls.Add(Me.picPost1)
        Me.panelLectura1.Controls.Add(Me.cmdAddPre1)
        Me.panelLectura1.Controls.Add(Me.cmdQuitPre1)
        Me.panelLectura1.Controls.Add(Me.cmdAddPost1)
        Me.panelLectura1.Controls.Add(Me.cmdQuitPost1)
        Me.panelLectura1.Name = "panelLectura1"
        Me.panelLectura1.Size = New System.Drawing.Size(318, 248)
        Me.panelLectura1.TabIndex = 0
        Me.panelLectura1.Visible = False
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(4, 4)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(30, 13)
        Me.Label34.Text = "Pre"
        '
        'lblHoraPre1
        '
        Me.lblHoraPre1.Location = New System.Drawing.Point(36, 4)
        Me.lblHoraPre1.Name = "lblHoraPre1"
        Me.lblHoraPre1.Size = New System.Drawing.Size(118, 13)
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(162, 4)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(34, 13)
        Me.Label35.Text = "Post"
        '
        'lblHoraPost1
        '
        Me.lblHoraPost1.Location = New System.Drawing.Point(198, 4)
        Me.lblHoraPost1.Name = "lblHoraPost1"
        Me.lblHoraPost1.Size = New System.Drawing.Size(96, 13)
        '
        'lblClose01
        '
        Me.lblClose01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClose01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClose01.Location = New System.Drawing.Point(298, 1)
        Me.lblClose01.Name = "lblClose01"
        Me.lblClose01.Size = New System.Drawing.Size(16, 16)
        Me.lblClose01.Text = "X"
        Me.lblClose01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picPre1
        '
        Me.picPre1.BackColor = System.Drawing.Color.Black
        Me.picPre1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPre1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPre1.Location = New System.Drawing.Point(4, 22)
        Me.picPre1.Name = "picPre1"
        Me.picPre1.Size = New System.Drawing.Size(150, 190)
        Me.picPre1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPre1.TabStop = False
        '
        'picPost1
        '
        Me.picPost1.BackColor = System.Drawing.Color.Black
        Me.picPost1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPost1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPost1.Location = New System.Drawing.Point(162, 22)
        Me.picPost1.Name = "picPost1"
        Me.picPost1.Size = New System.Drawing.Size(150, 190)
        Me.picPost1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPost1.TabStop = False
        '
        'cmdAddPre1
        '
        Me.cmdAddPre1.Location = New System.Drawing.Point(4, 216)
        Me.cmdAddPre1.Name = "cmdAddPre1"
        Me.cmdAddPre1.Size = New System.Drawing.Size(73, 26)
        Me.cmdAddPre1.TabIndex = 0
        Me.cmdAddPre1.Text = "+"
        '
        'cmdQuitPre1
        '
        Me.cmdQuitPre1.Location = New System.Drawing.Point(81, 216)
        Me.cmdQuitPre1.Name = "cmdQuitPre1"
        Me.cmdQuitPre1.Size = New System.Drawing.Size(73, 26)
        Me.cmdQuitPre1.TabIndex = 1
        Me.cmdQuitPre1.Text = "-"
        '
        'cmdAddPost1
        '
        Me.cmdAddPost1.Location = New System.Drawing.Point(162, 216)
        Me.cmdAddPost1.Name = "cmdAddPost1"
        Me.cmdAddPost1.Size = New System.Drawing.Size(73, 26)
        Me.cmdAddPost1.TabIndex = 2
        Me.cmdAddPost1.Text = "+"
        '
        'cmdQuitPost1
        '
        Me.cmdQuitPost1.Location = New System.Drawing.Point(239, 216)
        Me.cmdQuitPost1.Name = "cmdQuitPost1"
        Me.cmdQuitPost1.Size = New System.Drawing.Size(73, 26)
        Me.cmdQuitPost1.TabIndex = 3
        Me.cmdQuitPost1.Text = "-"
        '
        'panelLectura2
        '
        Me.panelLectura2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelLectura2.Controls.Add(Me.Label38)
        Me.panelLectura2.Controls.Add(Me.lblHoraPre2)
        Me.panelLectura2.Controls.Add(Me.Label39)
        Me.panelLectura2.Controls.Add(Me.lblHoraPost2)
        Me.panelLectura2.Controls.Add(Me.lblClose02)
        Me.panelLectura2.Controls.Add(Me.picPre2)
        Me.panelLectura2.Controls.Add(Me.picPost2)
        Me.panelLectura2.Controls.Add(Me.cmdAddPre2)
        Me.panelLectura2.Controls.Add(Me.cmdQuitPre2)
        Me.panelLectura2.Controls.Add(Me.cmdAddPost2)
        Me.panelLectura2.Controls.Add(Me.cmdQuitPost2)
        Me.panelLectura2.Name = "panelLectura2"
        Me.panelLectura2.Size = New System.Drawing.Size(318, 248)
        Me.panelLectura2.TabIndex = 1
        Me.panelLectura2.Visible = False
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(4, 4)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(30, 13)
        Me.Label38.Text = "Pre"
        '
        'lblHoraPre2
        '
        Me.lblHoraPre2.Location = New System.Drawing.Point(36, 4)
        Me.lblHoraPre2.Name = "lblHoraPre2"
        Me.lblHoraPre2.Size = New System.Drawing.Size(118, 13)
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(162, 4)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(34, 13)
        Me.Label39.Text = "Post"
        '
        'lblHoraPost2
        '
        Me.lblHoraPost2.Location = New System.Drawing.Point(198, 4)
        Me.lblHoraPost2.Name = "lblHoraPost2"
        Me.lblHoraPost2.Size = New System.Drawing.Size(96, 13)
        '
        'lblClose02
        '
        Me.lblClose02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClose02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClose02.Location = New System.Drawing.Point(298, 1)
        Me.lblClose02.Name = "lblClose02"
        Me.lblClose02.Size = New System.Drawing.Size(16, 16)
        Me.lblClose02.Text = "X"
        Me.lblClose02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picPre2
        '
        Me.picPre2.BackColor = System.Drawing.Color.Black
        Me.picPre2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPre2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPre2.Location = New System.Drawing.Point(4, 22)
        Me.picPre2.Name = "picPre2"
        Me.picPre2.Size = New System.Drawing.Size(150, 190)
        Me.picPre2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPre2.TabStop = False
        '
        'picPost2
        '
        Me.picPost2.BackColor = System.Drawing.Color.Black
        Me.picPost2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPost2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPost2.Location = New System.Drawing.Point(162, 22)
        Me.picPost2.Name = "picPost2"
        Me.picPost2.Size = New System.Drawing.Size(150, 190)
        Me.picPost2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPost2.TabStop = False
        '
        'cmdAddPre2
        '
        Me.cmdAddPre2.Location = New System.Drawing.Point(4, 216)
        Me.cmdAddPre2.Name = "cmdAddPre2"
        Me.cmdAddPre2.Size = New System.Drawing.Size(73, 26)
        Me.cmdAddPre2.TabIndex = 0
        Me.cmdAddPre2.Text = "+"
        '
        'cmdQuitPre2
        '
        Me.cmdQuitPre2.Location = New System.Drawing.Point(81, 216)
        Me.cmdQuitPre2.Name = "cmdQuitPre2"
        Me.cmdQuitPre2.Size = New System.Drawing.Size(73, 26)
        Me.cmdQuitPre2.TabIndex = 1
        Me.cmdQuitPre2.Text = "-"
        '
        'cmdAddPost2
        '
        Me.cmdAddPost2.Location = New System.Drawing.Point(162, 216)
        Me.cmdAddPost2.Name = "cmdAddPost2"
        Me.cmdAddPost2.Size = New System.Drawing.Size(73, 26)
        Me.cmdAddPost2.TabIndex = 2
        Me.cmdAddPost2.Text = "+"
        '
        'cmdQuitPost2
        '
        Me.cmdQuitPost2.Location = New System.Drawing.Point(239, 216)
        Me.cmdQuitPost2.Name = "cmdQuitPost2"
        Me.cmdQuitPost2.Size = New System.Drawing.Size(73, 26)
        Me.cmdQuitPost2.TabIndex = 3
        Me.cmdQuitPost2.Text = "-"
        '
        'panelLectura3
        '
        Me.panelLectura3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelLectura3.Controls.Add(Me.Label40)
        Me.panelLectura3.Controls.Add(Me.lblHoraPre3)
        Me.panelLectura3.Controls.Add(Me.Label41)
        Me.panelLectura3.Controls.Add(Me.lblHoraPost3)
        Me.panelLectura3.Controls.Add(Me.lblClose03)
        Me.panelLectura3.Controls.Add(Me.picPre3)
        Me.panelLectura3.Controls.Add(Me.picPost3)
        Me.panelLectura3.Controls.Add(Me.cmdAddPre3)
        Me.panelLectura3.Controls.Add(Me.cmdQuitPre3)
        Me.panelLectura3.Controls.Add(Me.cmdAddPost3)
        Me.panelLectura3.Controls.Add(Me.cmdQuitPost3)
        Me.panelLectura3.Name = "panelLectura3"
        Me.panelLectura3.Size = New System.Drawing.Size(318, 248)
        Me.panelLectura3.TabIndex = 2
        Me.panelLectura3.Visible = False
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(4, 4)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(30, 13)
        Me.Label40.Text = "Pre"
        '
        'lblHoraPre3
        '
        Me.lblHoraPre3.Location = New System.Drawing.Point(36, 4)
        Me.lblHoraPre3.Name = "lblHoraPre3"
        Me.lblHoraPre3.Size = New System.Drawing.Size(118, 13)
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(162, 4)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(34, 13)
        Me.Label41.Text = "Post"
        '
        'lblHoraPost3
        '
        Me.lblHoraPost3.Location = New System.Drawing.Point(198, 4)
        Me.lblHoraPost3.Name = "lblHoraPost3"
        Me.lblHoraPost3.Size = New System.Drawing.Size(96, 13)
        '
        'lblClose03
        '
        Me.lblClose03.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClose03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClose03.Location = New System.Drawing.Point(298, 1)
        Me.lblClose03.Name = "lblClose03"
        Me.lblClose03.Size = New System.Drawing.Size(16, 16)
        Me.lblClose03.Text = "X"
        Me.lblClose03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picPre3
        '
        Me.picPre3.BackColor = System.Drawing.Color.Black
        Me.picPre3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPre3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPre3.Location = New System.Drawing.Point(4, 22)
        Me.picPre3.Name = "picPre3"
        Me.picPre3.Size = New System.Drawing.Size(150, 190)
        Me.picPre3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPre3.TabStop = False
        '
        'picPost3
        '
        Me.picPost3.BackColor = System.Drawing.Color.Black
        Me.picPost3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPost3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPost3.Location = New System.Drawing.Point(162, 22)
        Me.picPost3.Name = "picPost3"
        Me.picPost3.Size = New System.Drawing.Size(150, 190)
        Me.picPost3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPost3.TabStop = False
        '
        'cmdAddPre3
        '
        Me.cmdAddPre3.Location = New System.Drawing.Point(4, 216)
        Me.cmdAddPre3.Name = "cmdAddPre3"
        Me.cmdAddPre3.Size = New System.Drawing.Size(73, 26)
        Me.cmdAddPre3.TabIndex = 0
        Me.cmdAddPre3.Text = "+"
        '
        'cmdQuitPre3
        '
        Me.cmdQuitPre3.Location = New System.Drawing.Point(81, 216)
        Me.cmdQuitPre3.Name = "cmdQuitPre3"
        Me.cmdQuitPre3.Size = New System.Drawing.Size(73, 26)
        Me.cmdQuitPre3.TabIndex = 1
        Me.cmdQuitPre3.Text = "-"
        '
        'cmdAddPost3
        '
        Me.cmdAddPost3.Location = New System.Drawing.Point(162, 216)
        Me.cmdAddPost3.Name = "cmdAddPost3"
        Me.cmdAddPost3.Size = New System.Drawing.Size(73, 26)
        Me.cmdAddPost3.TabIndex = 2
        Me.cmdAddPost3.Text = "+"
        '
        'cmdQuitPost3
        '
        Me.cmdQuitPost3.Location = New System.Drawing.Point(239, 216)
        Me.cmdQuitPost3.Name = "cmdQuitPost3"
        Me.cmdQuitPost3.Size = New System.Drawing.Size(73, 26)
        Me.cmdQuitPost3.TabIndex = 3
        Me.cmdQuitPost3.Text = "-"
        '
        'panelLectura4
        '
        Me.panelLectura4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelLectura4.Controls.Add(Me.Label42)
        Me.panelLectura4.Controls.Add(Me.lblHoraPre4)
        Me.panelLectura4.Controls.Add(Me.Label43)
        Me.panelLectura4.Controls.Add(Me.lblHoraPost4)
        Me.panelLectura4.Controls.Add(Me.lblClose04)
        Me.panelLectura4.Controls.Add(Me.picPre4)
        Me.panelLectura4.Controls.Add(Me.picPost4)
        Me.panelLectura4.Controls.Add(Me.cmdAddPre4)
        Me.panelLectura4.Controls.Add(Me.cmdQuitPre4)
        Me.panelLectura4.Controls.Add(Me.cmdAddPost4)
        Me.panelLectura4.Controls.Add(Me.cmdQuitPost4)
        Me.panelLectura4.Name = "panelLectura4"
        Me.panelLectura4.Size = New System.Drawing.Size(318, 248)
        Me.panelLectura4.TabIndex = 3
        Me.panelLectura4.Visible = False
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(4, 4)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(30, 13)
        Me.Label42.Text = "Pre"
        '
        'lblHoraPre4
        '
        Me.lblHoraPre4.Location = New System.Drawing.Point(36, 4)
        Me.lblHoraPre4.Name = "lblHoraPre4"
        Me.lblHoraPre4.Size = New System.Drawing.Size(118, 13)
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(162, 4)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(34, 13)
        Me.Label43.Text = "Post"
        '
        'lblHoraPost4
        '
        Me.lblHoraPost4.Location = New System.Drawing.Point(198, 4)
        Me.lblHoraPost4.Name = "lblHoraPost4"
        Me.lblHoraPost4.Size = New System.Drawing.Size(96, 13)
        '
        'lblClose04
        '
        Me.lblClose04.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClose04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClose04.Location = New System.Drawing.Point(298, 1)
        Me.lblClose04.Name = "lblClose04"
        Me.lblClose04.Size = New System.Drawing.Size(16, 16)
        Me.lblClose04.Text = "X"
        Me.lblClose04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picPre4
        '
        Me.picPre4.BackColor = System.Drawing.Color.Black
        Me.picPre4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPre4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPre4.Location = New System.Drawing.Point(4, 22)
        Me.picPre4.Name = "picPre4"
        Me.picPre4.Size = New System.Drawing.Size(150, 190)
        Me.picPre4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPre4.TabStop = False
        '
        'picPost4
        '
        Me.picPost4.BackColor = System.Drawing.Color.Black
        Me.picPost4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPost4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPost4.Location = New System.Drawing.Point(162, 22)
        Me.picPost4.Name = "picPost4"
        Me.picPost4.Size = New System.Drawing.Size(150, 190)
        Me.picPost4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPost4.TabStop = False
        '
        'cmdAddPre4
        '
        Me.cmdAddPre4.Location = New System.Drawing.Point(4, 216)
        Me.cmdAddPre4.Name = "cmdAddPre4"
        Me.cmdAddPre4.Size = New System.Drawing.Size(73, 26)
        Me.cmdAddPre4.TabIndex = 0
        Me.cmdAddPre4.Text = "+"
        '
        'cmdQuitPre4
        '
        Me.cmdQuitPre4.Location = New System.Drawing.Point(81, 216)
        Me.cmdQuitPre4.Name = "cmdQuitPre4"
        Me.cmdQuitPre4.Size = New System.Drawing.Size(73, 26)
        Me.cmdQuitPre4.TabIndex = 1
        Me.cmdQuitPre4.Text = "-"
        '
        'cmdAddPost4
        '
        Me.cmdAddPost4.Location = New System.Drawing.Point(162, 216)
        Me.cmdAddPost4.Name = "cmdAddPost4"
        Me.cmdAddPost4.Size = New System.Drawing.Size(73, 26)
        Me.cmdAddPost4.TabIndex = 2
        Me.cmdAddPost4.Text = "+"
        '
        'cmdQuitPost4
        '
        Me.cmdQuitPost4.Location = New System.Drawing.Point(239, 216)
        Me.cmdQuitPost4.Name = "cmdQuitPost4"
        Me.cmdQuitPost4.Size = New System.Drawing.Size(73, 26)
        Me.cmdQuitPost4.TabIndex = 3
        Me.cmdQuitPost4.Text = "-"
        '
        'panelLectura5
        '
        Me.panelLectura5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelLectura5.Controls.Add(Me.Label46)
        Me.panelLectura5.Controls.Add(Me.lblHoraPre5)
        Me.panelLectura5.Controls.Add(Me.Label47)
        Me.panelLectura5.Controls.Add(Me.lblHoraPost5)
        Me.panelLectura5.Controls.Add(Me.lblClose05)
        Me.panelLectura5.Controls.Add(Me.picPre5)
        Me.panelLectura5.Controls.Add(Me.picPost5)
        Me.panelLectura5.Controls.Add(Me.cmdAddPre5)
        Me.panelLectura5.Controls.Add(Me.cmdQuitPre5)
        Me.panelLectura5.Controls.Add(Me.cmdAddPost5)
        Me.panelLectura5.Controls.Add(Me.cmdQuitPost5)
        Me.panelLectura5.Name = "panelLectura5"
        Me.panelLectura5.Size = New System.Drawing.Size(318, 248)
        Me.panelLectura5.TabIndex = 4
        Me.panelLectura5.Visible = False
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(4, 4)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(30, 13)
        Me.Label46.Text = "Pre"
        '
        'lblHoraPre5
        '
        Me.lblHoraPre5.Location = New System.Drawing.Point(36, 4)
        Me.lblHoraPre5.Name = "lblHoraPre5"
        Me.lblHoraPre5.Size = New System.Drawing.Size(118, 13)
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(162, 4)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(34, 13)
        Me.Label47.Text = "Post"
        '
        'lblHoraPost5
        '
        Me.lblHoraPost5.Location = New System.Drawing.Point(198, 4)
        Me.lblHoraPost5.Name = "lblHoraPost5"
        Me.lblHoraPost5.Size = New System.Drawing.Size(96, 13)
        '
        'lblClose05
        '
        Me.lblClose05.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClose05.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClose05.Location = New System.Drawing.Point(298, 1)
        Me.lblClose05.Name = "lblClose05"
        Me.lblClose05.Size = New System.Drawing.Size(16, 16)
        Me.lblClose05.Text = "X"
        Me.lblClose05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picPre5
        '
        Me.picPre5.BackColor = System.Drawing.Color.Black
        Me.picPre5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPre5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPre5.Location = New System.Drawing.Point(4, 22)
        Me.picPre5.Name = "picPre5"
        Me.picPre5.Size = New System.Drawing.Size(150, 190)
        Me.picPre5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPre5.TabStop = False
        '
        'picPost5
        '
        Me.picPost5.BackColor = System.Drawing.Color.Black
        Me.picPost5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPost5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPost5.Location = New System.Drawing.Point(162, 22)
        Me.picPost5.Name = "picPost5"
        Me.picPost5.Size = New System.Drawing.Size(150, 190)
        Me.picPost5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPost5.TabStop = False
        '
        'cmdAddPre5
        '
        Me.cmdAddPre5.Location = New System.Drawing.Point(4, 216)
        Me.cmdAddPre5.Name = "cmdAddPre5"
        Me.cmdAddPre5.Size = New System.Drawing.Size(73, 26)
        Me.cmdAddPre5.TabIndex = 0
        Me.cmdAddPre5.Text = "+"
        '
        'cmdQuitPre5
        '
        Me.cmdQuitPre5.Location = New System.Drawing.Point(81, 216)
        Me.cmdQuitPre5.Name = "cmdQuitPre5"
        Me.cmdQuitPre5.Size = New System.Drawing.Size(73, 26)
        Me.cmdQuitPre5.TabIndex = 1
        Me.cmdQuitPre5.Text = "-"
        '
        'cmdAddPost5
        '
        Me.cmdAddPost5.Location = New System.Drawing.Point(162, 216)
        Me.cmdAddPost5.Name = "cmdAddPost5"
        Me.cmdAddPost5.Size = New System.Drawing.Size(73, 26)
        Me.cmdAddPost5.TabIndex = 2
        Me.cmdAddPost5.Text = "+"
        '
        'cmdQuitPost5
        '
        Me.cmdQuitPost5.Location = New System.Drawing.Point(239, 216)
        Me.cmdQuitPost5.Name = "cmdQuitPost5"
        Me.cmdQuitPost5.Size = New System.Drawing.Size(73, 26)
        Me.cmdQuitPost5.TabIndex = 3
        Me.cmdQuitPost5.Text = "-"
        '
        'panelLectura6
        '
        Me.panelLectura6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelLectura6.Controls.Add(Me.Label50)
        Me.panelLectura6.Controls.Add(Me.lblHoraPre6)
        Me.panelLectura6.Controls.Add(Me.Label51)
        Me.panelLectura6.Controls.Add(Me.lblHoraPost6)
        Me.panelLectura6.Controls.Add(Me.lblClose06)
        Me.panelLectura6.Controls.Add(Me.picPre6)
        Me.panelLectura6.Controls.Add(Me.picPost6)
        Me.panelLectura6.Controls.Add(Me.cmdAddPre6)
        Me.panelLectura6.Controls.Add(Me.cmdQuitPre6)
        Me.panelLectura6.Controls.Add(Me.cmdAddPost6)
        Me.panelLectura6.Controls.Add(Me.cmdQuitPost6)
        Me.panelLectura6.Name = "panelLectura6"
        Me.panelLectura6.Size = New System.Drawing.Size(318, 248)
        Me.panelLectura6.TabIndex = 5
        Me.panelLectura6.Visible = False
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(4, 4)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(30, 13)
        Me.Label50.Text = "Pre"
        '
        'lblHoraPre6
        '
        Me.lblHoraPre6.Location = New System.Drawing.Point(36, 4)
        Me.lblHoraPre6.Name = "lblHoraPre6"
        Me.lblHoraPre6.Size = New System.Drawing.Size(118, 13)
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(162, 4)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(34, 13)
        Me.Label51.Text = "Post"
        '
        'lblHoraPost6
        '
        Me.lblHoraPost6.Location = New System.Drawing.Point(198, 4)
        Me.lblHoraPost6.Name = "lblHoraPost6"
        Me.lblHoraPost6.Size = New System.Drawing.Size(96, 13)
        '
        'lblClose06
        '
        Me.lblClose06.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClose06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClose06.Location = New System.Drawing.Point(298, 1)
        Me.lblClose06.Name = "lblClose06"
        Me.lblClose06.Size = New System.Drawing.Size(16, 16)
        Me.lblClose06.Text = "X"
        Me.lblClose06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picPre6
        '
        Me.picPre6.BackColor = System.Drawing.Color.Black
        Me.picPre6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPre6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPre6.Location = New System.Drawing.Point(4, 22)
        Me.picPre6.Name = "picPre6"
        Me.picPre6.Size = New System.Drawing.Size(150, 190)
        Me.picPre6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPre6.TabStop = False
        '
        'picPost6
        '
        Me.picPost6.BackColor = System.Drawing.Color.Black
        Me.picPost6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPost6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPost6.Location = New System.Drawing.Point(162, 22)
        Me.picPost6.Name = "picPost6"
        Me.picPost6.Size = New System.Drawing.Size(150, 190)
        Me.picPost6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPost6.TabStop = False
        '
        'cmdAddPre6
        '
        Me.cmdAddPre6.Location = New System.Drawing.Point(4, 216)
        Me.cmdAddPre6.Name = "cmdAddPre6"
        Me.cmdAddPre6.Size = New System.Drawing.Size(73, 26)
        Me.cmdAddPre6.TabIndex = 0
        Me.cmdAddPre6.Text = "+"
        '
        'cmdQuitPre6
        '
        Me.cmdQuitPre6.Location = New System.Drawing.Point(81, 216)
        Me.cmdQuitPre6.Name = "cmdQuitPre6"
        Me.cmdQuitPre6.Size = New System.Drawing.Size(73, 26)
        Me.cmdQuitPre6.TabIndex = 1
        Me.cmdQuitPre6.Text = "-"
        '
        'cmdAddPost6
        '
        Me.cmdAddPost6.Location = New System.Drawing.Point(162, 216)
        Me.cmdAddPost6.Name = "cmdAddPost6"
        Me.cmdAddPost6.Size = New System.Drawing.Size(73, 26)
        Me.cmdAddPost6.TabIndex = 2
        Me.cmdAddPost6.Text = "+"
        '
        'cmdQuitPost6
        '
        Me.cmdQuitPost6.Location = New System.Drawing.Point(239, 216)
        Me.cmdQuitPost6.Name = "cmdQuitPost6"
        Me.cmdQuitPost6.Size = New System.Drawing.Size(73, 26)
        Me.cmdQuitPost6.TabIndex = 3
        Me.cmdQuitPost6.Text = "-"
        '
        'cmdEscaneoFosas
        '
        Me.cmdEscaneoFosas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdEscaneoFosas.Location = New System.Drawing.Point(3, 536)
        Me.cmdEscaneoFosas.Name = "cmdEscaneoFosas"
        Me.cmdEscaneoFosas.Size = New System.Drawing.Size(130, 32)
        Me.cmdEscaneoFosas.TabIndex = 1
        Me.cmdEscaneoFosas.Text = "Escaneo de fosas"
        '
        'cmdEscaneoTotal
        '
        Me.cmdEscaneoTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdEscaneoTotal.Location = New System.Drawing.Point(139, 536)
        Me.cmdEscaneoTotal.Name = "cmdEscaneoTotal"
        Me.cmdEscaneoTotal.Size = New System.Drawing.Size(130, 32)
        Me.cmdEscaneoTotal.TabIndex = 2
        Me.cmdEscaneoTotal.Text = "Escaneo total"
        '
        'cmdEscaneoCervical
        '
        Me.cmdEscaneoCervical.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdEscaneoCervical.Location = New System.Drawing.Point(275, 536)
        Me.cmdEscaneoCervical.Name = "cmdEscaneoCervical"
        Me.cmdEscaneoCervical.Size = New System.Drawing.Size(130, 32)
        Me.cmdEscaneoCervical.TabIndex = 3
        Me.cmdEscaneoCervical.Text = "Escaneo cervical"
        '
        'cmdEscaneoLumbar
        '
        Me.cmdEscaneoLumbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdEscaneoLumbar.Location = New System.Drawing.Point(411, 536)
        Me.cmdEscaneoLumbar.Name = "cmdEscaneoLumbar"
        Me.cmdEscaneoLumbar.Size = New System.Drawing.Size(130, 32)
        Me.cmdEscaneoLumbar.TabIndex = 4
        Me.cmdEscaneoLumbar.Text = "Escaneo lumbar"
        '
        'cmdNeurocalometro
        '
        Me.cmdNeurocalometro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNeurocalometro.Location = New System.Drawing.Point(547, 536)
        Me.cmdNeurocalometro.Name = "cmdNeurocalometro"
        Me.cmdNeurocalometro.Size = New System.Drawing.Size(130, 32)
        Me.cmdNeurocalometro.TabIndex = 5
        Me.cmdNeurocalometro.Text = "Neuro Cal"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(683, 536)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(130, 32)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Verificar scanner"
        '
        'cmdGuardarLecturas
        '
        Me.cmdGuardarLecturas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGuardarLecturas.Location = New System.Drawing.Point(859, 536)
        Me.cmdGuardarLecturas.Name = "cmdGuardarLecturas"
        Me.cmdGuardarLecturas.Size = New System.Drawing.Size(130, 32)
        Me.cmdGuardarLecturas.TabIndex = 7
        Me.cmdGuardarLecturas.Text = "Guardar"
        '
        'tabAfecciones
        '
        Me.tabAfecciones.Controls.Add(Me.SplitContainer1)
        Me.tabAfecciones.Location = New System.Drawing.Point(4, 22)
        Me.tabAfecciones.Name = "tabAfecciones"
        Me.tabAfecciones.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAfecciones.Size = New System.Drawing.Size(992, 574)
        Me.tabAfecciones.TabIndex = 4
        Me.tabAfecciones.Text = "Afecciones"
        Me.tabAfecciones.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Size = New System.Drawing.Size(986, 568)
        Me.SplitContainer1.SplitterDistance = 400
        Me.SplitContainer1.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.Controls.Add(Me.panelLectura1_a)
        Me.FlowLayoutPanel1.Controls.Add(Me.panelLectura2_a)
        Me.FlowLayoutPanel1.Controls.Add(Me.panelLectura3_a)
        Me.FlowLayoutPanel1.Controls.Add(Me.panelLectura4_a)
        Me.FlowLayoutPanel1.Controls.Add(Me.panelLectura5_a)
        Me.FlowLayoutPanel1.Controls.Add(Me.panelLectura6_a)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(400, 568)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'panelLectura1_a
        '
        Me.panelLectura1_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelLectura1_a.Controls.Add(Me.Label49)
        Me.panelLectura1_a.Controls.Add(Me.lblHoraPre1_a)
        Me.panelLectura1_a.Controls.Add(Me.Label52)
        Me.panelLectura1_a.Controls.Add(Me.lblHoraPost1_a)
        Me.panelLectura1_a.Controls.Add(Me.PicPre1_a)
        Me.panelLectura1_a.Controls.Add(Me.PicPost1_a)
        Me.panelLectura1_a.Name = "panelLectura1_a"
        Me.panelLectura1_a.Size = New System.Drawing.Size(318, 208)
        Me.panelLectura1_a.TabIndex = 0
        Me.panelLectura1_a.Visible = False
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(4, 4)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(30, 13)
        Me.Label49.Text = "Pre"
        '
        'lblHoraPre1_a
        '
        Me.lblHoraPre1_a.Location = New System.Drawing.Point(36, 4)
        Me.lblHoraPre1_a.Name = "lblHoraPre1_a"
        Me.lblHoraPre1_a.Size = New System.Drawing.Size(118, 13)
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(162, 4)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(34, 13)
        Me.Label52.Text = "Post"
        '
        'lblHoraPost1_a
        '
        Me.lblHoraPost1_a.Location = New System.Drawing.Point(198, 4)
        Me.lblHoraPost1_a.Name = "lblHoraPost1_a"
        Me.lblHoraPost1_a.Size = New System.Drawing.Size(114, 13)
        '
        'PicPre1_a
        '
        Me.PicPre1_a.BackColor = System.Drawing.Color.Black
        Me.PicPre1_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPre1_a.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicPre1_a.Location = New System.Drawing.Point(4, 22)
        Me.PicPre1_a.Name = "PicPre1_a"
        Me.PicPre1_a.Size = New System.Drawing.Size(150, 180)
        Me.PicPre1_a.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicPre1_a.TabStop = False
        '
        'PicPost1_a
        '
        Me.PicPost1_a.BackColor = System.Drawing.Color.Black
        Me.PicPost1_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPost1_a.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicPost1_a.Location = New System.Drawing.Point(162, 22)
        Me.PicPost1_a.Name = "PicPost1_a"
        Me.PicPost1_a.Size = New System.Drawing.Size(150, 180)
        Me.PicPost1_a.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicPost1_a.TabStop = False
        '
        'panelLectura2_a
        '
        Me.panelLectura2_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelLectura2_a.Controls.Add(Me.Label3)
        Me.panelLectura2_a.Controls.Add(Me.lblHoraPre2_a)
        Me.panelLectura2_a.Controls.Add(Me.Label29)
        Me.panelLectura2_a.Controls.Add(Me.lblHoraPost2_a)
        Me.panelLectura2_a.Controls.Add(Me.PicPre2_a)
        Me.panelLectura2_a.Controls.Add(Me.PicPost2_a)
        Me.panelLectura2_a.Name = "panelLectura2_a"
        Me.panelLectura2_a.Size = New System.Drawing.Size(318, 208)
        Me.panelLectura2_a.TabIndex = 1
        Me.panelLectura2_a.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.Text = "Pre"
        '
        'lblHoraPre2_a
        '
        Me.lblHoraPre2_a.Location = New System.Drawing.Point(36, 4)
        Me.lblHoraPre2_a.Name = "lblHoraPre2_a"
        Me.lblHoraPre2_a.Size = New System.Drawing.Size(118, 13)
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(162, 4)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(34, 13)
        Me.Label29.Text = "Post"
        '
        'lblHoraPost2_a
        '
        Me.lblHoraPost2_a.Location = New System.Drawing.Point(198, 4)
        Me.lblHoraPost2_a.Name = "lblHoraPost2_a"
        Me.lblHoraPost2_a.Size = New System.Drawing.Size(114, 13)
        '
        'PicPre2_a
        '
        Me.PicPre2_a.BackColor = System.Drawing.Color.Black
        Me.PicPre2_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPre2_a.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicPre2_a.Location = New System.Drawing.Point(4, 22)
        Me.PicPre2_a.Name = "PicPre2_a"
        Me.PicPre2_a.Size = New System.Drawing.Size(150, 180)
        Me.PicPre2_a.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicPre2_a.TabStop = False
        '
        'PicPost2_a
        '
        Me.PicPost2_a.BackColor = System.Drawing.Color.Black
        Me.PicPost2_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPost2_a.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicPost2_a.Location = New System.Drawing.Point(162, 22)
        Me.PicPost2_a.Name = "PicPost2_a"
        Me.PicPost2_a.Size = New System.Drawing.Size(150, 180)
        Me.PicPost2_a.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicPost2_a.TabStop = False
        '
        'panelLectura3_a
        '
        Me.panelLectura3_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelLectura3_a.Controls.Add(Me.Label37)
        Me.panelLectura3_a.Controls.Add(Me.lblHoraPre3_a)
        Me.panelLectura3_a.Controls.Add(Me.Label44)
        Me.panelLectura3_a.Controls.Add(Me.lblHoraPost3_a)
        Me.panelLectura3_a.Controls.Add(Me.PicPre3_a)
        Me.panelLectura3_a.Controls.Add(Me.PicPost3_a)
        Me.panelLectura3_a.Name = "panelLectura3_a"
        Me.panelLectura3_a.Size = New System.Drawing.Size(318, 208)
        Me.panelLectura3_a.TabIndex = 2
        Me.panelLectura3_a.Visible = False
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(4, 4)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(30, 13)
        Me.Label37.Text = "Pre"
        '
        'lblHoraPre3_a
        '
        Me.lblHoraPre3_a.Location = New System.Drawing.Point(36, 4)
        Me.lblHoraPre3_a.Name = "lblHoraPre3_a"
        Me.lblHoraPre3_a.Size = New System.Drawing.Size(118, 13)
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(162, 4)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(34, 13)
        Me.Label44.Text = "Post"
        '
        'lblHoraPost3_a
        '
        Me.lblHoraPost3_a.Location = New System.Drawing.Point(198, 4)
        Me.lblHoraPost3_a.Name = "lblHoraPost3_a"
        Me.lblHoraPost3_a.Size = New System.Drawing.Size(114, 13)
        '
        'PicPre3_a
        '
        Me.PicPre3_a.BackColor = System.Drawing.Color.Black
        Me.PicPre3_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPre3_a.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicPre3_a.Location = New System.Drawing.Point(4, 22)
        Me.PicPre3_a.Name = "PicPre3_a"
        Me.PicPre3_a.Size = New System.Drawing.Size(150, 180)
        Me.PicPre3_a.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicPre3_a.TabStop = False
        '
        'PicPost3_a
        '
        Me.PicPost3_a.BackColor = System.Drawing.Color.Black
        Me.PicPost3_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPost3_a.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicPost3_a.Location = New System.Drawing.Point(162, 22)
        Me.PicPost3_a.Name = "PicPost3_a"
        Me.PicPost3_a.Size = New System.Drawing.Size(150, 180)
        Me.PicPost3_a.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicPost3_a.TabStop = False
        '
        'panelLectura4_a
        '
        Me.panelLectura4_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelLectura4_a.Controls.Add(Me.Label55)
        Me.panelLectura4_a.Controls.Add(Me.lblHoraPre4_a)
        Me.panelLectura4_a.Controls.Add(Me.Label56)
        Me.panelLectura4_a.Controls.Add(Me.lblHoraPost4_a)
        Me.panelLectura4_a.Controls.Add(Me.PicPre4_a)
        Me.panelLectura4_a.Controls.Add(Me.PicPost4_a)
        Me.panelLectura4_a.Name = "panelLectura4_a"
        Me.panelLectura4_a.Size = New System.Drawing.Size(318, 208)
        Me.panelLectura4_a.TabIndex = 3
        Me.panelLectura4_a.Visible = False
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(4, 4)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(30, 13)
        Me.Label55.Text = "Pre"
        '
        'lblHoraPre4_a
        '
        Me.lblHoraPre4_a.Location = New System.Drawing.Point(36, 4)
        Me.lblHoraPre4_a.Name = "lblHoraPre4_a"
        Me.lblHoraPre4_a.Size = New System.Drawing.Size(118, 13)
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(162, 4)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(34, 13)
        Me.Label56.Text = "Post"
        '
        'lblHoraPost4_a
        '
        Me.lblHoraPost4_a.Location = New System.Drawing.Point(198, 4)
        Me.lblHoraPost4_a.Name = "lblHoraPost4_a"
        Me.lblHoraPost4_a.Size = New System.Drawing.Size(114, 13)
        '
        'PicPre4_a
        '
        Me.PicPre4_a.BackColor = System.Drawing.Color.Black
        Me.PicPre4_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPre4_a.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicPre4_a.Location = New System.Drawing.Point(4, 22)
        Me.PicPre4_a.Name = "PicPre4_a"
        Me.PicPre4_a.Size = New System.Drawing.Size(150, 180)
        Me.PicPre4_a.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicPre4_a.TabStop = False
        '
        'PicPost4_a
        '
        Me.PicPost4_a.BackColor = System.Drawing.Color.Black
        Me.PicPost4_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPost4_a.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicPost4_a.Location = New System.Drawing.Point(162, 22)
        Me.PicPost4_a.Name = "PicPost4_a"
        Me.PicPost4_a.Size = New System.Drawing.Size(150, 180)
        Me.PicPost4_a.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicPost4_a.TabStop = False
        '
        'panelLectura5_a
        '
        Me.panelLectura5_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelLectura5_a.Controls.Add(Me.Label59)
        Me.panelLectura5_a.Controls.Add(Me.lblHoraPre5_a)
        Me.panelLectura5_a.Controls.Add(Me.Label60)
        Me.panelLectura5_a.Controls.Add(Me.lblHoraPost5_a)
        Me.panelLectura5_a.Controls.Add(Me.PicPre5_a)
        Me.panelLectura5_a.Controls.Add(Me.PicPost5_a)
        Me.panelLectura5_a.Name = "panelLectura5_a"
        Me.panelLectura5_a.Size = New System.Drawing.Size(318, 208)
        Me.panelLectura5_a.TabIndex = 4
        Me.panelLectura5_a.Visible = False
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(4, 4)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(30, 13)
        Me.Label59.Text = "Pre"
        '
        'lblHoraPre5_a
        '
        Me.lblHoraPre5_a.Location = New System.Drawing.Point(36, 4)
        Me.lblHoraPre5_a.Name = "lblHoraPre5_a"
        Me.lblHoraPre5_a.Size = New System.Drawing.Size(118, 13)
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(162, 4)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(34, 13)
        Me.Label60.Text = "Post"
        '
        'lblHoraPost5_a
        '
        Me.lblHoraPost5_a.Location = New System.Drawing.Point(198, 4)
        Me.lblHoraPost5_a.Name = "lblHoraPost5_a"
        Me.lblHoraPost5_a.Size = New System.Drawing.Size(114, 13)
        '
        'PicPre5_a
        '
        Me.PicPre5_a.BackColor = System.Drawing.Color.Black
        Me.PicPre5_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPre5_a.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicPre5_a.Location = New System.Drawing.Point(4, 22)
        Me.PicPre5_a.Name = "PicPre5_a"
        Me.PicPre5_a.Size = New System.Drawing.Size(150, 180)
        Me.PicPre5_a.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicPre5_a.TabStop = False
        '
        'PicPost5_a
        '
        Me.PicPost5_a.BackColor = System.Drawing.Color.Black
        Me.PicPost5_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPost5_a.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicPost5_a.Location = New System.Drawing.Point(162, 22)
        Me.PicPost5_a.Name = "PicPost5_a"
        Me.PicPost5_a.Size = New System.Drawing.Size(150, 180)
        Me.PicPost5_a.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicPost5_a.TabStop = False
        '
        'panelLectura6_a
        '
        Me.panelLectura6_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelLectura6_a.Controls.Add(Me.Label63)
        Me.panelLectura6_a.Controls.Add(Me.lblHoraPre6_a)
        Me.panelLectura6_a.Controls.Add(Me.Label64)
        Me.panelLectura6_a.Controls.Add(Me.lblHoraPost6_a)
        Me.panelLectura6_a.Controls.Add(Me.PicPre6_a)
        Me.panelLectura6_a.Controls.Add(Me.PicPost6_a)
        Me.panelLectura6_a.Name = "panelLectura6_a"
        Me.panelLectura6_a.Size = New System.Drawing.Size(318, 208)
        Me.panelLectura6_a.TabIndex = 5
        Me.panelLectura6_a.Visible = False
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(4, 4)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(30, 13)
        Me.Label63.Text = "Pre"
        '
        'lblHoraPre6_a
        '
        Me.lblHoraPre6_a.Location = New System.Drawing.Point(36, 4)
        Me.lblHoraPre6_a.Name = "lblHoraPre6_a"
        Me.lblHoraPre6_a.Size = New System.Drawing.Size(118, 13)
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(162, 4)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(34, 13)
        Me.Label64.Text = "Post"
        '
        'lblHoraPost6_a
        '
        Me.lblHoraPost6_a.Location = New System.Drawing.Point(198, 4)
        Me.lblHoraPost6_a.Name = "lblHoraPost6_a"
        Me.lblHoraPost6_a.Size = New System.Drawing.Size(114, 13)
        '
        'PicPre6_a
        '
        Me.PicPre6_a.BackColor = System.Drawing.Color.Black
        Me.PicPre6_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPre6_a.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicPre6_a.Location = New System.Drawing.Point(4, 22)
        Me.PicPre6_a.Name = "PicPre6_a"
        Me.PicPre6_a.Size = New System.Drawing.Size(150, 180)
        Me.PicPre6_a.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicPre6_a.TabStop = False
        '
        'PicPost6_a
        '
        Me.PicPost6_a.BackColor = System.Drawing.Color.Black
        Me.PicPost6_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPost6_a.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicPost6_a.Location = New System.Drawing.Point(162, 22)
        Me.PicPost6_a.Name = "PicPost6_a"
        Me.PicPost6_a.Size = New System.Drawing.Size(150, 180)
        Me.PicPost6_a.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicPost6_a.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(582, 568)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Pic_Organos)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(574, 542)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Órgano"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Pic_Organos
        '
        Me.Pic_Organos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pic_Organos.Location = New System.Drawing.Point(3, 3)
        Me.Pic_Organos.Name = "Pic_Organos"
        Me.Pic_Organos.Size = New System.Drawing.Size(568, 536)
        Me.Pic_Organos.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_Organos.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Pic_Nervioso)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(574, 542)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Nervioso"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Pic_Nervioso
        '
        Me.Pic_Nervioso.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pic_Nervioso.Location = New System.Drawing.Point(3, 3)
        Me.Pic_Nervioso.Name = "Pic_Nervioso"
        Me.Pic_Nervioso.Size = New System.Drawing.Size(568, 536)
        Me.Pic_Nervioso.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_Nervioso.TabStop = False
        '
        'lblPacienteSeleccionado
        '
        Me.lblPacienteSeleccionado.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPacienteSeleccionado.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPacienteSeleccionado.ForeColor = System.Drawing.Color.Navy
        Me.lblPacienteSeleccionado.Location = New System.Drawing.Point(0, 49)
        Me.lblPacienteSeleccionado.Name = "lblPacienteSeleccionado"
        Me.lblPacienteSeleccionado.Size = New System.Drawing.Size(1000, 28)
        Me.lblPacienteSeleccionado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNuevoPaciente, Me.mnuAbrirPaciente})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.TabIndex = 1
        Me.ToolStrip.Text = "ToolStrip"
        '
        'mnuNuevoPaciente
        '
        Me.mnuNuevoPaciente.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuNuevoPaciente.Image = My.Resources.Resources.Create
        Me.mnuNuevoPaciente.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuNuevoPaciente.Name = "mnuNuevoPaciente"
        Me.mnuNuevoPaciente.Text = "Nuevo paciente"
        '
        'mnuAbrirPaciente
        '
        Me.mnuAbrirPaciente.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuAbrirPaciente.Image = My.Resources.Resources.Database
        Me.mnuAbrirPaciente.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuAbrirPaciente.Name = "mnuAbrirPaciente"
        Me.mnuAbrirPaciente.Text = "Abrir paciente"
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions, Me.mnuTools, Me.ToolStripMenuItem10, Me.mnuArchivo, Me.mnuVerBarraHerramientas, Me.mnuOpciones, Me.mnuHerramientas, Me.mnuAyuda})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.TabIndex = 0
        Me.MenuStrip.Text = "MenuStrip"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLimpiarCampos, Me.mnuOpen, Me.mnuReportePacientes, Me.ToolStripMenuItem5, Me.mnuClose})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "Archivo"
        '
        'mnuLimpiarCampos
        '
        Me.mnuLimpiarCampos.Name = "mnuLimpiarCampos"
        Me.mnuLimpiarCampos.Text = "Nuevo paciente"
        '
        'mnuOpen
        '
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Text = "Abrir"
        '
        'mnuReportePacientes
        '
        Me.mnuReportePacientes.Name = "mnuReportePacientes"
        Me.mnuReportePacientes.Text = "Reporte de pacientes"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        '
        'mnuClose
        '
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Text = "Salir"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuIdiomaEspanol, Me.mnuIdiomaIngles, Me.mnuIdiomaPortugues, Me.ToolStripMenuItem9, Me.mnuEstabilizarTemperaturas, Me.mnuGraficoLineas, Me.ToolStripMenuItem11, Me.mnuProfesional})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Text = "Opciones"
        '
        'mnuIdiomaEspanol
        '
        Me.mnuIdiomaEspanol.Name = "mnuIdiomaEspanol"
        Me.mnuIdiomaEspanol.Text = "Español"
        '
        'mnuIdiomaIngles
        '
        Me.mnuIdiomaIngles.Name = "mnuIdiomaIngles"
        Me.mnuIdiomaIngles.Text = "English"
        '
        'mnuIdiomaPortugues
        '
        Me.mnuIdiomaPortugues.Name = "mnuIdiomaPortugues"
        Me.mnuIdiomaPortugues.Text = "Português"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        '
        'mnuEstabilizarTemperaturas
        '
        Me.mnuEstabilizarTemperaturas.Name = "mnuEstabilizarTemperaturas"
        Me.mnuEstabilizarTemperaturas.Text = "Estabilizar temperaturas"
        '
        'mnuGraficoLineas
        '
        Me.mnuGraficoLineas.CheckOnClick = True
        Me.mnuGraficoLineas.Name = "mnuGraficoLineas"
        Me.mnuGraficoLineas.Text = "Ver gráfico de líneas"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        '
        'mnuProfesional
        '
        Me.mnuProfesional.Name = "mnuProfesional"
        Me.mnuProfesional.Text = "Profesional"
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImportDataBase, Me.ToolStripMenuItem8, Me.BackUpBaseDeDatosToolStripMenuItem, Me.RestaurarBaseDeDatosToolStripMenuItem, Me.ToolStripMenuItem6, Me.mnuElegirIdioma, Me.ToolStripMenuItem7, Me.mnuConfigurarPuerto, Me.ToolStripSeparator4, Me.mnuInstalarDriver, Me.InstalarCrystalReportsToolStripMenuItem})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Text = "Herramientas"
        '
        'mnuImportDataBase
        '
        Me.mnuImportDataBase.Name = "mnuImportDataBase"
        Me.mnuImportDataBase.Text = "Importar base de datos"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Text = "Conexión con base de datos"
        '
        'BackUpBaseDeDatosToolStripMenuItem
        '
        Me.BackUpBaseDeDatosToolStripMenuItem.Name = "BackUpBaseDeDatosToolStripMenuItem"
        Me.BackUpBaseDeDatosToolStripMenuItem.Text = "BackUp base de datos"
        '
        'RestaurarBaseDeDatosToolStripMenuItem
        '
        Me.RestaurarBaseDeDatosToolStripMenuItem.Name = "RestaurarBaseDeDatosToolStripMenuItem"
        Me.RestaurarBaseDeDatosToolStripMenuItem.Text = "Restaurar base de datos"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        '
        'mnuElegirIdioma
        '
        Me.mnuElegirIdioma.Name = "mnuElegirIdioma"
        Me.mnuElegirIdioma.Text = "Idioma"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        '
        'mnuConfigurarPuerto
        '
        Me.mnuConfigurarPuerto.Name = "mnuConfigurarPuerto"
        Me.mnuConfigurarPuerto.Text = "Seleccionar puerto"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'mnuInstalarDriver
        '
        Me.mnuInstalarDriver.Name = "mnuInstalarDriver"
        Me.mnuInstalarDriver.Text = "Instalar driver del scanner"
        '
        'InstalarCrystalReportsToolStripMenuItem
        '
        Me.InstalarCrystalReportsToolStripMenuItem.Name = "InstalarCrystalReportsToolStripMenuItem"
        Me.InstalarCrystalReportsToolStripMenuItem.Text = "Instalar Crystal Reports"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CompilacionToolStripMenuItem, Me.ActivarToolStripMenuItem})
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Text = "?"
        '
        'CompilacionToolStripMenuItem
        '
        Me.CompilacionToolStripMenuItem.Name = "CompilacionToolStripMenuItem"
        Me.CompilacionToolStripMenuItem.Text = "Compilación"
        '
        'ActivarToolStripMenuItem
        '
        Me.ActivarToolStripMenuItem.Name = "ActivarToolStripMenuItem"
        Me.ActivarToolStripMenuItem.Text = "Activar"
        '
        'mnuArchivo
        '
        Me.mnuArchivo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.mnuAbrir, Me.ToolStripSeparator3, Me.mnuImprimir, Me.ToolStripSeparator5, Me.mnuSalir})
        Me.mnuArchivo.Name = "mnuArchivo"
        Me.mnuArchivo.Text = "&Archivo"
        Me.mnuArchivo.Visible = False
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Text = "&Nuevo"
        '
        'mnuAbrir
        '
        Me.mnuAbrir.Name = "mnuAbrir"
        Me.mnuAbrir.Text = "&Abrir"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'mnuImprimir
        '
        Me.mnuImprimir.Name = "mnuImprimir"
        Me.mnuImprimir.Text = "&Imprimir"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'mnuSalir
        '
        Me.mnuSalir.Name = "mnuSalir"
        Me.mnuSalir.Text = "&Salir"
        '
        'mnuVerBarraHerramientas
        '
        Me.mnuVerBarraHerramientas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBarToolStripMenuItem, Me.mnuVerBarraEstado})
        Me.mnuVerBarraHerramientas.Name = "mnuVerBarraHerramientas"
        Me.mnuVerBarraHerramientas.Text = "&Ver"
        Me.mnuVerBarraHerramientas.Visible = False
        '
        'ToolBarToolStripMenuItem
        '
        Me.ToolBarToolStripMenuItem.Checked = True
        Me.ToolBarToolStripMenuItem.CheckOnClick = True
        Me.ToolBarToolStripMenuItem.Name = "ToolBarToolStripMenuItem"
        Me.ToolBarToolStripMenuItem.Text = "&Barra de herramientas"
        '
        'mnuVerBarraEstado
        '
        Me.mnuVerBarraEstado.Checked = True
        Me.mnuVerBarraEstado.CheckOnClick = True
        Me.mnuVerBarraEstado.Name = "mnuVerBarraEstado"
        Me.mnuVerBarraEstado.Text = "Barra de &estado"
        '
        'mnuOpciones
        '
        Me.mnuOpciones.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImportarBaseDatos, Me.ToolStripSeparator9, Me.mnuPuertoComunicaciones, Me.ToolStripSeparator10, Me.mnuIdioma})
        Me.mnuOpciones.Name = "mnuOpciones"
        Me.mnuOpciones.Text = "&Opciones"
        Me.mnuOpciones.Visible = False
        '
        'mnuImportarBaseDatos
        '
        Me.mnuImportarBaseDatos.Name = "mnuImportarBaseDatos"
        Me.mnuImportarBaseDatos.Text = "Importar base de datos"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'mnuPuertoComunicaciones
        '
        Me.mnuPuertoComunicaciones.Name = "mnuPuertoComunicaciones"
        Me.mnuPuertoComunicaciones.Text = "Puerto de comunicaciones"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        '
        'mnuIdioma
        '
        Me.mnuIdioma.Name = "mnuIdioma"
        Me.mnuIdioma.Text = "Idioma"
        '
        'mnuHerramientas
        '
        Me.mnuHerramientas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.mnuHerramientas.Name = "mnuHerramientas"
        Me.mnuHerramientas.Text = "&Herramientas"
        Me.mnuHerramientas.Visible = False
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripSeparator1, Me.ToolStripMenuItem3, Me.ToolStripSeparator2, Me.ToolStripMenuItem4})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "Configuración"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Importar base de datos"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Puerto de comunicaciones"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "Idioma"
        '
        'mnuAyuda
        '
        Me.mnuAyuda.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuContents, Me.mnuIndice, Me.mnuBuscar, Me.ToolStripSeparator8, Me.mnuAcercade})
        Me.mnuAyuda.Name = "mnuAyuda"
        Me.mnuAyuda.Text = "Ay&uda"
        Me.mnuAyuda.Visible = False
        '
        'mnuContents
        '
        Me.mnuContents.Name = "mnuContents"
        Me.mnuContents.Text = "&Contenido"
        '
        'mnuIndice
        '
        Me.mnuIndice.Name = "mnuIndice"
        Me.mnuIndice.Text = "&Índice"
        '
        'mnuBuscar
        '
        Me.mnuBuscar.Name = "mnuBuscar"
        Me.mnuBuscar.Text = "&Buscar"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'mnuAcercade
        '
        Me.mnuAcercade.Name = "mnuAcercade"
        Me.mnuAcercade.Text = "&Acerca de..."
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.ToolStripStatusLabel1, Me.toolStript1})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 678)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.TabIndex = 3
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Text = "Inicio de sesión"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Spring = True
        '
        'toolStript1
        '
        Me.toolStript1.Name = "toolStript1"
        '
        'frmPacientes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.tabPacientes)
        Me.Controls.Add(Me.lblPacienteSeleccionado)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.MainMenuStrip = Me.MenuStrip
        Me.MinimumSize = New System.Drawing.Size(1016, 739)
        Me.Name = "frmPacientes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TD500v3"
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.Pic_Nervioso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.Pic_Organos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.PicPost6_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPre6_a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelLectura6_a.ResumeLayout(False)
        Me.panelLectura6_a.PerformLayout()
        CType(Me.PicPost5_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPre5_a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelLectura5_a.ResumeLayout(False)
        Me.panelLectura5_a.PerformLayout()
        CType(Me.PicPost4_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPre4_a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelLectura4_a.ResumeLayout(False)
        Me.panelLectura4_a.PerformLayout()
        CType(Me.PicPost3_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPre3_a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelLectura3_a.ResumeLayout(False)
        Me.panelLectura3_a.PerformLayout()
        CType(Me.PicPost2_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPre2_a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelLectura2_a.ResumeLayout(False)
        Me.panelLectura2_a.PerformLayout()
        CType(Me.PicPost1_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPre1_a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelLectura1_a.ResumeLayout(False)
        Me.panelLectura1_a.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.tabAfecciones.ResumeLayout(False)
        Me.tabAfecciones.PerformLayout()
        CType(Me.picPost6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPre6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelLectura6.ResumeLayout(False)
        Me.panelLectura6.PerformLayout()
        CType(Me.picPost5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPre5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelLectura5.ResumeLayout(False)
        Me.panelLectura5.PerformLayout()
        CType(Me.picPost4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPre4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelLectura4.ResumeLayout(False)
        Me.panelLectura4.PerformLayout()
        CType(Me.picPost3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPre3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelLectura3.ResumeLayout(False)
        Me.panelLectura3.PerformLayout()
        CType(Me.picPost2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPre2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelLectura2.ResumeLayout(False)
        Me.panelLectura2.PerformLayout()
        CType(Me.picPost1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPre1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelLectura1.ResumeLayout(False)
        Me.panelLectura1.PerformLayout()
        Me.panelLecturas.ResumeLayout(False)
        Me.tabEscaneos.ResumeLayout(False)
        Me.tabEscaneos.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tabTratamientos.ResumeLayout(False)
        Me.tabTratamientos.PerformLayout()
        Me.tabHistoriaClinica.ResumeLayout(False)
        Me.tabHistoriaClinica.PerformLayout()
        Me.tabDatosPacientes.ResumeLayout(False)
        Me.tabDatosPacientes.PerformLayout()
        Me.tabPacientes.ResumeLayout(False)
        Me.mnuEscaneos.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
End Class
