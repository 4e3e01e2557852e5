<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlantillas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlantillas))
        Me.btAdjuntar = New System.Windows.Forms.Button()
        Me.btVerPlantilla = New System.Windows.Forms.Button()
        Me.TsDropDown1 = New cablin.tsDropDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tsddTipoParametro = New cablin.tsDropDown()
        Me.TsrejParametros = New cablin.TSRejilla()
        Me.Descripcion = New cablin.tsDropDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Lineas = New cablin.TsTabControl()
        Me.Trabajadores = New System.Windows.Forms.TabPage()
        Me.Estado = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TsDropDown2 = New cablin.tsDropDown()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.TsDropDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsddTipoParametro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TsrejParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Descripcion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Lineas.SuspendLayout()
        Me.Trabajadores.SuspendLayout()
        CType(Me.TsDropDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btAdjuntar
        '
        Me.btAdjuntar.Location = New System.Drawing.Point(84, 192)
        Me.btAdjuntar.Name = "btAdjuntar"
        Me.btAdjuntar.Size = New System.Drawing.Size(166, 23)
        Me.btAdjuntar.TabIndex = 353
        Me.btAdjuntar.Text = "Adjuntar / Reemplazar Plantilla"
        Me.btAdjuntar.UseVisualStyleBackColor = True
        '
        'btVerPlantilla
        '
        Me.btVerPlantilla.Location = New System.Drawing.Point(370, 192)
        Me.btVerPlantilla.Name = "btVerPlantilla"
        Me.btVerPlantilla.Size = New System.Drawing.Size(166, 23)
        Me.btVerPlantilla.TabIndex = 352
        Me.btVerPlantilla.Text = "Ver Plantilla"
        Me.btVerPlantilla.UseVisualStyleBackColor = True
        '
        'TsDropDown1
        '
        Me.TsDropDown1.AbrirAlPresionarTecla = True
        Me.TsDropDown1.ColumnaEnlazada = Nothing
        Me.TsDropDown1.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDEnumeraciones"
        Me.TsDropDown1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TsDropDown1.Location = New System.Drawing.Point(84, 146)
        Me.TsDropDown1.MostrarValorEspecial = False
        Me.TsDropDown1.Name = "TsDropDown1"
        Me.TsDropDown1.Rejilla = Nothing
        Me.TsDropDown1.Size = New System.Drawing.Size(277, 22)
        Me.TsDropDown1.TabIndex = 350
        Me.TsDropDown1.Tag = "IND:4|NBD:N-E:TipoPlantilla|BCO:O"
        Me.TsDropDown1.ValorRealOculto = Nothing
        Me.TsDropDown1.VisibleButtons = CType(2, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(43, 150)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 24)
        Me.Label1.TabIndex = 351
        Me.Label1.Text = "Tipo:"
        '
        'tsddTipoParametro
        '
        Me.tsddTipoParametro.AbrirAlPresionarTecla = True
        Me.tsddTipoParametro.ColumnaEnlazada = "Tipo"
        Me.tsddTipoParametro.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDEnumeraciones"
        Me.tsddTipoParametro.Location = New System.Drawing.Point(479, 12)
        Me.tsddTipoParametro.MostrarValorEspecial = False
        Me.tsddTipoParametro.Name = "tsddTipoParametro"
        Me.tsddTipoParametro.Rejilla = Me.TsrejParametros
        Me.tsddTipoParametro.Size = New System.Drawing.Size(129, 20)
        Me.tsddTipoParametro.TabIndex = 349
        Me.tsddTipoParametro.Tag = Nothing
        Me.tsddTipoParametro.ValorRealOculto = Nothing
        Me.tsddTipoParametro.Visible = False
        Me.tsddTipoParametro.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'TsrejParametros
        '
        Me.TsrejParametros.AllowAddNew = True
        Me.TsrejParametros.AllowDelete = True
        Me.TsrejParametros.CadenaOrder = ""
        Me.TsrejParametros.CadenaSQL = "SELECT parametrosplantillas.*, enumeraciones.descripcion as Tipo FROM parametrosp" & _
    "lantillas inner join enumeraciones on idTipoparametro=idenumeracion "
        Me.TsrejParametros.CampoIndiceConstruyeComando = "idparametro"
        Me.TsrejParametros.CampoOrden = ""
        Me.TsrejParametros.CamposEnMayusculas = Nothing
        Me.TsrejParametros.CamposNoUsuales = ""
        Me.TsrejParametros.CamposNumericos = Nothing
        Me.TsrejParametros.CamposObligatorios = "Codigo"
        Me.TsrejParametros.CamposSinEnter = Nothing
        Me.TsrejParametros.CamposUnicos = "Codigo"
        Me.TsrejParametros.CancelarTeclaFuncion = False
        Me.TsrejParametros.Caption = "Parámetros adicionales a solicitar"
        Me.TsrejParametros.CaptionHeight = 17
        Me.TsrejParametros.ColoresPredeterminados = False
        Me.TsrejParametros.ComandoActualizar = Nothing
        Me.TsrejParametros.ComandoEliminar = Nothing
        Me.TsrejParametros.ComandoInsertar = Nothing
        Me.TsrejParametros.Conexion = Nothing
        Me.TsrejParametros.DescripcionLinea = Nothing
        Me.TsrejParametros.EliminandoLinea = False
        Me.TsrejParametros.FetchRowStyles = True
        Me.TsrejParametros.GroupByAreaVisible = False
        Me.TsrejParametros.GroupByCaption = "Drag a column header here to group by that column"
        Me.TsrejParametros.Images.Add(CType(resources.GetObject("TsrejParametros.Images"), System.Drawing.Image))
        Me.TsrejParametros.Location = New System.Drawing.Point(3, 3)
        Me.TsrejParametros.MarqueePersonalizado = False
        Me.TsrejParametros.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.NoMarquee
        Me.TsrejParametros.Name = "TsrejParametros"
        Me.TsrejParametros.NoActualizarBD = False
        Me.TsrejParametros.OptimizarFiltro = False
        Me.TsrejParametros.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.TsrejParametros.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.TsrejParametros.PreviewInfo.ZoomFactor = 75.0R
        Me.TsrejParametros.PrimeraColumnaUsual = 0
        Me.TsrejParametros.PrintInfo.PageSettings = CType(resources.GetObject("TsrejParametros.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.TsrejParametros.RecordSelectorWidth = 17
        Me.TsrejParametros.RejillaFija = False
        Me.TsrejParametros.RestriccionesAEliminar = Nothing
        Me.TsrejParametros.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.TsrejParametros.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.TsrejParametros.RowHeight = 17
        Me.TsrejParametros.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.TsrejParametros.Size = New System.Drawing.Size(853, 430)
        Me.TsrejParametros.SoloLectura = False
        Me.TsrejParametros.TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.ColumnNavigation
        Me.TsrejParametros.TabIndex = 121
        Me.TsrejParametros.Tag = "IND:4|LIN:parametrosplantillas|CREL:idplantilla|CREC:idPlantilla"
        Me.TsrejParametros.UltimaColumnaUsual = 2
        Me.TsrejParametros.PropBag = resources.GetString("TsrejParametros.PropBag")
        '
        'Descripcion
        '
        Me.Descripcion.AbrirAlPresionarTecla = False
        Me.Descripcion.ColumnaEnlazada = Nothing
        Me.Descripcion.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPlantillas"
        Me.Descripcion.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Descripcion.Location = New System.Drawing.Point(84, 83)
        Me.Descripcion.MostrarValorEspecial = False
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.Rejilla = Nothing
        Me.Descripcion.Size = New System.Drawing.Size(163, 22)
        Me.Descripcion.TabIndex = 273
        Me.Descripcion.Tag = "IND:1|NBD:Codigo|CIN:S|BCO:n"
        Me.Descripcion.ValorRealOculto = Nothing
        Me.Descripcion.VisibleButtons = CType(2, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(326, 149)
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
        Me.TextBox6.Location = New System.Drawing.Point(479, 146)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(396, 22)
        Me.TextBox6.TabIndex = 287
        Me.TextBox6.Tag = "IND:5|NBD:Observaciones"
        '
        'Lineas
        '
        Me.Lineas.CausesValidation = False
        Me.Lineas.Controls.Add(Me.Trabajadores)
        Me.Lineas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lineas.Location = New System.Drawing.Point(15, 240)
        Me.Lineas.Name = "Lineas"
        Me.Lineas.SelectedIndex = 0
        Me.Lineas.Size = New System.Drawing.Size(867, 398)
        Me.Lineas.TabIndex = 266
        Me.Lineas.TabStop = False
        '
        'Trabajadores
        '
        Me.Trabajadores.BackColor = System.Drawing.SystemColors.Control
        Me.Trabajadores.Controls.Add(Me.TsrejParametros)
        Me.Trabajadores.Location = New System.Drawing.Point(4, 22)
        Me.Trabajadores.Name = "Trabajadores"
        Me.Trabajadores.Size = New System.Drawing.Size(859, 372)
        Me.Trabajadores.TabIndex = 18
        Me.Trabajadores.Text = "Parámetros"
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
        'TsDropDown2
        '
        Me.TsDropDown2.AbrirAlPresionarTecla = True
        Me.TsDropDown2.ColumnaEnlazada = Nothing
        Me.TsDropDown2.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDEnumeraciones"
        Me.TsDropDown2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TsDropDown2.Location = New System.Drawing.Point(84, 115)
        Me.TsDropDown2.MostrarValorEspecial = False
        Me.TsDropDown2.Name = "TsDropDown2"
        Me.TsDropDown2.Rejilla = Nothing
        Me.TsDropDown2.Size = New System.Drawing.Size(277, 22)
        Me.TsDropDown2.TabIndex = 356
        Me.TsDropDown2.Tag = "IND:3|NBD:N-E:GrupoPlantilla|BCO:O"
        Me.TsDropDown2.ValorRealOculto = Nothing
        Me.TsDropDown2.VisibleButtons = CType(2, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(31, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 24)
        Me.Label3.TabIndex = 357
        Me.Label3.Text = "Grupo:"
        '
        'frmPlantillas
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(1325, 700)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(1351, 706)
        Me.ControlBox = False
        Me.Controls.Add(Me.TsDropDown2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btAdjuntar)
        Me.Controls.Add(Me.btVerPlantilla)
        Me.Controls.Add(Me.TsDropDown1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tsddTipoParametro)
        Me.Controls.Add(Me.Descripcion)
        Me.Controls.Add(Me.Lineas)
        Me.Controls.Add(Me.Estado)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TextBox6)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPlantillas"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Plantillas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.TsDropDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsddTipoParametro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TsrejParametros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Descripcion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Lineas.ResumeLayout(False)
        Me.Trabajadores.ResumeLayout(False)
        CType(Me.TsDropDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Descripcion As cablin.tsDropDown
    Friend WithEvents Lineas As cablin.TsTabControl
    Friend WithEvents Trabajadores As System.Windows.Forms.TabPage
    Friend WithEvents Estado As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TsrejParametros As cablin.TSRejilla
    Friend WithEvents tsddTipoParametro As cablin.tsDropDown
    Friend WithEvents TsDropDown1 As cablin.tsDropDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btVerPlantilla As System.Windows.Forms.Button
    Friend WithEvents btAdjuntar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TsDropDown2 As cablin.tsDropDown
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
