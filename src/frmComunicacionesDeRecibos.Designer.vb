<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComunicacionesDeRecibos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComunicacionesDeRecibos))
        Me.Estado = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Fecha = New C1.Win.C1Input.C1DateEdit()
        Me.Lineas = New cablin.TsTabControl()
        Me.Recibos = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btDesmarcarCO = New System.Windows.Forms.Button()
        Me.btMarcarCO = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btDesmarcarCE = New System.Windows.Forms.Button()
        Me.btMarcarCE = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbBusqueda = New System.Windows.Forms.TextBox()
        Me.TDRejilla = New cablin.TSRejilla()
        Me.FechaEfectoInicial = New C1.Win.C1Input.C1DateEdit()
        Me.Modelo = New cablin.tsDropDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FechaEfectoFinal = New C1.Win.C1Input.C1DateEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.FormaPago = New cablin.tsDropDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbForpagSeleccionado = New System.Windows.Forms.RadioButton()
        Me.rbForpagTodos = New System.Windows.Forms.RadioButton()
        Me.Asunto = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbIncluirPagados = New System.Windows.Forms.CheckBox()
        Me.Minimo = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbFiltroAdicional = New System.Windows.Forms.TextBox()
        CType(Me.Fecha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Lineas.SuspendLayout()
        Me.Recibos.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TDRejilla, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FechaEfectoInicial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Modelo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FechaEfectoFinal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FormaPago, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Minimo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Estado
        '
        Me.Estado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Estado.ForeColor = System.Drawing.Color.Red
        Me.Estado.Location = New System.Drawing.Point(16, 64)
        Me.Estado.Name = "Estado"
        Me.Estado.Size = New System.Drawing.Size(1141, 16)
        Me.Estado.TabIndex = 19
        Me.Estado.Text = "Estado:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(923, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 16)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Fecha Carta:"
        '
        'Fecha
        '
        Me.Fecha.Calendar.MonthlyBoldedDates = New Date() {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.Fecha.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.Fecha.Calendar.UIStrings.Content = New String() {"&Clear:&Limpiar", "&Today:&Hoy"}
        Me.Fecha.CustomFormat = "dd/MM/yyyy"
        Me.Fecha.DisableOnNoData = False
        Me.Fecha.EmptyAsNull = True
        Me.Fecha.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fecha.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.Fecha.Location = New System.Drawing.Point(1006, 98)
        Me.Fecha.Name = "Fecha"
        Me.Fecha.Size = New System.Drawing.Size(139, 22)
        Me.Fecha.TabIndex = 301
        Me.Fecha.Tag = "IND:4|NBD:N-E:Fecha|USC:1|BCO:O"
        Me.Fecha.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Lineas
        '
        Me.Lineas.CausesValidation = False
        Me.Lineas.Controls.Add(Me.Recibos)
        Me.Lineas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lineas.Location = New System.Drawing.Point(20, 272)
        Me.Lineas.Name = "Lineas"
        Me.Lineas.SelectedIndex = 0
        Me.Lineas.Size = New System.Drawing.Size(1145, 424)
        Me.Lineas.TabIndex = 302
        Me.Lineas.TabStop = False
        '
        'Recibos
        '
        Me.Recibos.BackColor = System.Drawing.SystemColors.Control
        Me.Recibos.Controls.Add(Me.GroupBox3)
        Me.Recibos.Controls.Add(Me.GroupBox2)
        Me.Recibos.Controls.Add(Me.Label3)
        Me.Recibos.Controls.Add(Me.tbBusqueda)
        Me.Recibos.Controls.Add(Me.TDRejilla)
        Me.Recibos.Location = New System.Drawing.Point(4, 22)
        Me.Recibos.Name = "Recibos"
        Me.Recibos.Size = New System.Drawing.Size(1137, 398)
        Me.Recibos.TabIndex = 18
        Me.Recibos.Text = "Cartas de Recibos a generar"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btDesmarcarCO)
        Me.GroupBox3.Controls.Add(Me.btMarcarCO)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(15, 321)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(516, 52)
        Me.GroupBox3.TabIndex = 55
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Envio Correo Ordinario"
        '
        'btDesmarcarCO
        '
        Me.btDesmarcarCO.Location = New System.Drawing.Point(272, 21)
        Me.btDesmarcarCO.Name = "btDesmarcarCO"
        Me.btDesmarcarCO.Size = New System.Drawing.Size(180, 20)
        Me.btDesmarcarCO.TabIndex = 3
        Me.btDesmarcarCO.Text = "Desmarcar todos"
        Me.btDesmarcarCO.UseVisualStyleBackColor = True
        '
        'btMarcarCO
        '
        Me.btMarcarCO.Location = New System.Drawing.Point(61, 21)
        Me.btMarcarCO.Name = "btMarcarCO"
        Me.btMarcarCO.Size = New System.Drawing.Size(180, 20)
        Me.btMarcarCO.TabIndex = 2
        Me.btMarcarCO.Text = "Marcar todos"
        Me.btMarcarCO.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btDesmarcarCE)
        Me.GroupBox2.Controls.Add(Me.btMarcarCE)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(609, 321)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(516, 52)
        Me.GroupBox2.TabIndex = 54
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Envio Correo Electrónico (Sólo se marcarán si dispone de email en su ficha de soc" & _
            "io)"
        '
        'btDesmarcarCE
        '
        Me.btDesmarcarCE.Location = New System.Drawing.Point(273, 21)
        Me.btDesmarcarCE.Name = "btDesmarcarCE"
        Me.btDesmarcarCE.Size = New System.Drawing.Size(180, 20)
        Me.btDesmarcarCE.TabIndex = 3
        Me.btDesmarcarCE.Text = "Desmarcar todos"
        Me.btDesmarcarCE.UseVisualStyleBackColor = True
        '
        'btMarcarCE
        '
        Me.btMarcarCE.Location = New System.Drawing.Point(61, 21)
        Me.btMarcarCE.Name = "btMarcarCE"
        Me.btMarcarCE.Size = New System.Drawing.Size(180, 20)
        Me.btMarcarCE.TabIndex = 2
        Me.btMarcarCE.Text = "Marcar todos"
        Me.btMarcarCE.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(29, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 16)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "Filtrar:"
        '
        'tbBusqueda
        '
        Me.tbBusqueda.BackColor = System.Drawing.SystemColors.Info
        Me.tbBusqueda.Location = New System.Drawing.Point(95, 13)
        Me.tbBusqueda.Name = "tbBusqueda"
        Me.tbBusqueda.Size = New System.Drawing.Size(1026, 20)
        Me.tbBusqueda.TabIndex = 51
        Me.tbBusqueda.Tag = "IND:8|NBD:N-E:Filtro|USC:1"
        '
        'TDRejilla
        '
        Me.TDRejilla.AlternatingRows = True
        Me.TDRejilla.CadenaOrder = Nothing
        Me.TDRejilla.CadenaSQL = Nothing
        Me.TDRejilla.CampoIndiceConstruyeComando = Nothing
        Me.TDRejilla.CampoOrden = ""
        Me.TDRejilla.CamposEnMayusculas = Nothing
        Me.TDRejilla.CamposNoUsuales = Nothing
        Me.TDRejilla.CamposNumericos = Nothing
        Me.TDRejilla.CamposObligatorios = Nothing
        Me.TDRejilla.CamposSinEnter = Nothing
        Me.TDRejilla.CamposUnicos = Nothing
        Me.TDRejilla.CancelarTeclaFuncion = False
        Me.TDRejilla.CaptionHeight = 17
        Me.TDRejilla.ColoresPredeterminados = False
        Me.TDRejilla.ComandoActualizar = Nothing
        Me.TDRejilla.ComandoEliminar = Nothing
        Me.TDRejilla.ComandoInsertar = Nothing
        Me.TDRejilla.Conexion = Nothing
        Me.TDRejilla.DescripcionLinea = Nothing
        Me.TDRejilla.EliminandoLinea = False
        Me.TDRejilla.GroupByCaption = "Drag a column header here to group by that column"
        Me.TDRejilla.Images.Add(CType(resources.GetObject("TDRejilla.Images"), System.Drawing.Image))
        Me.TDRejilla.Location = New System.Drawing.Point(15, 39)
        Me.TDRejilla.MarqueePersonalizado = False
        Me.TDRejilla.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.TDRejilla.Name = "TDRejilla"
        Me.TDRejilla.NoActualizarBD = False
        Me.TDRejilla.OptimizarFiltro = False
        Me.TDRejilla.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.TDRejilla.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.TDRejilla.PreviewInfo.ZoomFactor = 75.0R
        Me.TDRejilla.PrimeraColumnaUsual = 0
        Me.TDRejilla.PrintInfo.PageSettings = CType(resources.GetObject("TDRejilla.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.TDRejilla.RecordSelectorWidth = 17
        Me.TDRejilla.RejillaFija = False
        Me.TDRejilla.RestriccionesAEliminar = Nothing
        Me.TDRejilla.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.TDRejilla.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.TDRejilla.RowHeight = 15
        Me.TDRejilla.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.TDRejilla.Size = New System.Drawing.Size(1113, 263)
        Me.TDRejilla.SoloLectura = False
        Me.TDRejilla.TabIndex = 50
        Me.TDRejilla.Text = "TsRejilla1"
        Me.TDRejilla.UltimaColumnaUsual = 7
        Me.TDRejilla.PropBag = resources.GetString("TDRejilla.PropBag")
        '
        'FechaEfectoInicial
        '
        Me.FechaEfectoInicial.Calendar.MonthlyBoldedDates = New Date() {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.FechaEfectoInicial.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.FechaEfectoInicial.Calendar.UIStrings.Content = New String() {"&Clear:&Limpiar", "&Today:&Hoy"}
        Me.FechaEfectoInicial.CustomFormat = "dd/MM/yyyy"
        Me.FechaEfectoInicial.DisableOnNoData = False
        Me.FechaEfectoInicial.EmptyAsNull = True
        Me.FechaEfectoInicial.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaEfectoInicial.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.FechaEfectoInicial.Location = New System.Drawing.Point(484, 98)
        Me.FechaEfectoInicial.Name = "FechaEfectoInicial"
        Me.FechaEfectoInicial.Size = New System.Drawing.Size(139, 22)
        Me.FechaEfectoInicial.TabIndex = 306
        Me.FechaEfectoInicial.Tag = "IND:2|NBD:N-E:FechaInicial|USC:1|BCO:O"
        Me.FechaEfectoInicial.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Modelo
        '
        Me.Modelo.AbrirAlPresionarTecla = False
        Me.Modelo.ColumnaEnlazada = Nothing
        Me.Modelo.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPlantillas2"
        Me.Modelo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Modelo.Location = New System.Drawing.Point(136, 98)
        Me.Modelo.MostrarValorEspecial = False
        Me.Modelo.Name = "Modelo"
        Me.Modelo.Rejilla = Nothing
        Me.Modelo.Size = New System.Drawing.Size(214, 22)
        Me.Modelo.TabIndex = 305
        Me.Modelo.Tag = "IND:1|NBD:N-E:Modelo|USC:1"
        Me.Modelo.ValorRealOculto = Nothing
        Me.Modelo.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(356, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 28)
        Me.Label1.TabIndex = 304
        Me.Label1.Text = "Fecha Efecto Inicial:"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(36, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 16)
        Me.Label4.TabIndex = 303
        Me.Label4.Text = "Modelo Carta:"
        '
        'FechaEfectoFinal
        '
        Me.FechaEfectoFinal.Calendar.MonthlyBoldedDates = New Date() {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.FechaEfectoFinal.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.FechaEfectoFinal.Calendar.UIStrings.Content = New String() {"&Clear:&Limpiar", "&Today:&Hoy"}
        Me.FechaEfectoFinal.CustomFormat = "dd/MM/yyyy"
        Me.FechaEfectoFinal.DisableOnNoData = False
        Me.FechaEfectoFinal.EmptyAsNull = True
        Me.FechaEfectoFinal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaEfectoFinal.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.FechaEfectoFinal.Location = New System.Drawing.Point(766, 98)
        Me.FechaEfectoFinal.Name = "FechaEfectoFinal"
        Me.FechaEfectoFinal.Size = New System.Drawing.Size(139, 22)
        Me.FechaEfectoFinal.TabIndex = 308
        Me.FechaEfectoFinal.Tag = "IND:3|NBD:N-E:FechaFinal|USC:1|BCO:O"
        Me.FechaEfectoFinal.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(643, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 28)
        Me.Label5.TabIndex = 307
        Me.Label5.Text = "Fecha Efecto Final:"
        '
        'FormaPago
        '
        Me.FormaPago.AbrirAlPresionarTecla = False
        Me.FormaPago.ColumnaEnlazada = Nothing
        Me.FormaPago.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDEnumeraciones"
        Me.FormaPago.Enabled = False
        Me.FormaPago.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormaPago.Location = New System.Drawing.Point(375, 19)
        Me.FormaPago.MostrarValorEspecial = False
        Me.FormaPago.Name = "FormaPago"
        Me.FormaPago.Rejilla = Nothing
        Me.FormaPago.Size = New System.Drawing.Size(249, 22)
        Me.FormaPago.TabIndex = 310
        Me.FormaPago.Tag = "IND:7|NBD:N-E:FormaPago|USC:1"
        Me.FormaPago.ValorRealOculto = Nothing
        Me.FormaPago.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbForpagSeleccionado)
        Me.GroupBox1.Controls.Add(Me.rbForpagTodos)
        Me.GroupBox1.Controls.Add(Me.FormaPago)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(521, 136)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(636, 52)
        Me.GroupBox1.TabIndex = 311
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Forma de pago"
        '
        'rbForpagSeleccionado
        '
        Me.rbForpagSeleccionado.AutoSize = True
        Me.rbForpagSeleccionado.Location = New System.Drawing.Point(205, 19)
        Me.rbForpagSeleccionado.Name = "rbForpagSeleccionado"
        Me.rbForpagSeleccionado.Size = New System.Drawing.Size(164, 17)
        Me.rbForpagSeleccionado.TabIndex = 312
        Me.rbForpagSeleccionado.Text = "Sólo con forma de pago:"
        Me.rbForpagSeleccionado.UseVisualStyleBackColor = True
        '
        'rbForpagTodos
        '
        Me.rbForpagTodos.AutoSize = True
        Me.rbForpagTodos.Checked = True
        Me.rbForpagTodos.Location = New System.Drawing.Point(56, 19)
        Me.rbForpagTodos.Name = "rbForpagTodos"
        Me.rbForpagTodos.Size = New System.Drawing.Size(125, 17)
        Me.rbForpagTodos.TabIndex = 311
        Me.rbForpagTodos.TabStop = True
        Me.rbForpagTodos.Text = "Todos los recibos"
        Me.rbForpagTodos.UseVisualStyleBackColor = True
        '
        'Asunto
        '
        Me.Asunto.Location = New System.Drawing.Point(136, 203)
        Me.Asunto.Multiline = True
        Me.Asunto.Name = "Asunto"
        Me.Asunto.Size = New System.Drawing.Size(1009, 24)
        Me.Asunto.TabIndex = 312
        Me.Asunto.Tag = "IND:7|NBD:N-E:Asunto|USC:1"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(17, 206)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(113, 16)
        Me.Label6.TabIndex = 313
        Me.Label6.Text = "Asunto Email:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbIncluirPagados
        '
        Me.cbIncluirPagados.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbIncluirPagados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbIncluirPagados.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbIncluirPagados.Location = New System.Drawing.Point(36, 148)
        Me.cbIncluirPagados.Name = "cbIncluirPagados"
        Me.cbIncluirPagados.Size = New System.Drawing.Size(173, 32)
        Me.cbIncluirPagados.TabIndex = 360
        Me.cbIncluirPagados.Tag = "IND:5|NBD:N-E:IncluirPagados|USC:1"
        Me.cbIncluirPagados.Text = "Incluir Recibos Pagados:"
        Me.cbIncluirPagados.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Minimo
        '
        Me.Minimo.Location = New System.Drawing.Point(461, 155)
        Me.Minimo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Minimo.Name = "Minimo"
        Me.Minimo.Size = New System.Drawing.Size(54, 20)
        Me.Minimo.TabIndex = 361
        Me.Minimo.Tag = "IND:6|NBD:N-E:Minimo|USC:1"
        Me.Minimo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(224, 157)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(231, 28)
        Me.Label7.TabIndex = 362
        Me.Label7.Text = "Número Mínimo Periodos Pendientes:"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(17, 245)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(113, 16)
        Me.Label8.TabIndex = 364
        Me.Label8.Text = "Filtro Adicional:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbFiltroAdicional
        '
        Me.tbFiltroAdicional.Location = New System.Drawing.Point(136, 242)
        Me.tbFiltroAdicional.Multiline = True
        Me.tbFiltroAdicional.Name = "tbFiltroAdicional"
        Me.tbFiltroAdicional.Size = New System.Drawing.Size(1009, 24)
        Me.tbFiltroAdicional.TabIndex = 363
        Me.tbFiltroAdicional.Tag = "IND:8|NBD:N-E:FiltroAdicional|USC:1"
        '
        'frmComunicacionesDeRecibos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1193, 711)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tbFiltroAdicional)
        Me.Controls.Add(Me.Minimo)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cbIncluirPagados)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.FechaEfectoFinal)
        Me.Controls.Add(Me.Asunto)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.FechaEfectoInicial)
        Me.Controls.Add(Me.Modelo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Lineas)
        Me.Controls.Add(Me.Fecha)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Estado)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmComunicacionesDeRecibos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "APSB:S"
        Me.Text = "Envío de Comunicaciones sobre Recibos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Fecha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Lineas.ResumeLayout(False)
        Me.Recibos.ResumeLayout(False)
        Me.Recibos.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.TDRejilla, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FechaEfectoInicial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Modelo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FechaEfectoFinal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FormaPago, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Minimo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Estado As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Fecha As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Lineas As cablin.TsTabControl
    Friend WithEvents Recibos As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btDesmarcarCO As System.Windows.Forms.Button
    Friend WithEvents btMarcarCO As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btDesmarcarCE As System.Windows.Forms.Button
    Friend WithEvents btMarcarCE As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents tbBusqueda As System.Windows.Forms.TextBox
    Public WithEvents TDRejilla As cablin.TSRejilla
    Friend WithEvents FechaEfectoInicial As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Modelo As cablin.tsDropDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FechaEfectoFinal As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents FormaPago As cablin.tsDropDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbForpagSeleccionado As System.Windows.Forms.RadioButton
    Friend WithEvents rbForpagTodos As System.Windows.Forms.RadioButton
    Friend WithEvents Asunto As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbIncluirPagados As System.Windows.Forms.CheckBox
    Friend WithEvents Minimo As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbFiltroAdicional As System.Windows.Forms.TextBox
End Class
