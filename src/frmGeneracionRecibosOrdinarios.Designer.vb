<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGeneracionRecibosOrdinarios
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Estado As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Periodo As cablin.tsDropDown
    Friend WithEvents FechaEfecto As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Lineas As cablin.TsTabControl
    Friend WithEvents Recibos As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents tbBusqueda As System.Windows.Forms.TextBox
    Public WithEvents TDRejilla As cablin.TSRejilla
    Public WithEvents tbSocio As System.Windows.Forms.TextBox
    Friend WithEvents lbSocio As System.Windows.Forms.Label
    Friend WithEvents btDesmarcar As System.Windows.Forms.Button
    Friend WithEvents btMarcar As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGeneracionRecibosOrdinarios))
        Me.Estado = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FechaEfecto = New C1.Win.C1Input.C1DateEdit()
        Me.tbSocio = New System.Windows.Forms.TextBox()
        Me.lbSocio = New System.Windows.Forms.Label()
        Me.Lineas = New cablin.TsTabControl()
        Me.Recibos = New System.Windows.Forms.TabPage()
        Me.btDesmarcar = New System.Windows.Forms.Button()
        Me.btMarcar = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbBusqueda = New System.Windows.Forms.TextBox()
        Me.TDRejilla = New cablin.TSRejilla()
        Me.Periodo = New cablin.tsDropDown()
        CType(Me.FechaEfecto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Lineas.SuspendLayout()
        Me.Recibos.SuspendLayout()
        CType(Me.TDRejilla, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Periodo, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(29, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 16)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Periodo:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(255, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 16)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Fecha Efecto:"
        '
        'FechaEfecto
        '
        Me.FechaEfecto.Calendar.MonthlyBoldedDates = New Date() {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.FechaEfecto.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.FechaEfecto.Calendar.UIStrings.Content = New String() {"&Clear:&Limpiar", "&Today:&Hoy"}
        Me.FechaEfecto.CustomFormat = "dd/MM/yyyy hh:mm:ss"
        Me.FechaEfecto.DisableOnNoData = False
        Me.FechaEfecto.EmptyAsNull = True
        Me.FechaEfecto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaEfecto.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.FechaEfecto.Location = New System.Drawing.Point(359, 93)
        Me.FechaEfecto.Name = "FechaEfecto"
        Me.FechaEfecto.Size = New System.Drawing.Size(139, 22)
        Me.FechaEfecto.TabIndex = 301
        Me.FechaEfecto.Tag = "IND:2|NBD:N-E:Fecha|USC:1"
        Me.FechaEfecto.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.FechaEfecto.VisibleButtons = CType(2, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'tbSocio
        '
        Me.tbSocio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbSocio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSocio.Location = New System.Drawing.Point(575, 94)
        Me.tbSocio.Name = "tbSocio"
        Me.tbSocio.Size = New System.Drawing.Size(427, 22)
        Me.tbSocio.TabIndex = 359
        Me.tbSocio.Tag = "IND:3|NBD:N-E:RazonSocial|USC:1|BCO:N"
        Me.tbSocio.Visible = False
        '
        'lbSocio
        '
        Me.lbSocio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSocio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbSocio.Location = New System.Drawing.Point(504, 99)
        Me.lbSocio.Name = "lbSocio"
        Me.lbSocio.Size = New System.Drawing.Size(68, 24)
        Me.lbSocio.TabIndex = 358
        Me.lbSocio.Text = "Socio:"
        Me.lbSocio.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbSocio.Visible = False
        '
        'Lineas
        '
        Me.Lineas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lineas.CausesValidation = False
        Me.Lineas.Controls.Add(Me.Recibos)
        Me.Lineas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lineas.Location = New System.Drawing.Point(16, 135)
        Me.Lineas.Name = "Lineas"
        Me.Lineas.SelectedIndex = 0
        Me.Lineas.Size = New System.Drawing.Size(1145, 354)
        Me.Lineas.TabIndex = 302
        Me.Lineas.TabStop = False
        '
        'Recibos
        '
        Me.Recibos.BackColor = System.Drawing.SystemColors.Control
        Me.Recibos.Controls.Add(Me.btDesmarcar)
        Me.Recibos.Controls.Add(Me.btMarcar)
        Me.Recibos.Controls.Add(Me.Label3)
        Me.Recibos.Controls.Add(Me.tbBusqueda)
        Me.Recibos.Controls.Add(Me.TDRejilla)
        Me.Recibos.Location = New System.Drawing.Point(4, 22)
        Me.Recibos.Name = "Recibos"
        Me.Recibos.Size = New System.Drawing.Size(1137, 328)
        Me.Recibos.TabIndex = 18
        Me.Recibos.Text = "Recibos a Generar"
        '
        'btDesmarcar
        '
        Me.btDesmarcar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btDesmarcar.Enabled = False
        Me.btDesmarcar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDesmarcar.Location = New System.Drawing.Point(986, 284)
        Me.btDesmarcar.Name = "btDesmarcar"
        Me.btDesmarcar.Size = New System.Drawing.Size(139, 29)
        Me.btDesmarcar.TabIndex = 420
        Me.btDesmarcar.Text = "&Desmarcar Todos "
        Me.btDesmarcar.UseVisualStyleBackColor = True
        '
        'btMarcar
        '
        Me.btMarcar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btMarcar.Enabled = False
        Me.btMarcar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btMarcar.Location = New System.Drawing.Point(826, 284)
        Me.btMarcar.Name = "btMarcar"
        Me.btMarcar.Size = New System.Drawing.Size(139, 29)
        Me.btMarcar.TabIndex = 419
        Me.btMarcar.Text = "&Marcar Todos"
        Me.btMarcar.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(33, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 16)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "Filtrar:"
        '
        'tbBusqueda
        '
        Me.tbBusqueda.BackColor = System.Drawing.SystemColors.Info
        Me.tbBusqueda.Location = New System.Drawing.Point(99, 13)
        Me.tbBusqueda.Name = "tbBusqueda"
        Me.tbBusqueda.Size = New System.Drawing.Size(1026, 20)
        Me.tbBusqueda.TabIndex = 51
        '
        'TDRejilla
        '
        Me.TDRejilla.AlternatingRows = True
        Me.TDRejilla.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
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
        Me.TDRejilla.Location = New System.Drawing.Point(12, 49)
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
        Me.TDRejilla.Size = New System.Drawing.Size(1113, 217)
        Me.TDRejilla.SoloLectura = False
        Me.TDRejilla.TabIndex = 50
        Me.TDRejilla.Text = "TsRejilla1"
        Me.TDRejilla.UltimaColumnaUsual = 7
        Me.TDRejilla.PropBag = resources.GetString("TDRejilla.PropBag")
        '
        'Periodo
        '
        Me.Periodo.AbrirAlPresionarTecla = False
        Me.Periodo.ColumnaEnlazada = Nothing
        Me.Periodo.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPeriodo"
        Me.Periodo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Periodo.Location = New System.Drawing.Point(87, 93)
        Me.Periodo.MostrarValorEspecial = False
        Me.Periodo.Name = "Periodo"
        Me.Periodo.Rejilla = Nothing
        Me.Periodo.Size = New System.Drawing.Size(139, 22)
        Me.Periodo.TabIndex = 274
        Me.Periodo.Tag = "IND:1|NBD:N-E:Periodo|USC:1"
        Me.Periodo.ValorRealOculto = Nothing
        Me.Periodo.VisibleButtons = CType(2, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'frmGeneracionRecibosOrdinarios
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1177, 519)
        Me.ControlBox = False
        Me.Controls.Add(Me.tbSocio)
        Me.Controls.Add(Me.lbSocio)
        Me.Controls.Add(Me.Lineas)
        Me.Controls.Add(Me.FechaEfecto)
        Me.Controls.Add(Me.Periodo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Estado)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGeneracionRecibosOrdinarios"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "APSB:S"
        Me.Text = "Generación de recibos de cuota ordinarios"
        CType(Me.FechaEfecto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Lineas.ResumeLayout(False)
        Me.Recibos.ResumeLayout(False)
        Me.Recibos.PerformLayout()
        CType(Me.TDRejilla, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Periodo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
