<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucFormaRecepcion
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
        Me.Estado = New System.Windows.Forms.Label
        Me.cbSMS = New System.Windows.Forms.CheckBox
        Me.cbCorreoOrdinario = New System.Windows.Forms.CheckBox
        Me.cbEmail = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'Estado
        '
        Me.Estado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Estado.ForeColor = System.Drawing.Color.Red
        Me.Estado.Location = New System.Drawing.Point(15, 15)
        Me.Estado.Name = "Estado"
        Me.Estado.Size = New System.Drawing.Size(304, 16)
        Me.Estado.TabIndex = 393
        '
        'cbSMS
        '
        Me.cbSMS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbSMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSMS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbSMS.Location = New System.Drawing.Point(83, 122)
        Me.cbSMS.Name = "cbSMS"
        Me.cbSMS.Size = New System.Drawing.Size(182, 32)
        Me.cbSMS.TabIndex = 396
        Me.cbSMS.Tag = "IND:3|NBD:N-E:ComPorSMS"
        Me.cbSMS.Text = "Comunicaciones por SMS:"
        Me.cbSMS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbCorreoOrdinario
        '
        Me.cbCorreoOrdinario.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbCorreoOrdinario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCorreoOrdinario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbCorreoOrdinario.Location = New System.Drawing.Point(22, 84)
        Me.cbCorreoOrdinario.Name = "cbCorreoOrdinario"
        Me.cbCorreoOrdinario.Size = New System.Drawing.Size(243, 32)
        Me.cbCorreoOrdinario.TabIndex = 395
        Me.cbCorreoOrdinario.Tag = "IND:1|NBD:N-E:ComPorCorreoOrdinario"
        Me.cbCorreoOrdinario.Text = "Comunicaciones por correo ordinario:"
        Me.cbCorreoOrdinario.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbEmail
        '
        Me.cbEmail.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbEmail.Location = New System.Drawing.Point(48, 46)
        Me.cbEmail.Name = "cbEmail"
        Me.cbEmail.Size = New System.Drawing.Size(217, 32)
        Me.cbEmail.TabIndex = 394
        Me.cbEmail.Tag = "IND:1|NBD:N-E:ComPorEmail"
        Me.cbEmail.Text = "Comunicaciones por email"
        Me.cbEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ucFormaRecepcion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cbSMS)
        Me.Controls.Add(Me.cbCorreoOrdinario)
        Me.Controls.Add(Me.cbEmail)
        Me.Controls.Add(Me.Estado)
        Me.Name = "ucFormaRecepcion"
        Me.Size = New System.Drawing.Size(335, 176)
        Me.Tag = "APSB:S"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Estado As System.Windows.Forms.Label
    Friend WithEvents cbSMS As System.Windows.Forms.CheckBox
    Friend WithEvents cbCorreoOrdinario As System.Windows.Forms.CheckBox
    Friend WithEvents cbEmail As System.Windows.Forms.CheckBox

End Class
