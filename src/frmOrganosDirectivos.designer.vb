<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrganosDirectivos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrganosDirectivos))
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Descripcion = New cablin.tsDropDown()
        Me.Estado = New System.Windows.Forms.Label()
        Me.c1DateEdit3 = New C1.Win.C1Input.C1DateEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1DateEdit1 = New C1.Win.C1Input.C1DateEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tsddPoblacionOrgano = New cablin.tsDropDown()
        Me.tsddEntidad = New cablin.tsDropDown()
        Me.Trabajadores = New System.Windows.Forms.TabPage()
        Me.TsrejCompuestoPor = New cablin.TSRejilla()
        Me.Lineas = New cablin.TsTabControl()
        CType(Me.Descripcion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1DateEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsddPoblacionOrgano, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsddEntidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Trabajadores.SuspendLayout()
        CType(Me.TsrejCompuestoPor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Lineas.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(-37, 114)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(147, 24)
        Me.Label16.TabIndex = 288
        Me.Label16.Text = "Observaciones:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox6
        '
        Me.TextBox6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(116, 111)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(766, 22)
        Me.TextBox6.TabIndex = 287
        Me.TextBox6.Tag = "IND:4|NBD:Observaciones"
        '
        'Descripcion
        '
        Me.Descripcion.AbrirAlPresionarTecla = False
        Me.Descripcion.ColumnaEnlazada = Nothing
        Me.Descripcion.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDSocios"
        Me.Descripcion.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Descripcion.Location = New System.Drawing.Point(116, 83)
        Me.Descripcion.MostrarValorEspecial = False
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.Rejilla = Nothing
        Me.Descripcion.Size = New System.Drawing.Size(354, 22)
        Me.Descripcion.TabIndex = 273
        Me.Descripcion.Tag = "IND:1|NBD:Descripcion|CIN:S|BCO:n"
        Me.Descripcion.ValorRealOculto = Nothing
        Me.Descripcion.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Estado
        '
        Me.Estado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Estado.ForeColor = System.Drawing.Color.Red
        Me.Estado.Location = New System.Drawing.Point(12, 52)
        Me.Estado.Name = "Estado"
        Me.Estado.Size = New System.Drawing.Size(871, 16)
        Me.Estado.TabIndex = 260
        Me.Estado.Text = "Estado:"
        '
        'c1DateEdit3
        '
        Me.c1DateEdit3.Calendar.MonthlyBoldedDates = New Date() {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.c1DateEdit3.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.c1DateEdit3.Calendar.UIStrings.Content = New String() {"&Clear:&Limpiar", "&Today:&Hoy"}
        Me.c1DateEdit3.CustomFormat = "dd/MM/yyyy hh:mm:ss"
        Me.c1DateEdit3.DisableOnNoData = False
        Me.c1DateEdit3.EmptyAsNull = True
        Me.c1DateEdit3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1DateEdit3.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.c1DateEdit3.Location = New System.Drawing.Point(779, 83)
        Me.c1DateEdit3.Name = "c1DateEdit3"
        Me.c1DateEdit3.Size = New System.Drawing.Size(103, 22)
        Me.c1DateEdit3.TabIndex = 298
        Me.c1DateEdit3.Tag = "IND:3|NBD:FechaBaja|USC:0"
        Me.c1DateEdit3.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.c1DateEdit3.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(689, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 16)
        Me.Label1.TabIndex = 299
        Me.Label1.Text = "Fecha Baja:"
        '
        'C1DateEdit1
        '
        Me.C1DateEdit1.Calendar.MonthlyBoldedDates = New Date() {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.C1DateEdit1.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.C1DateEdit1.Calendar.UIStrings.Content = New String() {"&Clear:&Limpiar", "&Today:&Hoy"}
        Me.C1DateEdit1.CustomFormat = "dd/MM/yyyy hh:mm:ss"
        Me.C1DateEdit1.DisableOnNoData = False
        Me.C1DateEdit1.EmptyAsNull = True
        Me.C1DateEdit1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit1.FormatType = CType(2, C1.Win.C1Input.FormatTypeEnum)
        Me.C1DateEdit1.Location = New System.Drawing.Point(561, 83)
        Me.C1DateEdit1.Name = "C1DateEdit1"
        Me.C1DateEdit1.Size = New System.Drawing.Size(103, 22)
        Me.C1DateEdit1.TabIndex = 300
        Me.C1DateEdit1.Tag = "IND:2|NBD:FechaAlta|VIN:HOY|USC:1"
        Me.C1DateEdit1.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.C1DateEdit1.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(466, 87)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 16)
        Me.Label14.TabIndex = 301
        Me.Label14.Text = "Fecha Alta:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 87)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(78, 24)
        Me.Label15.TabIndex = 303
        Me.Label15.Text = "Descripción:"
        '
        'tsddPoblacionOrgano
        '
        Me.tsddPoblacionOrgano.AbrirAlPresionarTecla = True
        Me.tsddPoblacionOrgano.ColumnaEnlazada = "Municipio"
        Me.tsddPoblacionOrgano.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPoblaciones2"
        Me.tsddPoblacionOrgano.Location = New System.Drawing.Point(187, 12)
        Me.tsddPoblacionOrgano.MostrarValorEspecial = False
        Me.tsddPoblacionOrgano.Name = "tsddPoblacionOrgano"
        Me.tsddPoblacionOrgano.Rejilla = Me.TsrejCompuestoPor
        Me.tsddPoblacionOrgano.Size = New System.Drawing.Size(129, 20)
        Me.tsddPoblacionOrgano.TabIndex = 348
        Me.tsddPoblacionOrgano.Tag = Nothing
        Me.tsddPoblacionOrgano.ValorRealOculto = Nothing
        Me.tsddPoblacionOrgano.Visible = False
        Me.tsddPoblacionOrgano.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'tsddEntidad
        '
        Me.tsddEntidad.AbrirAlPresionarTecla = True
        Me.tsddEntidad.ColumnaEnlazada = "CodigoEntidad"
        Me.tsddEntidad.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDSocios"
        Me.tsddEntidad.Location = New System.Drawing.Point(479, 12)
        Me.tsddEntidad.MostrarValorEspecial = False
        Me.tsddEntidad.Name = "tsddEntidad"
        Me.tsddEntidad.Rejilla = Me.TsrejCompuestoPor
        Me.tsddEntidad.Size = New System.Drawing.Size(129, 20)
        Me.tsddEntidad.TabIndex = 349
        Me.tsddEntidad.Tag = Nothing
        Me.tsddEntidad.ValorRealOculto = Nothing
        Me.tsddEntidad.Visible = False
        Me.tsddEntidad.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Trabajadores
        '
        Me.Trabajadores.BackColor = System.Drawing.SystemColors.Control
        Me.Trabajadores.Controls.Add(Me.TsrejCompuestoPor)
        Me.Trabajadores.Location = New System.Drawing.Point(4, 22)
        Me.Trabajadores.Name = "Trabajadores"
        Me.Trabajadores.Size = New System.Drawing.Size(1286, 459)
        Me.Trabajadores.TabIndex = 18
        Me.Trabajadores.Text = "Miembros"
        '
        'TsrejCompuestoPor
        '
        Me.TsrejCompuestoPor.AllowAddNew = True
        Me.TsrejCompuestoPor.AllowDelete = True
        Me.TsrejCompuestoPor.CadenaOrder = ""
        Me.TsrejCompuestoPor.CadenaSQL = resources.GetString("TsrejCompuestoPor.CadenaSQL")
        Me.TsrejCompuestoPor.CampoIndiceConstruyeComando = "idmiembro"
        Me.TsrejCompuestoPor.CampoOrden = ""
        Me.TsrejCompuestoPor.CamposEnMayusculas = Nothing
        Me.TsrejCompuestoPor.CamposNoUsuales = "RazonSocial"
        Me.TsrejCompuestoPor.CamposNumericos = Nothing
        Me.TsrejCompuestoPor.CamposObligatorios = "CodigoEntidad"
        Me.TsrejCompuestoPor.CamposSinEnter = Nothing
        Me.TsrejCompuestoPor.CamposUnicos = "CodigoEntidad"
        Me.TsrejCompuestoPor.CancelarTeclaFuncion = False
        Me.TsrejCompuestoPor.Caption = "Compuesto por los siguientes socios / entidades"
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
        Me.TsrejCompuestoPor.Location = New System.Drawing.Point(3, 3)
        Me.TsrejCompuestoPor.MarqueePersonalizado = False
        Me.TsrejCompuestoPor.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.NoMarquee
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
        Me.TsrejCompuestoPor.Size = New System.Drawing.Size(1278, 453)
        Me.TsrejCompuestoPor.SoloLectura = False
        Me.TsrejCompuestoPor.TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.ColumnNavigation
        Me.TsrejCompuestoPor.TabIndex = 121
        Me.TsrejCompuestoPor.Tag = "IND:5|LIN:miembrosorganos|CREL:idOrgano|CREC:idOrgano"
        Me.TsrejCompuestoPor.UltimaColumnaUsual = 4
        Me.TsrejCompuestoPor.PropBag = resources.GetString("TsrejCompuestoPor.PropBag")
        '
        'Lineas
        '
        Me.Lineas.CausesValidation = False
        Me.Lineas.Controls.Add(Me.Trabajadores)
        Me.Lineas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lineas.Location = New System.Drawing.Point(15, 153)
        Me.Lineas.Name = "Lineas"
        Me.Lineas.SelectedIndex = 0
        Me.Lineas.Size = New System.Drawing.Size(1294, 485)
        Me.Lineas.TabIndex = 266
        Me.Lineas.TabStop = False
        '
        'frmOrganosDirectivos
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(1325, 700)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(1351, 706)
        Me.ControlBox = False
        Me.Controls.Add(Me.tsddEntidad)
        Me.Controls.Add(Me.tsddPoblacionOrgano)
        Me.Controls.Add(Me.Descripcion)
        Me.Controls.Add(Me.C1DateEdit1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.c1DateEdit3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Lineas)
        Me.Controls.Add(Me.Estado)
        Me.Controls.Add(Me.Label15)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOrganosDirectivos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Órganos Directivos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Descripcion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1DateEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsddPoblacionOrgano, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsddEntidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Trabajadores.ResumeLayout(False)
        CType(Me.TsrejCompuestoPor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Lineas.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Descripcion As cablin.tsDropDown
    Friend WithEvents Estado As System.Windows.Forms.Label
    Friend WithEvents c1DateEdit3 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents C1DateEdit1 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tsddPoblacionOrgano As cablin.tsDropDown
    Friend WithEvents tsddEntidad As cablin.tsDropDown
    Friend WithEvents TsrejCompuestoPor As cablin.TSRejilla
    Friend WithEvents Trabajadores As System.Windows.Forms.TabPage
    Friend WithEvents Lineas As cablin.TsTabControl

End Class
