Partial Class frmSocios
    Inherits cablin.tsFormulario

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSocios))
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Estado = New System.Windows.Forms.Label()
        Me.TsDDHistorial = New cablin.tsDropDown()
        Me.TsRejHistorico = New cablin.TSRejilla()
        Me.TsDDOrganosDirectivos = New cablin.tsDropDown()
        Me.tsrejOrganosDirectivos = New cablin.TSRejilla()
        Me.Lineas = New cablin.TsTabControl()
        Me.Datos_Financieros = New System.Windows.Forms.TabPage()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.C1DateEdit2 = New C1.Win.C1Input.C1DateEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TsDropDown5 = New cablin.tsDropDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TsDropDown4 = New cablin.tsDropDown()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Fincas = New System.Windows.Forms.TabPage()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LSecano = New System.Windows.Forms.Label()
        Me.LRegadio = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TsRejFincas = New cablin.TSRejilla()
        Me.TiposInformacion = New System.Windows.Forms.TabPage()
        Me.tsrejTiposInformacion = New cablin.TSRejilla()
        Me.RecibosPendientes = New System.Windows.Forms.TabPage()
        Me.tsrejRecibosPendientes = New cablin.TSRejilla()
        Me.OrganosDirectivos = New System.Windows.Forms.TabPage()
        Me.Compuesto_Por = New System.Windows.Forms.TabPage()
        Me.TsrejCompuestoPor = New cablin.TSRejilla()
        Me.Miembro_De = New System.Windows.Forms.TabPage()
        Me.TsRejMiembroDe = New cablin.TSRejilla()
        Me.Historial = New System.Windows.Forms.TabPage()
        Me.HistorialRecibos = New System.Windows.Forms.TabPage()
        Me.tsrejHistorialRecibos = New cablin.TSRejilla()
        Me.tsddTiposInformacion = New cablin.tsDropDown()
        Me.tsddCompuestopor = New cablin.tsDropDown()
        Me.tsddMiembrode = New cablin.tsDropDown()
        Me.tsddPoblacionOrgano = New cablin.tsDropDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.tbNumeroSocio = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TsDropDown2 = New cablin.tsDropDown()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.tbTipoSocio = New cablin.tsDropDown()
        Me.Label2522 = New System.Windows.Forms.Label()
        Me.tbRazonSocial = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.c1DateEdit3 = New C1.Win.C1Input.C1DateEdit()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.tsddPoblacion = New cablin.tsDropDown()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tsddPoblacionFinca = New cablin.tsDropDown()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TsDropDown6 = New cablin.tsDropDown()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.C1DateEdit1 = New C1.Win.C1Input.C1DateEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.tbMiembroDe = New System.Windows.Forms.TextBox()
        CType(Me.TsDDHistorial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TsRejHistorico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TsDDOrganosDirectivos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsrejOrganosDirectivos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Lineas.SuspendLayout()
        Me.Datos_Financieros.SuspendLayout()
        CType(Me.C1DateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TsDropDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TsDropDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Fincas.SuspendLayout()
        CType(Me.TsRejFincas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TiposInformacion.SuspendLayout()
        CType(Me.tsrejTiposInformacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RecibosPendientes.SuspendLayout()
        CType(Me.tsrejRecibosPendientes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OrganosDirectivos.SuspendLayout()
        Me.Compuesto_Por.SuspendLayout()
        CType(Me.TsrejCompuestoPor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Miembro_De.SuspendLayout()
        CType(Me.TsRejMiembroDe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Historial.SuspendLayout()
        Me.HistorialRecibos.SuspendLayout()
        CType(Me.tsrejHistorialRecibos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsddTiposInformacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsddCompuestopor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsddMiembrode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsddPoblacionOrgano, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TsDropDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTipoSocio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1DateEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.tsddPoblacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsddPoblacionFinca, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.TsDropDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 555)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 24)
        Me.Label5.TabIndex = 330
        Me.Label5.Text = "Observaciones:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox15
        '
        Me.TextBox15.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox15.Location = New System.Drawing.Point(126, 555)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(848, 22)
        Me.TextBox15.TabIndex = 329
        Me.TextBox15.Tag = "IND:29|NBD:Observaciones"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(12, 588)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(112, 24)
        Me.Label16.TabIndex = 288
        Me.Label16.Text = "Obs. Internas:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox6
        '
        Me.TextBox6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(126, 588)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(848, 22)
        Me.TextBox6.TabIndex = 287
        Me.TextBox6.Tag = "IND:30|NBD:ObservacionesInternas"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(743, 122)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 16)
        Me.Label2.TabIndex = 263
        Me.Label2.Text = "Nº Socio:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Estado
        '
        Me.Estado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Estado.ForeColor = System.Drawing.Color.Red
        Me.Estado.Location = New System.Drawing.Point(12, 52)
        Me.Estado.Name = "Estado"
        Me.Estado.Size = New System.Drawing.Size(1147, 16)
        Me.Estado.TabIndex = 260
        Me.Estado.Text = "Estado:"
        '
        'TsDDHistorial
        '
        Me.TsDDHistorial.AbrirAlPresionarTecla = True
        Me.TsDDHistorial.ColumnaEnlazada = "Tipo"
        Me.TsDDHistorial.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDEnumeraciones"
        Me.TsDDHistorial.Location = New System.Drawing.Point(550, 13)
        Me.TsDDHistorial.MostrarValorEspecial = False
        Me.TsDDHistorial.Name = "TsDDHistorial"
        Me.TsDDHistorial.Rejilla = Me.TsRejHistorico
        Me.TsDDHistorial.Size = New System.Drawing.Size(129, 20)
        Me.TsDDHistorial.TabIndex = 331
        Me.TsDDHistorial.Tag = Nothing
        Me.TsDDHistorial.ValorRealOculto = Nothing
        Me.TsDDHistorial.Visible = False
        Me.TsDDHistorial.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'TsRejHistorico
        '
        Me.TsRejHistorico.AllowAddNew = True
        Me.TsRejHistorico.AllowDelete = True
        Me.TsRejHistorico.CadenaOrder = "Order by Fecha desc"
        Me.TsRejHistorico.CadenaSQL = resources.GetString("TsRejHistorico.CadenaSQL")
        Me.TsRejHistorico.CampoIndiceConstruyeComando = "idhistorico"
        Me.TsRejHistorico.CampoOrden = ""
        Me.TsRejHistorico.CamposEnMayusculas = Nothing
        Me.TsRejHistorico.CamposNoUsuales = Nothing
        Me.TsRejHistorico.CamposNumericos = Nothing
        Me.TsRejHistorico.CamposObligatorios = "Detalle,Tipo"
        Me.TsRejHistorico.CamposSinEnter = Nothing
        Me.TsRejHistorico.CamposUnicos = ""
        Me.TsRejHistorico.CancelarTeclaFuncion = False
        Me.TsRejHistorico.Caption = "Historial"
        Me.TsRejHistorico.CaptionHeight = 17
        Me.TsRejHistorico.ColoresPredeterminados = False
        Me.TsRejHistorico.ComandoActualizar = Nothing
        Me.TsRejHistorico.ComandoEliminar = Nothing
        Me.TsRejHistorico.ComandoInsertar = Nothing
        Me.TsRejHistorico.Conexion = Nothing
        Me.TsRejHistorico.DescripcionLinea = Nothing
        Me.TsRejHistorico.EliminandoLinea = False
        Me.TsRejHistorico.FetchRowStyles = True
        Me.TsRejHistorico.GroupByAreaVisible = False
        Me.TsRejHistorico.GroupByCaption = "Drag a column header here to group by that column"
        Me.TsRejHistorico.Images.Add(CType(resources.GetObject("TsRejHistorico.Images"), System.Drawing.Image))
        Me.TsRejHistorico.Location = New System.Drawing.Point(6, 4)
        Me.TsRejHistorico.MarqueePersonalizado = False
        Me.TsRejHistorico.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.TsRejHistorico.Name = "TsRejHistorico"
        Me.TsRejHistorico.NoActualizarBD = False
        Me.TsRejHistorico.OptimizarFiltro = False
        Me.TsRejHistorico.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.TsRejHistorico.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.TsRejHistorico.PreviewInfo.ZoomFactor = 75.0R
        Me.TsRejHistorico.PrimeraColumnaUsual = 0
        Me.TsRejHistorico.PrintInfo.PageSettings = CType(resources.GetObject("TsRejHistorico.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.TsRejHistorico.RecordSelectorWidth = 17
        Me.TsRejHistorico.RejillaFija = False
        Me.TsRejHistorico.RestriccionesAEliminar = Nothing
        Me.TsRejHistorico.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.TsRejHistorico.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.TsRejHistorico.RowHeight = 17
        Me.TsRejHistorico.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.TsRejHistorico.Size = New System.Drawing.Size(1278, 212)
        Me.TsRejHistorico.SoloLectura = False
        Me.TsRejHistorico.TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.GridNavigation
        Me.TsRejHistorico.TabIndex = 120
        Me.TsRejHistorico.Tag = "IND:49|LIN:historicoentidades|CREL:CodigoEntidad|CREC:CodigoEntidad"
        Me.TsRejHistorico.UltimaColumnaUsual = 7
        Me.TsRejHistorico.PropBag = resources.GetString("TsRejHistorico.PropBag")
        '
        'TsDDOrganosDirectivos
        '
        Me.TsDDOrganosDirectivos.AbrirAlPresionarTecla = True
        Me.TsDDOrganosDirectivos.ColumnaEnlazada = "Descripcion"
        Me.TsDDOrganosDirectivos.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDOrganosDirectivos"
        Me.TsDDOrganosDirectivos.Location = New System.Drawing.Point(355, 13)
        Me.TsDDOrganosDirectivos.MostrarValorEspecial = False
        Me.TsDDOrganosDirectivos.Name = "TsDDOrganosDirectivos"
        Me.TsDDOrganosDirectivos.Rejilla = Me.tsrejOrganosDirectivos
        Me.TsDDOrganosDirectivos.Size = New System.Drawing.Size(129, 20)
        Me.TsDDOrganosDirectivos.TabIndex = 326
        Me.TsDDOrganosDirectivos.Tag = Nothing
        Me.TsDDOrganosDirectivos.ValorRealOculto = Nothing
        Me.TsDDOrganosDirectivos.Visible = False
        Me.TsDDOrganosDirectivos.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'tsrejOrganosDirectivos
        '
        Me.tsrejOrganosDirectivos.AllowAddNew = True
        Me.tsrejOrganosDirectivos.AllowDelete = True
        Me.tsrejOrganosDirectivos.CadenaOrder = ""
        Me.tsrejOrganosDirectivos.CadenaSQL = resources.GetString("tsrejOrganosDirectivos.CadenaSQL")
        Me.tsrejOrganosDirectivos.CampoIndiceConstruyeComando = "idmiembro"
        Me.tsrejOrganosDirectivos.CampoOrden = ""
        Me.tsrejOrganosDirectivos.CamposEnMayusculas = Nothing
        Me.tsrejOrganosDirectivos.CamposNoUsuales = "Comarca"
        Me.tsrejOrganosDirectivos.CamposNumericos = Nothing
        Me.tsrejOrganosDirectivos.CamposObligatorios = ""
        Me.tsrejOrganosDirectivos.CamposSinEnter = Nothing
        Me.tsrejOrganosDirectivos.CamposUnicos = "Descripcion"
        Me.tsrejOrganosDirectivos.CancelarTeclaFuncion = False
        Me.tsrejOrganosDirectivos.Caption = "Órganos Directivos a los que pertenece"
        Me.tsrejOrganosDirectivos.CaptionHeight = 17
        Me.tsrejOrganosDirectivos.ColoresPredeterminados = False
        Me.tsrejOrganosDirectivos.ComandoActualizar = Nothing
        Me.tsrejOrganosDirectivos.ComandoEliminar = Nothing
        Me.tsrejOrganosDirectivos.ComandoInsertar = Nothing
        Me.tsrejOrganosDirectivos.Conexion = Nothing
        Me.tsrejOrganosDirectivos.DescripcionLinea = Nothing
        Me.tsrejOrganosDirectivos.EliminandoLinea = False
        Me.tsrejOrganosDirectivos.FetchRowStyles = True
        Me.tsrejOrganosDirectivos.GroupByAreaVisible = False
        Me.tsrejOrganosDirectivos.GroupByCaption = "Drag a column header here to group by that column"
        Me.tsrejOrganosDirectivos.Images.Add(CType(resources.GetObject("tsrejOrganosDirectivos.Images"), System.Drawing.Image))
        Me.tsrejOrganosDirectivos.Location = New System.Drawing.Point(3, 3)
        Me.tsrejOrganosDirectivos.MarqueePersonalizado = False
        Me.tsrejOrganosDirectivos.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.tsrejOrganosDirectivos.Name = "tsrejOrganosDirectivos"
        Me.tsrejOrganosDirectivos.NoActualizarBD = False
        Me.tsrejOrganosDirectivos.OptimizarFiltro = False
        Me.tsrejOrganosDirectivos.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.tsrejOrganosDirectivos.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.tsrejOrganosDirectivos.PreviewInfo.ZoomFactor = 75.0R
        Me.tsrejOrganosDirectivos.PrimeraColumnaUsual = 0
        Me.tsrejOrganosDirectivos.PrintInfo.PageSettings = CType(resources.GetObject("tsrejOrganosDirectivos.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.tsrejOrganosDirectivos.RecordSelectorWidth = 17
        Me.tsrejOrganosDirectivos.RejillaFija = False
        Me.tsrejOrganosDirectivos.RestriccionesAEliminar = Nothing
        Me.tsrejOrganosDirectivos.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.tsrejOrganosDirectivos.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.tsrejOrganosDirectivos.RowHeight = 17
        Me.tsrejOrganosDirectivos.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.tsrejOrganosDirectivos.Size = New System.Drawing.Size(1278, 213)
        Me.tsrejOrganosDirectivos.SoloLectura = False
        Me.tsrejOrganosDirectivos.TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.GridNavigation
        Me.tsrejOrganosDirectivos.TabIndex = 118
        Me.tsrejOrganosDirectivos.Tag = "IND:46|LIN:miembrosorganos|CREL:CodigoEntidad|CREC:CodigoEntidad"
        Me.tsrejOrganosDirectivos.UltimaColumnaUsual = 4
        Me.tsrejOrganosDirectivos.PropBag = resources.GetString("tsrejOrganosDirectivos.PropBag")
        '
        'Lineas
        '
        Me.Lineas.CausesValidation = False
        Me.Lineas.Controls.Add(Me.Datos_Financieros)
        Me.Lineas.Controls.Add(Me.Fincas)
        Me.Lineas.Controls.Add(Me.TiposInformacion)
        Me.Lineas.Controls.Add(Me.RecibosPendientes)
        Me.Lineas.Controls.Add(Me.OrganosDirectivos)
        Me.Lineas.Controls.Add(Me.Compuesto_Por)
        Me.Lineas.Controls.Add(Me.Miembro_De)
        Me.Lineas.Controls.Add(Me.Historial)
        Me.Lineas.Controls.Add(Me.HistorialRecibos)
        Me.Lineas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lineas.Location = New System.Drawing.Point(19, 663)
        Me.Lineas.Name = "Lineas"
        Me.Lineas.SelectedIndex = 0
        Me.Lineas.Size = New System.Drawing.Size(1294, 245)
        Me.Lineas.TabIndex = 266
        Me.Lineas.TabStop = False
        '
        'Datos_Financieros
        '
        Me.Datos_Financieros.BackColor = System.Drawing.SystemColors.Control
        Me.Datos_Financieros.Controls.Add(Me.TextBox29)
        Me.Datos_Financieros.Controls.Add(Me.Label13)
        Me.Datos_Financieros.Controls.Add(Me.C1DateEdit2)
        Me.Datos_Financieros.Controls.Add(Me.Label6)
        Me.Datos_Financieros.Controls.Add(Me.TextBox28)
        Me.Datos_Financieros.Controls.Add(Me.TextBox9)
        Me.Datos_Financieros.Controls.Add(Me.Label34)
        Me.Datos_Financieros.Controls.Add(Me.TextBox18)
        Me.Datos_Financieros.Controls.Add(Me.Label21)
        Me.Datos_Financieros.Controls.Add(Me.TsDropDown5)
        Me.Datos_Financieros.Controls.Add(Me.Label30)
        Me.Datos_Financieros.Controls.Add(Me.TextBox25)
        Me.Datos_Financieros.Controls.Add(Me.Label32)
        Me.Datos_Financieros.Controls.Add(Me.TsDropDown4)
        Me.Datos_Financieros.Controls.Add(Me.TextBox22)
        Me.Datos_Financieros.Controls.Add(Me.TextBox21)
        Me.Datos_Financieros.Controls.Add(Me.TextBox20)
        Me.Datos_Financieros.Controls.Add(Me.TextBox19)
        Me.Datos_Financieros.Controls.Add(Me.Label23)
        Me.Datos_Financieros.Location = New System.Drawing.Point(4, 22)
        Me.Datos_Financieros.Name = "Datos_Financieros"
        Me.Datos_Financieros.Size = New System.Drawing.Size(1286, 219)
        Me.Datos_Financieros.TabIndex = 24
        Me.Datos_Financieros.Text = "Datos Financieros"
        '
        'TextBox29
        '
        Me.TextBox29.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox29.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox29.Location = New System.Drawing.Point(143, 85)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(180, 22)
        Me.TextBox29.TabIndex = 357
        Me.TextBox29.Tag = "IND:38|NBD:N-E:BIC|USC:0|BCO:N"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(48, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 24)
        Me.Label13.TabIndex = 356
        Me.Label13.Text = "BIC:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'C1DateEdit2
        '
        Me.C1DateEdit2.Calendar.MonthlyBoldedDates = New Date() {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.C1DateEdit2.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.C1DateEdit2.CustomFormat = "dd/MM/yyyy hh:mm:ss"
        Me.C1DateEdit2.DisableOnNoData = False
        Me.C1DateEdit2.EmptyAsNull = True
        Me.C1DateEdit2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit2.FormatType = C1.Win.C1Input.FormatTypeEnum.DateLong
        Me.C1DateEdit2.Location = New System.Drawing.Point(437, 85)
        Me.C1DateEdit2.Name = "C1DateEdit2"
        Me.C1DateEdit2.Size = New System.Drawing.Size(100, 22)
        Me.C1DateEdit2.TabIndex = 354
        Me.C1DateEdit2.Tag = "IND:39|NBD:FechaMandato|VIN:HOY|USC:0"
        Me.C1DateEdit2.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.C1DateEdit2.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(323, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 26)
        Me.Label6.TabIndex = 355
        Me.Label6.Text = "Fec. Mandato:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox28
        '
        Me.TextBox28.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox28.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox28.Location = New System.Drawing.Point(142, 49)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(55, 22)
        Me.TextBox28.TabIndex = 353
        Me.TextBox28.Tag = "IND:33|NBD:PrefijoIBAN"
        '
        'TextBox9
        '
        Me.TextBox9.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(207, 49)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(55, 22)
        Me.TextBox9.TabIndex = 352
        Me.TextBox9.Tag = "IND:34|NBD:CodigoBanco"
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(6, 123)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(130, 39)
        Me.Label34.TabIndex = 351
        Me.Label34.Text = "Titular de la cuenta (si es diferente):"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox18
        '
        Me.TextBox18.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox18.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox18.Location = New System.Drawing.Point(142, 126)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(687, 22)
        Me.TextBox18.TabIndex = 350
        Me.TextBox18.Tag = "IND:41|NBD:TitularCuentaBancaria"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(460, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(140, 16)
        Me.Label21.TabIndex = 349
        Me.Label21.Text = "Fraccionamiento Pago:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TsDropDown5
        '
        Me.TsDropDown5.AbrirAlPresionarTecla = False
        Me.TsDropDown5.ColumnaEnlazada = Nothing
        Me.TsDropDown5.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDEnumeraciones"
        Me.TsDropDown5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TsDropDown5.Location = New System.Drawing.Point(606, 17)
        Me.TsDropDown5.MostrarValorEspecial = False
        Me.TsDropDown5.Name = "TsDropDown5"
        Me.TsDropDown5.Rejilla = Nothing
        Me.TsDropDown5.Size = New System.Drawing.Size(345, 22)
        Me.TsDropDown5.TabIndex = 348
        Me.TsDropDown5.Tag = "IND:32|NBD:N-E:FraccionamientoPago"
        Me.TsDropDown5.ValorRealOculto = Nothing
        Me.TsDropDown5.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(7, 162)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(130, 24)
        Me.Label30.TabIndex = 347
        Me.Label30.Text = "Recibos Devueltos:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox25
        '
        Me.TextBox25.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox25.ForeColor = System.Drawing.Color.Red
        Me.TextBox25.Location = New System.Drawing.Point(142, 159)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(808, 22)
        Me.TextBox25.TabIndex = 346
        Me.TextBox25.Tag = "IND:42|NBD:N-E:RecibosPendientes|BCO:N"
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(48, 17)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(88, 16)
        Me.Label32.TabIndex = 345
        Me.Label32.Text = "Forma Pago:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TsDropDown4
        '
        Me.TsDropDown4.AbrirAlPresionarTecla = False
        Me.TsDropDown4.ColumnaEnlazada = Nothing
        Me.TsDropDown4.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDEnumeraciones"
        Me.TsDropDown4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TsDropDown4.Location = New System.Drawing.Point(143, 17)
        Me.TsDropDown4.MostrarValorEspecial = False
        Me.TsDropDown4.Name = "TsDropDown4"
        Me.TsDropDown4.Rejilla = Nothing
        Me.TsDropDown4.Size = New System.Drawing.Size(278, 22)
        Me.TsDropDown4.TabIndex = 344
        Me.TsDropDown4.Tag = "IND:31|NBD:N-E:FormaPago"
        Me.TsDropDown4.ValorRealOculto = Nothing
        Me.TsDropDown4.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'TextBox22
        '
        Me.TextBox22.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox22.Location = New System.Drawing.Point(611, 85)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(345, 22)
        Me.TextBox22.TabIndex = 343
        Me.TextBox22.Tag = "IND:40|NBD:N-E:NombreBanco|USC:0|BCO:N"
        '
        'TextBox21
        '
        Me.TextBox21.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox21.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox21.Location = New System.Drawing.Point(360, 49)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(177, 22)
        Me.TextBox21.TabIndex = 342
        Me.TextBox21.Tag = "IND:37|NBD:CuentaBancaria"
        '
        'TextBox20
        '
        Me.TextBox20.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox20.Location = New System.Drawing.Point(329, 49)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(25, 22)
        Me.TextBox20.TabIndex = 341
        Me.TextBox20.Tag = "IND:36|NBD:DigitoControlCuenta|USC:1"
        '
        'TextBox19
        '
        Me.TextBox19.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox19.Location = New System.Drawing.Point(268, 49)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(55, 22)
        Me.TextBox19.TabIndex = 340
        Me.TextBox19.Tag = "IND:35|NBD:CodigoOficinaBanco"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(48, 52)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 24)
        Me.Label23.TabIndex = 338
        Me.Label23.Text = "IBAN:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Fincas
        '
        Me.Fincas.Controls.Add(Me.Label24)
        Me.Fincas.Controls.Add(Me.LSecano)
        Me.Fincas.Controls.Add(Me.LRegadio)
        Me.Fincas.Controls.Add(Me.Label10)
        Me.Fincas.Controls.Add(Me.TsRejFincas)
        Me.Fincas.Location = New System.Drawing.Point(4, 22)
        Me.Fincas.Name = "Fincas"
        Me.Fincas.Padding = New System.Windows.Forms.Padding(3)
        Me.Fincas.Size = New System.Drawing.Size(1286, 219)
        Me.Fincas.TabIndex = 19
        Me.Fincas.Text = "Fincas"
        Me.Fincas.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label24.Location = New System.Drawing.Point(1074, 3)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(104, 19)
        Me.Label24.TabIndex = 344
        Me.Label24.Text = "DEHESA"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LSecano
        '
        Me.LSecano.BackColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.LSecano.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LSecano.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LSecano.Location = New System.Drawing.Point(594, 3)
        Me.LSecano.Name = "LSecano"
        Me.LSecano.Size = New System.Drawing.Size(302, 19)
        Me.LSecano.TabIndex = 122
        Me.LSecano.Text = "HECTAREAS REGADÍO"
        Me.LSecano.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LRegadio
        '
        Me.LRegadio.BackColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.LRegadio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LRegadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LRegadio.Location = New System.Drawing.Point(895, 3)
        Me.LRegadio.Name = "LRegadio"
        Me.LRegadio.Size = New System.Drawing.Size(181, 19)
        Me.LRegadio.TabIndex = 123
        Me.LRegadio.Text = "HECTAREAS SECANO"
        Me.LRegadio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(3, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(1277, 19)
        Me.Label10.TabIndex = 121
        '
        'TsRejFincas
        '
        Me.TsRejFincas.AllowAddNew = True
        Me.TsRejFincas.AllowDelete = True
        Me.TsRejFincas.CadenaOrder = ""
        Me.TsRejFincas.CadenaSQL = resources.GetString("TsRejFincas.CadenaSQL")
        Me.TsRejFincas.CampoIndiceConstruyeComando = "idFinca"
        Me.TsRejFincas.CampoOrden = ""
        Me.TsRejFincas.CamposEnMayusculas = Nothing
        Me.TsRejFincas.CamposNoUsuales = "TotalHas"
        Me.TsRejFincas.CamposNumericos = Nothing
        Me.TsRejFincas.CamposObligatorios = ""
        Me.TsRejFincas.CamposSinEnter = Nothing
        Me.TsRejFincas.CamposUnicos = ""
        Me.TsRejFincas.CancelarTeclaFuncion = False
        Me.TsRejFincas.CaptionHeight = 20
        Me.TsRejFincas.ColoresPredeterminados = False
        Me.TsRejFincas.ComandoActualizar = Nothing
        Me.TsRejFincas.ComandoEliminar = Nothing
        Me.TsRejFincas.ComandoInsertar = Nothing
        Me.TsRejFincas.Conexion = Nothing
        Me.TsRejFincas.DescripcionLinea = Nothing
        Me.TsRejFincas.EliminandoLinea = False
        Me.TsRejFincas.FetchRowStyles = True
        Me.TsRejFincas.GroupByAreaVisible = False
        Me.TsRejFincas.GroupByCaption = "Drag a column header here to group by that column"
        Me.TsRejFincas.Images.Add(CType(resources.GetObject("TsRejFincas.Images"), System.Drawing.Image))
        Me.TsRejFincas.Location = New System.Drawing.Point(2, 21)
        Me.TsRejFincas.MarqueePersonalizado = False
        Me.TsRejFincas.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.TsRejFincas.Name = "TsRejFincas"
        Me.TsRejFincas.NoActualizarBD = False
        Me.TsRejFincas.OptimizarFiltro = False
        Me.TsRejFincas.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.TsRejFincas.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.TsRejFincas.PreviewInfo.ZoomFactor = 75.0R
        Me.TsRejFincas.PrimeraColumnaUsual = 0
        Me.TsRejFincas.PrintInfo.PageSettings = CType(resources.GetObject("TsRejFincas.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.TsRejFincas.RecordSelectorWidth = 17
        Me.TsRejFincas.RejillaFija = False
        Me.TsRejFincas.RestriccionesAEliminar = Nothing
        Me.TsRejFincas.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.TsRejFincas.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.TsRejFincas.RowHeight = 17
        Me.TsRejFincas.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.TsRejFincas.Size = New System.Drawing.Size(1278, 195)
        Me.TsRejFincas.SoloLectura = False
        Me.TsRejFincas.TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.GridNavigation
        Me.TsRejFincas.TabIndex = 120
        Me.TsRejFincas.Tag = "IND:43|LIN:fincas|CREL:CodigoEntidad|CREC:CodigoEntidad"
        Me.TsRejFincas.UltimaColumnaUsual = 9
        Me.TsRejFincas.PropBag = resources.GetString("TsRejFincas.PropBag")
        '
        'TiposInformacion
        '
        Me.TiposInformacion.Controls.Add(Me.tsrejTiposInformacion)
        Me.TiposInformacion.Location = New System.Drawing.Point(4, 22)
        Me.TiposInformacion.Name = "TiposInformacion"
        Me.TiposInformacion.Size = New System.Drawing.Size(1286, 219)
        Me.TiposInformacion.TabIndex = 25
        Me.TiposInformacion.Text = "Tipos de Información a Recibir"
        Me.TiposInformacion.UseVisualStyleBackColor = True
        '
        'tsrejTiposInformacion
        '
        Me.tsrejTiposInformacion.AllowAddNew = True
        Me.tsrejTiposInformacion.AllowDelete = True
        Me.tsrejTiposInformacion.CadenaOrder = ""
        Me.tsrejTiposInformacion.CadenaSQL = "SELECT informacionarecibir.*, enumeraciones.descripcion FROM informacionarecibir i" & _
            "nner join enumeraciones on idTipoInformacion=idenumeracion "
        Me.tsrejTiposInformacion.CampoIndiceConstruyeComando = "idInformacion"
        Me.tsrejTiposInformacion.CampoOrden = ""
        Me.tsrejTiposInformacion.CamposEnMayusculas = Nothing
        Me.tsrejTiposInformacion.CamposNoUsuales = Nothing
        Me.tsrejTiposInformacion.CamposNumericos = Nothing
        Me.tsrejTiposInformacion.CamposObligatorios = "descripcion"
        Me.tsrejTiposInformacion.CamposSinEnter = Nothing
        Me.tsrejTiposInformacion.CamposUnicos = "descripcion"
        Me.tsrejTiposInformacion.CancelarTeclaFuncion = False
        Me.tsrejTiposInformacion.Caption = "Tipos de Información"
        Me.tsrejTiposInformacion.CaptionHeight = 17
        Me.tsrejTiposInformacion.ColoresPredeterminados = False
        Me.tsrejTiposInformacion.ComandoActualizar = Nothing
        Me.tsrejTiposInformacion.ComandoEliminar = Nothing
        Me.tsrejTiposInformacion.ComandoInsertar = Nothing
        Me.tsrejTiposInformacion.Conexion = Nothing
        Me.tsrejTiposInformacion.DescripcionLinea = Nothing
        Me.tsrejTiposInformacion.EliminandoLinea = False
        Me.tsrejTiposInformacion.FetchRowStyles = True
        Me.tsrejTiposInformacion.GroupByAreaVisible = False
        Me.tsrejTiposInformacion.GroupByCaption = "Drag a column header here to group by that column"
        Me.tsrejTiposInformacion.Images.Add(CType(resources.GetObject("tsrejTiposInformacion.Images"), System.Drawing.Image))
        Me.tsrejTiposInformacion.Location = New System.Drawing.Point(4, 3)
        Me.tsrejTiposInformacion.MarqueePersonalizado = False
        Me.tsrejTiposInformacion.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.tsrejTiposInformacion.Name = "tsrejTiposInformacion"
        Me.tsrejTiposInformacion.NoActualizarBD = False
        Me.tsrejTiposInformacion.OptimizarFiltro = False
        Me.tsrejTiposInformacion.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.tsrejTiposInformacion.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.tsrejTiposInformacion.PreviewInfo.ZoomFactor = 75.0R
        Me.tsrejTiposInformacion.PrimeraColumnaUsual = 0
        Me.tsrejTiposInformacion.PrintInfo.PageSettings = CType(resources.GetObject("tsrejTiposInformacion.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.tsrejTiposInformacion.RecordSelectorWidth = 17
        Me.tsrejTiposInformacion.RejillaFija = False
        Me.tsrejTiposInformacion.RestriccionesAEliminar = Nothing
        Me.tsrejTiposInformacion.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.tsrejTiposInformacion.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.tsrejTiposInformacion.RowHeight = 17
        Me.tsrejTiposInformacion.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.tsrejTiposInformacion.Size = New System.Drawing.Size(1278, 213)
        Me.tsrejTiposInformacion.SoloLectura = False
        Me.tsrejTiposInformacion.TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.GridNavigation
        Me.tsrejTiposInformacion.TabIndex = 120
        Me.tsrejTiposInformacion.Tag = "IND:44|LIN:informacionarecibir|CREL:CodigoEntidad|CREC:CodigoEntidad"
        Me.tsrejTiposInformacion.UltimaColumnaUsual = 0
        Me.tsrejTiposInformacion.PropBag = resources.GetString("tsrejTiposInformacion.PropBag")
        '
        'RecibosPendientes
        '
        Me.RecibosPendientes.Controls.Add(Me.tsrejRecibosPendientes)
        Me.RecibosPendientes.Location = New System.Drawing.Point(4, 22)
        Me.RecibosPendientes.Name = "RecibosPendientes"
        Me.RecibosPendientes.Size = New System.Drawing.Size(1286, 219)
        Me.RecibosPendientes.TabIndex = 21
        Me.RecibosPendientes.Text = "Recibos Pendientes"
        Me.RecibosPendientes.UseVisualStyleBackColor = True
        '
        'tsrejRecibosPendientes
        '
        Me.tsrejRecibosPendientes.AllowUpdate = False
        Me.tsrejRecibosPendientes.CadenaOrder = ""
        Me.tsrejRecibosPendientes.CadenaSQL = "SELECT * from recibos  where FechaPago is null and FechaAnulacion is null"
        Me.tsrejRecibosPendientes.CampoIndiceConstruyeComando = ""
        Me.tsrejRecibosPendientes.CampoOrden = ""
        Me.tsrejRecibosPendientes.CamposEnMayusculas = Nothing
        Me.tsrejRecibosPendientes.CamposNoUsuales = Nothing
        Me.tsrejRecibosPendientes.CamposNumericos = Nothing
        Me.tsrejRecibosPendientes.CamposObligatorios = ""
        Me.tsrejRecibosPendientes.CamposSinEnter = Nothing
        Me.tsrejRecibosPendientes.CamposUnicos = Nothing
        Me.tsrejRecibosPendientes.CancelarTeclaFuncion = False
        Me.tsrejRecibosPendientes.Caption = "Recibos"
        Me.tsrejRecibosPendientes.CaptionHeight = 17
        Me.tsrejRecibosPendientes.ColoresPredeterminados = False
        Me.tsrejRecibosPendientes.ComandoActualizar = Nothing
        Me.tsrejRecibosPendientes.ComandoEliminar = Nothing
        Me.tsrejRecibosPendientes.ComandoInsertar = Nothing
        Me.tsrejRecibosPendientes.Conexion = Nothing
        Me.tsrejRecibosPendientes.DescripcionLinea = "Recibos"
        Me.tsrejRecibosPendientes.EliminandoLinea = False
        Me.tsrejRecibosPendientes.FetchRowStyles = True
        Me.tsrejRecibosPendientes.GroupByAreaVisible = False
        Me.tsrejRecibosPendientes.GroupByCaption = "Drag a column header here to group by that column"
        Me.tsrejRecibosPendientes.Images.Add(CType(resources.GetObject("tsrejRecibosPendientes.Images"), System.Drawing.Image))
        Me.tsrejRecibosPendientes.Location = New System.Drawing.Point(3, 3)
        Me.tsrejRecibosPendientes.MarqueePersonalizado = False
        Me.tsrejRecibosPendientes.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.tsrejRecibosPendientes.Name = "tsrejRecibosPendientes"
        Me.tsrejRecibosPendientes.NoActualizarBD = True
        Me.tsrejRecibosPendientes.OptimizarFiltro = False
        Me.tsrejRecibosPendientes.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.tsrejRecibosPendientes.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.tsrejRecibosPendientes.PreviewInfo.ZoomFactor = 75.0R
        Me.tsrejRecibosPendientes.PrimeraColumnaUsual = 0
        Me.tsrejRecibosPendientes.PrintInfo.PageSettings = CType(resources.GetObject("tsrejRecibosPendientes.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.tsrejRecibosPendientes.RecordSelectorWidth = 17
        Me.tsrejRecibosPendientes.RejillaFija = False
        Me.tsrejRecibosPendientes.RestriccionesAEliminar = Nothing
        Me.tsrejRecibosPendientes.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.tsrejRecibosPendientes.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.tsrejRecibosPendientes.RowHeight = 17
        Me.tsrejRecibosPendientes.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.tsrejRecibosPendientes.Size = New System.Drawing.Size(1278, 213)
        Me.tsrejRecibosPendientes.SoloLectura = False
        Me.tsrejRecibosPendientes.TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.GridNavigation
        Me.tsrejRecibosPendientes.TabIndex = 119
        Me.tsrejRecibosPendientes.Tag = "IND:45|LIN:recibospendientes|LINBD:recibos|CREL:CodigoEntidad|CREC:CodigoEntidad"
        Me.tsrejRecibosPendientes.UltimaColumnaUsual = 7
        Me.tsrejRecibosPendientes.PropBag = resources.GetString("tsrejRecibosPendientes.PropBag")
        '
        'OrganosDirectivos
        '
        Me.OrganosDirectivos.BackColor = System.Drawing.SystemColors.Control
        Me.OrganosDirectivos.Controls.Add(Me.tsrejOrganosDirectivos)
        Me.OrganosDirectivos.Location = New System.Drawing.Point(4, 22)
        Me.OrganosDirectivos.Name = "OrganosDirectivos"
        Me.OrganosDirectivos.Size = New System.Drawing.Size(1286, 219)
        Me.OrganosDirectivos.TabIndex = 18
        Me.OrganosDirectivos.Text = "Órganos Directivos"
        '
        'Compuesto_Por
        '
        Me.Compuesto_Por.Controls.Add(Me.TsrejCompuestoPor)
        Me.Compuesto_Por.Location = New System.Drawing.Point(4, 22)
        Me.Compuesto_Por.Name = "Compuesto_Por"
        Me.Compuesto_Por.Size = New System.Drawing.Size(1286, 219)
        Me.Compuesto_Por.TabIndex = 22
        Me.Compuesto_Por.Text = "Compuesto por"
        Me.Compuesto_Por.UseVisualStyleBackColor = True
        '
        'TsrejCompuestoPor
        '
        Me.TsrejCompuestoPor.AllowAddNew = True
        Me.TsrejCompuestoPor.AllowDelete = True
        Me.TsrejCompuestoPor.CadenaOrder = ""
        Me.TsrejCompuestoPor.CadenaSQL = "select entidadesrelacionadas.*, Entidades.RazonSocial from entidadesrelacionadas " & _
            "inner join entidades on entidadesrelacionadas.codigoentidadhija=entidades.codigo" & _
            "entidad"
        Me.TsrejCompuestoPor.CampoIndiceConstruyeComando = "idrelacion"
        Me.TsrejCompuestoPor.CampoOrden = ""
        Me.TsrejCompuestoPor.CamposEnMayusculas = Nothing
        Me.TsrejCompuestoPor.CamposNoUsuales = "RazonSocial"
        Me.TsrejCompuestoPor.CamposNumericos = Nothing
        Me.TsrejCompuestoPor.CamposObligatorios = "CodigoEntidadHija"
        Me.TsrejCompuestoPor.CamposSinEnter = Nothing
        Me.TsrejCompuestoPor.CamposUnicos = "CodigoEntidadHija"
        Me.TsrejCompuestoPor.CancelarTeclaFuncion = False
        Me.TsrejCompuestoPor.Caption = "Compuesto por las siguientes entidades"
        Me.TsrejCompuestoPor.CaptionHeight = 17
        Me.TsrejCompuestoPor.ColoresPredeterminados = False
        Me.TsrejCompuestoPor.ComandoActualizar = Nothing
        Me.TsrejCompuestoPor.ComandoEliminar = Nothing
        Me.TsrejCompuestoPor.ComandoInsertar = Nothing
        Me.TsrejCompuestoPor.Conexion = Nothing
        Me.TsrejCompuestoPor.DescripcionLinea = Nothing
        Me.TsrejCompuestoPor.EliminandoLinea = False
        Me.TsrejCompuestoPor.FetchRowStyles = True
        Me.TsrejCompuestoPor.GroupByAreaVisible = False
        Me.TsrejCompuestoPor.GroupByCaption = "Drag a column header here to group by that column"
        Me.TsrejCompuestoPor.Images.Add(CType(resources.GetObject("TsrejCompuestoPor.Images"), System.Drawing.Image))
        Me.TsrejCompuestoPor.Location = New System.Drawing.Point(4, 3)
        Me.TsrejCompuestoPor.MarqueePersonalizado = False
        Me.TsrejCompuestoPor.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.TsrejCompuestoPor.Name = "TsrejCompuestoPor"
        Me.TsrejCompuestoPor.NoActualizarBD = False
        Me.TsrejCompuestoPor.OptimizarFiltro = False
        Me.TsrejCompuestoPor.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.TsrejCompuestoPor.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.TsrejCompuestoPor.PreviewInfo.ZoomFactor = 75.0R
        Me.TsrejCompuestoPor.PrimeraColumnaUsual = 0
        Me.TsrejCompuestoPor.PrintInfo.PageSettings = CType(resources.GetObject("TsrejCompuestoPor.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.TsrejCompuestoPor.RecordSelectorWidth = 17
        Me.TsrejCompuestoPor.RejillaFija = False
        Me.TsrejCompuestoPor.RestriccionesAEliminar = Nothing
        Me.TsrejCompuestoPor.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.TsrejCompuestoPor.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.TsrejCompuestoPor.RowHeight = 17
        Me.TsrejCompuestoPor.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.TsrejCompuestoPor.Size = New System.Drawing.Size(1278, 213)
        Me.TsrejCompuestoPor.SoloLectura = False
        Me.TsrejCompuestoPor.TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.GridNavigation
        Me.TsrejCompuestoPor.TabIndex = 120
        Me.TsrejCompuestoPor.Tag = "IND:47|LIN:entidadesrelacionadas|CREL:CodigoEntidadPadre|CREC:CodigoEntidad"
        Me.TsrejCompuestoPor.UltimaColumnaUsual = 3
        Me.TsrejCompuestoPor.PropBag = resources.GetString("TsrejCompuestoPor.PropBag")
        '
        'Miembro_De
        '
        Me.Miembro_De.Controls.Add(Me.TsRejMiembroDe)
        Me.Miembro_De.Location = New System.Drawing.Point(4, 22)
        Me.Miembro_De.Name = "Miembro_De"
        Me.Miembro_De.Size = New System.Drawing.Size(1286, 219)
        Me.Miembro_De.TabIndex = 23
        Me.Miembro_De.Text = "Miembro de"
        Me.Miembro_De.UseVisualStyleBackColor = True
        '
        'TsRejMiembroDe
        '
        Me.TsRejMiembroDe.AllowAddNew = True
        Me.TsRejMiembroDe.AllowDelete = True
        Me.TsRejMiembroDe.CadenaOrder = ""
        Me.TsRejMiembroDe.CadenaSQL = "select entidadesrelacionadas.*, entidades.RazonSocial from entidadesrelacionadas i" & _
            "nner join entidades on entidadesrelacionadas.codigoentidadpadre=entidades.codigo" & _
            "entidad"
        Me.TsRejMiembroDe.CampoIndiceConstruyeComando = "idrelacion"
        Me.TsRejMiembroDe.CampoOrden = ""
        Me.TsRejMiembroDe.CamposEnMayusculas = Nothing
        Me.TsRejMiembroDe.CamposNoUsuales = "RazonSocial"
        Me.TsRejMiembroDe.CamposNumericos = Nothing
        Me.TsRejMiembroDe.CamposObligatorios = "CodigoEntidadPadre"
        Me.TsRejMiembroDe.CamposSinEnter = Nothing
        Me.TsRejMiembroDe.CamposUnicos = "CodigoEntidadPadre"
        Me.TsRejMiembroDe.CancelarTeclaFuncion = False
        Me.TsRejMiembroDe.Caption = "Miembro de las siguientes entidades"
        Me.TsRejMiembroDe.CaptionHeight = 17
        Me.TsRejMiembroDe.ColoresPredeterminados = False
        Me.TsRejMiembroDe.ComandoActualizar = Nothing
        Me.TsRejMiembroDe.ComandoEliminar = Nothing
        Me.TsRejMiembroDe.ComandoInsertar = Nothing
        Me.TsRejMiembroDe.Conexion = Nothing
        Me.TsRejMiembroDe.DescripcionLinea = Nothing
        Me.TsRejMiembroDe.EliminandoLinea = False
        Me.TsRejMiembroDe.FetchRowStyles = True
        Me.TsRejMiembroDe.GroupByAreaVisible = False
        Me.TsRejMiembroDe.GroupByCaption = "Drag a column header here to group by that column"
        Me.TsRejMiembroDe.Images.Add(CType(resources.GetObject("TsRejMiembroDe.Images"), System.Drawing.Image))
        Me.TsRejMiembroDe.Location = New System.Drawing.Point(4, 3)
        Me.TsRejMiembroDe.MarqueePersonalizado = False
        Me.TsRejMiembroDe.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.TsRejMiembroDe.Name = "TsRejMiembroDe"
        Me.TsRejMiembroDe.NoActualizarBD = False
        Me.TsRejMiembroDe.OptimizarFiltro = False
        Me.TsRejMiembroDe.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.TsRejMiembroDe.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.TsRejMiembroDe.PreviewInfo.ZoomFactor = 75.0R
        Me.TsRejMiembroDe.PrimeraColumnaUsual = 0
        Me.TsRejMiembroDe.PrintInfo.PageSettings = CType(resources.GetObject("TsRejMiembroDe.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.TsRejMiembroDe.RecordSelectorWidth = 17
        Me.TsRejMiembroDe.RejillaFija = False
        Me.TsRejMiembroDe.RestriccionesAEliminar = Nothing
        Me.TsRejMiembroDe.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.TsRejMiembroDe.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.TsRejMiembroDe.RowHeight = 17
        Me.TsRejMiembroDe.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.TsRejMiembroDe.Size = New System.Drawing.Size(1278, 213)
        Me.TsRejMiembroDe.SoloLectura = False
        Me.TsRejMiembroDe.TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.GridNavigation
        Me.TsRejMiembroDe.TabIndex = 121
        Me.TsRejMiembroDe.Tag = "IND:48|LIN:miembrode|LINBD:entidadesrelacionadas|CREL:CodigoEntidadHija|CREC:Codig" & _
            "oEntidad"
        Me.TsRejMiembroDe.UltimaColumnaUsual = 3
        Me.TsRejMiembroDe.PropBag = resources.GetString("TsRejMiembroDe.PropBag")
        '
        'Historial
        '
        Me.Historial.Controls.Add(Me.TsRejHistorico)
        Me.Historial.Location = New System.Drawing.Point(4, 22)
        Me.Historial.Name = "Historial"
        Me.Historial.Size = New System.Drawing.Size(1286, 219)
        Me.Historial.TabIndex = 20
        Me.Historial.Text = "Historial"
        Me.Historial.UseVisualStyleBackColor = True
        '
        'HistorialRecibos
        '
        Me.HistorialRecibos.Controls.Add(Me.tsrejHistorialRecibos)
        Me.HistorialRecibos.Location = New System.Drawing.Point(4, 22)
        Me.HistorialRecibos.Name = "HistorialRecibos"
        Me.HistorialRecibos.Size = New System.Drawing.Size(1286, 219)
        Me.HistorialRecibos.TabIndex = 26
        Me.HistorialRecibos.Text = "Historial de Recibos"
        Me.HistorialRecibos.UseVisualStyleBackColor = True
        '
        'tsrejHistorialRecibos
        '
        Me.tsrejHistorialRecibos.AllowUpdate = False
        Me.tsrejHistorialRecibos.CadenaOrder = ""
        Me.tsrejHistorialRecibos.CadenaSQL = ""
        Me.tsrejHistorialRecibos.CampoIndiceConstruyeComando = ""
        Me.tsrejHistorialRecibos.CampoOrden = ""
        Me.tsrejHistorialRecibos.CamposEnMayusculas = Nothing
        Me.tsrejHistorialRecibos.CamposNoUsuales = Nothing
        Me.tsrejHistorialRecibos.CamposNumericos = Nothing
        Me.tsrejHistorialRecibos.CamposObligatorios = ""
        Me.tsrejHistorialRecibos.CamposSinEnter = Nothing
        Me.tsrejHistorialRecibos.CamposUnicos = Nothing
        Me.tsrejHistorialRecibos.CancelarTeclaFuncion = False
        Me.tsrejHistorialRecibos.Caption = "Recibos"
        Me.tsrejHistorialRecibos.CaptionHeight = 17
        Me.tsrejHistorialRecibos.ColoresPredeterminados = False
        Me.tsrejHistorialRecibos.ComandoActualizar = Nothing
        Me.tsrejHistorialRecibos.ComandoEliminar = Nothing
        Me.tsrejHistorialRecibos.ComandoInsertar = Nothing
        Me.tsrejHistorialRecibos.Conexion = Nothing
        Me.tsrejHistorialRecibos.DescripcionLinea = "Recibos"
        Me.tsrejHistorialRecibos.EliminandoLinea = False
        Me.tsrejHistorialRecibos.FetchRowStyles = True
        Me.tsrejHistorialRecibos.GroupByAreaVisible = False
        Me.tsrejHistorialRecibos.GroupByCaption = "Drag a column header here to group by that column"
        Me.tsrejHistorialRecibos.Images.Add(CType(resources.GetObject("tsrejHistorialRecibos.Images"), System.Drawing.Image))
        Me.tsrejHistorialRecibos.Location = New System.Drawing.Point(4, 3)
        Me.tsrejHistorialRecibos.MarqueePersonalizado = False
        Me.tsrejHistorialRecibos.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.tsrejHistorialRecibos.Name = "tsrejHistorialRecibos"
        Me.tsrejHistorialRecibos.NoActualizarBD = False
        Me.tsrejHistorialRecibos.OptimizarFiltro = False
        Me.tsrejHistorialRecibos.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.tsrejHistorialRecibos.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.tsrejHistorialRecibos.PreviewInfo.ZoomFactor = 75.0R
        Me.tsrejHistorialRecibos.PrimeraColumnaUsual = 0
        Me.tsrejHistorialRecibos.PrintInfo.PageSettings = CType(resources.GetObject("tsrejHistorialRecibos.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.tsrejHistorialRecibos.RecordSelectorWidth = 17
        Me.tsrejHistorialRecibos.RejillaFija = False
        Me.tsrejHistorialRecibos.RestriccionesAEliminar = Nothing
        Me.tsrejHistorialRecibos.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.tsrejHistorialRecibos.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.tsrejHistorialRecibos.RowHeight = 17
        Me.tsrejHistorialRecibos.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.tsrejHistorialRecibos.Size = New System.Drawing.Size(1278, 213)
        Me.tsrejHistorialRecibos.SoloLectura = False
        Me.tsrejHistorialRecibos.TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.GridNavigation
        Me.tsrejHistorialRecibos.TabIndex = 120
        Me.tsrejHistorialRecibos.Tag = "IND:50|LIN:recibos|CREL:CodigoEntidad|CREC:CodigoEntidad"
        Me.tsrejHistorialRecibos.UltimaColumnaUsual = 7
        Me.tsrejHistorialRecibos.PropBag = resources.GetString("tsrejHistorialRecibos.PropBag")
        '
        'tsddTiposInformacion
        '
        Me.tsddTiposInformacion.AbrirAlPresionarTecla = True
        Me.tsddTiposInformacion.ColumnaEnlazada = "descripcion"
        Me.tsddTiposInformacion.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDTiposInformacion"
        Me.tsddTiposInformacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tsddTiposInformacion.Location = New System.Drawing.Point(165, 13)
        Me.tsddTiposInformacion.MostrarValorEspecial = False
        Me.tsddTiposInformacion.Name = "tsddTiposInformacion"
        Me.tsddTiposInformacion.Rejilla = Me.tsrejTiposInformacion
        Me.tsddTiposInformacion.Size = New System.Drawing.Size(129, 20)
        Me.tsddTiposInformacion.TabIndex = 344
        Me.tsddTiposInformacion.Tag = Nothing
        Me.tsddTiposInformacion.ValorRealOculto = Nothing
        Me.tsddTiposInformacion.Visible = False
        Me.tsddTiposInformacion.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'tsddCompuestopor
        '
        Me.tsddCompuestopor.AbrirAlPresionarTecla = True
        Me.tsddCompuestopor.ColumnaEnlazada = "CodigoEntidadHija"
        Me.tsddCompuestopor.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDSocios"
        Me.tsddCompuestopor.Location = New System.Drawing.Point(703, 12)
        Me.tsddCompuestopor.MostrarValorEspecial = False
        Me.tsddCompuestopor.Name = "tsddCompuestopor"
        Me.tsddCompuestopor.Rejilla = Me.TsrejCompuestoPor
        Me.tsddCompuestopor.Size = New System.Drawing.Size(129, 20)
        Me.tsddCompuestopor.TabIndex = 345
        Me.tsddCompuestopor.Tag = Nothing
        Me.tsddCompuestopor.ValorRealOculto = Nothing
        Me.tsddCompuestopor.Visible = False
        Me.tsddCompuestopor.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'tsddMiembrode
        '
        Me.tsddMiembrode.AbrirAlPresionarTecla = True
        Me.tsddMiembrode.ColumnaEnlazada = "CodigoEntidadPadre"
        Me.tsddMiembrode.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDSocios"
        Me.tsddMiembrode.Location = New System.Drawing.Point(850, 12)
        Me.tsddMiembrode.MostrarValorEspecial = False
        Me.tsddMiembrode.Name = "tsddMiembrode"
        Me.tsddMiembrode.Rejilla = Me.TsRejMiembroDe
        Me.tsddMiembrode.Size = New System.Drawing.Size(129, 20)
        Me.tsddMiembrode.TabIndex = 346
        Me.tsddMiembrode.Tag = Nothing
        Me.tsddMiembrode.ValorRealOculto = Nothing
        Me.tsddMiembrode.Visible = False
        Me.tsddMiembrode.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'tsddPoblacionOrgano
        '
        Me.tsddPoblacionOrgano.AbrirAlPresionarTecla = True
        Me.tsddPoblacionOrgano.ColumnaEnlazada = "Municipio"
        Me.tsddPoblacionOrgano.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPoblaciones2"
        Me.tsddPoblacionOrgano.Location = New System.Drawing.Point(10, 13)
        Me.tsddPoblacionOrgano.MostrarValorEspecial = False
        Me.tsddPoblacionOrgano.Name = "tsddPoblacionOrgano"
        Me.tsddPoblacionOrgano.Rejilla = Me.tsrejOrganosDirectivos
        Me.tsddPoblacionOrgano.Size = New System.Drawing.Size(129, 20)
        Me.tsddPoblacionOrgano.TabIndex = 347
        Me.tsddPoblacionOrgano.Tag = Nothing
        Me.tsddPoblacionOrgano.ValorRealOculto = Nothing
        Me.tsddPoblacionOrgano.Visible = False
        Me.tsddPoblacionOrgano.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox11)
        Me.GroupBox1.Controls.Add(Me.tbNumeroSocio)
        Me.GroupBox1.Controls.Add(Me.TextBox7)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.TsDropDown2)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.TextBox23)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.tbTipoSocio)
        Me.GroupBox1.Controls.Add(Me.Label2522)
        Me.GroupBox1.Controls.Add(Me.tbRazonSocial)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(16, 83)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1149, 142)
        Me.GroupBox1.TabIndex = 352
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Datos Identificativos"
        '
        'TextBox11
        '
        Me.TextBox11.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(444, 16)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(171, 22)
        Me.TextBox11.TabIndex = 369
        Me.TextBox11.Tag = "IND:2|NBD:CodigoEntidad|CIN:S|SIG:K.ENT|LSIG:6|BCO:n|CSEP:-|PSIG:ENT.E"
        '
        'tbNumeroSocio
        '
        Me.tbNumeroSocio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbNumeroSocio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNumeroSocio.Location = New System.Drawing.Point(109, 16)
        Me.tbNumeroSocio.Name = "tbNumeroSocio"
        Me.tbNumeroSocio.Size = New System.Drawing.Size(171, 22)
        Me.tbNumeroSocio.TabIndex = 368
        Me.tbNumeroSocio.Tag = "IND:1|NBD:NumeroSocio|CIN:S|BCO:N"
        '
        'TextBox7
        '
        Me.TextBox7.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(784, 71)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(359, 22)
        Me.TextBox7.TabIndex = 367
        Me.TextBox7.Tag = "IND:6|NBD:Tratamiento"
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(646, 71)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(132, 21)
        Me.Label37.TabIndex = 366
        Me.Label37.Text = "Tratamiento:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(1, 19)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(102, 22)
        Me.Label36.TabIndex = 365
        Me.Label36.Text = "Nº Socio:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TsDropDown2
        '
        Me.TsDropDown2.AbrirAlPresionarTecla = True
        Me.TsDropDown2.ColumnaEnlazada = Nothing
        Me.TsDropDown2.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDTipoDI"
        Me.TsDropDown2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TsDropDown2.Location = New System.Drawing.Point(110, 71)
        Me.TsDropDown2.MostrarValorEspecial = False
        Me.TsDropDown2.Name = "TsDropDown2"
        Me.TsDropDown2.Rejilla = Nothing
        Me.TsDropDown2.Size = New System.Drawing.Size(170, 22)
        Me.TsDropDown2.TabIndex = 363
        Me.TsDropDown2.Tag = "IND:4|NBD:N-E:TipoDI|USC:1|BCO:O"
        Me.TsDropDown2.ValorRealOculto = Nothing
        Me.TsDropDown2.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(22, 48)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(82, 48)
        Me.Label26.TabIndex = 362
        Me.Label26.Text = "Tipo Documento Identidad:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox23
        '
        Me.TextBox23.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox23.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox23.Location = New System.Drawing.Point(446, 71)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(169, 22)
        Me.TextBox23.TabIndex = 361
        Me.TextBox23.Tag = "IND:5|NBD:DocumentoIdentidad"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(308, 74)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(132, 21)
        Me.Label27.TabIndex = 360
        Me.Label27.Text = "Documento Identidad:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbTipoSocio
        '
        Me.tbTipoSocio.AbrirAlPresionarTecla = True
        Me.tbTipoSocio.ColumnaEnlazada = Nothing
        Me.tbTipoSocio.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDTipoSocio"
        Me.tbTipoSocio.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTipoSocio.ForeColor = System.Drawing.Color.Red
        Me.tbTipoSocio.Location = New System.Drawing.Point(785, 16)
        Me.tbTipoSocio.MostrarValorEspecial = False
        Me.tbTipoSocio.Name = "tbTipoSocio"
        Me.tbTipoSocio.Rejilla = Nothing
        Me.tbTipoSocio.Size = New System.Drawing.Size(359, 27)
        Me.tbTipoSocio.TabIndex = 359
        Me.tbTipoSocio.Tag = "IND:3|NBD:N-E:TipoSocio|BCO:O"
        Me.tbTipoSocio.ValorRealOculto = Nothing
        Me.tbTipoSocio.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label2522
        '
        Me.Label2522.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2522.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2522.Location = New System.Drawing.Point(703, 19)
        Me.Label2522.Name = "Label2522"
        Me.Label2522.Size = New System.Drawing.Size(75, 24)
        Me.Label2522.TabIndex = 358
        Me.Label2522.Text = "Tipo Socio:"
        Me.Label2522.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbRazonSocial
        '
        Me.tbRazonSocial.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbRazonSocial.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRazonSocial.Location = New System.Drawing.Point(109, 111)
        Me.tbRazonSocial.Name = "tbRazonSocial"
        Me.tbRazonSocial.Size = New System.Drawing.Size(506, 22)
        Me.tbRazonSocial.TabIndex = 357
        Me.tbRazonSocial.Tag = "IND:7|NBD:RazonSocial|USC:1"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(6, 115)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(102, 24)
        Me.Label17.TabIndex = 356
        Me.Label17.Text = "Razón Social:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(336, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(102, 34)
        Me.Label15.TabIndex = 355
        Me.Label15.Text = "Código Entidad:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(12, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(92, 26)
        Me.Label14.TabIndex = 353
        Me.Label14.Text = "Fecha Alta:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'c1DateEdit3
        '
        Me.c1DateEdit3.Calendar.MonthlyBoldedDates = New Date() {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.c1DateEdit3.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.c1DateEdit3.CustomFormat = "dd/MM/yyyy hh:mm:ss"
        Me.c1DateEdit3.DisableOnNoData = False
        Me.c1DateEdit3.EmptyAsNull = True
        Me.c1DateEdit3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1DateEdit3.FormatType = C1.Win.C1Input.FormatTypeEnum.DateLong
        Me.c1DateEdit3.Location = New System.Drawing.Point(109, 22)
        Me.c1DateEdit3.Name = "c1DateEdit3"
        Me.c1DateEdit3.Size = New System.Drawing.Size(110, 22)
        Me.c1DateEdit3.TabIndex = 350
        Me.c1DateEdit3.Tag = "IND:8|NBD:FechaAlta|VIN:HOY|USC:0"
        Me.c1DateEdit3.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.c1DateEdit3.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox27)
        Me.GroupBox2.Controls.Add(Me.TextBox10)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.TextBox24)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(16, 293)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1149, 51)
        Me.GroupBox2.TabIndex = 353
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Representante"
        '
        'TextBox27
        '
        Me.TextBox27.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox27.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox27.Location = New System.Drawing.Point(303, 18)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(201, 22)
        Me.TextBox27.TabIndex = 354
        Me.TextBox27.Tag = "IND:13|NBD:NombreRepresentante|USC:1"
        '
        'TextBox10
        '
        Me.TextBox10.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(613, 19)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(359, 22)
        Me.TextBox10.TabIndex = 360
        Me.TextBox10.Tag = "IND:14|NBD:ApellidosRepresentante|USC:1"
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(508, 21)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(99, 24)
        Me.Label31.TabIndex = 359
        Me.Label31.Text = "Apellidos:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox24
        '
        Me.TextBox24.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox24.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox24.Location = New System.Drawing.Point(109, 19)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(113, 22)
        Me.TextBox24.TabIndex = 357
        Me.TextBox24.Tag = "IND:12|NBD:DocumentoIdentidadRepresentante|USC:1"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(19, 17)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(85, 31)
        Me.Label29.TabIndex = 356
        Me.Label29.Text = "Documento Identidad:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(232, 19)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(65, 24)
        Me.Label33.TabIndex = 352
        Me.Label33.Text = "Nombre :"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CheckBox3)
        Me.GroupBox3.Controls.Add(Me.TextBox8)
        Me.GroupBox3.Controls.Add(Me.tsddPoblacion)
        Me.GroupBox3.Controls.Add(Me.CheckBox2)
        Me.GroupBox3.Controls.Add(Me.CheckBox1)
        Me.GroupBox3.Controls.Add(Me.TextBox16)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.TextBox17)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.TextBox5)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.TextBox1)
        Me.GroupBox3.Controls.Add(Me.TextBox14)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.TextBox13)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.TextBox12)
        Me.GroupBox3.Controls.Add(Me.TextBox4)
        Me.GroupBox3.Controls.Add(Me.TextBox2)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox3.Location = New System.Drawing.Point(19, 350)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1146, 199)
        Me.GroupBox3.TabIndex = 354
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Datos de Contacto"
        '
        'CheckBox3
        '
        Me.CheckBox3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox3.Location = New System.Drawing.Point(488, 158)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(182, 32)
        Me.CheckBox3.TabIndex = 362
        Me.CheckBox3.Tag = "IND:28|NBD:ComPorSMS"
        Me.CheckBox3.Text = "Comunicaciones por SMS:"
        Me.CheckBox3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox8
        '
        Me.TextBox8.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(610, 56)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(158, 22)
        Me.TextBox8.TabIndex = 344
        Me.TextBox8.Tag = "IND:20|NBD:Nacion"
        '
        'tsddPoblacion
        '
        Me.tsddPoblacion.AbrirAlPresionarTecla = False
        Me.tsddPoblacion.ColumnaEnlazada = Nothing
        Me.tsddPoblacion.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPoblaciones"
        Me.tsddPoblacion.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsddPoblacion.Location = New System.Drawing.Point(804, 23)
        Me.tsddPoblacion.MostrarValorEspecial = False
        Me.tsddPoblacion.Name = "tsddPoblacion"
        Me.tsddPoblacion.Rejilla = Nothing
        Me.tsddPoblacion.Size = New System.Drawing.Size(336, 22)
        Me.tsddPoblacion.TabIndex = 361
        Me.tsddPoblacion.Tag = "IND:17|NBD:Poblacion"
        Me.tsddPoblacion.ValorRealOculto = Nothing
        Me.tsddPoblacion.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'CheckBox2
        '
        Me.CheckBox2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox2.Location = New System.Drawing.Point(235, 158)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(243, 32)
        Me.CheckBox2.TabIndex = 360
        Me.CheckBox2.Tag = "IND:27|NBD:ComPorCorreoOrdinario"
        Me.CheckBox2.Text = "Comunicaciones por correo ordinario:"
        Me.CheckBox2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox1
        '
        Me.CheckBox1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox1.Location = New System.Drawing.Point(12, 158)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(217, 32)
        Me.CheckBox1.TabIndex = 359
        Me.CheckBox1.Tag = "IND:26|NBD:ComPorEmail"
        Me.CheckBox1.Text = "Comunicaciones por email"
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox16
        '
        Me.TextBox16.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox16.Location = New System.Drawing.Point(106, 58)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(188, 22)
        Me.TextBox16.TabIndex = 357
        Me.TextBox16.Tag = "IND:18|NBD:N-E:Comarca|USC:0|BCO:N"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(31, 56)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(69, 24)
        Me.Label22.TabIndex = 358
        Me.Label22.Text = "Comarca:"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(519, 92)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 24)
        Me.Label11.TabIndex = 356
        Me.Label11.Text = "Otro Tlf.:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox17
        '
        Me.TextBox17.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox17.Location = New System.Drawing.Point(106, 86)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(102, 22)
        Me.TextBox17.TabIndex = 355
        Me.TextBox17.Tag = "IND:21|NBD:TlfFijo"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(518, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 24)
        Me.Label4.TabIndex = 354
        Me.Label4.Text = "Email 2:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(610, 117)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(530, 22)
        Me.TextBox5.TabIndex = 353
        Me.TextBox5.Tag = "IND:25|NBD:email2"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(15, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 24)
        Me.Label3.TabIndex = 352
        Me.Label3.Text = "Email 1:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(107, 117)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(394, 22)
        Me.TextBox1.TabIndex = 351
        Me.TextBox1.Tag = "IND:24|NBD:email1"
        '
        'TextBox14
        '
        Me.TextBox14.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox14.Location = New System.Drawing.Point(343, 88)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(158, 22)
        Me.TextBox14.TabIndex = 350
        Me.TextBox14.Tag = "IND:22|NBD:TlfMovil"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(234, 92)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(73, 24)
        Me.Label20.TabIndex = 349
        Me.Label20.Text = "Tlf. Movil:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox13
        '
        Me.TextBox13.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(610, 88)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(158, 22)
        Me.TextBox13.TabIndex = 348
        Me.TextBox13.Tag = "IND:23|NBD:OtroTlf"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(15, 86)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(85, 24)
        Me.Label19.TabIndex = 347
        Me.Label19.Text = "Tlf. Fijo:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(518, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(90, 24)
        Me.Label18.TabIndex = 346
        Me.Label18.Text = "Codigo Postal:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox12
        '
        Me.TextBox12.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.Location = New System.Drawing.Point(610, 23)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(102, 22)
        Me.TextBox12.TabIndex = 345
        Me.TextBox12.Tag = "IND:16|NBD:CodigoPostal"
        '
        'TextBox4
        '
        Me.TextBox4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(399, 58)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(102, 22)
        Me.TextBox4.TabIndex = 342
        Me.TextBox4.Tag = "IND:19|NBD:Provincia"
        '
        'TextBox2
        '
        Me.TextBox2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(106, 26)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(394, 22)
        Me.TextBox2.TabIndex = 339
        Me.TextBox2.Tag = "IND:15|NBD:Direccion"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(324, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 24)
        Me.Label9.TabIndex = 343
        Me.Label9.Text = "Provincia:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(723, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 24)
        Me.Label8.TabIndex = 341
        Me.Label8.Text = "Población:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(15, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 24)
        Me.Label7.TabIndex = 340
        Me.Label7.Text = "Dirección:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(513, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(91, 24)
        Me.Label12.TabIndex = 338
        Me.Label12.Text = "Nación:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tsddPoblacionFinca
        '
        Me.tsddPoblacionFinca.AbrirAlPresionarTecla = True
        Me.tsddPoblacionFinca.ColumnaEnlazada = "Municipio"
        Me.tsddPoblacionFinca.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPoblaciones2"
        Me.tsddPoblacionFinca.Location = New System.Drawing.Point(10, 29)
        Me.tsddPoblacionFinca.MostrarValorEspecial = False
        Me.tsddPoblacionFinca.Name = "tsddPoblacionFinca"
        Me.tsddPoblacionFinca.Rejilla = Me.TsRejFincas
        Me.tsddPoblacionFinca.Size = New System.Drawing.Size(129, 20)
        Me.tsddPoblacionFinca.TabIndex = 355
        Me.tsddPoblacionFinca.Tag = Nothing
        Me.tsddPoblacionFinca.ValorRealOculto = Nothing
        Me.tsddPoblacionFinca.Visible = False
        Me.tsddPoblacionFinca.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.c1DateEdit3)
        Me.GroupBox4.Controls.Add(Me.TsDropDown6)
        Me.GroupBox4.Controls.Add(Me.TextBox26)
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.C1DateEdit1)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Location = New System.Drawing.Point(16, 231)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1149, 63)
        Me.GroupBox4.TabIndex = 356
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Alta / Baja"
        '
        'TsDropDown6
        '
        Me.TsDropDown6.AbrirAlPresionarTecla = True
        Me.TsDropDown6.ColumnaEnlazada = Nothing
        Me.TsDropDown6.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDEnumeraciones"
        Me.TsDropDown6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TsDropDown6.ForeColor = System.Drawing.Color.Red
        Me.TsDropDown6.Location = New System.Drawing.Point(478, 21)
        Me.TsDropDown6.MostrarValorEspecial = False
        Me.TsDropDown6.Name = "TsDropDown6"
        Me.TsDropDown6.Rejilla = Nothing
        Me.TsDropDown6.Size = New System.Drawing.Size(216, 22)
        Me.TsDropDown6.TabIndex = 368
        Me.TsDropDown6.Tag = "IND:10|NBD:N-E:CausaBaja|USC:0"
        Me.TsDropDown6.ValorRealOculto = Nothing
        Me.TsDropDown6.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'TextBox26
        '
        Me.TextBox26.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox26.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox26.ForeColor = System.Drawing.Color.Red
        Me.TextBox26.Location = New System.Drawing.Point(784, 21)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(359, 22)
        Me.TextBox26.TabIndex = 371
        Me.TextBox26.Tag = "IND:11|NBD:ObservacionesBaja|USC:0"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(675, 22)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(99, 24)
        Me.Label35.TabIndex = 370
        Me.Label35.Text = "Obs. Baja:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(421, 25)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(53, 18)
        Me.Label28.TabIndex = 369
        Me.Label28.Text = "Causa:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'C1DateEdit1
        '
        Me.C1DateEdit1.Calendar.MonthlyBoldedDates = New Date() {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.C1DateEdit1.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.C1DateEdit1.CustomFormat = "dd/MM/yyyy hh:mm:ss"
        Me.C1DateEdit1.DisableOnNoData = False
        Me.C1DateEdit1.EmptyAsNull = True
        Me.C1DateEdit1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit1.ForeColor = System.Drawing.Color.Red
        Me.C1DateEdit1.FormatType = C1.Win.C1Input.FormatTypeEnum.DateLong
        Me.C1DateEdit1.Location = New System.Drawing.Point(304, 21)
        Me.C1DateEdit1.Name = "C1DateEdit1"
        Me.C1DateEdit1.Size = New System.Drawing.Size(106, 22)
        Me.C1DateEdit1.TabIndex = 367
        Me.C1DateEdit1.Tag = "IND:9|NBD:FechaBaja|USC:0"
        Me.C1DateEdit1.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.C1DateEdit1.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(211, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 22)
        Me.Label1.TabIndex = 366
        Me.Label1.Text = "Fecha Baja:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(12, 626)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(112, 24)
        Me.Label38.TabIndex = 358
        Me.Label38.Text = "Miembro de:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbMiembroDe
        '
        Me.tbMiembroDe.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbMiembroDe.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMiembroDe.ForeColor = System.Drawing.Color.Red
        Me.tbMiembroDe.Location = New System.Drawing.Point(126, 626)
        Me.tbMiembroDe.Name = "tbMiembroDe"
        Me.tbMiembroDe.Size = New System.Drawing.Size(848, 22)
        Me.tbMiembroDe.TabIndex = 357
        Me.tbMiembroDe.Tag = "IND:51|NBD:N-E:Miembrode|USC:0|BCO:N"
        '
        'frmSocios
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(1325, 700)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(1351, 920)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.tbMiembroDe)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.tsddPoblacionFinca)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tsddPoblacionOrgano)
        Me.Controls.Add(Me.tsddMiembrode)
        Me.Controls.Add(Me.tsddCompuestopor)
        Me.Controls.Add(Me.tsddTiposInformacion)
        Me.Controls.Add(Me.TsDDHistorial)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.TsDDOrganosDirectivos)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Lineas)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Estado)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSocios"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "F2ESP:S"
        Me.Text = "Socios y Entidades"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.TsDDHistorial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TsRejHistorico, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TsDDOrganosDirectivos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsrejOrganosDirectivos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Lineas.ResumeLayout(False)
        Me.Datos_Financieros.ResumeLayout(False)
        Me.Datos_Financieros.PerformLayout()
        CType(Me.C1DateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TsDropDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TsDropDown4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Fincas.ResumeLayout(False)
        CType(Me.TsRejFincas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TiposInformacion.ResumeLayout(False)
        CType(Me.tsrejTiposInformacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RecibosPendientes.ResumeLayout(False)
        CType(Me.tsrejRecibosPendientes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OrganosDirectivos.ResumeLayout(False)
        Me.Compuesto_Por.ResumeLayout(False)
        CType(Me.TsrejCompuestoPor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Miembro_De.ResumeLayout(False)
        CType(Me.TsRejMiembroDe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Historial.ResumeLayout(False)
        Me.HistorialRecibos.ResumeLayout(False)
        CType(Me.tsrejHistorialRecibos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsddTiposInformacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsddCompuestopor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsddMiembrode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsddPoblacionOrgano, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TsDropDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTipoSocio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1DateEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.tsddPoblacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsddPoblacionFinca, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.TsDropDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
