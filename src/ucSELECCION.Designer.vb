<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucSELECCION
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucSELECCION))
        Me.Estado = New System.Windows.Forms.Label()
        Me.tsrejTiposInformacion = New cablin.TSRejilla()
        CType(Me.tsrejTiposInformacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Estado
        '
        Me.Estado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Estado.ForeColor = System.Drawing.Color.Red
        Me.Estado.Location = New System.Drawing.Point(15, 15)
        Me.Estado.Name = "Estado"
        Me.Estado.Size = New System.Drawing.Size(622, 16)
        Me.Estado.TabIndex = 393
        '
        'tsrejTiposInformacion
        '
        Me.tsrejTiposInformacion.AllowUpdateOnBlur = False
        Me.tsrejTiposInformacion.CadenaOrder = Nothing
        Me.tsrejTiposInformacion.CadenaSQL = Nothing
        Me.tsrejTiposInformacion.CampoIndiceConstruyeComando = Nothing
        Me.tsrejTiposInformacion.CampoOrden = ""
        Me.tsrejTiposInformacion.CamposEnMayusculas = Nothing
        Me.tsrejTiposInformacion.CamposNoUsuales = Nothing
        Me.tsrejTiposInformacion.CamposNumericos = Nothing
        Me.tsrejTiposInformacion.CamposObligatorios = Nothing
        Me.tsrejTiposInformacion.CamposSinEnter = Nothing
        Me.tsrejTiposInformacion.CamposUnicos = Nothing
        Me.tsrejTiposInformacion.CancelarTeclaFuncion = False
        Me.tsrejTiposInformacion.Caption = "Seleccione "
        Me.tsrejTiposInformacion.CaptionHeight = 17
        Me.tsrejTiposInformacion.ColoresPredeterminados = True
        Me.tsrejTiposInformacion.ComandoActualizar = Nothing
        Me.tsrejTiposInformacion.ComandoEliminar = Nothing
        Me.tsrejTiposInformacion.ComandoInsertar = Nothing
        Me.tsrejTiposInformacion.Conexion = Nothing
        Me.tsrejTiposInformacion.DescripcionLinea = Nothing
        Me.tsrejTiposInformacion.EliminandoLinea = False
        Me.tsrejTiposInformacion.GroupByCaption = "Drag a column header here to group by that column"
        Me.tsrejTiposInformacion.Images.Add(CType(resources.GetObject("tsrejTiposInformacion.Images"), System.Drawing.Image))
        Me.tsrejTiposInformacion.Location = New System.Drawing.Point(15, 47)
        Me.tsrejTiposInformacion.MarqueePersonalizado = True
        Me.tsrejTiposInformacion.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.tsrejTiposInformacion.Name = "tsrejTiposInformacion"
        Me.tsrejTiposInformacion.NoActualizarBD = False
        Me.tsrejTiposInformacion.OptimizarFiltro = False
        Me.tsrejTiposInformacion.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.tsrejTiposInformacion.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.tsrejTiposInformacion.PreviewInfo.ZoomFactor = 75.0R
        Me.tsrejTiposInformacion.PrimeraColumnaUsual = 0
        Me.tsrejTiposInformacion.PrintInfo.PageSettings = CType(resources.GetObject("tsrejTiposInformacion.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.tsrejTiposInformacion.RecordSelectorWidth = 18
        Me.tsrejTiposInformacion.RejillaFija = False
        Me.tsrejTiposInformacion.RestriccionesAEliminar = Nothing
        Me.tsrejTiposInformacion.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.tsrejTiposInformacion.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.tsrejTiposInformacion.RowHeight = 18
        Me.tsrejTiposInformacion.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.tsrejTiposInformacion.Size = New System.Drawing.Size(622, 306)
        Me.tsrejTiposInformacion.SoloLectura = False
        Me.tsrejTiposInformacion.TabIndex = 438
        Me.tsrejTiposInformacion.Tag = "IND:1|NBD:N-E:Organos"
        Me.tsrejTiposInformacion.Text = "TsRejilla1"
        Me.tsrejTiposInformacion.UltimaColumnaUsual = 1
        Me.tsrejTiposInformacion.PropBag = resources.GetString("tsrejTiposInformacion.PropBag")
        '
        'ucSELECCION
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tsrejTiposInformacion)
        Me.Controls.Add(Me.Estado)
        Me.Name = "ucSELECCION"
        Me.Size = New System.Drawing.Size(645, 370)
        Me.Tag = "APSB:S"
        CType(Me.tsrejTiposInformacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Estado As System.Windows.Forms.Label
    Public WithEvents tsrejTiposInformacion As cablin.TSRejilla
End Class
