Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Text
Imports System.Windows.Forms
Imports C1.Win.C1Input
Imports cablin

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnumeraciones
    Inherits cablin.tsFormulario

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'Nota: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEnumeraciones))
    Me.Descripcion = New cablin.tsDropDown()
    Me.Lineas = New cablin.TsTabControl()
    Me.Trabajadores = New System.Windows.Forms.TabPage()
    Me.TsrejParametros = New cablin.TSRejilla()
    Me.Estado = New System.Windows.Forms.Label()
    Me.Label15 = New System.Windows.Forms.Label()
    Me.TextBox1 = New System.Windows.Forms.TextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    CType(Me.Descripcion, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Lineas.SuspendLayout()
    Me.Trabajadores.SuspendLayout()
    CType(Me.TsrejParametros, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Descripcion
    '
    Me.Descripcion.AbrirAlPresionarTecla = False
    Me.Descripcion.ColumnaEnlazada = Nothing
    Me.Descripcion.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDGruposEnum"
    Me.Descripcion.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Descripcion.Location = New System.Drawing.Point(84, 83)
    Me.Descripcion.MostrarValorEspecial = False
    Me.Descripcion.Name = "Descripcion"
    Me.Descripcion.Rejilla = Nothing
    Me.Descripcion.Size = New System.Drawing.Size(163, 22)
    Me.Descripcion.TabIndex = 273
    Me.Descripcion.Tag = "IND:1|NBD:grupo|CIN:S|BCO:n"
    Me.Descripcion.ValorRealOculto = Nothing
    Me.Descripcion.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
    '
    'Lineas
    '
    Me.Lineas.CausesValidation = False
    Me.Lineas.Controls.Add(Me.Trabajadores)
    Me.Lineas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Lineas.Location = New System.Drawing.Point(12, 133)
    Me.Lineas.Name = "Lineas"
    Me.Lineas.SelectedIndex = 0
    Me.Lineas.Size = New System.Drawing.Size(1298, 550)
    Me.Lineas.TabIndex = 266
    Me.Lineas.TabStop = False
    '
    'Trabajadores
    '
    Me.Trabajadores.BackColor = System.Drawing.SystemColors.Control
    Me.Trabajadores.Controls.Add(Me.TsrejParametros)
    Me.Trabajadores.Location = New System.Drawing.Point(4, 22)
    Me.Trabajadores.Name = "Trabajadores"
    Me.Trabajadores.Size = New System.Drawing.Size(1290, 524)
    Me.Trabajadores.TabIndex = 18
    Me.Trabajadores.Text = "Parámetros"
    '
    'TsrejParametros
    '
    Me.TsrejParametros.AllowAddNew = true
    Me.TsrejParametros.AllowDelete = true
    Me.TsrejParametros.CadenaOrder = ""
    Me.TsrejParametros.CadenaSQL = ""
    Me.TsrejParametros.CampoIndiceConstruyeComando = ""
    Me.TsrejParametros.CampoOrden = ""
    Me.TsrejParametros.CamposEnMayusculas = Nothing
    Me.TsrejParametros.CamposNoUsuales = ""
    Me.TsrejParametros.CamposNumericos = Nothing
    Me.TsrejParametros.CamposObligatorios = "Codigo"
    Me.TsrejParametros.CamposSinEnter = Nothing
    Me.TsrejParametros.CamposUnicos = "Codigo"
    Me.TsrejParametros.CancelarTeclaFuncion = false
    Me.TsrejParametros.Caption = "Parámetros adicionales a solicitar"
    Me.TsrejParametros.CaptionHeight = 17
    Me.TsrejParametros.ColoresPredeterminados = false
    Me.TsrejParametros.ComandoActualizar = Nothing
    Me.TsrejParametros.ComandoEliminar = Nothing
    Me.TsrejParametros.ComandoInsertar = Nothing
    Me.TsrejParametros.Conexion = Nothing
    Me.TsrejParametros.DescripcionLinea = Nothing
    Me.TsrejParametros.EliminandoLinea = false
    Me.TsrejParametros.FetchRowStyles = true
    Me.TsrejParametros.GroupByAreaVisible = false
    Me.TsrejParametros.GroupByCaption = "Drag a column header here to group by that column"
    Me.TsrejParametros.Images.Add(CType(resources.GetObject("TsrejParametros.Images"),System.Drawing.Image))
    Me.TsrejParametros.Location = New System.Drawing.Point(3, 3)
    Me.TsrejParametros.MarqueePersonalizado = false
    Me.TsrejParametros.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.NoMarquee
    Me.TsrejParametros.Name = "TsrejParametros"
    Me.TsrejParametros.NoActualizarBD = false
    Me.TsrejParametros.OptimizarFiltro = false
    Me.TsrejParametros.PreviewInfo.Location = New System.Drawing.Point(0, 0)
    Me.TsrejParametros.PreviewInfo.Size = New System.Drawing.Size(0, 0)
    Me.TsrejParametros.PreviewInfo.ZoomFactor = 75R
    Me.TsrejParametros.PrimeraColumnaUsual = 0
    Me.TsrejParametros.PrintInfo.PageSettings = CType(resources.GetObject("TsrejParametros.PrintInfo.PageSettings"),System.Drawing.Printing.PageSettings)
    Me.TsrejParametros.RecordSelectorWidth = 17
    Me.TsrejParametros.RejillaFija = false
    Me.TsrejParametros.RestriccionesAEliminar = Nothing
    Me.TsrejParametros.RowDivider.Color = System.Drawing.Color.DarkGray
    Me.TsrejParametros.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
    Me.TsrejParametros.RowHeight = 17
    Me.TsrejParametros.RowSubDividerColor = System.Drawing.Color.DarkGray
    Me.TsrejParametros.Size = New System.Drawing.Size(1276, 520)
    Me.TsrejParametros.SoloLectura = false
    Me.TsrejParametros.TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.ColumnNavigation
    Me.TsrejParametros.TabIndex = 121
    Me.TsrejParametros.Tag = "IND:3|LIN:enumeraciones|CREL:grupo|CREC:grupo"
    Me.TsrejParametros.UltimaColumnaUsual = 9
    Me.TsrejParametros.PropBag = resources.GetString("TsrejParametros.PropBag")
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
    Me.Label15.Text = "Grupo:"
    '
    'TextBox1
    '
    Me.TextBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.TextBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox1.Location = New System.Drawing.Point(366, 83)
    Me.TextBox1.Name = "TextBox1"
    Me.TextBox1.Size = New System.Drawing.Size(508, 22)
    Me.TextBox1.TabIndex = 354
    Me.TextBox1.Tag = "IND:2|NBD:Descripcion"
    '
    'Label2
    '
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(213, 83)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(147, 24)
    Me.Label2.TabIndex = 355
    Me.Label2.Text = "Descripcion:"
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'frmEnumeraciones
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
    Me.AutoScroll = true
    Me.AutoScrollMinSize = New System.Drawing.Size(1325, 700)
    Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
    Me.ClientSize = New System.Drawing.Size(1282, 706)
    Me.ControlBox = false
    Me.Controls.Add(Me.Descripcion)
    Me.Controls.Add(Me.Lineas)
    Me.Controls.Add(Me.Estado)
    Me.Controls.Add(Me.Label15)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.TextBox1)
    Me.DoubleBuffered = true
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
    Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
    Me.KeyPreview = true
    Me.MaximizeBox = false
    Me.MinimizeBox = false
    Me.Name = "frmEnumeraciones"
    Me.ShowInTaskbar = false
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Enumeraciones"
    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    CType(Me.Descripcion, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Lineas.ResumeLayout(false)
    Me.Trabajadores.ResumeLayout(false)
    CType(Me.TsrejParametros, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(false)
    Me.PerformLayout

End Sub
    Friend WithEvents Descripcion As cablin.tsDropDown
    Friend WithEvents Lineas As cablin.TsTabControl
    Friend WithEvents Trabajadores As System.Windows.Forms.TabPage
    Friend WithEvents Estado As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TsrejParametros As cablin.TSRejilla
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
