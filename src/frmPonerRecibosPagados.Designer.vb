<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPonerRecibosPagados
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPonerRecibosPagados))
        Me.Estado = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.FechaInicio = New C1.Win.C1Input.C1DateEdit
        Me.Lineas = New cablin.TsTabControl
        Me.Recibos = New System.Windows.Forms.TabPage
        Me.btDesmarcar = New System.Windows.Forms.Button
        Me.btMarcar = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbBusqueda = New System.Windows.Forms.TextBox
        Me.TDRejilla = New cablin.TSRejilla
        Me.Fecha = New C1.Win.C1Input.C1DateEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.FechaFin = New C1.Win.C1Input.C1DateEdit
        Me.Label4 = New System.Windows.Forms.Label
        CType(Me.FechaInicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Lineas.SuspendLayout()
        Me.Recibos.SuspendLayout()
        CType(Me.TDRejilla, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fecha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FechaFin, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label2.Location = New System.Drawing.Point(17, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(181, 16)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Fecha Inicio Envío a Banco:"
        '
        'FechaInicio
        '
        Me.FechaInicio.Calendar.MonthlyBoldedDates = New Date() {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.FechaInicio.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.FechaInicio.Calendar.UIStrings.Content = New String() {"&Clear:&Limpiar", "&Today:&Hoy"}
        Me.FechaInicio.CustomFormat = "dd/MM/yyyy hh:mm:ss"
        Me.FechaInicio.DisableOnNoData = False
        Me.FechaInicio.EmptyAsNull = True
        Me.FechaInicio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaInicio.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.FechaInicio.Location = New System.Drawing.Point(192, 92)
        Me.FechaInicio.Name = "FechaInicio"
        Me.FechaInicio.Size = New System.Drawing.Size(139, 22)
        Me.FechaInicio.TabIndex = 301
        Me.FechaInicio.Tag = "IND:1|NBD:N-E:FechaIEB|USC:1"
        Me.FechaInicio.Value = New Date(CType(0, Long))
        Me.FechaInicio.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Lineas
        '
        Me.Lineas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lineas.CausesValidation = False
        Me.Lineas.Controls.Add(Me.Recibos)
        Me.Lineas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lineas.Location = New System.Drawing.Point(16, 201)
        Me.Lineas.Name = "Lineas"
        Me.Lineas.SelectedIndex = 0
        Me.Lineas.Size = New System.Drawing.Size(1145, 418)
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
        Me.Recibos.Size = New System.Drawing.Size(1137, 392)
        Me.Recibos.TabIndex = 18
        Me.Recibos.Text = "Recibos a marcar como Pagados"
        '
        'btDesmarcar
        '
        Me.btDesmarcar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btDesmarcar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDesmarcar.Location = New System.Drawing.Point(986, 350)
        Me.btDesmarcar.Name = "btDesmarcar"
        Me.btDesmarcar.Size = New System.Drawing.Size(139, 29)
        Me.btDesmarcar.TabIndex = 422
        Me.btDesmarcar.Text = "&Desmarcar Todos "
        Me.btDesmarcar.UseVisualStyleBackColor = True
        '
        'btMarcar
        '
        Me.btMarcar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btMarcar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btMarcar.Location = New System.Drawing.Point(826, 350)
        Me.btMarcar.Name = "btMarcar"
        Me.btMarcar.Size = New System.Drawing.Size(139, 29)
        Me.btMarcar.TabIndex = 421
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
        Me.tbBusqueda.Tag = "IND:2|NBD:N-E:Filtro|USC:1"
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
        Me.TDRejilla.Size = New System.Drawing.Size(1113, 286)
        Me.TDRejilla.SoloLectura = False
        Me.TDRejilla.TabIndex = 50
        Me.TDRejilla.Text = "TsRejilla1"
        Me.TDRejilla.UltimaColumnaUsual = 6
        Me.TDRejilla.PropBag = resources.GetString("TDRejilla.PropBag")
        '
        'Fecha
        '
        Me.Fecha.Calendar.MonthlyBoldedDates = New Date() {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.Fecha.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.Fecha.Calendar.UIStrings.Content = New String() {"&Clear:&Limpiar", "&Today:&Hoy"}
        Me.Fecha.CustomFormat = "dd/MM/yyyy hh:mm:ss"
        Me.Fecha.DisableOnNoData = False
        Me.Fecha.EmptyAsNull = True
        Me.Fecha.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fecha.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.Fecha.Location = New System.Drawing.Point(192, 129)
        Me.Fecha.Name = "Fecha"
        Me.Fecha.Size = New System.Drawing.Size(139, 22)
        Me.Fecha.TabIndex = 304
        Me.Fecha.Tag = "IND:3|NBD:N-E:Fecha|USC:1"
        Me.Fecha.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.Fecha.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(100, 129)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 16)
        Me.Label1.TabIndex = 303
        Me.Label1.Text = "Fecha Pago:"
        '
        'FechaFin
        '
        Me.FechaFin.Calendar.MonthlyBoldedDates = New Date() {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.FechaFin.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.FechaFin.Calendar.UIStrings.Content = New String() {"&Clear:&Limpiar", "&Today:&Hoy"}
        Me.FechaFin.CustomFormat = "dd/MM/yyyy hh:mm:ss"
        Me.FechaFin.DisableOnNoData = False
        Me.FechaFin.EmptyAsNull = True
        Me.FechaFin.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaFin.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.FechaFin.Location = New System.Drawing.Point(516, 92)
        Me.FechaFin.Name = "FechaFin"
        Me.FechaFin.Size = New System.Drawing.Size(136, 22)
        Me.FechaFin.TabIndex = 306
        Me.FechaFin.Tag = "IND:2|NBD:N-E:FechaFEB|USC:1"
        Me.FechaFin.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.FechaFin.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(346, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(173, 16)
        Me.Label4.TabIndex = 305
        Me.Label4.Text = "Fecha Fin Envío a Banco:"
        '
        'frmPonerRecibosPagados
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1177, 631)
        Me.ControlBox = False
        Me.Controls.Add(Me.FechaFin)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Fecha)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Lineas)
        Me.Controls.Add(Me.FechaInicio)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Estado)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPonerRecibosPagados"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "APSB:S"
        Me.Text = "Recibos enviados a banco y aún no puestos como pagados"
        CType(Me.FechaInicio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Lineas.ResumeLayout(False)
        Me.Recibos.ResumeLayout(False)
        Me.Recibos.PerformLayout()
        CType(Me.TDRejilla, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fecha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FechaFin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FechaInicio As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Lineas As cablin.TsTabControl
    Friend WithEvents Recibos As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents tbBusqueda As System.Windows.Forms.TextBox
    Public WithEvents TDRejilla As cablin.TSRejilla
    Friend WithEvents btDesmarcar As System.Windows.Forms.Button
    Friend WithEvents btMarcar As System.Windows.Forms.Button
    Friend WithEvents Fecha As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FechaFin As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
