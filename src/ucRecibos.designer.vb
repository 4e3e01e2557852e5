<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucRecibos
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
        Me.Estado = New System.Windows.Forms.Label()
        Me.gbFechaEmision = New System.Windows.Forms.GroupBox()
        Me.FechaEmisionFinal = New C1.Win.C1Input.C1DateEdit()
        Me.FechaEmisionInicial = New C1.Win.C1Input.C1DateEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cbFiltrarFechaEmision = New System.Windows.Forms.CheckBox()
        Me.gbFechaPago = New System.Windows.Forms.GroupBox()
        Me.rbIntervaloFechasP = New System.Windows.Forms.RadioButton()
        Me.rbCualquierFechaP = New System.Windows.Forms.RadioButton()
        Me.rbSinFP = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.FechaPagoInicial = New C1.Win.C1Input.C1DateEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FechaPagoFinal = New C1.Win.C1Input.C1DateEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbFiltrarFP = New System.Windows.Forms.CheckBox()
        Me.gbUltimoMovimiento = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tsddSubTipoUMovimiento = New cablin.tsDropDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tsddTipoUMovimiento = New cablin.tsDropDown()
        Me.FechaUMFinal = New C1.Win.C1Input.C1DateEdit()
        Me.FechaUMInicial = New C1.Win.C1Input.C1DateEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbFiltrarUltimoMovimiento = New System.Windows.Forms.CheckBox()
        Me.gbAlgunMovimiento = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tsddSubTipoAMovimiento = New cablin.tsDropDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tsddTipoAMovimiento = New cablin.tsDropDown()
        Me.FechaAMFinal = New C1.Win.C1Input.C1DateEdit()
        Me.FechaAMInicial = New C1.Win.C1Input.C1DateEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbFiltarAlgunMovimiento = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rbForpagSeleccionado = New System.Windows.Forms.RadioButton()
        Me.rbForpagTodos = New System.Windows.Forms.RadioButton()
        Me.FormaPago = New cablin.tsDropDown()
        Me.ImporteMaximo = New C1.Win.C1Input.C1NumericEdit()
        Me.ImporteMinimo = New C1.Win.C1Input.C1NumericEdit()
        Me.gbImportes = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cbFiltrarImportes = New System.Windows.Forms.CheckBox()
        Me.cbFiltrarFA = New System.Windows.Forms.CheckBox()
        Me.gbFechaAnulacion = New System.Windows.Forms.GroupBox()
        Me.rbIntervaloFechasA = New System.Windows.Forms.RadioButton()
        Me.rbCualquierFechaA = New System.Windows.Forms.RadioButton()
        Me.rbSinFA = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.FechaAnulacionInicial = New C1.Win.C1Input.C1DateEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.FechaAnulacionFinal = New C1.Win.C1Input.C1DateEdit()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cbFiltrarMovimientoEconomico = New System.Windows.Forms.CheckBox()
        Me.gbFechaEmision.SuspendLayout()
        CType(Me.FechaEmisionFinal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FechaEmisionInicial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFechaPago.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.FechaPagoInicial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FechaPagoFinal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUltimoMovimiento.SuspendLayout()
        CType(Me.tsddSubTipoUMovimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsddTipoUMovimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FechaUMFinal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FechaUMInicial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAlgunMovimiento.SuspendLayout()
        CType(Me.tsddSubTipoAMovimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsddTipoAMovimiento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FechaAMFinal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FechaAMInicial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.FormaPago, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImporteMaximo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImporteMinimo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbImportes.SuspendLayout()
        Me.gbFechaAnulacion.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.FechaAnulacionInicial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FechaAnulacionFinal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Estado
        '
        Me.Estado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Estado.ForeColor = System.Drawing.Color.Red
        Me.Estado.Location = New System.Drawing.Point(15, 15)
        Me.Estado.Name = "Estado"
        Me.Estado.Size = New System.Drawing.Size(1088, 16)
        Me.Estado.TabIndex = 393
        '
        'gbFechaEmision
        '
        Me.gbFechaEmision.Controls.Add(Me.FechaEmisionFinal)
        Me.gbFechaEmision.Controls.Add(Me.FechaEmisionInicial)
        Me.gbFechaEmision.Controls.Add(Me.Label1)
        Me.gbFechaEmision.Controls.Add(Me.Label14)
        Me.gbFechaEmision.Enabled = False
        Me.gbFechaEmision.Location = New System.Drawing.Point(225, 34)
        Me.gbFechaEmision.Name = "gbFechaEmision"
        Me.gbFechaEmision.Size = New System.Drawing.Size(515, 53)
        Me.gbFechaEmision.TabIndex = 398
        Me.gbFechaEmision.TabStop = False
        '
        'FechaEmisionFinal
        '
        Me.FechaEmisionFinal.Calendar.MonthlyBoldedDates = New Date(1) {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.FechaEmisionFinal.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.FechaEmisionFinal.CustomFormat = "dd/MM/yyyy"
        Me.FechaEmisionFinal.DisableOnNoData = False
        Me.FechaEmisionFinal.EmptyAsNull = True
        Me.FechaEmisionFinal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaEmisionFinal.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.FechaEmisionFinal.Location = New System.Drawing.Point(385, 19)
        Me.FechaEmisionFinal.Name = "FechaEmisionFinal"
        Me.FechaEmisionFinal.Size = New System.Drawing.Size(110, 22)
        Me.FechaEmisionFinal.TabIndex = 401
        Me.FechaEmisionFinal.Tag = "IND:3|NBD:N-E:FEFinal"
        Me.FechaEmisionFinal.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.FechaEmisionFinal.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'FechaEmisionInicial
        '
        Me.FechaEmisionInicial.Calendar.MonthlyBoldedDates = New Date(1) {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.FechaEmisionInicial.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.FechaEmisionInicial.CustomFormat = "dd/MM/yyyy"
        Me.FechaEmisionInicial.DisableOnNoData = False
        Me.FechaEmisionInicial.EmptyAsNull = True
        Me.FechaEmisionInicial.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaEmisionInicial.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.FechaEmisionInicial.Location = New System.Drawing.Point(131, 19)
        Me.FechaEmisionInicial.Name = "FechaEmisionInicial"
        Me.FechaEmisionInicial.Size = New System.Drawing.Size(110, 22)
        Me.FechaEmisionInicial.TabIndex = 398
        Me.FechaEmisionInicial.Tag = "IND:2|NBD:N-E:FEInicial"
        Me.FechaEmisionInicial.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.FechaEmisionInicial.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(292, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 22)
        Me.Label1.TabIndex = 400
        Me.Label1.Text = "Fecha Final:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(12, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(92, 22)
        Me.Label14.TabIndex = 399
        Me.Label14.Text = "Fecha Inicial:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbFiltrarFechaEmision
        '
        Me.cbFiltrarFechaEmision.AutoSize = True
        Me.cbFiltrarFechaEmision.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFiltrarFechaEmision.Location = New System.Drawing.Point(18, 53)
        Me.cbFiltrarFechaEmision.Name = "cbFiltrarFechaEmision"
        Me.cbFiltrarFechaEmision.Size = New System.Drawing.Size(184, 17)
        Me.cbFiltrarFechaEmision.TabIndex = 404
        Me.cbFiltrarFechaEmision.Tag = "IND:1|NBD:N-E:FiltrarFE|USC:1"
        Me.cbFiltrarFechaEmision.Text = "Filtrar por Fecha de Emisión"
        Me.cbFiltrarFechaEmision.UseVisualStyleBackColor = True
        '
        'gbFechaPago
        '
        Me.gbFechaPago.Controls.Add(Me.rbIntervaloFechasP)
        Me.gbFechaPago.Controls.Add(Me.rbCualquierFechaP)
        Me.gbFechaPago.Controls.Add(Me.rbSinFP)
        Me.gbFechaPago.Controls.Add(Me.GroupBox7)
        Me.gbFechaPago.Enabled = False
        Me.gbFechaPago.Location = New System.Drawing.Point(18, 113)
        Me.gbFechaPago.Name = "gbFechaPago"
        Me.gbFechaPago.Size = New System.Drawing.Size(524, 133)
        Me.gbFechaPago.TabIndex = 399
        Me.gbFechaPago.TabStop = False
        '
        'rbIntervaloFechasP
        '
        Me.rbIntervaloFechasP.AutoSize = True
        Me.rbIntervaloFechasP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbIntervaloFechasP.Location = New System.Drawing.Point(29, 51)
        Me.rbIntervaloFechasP.Name = "rbIntervaloFechasP"
        Me.rbIntervaloFechasP.Size = New System.Drawing.Size(292, 17)
        Me.rbIntervaloFechasP.TabIndex = 411
        Me.rbIntervaloFechasP.Text = "Con Fechas de Pago en el siguiente Intervalo: "
        Me.rbIntervaloFechasP.UseVisualStyleBackColor = True
        '
        'rbCualquierFechaP
        '
        Me.rbCualquierFechaP.AutoSize = True
        Me.rbCualquierFechaP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCualquierFechaP.Location = New System.Drawing.Point(242, 19)
        Me.rbCualquierFechaP.Name = "rbCualquierFechaP"
        Me.rbCualquierFechaP.Size = New System.Drawing.Size(168, 17)
        Me.rbCualquierFechaP.TabIndex = 410
        Me.rbCualquierFechaP.Text = "Cualquier Fecha de Pago"
        Me.rbCualquierFechaP.UseVisualStyleBackColor = True
        '
        'rbSinFP
        '
        Me.rbSinFP.AutoSize = True
        Me.rbSinFP.Checked = True
        Me.rbSinFP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSinFP.Location = New System.Drawing.Point(29, 19)
        Me.rbSinFP.Name = "rbSinFP"
        Me.rbSinFP.Size = New System.Drawing.Size(133, 17)
        Me.rbSinFP.TabIndex = 409
        Me.rbSinFP.TabStop = True
        Me.rbSinFP.Text = "Sin Fecha de Pago"
        Me.rbSinFP.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.FechaPagoInicial)
        Me.GroupBox7.Controls.Add(Me.Label3)
        Me.GroupBox7.Controls.Add(Me.FechaPagoFinal)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 74)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(507, 49)
        Me.GroupBox7.TabIndex = 408
        Me.GroupBox7.TabStop = False
        '
        'FechaPagoInicial
        '
        Me.FechaPagoInicial.Calendar.MonthlyBoldedDates = New Date(1) {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.FechaPagoInicial.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.FechaPagoInicial.CustomFormat = "dd/MM/yyyy"
        Me.FechaPagoInicial.DisableOnNoData = False
        Me.FechaPagoInicial.EmptyAsNull = True
        Me.FechaPagoInicial.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaPagoInicial.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.FechaPagoInicial.Location = New System.Drawing.Point(137, 19)
        Me.FechaPagoInicial.Name = "FechaPagoInicial"
        Me.FechaPagoInicial.Size = New System.Drawing.Size(110, 22)
        Me.FechaPagoInicial.TabIndex = 398
        Me.FechaPagoInicial.Tag = "IND:5|NBD:N-E:FPInicial"
        Me.FechaPagoInicial.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.FechaPagoInicial.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(28, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 22)
        Me.Label3.TabIndex = 399
        Me.Label3.Text = "Fecha Inicial:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FechaPagoFinal
        '
        Me.FechaPagoFinal.Calendar.MonthlyBoldedDates = New Date(1) {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.FechaPagoFinal.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.FechaPagoFinal.CustomFormat = "dd/MM/yyyy"
        Me.FechaPagoFinal.DisableOnNoData = False
        Me.FechaPagoFinal.EmptyAsNull = True
        Me.FechaPagoFinal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaPagoFinal.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.FechaPagoFinal.Location = New System.Drawing.Point(380, 21)
        Me.FechaPagoFinal.Name = "FechaPagoFinal"
        Me.FechaPagoFinal.Size = New System.Drawing.Size(110, 22)
        Me.FechaPagoFinal.TabIndex = 401
        Me.FechaPagoFinal.Tag = "IND:6|NBD:N-E:FPFinal"
        Me.FechaPagoFinal.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.FechaPagoFinal.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(287, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 22)
        Me.Label2.TabIndex = 400
        Me.Label2.Text = "Fecha Final:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbFiltrarFP
        '
        Me.cbFiltrarFP.AutoSize = True
        Me.cbFiltrarFP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFiltrarFP.Location = New System.Drawing.Point(18, 100)
        Me.cbFiltrarFP.Name = "cbFiltrarFP"
        Me.cbFiltrarFP.Size = New System.Drawing.Size(176, 17)
        Me.cbFiltrarFP.TabIndex = 407
        Me.cbFiltrarFP.Tag = "IND:4|NBD:N-E:FiltrarFP|USC:1"
        Me.cbFiltrarFP.Text = "Filtrar por Fechas de Pago"
        Me.cbFiltrarFP.UseVisualStyleBackColor = True
        '
        'gbUltimoMovimiento
        '
        Me.gbUltimoMovimiento.Controls.Add(Me.cbFiltrarMovimientoEconomico)
        Me.gbUltimoMovimiento.Controls.Add(Me.Label12)
        Me.gbUltimoMovimiento.Controls.Add(Me.tsddSubTipoUMovimiento)
        Me.gbUltimoMovimiento.Controls.Add(Me.Label6)
        Me.gbUltimoMovimiento.Controls.Add(Me.tsddTipoUMovimiento)
        Me.gbUltimoMovimiento.Controls.Add(Me.FechaUMFinal)
        Me.gbUltimoMovimiento.Controls.Add(Me.FechaUMInicial)
        Me.gbUltimoMovimiento.Controls.Add(Me.Label4)
        Me.gbUltimoMovimiento.Controls.Add(Me.Label5)
        Me.gbUltimoMovimiento.Enabled = False
        Me.gbUltimoMovimiento.Location = New System.Drawing.Point(18, 276)
        Me.gbUltimoMovimiento.Name = "gbUltimoMovimiento"
        Me.gbUltimoMovimiento.Size = New System.Drawing.Size(524, 138)
        Me.gbUltimoMovimiento.TabIndex = 400
        Me.gbUltimoMovimiento.TabStop = False
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(5, 104)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(129, 22)
        Me.Label12.TabIndex = 405
        Me.Label12.Text = "Subtipo Movimiento:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tsddSubTipoUMovimiento
        '
        Me.tsddSubTipoUMovimiento.AbrirAlPresionarTecla = False
        Me.tsddSubTipoUMovimiento.ColumnaEnlazada = Nothing
        Me.tsddSubTipoUMovimiento.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPoblaciones"
        Me.tsddSubTipoUMovimiento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsddSubTipoUMovimiento.Location = New System.Drawing.Point(145, 103)
        Me.tsddSubTipoUMovimiento.MostrarValorEspecial = False
        Me.tsddSubTipoUMovimiento.Name = "tsddSubTipoUMovimiento"
        Me.tsddSubTipoUMovimiento.Rejilla = Nothing
        Me.tsddSubTipoUMovimiento.Size = New System.Drawing.Size(353, 22)
        Me.tsddSubTipoUMovimiento.TabIndex = 404
        Me.tsddSubTipoUMovimiento.Tag = "IND:15|NBD:N-E:SubTipoUM"
        Me.tsddSubTipoUMovimiento.ValorRealOculto = Nothing
        Me.tsddSubTipoUMovimiento.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(20, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(114, 22)
        Me.Label6.TabIndex = 403
        Me.Label6.Text = "Tipo Movimiento:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tsddTipoUMovimiento
        '
        Me.tsddTipoUMovimiento.AbrirAlPresionarTecla = False
        Me.tsddTipoUMovimiento.ColumnaEnlazada = Nothing
        Me.tsddTipoUMovimiento.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPoblaciones"
        Me.tsddTipoUMovimiento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsddTipoUMovimiento.Location = New System.Drawing.Point(145, 75)
        Me.tsddTipoUMovimiento.MostrarValorEspecial = False
        Me.tsddTipoUMovimiento.Name = "tsddTipoUMovimiento"
        Me.tsddTipoUMovimiento.Rejilla = Nothing
        Me.tsddTipoUMovimiento.Size = New System.Drawing.Size(353, 22)
        Me.tsddTipoUMovimiento.TabIndex = 402
        Me.tsddTipoUMovimiento.Tag = "IND:14|NBD:N-E:TipoUM"
        Me.tsddTipoUMovimiento.ValorRealOculto = Nothing
        Me.tsddTipoUMovimiento.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'FechaUMFinal
        '
        Me.FechaUMFinal.Calendar.MonthlyBoldedDates = New Date(1) {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.FechaUMFinal.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.FechaUMFinal.CustomFormat = "dd/MM/yyyy"
        Me.FechaUMFinal.DisableOnNoData = False
        Me.FechaUMFinal.EmptyAsNull = True
        Me.FechaUMFinal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaUMFinal.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.FechaUMFinal.Location = New System.Drawing.Point(388, 47)
        Me.FechaUMFinal.Name = "FechaUMFinal"
        Me.FechaUMFinal.Size = New System.Drawing.Size(110, 22)
        Me.FechaUMFinal.TabIndex = 401
        Me.FechaUMFinal.Tag = "IND:13|NBD:N-E:FUMFinal"
        Me.FechaUMFinal.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.FechaUMFinal.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'FechaUMInicial
        '
        Me.FechaUMInicial.Calendar.MonthlyBoldedDates = New Date(1) {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.FechaUMInicial.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.FechaUMInicial.CustomFormat = "dd/MM/yyyy"
        Me.FechaUMInicial.DisableOnNoData = False
        Me.FechaUMInicial.EmptyAsNull = True
        Me.FechaUMInicial.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaUMInicial.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.FechaUMInicial.Location = New System.Drawing.Point(145, 47)
        Me.FechaUMInicial.Name = "FechaUMInicial"
        Me.FechaUMInicial.Size = New System.Drawing.Size(110, 22)
        Me.FechaUMInicial.TabIndex = 398
        Me.FechaUMInicial.Tag = "IND:12|NBD:N-E:FUMInicial"
        Me.FechaUMInicial.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.FechaUMInicial.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(295, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 22)
        Me.Label4.TabIndex = 400
        Me.Label4.Text = "Fecha Final:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(42, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 22)
        Me.Label5.TabIndex = 399
        Me.Label5.Text = "Fecha Inicial:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbFiltrarUltimoMovimiento
        '
        Me.cbFiltrarUltimoMovimiento.AutoSize = True
        Me.cbFiltrarUltimoMovimiento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFiltrarUltimoMovimiento.Location = New System.Drawing.Point(18, 262)
        Me.cbFiltrarUltimoMovimiento.Name = "cbFiltrarUltimoMovimiento"
        Me.cbFiltrarUltimoMovimiento.Size = New System.Drawing.Size(250, 17)
        Me.cbFiltrarUltimoMovimiento.TabIndex = 406
        Me.cbFiltrarUltimoMovimiento.Tag = "IND:10|NBD:N-E:FiltrarFUM|USC:1"
        Me.cbFiltrarUltimoMovimiento.Text = "Filtrar por Fechas de Ultimo Movimiento"
        Me.cbFiltrarUltimoMovimiento.UseVisualStyleBackColor = True
        '
        'gbAlgunMovimiento
        '
        Me.gbAlgunMovimiento.Controls.Add(Me.Label13)
        Me.gbAlgunMovimiento.Controls.Add(Me.tsddSubTipoAMovimiento)
        Me.gbAlgunMovimiento.Controls.Add(Me.Label7)
        Me.gbAlgunMovimiento.Controls.Add(Me.tsddTipoAMovimiento)
        Me.gbAlgunMovimiento.Controls.Add(Me.FechaAMFinal)
        Me.gbAlgunMovimiento.Controls.Add(Me.FechaAMInicial)
        Me.gbAlgunMovimiento.Controls.Add(Me.Label8)
        Me.gbAlgunMovimiento.Controls.Add(Me.Label9)
        Me.gbAlgunMovimiento.Enabled = False
        Me.gbAlgunMovimiento.Location = New System.Drawing.Point(573, 275)
        Me.gbAlgunMovimiento.Name = "gbAlgunMovimiento"
        Me.gbAlgunMovimiento.Size = New System.Drawing.Size(524, 139)
        Me.gbAlgunMovimiento.TabIndex = 401
        Me.gbAlgunMovimiento.TabStop = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(6, 106)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(131, 22)
        Me.Label13.TabIndex = 405
        Me.Label13.Text = "Subtipo Movimiento:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tsddSubTipoAMovimiento
        '
        Me.tsddSubTipoAMovimiento.AbrirAlPresionarTecla = False
        Me.tsddSubTipoAMovimiento.ColumnaEnlazada = Nothing
        Me.tsddSubTipoAMovimiento.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPoblaciones"
        Me.tsddSubTipoAMovimiento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsddSubTipoAMovimiento.Location = New System.Drawing.Point(143, 106)
        Me.tsddSubTipoAMovimiento.MostrarValorEspecial = False
        Me.tsddSubTipoAMovimiento.Name = "tsddSubTipoAMovimiento"
        Me.tsddSubTipoAMovimiento.Rejilla = Nothing
        Me.tsddSubTipoAMovimiento.Size = New System.Drawing.Size(353, 22)
        Me.tsddSubTipoAMovimiento.TabIndex = 404
        Me.tsddSubTipoAMovimiento.Tag = "IND:20|NBD:N-E:SubTipoAM"
        Me.tsddSubTipoAMovimiento.ValorRealOculto = Nothing
        Me.tsddSubTipoAMovimiento.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(23, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 22)
        Me.Label7.TabIndex = 403
        Me.Label7.Text = "Tipo Movimiento:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tsddTipoAMovimiento
        '
        Me.tsddTipoAMovimiento.AbrirAlPresionarTecla = False
        Me.tsddTipoAMovimiento.ColumnaEnlazada = Nothing
        Me.tsddTipoAMovimiento.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPoblaciones"
        Me.tsddTipoAMovimiento.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsddTipoAMovimiento.Location = New System.Drawing.Point(143, 76)
        Me.tsddTipoAMovimiento.MostrarValorEspecial = False
        Me.tsddTipoAMovimiento.Name = "tsddTipoAMovimiento"
        Me.tsddTipoAMovimiento.Rejilla = Nothing
        Me.tsddTipoAMovimiento.Size = New System.Drawing.Size(353, 22)
        Me.tsddTipoAMovimiento.TabIndex = 402
        Me.tsddTipoAMovimiento.Tag = "IND:19|NBD:N-E:TipoAM"
        Me.tsddTipoAMovimiento.ValorRealOculto = Nothing
        Me.tsddTipoAMovimiento.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'FechaAMFinal
        '
        Me.FechaAMFinal.Calendar.MonthlyBoldedDates = New Date(1) {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.FechaAMFinal.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.FechaAMFinal.CustomFormat = "dd/MM/yyyy"
        Me.FechaAMFinal.DisableOnNoData = False
        Me.FechaAMFinal.EmptyAsNull = True
        Me.FechaAMFinal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaAMFinal.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.FechaAMFinal.Location = New System.Drawing.Point(386, 48)
        Me.FechaAMFinal.Name = "FechaAMFinal"
        Me.FechaAMFinal.Size = New System.Drawing.Size(110, 22)
        Me.FechaAMFinal.TabIndex = 401
        Me.FechaAMFinal.Tag = "IND:18|NBD:N-E:FAMFinal"
        Me.FechaAMFinal.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.FechaAMFinal.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'FechaAMInicial
        '
        Me.FechaAMInicial.Calendar.MonthlyBoldedDates = New Date(1) {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.FechaAMInicial.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.FechaAMInicial.CustomFormat = "dd/MM/yyyy"
        Me.FechaAMInicial.DisableOnNoData = False
        Me.FechaAMInicial.EmptyAsNull = True
        Me.FechaAMInicial.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaAMInicial.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.FechaAMInicial.Location = New System.Drawing.Point(143, 48)
        Me.FechaAMInicial.Name = "FechaAMInicial"
        Me.FechaAMInicial.Size = New System.Drawing.Size(110, 22)
        Me.FechaAMInicial.TabIndex = 398
        Me.FechaAMInicial.Tag = "IND:17|NBD:N-E:FAMInicial"
        Me.FechaAMInicial.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.FechaAMInicial.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(293, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 22)
        Me.Label8.TabIndex = 400
        Me.Label8.Text = "Fecha Final:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(45, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(92, 22)
        Me.Label9.TabIndex = 399
        Me.Label9.Text = "Fecha Inicial:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbFiltarAlgunMovimiento
        '
        Me.cbFiltarAlgunMovimiento.AutoSize = True
        Me.cbFiltarAlgunMovimiento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFiltarAlgunMovimiento.Location = New System.Drawing.Point(573, 262)
        Me.cbFiltarAlgunMovimiento.Name = "cbFiltarAlgunMovimiento"
        Me.cbFiltarAlgunMovimiento.Size = New System.Drawing.Size(242, 17)
        Me.cbFiltarAlgunMovimiento.TabIndex = 405
        Me.cbFiltarAlgunMovimiento.Tag = "IND:16|NBD:N-E:FiltrarFAM|USC:1"
        Me.cbFiltarAlgunMovimiento.Text = "Filtar por Fechas de algún Movimiento"
        Me.cbFiltarAlgunMovimiento.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbForpagSeleccionado)
        Me.GroupBox5.Controls.Add(Me.rbForpagTodos)
        Me.GroupBox5.Controls.Add(Me.FormaPago)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(15, 434)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(524, 52)
        Me.GroupBox5.TabIndex = 402
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Forma de pago"
        '
        'rbForpagSeleccionado
        '
        Me.rbForpagSeleccionado.AutoSize = True
        Me.rbForpagSeleccionado.Location = New System.Drawing.Point(143, 19)
        Me.rbForpagSeleccionado.Name = "rbForpagSeleccionado"
        Me.rbForpagSeleccionado.Size = New System.Drawing.Size(164, 17)
        Me.rbForpagSeleccionado.TabIndex = 312
        Me.rbForpagSeleccionado.Text = "Sólo con forma de pago:"
        Me.rbForpagSeleccionado.UseVisualStyleBackColor = True
        '
        'rbForpagTodos
        '
        Me.rbForpagTodos.AutoSize = True
        Me.rbForpagTodos.Checked = True
        Me.rbForpagTodos.Location = New System.Drawing.Point(12, 19)
        Me.rbForpagTodos.Name = "rbForpagTodos"
        Me.rbForpagTodos.Size = New System.Drawing.Size(125, 17)
        Me.rbForpagTodos.TabIndex = 311
        Me.rbForpagTodos.TabStop = True
        Me.rbForpagTodos.Text = "Todos los recibos"
        Me.rbForpagTodos.UseVisualStyleBackColor = True
        '
        'FormaPago
        '
        Me.FormaPago.AbrirAlPresionarTecla = False
        Me.FormaPago.ColumnaEnlazada = Nothing
        Me.FormaPago.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDEnumeraciones"
        Me.FormaPago.Enabled = False
        Me.FormaPago.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormaPago.Location = New System.Drawing.Point(313, 19)
        Me.FormaPago.MostrarValorEspecial = False
        Me.FormaPago.Name = "FormaPago"
        Me.FormaPago.Rejilla = Nothing
        Me.FormaPago.Size = New System.Drawing.Size(183, 22)
        Me.FormaPago.TabIndex = 310
        Me.FormaPago.Tag = "IND:21|NBD:N-E:FormaPago|USC:1"
        Me.FormaPago.ValorRealOculto = Nothing
        Me.FormaPago.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'ImporteMaximo
        '
        Me.ImporteMaximo.DataType = GetType(Double)
        Me.ImporteMaximo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImporteMaximo.FormatType = C1.Win.C1Input.FormatTypeEnum.Numeric
        Me.ImporteMaximo.Location = New System.Drawing.Point(383, 20)
        Me.ImporteMaximo.Name = "ImporteMaximo"
        Me.ImporteMaximo.Size = New System.Drawing.Size(113, 22)
        Me.ImporteMaximo.TabIndex = 404
        Me.ImporteMaximo.Tag = "IND:24|NBD:N-E:ImporteMaximo|USC:1"
        Me.ImporteMaximo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ImporteMaximo.Value = 0.0R
        Me.ImporteMaximo.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'ImporteMinimo
        '
        Me.ImporteMinimo.DataType = GetType(Double)
        Me.ImporteMinimo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImporteMinimo.FormatType = C1.Win.C1Input.FormatTypeEnum.Numeric
        Me.ImporteMinimo.Location = New System.Drawing.Point(140, 20)
        Me.ImporteMinimo.Name = "ImporteMinimo"
        Me.ImporteMinimo.Size = New System.Drawing.Size(113, 22)
        Me.ImporteMinimo.TabIndex = 403
        Me.ImporteMinimo.Tag = "IND:23|NBD:N-E:ImporteMinimo|USC:1"
        Me.ImporteMinimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ImporteMinimo.Value = 0.0R
        Me.ImporteMinimo.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'gbImportes
        '
        Me.gbImportes.Controls.Add(Me.Label10)
        Me.gbImportes.Controls.Add(Me.ImporteMaximo)
        Me.gbImportes.Controls.Add(Me.ImporteMinimo)
        Me.gbImportes.Controls.Add(Me.Label11)
        Me.gbImportes.Enabled = False
        Me.gbImportes.Location = New System.Drawing.Point(573, 433)
        Me.gbImportes.Name = "gbImportes"
        Me.gbImportes.Size = New System.Drawing.Size(524, 50)
        Me.gbImportes.TabIndex = 405
        Me.gbImportes.TabStop = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(270, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(107, 22)
        Me.Label10.TabIndex = 400
        Me.Label10.Text = "Importe Máximo:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(23, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(111, 22)
        Me.Label11.TabIndex = 399
        Me.Label11.Text = "Importe Mínimo:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbFiltrarImportes
        '
        Me.cbFiltrarImportes.AutoSize = True
        Me.cbFiltrarImportes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFiltrarImportes.Location = New System.Drawing.Point(573, 420)
        Me.cbFiltrarImportes.Name = "cbFiltrarImportes"
        Me.cbFiltrarImportes.Size = New System.Drawing.Size(132, 17)
        Me.cbFiltrarImportes.TabIndex = 404
        Me.cbFiltrarImportes.Tag = "IND:22|NBD:N-E:FiltrarImportes|USC:1"
        Me.cbFiltrarImportes.Text = "Filtrar por Importes"
        Me.cbFiltrarImportes.UseVisualStyleBackColor = True
        '
        'cbFiltrarFA
        '
        Me.cbFiltrarFA.AutoSize = True
        Me.cbFiltrarFA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFiltrarFA.Location = New System.Drawing.Point(573, 100)
        Me.cbFiltrarFA.Name = "cbFiltrarFA"
        Me.cbFiltrarFA.Size = New System.Drawing.Size(203, 17)
        Me.cbFiltrarFA.TabIndex = 409
        Me.cbFiltrarFA.Tag = "IND:7|NBD:N-E:FiltrarFA|USC:1"
        Me.cbFiltrarFA.Text = "Filtrar por Fechas de Anulación"
        Me.cbFiltrarFA.UseVisualStyleBackColor = True
        '
        'gbFechaAnulacion
        '
        Me.gbFechaAnulacion.Controls.Add(Me.rbIntervaloFechasA)
        Me.gbFechaAnulacion.Controls.Add(Me.rbCualquierFechaA)
        Me.gbFechaAnulacion.Controls.Add(Me.rbSinFA)
        Me.gbFechaAnulacion.Controls.Add(Me.GroupBox2)
        Me.gbFechaAnulacion.Enabled = False
        Me.gbFechaAnulacion.Location = New System.Drawing.Point(573, 113)
        Me.gbFechaAnulacion.Name = "gbFechaAnulacion"
        Me.gbFechaAnulacion.Size = New System.Drawing.Size(524, 133)
        Me.gbFechaAnulacion.TabIndex = 408
        Me.gbFechaAnulacion.TabStop = False
        '
        'rbIntervaloFechasA
        '
        Me.rbIntervaloFechasA.AutoSize = True
        Me.rbIntervaloFechasA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbIntervaloFechasA.Location = New System.Drawing.Point(29, 51)
        Me.rbIntervaloFechasA.Name = "rbIntervaloFechasA"
        Me.rbIntervaloFechasA.Size = New System.Drawing.Size(319, 17)
        Me.rbIntervaloFechasA.TabIndex = 411
        Me.rbIntervaloFechasA.Text = "Con Fechas de Anulación en el siguiente Intervalo: "
        Me.rbIntervaloFechasA.UseVisualStyleBackColor = True
        '
        'rbCualquierFechaA
        '
        Me.rbCualquierFechaA.AutoSize = True
        Me.rbCualquierFechaA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCualquierFechaA.Location = New System.Drawing.Point(242, 19)
        Me.rbCualquierFechaA.Name = "rbCualquierFechaA"
        Me.rbCualquierFechaA.Size = New System.Drawing.Size(195, 17)
        Me.rbCualquierFechaA.TabIndex = 410
        Me.rbCualquierFechaA.Text = "Cualquier Fecha de Anulación"
        Me.rbCualquierFechaA.UseVisualStyleBackColor = True
        '
        'rbSinFA
        '
        Me.rbSinFA.AutoSize = True
        Me.rbSinFA.Checked = True
        Me.rbSinFA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSinFA.Location = New System.Drawing.Point(29, 19)
        Me.rbSinFA.Name = "rbSinFA"
        Me.rbSinFA.Size = New System.Drawing.Size(160, 17)
        Me.rbSinFA.TabIndex = 409
        Me.rbSinFA.TabStop = True
        Me.rbSinFA.Text = "Sin Fecha de Anulación"
        Me.rbSinFA.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.FechaAnulacionInicial)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.FechaAnulacionFinal)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 74)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(507, 49)
        Me.GroupBox2.TabIndex = 408
        Me.GroupBox2.TabStop = False
        '
        'FechaAnulacionInicial
        '
        Me.FechaAnulacionInicial.Calendar.MonthlyBoldedDates = New Date(1) {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.FechaAnulacionInicial.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.FechaAnulacionInicial.CustomFormat = "dd/MM/yyyy"
        Me.FechaAnulacionInicial.DisableOnNoData = False
        Me.FechaAnulacionInicial.EmptyAsNull = True
        Me.FechaAnulacionInicial.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaAnulacionInicial.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.FechaAnulacionInicial.Location = New System.Drawing.Point(137, 19)
        Me.FechaAnulacionInicial.Name = "FechaAnulacionInicial"
        Me.FechaAnulacionInicial.Size = New System.Drawing.Size(110, 22)
        Me.FechaAnulacionInicial.TabIndex = 398
        Me.FechaAnulacionInicial.Tag = "IND:8|NBD:N-E:FAInicial"
        Me.FechaAnulacionInicial.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.FechaAnulacionInicial.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(28, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(93, 22)
        Me.Label15.TabIndex = 399
        Me.Label15.Text = "Fecha Inicial:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FechaAnulacionFinal
        '
        Me.FechaAnulacionFinal.Calendar.MonthlyBoldedDates = New Date(1) {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.FechaAnulacionFinal.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.FechaAnulacionFinal.CustomFormat = "dd/MM/yyyy"
        Me.FechaAnulacionFinal.DisableOnNoData = False
        Me.FechaAnulacionFinal.EmptyAsNull = True
        Me.FechaAnulacionFinal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaAnulacionFinal.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.FechaAnulacionFinal.Location = New System.Drawing.Point(380, 21)
        Me.FechaAnulacionFinal.Name = "FechaAnulacionFinal"
        Me.FechaAnulacionFinal.Size = New System.Drawing.Size(110, 22)
        Me.FechaAnulacionFinal.TabIndex = 401
        Me.FechaAnulacionFinal.Tag = "IND:9|NBD:N-E:FAFinal"
        Me.FechaAnulacionFinal.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.FechaAnulacionFinal.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(287, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 22)
        Me.Label16.TabIndex = 400
        Me.Label16.Text = "Fecha Final:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbFiltrarMovimientoEconomico
        '
        Me.cbFiltrarMovimientoEconomico.AutoSize = True
        Me.cbFiltrarMovimientoEconomico.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbFiltrarMovimientoEconomico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFiltrarMovimientoEconomico.Location = New System.Drawing.Point(37, 19)
        Me.cbFiltrarMovimientoEconomico.Name = "cbFiltrarMovimientoEconomico"
        Me.cbFiltrarMovimientoEconomico.Size = New System.Drawing.Size(216, 17)
        Me.cbFiltrarMovimientoEconomico.TabIndex = 407
        Me.cbFiltrarMovimientoEconomico.Tag = "IND:11|NBD:N-E:FiltrarMovEconomico|USC:1"
        Me.cbFiltrarMovimientoEconomico.Text = "Filtrar por movimiento económico:"
        Me.cbFiltrarMovimientoEconomico.UseVisualStyleBackColor = True
        '
        'ucRecibos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cbFiltrarFA)
        Me.Controls.Add(Me.gbFechaAnulacion)
        Me.Controls.Add(Me.cbFiltarAlgunMovimiento)
        Me.Controls.Add(Me.cbFiltrarImportes)
        Me.Controls.Add(Me.cbFiltrarUltimoMovimiento)
        Me.Controls.Add(Me.gbImportes)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.gbAlgunMovimiento)
        Me.Controls.Add(Me.cbFiltrarFP)
        Me.Controls.Add(Me.cbFiltrarFechaEmision)
        Me.Controls.Add(Me.gbUltimoMovimiento)
        Me.Controls.Add(Me.gbFechaPago)
        Me.Controls.Add(Me.gbFechaEmision)
        Me.Controls.Add(Me.Estado)
        Me.Name = "ucRecibos"
        Me.Size = New System.Drawing.Size(1126, 502)
        Me.Tag = "APSB:S"
        Me.gbFechaEmision.ResumeLayout(False)
        CType(Me.FechaEmisionFinal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FechaEmisionInicial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFechaPago.ResumeLayout(False)
        Me.gbFechaPago.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.FechaPagoInicial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FechaPagoFinal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUltimoMovimiento.ResumeLayout(False)
        Me.gbUltimoMovimiento.PerformLayout()
        CType(Me.tsddSubTipoUMovimiento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsddTipoUMovimiento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FechaUMFinal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FechaUMInicial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAlgunMovimiento.ResumeLayout(False)
        CType(Me.tsddSubTipoAMovimiento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsddTipoAMovimiento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FechaAMFinal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FechaAMInicial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.FormaPago, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImporteMaximo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImporteMinimo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbImportes.ResumeLayout(False)
        Me.gbFechaAnulacion.ResumeLayout(False)
        Me.gbFechaAnulacion.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.FechaAnulacionInicial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FechaAnulacionFinal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Estado As System.Windows.Forms.Label
    Friend WithEvents gbFechaEmision As System.Windows.Forms.GroupBox
    Friend WithEvents FechaEmisionFinal As C1.Win.C1Input.C1DateEdit
    Friend WithEvents FechaEmisionInicial As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents gbFechaPago As System.Windows.Forms.GroupBox
    Friend WithEvents FechaPagoFinal As C1.Win.C1Input.C1DateEdit
    Friend WithEvents FechaPagoInicial As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gbUltimoMovimiento As System.Windows.Forms.GroupBox
    Friend WithEvents FechaUMFinal As C1.Win.C1Input.C1DateEdit
    Friend WithEvents FechaUMInicial As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tsddTipoUMovimiento As cablin.tsDropDown
    Friend WithEvents gbAlgunMovimiento As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tsddTipoAMovimiento As cablin.tsDropDown
    Friend WithEvents FechaAMFinal As C1.Win.C1Input.C1DateEdit
    Friend WithEvents FechaAMInicial As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbForpagSeleccionado As System.Windows.Forms.RadioButton
    Friend WithEvents rbForpagTodos As System.Windows.Forms.RadioButton
    Friend WithEvents FormaPago As cablin.tsDropDown
    Friend WithEvents cbFiltrarFechaEmision As System.Windows.Forms.CheckBox
    Friend WithEvents cbFiltarAlgunMovimiento As System.Windows.Forms.CheckBox
    Friend WithEvents cbFiltrarUltimoMovimiento As System.Windows.Forms.CheckBox
    Friend WithEvents cbFiltrarFP As System.Windows.Forms.CheckBox
    Friend WithEvents ImporteMaximo As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents ImporteMinimo As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents gbImportes As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cbFiltrarImportes As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents rbCualquierFechaP As System.Windows.Forms.RadioButton
    Friend WithEvents rbSinFP As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rbIntervaloFechasP As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tsddSubTipoUMovimiento As cablin.tsDropDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tsddSubTipoAMovimiento As cablin.tsDropDown
    Friend WithEvents cbFiltrarFA As System.Windows.Forms.CheckBox
    Friend WithEvents gbFechaAnulacion As System.Windows.Forms.GroupBox
    Friend WithEvents rbIntervaloFechasA As System.Windows.Forms.RadioButton
    Friend WithEvents rbCualquierFechaA As System.Windows.Forms.RadioButton
    Friend WithEvents rbSinFA As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents FechaAnulacionInicial As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents FechaAnulacionFinal As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cbFiltrarMovimientoEconomico As System.Windows.Forms.CheckBox

End Class
