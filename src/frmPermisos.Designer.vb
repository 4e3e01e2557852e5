<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPermisos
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPermisos))
        Me.tsddTipoPermiso = New cablin.tsDropDown()
        Me.TsrejAutorizaciones = New cablin.TSRejilla()
        Me.CodigoPermiso = New cablin.tsDropDown()
        Me.Lineas = New cablin.TsTabControl()
        Me.Trabajadores = New System.Windows.Forms.TabPage()
        Me.Estado = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.tsddNombreUsuGru = New cablin.tsDropDown()
        CType(Me.tsddTipoPermiso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TsrejAutorizaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodigoPermiso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Lineas.SuspendLayout()
        Me.Trabajadores.SuspendLayout()
        CType(Me.tsddNombreUsuGru, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsddTipoPermiso
        '
        Me.tsddTipoPermiso.AbrirAlPresionarTecla = True
        Me.tsddTipoPermiso.ColumnaEnlazada = "Tipo"
        Me.tsddTipoPermiso.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDSocios"
        Me.tsddTipoPermiso.Location = New System.Drawing.Point(479, 12)
        Me.tsddTipoPermiso.MostrarValorEspecial = False
        Me.tsddTipoPermiso.Name = "tsddTipoPermiso"
        Me.tsddTipoPermiso.Rejilla = Me.TsrejAutorizaciones
        Me.tsddTipoPermiso.Size = New System.Drawing.Size(129, 20)
        Me.tsddTipoPermiso.TabIndex = 349
        Me.tsddTipoPermiso.Tag = Nothing
        Me.tsddTipoPermiso.ValorRealOculto = Nothing
        Me.tsddTipoPermiso.Visible = False
        Me.tsddTipoPermiso.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'TsrejAutorizaciones
        '
        Me.TsrejAutorizaciones.AllowAddNew = True
        Me.TsrejAutorizaciones.AllowDelete = True
        Me.TsrejAutorizaciones.CadenaOrder = ""
        Me.TsrejAutorizaciones.CadenaSQL = ""
        Me.TsrejAutorizaciones.CampoIndiceConstruyeComando = ""
        Me.TsrejAutorizaciones.CampoOrden = ""
        Me.TsrejAutorizaciones.CamposEnMayusculas = Nothing
        Me.TsrejAutorizaciones.CamposNoUsuales = ""
        Me.TsrejAutorizaciones.CamposNumericos = Nothing
        Me.TsrejAutorizaciones.CamposObligatorios = "Tipo|Nombre"
        Me.TsrejAutorizaciones.CamposSinEnter = Nothing
        Me.TsrejAutorizaciones.CamposUnicos = ""
        Me.TsrejAutorizaciones.CancelarTeclaFuncion = False
        Me.TsrejAutorizaciones.Caption = "Parámetros adicionales a solicitar"
        Me.TsrejAutorizaciones.CaptionHeight = 17
        Me.TsrejAutorizaciones.ColoresPredeterminados = False
        Me.TsrejAutorizaciones.ComandoActualizar = Nothing
        Me.TsrejAutorizaciones.ComandoEliminar = Nothing
        Me.TsrejAutorizaciones.ComandoInsertar = Nothing
        Me.TsrejAutorizaciones.Conexion = Nothing
        Me.TsrejAutorizaciones.DescripcionLinea = Nothing
        Me.TsrejAutorizaciones.EliminandoLinea = False
        Me.TsrejAutorizaciones.FetchRowStyles = True
        Me.TsrejAutorizaciones.GroupByAreaVisible = False
        Me.TsrejAutorizaciones.GroupByCaption = "Drag a column header here to group by that column"
        Me.TsrejAutorizaciones.Images.Add(CType(resources.GetObject("TsrejAutorizaciones.Images"), System.Drawing.Image))
        Me.TsrejAutorizaciones.Location = New System.Drawing.Point(3, 3)
        Me.TsrejAutorizaciones.MarqueePersonalizado = False
        Me.TsrejAutorizaciones.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.NoMarquee
        Me.TsrejAutorizaciones.Name = "TsrejAutorizaciones"
        Me.TsrejAutorizaciones.NoActualizarBD = False
        Me.TsrejAutorizaciones.OptimizarFiltro = False
        Me.TsrejAutorizaciones.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.TsrejAutorizaciones.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.TsrejAutorizaciones.PreviewInfo.ZoomFactor = 75.0R
        Me.TsrejAutorizaciones.PrimeraColumnaUsual = 0
        Me.TsrejAutorizaciones.PrintInfo.PageSettings = CType(resources.GetObject("TsrejAutorizaciones.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.TsrejAutorizaciones.RecordSelectorWidth = 17
        Me.TsrejAutorizaciones.RejillaFija = False
        Me.TsrejAutorizaciones.RestriccionesAEliminar = Nothing
        Me.TsrejAutorizaciones.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.TsrejAutorizaciones.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.TsrejAutorizaciones.RowHeight = 17
        Me.TsrejAutorizaciones.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.TsrejAutorizaciones.Size = New System.Drawing.Size(1044, 430)
        Me.TsrejAutorizaciones.SoloLectura = False
        Me.TsrejAutorizaciones.TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.ColumnNavigation
        Me.TsrejAutorizaciones.TabIndex = 121
        Me.TsrejAutorizaciones.Tag = "IND:3|LIN:Autorizaciones|CREL:CodigoPermiso|CREC:CodigoPermiso"
        Me.TsrejAutorizaciones.UltimaColumnaUsual = 6
        Me.TsrejAutorizaciones.PropBag = resources.GetString("TsrejAutorizaciones.PropBag")
        '
        'CodigoPermiso
        '
        Me.CodigoPermiso.AbrirAlPresionarTecla = False
        Me.CodigoPermiso.ColumnaEnlazada = Nothing
        Me.CodigoPermiso.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodigoPermiso.Location = New System.Drawing.Point(84, 83)
        Me.CodigoPermiso.MostrarValorEspecial = False
        Me.CodigoPermiso.Name = "CodigoPermiso"
        Me.CodigoPermiso.Rejilla = Nothing
        Me.CodigoPermiso.Size = New System.Drawing.Size(163, 22)
        Me.CodigoPermiso.TabIndex = 273
        Me.CodigoPermiso.Tag = "IND:1|NBD:CodigoPermiso|CIN:S|BCO:n"
        Me.CodigoPermiso.ValorRealOculto = Nothing
        Me.CodigoPermiso.VisibleButtons = CType(2, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'Lineas
        '
        Me.Lineas.CausesValidation = False
        Me.Lineas.Controls.Add(Me.Trabajadores)
        Me.Lineas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lineas.Location = New System.Drawing.Point(15, 124)
        Me.Lineas.Name = "Lineas"
        Me.Lineas.SelectedIndex = 0
        Me.Lineas.Size = New System.Drawing.Size(1058, 468)
        Me.Lineas.TabIndex = 266
        Me.Lineas.TabStop = False
        '
        'Trabajadores
        '
        Me.Trabajadores.BackColor = System.Drawing.SystemColors.Control
        Me.Trabajadores.Controls.Add(Me.TsrejAutorizaciones)
        Me.Trabajadores.Location = New System.Drawing.Point(4, 22)
        Me.Trabajadores.Name = "Trabajadores"
        Me.Trabajadores.Size = New System.Drawing.Size(1050, 442)
        Me.Trabajadores.TabIndex = 18
        Me.Trabajadores.Text = "Autorizaciones"
        '
        'Estado
        '
        Me.Estado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Estado.ForeColor = System.Drawing.Color.Red
        Me.Estado.Location = New System.Drawing.Point(12, 52)
        Me.Estado.Name = "Estado"
        Me.Estado.Size = New System.Drawing.Size(1046, 16)
        Me.Estado.TabIndex = 260
        Me.Estado.Text = "Estado:"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(31, 83)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(78, 24)
        Me.Label15.TabIndex = 303
        Me.Label15.Text = "Código:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(214, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(147, 24)
        Me.Label2.TabIndex = 355
        Me.Label2.Text = "Descripcion:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox1
        '
        Me.TextBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(367, 80)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(508, 22)
        Me.TextBox1.TabIndex = 354
        Me.TextBox1.Tag = "IND:2|NBD:Descripcion"
        '
        'tsddNombreUsuGru
        '
        Me.tsddNombreUsuGru.AbrirAlPresionarTecla = True
        Me.tsddNombreUsuGru.ColumnaEnlazada = "Nombre"
        Me.tsddNombreUsuGru.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDAutorizaciones"
        Me.tsddNombreUsuGru.Location = New System.Drawing.Point(679, 12)
        Me.tsddNombreUsuGru.MostrarValorEspecial = False
        Me.tsddNombreUsuGru.Name = "tsddNombreUsuGru"
        Me.tsddNombreUsuGru.Rejilla = Me.TsrejAutorizaciones
        Me.tsddNombreUsuGru.Size = New System.Drawing.Size(129, 20)
        Me.tsddNombreUsuGru.TabIndex = 368
        Me.tsddNombreUsuGru.Tag = Nothing
        Me.tsddNombreUsuGru.ValorRealOculto = Nothing
        Me.tsddNombreUsuGru.Visible = False
        Me.tsddNombreUsuGru.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'frmPermisos
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(1325, 700)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(1351, 706)
        Me.ControlBox = False
        Me.Controls.Add(Me.tsddNombreUsuGru)
        Me.Controls.Add(Me.tsddTipoPermiso)
        Me.Controls.Add(Me.CodigoPermiso)
        Me.Controls.Add(Me.Lineas)
        Me.Controls.Add(Me.Estado)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPermisos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Permisos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.tsddTipoPermiso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TsrejAutorizaciones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodigoPermiso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Lineas.ResumeLayout(False)
        Me.Trabajadores.ResumeLayout(False)
        CType(Me.tsddNombreUsuGru, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CodigoPermiso As cablin.tsDropDown
    Friend WithEvents Lineas As cablin.TsTabControl
    Friend WithEvents Trabajadores As System.Windows.Forms.TabPage
    Friend WithEvents Estado As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TsrejAutorizaciones As cablin.TSRejilla
    Friend WithEvents tsddTipoPermiso As cablin.tsDropDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents tsddNombreUsuGru As cablin.tsDropDown
End Class
