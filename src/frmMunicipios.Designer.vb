<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMunicipios
    Inherits cablin.tsFormulario

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMunicipios))
        Me.Label4 = New System.Windows.Forms.Label
        Me.Estado = New System.Windows.Forms.Label
        Me.Periodo = New cablin.tsDropDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TsDropDown1 = New cablin.tsDropDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.TsDropDown2 = New cablin.tsDropDown
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Lineas = New cablin.TsTabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.tdrCodigosPostales = New cablin.TSRejilla
        CType(Me.Periodo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TsDropDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TsDropDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Lineas.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.tdrCodigosPostales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(25, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 16)
        Me.Label4.TabIndex = 312
        Me.Label4.Text = "Código Municipio:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Estado
        '
        Me.Estado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Estado.ForeColor = System.Drawing.Color.Red
        Me.Estado.Location = New System.Drawing.Point(16, 64)
        Me.Estado.Name = "Estado"
        Me.Estado.Size = New System.Drawing.Size(723, 16)
        Me.Estado.TabIndex = 260
        Me.Estado.Text = "Estado:"
        '
        'Periodo
        '
        Me.Periodo.AbrirAlPresionarTecla = False
        Me.Periodo.ColumnaEnlazada = Nothing
        Me.Periodo.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDSocios"
        Me.Periodo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Periodo.Location = New System.Drawing.Point(161, 120)
        Me.Periodo.MostrarValorEspecial = False
        Me.Periodo.Name = "Periodo"
        Me.Periodo.Rejilla = Nothing
        Me.Periodo.Size = New System.Drawing.Size(95, 22)
        Me.Periodo.TabIndex = 273
        Me.Periodo.Tag = "IND:1|NBD:CodigoMunicipio|CIN:S|BCO:n"
        Me.Periodo.ValorRealOculto = Nothing
        Me.Periodo.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(262, 124)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 24)
        Me.Label1.TabIndex = 367
        Me.Label1.Text = "Nombre:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox1
        '
        Me.TextBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(351, 120)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(388, 22)
        Me.TextBox1.TabIndex = 366
        Me.TextBox1.Tag = "IND:2|NBD:Nombre|BCO:O"
        '
        'TextBox2
        '
        Me.TextBox2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(288, 154)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(451, 22)
        Me.TextBox2.TabIndex = 368
        Me.TextBox2.Tag = "IND:4|NBD:N-E:Comarca|BCO:N|USC:0"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(25, 154)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 16)
        Me.Label3.TabIndex = 371
        Me.Label3.Text = "Código Comarca:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TsDropDown1
        '
        Me.TsDropDown1.AbrirAlPresionarTecla = False
        Me.TsDropDown1.ColumnaEnlazada = Nothing
        Me.TsDropDown1.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDSocios"
        Me.TsDropDown1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TsDropDown1.Location = New System.Drawing.Point(161, 154)
        Me.TsDropDown1.MostrarValorEspecial = False
        Me.TsDropDown1.Name = "TsDropDown1"
        Me.TsDropDown1.Rejilla = Nothing
        Me.TsDropDown1.Size = New System.Drawing.Size(95, 22)
        Me.TsDropDown1.TabIndex = 370
        Me.TsDropDown1.Tag = "IND:3|NBD:CodigoComarca|BCO:O|USC:1"
        Me.TsDropDown1.ValorRealOculto = Nothing
        Me.TsDropDown1.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 190)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 16)
        Me.Label2.TabIndex = 374
        Me.Label2.Text = "Código Provincia:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TsDropDown2
        '
        Me.TsDropDown2.AbrirAlPresionarTecla = False
        Me.TsDropDown2.ColumnaEnlazada = Nothing
        Me.TsDropDown2.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDSocios"
        Me.TsDropDown2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TsDropDown2.Location = New System.Drawing.Point(160, 190)
        Me.TsDropDown2.MostrarValorEspecial = False
        Me.TsDropDown2.Name = "TsDropDown2"
        Me.TsDropDown2.Rejilla = Nothing
        Me.TsDropDown2.Size = New System.Drawing.Size(95, 22)
        Me.TsDropDown2.TabIndex = 373
        Me.TsDropDown2.Tag = "IND:5|NBD:CodigoProvincia|USC:1|BCO:ON"
        Me.TsDropDown2.ValorRealOculto = Nothing
        Me.TsDropDown2.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'TextBox3
        '
        Me.TextBox3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(287, 190)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(451, 22)
        Me.TextBox3.TabIndex = 372
        Me.TextBox3.Tag = "IND:6|NBD:N-E:Provincia|BCO:N"
        '
        'Lineas
        '
        Me.Lineas.CausesValidation = False
        Me.Lineas.Controls.Add(Me.TabPage1)
        Me.Lineas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lineas.Location = New System.Drawing.Point(42, 241)
        Me.Lineas.Name = "Lineas"
        Me.Lineas.SelectedIndex = 0
        Me.Lineas.Size = New System.Drawing.Size(697, 310)
        Me.Lineas.TabIndex = 376
        Me.Lineas.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.tdrCodigosPostales)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(689, 284)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Códigos Postales"
        '
        'tdrCodigosPostales
        '
        Me.tdrCodigosPostales.AllowAddNew = True
        Me.tdrCodigosPostales.AllowDelete = True
        Me.tdrCodigosPostales.AlternatingRows = True
        Me.tdrCodigosPostales.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tdrCodigosPostales.CadenaOrder = Nothing
        Me.tdrCodigosPostales.CadenaSQL = Nothing
        Me.tdrCodigosPostales.CampoIndiceConstruyeComando = Nothing
        Me.tdrCodigosPostales.CampoOrden = ""
        Me.tdrCodigosPostales.CamposEnMayusculas = Nothing
        Me.tdrCodigosPostales.CamposNoUsuales = Nothing
        Me.tdrCodigosPostales.CamposNumericos = Nothing
        Me.tdrCodigosPostales.CamposObligatorios = Nothing
        Me.tdrCodigosPostales.CamposSinEnter = Nothing
        Me.tdrCodigosPostales.CamposUnicos = Nothing
        Me.tdrCodigosPostales.CancelarTeclaFuncion = False
        Me.tdrCodigosPostales.CaptionHeight = 17
        Me.tdrCodigosPostales.ColoresPredeterminados = False
        Me.tdrCodigosPostales.ComandoActualizar = Nothing
        Me.tdrCodigosPostales.ComandoEliminar = Nothing
        Me.tdrCodigosPostales.ComandoInsertar = Nothing
        Me.tdrCodigosPostales.Conexion = Nothing
        Me.tdrCodigosPostales.DescripcionLinea = Nothing
        Me.tdrCodigosPostales.EliminandoLinea = False
        Me.tdrCodigosPostales.GroupByCaption = "Drag a column header here to group by that column"
        Me.tdrCodigosPostales.Images.Add(CType(resources.GetObject("tdrCodigosPostales.Images"), System.Drawing.Image))
        Me.tdrCodigosPostales.Location = New System.Drawing.Point(3, 6)
        Me.tdrCodigosPostales.MarqueePersonalizado = False
        Me.tdrCodigosPostales.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.DottedCellBorder
        Me.tdrCodigosPostales.Name = "tdrCodigosPostales"
        Me.tdrCodigosPostales.NoActualizarBD = False
        Me.tdrCodigosPostales.OptimizarFiltro = False
        Me.tdrCodigosPostales.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.tdrCodigosPostales.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.tdrCodigosPostales.PreviewInfo.ZoomFactor = 75
        Me.tdrCodigosPostales.PrimeraColumnaUsual = 0
        Me.tdrCodigosPostales.PrintInfo.PageSettings = CType(resources.GetObject("tdrCodigosPostales.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.tdrCodigosPostales.RecordSelectorWidth = 17
        Me.tdrCodigosPostales.RejillaFija = False
        Me.tdrCodigosPostales.RestriccionesAEliminar = Nothing
        Me.tdrCodigosPostales.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.tdrCodigosPostales.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.tdrCodigosPostales.RowHeight = 15
        Me.tdrCodigosPostales.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.tdrCodigosPostales.Size = New System.Drawing.Size(680, 272)
        Me.tdrCodigosPostales.SoloLectura = False
        Me.tdrCodigosPostales.TabIndex = 376
        Me.tdrCodigosPostales.Tag = "IND:7|LIN:codigospostales|CREL:CodigoMunicipio|CREC:CodigoMunicipio"
        Me.tdrCodigosPostales.Text = "TsRejilla1"
        Me.tdrCodigosPostales.UltimaColumnaUsual = 0
        Me.tdrCodigosPostales.PropBag = resources.GetString("tdrCodigosPostales.PropBag")
        '
        'frmMunicipios
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(800, 625)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(802, 592)
        Me.ControlBox = False
        Me.Controls.Add(Me.Lineas)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TsDropDown2)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TsDropDown1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Periodo)
        Me.Controls.Add(Me.Estado)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMunicipios"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Municipios"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Periodo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TsDropDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TsDropDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Lineas.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.tdrCodigosPostales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Periodo As cablin.tsDropDown
    Friend WithEvents Estado As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TsDropDown1 As cablin.tsDropDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TsDropDown2 As cablin.tsDropDown
    Public WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Lineas As cablin.TsTabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents tdrCodigosPostales As cablin.TSRejilla
End Class
