<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucORGANOSDIRECTIVOS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucORGANOSDIRECTIVOS))
        Me.tbProvincia = New System.Windows.Forms.TextBox
        Me.tbComarca = New System.Windows.Forms.TextBox
        Me.tbMunicipio = New System.Windows.Forms.TextBox
        Me.tsddProvincia = New cablin.tsDropDown
        Me.tsddComarca = New cablin.tsDropDown
        Me.tsddMunicipio = New cablin.tsDropDown
        Me.rbProvincia = New System.Windows.Forms.RadioButton
        Me.rbComarca = New System.Windows.Forms.RadioButton
        Me.rbMunicipio = New System.Windows.Forms.RadioButton
        Me.Estado = New System.Windows.Forms.Label
        Me.cbProvincia = New System.Windows.Forms.ComboBox
        Me.cbComarca = New System.Windows.Forms.ComboBox
        Me.cbMunicipio = New System.Windows.Forms.ComboBox
        Me.rbCualquierMunicipio = New System.Windows.Forms.RadioButton
        Me.tsrejOrganos = New cablin.TSRejilla
        CType(Me.tsddProvincia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsddComarca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsddMunicipio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsrejOrganos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbProvincia
        '
        Me.tbProvincia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbProvincia.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbProvincia.Location = New System.Drawing.Point(458, 300)
        Me.tbProvincia.Name = "tbProvincia"
        Me.tbProvincia.ReadOnly = True
        Me.tbProvincia.Size = New System.Drawing.Size(421, 22)
        Me.tbProvincia.TabIndex = 392
        Me.tbProvincia.Tag = "IND:10|NBD:N-E:NombreProvincia|USC:0|BCO:N"
        '
        'tbComarca
        '
        Me.tbComarca.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbComarca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbComarca.Location = New System.Drawing.Point(458, 270)
        Me.tbComarca.Name = "tbComarca"
        Me.tbComarca.ReadOnly = True
        Me.tbComarca.Size = New System.Drawing.Size(421, 22)
        Me.tbComarca.TabIndex = 391
        Me.tbComarca.Tag = "IND:7|NBD:N-E:NombreComarca|USC:0|BCO:N"
        '
        'tbMunicipio
        '
        Me.tbMunicipio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbMunicipio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMunicipio.Location = New System.Drawing.Point(458, 237)
        Me.tbMunicipio.Name = "tbMunicipio"
        Me.tbMunicipio.ReadOnly = True
        Me.tbMunicipio.Size = New System.Drawing.Size(421, 22)
        Me.tbMunicipio.TabIndex = 390
        Me.tbMunicipio.Tag = "IND:4|NBD:N-E:NombrePoblacion|USC:0|BCO:N"
        '
        'tsddProvincia
        '
        Me.tsddProvincia.AbrirAlPresionarTecla = True
        Me.tsddProvincia.ColumnaEnlazada = Nothing
        Me.tsddProvincia.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPoblaciones"
        Me.tsddProvincia.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsddProvincia.Location = New System.Drawing.Point(241, 300)
        Me.tsddProvincia.MostrarValorEspecial = False
        Me.tsddProvincia.Name = "tsddProvincia"
        Me.tsddProvincia.ReadOnly = True
        Me.tsddProvincia.Rejilla = Nothing
        Me.tsddProvincia.Size = New System.Drawing.Size(209, 22)
        Me.tsddProvincia.TabIndex = 389
        Me.tsddProvincia.Tag = "IND:9|NBD:N-E:Provincia|USC:1"
        Me.tsddProvincia.ValorRealOculto = Nothing
        Me.tsddProvincia.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'tsddComarca
        '
        Me.tsddComarca.AbrirAlPresionarTecla = True
        Me.tsddComarca.ColumnaEnlazada = Nothing
        Me.tsddComarca.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPoblaciones"
        Me.tsddComarca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsddComarca.Location = New System.Drawing.Point(241, 270)
        Me.tsddComarca.MostrarValorEspecial = False
        Me.tsddComarca.Name = "tsddComarca"
        Me.tsddComarca.ReadOnly = True
        Me.tsddComarca.Rejilla = Nothing
        Me.tsddComarca.Size = New System.Drawing.Size(209, 22)
        Me.tsddComarca.TabIndex = 388
        Me.tsddComarca.Tag = "IND:6|NBD:N-E:Comarca|USC:1"
        Me.tsddComarca.ValorRealOculto = Nothing
        Me.tsddComarca.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'tsddMunicipio
        '
        Me.tsddMunicipio.AbrirAlPresionarTecla = True
        Me.tsddMunicipio.ColumnaEnlazada = Nothing
        Me.tsddMunicipio.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPoblaciones"
        Me.tsddMunicipio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsddMunicipio.Location = New System.Drawing.Point(241, 237)
        Me.tsddMunicipio.MostrarValorEspecial = False
        Me.tsddMunicipio.Name = "tsddMunicipio"
        Me.tsddMunicipio.ReadOnly = True
        Me.tsddMunicipio.Rejilla = Nothing
        Me.tsddMunicipio.Size = New System.Drawing.Size(209, 22)
        Me.tsddMunicipio.TabIndex = 387
        Me.tsddMunicipio.Tag = "IND:3|NBD:N-E:Poblacion|USC:1"
        Me.tsddMunicipio.ValorRealOculto = Nothing
        Me.tsddMunicipio.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'rbProvincia
        '
        Me.rbProvincia.AccessibleDescription = "rbProvincia"
        Me.rbProvincia.AutoSize = True
        Me.rbProvincia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbProvincia.Location = New System.Drawing.Point(14, 305)
        Me.rbProvincia.Name = "rbProvincia"
        Me.rbProvincia.Size = New System.Drawing.Size(95, 17)
        Me.rbProvincia.TabIndex = 386
        Me.rbProvincia.Text = "Provincia es"
        Me.rbProvincia.UseVisualStyleBackColor = True
        '
        'rbComarca
        '
        Me.rbComarca.AutoSize = True
        Me.rbComarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbComarca.Location = New System.Drawing.Point(14, 270)
        Me.rbComarca.Name = "rbComarca"
        Me.rbComarca.Size = New System.Drawing.Size(91, 17)
        Me.rbComarca.TabIndex = 385
        Me.rbComarca.Text = "Comarca es"
        Me.rbComarca.UseVisualStyleBackColor = True
        '
        'rbMunicipio
        '
        Me.rbMunicipio.AutoSize = True
        Me.rbMunicipio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbMunicipio.Location = New System.Drawing.Point(14, 237)
        Me.rbMunicipio.Name = "rbMunicipio"
        Me.rbMunicipio.Size = New System.Drawing.Size(100, 17)
        Me.rbMunicipio.TabIndex = 384
        Me.rbMunicipio.Text = "Municipio es "
        Me.rbMunicipio.UseVisualStyleBackColor = True
        '
        'Estado
        '
        Me.Estado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Estado.ForeColor = System.Drawing.Color.Red
        Me.Estado.Location = New System.Drawing.Point(15, 15)
        Me.Estado.Name = "Estado"
        Me.Estado.Size = New System.Drawing.Size(866, 16)
        Me.Estado.TabIndex = 393
        '
        'cbProvincia
        '
        Me.cbProvincia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProvincia.Enabled = False
        Me.cbProvincia.FormattingEnabled = True
        Me.cbProvincia.Items.AddRange(New Object() {"=", "<>"})
        Me.cbProvincia.Location = New System.Drawing.Point(163, 297)
        Me.cbProvincia.Name = "cbProvincia"
        Me.cbProvincia.Size = New System.Drawing.Size(64, 21)
        Me.cbProvincia.TabIndex = 434
        Me.cbProvincia.Tag = "IND:8|NBD:N-E:OpProvincia|USC:1"
        '
        'cbComarca
        '
        Me.cbComarca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbComarca.Enabled = False
        Me.cbComarca.FormattingEnabled = True
        Me.cbComarca.Items.AddRange(New Object() {"=", "<>"})
        Me.cbComarca.Location = New System.Drawing.Point(163, 268)
        Me.cbComarca.Name = "cbComarca"
        Me.cbComarca.Size = New System.Drawing.Size(64, 21)
        Me.cbComarca.TabIndex = 433
        Me.cbComarca.Tag = "IND:5|NBD:N-E:OpComarca|USC:1"
        '
        'cbMunicipio
        '
        Me.cbMunicipio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMunicipio.Enabled = False
        Me.cbMunicipio.FormattingEnabled = True
        Me.cbMunicipio.Items.AddRange(New Object() {"=", "<>"})
        Me.cbMunicipio.Location = New System.Drawing.Point(163, 238)
        Me.cbMunicipio.Name = "cbMunicipio"
        Me.cbMunicipio.Size = New System.Drawing.Size(64, 21)
        Me.cbMunicipio.TabIndex = 432
        Me.cbMunicipio.Tag = "IND:2|NBD:N-E:OpMunicipio|USC:1"
        '
        'rbCualquierMunicipio
        '
        Me.rbCualquierMunicipio.AutoSize = True
        Me.rbCualquierMunicipio.Checked = True
        Me.rbCualquierMunicipio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCualquierMunicipio.Location = New System.Drawing.Point(15, 204)
        Me.rbCualquierMunicipio.Name = "rbCualquierMunicipio"
        Me.rbCualquierMunicipio.Size = New System.Drawing.Size(136, 17)
        Me.rbCualquierMunicipio.TabIndex = 437
        Me.rbCualquierMunicipio.TabStop = True
        Me.rbCualquierMunicipio.Text = "Cualquier Municipio"
        Me.rbCualquierMunicipio.UseVisualStyleBackColor = True
        '
        'tsrejOrganos
        '
        Me.tsrejOrganos.AllowUpdateOnBlur = False
        Me.tsrejOrganos.CadenaOrder = Nothing
        Me.tsrejOrganos.CadenaSQL = Nothing
        Me.tsrejOrganos.CampoIndiceConstruyeComando = Nothing
        Me.tsrejOrganos.CampoOrden = ""
        Me.tsrejOrganos.CamposEnMayusculas = Nothing
        Me.tsrejOrganos.CamposNoUsuales = Nothing
        Me.tsrejOrganos.CamposNumericos = Nothing
        Me.tsrejOrganos.CamposObligatorios = Nothing
        Me.tsrejOrganos.CamposSinEnter = Nothing
        Me.tsrejOrganos.CamposUnicos = Nothing
        Me.tsrejOrganos.CancelarTeclaFuncion = False
        Me.tsrejOrganos.Caption = "Seleccione órganos directivos"
        Me.tsrejOrganos.CaptionHeight = 17
        Me.tsrejOrganos.ColoresPredeterminados = True
        Me.tsrejOrganos.ComandoActualizar = Nothing
        Me.tsrejOrganos.ComandoEliminar = Nothing
        Me.tsrejOrganos.ComandoInsertar = Nothing
        Me.tsrejOrganos.Conexion = Nothing
        Me.tsrejOrganos.DescripcionLinea = Nothing
        Me.tsrejOrganos.EliminandoLinea = False
        Me.tsrejOrganos.GroupByCaption = "Drag a column header here to group by that column"
        Me.tsrejOrganos.Images.Add(CType(resources.GetObject("tsrejOrganos.Images"), System.Drawing.Image))
        Me.tsrejOrganos.Location = New System.Drawing.Point(8, 49)
        Me.tsrejOrganos.MarqueePersonalizado = True
        Me.tsrejOrganos.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.tsrejOrganos.Name = "tsrejOrganos"
        Me.tsrejOrganos.OptimizarFiltro = False
        Me.tsrejOrganos.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.tsrejOrganos.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.tsrejOrganos.PreviewInfo.ZoomFactor = 75
        Me.tsrejOrganos.PrimeraColumnaUsual = 0
        Me.tsrejOrganos.PrintInfo.PageSettings = CType(resources.GetObject("tsrejOrganos.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.tsrejOrganos.RecordSelectorWidth = 18
        Me.tsrejOrganos.RejillaFija = False
        Me.tsrejOrganos.RestriccionesAEliminar = Nothing
        Me.tsrejOrganos.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.tsrejOrganos.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.tsrejOrganos.RowHeight = 18
        Me.tsrejOrganos.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.tsrejOrganos.Size = New System.Drawing.Size(430, 141)
        Me.tsrejOrganos.SoloLectura = False
        Me.tsrejOrganos.TabIndex = 438
        Me.tsrejOrganos.Tag = "IND:1|NBD:N-E:Organos"
        Me.tsrejOrganos.Text = "TsRejilla1"
        Me.tsrejOrganos.UltimaColumnaUsual = 1
        Me.tsrejOrganos.PropBag = resources.GetString("tsrejOrganos.PropBag")
        '
        'ucORGANOSDIRECTIVOS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tsrejOrganos)
        Me.Controls.Add(Me.rbCualquierMunicipio)
        Me.Controls.Add(Me.cbProvincia)
        Me.Controls.Add(Me.cbComarca)
        Me.Controls.Add(Me.cbMunicipio)
        Me.Controls.Add(Me.Estado)
        Me.Controls.Add(Me.tbProvincia)
        Me.Controls.Add(Me.tbComarca)
        Me.Controls.Add(Me.tbMunicipio)
        Me.Controls.Add(Me.tsddProvincia)
        Me.Controls.Add(Me.tsddComarca)
        Me.Controls.Add(Me.tsddMunicipio)
        Me.Controls.Add(Me.rbProvincia)
        Me.Controls.Add(Me.rbComarca)
        Me.Controls.Add(Me.rbMunicipio)
        Me.Name = "ucORGANOSDIRECTIVOS"
        Me.Size = New System.Drawing.Size(911, 359)
        Me.Tag = "APSB:S"
        CType(Me.tsddProvincia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsddComarca, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsddMunicipio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsrejOrganos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents tbProvincia As System.Windows.Forms.TextBox
    Public WithEvents tbComarca As System.Windows.Forms.TextBox
    Public WithEvents tbMunicipio As System.Windows.Forms.TextBox
    Friend WithEvents tsddProvincia As cablin.tsDropDown
    Friend WithEvents tsddComarca As cablin.tsDropDown
    Friend WithEvents tsddMunicipio As cablin.tsDropDown
    Friend WithEvents rbProvincia As System.Windows.Forms.RadioButton
    Friend WithEvents rbComarca As System.Windows.Forms.RadioButton
    Friend WithEvents rbMunicipio As System.Windows.Forms.RadioButton
    Friend WithEvents Estado As System.Windows.Forms.Label
    Friend WithEvents cbProvincia As System.Windows.Forms.ComboBox
    Friend WithEvents cbComarca As System.Windows.Forms.ComboBox
    Friend WithEvents cbMunicipio As System.Windows.Forms.ComboBox
    Friend WithEvents rbCualquierMunicipio As System.Windows.Forms.RadioButton
    Public WithEvents tsrejOrganos As cablin.TSRejilla
End Class
