<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGruposUsuarios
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGruposUsuarios))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Estado = New System.Windows.Forms.Label()
        Me.Descripcion = New cablin.tsDropDown()
        Me.Lineas = New cablin.TsTabControl()
        Me.Movimientos = New System.Windows.Forms.TabPage()
        Me.tsrejMovimientos = New cablin.TSRejilla()
        CType(Me.Descripcion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Lineas.SuspendLayout()
        Me.Movimientos.SuspendLayout()
        CType(Me.tsrejMovimientos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(19, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(137, 16)
        Me.Label4.TabIndex = 312
        Me.Label4.Text = "Descripción Grupo:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Estado
        '
        Me.Estado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Estado.ForeColor = System.Drawing.Color.Red
        Me.Estado.Location = New System.Drawing.Point(12, 52)
        Me.Estado.Name = "Estado"
        Me.Estado.Size = New System.Drawing.Size(684, 16)
        Me.Estado.TabIndex = 260
        Me.Estado.Text = "Estado:"
        '
        'Descripcion
        '
        Me.Descripcion.AbrirAlPresionarTecla = False
        Me.Descripcion.ColumnaEnlazada = Nothing
        Me.Descripcion.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDSocios"
        Me.Descripcion.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Descripcion.Location = New System.Drawing.Point(164, 82)
        Me.Descripcion.MostrarValorEspecial = False
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.Rejilla = Nothing
        Me.Descripcion.Size = New System.Drawing.Size(504, 22)
        Me.Descripcion.TabIndex = 273
        Me.Descripcion.Tag = "IND:1|NBD:Descripcion|CIN:S|BCO:n"
        Me.Descripcion.ValorRealOculto = Nothing
        Me.Descripcion.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Lineas
        '
        Me.Lineas.CausesValidation = False
        Me.Lineas.Controls.Add(Me.Movimientos)
        Me.Lineas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lineas.Location = New System.Drawing.Point(12, 138)
        Me.Lineas.Name = "Lineas"
        Me.Lineas.SelectedIndex = 0
        Me.Lineas.Size = New System.Drawing.Size(684, 309)
        Me.Lineas.TabIndex = 266
        Me.Lineas.TabStop = False
        '
        'Movimientos
        '
        Me.Movimientos.BackColor = System.Drawing.SystemColors.Control
        Me.Movimientos.Controls.Add(Me.tsrejMovimientos)
        Me.Movimientos.Location = New System.Drawing.Point(4, 22)
        Me.Movimientos.Name = "Movimientos"
        Me.Movimientos.Size = New System.Drawing.Size(676, 283)
        Me.Movimientos.TabIndex = 18
        Me.Movimientos.Text = "Usuarios que lo componen"
        '
        'tsrejMovimientos
        '
        Me.tsrejMovimientos.AllowSort = False
        Me.tsrejMovimientos.AllowUpdate = False
        Me.tsrejMovimientos.CadenaOrder = ""
        Me.tsrejMovimientos.CadenaSQL = ""
        Me.tsrejMovimientos.CampoIndiceConstruyeComando = ""
        Me.tsrejMovimientos.CampoOrden = ""
        Me.tsrejMovimientos.CamposEnMayusculas = Nothing
        Me.tsrejMovimientos.CamposNoUsuales = "Detalles"
        Me.tsrejMovimientos.CamposNumericos = Nothing
        Me.tsrejMovimientos.CamposObligatorios = ""
        Me.tsrejMovimientos.CamposSinEnter = Nothing
        Me.tsrejMovimientos.CamposUnicos = Nothing
        Me.tsrejMovimientos.CancelarTeclaFuncion = False
        Me.tsrejMovimientos.Caption = "Usuarios"
        Me.tsrejMovimientos.CaptionHeight = 17
        Me.tsrejMovimientos.ColoresPredeterminados = False
        Me.tsrejMovimientos.ComandoActualizar = Nothing
        Me.tsrejMovimientos.ComandoEliminar = Nothing
        Me.tsrejMovimientos.ComandoInsertar = Nothing
        Me.tsrejMovimientos.Conexion = Nothing
        Me.tsrejMovimientos.DescripcionLinea = Nothing
        Me.tsrejMovimientos.EliminandoLinea = False
        Me.tsrejMovimientos.FetchRowStyles = True
        Me.tsrejMovimientos.GroupByAreaVisible = False
        Me.tsrejMovimientos.GroupByCaption = "Drag a column header here to group by that column"
        Me.tsrejMovimientos.Images.Add(CType(resources.GetObject("tsrejMovimientos.Images"), System.Drawing.Image))
        Me.tsrejMovimientos.Location = New System.Drawing.Point(3, 3)
        Me.tsrejMovimientos.MarqueePersonalizado = False
        Me.tsrejMovimientos.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.NoMarquee
        Me.tsrejMovimientos.Name = "tsrejMovimientos"
        Me.tsrejMovimientos.OptimizarFiltro = False
        Me.tsrejMovimientos.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.tsrejMovimientos.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.tsrejMovimientos.PreviewInfo.ZoomFactor = 75.0R
        Me.tsrejMovimientos.PrimeraColumnaUsual = 0
        Me.tsrejMovimientos.PrintInfo.PageSettings = CType(resources.GetObject("tsrejMovimientos.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.tsrejMovimientos.RecordSelectorWidth = 17
        Me.tsrejMovimientos.RejillaFija = False
        Me.tsrejMovimientos.RestriccionesAEliminar = "Usuario"
        Me.tsrejMovimientos.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.tsrejMovimientos.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.[Single]
        Me.tsrejMovimientos.RowHeight = 17
        Me.tsrejMovimientos.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.tsrejMovimientos.Size = New System.Drawing.Size(672, 277)
        Me.tsrejMovimientos.SoloLectura = True
        Me.tsrejMovimientos.TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.ColumnNavigation
        Me.tsrejMovimientos.TabIndex = 118
        Me.tsrejMovimientos.Tag = "IND:2|LIN:Usuarios|CREL:idGrupo|CREC:idGrupo"
        Me.tsrejMovimientos.UltimaColumnaUsual = 1
        Me.tsrejMovimientos.PropBag = resources.GetString("tsrejMovimientos.PropBag")
        '
        'frmGruposUsuarios
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(1325, 700)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(1282, 714)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Descripcion)
        Me.Controls.Add(Me.Lineas)
        Me.Controls.Add(Me.Estado)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGruposUsuarios"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Grupos de Usuarios"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Descripcion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Lineas.ResumeLayout(False)
        Me.Movimientos.ResumeLayout(False)
        CType(Me.tsrejMovimientos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Descripcion As cablin.tsDropDown
    Friend WithEvents Lineas As cablin.TsTabControl
    Friend WithEvents Movimientos As System.Windows.Forms.TabPage
    Friend WithEvents Estado As System.Windows.Forms.Label
    Friend WithEvents tsrejMovimientos As cablin.TSRejilla
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
