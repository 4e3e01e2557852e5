<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucFECHAS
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
        Me.FechaInicial = New C1.Win.C1Input.C1DateEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.FechaFinal = New C1.Win.C1Input.C1DateEdit()
        CType(Me.FechaInicial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FechaFinal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Estado
        '
        Me.Estado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Estado.ForeColor = System.Drawing.Color.Red
        Me.Estado.Location = New System.Drawing.Point(15, 15)
        Me.Estado.Name = "Estado"
        Me.Estado.Size = New System.Drawing.Size(249, 16)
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
        Me.FechaInicial.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.FechaInicial.Location = New System.Drawing.Point(129, 72)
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
        Me.Label1.Location = New System.Drawing.Point(26, 115)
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
        Me.Label14.Location = New System.Drawing.Point(21, 72)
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
        Me.FechaFinal.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.FechaFinal.Location = New System.Drawing.Point(129, 115)
        Me.FechaFinal.Name = "FechaFinal"
        Me.FechaFinal.Size = New System.Drawing.Size(110, 22)
        Me.FechaFinal.TabIndex = 397
        Me.FechaFinal.Tag = "IND:2|NBD:N-E:Final|VIN:HOY"
        Me.FechaFinal.Value = New Date(2011, 2, 25, 13, 44, 45, 593)
        Me.FechaFinal.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'ucFECHAS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FechaFinal)
        Me.Controls.Add(Me.FechaInicial)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Estado)
        Me.Name = "ucFECHAS"
        Me.Size = New System.Drawing.Size(280, 160)
        Me.Tag = "APSB:S"
        CType(Me.FechaInicial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FechaFinal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Estado As System.Windows.Forms.Label
    Friend WithEvents FechaInicial As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents FechaFinal As C1.Win.C1Input.C1DateEdit

End Class
