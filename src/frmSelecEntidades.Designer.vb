Partial Class frmSelecEntidades
    Inherits cablin.tsFormulario

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No intente modificarlo con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelecEntidades))
        Me.Descripcion = New cablin.tsDropDown
        Me.Lineas = New cablin.TsTabControl
        Me.Trabajadores = New System.Windows.Forms.TabPage
        Me.btBuscar = New System.Windows.Forms.Button
        Me.TsrejParametros = New cablin.TSRejilla
        Me.CorreosElectronicos = New System.Windows.Forms.TabPage
        Me.tsddCuentaRemitente = New cablin.tsDropDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.tsrejArchivosAdjuntos = New cablin.TSRejilla
        Me.cbEnviarCartasFormatoPDF = New System.Windows.Forms.CheckBox
        Me.tsddModeloCartaCE = New cablin.tsDropDown
        Me.btCorreosElectronicos = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbCuerpo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbGenerarCartaNoEmail = New System.Windows.Forms.CheckBox
        Me.tbAsunto = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CorreosOrdinarios = New System.Windows.Forms.TabPage
        Me.Label12 = New System.Windows.Forms.Label
        Me.tsddOrdenCartas = New cablin.tsDropDown
        Me.cbEnviarCartasFormatoPDF2 = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btEnvioCartas = New System.Windows.Forms.Button
        Me.tsddModeloCarta = New cablin.tsDropDown
        Me.Informes = New System.Windows.Forms.TabPage
        Me.Label13 = New System.Windows.Forms.Label
        Me.tsddOrdenInformes = New cablin.tsDropDown
        Me.cbEnviarInformesFormatoPDF = New System.Windows.Forms.CheckBox
        Me.btGenerarInforme = New System.Windows.Forms.Button
        Me.tsddModeloInforme = New cablin.tsDropDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.SMS = New System.Windows.Forms.TabPage
        Me.btEnviarSMS = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.tbSMS = New System.Windows.Forms.TextBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btExportar = New System.Windows.Forms.Button
        Me.tsrejCamposRecibos = New cablin.TSRejilla
        Me.tsrejCamposFincas = New cablin.TSRejilla
        Me.tsrejCamposEntidades = New cablin.TSRejilla
        Me.Estado = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbincluirentidades = New System.Windows.Forms.CheckBox
        Me.cbIncluirSocios = New System.Windows.Forms.CheckBox
        Me.tbDescripcion = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cbIncluirBajas = New System.Windows.Forms.CheckBox
        Me.tsddCondiciones = New cablin.tsDropDown
        Me.TsDropDown1 = New cablin.tsDropDown
        Me.tsddYOOE = New cablin.tsDropDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbBusqueda = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.neTotalEntidades = New C1.Win.C1Input.C1NumericEdit
        Me.tdEntidades = New cablin.TSRejilla
        Me.btMarcar = New System.Windows.Forms.Button
        Me.btDesmarcar = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.C1NumericEdit1 = New C1.Win.C1Input.C1NumericEdit
        Me.Label15 = New System.Windows.Forms.Label
        Me.C1NumericEdit2 = New C1.Win.C1Input.C1NumericEdit
        CType(Me.Descripcion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Lineas.SuspendLayout()
        Me.Trabajadores.SuspendLayout()
        CType(Me.TsrejParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CorreosElectronicos.SuspendLayout()
        CType(Me.tsddCuentaRemitente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsrejArchivosAdjuntos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsddModeloCartaCE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CorreosOrdinarios.SuspendLayout()
        CType(Me.tsddOrdenCartas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsddModeloCarta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Informes.SuspendLayout()
        CType(Me.tsddOrdenInformes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsddModeloInforme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SMS.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.tsrejCamposRecibos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsrejCamposFincas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsrejCamposEntidades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsddCondiciones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TsDropDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsddYOOE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.neTotalEntidades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tdEntidades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NumericEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NumericEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Descripcion
        '
        Me.Descripcion.AbrirAlPresionarTecla = False
        Me.Descripcion.ColumnaEnlazada = Nothing
        Me.Descripcion.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDGruposEnum"
        Me.Descripcion.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Descripcion.Location = New System.Drawing.Point(113, 86)
        Me.Descripcion.MostrarValorEspecial = False
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.Rejilla = Nothing
        Me.Descripcion.Size = New System.Drawing.Size(131, 22)
        Me.Descripcion.TabIndex = 273
        Me.Descripcion.Tag = "IND:1|NBD:NumeroBusqueda|CIN:S|BCO:n|SIG:K.BUS|LSIG:7"
        Me.Descripcion.ValorRealOculto = Nothing
        Me.Descripcion.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Lineas
        '
        Me.Lineas.CausesValidation = False
        Me.Lineas.Controls.Add(Me.Trabajadores)
        Me.Lineas.Controls.Add(Me.CorreosElectronicos)
        Me.Lineas.Controls.Add(Me.CorreosOrdinarios)
        Me.Lineas.Controls.Add(Me.Informes)
        Me.Lineas.Controls.Add(Me.SMS)
        Me.Lineas.Controls.Add(Me.TabPage1)
        Me.Lineas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lineas.Location = New System.Drawing.Point(12, 164)
        Me.Lineas.Name = "Lineas"
        Me.Lineas.SelectedIndex = 0
        Me.Lineas.Size = New System.Drawing.Size(1298, 322)
        Me.Lineas.TabIndex = 266
        Me.Lineas.TabStop = False
        '
        'Trabajadores
        '
        Me.Trabajadores.BackColor = System.Drawing.SystemColors.Control
        Me.Trabajadores.Controls.Add(Me.btBuscar)
        Me.Trabajadores.Controls.Add(Me.TsrejParametros)
        Me.Trabajadores.Location = New System.Drawing.Point(4, 22)
        Me.Trabajadores.Name = "Trabajadores"
        Me.Trabajadores.Size = New System.Drawing.Size(1290, 296)
        Me.Trabajadores.TabIndex = 18
        Me.Trabajadores.Text = "Parámetros"
        '
        'btBuscar
        '
        Me.btBuscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btBuscar.Location = New System.Drawing.Point(35, 258)
        Me.btBuscar.Name = "btBuscar"
        Me.btBuscar.Size = New System.Drawing.Size(176, 32)
        Me.btBuscar.TabIndex = 372
        Me.btBuscar.Text = "Realizar Búsqueda"
        Me.btBuscar.UseVisualStyleBackColor = True
        '
        'TsrejParametros
        '
        Me.TsrejParametros.AllowAddNew = True
        Me.TsrejParametros.AllowDelete = True
        Me.TsrejParametros.CadenaOrder = ""
        Me.TsrejParametros.CadenaSQL = ""
        Me.TsrejParametros.CampoIndiceConstruyeComando = ""
        Me.TsrejParametros.CampoOrden = ""
        Me.TsrejParametros.CamposEnMayusculas = Nothing
        Me.TsrejParametros.CamposNoUsuales = ""
        Me.TsrejParametros.CamposNumericos = Nothing
        Me.TsrejParametros.CamposObligatorios = ""
        Me.TsrejParametros.CamposSinEnter = Nothing
        Me.TsrejParametros.CamposUnicos = ""
        Me.TsrejParametros.CancelarTeclaFuncion = False
        Me.TsrejParametros.Caption = "Parámetros"
        Me.TsrejParametros.CaptionHeight = 17
        Me.TsrejParametros.CellTips = C1.Win.C1TrueDBGrid.CellTipEnum.Floating
        Me.TsrejParametros.ColoresPredeterminados = False
        Me.TsrejParametros.ComandoActualizar = Nothing
        Me.TsrejParametros.ComandoEliminar = Nothing
        Me.TsrejParametros.ComandoInsertar = Nothing
        Me.TsrejParametros.Conexion = Nothing
        Me.TsrejParametros.DescripcionLinea = Nothing
        Me.TsrejParametros.EliminandoLinea = False
        Me.TsrejParametros.FetchRowStyles = True
        Me.TsrejParametros.GroupByAreaVisible = False
        Me.TsrejParametros.GroupByCaption = "Drag a column header here to group by that column"
        Me.TsrejParametros.Images.Add(CType(resources.GetObject("TsrejParametros.Images"), System.Drawing.Image))
        Me.TsrejParametros.Location = New System.Drawing.Point(3, 3)
        Me.TsrejParametros.MarqueePersonalizado = False
        Me.TsrejParametros.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.NoMarquee
        Me.TsrejParametros.Name = "TsrejParametros"
        Me.TsrejParametros.NoActualizarBD = False
        Me.TsrejParametros.OptimizarFiltro = False
        Me.TsrejParametros.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.TsrejParametros.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.TsrejParametros.PreviewInfo.ZoomFactor = 75
        Me.TsrejParametros.PrimeraColumnaUsual = 0
        Me.TsrejParametros.PrintInfo.PageSettings = CType(resources.GetObject("TsrejParametros.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.TsrejParametros.RecordSelectorWidth = 17
        Me.TsrejParametros.RejillaFija = False
        Me.TsrejParametros.RestriccionesAEliminar = Nothing
        Me.TsrejParametros.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.TsrejParametros.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.TsrejParametros.RowHeight = 17
        Me.TsrejParametros.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.TsrejParametros.Size = New System.Drawing.Size(1276, 249)
        Me.TsrejParametros.SoloLectura = False
        Me.TsrejParametros.TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.ColumnNavigation
        Me.TsrejParametros.TabIndex = 121
        Me.TsrejParametros.Tag = "IND:6|LIN:parametrosbusqueda|CREL:NumeroBusqueda|CREC:NumeroBusqueda"
        Me.TsrejParametros.UltimaColumnaUsual = 5
        Me.TsrejParametros.PropBag = resources.GetString("TsrejParametros.PropBag")
        '
        'CorreosElectronicos
        '
        Me.CorreosElectronicos.BackColor = System.Drawing.SystemColors.Control
        Me.CorreosElectronicos.Controls.Add(Me.tsddCuentaRemitente)
        Me.CorreosElectronicos.Controls.Add(Me.Label11)
        Me.CorreosElectronicos.Controls.Add(Me.tsrejArchivosAdjuntos)
        Me.CorreosElectronicos.Controls.Add(Me.cbEnviarCartasFormatoPDF)
        Me.CorreosElectronicos.Controls.Add(Me.tsddModeloCartaCE)
        Me.CorreosElectronicos.Controls.Add(Me.btCorreosElectronicos)
        Me.CorreosElectronicos.Controls.Add(Me.Label5)
        Me.CorreosElectronicos.Controls.Add(Me.tbCuerpo)
        Me.CorreosElectronicos.Controls.Add(Me.Label3)
        Me.CorreosElectronicos.Controls.Add(Me.cbGenerarCartaNoEmail)
        Me.CorreosElectronicos.Controls.Add(Me.tbAsunto)
        Me.CorreosElectronicos.Controls.Add(Me.Label4)
        Me.CorreosElectronicos.Location = New System.Drawing.Point(4, 22)
        Me.CorreosElectronicos.Name = "CorreosElectronicos"
        Me.CorreosElectronicos.Padding = New System.Windows.Forms.Padding(3)
        Me.CorreosElectronicos.Size = New System.Drawing.Size(1290, 296)
        Me.CorreosElectronicos.TabIndex = 19
        Me.CorreosElectronicos.Text = "Envío de correos electrónicos"
        '
        'tsddCuentaRemitente
        '
        Me.tsddCuentaRemitente.AbrirAlPresionarTecla = False
        Me.tsddCuentaRemitente.ColumnaEnlazada = Nothing
        Me.tsddCuentaRemitente.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPlantillas2"
        Me.tsddCuentaRemitente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsddCuentaRemitente.Location = New System.Drawing.Point(111, 64)
        Me.tsddCuentaRemitente.MostrarValorEspecial = False
        Me.tsddCuentaRemitente.Name = "tsddCuentaRemitente"
        Me.tsddCuentaRemitente.Rejilla = Nothing
        Me.tsddCuentaRemitente.Size = New System.Drawing.Size(431, 22)
        Me.tsddCuentaRemitente.TabIndex = 377
        Me.tsddCuentaRemitente.Tag = "IND:10|NBD:N-E:CuentaRemitente|USC:1"
        Me.tsddCuentaRemitente.ValorRealOculto = Nothing
        Me.tsddCuentaRemitente.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(14, 63)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(91, 39)
        Me.Label11.TabIndex = 376
        Me.Label11.Text = "Cuenta Remitente:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tsrejArchivosAdjuntos
        '
        Me.tsrejArchivosAdjuntos.AllowAddNew = True
        Me.tsrejArchivosAdjuntos.AllowDelete = True
        Me.tsrejArchivosAdjuntos.CadenaOrder = Nothing
        Me.tsrejArchivosAdjuntos.CadenaSQL = Nothing
        Me.tsrejArchivosAdjuntos.CampoIndiceConstruyeComando = Nothing
        Me.tsrejArchivosAdjuntos.CampoOrden = ""
        Me.tsrejArchivosAdjuntos.CamposEnMayusculas = Nothing
        Me.tsrejArchivosAdjuntos.CamposNoUsuales = Nothing
        Me.tsrejArchivosAdjuntos.CamposNumericos = Nothing
        Me.tsrejArchivosAdjuntos.CamposObligatorios = Nothing
        Me.tsrejArchivosAdjuntos.CamposSinEnter = Nothing
        Me.tsrejArchivosAdjuntos.CamposUnicos = Nothing
        Me.tsrejArchivosAdjuntos.CancelarTeclaFuncion = False
        Me.tsrejArchivosAdjuntos.Caption = "Archivos Adjuntos"
        Me.tsrejArchivosAdjuntos.CaptionHeight = 19
        Me.tsrejArchivosAdjuntos.ColoresPredeterminados = True
        Me.tsrejArchivosAdjuntos.ComandoActualizar = Nothing
        Me.tsrejArchivosAdjuntos.ComandoEliminar = Nothing
        Me.tsrejArchivosAdjuntos.ComandoInsertar = Nothing
        Me.tsrejArchivosAdjuntos.Conexion = Nothing
        Me.tsrejArchivosAdjuntos.DescripcionLinea = Nothing
        Me.tsrejArchivosAdjuntos.EliminandoLinea = False
        Me.tsrejArchivosAdjuntos.GroupByCaption = "Drag a column header here to group by that column"
        Me.tsrejArchivosAdjuntos.Images.Add(CType(resources.GetObject("tsrejArchivosAdjuntos.Images"), System.Drawing.Image))
        Me.tsrejArchivosAdjuntos.Location = New System.Drawing.Point(557, 99)
        Me.tsrejArchivosAdjuntos.MarqueePersonalizado = True
        Me.tsrejArchivosAdjuntos.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.tsrejArchivosAdjuntos.Name = "tsrejArchivosAdjuntos"
        Me.tsrejArchivosAdjuntos.NoActualizarBD = False
        Me.tsrejArchivosAdjuntos.OptimizarFiltro = False
        Me.tsrejArchivosAdjuntos.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.tsrejArchivosAdjuntos.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.tsrejArchivosAdjuntos.PreviewInfo.ZoomFactor = 75
        Me.tsrejArchivosAdjuntos.PrimeraColumnaUsual = 0
        Me.tsrejArchivosAdjuntos.PrintInfo.PageSettings = CType(resources.GetObject("tsrejArchivosAdjuntos.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.tsrejArchivosAdjuntos.RecordSelectorWidth = 18
        Me.tsrejArchivosAdjuntos.RejillaFija = False
        Me.tsrejArchivosAdjuntos.RestriccionesAEliminar = Nothing
        Me.tsrejArchivosAdjuntos.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.tsrejArchivosAdjuntos.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.tsrejArchivosAdjuntos.RowHeight = 18
        Me.tsrejArchivosAdjuntos.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.tsrejArchivosAdjuntos.Size = New System.Drawing.Size(599, 134)
        Me.tsrejArchivosAdjuntos.SoloLectura = False
        Me.tsrejArchivosAdjuntos.TabIndex = 375
        Me.tsrejArchivosAdjuntos.Text = "TsRejilla1"
        Me.tsrejArchivosAdjuntos.UltimaColumnaUsual = 1
        Me.tsrejArchivosAdjuntos.PropBag = resources.GetString("tsrejArchivosAdjuntos.PropBag")
        '
        'cbEnviarCartasFormatoPDF
        '
        Me.cbEnviarCartasFormatoPDF.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbEnviarCartasFormatoPDF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEnviarCartasFormatoPDF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbEnviarCartasFormatoPDF.Location = New System.Drawing.Point(855, 25)
        Me.cbEnviarCartasFormatoPDF.Name = "cbEnviarCartasFormatoPDF"
        Me.cbEnviarCartasFormatoPDF.Size = New System.Drawing.Size(301, 22)
        Me.cbEnviarCartasFormatoPDF.TabIndex = 374
        Me.cbEnviarCartasFormatoPDF.Tag = "IND:9|NBD:N-E:GenerarCartasEnPDF|USC:1"
        Me.cbEnviarCartasFormatoPDF.Text = "Generar cartas en formato PDF (más lento)"
        Me.cbEnviarCartasFormatoPDF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tsddModeloCartaCE
        '
        Me.tsddModeloCartaCE.AbrirAlPresionarTecla = False
        Me.tsddModeloCartaCE.ColumnaEnlazada = Nothing
        Me.tsddModeloCartaCE.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPlantillas2"
        Me.tsddModeloCartaCE.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsddModeloCartaCE.Location = New System.Drawing.Point(111, 25)
        Me.tsddModeloCartaCE.MostrarValorEspecial = False
        Me.tsddModeloCartaCE.Name = "tsddModeloCartaCE"
        Me.tsddModeloCartaCE.Rejilla = Nothing
        Me.tsddModeloCartaCE.Size = New System.Drawing.Size(431, 22)
        Me.tsddModeloCartaCE.TabIndex = 362
        Me.tsddModeloCartaCE.Tag = "IND:7|NBD:N-E:ModeloCE|USC:1"
        Me.tsddModeloCartaCE.ValorRealOculto = Nothing
        Me.tsddModeloCartaCE.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'btCorreosElectronicos
        '
        Me.btCorreosElectronicos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCorreosElectronicos.Location = New System.Drawing.Point(35, 258)
        Me.btCorreosElectronicos.Name = "btCorreosElectronicos"
        Me.btCorreosElectronicos.Size = New System.Drawing.Size(176, 32)
        Me.btCorreosElectronicos.TabIndex = 373
        Me.btCorreosElectronicos.Text = "&Enviar Correos Electrónicos"
        Me.btCorreosElectronicos.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(11, 102)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 16)
        Me.Label5.TabIndex = 367
        Me.Label5.Text = "Cuerpo:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbCuerpo
        '
        Me.tbCuerpo.Location = New System.Drawing.Point(111, 99)
        Me.tbCuerpo.Multiline = True
        Me.tbCuerpo.Name = "tbCuerpo"
        Me.tbCuerpo.Size = New System.Drawing.Size(431, 134)
        Me.tbCuerpo.TabIndex = 366
        Me.tbCuerpo.Tag = "IND:12|NBD:N-E:Cuerpo|USC:1|ENTER:E"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(548, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 16)
        Me.Label3.TabIndex = 365
        Me.Label3.Text = "Asunto:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbGenerarCartaNoEmail
        '
        Me.cbGenerarCartaNoEmail.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbGenerarCartaNoEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbGenerarCartaNoEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbGenerarCartaNoEmail.Location = New System.Drawing.Point(548, 25)
        Me.cbGenerarCartaNoEmail.Name = "cbGenerarCartaNoEmail"
        Me.cbGenerarCartaNoEmail.Size = New System.Drawing.Size(301, 22)
        Me.cbGenerarCartaNoEmail.TabIndex = 364
        Me.cbGenerarCartaNoEmail.Tag = "IND:8|NBD:N-E:GenerarCartasNoEmail|USC:1"
        Me.cbGenerarCartaNoEmail.Text = "Generar Cartas para Socios/Entidades sin email:"
        Me.cbGenerarCartaNoEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbAsunto
        '
        Me.tbAsunto.Location = New System.Drawing.Point(605, 64)
        Me.tbAsunto.Name = "tbAsunto"
        Me.tbAsunto.Size = New System.Drawing.Size(551, 20)
        Me.tbAsunto.TabIndex = 363
        Me.tbAsunto.Tag = "IND:11|NBD:N-E:Asunto|USC:1"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 16)
        Me.Label4.TabIndex = 361
        Me.Label4.Text = "Modelo Carta:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CorreosOrdinarios
        '
        Me.CorreosOrdinarios.BackColor = System.Drawing.SystemColors.Control
        Me.CorreosOrdinarios.Controls.Add(Me.Label12)
        Me.CorreosOrdinarios.Controls.Add(Me.tsddOrdenCartas)
        Me.CorreosOrdinarios.Controls.Add(Me.cbEnviarCartasFormatoPDF2)
        Me.CorreosOrdinarios.Controls.Add(Me.Label7)
        Me.CorreosOrdinarios.Controls.Add(Me.btEnvioCartas)
        Me.CorreosOrdinarios.Controls.Add(Me.tsddModeloCarta)
        Me.CorreosOrdinarios.Location = New System.Drawing.Point(4, 22)
        Me.CorreosOrdinarios.Name = "CorreosOrdinarios"
        Me.CorreosOrdinarios.Padding = New System.Windows.Forms.Padding(3)
        Me.CorreosOrdinarios.Size = New System.Drawing.Size(1290, 296)
        Me.CorreosOrdinarios.TabIndex = 20
        Me.CorreosOrdinarios.Text = "Generación de Cartas"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(32, 73)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(91, 16)
        Me.Label12.TabIndex = 378
        Me.Label12.Text = "Orden:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tsddOrdenCartas
        '
        Me.tsddOrdenCartas.AbrirAlPresionarTecla = False
        Me.tsddOrdenCartas.ColumnaEnlazada = Nothing
        Me.tsddOrdenCartas.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPlantillas2"
        Me.tsddOrdenCartas.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsddOrdenCartas.Location = New System.Drawing.Point(129, 69)
        Me.tsddOrdenCartas.MostrarValorEspecial = False
        Me.tsddOrdenCartas.Name = "tsddOrdenCartas"
        Me.tsddOrdenCartas.Rejilla = Nothing
        Me.tsddOrdenCartas.Size = New System.Drawing.Size(431, 22)
        Me.tsddOrdenCartas.TabIndex = 377
        Me.tsddOrdenCartas.Tag = "IND:14|NBD:N-E:OrdenCartas|USC:1"
        Me.tsddOrdenCartas.ValorRealOculto = Nothing
        Me.tsddOrdenCartas.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'cbEnviarCartasFormatoPDF2
        '
        Me.cbEnviarCartasFormatoPDF2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbEnviarCartasFormatoPDF2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEnviarCartasFormatoPDF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbEnviarCartasFormatoPDF2.Location = New System.Drawing.Point(587, 24)
        Me.cbEnviarCartasFormatoPDF2.Name = "cbEnviarCartasFormatoPDF2"
        Me.cbEnviarCartasFormatoPDF2.Size = New System.Drawing.Size(301, 22)
        Me.cbEnviarCartasFormatoPDF2.TabIndex = 376
        Me.cbEnviarCartasFormatoPDF2.Tag = "IND:15|NBD:N-E:GenerarCartasEnPDF2|USC:1"
        Me.cbEnviarCartasFormatoPDF2.Text = "Generar cartas en formato PDF (más lento)"
        Me.cbEnviarCartasFormatoPDF2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(32, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(91, 16)
        Me.Label7.TabIndex = 375
        Me.Label7.Text = "Modelo Carta:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btEnvioCartas
        '
        Me.btEnvioCartas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btEnvioCartas.Location = New System.Drawing.Point(35, 258)
        Me.btEnvioCartas.Name = "btEnvioCartas"
        Me.btEnvioCartas.Size = New System.Drawing.Size(176, 32)
        Me.btEnvioCartas.TabIndex = 374
        Me.btEnvioCartas.Text = "&Generar Cartas"
        Me.btEnvioCartas.UseVisualStyleBackColor = True
        '
        'tsddModeloCarta
        '
        Me.tsddModeloCarta.AbrirAlPresionarTecla = False
        Me.tsddModeloCarta.ColumnaEnlazada = Nothing
        Me.tsddModeloCarta.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPlantillas2"
        Me.tsddModeloCarta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsddModeloCarta.Location = New System.Drawing.Point(129, 24)
        Me.tsddModeloCarta.MostrarValorEspecial = False
        Me.tsddModeloCarta.Name = "tsddModeloCarta"
        Me.tsddModeloCarta.Rejilla = Nothing
        Me.tsddModeloCarta.Size = New System.Drawing.Size(431, 22)
        Me.tsddModeloCarta.TabIndex = 364
        Me.tsddModeloCarta.Tag = "IND:13|NBD:N-E:ModeloGC|USC:1"
        Me.tsddModeloCarta.ValorRealOculto = Nothing
        Me.tsddModeloCarta.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Informes
        '
        Me.Informes.BackColor = System.Drawing.SystemColors.Control
        Me.Informes.Controls.Add(Me.Label13)
        Me.Informes.Controls.Add(Me.tsddOrdenInformes)
        Me.Informes.Controls.Add(Me.cbEnviarInformesFormatoPDF)
        Me.Informes.Controls.Add(Me.btGenerarInforme)
        Me.Informes.Controls.Add(Me.tsddModeloInforme)
        Me.Informes.Controls.Add(Me.Label8)
        Me.Informes.Location = New System.Drawing.Point(4, 22)
        Me.Informes.Name = "Informes"
        Me.Informes.Padding = New System.Windows.Forms.Padding(3)
        Me.Informes.Size = New System.Drawing.Size(1290, 296)
        Me.Informes.TabIndex = 21
        Me.Informes.Text = "Informes / Etiquetas"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(32, 69)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(91, 16)
        Me.Label13.TabIndex = 380
        Me.Label13.Text = "Orden:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tsddOrdenInformes
        '
        Me.tsddOrdenInformes.AbrirAlPresionarTecla = False
        Me.tsddOrdenInformes.ColumnaEnlazada = Nothing
        Me.tsddOrdenInformes.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPlantillas2"
        Me.tsddOrdenInformes.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsddOrdenInformes.Location = New System.Drawing.Point(129, 65)
        Me.tsddOrdenInformes.MostrarValorEspecial = False
        Me.tsddOrdenInformes.Name = "tsddOrdenInformes"
        Me.tsddOrdenInformes.Rejilla = Nothing
        Me.tsddOrdenInformes.Size = New System.Drawing.Size(431, 22)
        Me.tsddOrdenInformes.TabIndex = 379
        Me.tsddOrdenInformes.Tag = "IND:17|NBD:N-E:OrdenInformes|USC:1"
        Me.tsddOrdenInformes.ValorRealOculto = Nothing
        Me.tsddOrdenInformes.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'cbEnviarInformesFormatoPDF
        '
        Me.cbEnviarInformesFormatoPDF.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbEnviarInformesFormatoPDF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEnviarInformesFormatoPDF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbEnviarInformesFormatoPDF.Location = New System.Drawing.Point(599, 24)
        Me.cbEnviarInformesFormatoPDF.Name = "cbEnviarInformesFormatoPDF"
        Me.cbEnviarInformesFormatoPDF.Size = New System.Drawing.Size(301, 22)
        Me.cbEnviarInformesFormatoPDF.TabIndex = 378
        Me.cbEnviarInformesFormatoPDF.Tag = "IND:18|NBD:N-E:GenerarInformeEnPDF|USC:1"
        Me.cbEnviarInformesFormatoPDF.Text = "Generar informe en formato PDF (más lento)"
        Me.cbEnviarInformesFormatoPDF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btGenerarInforme
        '
        Me.btGenerarInforme.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGenerarInforme.Location = New System.Drawing.Point(35, 258)
        Me.btGenerarInforme.Name = "btGenerarInforme"
        Me.btGenerarInforme.Size = New System.Drawing.Size(176, 32)
        Me.btGenerarInforme.TabIndex = 377
        Me.btGenerarInforme.Text = "&Generar Informe / Etiquetas"
        Me.btGenerarInforme.UseVisualStyleBackColor = True
        '
        'tsddModeloInforme
        '
        Me.tsddModeloInforme.AbrirAlPresionarTecla = False
        Me.tsddModeloInforme.ColumnaEnlazada = Nothing
        Me.tsddModeloInforme.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPlantillas2"
        Me.tsddModeloInforme.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsddModeloInforme.Location = New System.Drawing.Point(129, 24)
        Me.tsddModeloInforme.MostrarValorEspecial = False
        Me.tsddModeloInforme.Name = "tsddModeloInforme"
        Me.tsddModeloInforme.Rejilla = Nothing
        Me.tsddModeloInforme.Size = New System.Drawing.Size(431, 22)
        Me.tsddModeloInforme.TabIndex = 376
        Me.tsddModeloInforme.Tag = "IND:16|NBD:N-E:ModeloI|USC:1"
        Me.tsddModeloInforme.ValorRealOculto = Nothing
        Me.tsddModeloInforme.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(24, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(111, 16)
        Me.Label8.TabIndex = 375
        Me.Label8.Text = "Modelo Informe:"
        '
        'SMS
        '
        Me.SMS.BackColor = System.Drawing.SystemColors.Control
        Me.SMS.Controls.Add(Me.btEnviarSMS)
        Me.SMS.Controls.Add(Me.Label10)
        Me.SMS.Controls.Add(Me.tbSMS)
        Me.SMS.Location = New System.Drawing.Point(4, 22)
        Me.SMS.Name = "SMS"
        Me.SMS.Size = New System.Drawing.Size(1290, 296)
        Me.SMS.TabIndex = 22
        Me.SMS.Text = "SMS"
        '
        'btEnviarSMS
        '
        Me.btEnviarSMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btEnviarSMS.Location = New System.Drawing.Point(35, 258)
        Me.btEnviarSMS.Name = "btEnviarSMS"
        Me.btEnviarSMS.Size = New System.Drawing.Size(176, 32)
        Me.btEnviarSMS.TabIndex = 378
        Me.btEnviarSMS.Text = "&Enviar Mensajes"
        Me.btEnviarSMS.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(29, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 16)
        Me.Label10.TabIndex = 369
        Me.Label10.Text = "SMS:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbSMS
        '
        Me.tbSMS.Location = New System.Drawing.Point(129, 23)
        Me.tbSMS.Multiline = True
        Me.tbSMS.Name = "tbSMS"
        Me.tbSMS.Size = New System.Drawing.Size(450, 134)
        Me.tbSMS.TabIndex = 368
        Me.tbSMS.Tag = "IND:19|NBD:N-E:TextoSMS|USC:1|ENTER:E"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.btExportar)
        Me.TabPage1.Controls.Add(Me.tsrejCamposRecibos)
        Me.TabPage1.Controls.Add(Me.tsrejCamposFincas)
        Me.TabPage1.Controls.Add(Me.tsrejCamposEntidades)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1290, 296)
        Me.TabPage1.TabIndex = 23
        Me.TabPage1.Text = "Exportacion"
        '
        'btExportar
        '
        Me.btExportar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExportar.Location = New System.Drawing.Point(35, 258)
        Me.btExportar.Name = "btExportar"
        Me.btExportar.Size = New System.Drawing.Size(176, 32)
        Me.btExportar.TabIndex = 379
        Me.btExportar.Text = "&Exportar a Excel"
        Me.btExportar.UseVisualStyleBackColor = True
        '
        'tsrejCamposRecibos
        '
        Me.tsrejCamposRecibos.AlternatingRows = True
        Me.tsrejCamposRecibos.CadenaOrder = Nothing
        Me.tsrejCamposRecibos.CadenaSQL = Nothing
        Me.tsrejCamposRecibos.CampoIndiceConstruyeComando = Nothing
        Me.tsrejCamposRecibos.CampoOrden = ""
        Me.tsrejCamposRecibos.CamposEnMayusculas = Nothing
        Me.tsrejCamposRecibos.CamposNoUsuales = Nothing
        Me.tsrejCamposRecibos.CamposNumericos = Nothing
        Me.tsrejCamposRecibos.CamposObligatorios = Nothing
        Me.tsrejCamposRecibos.CamposSinEnter = Nothing
        Me.tsrejCamposRecibos.CamposUnicos = Nothing
        Me.tsrejCamposRecibos.CancelarTeclaFuncion = False
        Me.tsrejCamposRecibos.Caption = "Campos de Recibos"
        Me.tsrejCamposRecibos.CaptionHeight = 19
        Me.tsrejCamposRecibos.ColoresPredeterminados = True
        Me.tsrejCamposRecibos.ComandoActualizar = Nothing
        Me.tsrejCamposRecibos.ComandoEliminar = Nothing
        Me.tsrejCamposRecibos.ComandoInsertar = Nothing
        Me.tsrejCamposRecibos.Conexion = Nothing
        Me.tsrejCamposRecibos.DescripcionLinea = Nothing
        Me.tsrejCamposRecibos.EliminandoLinea = False
        Me.tsrejCamposRecibos.GroupByCaption = "Drag a column header here to group by that column"
        Me.tsrejCamposRecibos.Images.Add(CType(resources.GetObject("tsrejCamposRecibos.Images"), System.Drawing.Image))
        Me.tsrejCamposRecibos.Location = New System.Drawing.Point(868, 6)
        Me.tsrejCamposRecibos.MarqueePersonalizado = True
        Me.tsrejCamposRecibos.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.tsrejCamposRecibos.Name = "tsrejCamposRecibos"
        Me.tsrejCamposRecibos.NoActualizarBD = False
        Me.tsrejCamposRecibos.OptimizarFiltro = False
        Me.tsrejCamposRecibos.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.tsrejCamposRecibos.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.tsrejCamposRecibos.PreviewInfo.ZoomFactor = 75
        Me.tsrejCamposRecibos.PrimeraColumnaUsual = 0
        Me.tsrejCamposRecibos.PrintInfo.PageSettings = CType(resources.GetObject("tsrejCamposRecibos.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.tsrejCamposRecibos.RecordSelectorWidth = 18
        Me.tsrejCamposRecibos.RejillaFija = False
        Me.tsrejCamposRecibos.RestriccionesAEliminar = Nothing
        Me.tsrejCamposRecibos.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.tsrejCamposRecibos.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.tsrejCamposRecibos.RowHeight = 18
        Me.tsrejCamposRecibos.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.tsrejCamposRecibos.Size = New System.Drawing.Size(397, 246)
        Me.tsrejCamposRecibos.SoloLectura = False
        Me.tsrejCamposRecibos.TabIndex = 372
        Me.tsrejCamposRecibos.Text = "TsRejilla3"
        Me.tsrejCamposRecibos.UltimaColumnaUsual = 2
        Me.tsrejCamposRecibos.PropBag = resources.GetString("tsrejCamposRecibos.PropBag")
        '
        'tsrejCamposFincas
        '
        Me.tsrejCamposFincas.AlternatingRows = True
        Me.tsrejCamposFincas.CadenaOrder = Nothing
        Me.tsrejCamposFincas.CadenaSQL = Nothing
        Me.tsrejCamposFincas.CampoIndiceConstruyeComando = Nothing
        Me.tsrejCamposFincas.CampoOrden = ""
        Me.tsrejCamposFincas.CamposEnMayusculas = Nothing
        Me.tsrejCamposFincas.CamposNoUsuales = Nothing
        Me.tsrejCamposFincas.CamposNumericos = Nothing
        Me.tsrejCamposFincas.CamposObligatorios = Nothing
        Me.tsrejCamposFincas.CamposSinEnter = Nothing
        Me.tsrejCamposFincas.CamposUnicos = Nothing
        Me.tsrejCamposFincas.CancelarTeclaFuncion = False
        Me.tsrejCamposFincas.Caption = "Campos de Fincas"
        Me.tsrejCamposFincas.CaptionHeight = 19
        Me.tsrejCamposFincas.ColoresPredeterminados = True
        Me.tsrejCamposFincas.ComandoActualizar = Nothing
        Me.tsrejCamposFincas.ComandoEliminar = Nothing
        Me.tsrejCamposFincas.ComandoInsertar = Nothing
        Me.tsrejCamposFincas.Conexion = Nothing
        Me.tsrejCamposFincas.DescripcionLinea = Nothing
        Me.tsrejCamposFincas.EliminandoLinea = False
        Me.tsrejCamposFincas.GroupByCaption = "Drag a column header here to group by that column"
        Me.tsrejCamposFincas.Images.Add(CType(resources.GetObject("tsrejCamposFincas.Images"), System.Drawing.Image))
        Me.tsrejCamposFincas.Location = New System.Drawing.Point(437, 6)
        Me.tsrejCamposFincas.MarqueePersonalizado = True
        Me.tsrejCamposFincas.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.tsrejCamposFincas.Name = "tsrejCamposFincas"
        Me.tsrejCamposFincas.NoActualizarBD = False
        Me.tsrejCamposFincas.OptimizarFiltro = False
        Me.tsrejCamposFincas.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.tsrejCamposFincas.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.tsrejCamposFincas.PreviewInfo.ZoomFactor = 75
        Me.tsrejCamposFincas.PrimeraColumnaUsual = 0
        Me.tsrejCamposFincas.PrintInfo.PageSettings = CType(resources.GetObject("tsrejCamposFincas.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.tsrejCamposFincas.RecordSelectorWidth = 18
        Me.tsrejCamposFincas.RejillaFija = False
        Me.tsrejCamposFincas.RestriccionesAEliminar = Nothing
        Me.tsrejCamposFincas.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.tsrejCamposFincas.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.tsrejCamposFincas.RowHeight = 18
        Me.tsrejCamposFincas.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.tsrejCamposFincas.Size = New System.Drawing.Size(397, 246)
        Me.tsrejCamposFincas.SoloLectura = False
        Me.tsrejCamposFincas.TabIndex = 371
        Me.tsrejCamposFincas.Text = "TsRejilla2"
        Me.tsrejCamposFincas.UltimaColumnaUsual = 2
        Me.tsrejCamposFincas.PropBag = resources.GetString("tsrejCamposFincas.PropBag")
        '
        'tsrejCamposEntidades
        '
        Me.tsrejCamposEntidades.AlternatingRows = True
        Me.tsrejCamposEntidades.CadenaOrder = Nothing
        Me.tsrejCamposEntidades.CadenaSQL = Nothing
        Me.tsrejCamposEntidades.CampoIndiceConstruyeComando = Nothing
        Me.tsrejCamposEntidades.CampoOrden = ""
        Me.tsrejCamposEntidades.CamposEnMayusculas = Nothing
        Me.tsrejCamposEntidades.CamposNoUsuales = Nothing
        Me.tsrejCamposEntidades.CamposNumericos = Nothing
        Me.tsrejCamposEntidades.CamposObligatorios = Nothing
        Me.tsrejCamposEntidades.CamposSinEnter = Nothing
        Me.tsrejCamposEntidades.CamposUnicos = Nothing
        Me.tsrejCamposEntidades.CancelarTeclaFuncion = False
        Me.tsrejCamposEntidades.Caption = "Campos de Entidades"
        Me.tsrejCamposEntidades.CaptionHeight = 19
        Me.tsrejCamposEntidades.ColoresPredeterminados = True
        Me.tsrejCamposEntidades.ComandoActualizar = Nothing
        Me.tsrejCamposEntidades.ComandoEliminar = Nothing
        Me.tsrejCamposEntidades.ComandoInsertar = Nothing
        Me.tsrejCamposEntidades.Conexion = Nothing
        Me.tsrejCamposEntidades.DescripcionLinea = Nothing
        Me.tsrejCamposEntidades.EliminandoLinea = False
        Me.tsrejCamposEntidades.GroupByCaption = "Drag a column header here to group by that column"
        Me.tsrejCamposEntidades.Images.Add(CType(resources.GetObject("tsrejCamposEntidades.Images"), System.Drawing.Image))
        Me.tsrejCamposEntidades.Location = New System.Drawing.Point(6, 6)
        Me.tsrejCamposEntidades.MarqueePersonalizado = True
        Me.tsrejCamposEntidades.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.tsrejCamposEntidades.Name = "tsrejCamposEntidades"
        Me.tsrejCamposEntidades.NoActualizarBD = False
        Me.tsrejCamposEntidades.OptimizarFiltro = False
        Me.tsrejCamposEntidades.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.tsrejCamposEntidades.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.tsrejCamposEntidades.PreviewInfo.ZoomFactor = 75
        Me.tsrejCamposEntidades.PrimeraColumnaUsual = 0
        Me.tsrejCamposEntidades.PrintInfo.PageSettings = CType(resources.GetObject("tsrejCamposEntidades.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.tsrejCamposEntidades.RecordSelectorWidth = 18
        Me.tsrejCamposEntidades.RejillaFija = False
        Me.tsrejCamposEntidades.RestriccionesAEliminar = Nothing
        Me.tsrejCamposEntidades.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.tsrejCamposEntidades.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.tsrejCamposEntidades.RowHeight = 18
        Me.tsrejCamposEntidades.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.tsrejCamposEntidades.Size = New System.Drawing.Size(397, 246)
        Me.tsrejCamposEntidades.SoloLectura = False
        Me.tsrejCamposEntidades.TabIndex = 370
        Me.tsrejCamposEntidades.Text = "TsRejilla1"
        Me.tsrejCamposEntidades.UltimaColumnaUsual = 2
        Me.tsrejCamposEntidades.PropBag = resources.GetString("tsrejCamposEntidades.PropBag")
        '
        'Estado
        '
        Me.Estado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Estado.ForeColor = System.Drawing.Color.Red
        Me.Estado.Location = New System.Drawing.Point(12, 52)
        Me.Estado.Name = "Estado"
        Me.Estado.Size = New System.Drawing.Size(871, 16)
        Me.Estado.TabIndex = 260
        Me.Estado.Text = "Estado:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(-40, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(147, 24)
        Me.Label2.TabIndex = 355
        Me.Label2.Text = "Nº Búsqueda:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbincluirentidades
        '
        Me.cbincluirentidades.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbincluirentidades.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbincluirentidades.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbincluirentidades.Location = New System.Drawing.Point(145, 123)
        Me.cbincluirentidades.Name = "cbincluirentidades"
        Me.cbincluirentidades.Size = New System.Drawing.Size(159, 32)
        Me.cbincluirentidades.TabIndex = 362
        Me.cbincluirentidades.Tag = "IND:3|NBD:IncluirOtrasEntidades"
        Me.cbincluirentidades.Text = "Incluir Otras Entidades"
        Me.cbincluirentidades.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbIncluirSocios
        '
        Me.cbIncluirSocios.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbIncluirSocios.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbIncluirSocios.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbIncluirSocios.Location = New System.Drawing.Point(-57, 123)
        Me.cbIncluirSocios.Name = "cbIncluirSocios"
        Me.cbIncluirSocios.Size = New System.Drawing.Size(183, 32)
        Me.cbIncluirSocios.TabIndex = 361
        Me.cbIncluirSocios.Tag = "IND:3|NBD:IncluirSocios"
        Me.cbIncluirSocios.Text = "Incluir Socios"
        Me.cbIncluirSocios.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbDescripcion
        '
        Me.tbDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbDescripcion.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDescripcion.Location = New System.Drawing.Point(343, 85)
        Me.tbDescripcion.Name = "tbDescripcion"
        Me.tbDescripcion.Size = New System.Drawing.Size(540, 22)
        Me.tbDescripcion.TabIndex = 364
        Me.tbDescripcion.Tag = "IND:2|NBD:Descripcion|USC:1"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(254, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 24)
        Me.Label6.TabIndex = 363
        Me.Label6.Text = "Descripcion:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbIncluirBajas
        '
        Me.cbIncluirBajas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbIncluirBajas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbIncluirBajas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbIncluirBajas.Location = New System.Drawing.Point(327, 123)
        Me.cbIncluirBajas.Name = "cbIncluirBajas"
        Me.cbIncluirBajas.Size = New System.Drawing.Size(282, 32)
        Me.cbIncluirBajas.TabIndex = 365
        Me.cbIncluirBajas.Tag = "IND:3|NBD:IncluirBajas"
        Me.cbIncluirBajas.Text = "Incluir Socios/Entidades con fecha de baja"
        Me.cbIncluirBajas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tsddCondiciones
        '
        Me.tsddCondiciones.AbrirAlPresionarTecla = True
        Me.tsddCondiciones.ColumnaEnlazada = "Condicion"
        Me.tsddCondiciones.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDCondiciones"
        Me.tsddCondiciones.Location = New System.Drawing.Point(927, 52)
        Me.tsddCondiciones.MostrarValorEspecial = False
        Me.tsddCondiciones.Name = "tsddCondiciones"
        Me.tsddCondiciones.Rejilla = Me.TsrejParametros
        Me.tsddCondiciones.Size = New System.Drawing.Size(129, 20)
        Me.tsddCondiciones.TabIndex = 366
        Me.tsddCondiciones.Tag = Nothing
        Me.tsddCondiciones.ValorRealOculto = Nothing
        Me.tsddCondiciones.Visible = False
        Me.tsddCondiciones.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'TsDropDown1
        '
        Me.TsDropDown1.AbrirAlPresionarTecla = True
        Me.TsDropDown1.ColumnaEnlazada = "Valor"
        Me.TsDropDown1.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDValoresBusqueda"
        Me.TsDropDown1.Location = New System.Drawing.Point(927, 78)
        Me.TsDropDown1.MostrarValorEspecial = False
        Me.TsDropDown1.Name = "TsDropDown1"
        Me.TsDropDown1.Rejilla = Me.TsrejParametros
        Me.TsDropDown1.Size = New System.Drawing.Size(129, 20)
        Me.TsDropDown1.TabIndex = 367
        Me.TsDropDown1.Tag = Nothing
        Me.TsDropDown1.ValorRealOculto = Nothing
        Me.TsDropDown1.Visible = False
        Me.TsDropDown1.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'tsddYOOE
        '
        Me.tsddYOOE.AbrirAlPresionarTecla = True
        Me.tsddYOOE.ColumnaEnlazada = "YOOE"
        Me.tsddYOOE.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDValoresBusqueda"
        Me.tsddYOOE.Location = New System.Drawing.Point(927, 104)
        Me.tsddYOOE.MostrarValorEspecial = False
        Me.tsddYOOE.Name = "tsddYOOE"
        Me.tsddYOOE.Rejilla = Me.TsrejParametros
        Me.tsddYOOE.Size = New System.Drawing.Size(129, 20)
        Me.tsddYOOE.TabIndex = 368
        Me.tsddYOOE.Tag = Nothing
        Me.tsddYOOE.ValorRealOculto = Nothing
        Me.tsddYOOE.Visible = False
        Me.tsddYOOE.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(35, 493)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 16)
        Me.Label1.TabIndex = 371
        Me.Label1.Text = "Filtrar:"
        '
        'tbBusqueda
        '
        Me.tbBusqueda.BackColor = System.Drawing.SystemColors.Info
        Me.tbBusqueda.Location = New System.Drawing.Point(93, 489)
        Me.tbBusqueda.Name = "tbBusqueda"
        Me.tbBusqueda.Size = New System.Drawing.Size(1097, 20)
        Me.tbBusqueda.TabIndex = 370
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(35, 773)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(180, 13)
        Me.Label9.TabIndex = 414
        Me.Label9.Text = "Nº Total de Socios/Entidades:"
        '
        'neTotalEntidades
        '
        Me.neTotalEntidades.CustomFormat = "#,##0"
        Me.neTotalEntidades.DataType = GetType(Short)
        Me.neTotalEntidades.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.neTotalEntidades.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.neTotalEntidades.Location = New System.Drawing.Point(223, 768)
        Me.neTotalEntidades.Name = "neTotalEntidades"
        Me.neTotalEntidades.ReadOnly = True
        Me.neTotalEntidades.Size = New System.Drawing.Size(81, 22)
        Me.neTotalEntidades.TabIndex = 413
        Me.neTotalEntidades.Tag = "IND:17|NBD:N-E:TotalEntidades|BCO:N"
        Me.neTotalEntidades.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.neTotalEntidades.Value = CType(0S, Short)
        Me.neTotalEntidades.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'tdEntidades
        '
        Me.tdEntidades.AlternatingRows = True
        Me.tdEntidades.CadenaOrder = Nothing
        Me.tdEntidades.CadenaSQL = Nothing
        Me.tdEntidades.CampoIndiceConstruyeComando = Nothing
        Me.tdEntidades.CampoOrden = ""
        Me.tdEntidades.CamposEnMayusculas = Nothing
        Me.tdEntidades.CamposNoUsuales = Nothing
        Me.tdEntidades.CamposNumericos = Nothing
        Me.tdEntidades.CamposObligatorios = Nothing
        Me.tdEntidades.CamposSinEnter = Nothing
        Me.tdEntidades.CamposUnicos = Nothing
        Me.tdEntidades.CancelarTeclaFuncion = False
        Me.tdEntidades.CaptionHeight = 17
        Me.tdEntidades.ColoresPredeterminados = True
        Me.tdEntidades.ComandoActualizar = Nothing
        Me.tdEntidades.ComandoEliminar = Nothing
        Me.tdEntidades.ComandoInsertar = Nothing
        Me.tdEntidades.Conexion = Nothing
        Me.tdEntidades.DescripcionLinea = Nothing
        Me.tdEntidades.EliminandoLinea = False
        Me.tdEntidades.GroupByCaption = "Drag a column header here to group by that column"
        Me.tdEntidades.Images.Add(CType(resources.GetObject("tdEntidades.Images"), System.Drawing.Image))
        Me.tdEntidades.Location = New System.Drawing.Point(18, 515)
        Me.tdEntidades.MarqueePersonalizado = True
        Me.tdEntidades.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.tdEntidades.Name = "tdEntidades"
        Me.tdEntidades.NoActualizarBD = False
        Me.tdEntidades.OptimizarFiltro = False
        Me.tdEntidades.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.tdEntidades.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.tdEntidades.PreviewInfo.ZoomFactor = 75
        Me.tdEntidades.PrimeraColumnaUsual = 0
        Me.tdEntidades.PrintInfo.PageSettings = CType(resources.GetObject("tdEntidades.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.tdEntidades.RecordSelectorWidth = 18
        Me.tdEntidades.RejillaFija = False
        Me.tdEntidades.RestriccionesAEliminar = Nothing
        Me.tdEntidades.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.tdEntidades.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.tdEntidades.RowHeight = 18
        Me.tdEntidades.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.tdEntidades.Size = New System.Drawing.Size(1292, 244)
        Me.tdEntidades.SoloLectura = False
        Me.tdEntidades.TabIndex = 369
        Me.tdEntidades.Text = "TsRejilla1"
        Me.tdEntidades.UltimaColumnaUsual = 10
        Me.tdEntidades.PropBag = resources.GetString("tdEntidades.PropBag")
        '
        'btMarcar
        '
        Me.btMarcar.Enabled = False
        Me.btMarcar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btMarcar.Location = New System.Drawing.Point(621, 768)
        Me.btMarcar.Name = "btMarcar"
        Me.btMarcar.Size = New System.Drawing.Size(139, 29)
        Me.btMarcar.TabIndex = 415
        Me.btMarcar.Text = "&Marcar Todos"
        Me.btMarcar.UseVisualStyleBackColor = True
        '
        'btDesmarcar
        '
        Me.btDesmarcar.Enabled = False
        Me.btDesmarcar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDesmarcar.Location = New System.Drawing.Point(766, 768)
        Me.btDesmarcar.Name = "btDesmarcar"
        Me.btDesmarcar.Size = New System.Drawing.Size(139, 29)
        Me.btDesmarcar.TabIndex = 416
        Me.btDesmarcar.Text = "&Desmarcar Todos "
        Me.btDesmarcar.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(324, 773)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(126, 13)
        Me.Label14.TabIndex = 418
        Me.Label14.Text = "Nº Total de Recibos:"
        '
        'C1NumericEdit1
        '
        Me.C1NumericEdit1.CustomFormat = "#,##0"
        Me.C1NumericEdit1.DataType = GetType(Short)
        Me.C1NumericEdit1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NumericEdit1.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.C1NumericEdit1.Location = New System.Drawing.Point(468, 768)
        Me.C1NumericEdit1.Name = "C1NumericEdit1"
        Me.C1NumericEdit1.ReadOnly = True
        Me.C1NumericEdit1.Size = New System.Drawing.Size(81, 22)
        Me.C1NumericEdit1.TabIndex = 417
        Me.C1NumericEdit1.Tag = "IND:20|NBD:N-E:NumeroRecibos|BCO:N"
        Me.C1NumericEdit1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NumericEdit1.Value = CType(0S, Short)
        Me.C1NumericEdit1.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(324, 804)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(121, 13)
        Me.Label15.TabIndex = 420
        Me.Label15.Text = "Importe de Recibos:"
        '
        'C1NumericEdit2
        '
        Me.C1NumericEdit2.CustomFormat = "#,##0.00"
        Me.C1NumericEdit2.DataType = GetType(Double)
        Me.C1NumericEdit2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NumericEdit2.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.C1NumericEdit2.Location = New System.Drawing.Point(468, 799)
        Me.C1NumericEdit2.Name = "C1NumericEdit2"
        Me.C1NumericEdit2.ReadOnly = True
        Me.C1NumericEdit2.Size = New System.Drawing.Size(81, 22)
        Me.C1NumericEdit2.TabIndex = 419
        Me.C1NumericEdit2.Tag = "IND:21|NBD:N-E:ImporteRecibos|BCO:N"
        Me.C1NumericEdit2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NumericEdit2.Value = CType(0, Double)
        Me.C1NumericEdit2.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'frmSelecEntidades
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(1325, 700)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(1314, 861)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.C1NumericEdit2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.C1NumericEdit1)
        Me.Controls.Add(Me.btDesmarcar)
        Me.Controls.Add(Me.btMarcar)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.neTotalEntidades)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbBusqueda)
        Me.Controls.Add(Me.tdEntidades)
        Me.Controls.Add(Me.tsddYOOE)
        Me.Controls.Add(Me.TsDropDown1)
        Me.Controls.Add(Me.tsddCondiciones)
        Me.Controls.Add(Me.cbIncluirBajas)
        Me.Controls.Add(Me.tbDescripcion)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cbincluirentidades)
        Me.Controls.Add(Me.cbIncluirSocios)
        Me.Controls.Add(Me.Descripcion)
        Me.Controls.Add(Me.Lineas)
        Me.Controls.Add(Me.Estado)
        Me.Controls.Add(Me.Label2)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelecEntidades"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Comunicaciones"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Descripcion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Lineas.ResumeLayout(False)
        Me.Trabajadores.ResumeLayout(False)
        CType(Me.TsrejParametros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CorreosElectronicos.ResumeLayout(False)
        Me.CorreosElectronicos.PerformLayout()
        CType(Me.tsddCuentaRemitente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsrejArchivosAdjuntos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsddModeloCartaCE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CorreosOrdinarios.ResumeLayout(False)
        CType(Me.tsddOrdenCartas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsddModeloCarta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Informes.ResumeLayout(False)
        CType(Me.tsddOrdenInformes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsddModeloInforme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SMS.ResumeLayout(False)
        Me.SMS.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        CType(Me.tsrejCamposRecibos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsrejCamposFincas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsrejCamposEntidades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsddCondiciones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TsDropDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsddYOOE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.neTotalEntidades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tdEntidades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NumericEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NumericEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
