<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucFINCAS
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
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cgHDeh = New System.Windows.Forms.CheckBox
        Me.HasDeh = New C1.Win.C1Input.C1NumericEdit
        Me.cgHOliSec = New System.Windows.Forms.CheckBox
        Me.HasOliSec = New C1.Win.C1Input.C1NumericEdit
        Me.cgHExtSec = New System.Windows.Forms.CheckBox
        Me.HasExtSec = New C1.Win.C1Input.C1NumericEdit
        Me.cgHOliReg = New System.Windows.Forms.CheckBox
        Me.HasOliReg = New C1.Win.C1Input.C1NumericEdit
        Me.cgHFruReg = New System.Windows.Forms.CheckBox
        Me.HasFruReg = New C1.Win.C1Input.C1NumericEdit
        Me.cgHExtReg = New System.Windows.Forms.CheckBox
        Me.HasExtReg = New C1.Win.C1Input.C1NumericEdit
        Me.tbProvincia = New System.Windows.Forms.TextBox
        Me.tbComarca = New System.Windows.Forms.TextBox
        Me.tbMunicipio = New System.Windows.Forms.TextBox
        Me.tsddProvincia = New cablin.tsDropDown
        Me.tsddComarca = New cablin.tsDropDown
        Me.tsddMunicipio = New cablin.tsDropDown
        Me.rbProvincia = New System.Windows.Forms.RadioButton
        Me.rbComarca = New System.Windows.Forms.RadioButton
        Me.rbMunicipio = New System.Windows.Forms.RadioButton
        Me.rbCualquierMunicipio = New System.Windows.Forms.RadioButton
        Me.Estado = New System.Windows.Forms.Label
        Me.rbSinFincas = New System.Windows.Forms.RadioButton
        Me.cgHTotal = New System.Windows.Forms.CheckBox
        Me.HasTotal = New C1.Win.C1Input.C1NumericEdit
        Me.cbFiltrarPorSumatorios = New System.Windows.Forms.CheckBox
        Me.tsddOperExtReg = New System.Windows.Forms.ComboBox
        Me.tsddOperFruReg = New System.Windows.Forms.ComboBox
        Me.tsddOperOliReg = New System.Windows.Forms.ComboBox
        Me.tsddOperTotalHas = New System.Windows.Forms.ComboBox
        Me.tsddOperExtSec = New System.Windows.Forms.ComboBox
        Me.tsddOperOliSec = New System.Windows.Forms.ComboBox
        Me.tsddOperDeh = New System.Windows.Forms.ComboBox
        Me.cbProvincia = New System.Windows.Forms.ComboBox
        Me.cbComarca = New System.Windows.Forms.ComboBox
        Me.cbMunicipio = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbPalabras = New System.Windows.Forms.TextBox
        CType(Me.HasDeh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HasOliSec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HasExtSec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HasOliReg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HasFruReg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HasExtReg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsddProvincia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsddComarca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsddMunicipio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HasTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(827, 274)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 414
        Me.Label3.Text = "Valor"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(722, 274)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 413
        Me.Label4.Text = "Operador"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(346, 274)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 412
        Me.Label2.Text = "Valor"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(241, 274)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 411
        Me.Label1.Text = "Operador"
        '
        'cgHDeh
        '
        Me.cgHDeh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cgHDeh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cgHDeh.Location = New System.Drawing.Point(512, 357)
        Me.cgHDeh.Name = "cgHDeh"
        Me.cgHDeh.Size = New System.Drawing.Size(207, 23)
        Me.cgHDeh.TabIndex = 410
        Me.cgHDeh.Tag = "IND:27|NBD:N-E:Dehesa|USC:1"
        Me.cgHDeh.Text = "Hectáreas Dehesa:"
        Me.cgHDeh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HasDeh
        '
        Me.HasDeh.DataType = GetType(Double)
        Me.HasDeh.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HasDeh.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.HasDeh.Location = New System.Drawing.Point(813, 357)
        Me.HasDeh.Name = "HasDeh"
        Me.HasDeh.ReadOnly = True
        Me.HasDeh.Size = New System.Drawing.Size(81, 22)
        Me.HasDeh.TabIndex = 408
        Me.HasDeh.Tag = "IND:29|NBD:N-E:HasDehesa|USC:1"
        Me.HasDeh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.HasDeh.Value = 0R
        Me.HasDeh.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'cgHOliSec
        '
        Me.cgHOliSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cgHOliSec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cgHOliSec.Location = New System.Drawing.Point(512, 328)
        Me.cgHOliSec.Name = "cgHOliSec"
        Me.cgHOliSec.Size = New System.Drawing.Size(207, 23)
        Me.cgHOliSec.TabIndex = 407
        Me.cgHOliSec.Tag = "IND:24|NBD:N-E:OliSec|USC:1"
        Me.cgHOliSec.Text = "Hectáreas Olivar Secano:"
        Me.cgHOliSec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HasOliSec
        '
        Me.HasOliSec.DataType = GetType(Double)
        Me.HasOliSec.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HasOliSec.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.HasOliSec.Location = New System.Drawing.Point(813, 328)
        Me.HasOliSec.Name = "HasOliSec"
        Me.HasOliSec.ReadOnly = True
        Me.HasOliSec.Size = New System.Drawing.Size(81, 22)
        Me.HasOliSec.TabIndex = 405
        Me.HasOliSec.Tag = "IND:26|NBD:N-E:HasOliSec|USC:1"
        Me.HasOliSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.HasOliSec.Value = 0R
        Me.HasOliSec.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'cgHExtSec
        '
        Me.cgHExtSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cgHExtSec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cgHExtSec.Location = New System.Drawing.Point(512, 299)
        Me.cgHExtSec.Name = "cgHExtSec"
        Me.cgHExtSec.Size = New System.Drawing.Size(207, 23)
        Me.cgHExtSec.TabIndex = 404
        Me.cgHExtSec.Tag = "IND:21|NBD:N-E:ExtSec|USC:1"
        Me.cgHExtSec.Text = "Hectáreas Extensivo Secano:"
        Me.cgHExtSec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HasExtSec
        '
        Me.HasExtSec.DataType = GetType(Double)
        Me.HasExtSec.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HasExtSec.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.HasExtSec.Location = New System.Drawing.Point(813, 299)
        Me.HasExtSec.Name = "HasExtSec"
        Me.HasExtSec.ReadOnly = True
        Me.HasExtSec.Size = New System.Drawing.Size(81, 22)
        Me.HasExtSec.TabIndex = 402
        Me.HasExtSec.Tag = "IND:23|NBD:N-E:HasExtSec|USC:1"
        Me.HasExtSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.HasExtSec.Value = 0R
        Me.HasExtSec.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'cgHOliReg
        '
        Me.cgHOliReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cgHOliReg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cgHOliReg.Location = New System.Drawing.Point(31, 358)
        Me.cgHOliReg.Name = "cgHOliReg"
        Me.cgHOliReg.Size = New System.Drawing.Size(207, 23)
        Me.cgHOliReg.TabIndex = 401
        Me.cgHOliReg.Tag = "IND:18|NBD:N-E:OliReg|USC:1"
        Me.cgHOliReg.Text = "Hectáreas Olivar Regadío:"
        Me.cgHOliReg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HasOliReg
        '
        Me.HasOliReg.DataType = GetType(Double)
        Me.HasOliReg.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HasOliReg.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.HasOliReg.Location = New System.Drawing.Point(332, 358)
        Me.HasOliReg.Name = "HasOliReg"
        Me.HasOliReg.ReadOnly = True
        Me.HasOliReg.Size = New System.Drawing.Size(81, 22)
        Me.HasOliReg.TabIndex = 399
        Me.HasOliReg.Tag = "IND:20|NBD:N-E:HasOliReg|USC:1"
        Me.HasOliReg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.HasOliReg.Value = 0R
        Me.HasOliReg.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'cgHFruReg
        '
        Me.cgHFruReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cgHFruReg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cgHFruReg.Location = New System.Drawing.Point(31, 329)
        Me.cgHFruReg.Name = "cgHFruReg"
        Me.cgHFruReg.Size = New System.Drawing.Size(207, 23)
        Me.cgHFruReg.TabIndex = 398
        Me.cgHFruReg.Tag = "IND:15|NBD:N-E:FruReg|USC:1"
        Me.cgHFruReg.Text = "Hectáreas Frutal Regadío:"
        Me.cgHFruReg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HasFruReg
        '
        Me.HasFruReg.DataType = GetType(Double)
        Me.HasFruReg.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HasFruReg.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.HasFruReg.Location = New System.Drawing.Point(332, 329)
        Me.HasFruReg.Name = "HasFruReg"
        Me.HasFruReg.ReadOnly = True
        Me.HasFruReg.Size = New System.Drawing.Size(81, 22)
        Me.HasFruReg.TabIndex = 396
        Me.HasFruReg.Tag = "IND:17|NBD:N-E:HasFruReg|USC:1"
        Me.HasFruReg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.HasFruReg.Value = 0R
        Me.HasFruReg.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'cgHExtReg
        '
        Me.cgHExtReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cgHExtReg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cgHExtReg.Location = New System.Drawing.Point(31, 300)
        Me.cgHExtReg.Name = "cgHExtReg"
        Me.cgHExtReg.Size = New System.Drawing.Size(207, 23)
        Me.cgHExtReg.TabIndex = 395
        Me.cgHExtReg.Tag = "IND:12|NBD:N-E:ExtReg|USC:1"
        Me.cgHExtReg.Text = "Hectáreas Extensivo Regadío:"
        Me.cgHExtReg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HasExtReg
        '
        Me.HasExtReg.DataType = GetType(Double)
        Me.HasExtReg.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HasExtReg.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.HasExtReg.Location = New System.Drawing.Point(332, 300)
        Me.HasExtReg.Name = "HasExtReg"
        Me.HasExtReg.ReadOnly = True
        Me.HasExtReg.Size = New System.Drawing.Size(81, 22)
        Me.HasExtReg.TabIndex = 393
        Me.HasExtReg.Tag = "IND:14|NBD:N-E:HasExtReg|USC:1"
        Me.HasExtReg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.HasExtReg.Value = 0R
        Me.HasExtReg.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'tbProvincia
        '
        Me.tbProvincia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbProvincia.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbProvincia.Location = New System.Drawing.Point(419, 161)
        Me.tbProvincia.Name = "tbProvincia"
        Me.tbProvincia.ReadOnly = True
        Me.tbProvincia.Size = New System.Drawing.Size(463, 22)
        Me.tbProvincia.TabIndex = 392
        Me.tbProvincia.Tag = "IND:9|NBD:N-E:NombreProvincia|USC:0|BCO:N"
        '
        'tbComarca
        '
        Me.tbComarca.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbComarca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbComarca.Location = New System.Drawing.Point(419, 131)
        Me.tbComarca.Name = "tbComarca"
        Me.tbComarca.ReadOnly = True
        Me.tbComarca.Size = New System.Drawing.Size(463, 22)
        Me.tbComarca.TabIndex = 391
        Me.tbComarca.Tag = "IND:6|NBD:N-E:NombreComarca|USC:0|BCO:N"
        '
        'tbMunicipio
        '
        Me.tbMunicipio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbMunicipio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMunicipio.Location = New System.Drawing.Point(419, 98)
        Me.tbMunicipio.Name = "tbMunicipio"
        Me.tbMunicipio.ReadOnly = True
        Me.tbMunicipio.Size = New System.Drawing.Size(463, 22)
        Me.tbMunicipio.TabIndex = 390
        Me.tbMunicipio.Tag = "IND:3|NBD:N-E:NombrePoblacion|USC:0|BCO:N"
        '
        'tsddProvincia
        '
        Me.tsddProvincia.AbrirAlPresionarTecla = False
        Me.tsddProvincia.ColumnaEnlazada = Nothing
        Me.tsddProvincia.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPoblaciones"
        Me.tsddProvincia.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsddProvincia.Location = New System.Drawing.Point(232, 161)
        Me.tsddProvincia.MostrarValorEspecial = False
        Me.tsddProvincia.Name = "tsddProvincia"
        Me.tsddProvincia.Rejilla = Nothing
        Me.tsddProvincia.Size = New System.Drawing.Size(169, 22)
        Me.tsddProvincia.TabIndex = 389
        Me.tsddProvincia.Tag = "IND:8|NBD:N-E:Provincia|USC:1"
        Me.tsddProvincia.ValorRealOculto = Nothing
        Me.tsddProvincia.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'tsddComarca
        '
        Me.tsddComarca.AbrirAlPresionarTecla = False
        Me.tsddComarca.ColumnaEnlazada = Nothing
        Me.tsddComarca.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPoblaciones"
        Me.tsddComarca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsddComarca.Location = New System.Drawing.Point(232, 131)
        Me.tsddComarca.MostrarValorEspecial = False
        Me.tsddComarca.Name = "tsddComarca"
        Me.tsddComarca.Rejilla = Nothing
        Me.tsddComarca.Size = New System.Drawing.Size(169, 22)
        Me.tsddComarca.TabIndex = 388
        Me.tsddComarca.Tag = "IND:5|NBD:N-E:Comarca|USC:1"
        Me.tsddComarca.ValorRealOculto = Nothing
        Me.tsddComarca.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'tsddMunicipio
        '
        Me.tsddMunicipio.AbrirAlPresionarTecla = False
        Me.tsddMunicipio.ColumnaEnlazada = Nothing
        Me.tsddMunicipio.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPoblaciones"
        Me.tsddMunicipio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsddMunicipio.Location = New System.Drawing.Point(232, 98)
        Me.tsddMunicipio.MostrarValorEspecial = False
        Me.tsddMunicipio.Name = "tsddMunicipio"
        Me.tsddMunicipio.Rejilla = Nothing
        Me.tsddMunicipio.Size = New System.Drawing.Size(169, 22)
        Me.tsddMunicipio.TabIndex = 387
        Me.tsddMunicipio.Tag = "IND:2|NBD:N-E:Poblacion|USC:1"
        Me.tsddMunicipio.ValorRealOculto = Nothing
        Me.tsddMunicipio.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'rbProvincia
        '
        Me.rbProvincia.AccessibleDescription = "rbProvincia"
        Me.rbProvincia.AutoSize = True
        Me.rbProvincia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbProvincia.Location = New System.Drawing.Point(32, 166)
        Me.rbProvincia.Name = "rbProvincia"
        Me.rbProvincia.Size = New System.Drawing.Size(113, 17)
        Me.rbProvincia.TabIndex = 386
        Me.rbProvincia.Text = "La Provincia es"
        Me.rbProvincia.UseVisualStyleBackColor = True
        '
        'rbComarca
        '
        Me.rbComarca.AutoSize = True
        Me.rbComarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbComarca.Location = New System.Drawing.Point(32, 131)
        Me.rbComarca.Name = "rbComarca"
        Me.rbComarca.Size = New System.Drawing.Size(109, 17)
        Me.rbComarca.TabIndex = 385
        Me.rbComarca.Text = "La Comarca es"
        Me.rbComarca.UseVisualStyleBackColor = True
        '
        'rbMunicipio
        '
        Me.rbMunicipio.AutoSize = True
        Me.rbMunicipio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbMunicipio.Location = New System.Drawing.Point(32, 98)
        Me.rbMunicipio.Name = "rbMunicipio"
        Me.rbMunicipio.Size = New System.Drawing.Size(115, 17)
        Me.rbMunicipio.TabIndex = 384
        Me.rbMunicipio.Text = "El Municipio es "
        Me.rbMunicipio.UseVisualStyleBackColor = True
        '
        'rbCualquierMunicipio
        '
        Me.rbCualquierMunicipio.AutoSize = True
        Me.rbCualquierMunicipio.Checked = True
        Me.rbCualquierMunicipio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCualquierMunicipio.Location = New System.Drawing.Point(33, 43)
        Me.rbCualquierMunicipio.Name = "rbCualquierMunicipio"
        Me.rbCualquierMunicipio.Size = New System.Drawing.Size(135, 17)
        Me.rbCualquierMunicipio.TabIndex = 383
        Me.rbCualquierMunicipio.TabStop = True
        Me.rbCualquierMunicipio.Text = "Cualquier municipio"
        Me.rbCualquierMunicipio.UseVisualStyleBackColor = True
        '
        'Estado
        '
        Me.Estado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Estado.ForeColor = System.Drawing.Color.Red
        Me.Estado.Location = New System.Drawing.Point(31, 13)
        Me.Estado.Name = "Estado"
        Me.Estado.Size = New System.Drawing.Size(848, 16)
        Me.Estado.TabIndex = 415
        '
        'rbSinFincas
        '
        Me.rbSinFincas.AutoSize = True
        Me.rbSinFincas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSinFincas.Location = New System.Drawing.Point(31, 70)
        Me.rbSinFincas.Name = "rbSinFincas"
        Me.rbSinFincas.Size = New System.Drawing.Size(84, 17)
        Me.rbSinFincas.TabIndex = 416
        Me.rbSinFincas.Text = "Sin Fincas"
        Me.rbSinFincas.UseVisualStyleBackColor = True
        '
        'cgHTotal
        '
        Me.cgHTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cgHTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cgHTotal.Location = New System.Drawing.Point(31, 386)
        Me.cgHTotal.Name = "cgHTotal"
        Me.cgHTotal.Size = New System.Drawing.Size(207, 23)
        Me.cgHTotal.TabIndex = 419
        Me.cgHTotal.Tag = "IND:29|NBD:N-E:Total|USC:1"
        Me.cgHTotal.Text = "Hectáreas Totales:"
        Me.cgHTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HasTotal
        '
        Me.HasTotal.DataType = GetType(Double)
        Me.HasTotal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HasTotal.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.HasTotal.Location = New System.Drawing.Point(332, 386)
        Me.HasTotal.Name = "HasTotal"
        Me.HasTotal.ReadOnly = True
        Me.HasTotal.Size = New System.Drawing.Size(81, 22)
        Me.HasTotal.TabIndex = 417
        Me.HasTotal.Tag = "IND:31|NBD:N-E:HasTotal|USC:1"
        Me.HasTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.HasTotal.Value = 0R
        Me.HasTotal.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'cbFiltrarPorSumatorios
        '
        Me.cbFiltrarPorSumatorios.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFiltrarPorSumatorios.ForeColor = System.Drawing.Color.Red
        Me.cbFiltrarPorSumatorios.Location = New System.Drawing.Point(31, 248)
        Me.cbFiltrarPorSumatorios.Name = "cbFiltrarPorSumatorios"
        Me.cbFiltrarPorSumatorios.Size = New System.Drawing.Size(278, 23)
        Me.cbFiltrarPorSumatorios.TabIndex = 420
        Me.cbFiltrarPorSumatorios.Tag = "IND:11|NBD:N-E:FiltrarPorSumatorio|USC:1"
        Me.cbFiltrarPorSumatorios.Text = "Filtrar por sumatorio de todas sus fincas"
        Me.cbFiltrarPorSumatorios.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tsddOperExtReg
        '
        Me.tsddOperExtReg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsddOperExtReg.Enabled = False
        Me.tsddOperExtReg.FormattingEnabled = True
        Me.tsddOperExtReg.Items.AddRange(New Object() {">", "<", "=", "<>"})
        Me.tsddOperExtReg.Location = New System.Drawing.Point(259, 299)
        Me.tsddOperExtReg.Name = "tsddOperExtReg"
        Me.tsddOperExtReg.Size = New System.Drawing.Size(41, 21)
        Me.tsddOperExtReg.TabIndex = 421
        Me.tsddOperExtReg.Tag = "IND:13|NBD:N-E:OpExtReg|USC:1"
        '
        'tsddOperFruReg
        '
        Me.tsddOperFruReg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsddOperFruReg.Enabled = False
        Me.tsddOperFruReg.FormattingEnabled = True
        Me.tsddOperFruReg.Items.AddRange(New Object() {">", "<", "=", "<>"})
        Me.tsddOperFruReg.Location = New System.Drawing.Point(259, 329)
        Me.tsddOperFruReg.Name = "tsddOperFruReg"
        Me.tsddOperFruReg.Size = New System.Drawing.Size(41, 21)
        Me.tsddOperFruReg.TabIndex = 422
        Me.tsddOperFruReg.Tag = "IND:16|NBD:N-E:OpFruReg|USC:1"
        '
        'tsddOperOliReg
        '
        Me.tsddOperOliReg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsddOperOliReg.Enabled = False
        Me.tsddOperOliReg.FormattingEnabled = True
        Me.tsddOperOliReg.Items.AddRange(New Object() {">", "<", "=", "<>"})
        Me.tsddOperOliReg.Location = New System.Drawing.Point(259, 358)
        Me.tsddOperOliReg.Name = "tsddOperOliReg"
        Me.tsddOperOliReg.Size = New System.Drawing.Size(41, 21)
        Me.tsddOperOliReg.TabIndex = 423
        Me.tsddOperOliReg.Tag = "IND:19|NBD:N-E:OpOliReg|USC:1"
        '
        'tsddOperTotalHas
        '
        Me.tsddOperTotalHas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsddOperTotalHas.Enabled = False
        Me.tsddOperTotalHas.FormattingEnabled = True
        Me.tsddOperTotalHas.Items.AddRange(New Object() {">", "<", "=", "<>"})
        Me.tsddOperTotalHas.Location = New System.Drawing.Point(259, 388)
        Me.tsddOperTotalHas.Name = "tsddOperTotalHas"
        Me.tsddOperTotalHas.Size = New System.Drawing.Size(41, 21)
        Me.tsddOperTotalHas.TabIndex = 424
        Me.tsddOperTotalHas.Tag = "IND:30|NBD:N-E:OpTotal|USC:1"
        '
        'tsddOperExtSec
        '
        Me.tsddOperExtSec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsddOperExtSec.Enabled = False
        Me.tsddOperExtSec.FormattingEnabled = True
        Me.tsddOperExtSec.Items.AddRange(New Object() {">", "<", "=", "<>"})
        Me.tsddOperExtSec.Location = New System.Drawing.Point(738, 301)
        Me.tsddOperExtSec.Name = "tsddOperExtSec"
        Me.tsddOperExtSec.Size = New System.Drawing.Size(43, 21)
        Me.tsddOperExtSec.TabIndex = 425
        Me.tsddOperExtSec.Tag = "IND:22|NBD:N-E:OpExtSec|USC:1"
        '
        'tsddOperOliSec
        '
        Me.tsddOperOliSec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsddOperOliSec.Enabled = False
        Me.tsddOperOliSec.FormattingEnabled = True
        Me.tsddOperOliSec.Items.AddRange(New Object() {">", "<", "=", "<>"})
        Me.tsddOperOliSec.Location = New System.Drawing.Point(738, 330)
        Me.tsddOperOliSec.Name = "tsddOperOliSec"
        Me.tsddOperOliSec.Size = New System.Drawing.Size(43, 21)
        Me.tsddOperOliSec.TabIndex = 426
        Me.tsddOperOliSec.Tag = "IND:25|NBD:N-E:OpOliSec|USC:1"
        '
        'tsddOperDeh
        '
        Me.tsddOperDeh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsddOperDeh.Enabled = False
        Me.tsddOperDeh.FormattingEnabled = True
        Me.tsddOperDeh.Items.AddRange(New Object() {">", "<", "=", "<>"})
        Me.tsddOperDeh.Location = New System.Drawing.Point(738, 359)
        Me.tsddOperDeh.Name = "tsddOperDeh"
        Me.tsddOperDeh.Size = New System.Drawing.Size(43, 21)
        Me.tsddOperDeh.TabIndex = 427
        Me.tsddOperDeh.Tag = "IND:28|NBD:N-E:OpDehesa|USC:1"
        '
        'cbProvincia
        '
        Me.cbProvincia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProvincia.Enabled = False
        Me.cbProvincia.FormattingEnabled = True
        Me.cbProvincia.Items.AddRange(New Object() {"=", "<>"})
        Me.cbProvincia.Location = New System.Drawing.Point(170, 158)
        Me.cbProvincia.Name = "cbProvincia"
        Me.cbProvincia.Size = New System.Drawing.Size(41, 21)
        Me.cbProvincia.TabIndex = 431
        Me.cbProvincia.Tag = "IND:7|NBD:N-E:OpProvincia|USC:1"
        '
        'cbComarca
        '
        Me.cbComarca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbComarca.Enabled = False
        Me.cbComarca.FormattingEnabled = True
        Me.cbComarca.Items.AddRange(New Object() {"=", "<>"})
        Me.cbComarca.Location = New System.Drawing.Point(170, 129)
        Me.cbComarca.Name = "cbComarca"
        Me.cbComarca.Size = New System.Drawing.Size(41, 21)
        Me.cbComarca.TabIndex = 430
        Me.cbComarca.Tag = "IND:4|NBD:N-E:OpComarca|USC:1"
        '
        'cbMunicipio
        '
        Me.cbMunicipio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMunicipio.Enabled = False
        Me.cbMunicipio.FormattingEnabled = True
        Me.cbMunicipio.Items.AddRange(New Object() {"=", "<>"})
        Me.cbMunicipio.Location = New System.Drawing.Point(170, 99)
        Me.cbMunicipio.Name = "cbMunicipio"
        Me.cbMunicipio.Size = New System.Drawing.Size(41, 21)
        Me.cbMunicipio.TabIndex = 429
        Me.cbMunicipio.Tag = "IND:1|NBD:N-E:OpMunicipio|USC:1"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 204)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(257, 24)
        Me.Label5.TabIndex = 433
        Me.Label5.Text = "El nombre de la finca contiene las palabras:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbPalabras
        '
        Me.tbPalabras.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbPalabras.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPalabras.Location = New System.Drawing.Point(278, 201)
        Me.tbPalabras.Name = "tbPalabras"
        Me.tbPalabras.Size = New System.Drawing.Size(604, 22)
        Me.tbPalabras.TabIndex = 432
        Me.tbPalabras.Tag = "IND:10|NBD:N-E:Palabras|USC:0|BCO:N"
        '
        'ucFINCAS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tbPalabras)
        Me.Controls.Add(Me.cbProvincia)
        Me.Controls.Add(Me.cbComarca)
        Me.Controls.Add(Me.cbMunicipio)
        Me.Controls.Add(Me.tsddOperDeh)
        Me.Controls.Add(Me.tsddOperOliSec)
        Me.Controls.Add(Me.tsddOperExtSec)
        Me.Controls.Add(Me.tsddOperTotalHas)
        Me.Controls.Add(Me.tsddOperOliReg)
        Me.Controls.Add(Me.tsddOperFruReg)
        Me.Controls.Add(Me.tsddOperExtReg)
        Me.Controls.Add(Me.cbFiltrarPorSumatorios)
        Me.Controls.Add(Me.cgHTotal)
        Me.Controls.Add(Me.HasTotal)
        Me.Controls.Add(Me.rbSinFincas)
        Me.Controls.Add(Me.Estado)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cgHDeh)
        Me.Controls.Add(Me.HasDeh)
        Me.Controls.Add(Me.cgHOliSec)
        Me.Controls.Add(Me.HasOliSec)
        Me.Controls.Add(Me.cgHExtSec)
        Me.Controls.Add(Me.HasExtSec)
        Me.Controls.Add(Me.cgHOliReg)
        Me.Controls.Add(Me.HasOliReg)
        Me.Controls.Add(Me.cgHFruReg)
        Me.Controls.Add(Me.HasFruReg)
        Me.Controls.Add(Me.cgHExtReg)
        Me.Controls.Add(Me.HasExtReg)
        Me.Controls.Add(Me.tbProvincia)
        Me.Controls.Add(Me.tbComarca)
        Me.Controls.Add(Me.tbMunicipio)
        Me.Controls.Add(Me.tsddProvincia)
        Me.Controls.Add(Me.tsddComarca)
        Me.Controls.Add(Me.tsddMunicipio)
        Me.Controls.Add(Me.rbProvincia)
        Me.Controls.Add(Me.rbComarca)
        Me.Controls.Add(Me.rbMunicipio)
        Me.Controls.Add(Me.rbCualquierMunicipio)
        Me.Name = "ucFINCAS"
        Me.Size = New System.Drawing.Size(911, 442)
        Me.Tag = "APSB:S"
        CType(Me.HasDeh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HasOliSec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HasExtSec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HasOliReg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HasFruReg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HasExtReg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsddProvincia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsddComarca, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsddMunicipio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HasTotal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cgHDeh As System.Windows.Forms.CheckBox
    Friend WithEvents HasDeh As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents cgHOliSec As System.Windows.Forms.CheckBox
    Friend WithEvents HasOliSec As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents cgHExtSec As System.Windows.Forms.CheckBox
    Friend WithEvents HasExtSec As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents cgHOliReg As System.Windows.Forms.CheckBox
    Friend WithEvents HasOliReg As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents cgHFruReg As System.Windows.Forms.CheckBox
    Friend WithEvents HasFruReg As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents cgHExtReg As System.Windows.Forms.CheckBox
    Friend WithEvents HasExtReg As C1.Win.C1Input.C1NumericEdit
    Public WithEvents tbProvincia As System.Windows.Forms.TextBox
    Public WithEvents tbComarca As System.Windows.Forms.TextBox
    Public WithEvents tbMunicipio As System.Windows.Forms.TextBox
    Friend WithEvents tsddProvincia As cablin.tsDropDown
    Friend WithEvents tsddComarca As cablin.tsDropDown
    Friend WithEvents tsddMunicipio As cablin.tsDropDown
    Friend WithEvents rbProvincia As System.Windows.Forms.RadioButton
    Friend WithEvents rbComarca As System.Windows.Forms.RadioButton
    Friend WithEvents rbMunicipio As System.Windows.Forms.RadioButton
    Friend WithEvents rbCualquierMunicipio As System.Windows.Forms.RadioButton
    Friend WithEvents Estado As System.Windows.Forms.Label
    Friend WithEvents rbSinFincas As System.Windows.Forms.RadioButton
    Friend WithEvents cgHTotal As System.Windows.Forms.CheckBox
    Friend WithEvents HasTotal As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents cbFiltrarPorSumatorios As System.Windows.Forms.CheckBox
    Friend WithEvents tsddOperExtReg As System.Windows.Forms.ComboBox
    Friend WithEvents tsddOperFruReg As System.Windows.Forms.ComboBox
    Friend WithEvents tsddOperOliReg As System.Windows.Forms.ComboBox
    Friend WithEvents tsddOperTotalHas As System.Windows.Forms.ComboBox
    Friend WithEvents tsddOperExtSec As System.Windows.Forms.ComboBox
    Friend WithEvents tsddOperOliSec As System.Windows.Forms.ComboBox
    Friend WithEvents tsddOperDeh As System.Windows.Forms.ComboBox
    Friend WithEvents cbProvincia As System.Windows.Forms.ComboBox
    Friend WithEvents cbComarca As System.Windows.Forms.ComboBox
    Friend WithEvents cbMunicipio As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents tbPalabras As System.Windows.Forms.TextBox

End Class
