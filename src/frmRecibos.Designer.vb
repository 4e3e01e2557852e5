<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecibos
    Inherits cablin.tsFormulario

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecibos))
        Me.Estado = New System.Windows.Forms.Label()
        Me.CodigoRecibo = New cablin.tsDropDown()
        Me.lCodigoRecibo = New System.Windows.Forms.Label()
        Me.FechaEmision = New C1.Win.C1Input.C1DateEdit()
        Me.lFechaEmision = New System.Windows.Forms.Label()
        Me.Periodo = New System.Windows.Forms.TextBox()
        Me.lPeriodo = New System.Windows.Forms.Label()
        Me.CodigoEntidad = New System.Windows.Forms.TextBox()
        Me.lCodigoEntidad = New System.Windows.Forms.Label()
        Me.RazonSocial = New System.Windows.Forms.TextBox()
        Me.DocumentoIdentidad = New System.Windows.Forms.TextBox()
        Me.lDocumentoIdentidad = New System.Windows.Forms.Label()
        Me.Concepto = New System.Windows.Forms.TextBox()
        Me.lConcepto = New System.Windows.Forms.Label()
        Me.Importe = New C1.Win.C1Input.C1NumericEdit()
        Me.lImporte = New System.Windows.Forms.Label()
        Me.FormaPago = New System.Windows.Forms.TextBox()
        Me.lFormaPago = New System.Windows.Forms.Label()
        Me.UltimoMovimiento = New System.Windows.Forms.TextBox()
        Me.lUltimoMovimiento = New System.Windows.Forms.Label()
        Me.FechaPago = New C1.Win.C1Input.C1DateEdit()
        Me.lFechaPago = New System.Windows.Forms.Label()
        Me.FechaAnulacion = New C1.Win.C1Input.C1DateEdit()
        Me.lFechaAnulacion = New System.Windows.Forms.Label()
        Me.Movimientos = New System.Windows.Forms.TabPage()
        Me.tsrejMovimientos = New cablin.TSRejilla()
        Me.Lineas = New cablin.TsTabControl()
        CType(Me.CodigoRecibo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FechaEmision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Importe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FechaPago, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FechaAnulacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Movimientos.SuspendLayout()
        CType(Me.tsrejMovimientos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Lineas.SuspendLayout()
        Me.SuspendLayout()
        '
        'Estado
        '
        Me.Estado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Estado.ForeColor = System.Drawing.Color.Red
        Me.Estado.Location = New System.Drawing.Point(12, 52)
        Me.Estado.Name = "Estado"
        Me.Estado.Size = New System.Drawing.Size(871, 16)
        Me.Estado.Text = "Estado:"
        '
        'CodigoRecibo
        '
        Me.CodigoRecibo.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDRecibos"
        Me.CodigoRecibo.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.CodigoRecibo.Location = New System.Drawing.Point(110, 83)
        Me.CodigoRecibo.Name = "CodigoRecibo"
        Me.CodigoRecibo.Size = New System.Drawing.Size(130, 22)
        Me.CodigoRecibo.TabIndex = 0
        Me.CodigoRecibo.Tag = "IND:1|NBD:CodigoRecibo|CIN:S"
        '
        'lCodigoRecibo
        '
        Me.lCodigoRecibo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lCodigoRecibo.Location = New System.Drawing.Point(10, 86)
        Me.lCodigoRecibo.Name = "lCodigoRecibo"
        Me.lCodigoRecibo.Size = New System.Drawing.Size(96, 16)
        Me.lCodigoRecibo.Text = "Recibo:"
        Me.lCodigoRecibo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FechaEmision
        '
        Me.FechaEmision.EmptyAsNull = True
        Me.FechaEmision.FormatType = C1.Win.C1Input.FormatTypeEnum.DateLong
        Me.FechaEmision.Location = New System.Drawing.Point(340, 83)
        Me.FechaEmision.Name = "FechaEmision"
        Me.FechaEmision.Size = New System.Drawing.Size(110, 22)
        Me.FechaEmision.TabIndex = 1
        Me.FechaEmision.Tag = "IND:2|NBD:FechaEmision"
        '
        'lFechaEmision
        '
        Me.lFechaEmision.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lFechaEmision.Location = New System.Drawing.Point(240, 86)
        Me.lFechaEmision.Name = "lFechaEmision"
        Me.lFechaEmision.Size = New System.Drawing.Size(96, 16)
        Me.lFechaEmision.Text = "Emisión:"
        Me.lFechaEmision.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Periodo
        '
        Me.Periodo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Periodo.ReadOnly = True
        Me.Periodo.Location = New System.Drawing.Point(540, 83)
        Me.Periodo.Name = "Periodo"
        Me.Periodo.Size = New System.Drawing.Size(60, 22)
        Me.Periodo.TabIndex = 2
        Me.Periodo.Tag = "IND:3|NBD:Periodo"
        '
        'lPeriodo
        '
        Me.lPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lPeriodo.Location = New System.Drawing.Point(440, 86)
        Me.lPeriodo.Name = "lPeriodo"
        Me.lPeriodo.Size = New System.Drawing.Size(96, 16)
        Me.lPeriodo.Text = "Periodo:"
        Me.lPeriodo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CodigoEntidad
        '
        Me.CodigoEntidad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodigoEntidad.ReadOnly = True
        Me.CodigoEntidad.Location = New System.Drawing.Point(110, 111)
        Me.CodigoEntidad.Name = "CodigoEntidad"
        Me.CodigoEntidad.Size = New System.Drawing.Size(90, 22)
        Me.CodigoEntidad.TabIndex = 3
        Me.CodigoEntidad.Tag = "IND:4|NBD:CodigoEntidad"
        '
        'lCodigoEntidad
        '
        Me.lCodigoEntidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lCodigoEntidad.Location = New System.Drawing.Point(10, 114)
        Me.lCodigoEntidad.Name = "lCodigoEntidad"
        Me.lCodigoEntidad.Size = New System.Drawing.Size(96, 16)
        Me.lCodigoEntidad.Text = "Entidad:"
        Me.lCodigoEntidad.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RazonSocial
        '
        Me.RazonSocial.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RazonSocial.ReadOnly = True
        Me.RazonSocial.Location = New System.Drawing.Point(205, 111)
        Me.RazonSocial.Name = "RazonSocial"
        Me.RazonSocial.Size = New System.Drawing.Size(395, 22)
        Me.RazonSocial.TabIndex = 4
        Me.RazonSocial.Tag = "IND:5|NBD:RazonSocial"
        '
        'DocumentoIdentidad
        '
        Me.DocumentoIdentidad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.DocumentoIdentidad.ReadOnly = True
        Me.DocumentoIdentidad.Location = New System.Drawing.Point(700, 111)
        Me.DocumentoIdentidad.Name = "DocumentoIdentidad"
        Me.DocumentoIdentidad.Size = New System.Drawing.Size(130, 22)
        Me.DocumentoIdentidad.TabIndex = 5
        Me.DocumentoIdentidad.Tag = "IND:6|NBD:DocumentoIdentidad"
        '
        'lDocumentoIdentidad
        '
        Me.lDocumentoIdentidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lDocumentoIdentidad.Location = New System.Drawing.Point(600, 114)
        Me.lDocumentoIdentidad.Name = "lDocumentoIdentidad"
        Me.lDocumentoIdentidad.Size = New System.Drawing.Size(96, 16)
        Me.lDocumentoIdentidad.Text = "Documento:"
        Me.lDocumentoIdentidad.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Concepto
        '
        Me.Concepto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Concepto.Location = New System.Drawing.Point(110, 139)
        Me.Concepto.Name = "Concepto"
        Me.Concepto.Size = New System.Drawing.Size(490, 22)
        Me.Concepto.TabIndex = 6
        Me.Concepto.Tag = "IND:7|NBD:Concepto"
        '
        'lConcepto
        '
        Me.lConcepto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lConcepto.Location = New System.Drawing.Point(10, 142)
        Me.lConcepto.Name = "lConcepto"
        Me.lConcepto.Size = New System.Drawing.Size(96, 16)
        Me.lConcepto.Text = "Concepto:"
        Me.lConcepto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Importe
        '
        Me.Importe.DataType = GetType(Decimal)
        Me.Importe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Importe.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        Me.Importe.Location = New System.Drawing.Point(700, 139)
        Me.Importe.Name = "Importe"
        Me.Importe.Size = New System.Drawing.Size(130, 22)
        Me.Importe.TabIndex = 7
        Me.Importe.Tag = "IND:8|NBD:Importe"
        '
        'lImporte
        '
        Me.lImporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lImporte.Location = New System.Drawing.Point(600, 142)
        Me.lImporte.Name = "lImporte"
        Me.lImporte.Size = New System.Drawing.Size(96, 16)
        Me.lImporte.Text = "Importe:"
        Me.lImporte.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FormaPago
        '
        Me.FormaPago.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FormaPago.ReadOnly = True
        Me.FormaPago.Location = New System.Drawing.Point(110, 167)
        Me.FormaPago.Name = "FormaPago"
        Me.FormaPago.Size = New System.Drawing.Size(270, 22)
        Me.FormaPago.TabIndex = 8
        Me.FormaPago.Tag = "IND:9|NBD:N-E:FormaPago|USC:0"
        '
        'lFormaPago
        '
        Me.lFormaPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lFormaPago.Location = New System.Drawing.Point(10, 170)
        Me.lFormaPago.Name = "lFormaPago"
        Me.lFormaPago.Size = New System.Drawing.Size(96, 16)
        Me.lFormaPago.Text = "Forma de pago:"
        Me.lFormaPago.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'UltimoMovimiento
        '
        Me.UltimoMovimiento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.UltimoMovimiento.ReadOnly = True
        Me.UltimoMovimiento.Location = New System.Drawing.Point(480, 167)
        Me.UltimoMovimiento.Name = "UltimoMovimiento"
        Me.UltimoMovimiento.Size = New System.Drawing.Size(350, 22)
        Me.UltimoMovimiento.TabIndex = 9
        Me.UltimoMovimiento.Tag = "IND:10|NBD:N-E:UltimoMovimientoEconomico|USC:0"
        '
        'lUltimoMovimiento
        '
        Me.lUltimoMovimiento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lUltimoMovimiento.Location = New System.Drawing.Point(380, 170)
        Me.lUltimoMovimiento.Name = "lUltimoMovimiento"
        Me.lUltimoMovimiento.Size = New System.Drawing.Size(96, 16)
        Me.lUltimoMovimiento.Text = "Último mov.:"
        Me.lUltimoMovimiento.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FechaPago
        '
        Me.FechaPago.EmptyAsNull = True
        Me.FechaPago.FormatType = C1.Win.C1Input.FormatTypeEnum.DateLong
        Me.FechaPago.Location = New System.Drawing.Point(110, 195)
        Me.FechaPago.Name = "FechaPago"
        Me.FechaPago.Size = New System.Drawing.Size(110, 22)
        Me.FechaPago.TabIndex = 10
        Me.FechaPago.Tag = "IND:11|NBD:FechaPago"
        '
        'lFechaPago
        '
        Me.lFechaPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lFechaPago.Location = New System.Drawing.Point(10, 198)
        Me.lFechaPago.Name = "lFechaPago"
        Me.lFechaPago.Size = New System.Drawing.Size(96, 16)
        Me.lFechaPago.Text = "Pagado:"
        Me.lFechaPago.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FechaAnulacion
        '
        Me.FechaAnulacion.EmptyAsNull = True
        Me.FechaAnulacion.FormatType = C1.Win.C1Input.FormatTypeEnum.DateLong
        Me.FechaAnulacion.Location = New System.Drawing.Point(340, 195)
        Me.FechaAnulacion.Name = "FechaAnulacion"
        Me.FechaAnulacion.Size = New System.Drawing.Size(110, 22)
        Me.FechaAnulacion.TabIndex = 11
        Me.FechaAnulacion.Tag = "IND:12|NBD:FechaAnulacion"
        '
        'lFechaAnulacion
        '
        Me.lFechaAnulacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lFechaAnulacion.Location = New System.Drawing.Point(240, 198)
        Me.lFechaAnulacion.Name = "lFechaAnulacion"
        Me.lFechaAnulacion.Size = New System.Drawing.Size(96, 16)
        Me.lFechaAnulacion.Text = "Anulado:"
        Me.lFechaAnulacion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Movimientos
        '
        Me.Movimientos.BackColor = System.Drawing.SystemColors.Control
        Me.Movimientos.Controls.Add(Me.tsrejMovimientos)
        Me.Movimientos.Name = "Movimientos"
        Me.Movimientos.Text = "Movimientos"
        '
        'tsrejMovimientos
        '
        Me.tsrejMovimientos.AllowAddNew = False
        Me.tsrejMovimientos.AllowDelete = False
        Me.tsrejMovimientos.CadenaOrder = "ORDER BY idmovimiento"
        Me.tsrejMovimientos.CadenaSQL = resources.GetString("tsrejMovimientos.CadenaSQL")
        Me.tsrejMovimientos.CampoIndiceConstruyeComando = "idmovimiento"
        Me.tsrejMovimientos.Caption = "Movimientos del recibo"
        Me.tsrejMovimientos.DescripcionLinea = "movimientos"
        Me.tsrejMovimientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tsrejMovimientos.Name = "tsrejMovimientos"
        Me.tsrejMovimientos.RestriccionesAEliminar = "movimientos"
        Me.tsrejMovimientos.SoloLectura = True
        Me.tsrejMovimientos.TabIndex = 20
        Me.tsrejMovimientos.Tag = "IND:13|LIN:movimientosrecibos|CREL:CodigoRecibo|CREC:CodigoRecibo"
        Me.tsrejMovimientos.PropBag = resources.GetString("tsrejMovimientos.PropBag")
        '
        'Lineas
        '
        Me.Lineas.CausesValidation = False
        Me.Lineas.Controls.Add(Me.Movimientos)
        Me.Lineas.Location = New System.Drawing.Point(15, 230)
        Me.Lineas.Name = "Lineas"
        Me.Lineas.SelectedIndex = 0
        Me.Lineas.Size = New System.Drawing.Size(1000, 400)
        Me.Lineas.TabIndex = 19
        Me.Lineas.TabStop = False
        '
        'frmRecibos
        '
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1040, 650)
        Me.ControlBox = False
        Me.Controls.Add(Me.Estado)
        Me.Controls.Add(Me.CodigoRecibo)
        Me.Controls.Add(Me.lCodigoRecibo)
        Me.Controls.Add(Me.FechaEmision)
        Me.Controls.Add(Me.lFechaEmision)
        Me.Controls.Add(Me.Periodo)
        Me.Controls.Add(Me.lPeriodo)
        Me.Controls.Add(Me.CodigoEntidad)
        Me.Controls.Add(Me.lCodigoEntidad)
        Me.Controls.Add(Me.RazonSocial)
        Me.Controls.Add(Me.DocumentoIdentidad)
        Me.Controls.Add(Me.lDocumentoIdentidad)
        Me.Controls.Add(Me.Concepto)
        Me.Controls.Add(Me.lConcepto)
        Me.Controls.Add(Me.Importe)
        Me.Controls.Add(Me.lImporte)
        Me.Controls.Add(Me.FormaPago)
        Me.Controls.Add(Me.lFormaPago)
        Me.Controls.Add(Me.UltimoMovimiento)
        Me.Controls.Add(Me.lUltimoMovimiento)
        Me.Controls.Add(Me.FechaPago)
        Me.Controls.Add(Me.lFechaPago)
        Me.Controls.Add(Me.FechaAnulacion)
        Me.Controls.Add(Me.lFechaAnulacion)
        Me.Controls.Add(Me.Lineas)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRecibos"
        Me.ShowInTaskbar = False
        Me.Text = "Recibos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.CodigoRecibo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FechaEmision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Importe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FechaPago, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FechaAnulacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Movimientos.ResumeLayout(False)
        CType(Me.tsrejMovimientos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Lineas.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Estado As System.Windows.Forms.Label
    Friend WithEvents CodigoRecibo As cablin.tsDropDown
    Friend WithEvents lCodigoRecibo As System.Windows.Forms.Label
    Friend WithEvents FechaEmision As C1.Win.C1Input.C1DateEdit
    Friend WithEvents lFechaEmision As System.Windows.Forms.Label
    Friend WithEvents Periodo As System.Windows.Forms.TextBox
    Friend WithEvents lPeriodo As System.Windows.Forms.Label
    Friend WithEvents CodigoEntidad As System.Windows.Forms.TextBox
    Friend WithEvents lCodigoEntidad As System.Windows.Forms.Label
    Friend WithEvents RazonSocial As System.Windows.Forms.TextBox
    Friend WithEvents DocumentoIdentidad As System.Windows.Forms.TextBox
    Friend WithEvents lDocumentoIdentidad As System.Windows.Forms.Label
    Friend WithEvents Concepto As System.Windows.Forms.TextBox
    Friend WithEvents lConcepto As System.Windows.Forms.Label
    Friend WithEvents Importe As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lImporte As System.Windows.Forms.Label
    Friend WithEvents FormaPago As System.Windows.Forms.TextBox
    Friend WithEvents lFormaPago As System.Windows.Forms.Label
    Friend WithEvents UltimoMovimiento As System.Windows.Forms.TextBox
    Friend WithEvents lUltimoMovimiento As System.Windows.Forms.Label
    Friend WithEvents FechaPago As C1.Win.C1Input.C1DateEdit
    Friend WithEvents lFechaPago As System.Windows.Forms.Label
    Friend WithEvents FechaAnulacion As C1.Win.C1Input.C1DateEdit
    Friend WithEvents lFechaAnulacion As System.Windows.Forms.Label
    Friend WithEvents Movimientos As System.Windows.Forms.TabPage
    Friend WithEvents tsrejMovimientos As cablin.TSRejilla
    Friend WithEvents Lineas As cablin.TsTabControl

End Class
