<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucBAJA
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.Estado = New System.Windows.Forms.Label()
        Me.FechaInicial = New C1.Win.C1Input.C1DateEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.FechaFinal = New C1.Win.C1Input.C1DateEdit()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tsddCausa = New cablin.tsDropDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbFiltrarCausa = New System.Windows.Forms.CheckBox()
        CType(Me.FechaInicial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FechaFinal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.tsddCausa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Estado
        '
        Me.Estado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Estado.ForeColor = System.Drawing.Color.Red
        Me.Estado.Location = New System.Drawing.Point(15, 15)
        Me.Estado.Name = "Estado"
        Me.Estado.Size = New System.Drawing.Size(504, 16)
        Me.Estado.TabIndex = 393
        '
        'FechaInicial
        '
        Me.FechaInicial.Calendar.MonthlyBoldedDates = New Date() {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.FechaInicial.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.FechaInicial.CustomFormat = "dd/MM/yyyy"
        Me.FechaInicial.DisableOnNoData = False
        Me.FechaInicial.EmptyAsNull = True
        Me.FechaInicial.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaInicial.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.FechaInicial.Location = New System.Drawing.Point(129, 47)
        Me.FechaInicial.Name = "FechaInicial"
        Me.FechaInicial.Size = New System.Drawing.Size(110, 22)
        Me.FechaInicial.TabIndex = 394
        Me.FechaInicial.Tag = "IND:1|NBD:N-E:Inicial"
        Me.FechaInicial.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.FechaInicial.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(284, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 22)
        Me.Label1.TabIndex = 396
        Me.Label1.Text = "Fecha Final:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(31, 47)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(92, 22)
        Me.Label14.TabIndex = 395
        Me.Label14.Text = "Fecha Inicial:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FechaFinal
        '
        Me.FechaFinal.Calendar.MonthlyBoldedDates = New Date() {New Date(2002, 6, 5, 0, 0, 0, 0), New Date(2002, 6, 16, 0, 0, 0, 0)}
        Me.FechaFinal.Calendar.TitleBackColor = System.Drawing.Color.RoyalBlue
        Me.FechaFinal.CustomFormat = "dd/MM/yyyy"
        Me.FechaFinal.DisableOnNoData = False
        Me.FechaFinal.EmptyAsNull = True
        Me.FechaFinal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaFinal.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.FechaFinal.Location = New System.Drawing.Point(377, 47)
        Me.FechaFinal.Name = "FechaFinal"
        Me.FechaFinal.Size = New System.Drawing.Size(110, 22)
        Me.FechaFinal.TabIndex = 397
        Me.FechaFinal.Tag = "IND:2|NBD:N-E:Final|VIN:HOY"
        Me.FechaFinal.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.FechaFinal.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tsddCausa)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 134)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(504, 73)
        Me.GroupBox1.TabIndex = 400
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Causa de la baja"
        '
        'tsddCausa
        '
        Me.tsddCausa.AbrirAlPresionarTecla = False
        Me.tsddCausa.ColumnaEnlazada = Nothing
        Me.tsddCausa.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDPoblaciones"
        Me.tsddCausa.Enabled = False
        Me.tsddCausa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsddCausa.Location = New System.Drawing.Point(114, 31)
        Me.tsddCausa.MostrarValorEspecial = False
        Me.tsddCausa.Name = "tsddCausa"
        Me.tsddCausa.Rejilla = Nothing
        Me.tsddCausa.Size = New System.Drawing.Size(358, 22)
        Me.tsddCausa.TabIndex = 401
        Me.tsddCausa.Tag = "IND:4|NBD:N-E:CausaBaja"
        Me.tsddCausa.ValorRealOculto = Nothing
        Me.tsddCausa.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(11, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 24)
        Me.Label8.TabIndex = 400
        Me.Label8.Text = "Causa:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbFiltrarCausa
        '
        Me.cbFiltrarCausa.AutoSize = True
        Me.cbFiltrarCausa.Location = New System.Drawing.Point(34, 111)
        Me.cbFiltrarCausa.Name = "cbFiltrarCausa"
        Me.cbFiltrarCausa.Size = New System.Drawing.Size(272, 17)
        Me.cbFiltrarCausa.TabIndex = 401
        Me.cbFiltrarCausa.Tag = "IND:3|NBD:N-E:CBCausaBaja"
        Me.cbFiltrarCausa.Text = "Filtrar solo los que tengan la causa de baja siguiente"
        Me.cbFiltrarCausa.UseVisualStyleBackColor = True
        '
        'ucBAJA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cbFiltrarCausa)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.FechaFinal)
        Me.Controls.Add(Me.FechaInicial)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Estado)
        Me.Name = "ucBAJA"
        Me.Size = New System.Drawing.Size(536, 235)
        Me.Tag = "APSB:S"
        CType(Me.FechaInicial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FechaFinal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.tsddCausa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Estado As System.Windows.Forms.Label
    Friend WithEvents FechaInicial As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents FechaFinal As C1.Win.C1Input.C1DateEdit
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tsddCausa As cablin.tsDropDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbFiltrarCausa As System.Windows.Forms.CheckBox

End Class
