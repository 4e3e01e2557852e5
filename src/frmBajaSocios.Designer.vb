<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBajaSocios
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Estado As System.Windows.Forms.Label

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBajaSocios))
        Me.Estado = New System.Windows.Forms.Label
        Me.FechaEfectoInicial = New C1.Win.C1Input.C1DateEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.FechaEfectoFinal = New C1.Win.C1Input.C1DateEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbFiltroAdicional = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Minimo = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.FechaBaja = New C1.Win.C1Input.C1DateEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.Lineas = New cablin.TsTabControl
        Me.Recibos = New System.Windows.Forms.TabPage
        Me.Label8 = New System.Windows.Forms.Label
        Me.neTotalImporte = New C1.Win.C1Input.C1NumericEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.neNumRecibos = New C1.Win.C1Input.C1NumericEdit
        Me.Label9 = New System.Windows.Forms.Label
        Me.neTotalEntidad = New C1.Win.C1Input.C1NumericEdit
        Me.btDesmarcarCE = New System.Windows.Forms.Button
        Me.btMarcarCE = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbBusqueda = New System.Windows.Forms.TextBox
        Me.TDRejilla = New cablin.TSRejilla
        CType(Me.FechaEfectoInicial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FechaEfectoFinal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Minimo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FechaBaja, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Lineas.SuspendLayout()
        Me.Recibos.SuspendLayout()
        CType(Me.neTotalImporte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.neNumRecibos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.neTotalEntidad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TDRejilla, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'FechaEfectoInicial
        '
        Me.FechaEfectoInicial.Calendar.MonthlyBoldedDates = New Date() {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.FechaEfectoInicial.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.FechaEfectoInicial.Calendar.UIStrings.Content = New String() {"&Clear:&Limpiar", "&Today:&Hoy"}
        Me.FechaEfectoInicial.CustomFormat = "dd/MM/yyyy"
        Me.FechaEfectoInicial.DisableOnNoData = False
        Me.FechaEfectoInicial.EmptyAsNull = True
        Me.FechaEfectoInicial.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaEfectoInicial.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.FechaEfectoInicial.Location = New System.Drawing.Point(185, 94)
        Me.FechaEfectoInicial.Name = "FechaEfectoInicial"
        Me.FechaEfectoInicial.Size = New System.Drawing.Size(139, 22)
        Me.FechaEfectoInicial.TabIndex = 306
        Me.FechaEfectoInicial.Tag = "IND:1|NBD:N-E:FechaInicial|USC:1|BCO:O"
        Me.FechaEfectoInicial.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(36, 98)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 28)
        Me.Label1.TabIndex = 304
        Me.Label1.Text = "Fecha Efecto Inicial:"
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
        Me.FechaEfectoFinal.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.FechaEfectoFinal.Location = New System.Drawing.Point(449, 98)
        Me.FechaEfectoFinal.Name = "FechaEfectoFinal"
        Me.FechaEfectoFinal.Size = New System.Drawing.Size(139, 22)
        Me.FechaEfectoFinal.TabIndex = 308
        Me.FechaEfectoFinal.Tag = "IND:2|NBD:N-E:FechaFinal|USC:1|BCO:O"
        Me.FechaEfectoFinal.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(323, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 28)
        Me.Label5.TabIndex = 307
        Me.Label5.Text = "Fecha Efecto Final:"
        '
        'tbFiltroAdicional
        '
        Me.tbFiltroAdicional.Location = New System.Drawing.Point(449, 134)
        Me.tbFiltroAdicional.Multiline = True
        Me.tbFiltroAdicional.Name = "tbFiltroAdicional"
        Me.tbFiltroAdicional.Size = New System.Drawing.Size(700, 24)
        Me.tbFiltroAdicional.TabIndex = 312
        Me.tbFiltroAdicional.Tag = "IND:5|NBD:N-E:FiltroAdicional|USC:1"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(330, 137)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(113, 16)
        Me.Label6.TabIndex = 313
        Me.Label6.Text = "Filtro Adicional:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Minimo
        '
        Me.Minimo.Location = New System.Drawing.Point(841, 96)
        Me.Minimo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Minimo.Name = "Minimo"
        Me.Minimo.Size = New System.Drawing.Size(54, 20)
        Me.Minimo.TabIndex = 361
        Me.Minimo.Tag = "IND:3|NBD:N-E:Minimo|USC:1"
        Me.Minimo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(604, 98)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(231, 28)
        Me.Label7.TabIndex = 362
        Me.Label7.Text = "Número Mínimo Periodos Pendientes:"
        '
        'FechaBaja
        '
        Me.FechaBaja.Calendar.MonthlyBoldedDates = New Date() {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.FechaBaja.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.FechaBaja.Calendar.UIStrings.Content = New String() {"&Clear:&Limpiar", "&Today:&Hoy"}
        Me.FechaBaja.CustomFormat = "dd/MM/yyyy"
        Me.FechaBaja.DisableOnNoData = False
        Me.FechaBaja.EmptyAsNull = True
        Me.FechaBaja.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaBaja.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.FechaBaja.Location = New System.Drawing.Point(185, 134)
        Me.FechaBaja.Name = "FechaBaja"
        Me.FechaBaja.Size = New System.Drawing.Size(139, 22)
        Me.FechaBaja.TabIndex = 364
        Me.FechaBaja.Tag = "IND:4|NBD:N-E:FechaBaja|USC:1|BCO:O"
        Me.FechaBaja.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(36, 134)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(153, 28)
        Me.Label2.TabIndex = 363
        Me.Label2.Text = "F. Baja Recibo y Socios:"
        '
        'Lineas
        '
        Me.Lineas.CausesValidation = False
        Me.Lineas.Controls.Add(Me.Recibos)
        Me.Lineas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lineas.Location = New System.Drawing.Point(20, 175)
        Me.Lineas.Name = "Lineas"
        Me.Lineas.SelectedIndex = 0
        Me.Lineas.Size = New System.Drawing.Size(1145, 543)
        Me.Lineas.TabIndex = 302
        Me.Lineas.TabStop = False
        '
        'Recibos
        '
        Me.Recibos.BackColor = System.Drawing.SystemColors.Control
        Me.Recibos.Controls.Add(Me.Label8)
        Me.Recibos.Controls.Add(Me.neTotalImporte)
        Me.Recibos.Controls.Add(Me.Label4)
        Me.Recibos.Controls.Add(Me.neNumRecibos)
        Me.Recibos.Controls.Add(Me.Label9)
        Me.Recibos.Controls.Add(Me.neTotalEntidad)
        Me.Recibos.Controls.Add(Me.btDesmarcarCE)
        Me.Recibos.Controls.Add(Me.btMarcarCE)
        Me.Recibos.Controls.Add(Me.Label3)
        Me.Recibos.Controls.Add(Me.tbBusqueda)
        Me.Recibos.Controls.Add(Me.TDRejilla)
        Me.Recibos.Location = New System.Drawing.Point(4, 22)
        Me.Recibos.Name = "Recibos"
        Me.Recibos.Size = New System.Drawing.Size(1137, 517)
        Me.Recibos.TabIndex = 18
        Me.Recibos.Text = "Entidades/socios a dar de baja"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(33, 432)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 13)
        Me.Label8.TabIndex = 420
        Me.Label8.Text = "Total Importe:"
        '
        'neTotalImporte
        '
        Me.neTotalImporte.CustomFormat = "#,##0.00"
        Me.neTotalImporte.DataType = GetType(Double)
        Me.neTotalImporte.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.neTotalImporte.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.neTotalImporte.Location = New System.Drawing.Point(134, 430)
        Me.neTotalImporte.Name = "neTotalImporte"
        Me.neTotalImporte.ReadOnly = True
        Me.neTotalImporte.Size = New System.Drawing.Size(81, 22)
        Me.neTotalImporte.TabIndex = 419
        Me.neTotalImporte.Tag = "IND:7|NBD:N-E:TotalImporte|BCO:N"
        Me.neTotalImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.neTotalImporte.Value = 0.0R
        Me.neTotalImporte.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(33, 402)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 418
        Me.Label4.Text = "Nº Recibos:"
        '
        'neNumRecibos
        '
        Me.neNumRecibos.CustomFormat = "#,##0"
        Me.neNumRecibos.DataType = GetType(Short)
        Me.neNumRecibos.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.neNumRecibos.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.neNumRecibos.Location = New System.Drawing.Point(134, 400)
        Me.neNumRecibos.Name = "neNumRecibos"
        Me.neNumRecibos.ReadOnly = True
        Me.neNumRecibos.Size = New System.Drawing.Size(81, 22)
        Me.neNumRecibos.TabIndex = 417
        Me.neNumRecibos.Tag = "IND:7|NBD:N-E:NumRecibos|BCO:N"
        Me.neNumRecibos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.neNumRecibos.Value = CType(0, Short)
        Me.neNumRecibos.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(33, 371)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 13)
        Me.Label9.TabIndex = 416
        Me.Label9.Text = "Nº de Socios:"
        '
        'neTotalEntidad
        '
        Me.neTotalEntidad.CustomFormat = "#,##0"
        Me.neTotalEntidad.DataType = GetType(Short)
        Me.neTotalEntidad.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.neTotalEntidad.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.neTotalEntidad.Location = New System.Drawing.Point(134, 369)
        Me.neTotalEntidad.Name = "neTotalEntidad"
        Me.neTotalEntidad.ReadOnly = True
        Me.neTotalEntidad.Size = New System.Drawing.Size(81, 22)
        Me.neTotalEntidad.TabIndex = 415
        Me.neTotalEntidad.Tag = "IND:6|NBD:N-E:TotalEntidades|BCO:N"
        Me.neTotalEntidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.neTotalEntidad.Value = CType(0, Short)
        Me.neTotalEntidad.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'btDesmarcarCE
        '
        Me.btDesmarcarCE.Location = New System.Drawing.Point(720, 433)
        Me.btDesmarcarCE.Name = "btDesmarcarCE"
        Me.btDesmarcarCE.Size = New System.Drawing.Size(180, 20)
        Me.btDesmarcarCE.TabIndex = 3
        Me.btDesmarcarCE.Text = "Desmarcar todos"
        Me.btDesmarcarCE.UseVisualStyleBackColor = True
        '
        'btMarcarCE
        '
        Me.btMarcarCE.Location = New System.Drawing.Point(524, 433)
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
        Me.Label3.Location = New System.Drawing.Point(33, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 16)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "Filtrar:"
        '
        'tbBusqueda
        '
        Me.tbBusqueda.BackColor = System.Drawing.SystemColors.Info
        Me.tbBusqueda.Location = New System.Drawing.Point(99, 12)
        Me.tbBusqueda.Name = "tbBusqueda"
        Me.tbBusqueda.Size = New System.Drawing.Size(1026, 20)
        Me.tbBusqueda.TabIndex = 51
        Me.tbBusqueda.Tag = "IND:5|NBD:N-E:Filtro|USC:1"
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
        Me.TDRejilla.Location = New System.Drawing.Point(15, 38)
        Me.TDRejilla.MarqueePersonalizado = False
        Me.TDRejilla.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.TDRejilla.Name = "TDRejilla"
        Me.TDRejilla.NoActualizarBD = False
        Me.TDRejilla.OptimizarFiltro = False
        Me.TDRejilla.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.TDRejilla.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.TDRejilla.PreviewInfo.ZoomFactor = 75
        Me.TDRejilla.PrimeraColumnaUsual = 0
        Me.TDRejilla.PrintInfo.PageSettings = CType(resources.GetObject("TDRejilla.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.TDRejilla.RecordSelectorWidth = 17
        Me.TDRejilla.RejillaFija = False
        Me.TDRejilla.RestriccionesAEliminar = Nothing
        Me.TDRejilla.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.TDRejilla.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.TDRejilla.RowHeight = 15
        Me.TDRejilla.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.TDRejilla.Size = New System.Drawing.Size(1113, 306)
        Me.TDRejilla.SoloLectura = False
        Me.TDRejilla.TabIndex = 50
        Me.TDRejilla.Text = "TsRejilla1"
        Me.TDRejilla.UltimaColumnaUsual = 5
        Me.TDRejilla.PropBag = resources.GetString("TDRejilla.PropBag")
        '
        'frmBajaSocios
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1177, 730)
        Me.ControlBox = False
        Me.Controls.Add(Me.FechaBaja)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Minimo)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.FechaEfectoFinal)
        Me.Controls.Add(Me.tbFiltroAdicional)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.FechaEfectoInicial)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Lineas)
        Me.Controls.Add(Me.Estado)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBajaSocios"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "APSB:S"
        Me.Text = "Bajas de socios"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.FechaEfectoInicial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FechaEfectoFinal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Minimo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FechaBaja, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Lineas.ResumeLayout(False)
        Me.Recibos.ResumeLayout(False)
        Me.Recibos.PerformLayout()
        CType(Me.neTotalImporte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.neNumRecibos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.neTotalEntidad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TDRejilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lineas As cablin.TsTabControl
    Friend WithEvents Recibos As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents tbBusqueda As System.Windows.Forms.TextBox
    Public WithEvents TDRejilla As cablin.TSRejilla
    Friend WithEvents btDesmarcarCE As System.Windows.Forms.Button
    Friend WithEvents btMarcarCE As System.Windows.Forms.Button
    Friend WithEvents FechaEfectoInicial As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FechaEfectoFinal As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbFiltroAdicional As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Minimo As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents FechaBaja As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents neTotalImporte As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents neNumRecibos As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents neTotalEntidad As C1.Win.C1Input.C1NumericEdit
End Class
