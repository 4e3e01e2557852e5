<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucEXPRESIONLIBRE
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
        Me.ExpresionLibre = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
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
        'ExpresionLibre
        '
        Me.ExpresionLibre.Location = New System.Drawing.Point(22, 76)
        Me.ExpresionLibre.Multiline = True
        Me.ExpresionLibre.Name = "ExpresionLibre"
        Me.ExpresionLibre.Size = New System.Drawing.Size(605, 278)
        Me.ExpresionLibre.TabIndex = 394
        Me.ExpresionLibre.Tag = "IND:1|USC:1|NBD:N-E:Expresion"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 13)
        Me.Label1.TabIndex = 395
        Me.Label1.Text = "Expresión where MYSQL:"
        '
        'ucEXPRESIONLIBRE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ExpresionLibre)
        Me.Controls.Add(Me.Estado)
        Me.Name = "ucEXPRESIONLIBRE"
        Me.Size = New System.Drawing.Size(645, 370)
        Me.Tag = "APSB:S"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Estado As System.Windows.Forms.Label
    Friend WithEvents ExpresionLibre As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
