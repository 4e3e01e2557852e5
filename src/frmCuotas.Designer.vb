<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCuotas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCuotas))
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.C1DateEdit1 = New C1.Win.C1Input.C1DateEdit
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Estado = New System.Windows.Forms.Label
        Me.Periodo = New cablin.tsDropDown
        Me.Lineas = New cablin.TsTabControl
        Me.Precios = New System.Windows.Forms.TabPage
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.C1NumericEdit7 = New C1.Win.C1Input.C1NumericEdit
        Me.Label9 = New System.Windows.Forms.Label
        Me.C1NumericEdit6 = New C1.Win.C1Input.C1NumericEdit
        Me.Label8 = New System.Windows.Forms.Label
        Me.C1NumericEdit5 = New C1.Win.C1Input.C1NumericEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.C1NumericEdit4 = New C1.Win.C1Input.C1NumericEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.C1NumericEdit3 = New C1.Win.C1Input.C1NumericEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.C1NumericEdit1 = New C1.Win.C1Input.C1NumericEdit
        Me.C1NumericEdit8 = New C1.Win.C1Input.C1NumericEdit
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.C1NumericEdit15 = New C1.Win.C1Input.C1NumericEdit
        Me.Label12 = New System.Windows.Forms.Label
        Me.C1NumericEdit9 = New C1.Win.C1Input.C1NumericEdit
        Me.Label13 = New System.Windows.Forms.Label
        Me.C1NumericEdit10 = New C1.Win.C1Input.C1NumericEdit
        Me.Label15 = New System.Windows.Forms.Label
        Me.C1NumericEdit11 = New C1.Win.C1Input.C1NumericEdit
        Me.Label17 = New System.Windows.Forms.Label
        Me.C1NumericEdit12 = New C1.Win.C1Input.C1NumericEdit
        Me.Label18 = New System.Windows.Forms.Label
        Me.C1NumericEdit13 = New C1.Win.C1Input.C1NumericEdit
        Me.Label19 = New System.Windows.Forms.Label
        Me.C1NumericEdit14 = New C1.Win.C1Input.C1NumericEdit
        Me.TsDropDown1 = New cablin.tsDropDown
        Me.C1DateEdit2 = New C1.Win.C1Input.C1DateEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.C1NumericEdit2 = New C1.Win.C1Input.C1NumericEdit
        Me.cbFinalizado = New System.Windows.Forms.CheckBox
        CType(Me.C1DateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Periodo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Lineas.SuspendLayout()
        Me.Precios.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.C1NumericEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NumericEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NumericEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NumericEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NumericEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NumericEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NumericEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.C1NumericEdit15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NumericEdit9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NumericEdit10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NumericEdit11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NumericEdit12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NumericEdit13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NumericEdit14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TsDropDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NumericEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(88, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 16)
        Me.Label4.TabIndex = 312
        Me.Label4.Text = "Periodo:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(304, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 24)
        Me.Label1.TabIndex = 305
        Me.Label1.Text = "Serie:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DateEdit1
        '
        Me.C1DateEdit1.Calendar.MonthlyBoldedDates = New Date(1) {#6/5/2002#, #6/16/2002#}
        Me.C1DateEdit1.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.C1DateEdit1.Calendar.UIStrings.Content = New String() {"&Clear:&Limpiar", "&Today:&Hoy"}
        Me.C1DateEdit1.CustomFormat = "dd/MM/yyyy"
        Me.C1DateEdit1.DisableOnNoData = False
        Me.C1DateEdit1.EmptyAsNull = True
        Me.C1DateEdit1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit1.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DateEdit1.Location = New System.Drawing.Point(165, 130)
        Me.C1DateEdit1.Name = "C1DateEdit1"
        Me.C1DateEdit1.Size = New System.Drawing.Size(109, 22)
        Me.C1DateEdit1.TabIndex = 300
        Me.C1DateEdit1.Tag = "IND:4|NBD:FechaInicioPeriodo|USC:1"
        Me.C1DateEdit1.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.C1DateEdit1.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(20, 134)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(136, 16)
        Me.Label14.TabIndex = 301
        Me.Label14.Text = "Fecha Inicio Periodo:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(9, 169)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(147, 24)
        Me.Label16.TabIndex = 288
        Me.Label16.Text = "Concepto:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox6
        '
        Me.TextBox6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(164, 169)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(448, 22)
        Me.TextBox6.TabIndex = 287
        Me.TextBox6.Tag = "IND:7|NBD:Concepto"
        '
        'Estado
        '
        Me.Estado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Estado.ForeColor = System.Drawing.Color.Red
        Me.Estado.Location = New System.Drawing.Point(23, 63)
        Me.Estado.Name = "Estado"
        Me.Estado.Size = New System.Drawing.Size(868, 16)
        Me.Estado.TabIndex = 260
        Me.Estado.Text = "Estado:"
        '
        'Periodo
        '
        Me.Periodo.AbrirAlPresionarTecla = False
        Me.Periodo.ColumnaEnlazada = Nothing
        Me.Periodo.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDSocios"
        Me.Periodo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Periodo.Location = New System.Drawing.Point(164, 91)
        Me.Periodo.MostrarValorEspecial = False
        Me.Periodo.Name = "Periodo"
        Me.Periodo.Rejilla = Nothing
        Me.Periodo.Size = New System.Drawing.Size(124, 22)
        Me.Periodo.TabIndex = 273
        Me.Periodo.Tag = "IND:1|NBD:Periodo|CIN:S|BCO:n"
        Me.Periodo.ValorRealOculto = Nothing
        Me.Periodo.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Lineas
        '
        Me.Lineas.CausesValidation = False
        Me.Lineas.Controls.Add(Me.Precios)
        Me.Lineas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lineas.Location = New System.Drawing.Point(15, 207)
        Me.Lineas.Name = "Lineas"
        Me.Lineas.SelectedIndex = 0
        Me.Lineas.Size = New System.Drawing.Size(876, 419)
        Me.Lineas.TabIndex = 266
        Me.Lineas.TabStop = False
        '
        'Precios
        '
        Me.Precios.BackColor = System.Drawing.SystemColors.Control
        Me.Precios.Controls.Add(Me.Label11)
        Me.Precios.Controls.Add(Me.GroupBox2)
        Me.Precios.Controls.Add(Me.C1NumericEdit8)
        Me.Precios.Controls.Add(Me.GroupBox1)
        Me.Precios.Location = New System.Drawing.Point(4, 22)
        Me.Precios.Name = "Precios"
        Me.Precios.Size = New System.Drawing.Size(868, 393)
        Me.Precios.TabIndex = 18
        Me.Precios.Text = "Precios"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(69, 347)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(199, 19)
        Me.Label11.TabIndex = 379
        Me.Label11.Text = "€ Mínimo:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.C1NumericEdit7)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.C1NumericEdit6)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.C1NumericEdit5)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.C1NumericEdit4)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.C1NumericEdit3)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.C1NumericEdit1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 14)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(414, 304)
        Me.GroupBox2.TabIndex = 367
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Precios Por Hectárea."
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(58, 219)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(199, 19)
        Me.Label10.TabIndex = 377
        Me.Label10.Text = "€ Ha. Dehesa:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'C1NumericEdit7
        '
        Me.C1NumericEdit7.DataType = GetType(Double)
        Me.C1NumericEdit7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NumericEdit7.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.C1NumericEdit7.Location = New System.Drawing.Point(263, 216)
        Me.C1NumericEdit7.Name = "C1NumericEdit7"
        Me.C1NumericEdit7.Size = New System.Drawing.Size(120, 22)
        Me.C1NumericEdit7.TabIndex = 376
        Me.C1NumericEdit7.Tag = "IND:13|NBD:Dehesa"
        Me.C1NumericEdit7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NumericEdit7.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(58, 182)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(199, 19)
        Me.Label9.TabIndex = 375
        Me.Label9.Text = "€ Ha. Olivar Secano:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'C1NumericEdit6
        '
        Me.C1NumericEdit6.DataType = GetType(Double)
        Me.C1NumericEdit6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NumericEdit6.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.C1NumericEdit6.Location = New System.Drawing.Point(263, 179)
        Me.C1NumericEdit6.Name = "C1NumericEdit6"
        Me.C1NumericEdit6.Size = New System.Drawing.Size(120, 22)
        Me.C1NumericEdit6.TabIndex = 374
        Me.C1NumericEdit6.Tag = "IND:12|NBD:OlivarSecano"
        Me.C1NumericEdit6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NumericEdit6.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(58, 148)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(199, 19)
        Me.Label8.TabIndex = 373
        Me.Label8.Text = "€ Ha. Extensivo Secano:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'C1NumericEdit5
        '
        Me.C1NumericEdit5.DataType = GetType(Double)
        Me.C1NumericEdit5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NumericEdit5.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.C1NumericEdit5.Location = New System.Drawing.Point(263, 145)
        Me.C1NumericEdit5.Name = "C1NumericEdit5"
        Me.C1NumericEdit5.Size = New System.Drawing.Size(120, 22)
        Me.C1NumericEdit5.TabIndex = 372
        Me.C1NumericEdit5.Tag = "IND:11|NBD:ExtensivoSecano"
        Me.C1NumericEdit5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NumericEdit5.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(58, 115)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(199, 19)
        Me.Label7.TabIndex = 371
        Me.Label7.Text = "€ Ha. Olivar Regadío:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'C1NumericEdit4
        '
        Me.C1NumericEdit4.DataType = GetType(Double)
        Me.C1NumericEdit4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NumericEdit4.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.C1NumericEdit4.Location = New System.Drawing.Point(263, 112)
        Me.C1NumericEdit4.Name = "C1NumericEdit4"
        Me.C1NumericEdit4.Size = New System.Drawing.Size(120, 22)
        Me.C1NumericEdit4.TabIndex = 370
        Me.C1NumericEdit4.Tag = "IND:10|NBD:OlivarRegadio"
        Me.C1NumericEdit4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NumericEdit4.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(58, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(199, 19)
        Me.Label6.TabIndex = 369
        Me.Label6.Text = "€ Ha. Frutal:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'C1NumericEdit3
        '
        Me.C1NumericEdit3.DataType = GetType(Double)
        Me.C1NumericEdit3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NumericEdit3.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.C1NumericEdit3.Location = New System.Drawing.Point(263, 78)
        Me.C1NumericEdit3.Name = "C1NumericEdit3"
        Me.C1NumericEdit3.Size = New System.Drawing.Size(120, 22)
        Me.C1NumericEdit3.TabIndex = 368
        Me.C1NumericEdit3.Tag = "IND:9|NBD:Frutal"
        Me.C1NumericEdit3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NumericEdit3.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(58, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(199, 19)
        Me.Label5.TabIndex = 367
        Me.Label5.Text = "€ Por Ha. Extensivo Regadío:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'C1NumericEdit1
        '
        Me.C1NumericEdit1.DataType = GetType(Double)
        Me.C1NumericEdit1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NumericEdit1.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.C1NumericEdit1.Location = New System.Drawing.Point(263, 45)
        Me.C1NumericEdit1.Name = "C1NumericEdit1"
        Me.C1NumericEdit1.Size = New System.Drawing.Size(120, 22)
        Me.C1NumericEdit1.TabIndex = 366
        Me.C1NumericEdit1.Tag = "IND:8|NBD:ExtensivoRegadio"
        Me.C1NumericEdit1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NumericEdit1.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'C1NumericEdit8
        '
        Me.C1NumericEdit8.DataType = GetType(Double)
        Me.C1NumericEdit8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NumericEdit8.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.C1NumericEdit8.Location = New System.Drawing.Point(274, 344)
        Me.C1NumericEdit8.Name = "C1NumericEdit8"
        Me.C1NumericEdit8.Size = New System.Drawing.Size(120, 22)
        Me.C1NumericEdit8.TabIndex = 378
        Me.C1NumericEdit8.Tag = "IND:21|NBD:Minimo"
        Me.C1NumericEdit8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NumericEdit8.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.C1NumericEdit15)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.C1NumericEdit9)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.C1NumericEdit10)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.C1NumericEdit11)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.C1NumericEdit12)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.C1NumericEdit13)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.C1NumericEdit14)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(442, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(416, 304)
        Me.GroupBox1.TabIndex = 366
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Precios Para Socios sin Fincas"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(56, 252)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(199, 19)
        Me.Label20.TabIndex = 391
        Me.Label20.Text = "€ Otros Socios:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'C1NumericEdit15
        '
        Me.C1NumericEdit15.DataType = GetType(Double)
        Me.C1NumericEdit15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NumericEdit15.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.C1NumericEdit15.Location = New System.Drawing.Point(261, 249)
        Me.C1NumericEdit15.Name = "C1NumericEdit15"
        Me.C1NumericEdit15.Size = New System.Drawing.Size(120, 22)
        Me.C1NumericEdit15.TabIndex = 390
        Me.C1NumericEdit15.Tag = "IND:20|NBD:SinFincasOtros"
        Me.C1NumericEdit15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NumericEdit15.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(56, 216)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(199, 19)
        Me.Label12.TabIndex = 389
        Me.Label12.Text = "€ Socios S.L.:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'C1NumericEdit9
        '
        Me.C1NumericEdit9.DataType = GetType(Double)
        Me.C1NumericEdit9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NumericEdit9.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.C1NumericEdit9.Location = New System.Drawing.Point(261, 213)
        Me.C1NumericEdit9.Name = "C1NumericEdit9"
        Me.C1NumericEdit9.Size = New System.Drawing.Size(120, 22)
        Me.C1NumericEdit9.TabIndex = 388
        Me.C1NumericEdit9.Tag = "IND:19|NBD:SinFincasSL"
        Me.C1NumericEdit9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NumericEdit9.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(56, 179)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(199, 19)
        Me.Label13.TabIndex = 387
        Me.Label13.Text = "€ Socios S.A.:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'C1NumericEdit10
        '
        Me.C1NumericEdit10.DataType = GetType(Double)
        Me.C1NumericEdit10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NumericEdit10.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.C1NumericEdit10.Location = New System.Drawing.Point(261, 176)
        Me.C1NumericEdit10.Name = "C1NumericEdit10"
        Me.C1NumericEdit10.Size = New System.Drawing.Size(120, 22)
        Me.C1NumericEdit10.TabIndex = 386
        Me.C1NumericEdit10.Tag = "IND:18|NBD:SinFincasSA"
        Me.C1NumericEdit10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NumericEdit10.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(56, 145)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(199, 19)
        Me.Label15.TabIndex = 385
        Me.Label15.Text = "€ Ha. Socios C.B.:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'C1NumericEdit11
        '
        Me.C1NumericEdit11.DataType = GetType(Double)
        Me.C1NumericEdit11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NumericEdit11.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.C1NumericEdit11.Location = New System.Drawing.Point(261, 142)
        Me.C1NumericEdit11.Name = "C1NumericEdit11"
        Me.C1NumericEdit11.Size = New System.Drawing.Size(120, 22)
        Me.C1NumericEdit11.TabIndex = 384
        Me.C1NumericEdit11.Tag = "IND:17|NBD:SinFincasCB"
        Me.C1NumericEdit11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NumericEdit11.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(56, 112)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(199, 19)
        Me.Label17.TabIndex = 383
        Me.Label17.Text = "€ Socios Cooperativas:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'C1NumericEdit12
        '
        Me.C1NumericEdit12.DataType = GetType(Double)
        Me.C1NumericEdit12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NumericEdit12.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.C1NumericEdit12.Location = New System.Drawing.Point(261, 109)
        Me.C1NumericEdit12.Name = "C1NumericEdit12"
        Me.C1NumericEdit12.Size = New System.Drawing.Size(120, 22)
        Me.C1NumericEdit12.TabIndex = 382
        Me.C1NumericEdit12.Tag = "IND:16|NBD:SinFincasCoop"
        Me.C1NumericEdit12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NumericEdit12.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(56, 78)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(199, 19)
        Me.Label18.TabIndex = 381
        Me.Label18.Text = "€ Socios S.A.T.:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'C1NumericEdit13
        '
        Me.C1NumericEdit13.DataType = GetType(Double)
        Me.C1NumericEdit13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NumericEdit13.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.C1NumericEdit13.Location = New System.Drawing.Point(261, 75)
        Me.C1NumericEdit13.Name = "C1NumericEdit13"
        Me.C1NumericEdit13.Size = New System.Drawing.Size(120, 22)
        Me.C1NumericEdit13.TabIndex = 380
        Me.C1NumericEdit13.Tag = "IND:15|NBD:SinFincasSAT"
        Me.C1NumericEdit13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NumericEdit13.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(56, 45)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(199, 19)
        Me.Label19.TabIndex = 379
        Me.Label19.Text = "€ Socios Individuales:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'C1NumericEdit14
        '
        Me.C1NumericEdit14.DataType = GetType(Double)
        Me.C1NumericEdit14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NumericEdit14.FormatType = C1.Win.C1Input.FormatTypeEnum.FixedPoint
        Me.C1NumericEdit14.Location = New System.Drawing.Point(261, 42)
        Me.C1NumericEdit14.Name = "C1NumericEdit14"
        Me.C1NumericEdit14.Size = New System.Drawing.Size(120, 22)
        Me.C1NumericEdit14.TabIndex = 378
        Me.C1NumericEdit14.Tag = "IND:14|NBD:SinFincasInd"
        Me.C1NumericEdit14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NumericEdit14.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'TsDropDown1
        '
        Me.TsDropDown1.AbrirAlPresionarTecla = True
        Me.TsDropDown1.ColumnaEnlazada = Nothing
        Me.TsDropDown1.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDSocios"
        Me.TsDropDown1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TsDropDown1.Location = New System.Drawing.Point(361, 91)
        Me.TsDropDown1.MostrarValorEspecial = False
        Me.TsDropDown1.Name = "TsDropDown1"
        Me.TsDropDown1.Rejilla = Nothing
        Me.TsDropDown1.Size = New System.Drawing.Size(251, 22)
        Me.TsDropDown1.TabIndex = 347
        Me.TsDropDown1.Tag = "IND:2|NBD:N-E:Serie|BCO:O"
        Me.TsDropDown1.ValorRealOculto = Nothing
        Me.TsDropDown1.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'C1DateEdit2
        '
        Me.C1DateEdit2.Calendar.MonthlyBoldedDates = New Date(1) {#6/5/2002#, #6/16/2002#}
        Me.C1DateEdit2.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.C1DateEdit2.Calendar.UIStrings.Content = New String() {"&Clear:&Limpiar", "&Today:&Hoy"}
        Me.C1DateEdit2.CustomFormat = "dd/MM/yyyy"
        Me.C1DateEdit2.DisableOnNoData = False
        Me.C1DateEdit2.EmptyAsNull = True
        Me.C1DateEdit2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit2.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DateEdit2.Location = New System.Drawing.Point(503, 130)
        Me.C1DateEdit2.Name = "C1DateEdit2"
        Me.C1DateEdit2.Size = New System.Drawing.Size(109, 22)
        Me.C1DateEdit2.TabIndex = 348
        Me.C1DateEdit2.Tag = "IND:5|NBD:FechaFinPeriodo|USC:1"
        Me.C1DateEdit2.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.C1DateEdit2.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(379, 134)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 16)
        Me.Label2.TabIndex = 349
        Me.Label2.Text = "Fecha Fin Periodo:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(629, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 19)
        Me.Label3.TabIndex = 351
        Me.Label3.Text = "Contador Recibos:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'C1NumericEdit2
        '
        Me.C1NumericEdit2.DataType = GetType(Short)
        Me.C1NumericEdit2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NumericEdit2.FormatType = C1.Win.C1Input.FormatTypeEnum.[Integer]
        Me.C1NumericEdit2.Location = New System.Drawing.Point(771, 130)
        Me.C1NumericEdit2.Name = "C1NumericEdit2"
        Me.C1NumericEdit2.Size = New System.Drawing.Size(120, 22)
        Me.C1NumericEdit2.TabIndex = 350
        Me.C1NumericEdit2.Tag = "IND:6|NBD:ContadorRecibos|USC:0"
        Me.C1NumericEdit2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NumericEdit2.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'cbFinalizado
        '
        Me.cbFinalizado.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbFinalizado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFinalizado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbFinalizado.Location = New System.Drawing.Point(660, 91)
        Me.cbFinalizado.Name = "cbFinalizado"
        Me.cbFinalizado.Size = New System.Drawing.Size(231, 22)
        Me.cbFinalizado.TabIndex = 365
        Me.cbFinalizado.Tag = "IND:3|NBD:Finalizado|USC:1"
        Me.cbFinalizado.Text = "Periodo Finalizado"
        Me.cbFinalizado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmCuotas
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(1325, 700)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(950, 742)
        Me.ControlBox = False
        Me.Controls.Add(Me.cbFinalizado)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.C1NumericEdit2)
        Me.Controls.Add(Me.C1DateEdit2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TsDropDown1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Periodo)
        Me.Controls.Add(Me.C1DateEdit1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Lineas)
        Me.Controls.Add(Me.Estado)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCuotas"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cuotas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.C1DateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Periodo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Lineas.ResumeLayout(False)
        Me.Precios.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.C1NumericEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NumericEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NumericEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NumericEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NumericEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NumericEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NumericEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.C1NumericEdit15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NumericEdit9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NumericEdit10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NumericEdit11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NumericEdit12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NumericEdit13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NumericEdit14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TsDropDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NumericEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Periodo As cablin.tsDropDown
    Friend WithEvents Lineas As cablin.TsTabControl
    Friend WithEvents Precios As System.Windows.Forms.TabPage
    Friend WithEvents Estado As System.Windows.Forms.Label
    Friend WithEvents C1DateEdit1 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TsDropDown1 As cablin.tsDropDown
    Friend WithEvents C1DateEdit2 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents C1NumericEdit2 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents cbFinalizado As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents C1NumericEdit7 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents C1NumericEdit6 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents C1NumericEdit5 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents C1NumericEdit4 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents C1NumericEdit3 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents C1NumericEdit1 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1NumericEdit8 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents C1NumericEdit15 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents C1NumericEdit9 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents C1NumericEdit10 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents C1NumericEdit11 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents C1NumericEdit12 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents C1NumericEdit13 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents C1NumericEdit14 As C1.Win.C1Input.C1NumericEdit
End Class
