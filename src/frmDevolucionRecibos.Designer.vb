<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDevolucionRecibos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDevolucionRecibos))
        Me.Estado = New System.Windows.Forms.Label()
        Me.Lineas = New cablin.TsTabControl()
        Me.Recibos = New System.Windows.Forms.TabPage()
        Me.btDesmarcar = New System.Windows.Forms.Button()
        Me.btMarcar = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbBusqueda = New System.Windows.Forms.TextBox()
        Me.TDRejilla = New cablin.TSRejilla()
        Me.neNumeroRecibos = New C1.Win.C1Input.C1NumericEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.neTotalImporte = New C1.Win.C1Input.C1NumericEdit()
        Me.Lineas.SuspendLayout()
        Me.Recibos.SuspendLayout()
        CType(Me.TDRejilla, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.neNumeroRecibos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.neTotalImporte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Estado
        '
        Me.Estado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Estado.ForeColor = System.Drawing.Color.Red
        Me.Estado.Location = New System.Drawing.Point(16, 64)
        Me.Estado.Name = "Estado"
        Me.Estado.Size = New System.Drawing.Size(1217, 16)
        Me.Estado.TabIndex = 19
        Me.Estado.Text = "Estado:"
        '
        'Lineas
        '
        Me.Lineas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lineas.CausesValidation = False
        Me.Lineas.Controls.Add(Me.Recibos)
        Me.Lineas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lineas.Location = New System.Drawing.Point(16, 97)
        Me.Lineas.Name = "Lineas"
        Me.Lineas.SelectedIndex = 0
        Me.Lineas.Size = New System.Drawing.Size(1233, 401)
        Me.Lineas.TabIndex = 302
        Me.Lineas.TabStop = False
        '
        'Recibos
        '
        Me.Recibos.BackColor = System.Drawing.SystemColors.Control
        Me.Recibos.Controls.Add(Me.Label2)
        Me.Recibos.Controls.Add(Me.neTotalImporte)
        Me.Recibos.Controls.Add(Me.Label1)
        Me.Recibos.Controls.Add(Me.neNumeroRecibos)
        Me.Recibos.Controls.Add(Me.btDesmarcar)
        Me.Recibos.Controls.Add(Me.btMarcar)
        Me.Recibos.Controls.Add(Me.Label3)
        Me.Recibos.Controls.Add(Me.tbBusqueda)
        Me.Recibos.Controls.Add(Me.TDRejilla)
        Me.Recibos.Location = New System.Drawing.Point(4, 22)
        Me.Recibos.Name = "Recibos"
        Me.Recibos.Size = New System.Drawing.Size(1225, 375)
        Me.Recibos.TabIndex = 18
        Me.Recibos.Text = "Recibos a marcar como Devueltos"
        '
        'btDesmarcar
        '
        Me.btDesmarcar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btDesmarcar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDesmarcar.Location = New System.Drawing.Point(986, 333)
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
        Me.btMarcar.Location = New System.Drawing.Point(826, 333)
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
        Me.tbBusqueda.Size = New System.Drawing.Size(1096, 20)
        Me.tbBusqueda.TabIndex = 51
        Me.tbBusqueda.Tag = "IND:1|NBD:N-E:Filtro|USC:1"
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
        Me.TDRejilla.Size = New System.Drawing.Size(1201, 229)
        Me.TDRejilla.SoloLectura = False
        Me.TDRejilla.TabIndex = 50
        Me.TDRejilla.Text = "TsRejilla1"
        Me.TDRejilla.UltimaColumnaUsual = 9
        Me.TDRejilla.PropBag = resources.GetString("TDRejilla.PropBag")
        '
        'neNumeroRecibos
        '
        Me.neNumeroRecibos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.neNumeroRecibos.CustomFormat = "#,##0"
        Me.neNumeroRecibos.DataType = GetType(Short)
        Me.neNumeroRecibos.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.neNumeroRecibos.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.neNumeroRecibos.Location = New System.Drawing.Point(884, 295)
        Me.neNumeroRecibos.Name = "neNumeroRecibos"
        Me.neNumeroRecibos.ReadOnly = True
        Me.neNumeroRecibos.Size = New System.Drawing.Size(81, 22)
        Me.neNumeroRecibos.TabIndex = 423
        Me.neNumeroRecibos.Tag = "IND:1|NBD:N-E:NumeroRecibos|BCO:N"
        Me.neNumeroRecibos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.neNumeroRecibos.Value = CType(0, Short)
        Me.neNumeroRecibos.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(766, 298)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 13)
        Me.Label1.TabIndex = 424
        Me.Label1.Text = "Nº Recibos Devueltos:"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(983, 298)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 426
        Me.Label2.Text = "Importe:"
        '
        'neTotalImporte
        '
        Me.neTotalImporte.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.neTotalImporte.CustomFormat = "#,##0.00"
        Me.neTotalImporte.DataType = GetType(Double)
        Me.neTotalImporte.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.neTotalImporte.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.neTotalImporte.Location = New System.Drawing.Point(1034, 295)
        Me.neTotalImporte.Name = "neTotalImporte"
        Me.neTotalImporte.ReadOnly = True
        Me.neTotalImporte.Size = New System.Drawing.Size(91, 22)
        Me.neTotalImporte.TabIndex = 425
        Me.neTotalImporte.Tag = "IND:2|NBD:N-E:TotalImporte|BCO:N"
        Me.neTotalImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.neTotalImporte.Value = 0R
        Me.neTotalImporte.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'frmDevolucionRecibos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1252, 510)
        Me.ControlBox = False
        Me.Controls.Add(Me.Lineas)
        Me.Controls.Add(Me.Estado)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDevolucionRecibos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "APSB:S"
        Me.Text = "Devolución de Recibos"
        Me.Lineas.ResumeLayout(False)
        Me.Recibos.ResumeLayout(False)
        Me.Recibos.PerformLayout()
        CType(Me.TDRejilla, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.neNumeroRecibos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.neTotalImporte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Lineas As cablin.TsTabControl
    Friend WithEvents Recibos As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents tbBusqueda As System.Windows.Forms.TextBox
    Public WithEvents TDRejilla As cablin.TSRejilla
    Friend WithEvents btDesmarcar As System.Windows.Forms.Button
    Friend WithEvents btMarcar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents neTotalImporte As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents neNumeroRecibos As C1.Win.C1Input.C1NumericEdit
End Class
