<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMensajes
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Etiqueta = New System.Windows.Forms.Label()
        Me.BotonSi = New System.Windows.Forms.Button()
        Me.BotonOk = New System.Windows.Forms.Button()
        Me.BotonNo = New System.Windows.Forms.Button()
        Me.Mensaje1 = New System.Windows.Forms.RichTextBox()
        Me.Mensaje2 = New System.Windows.Forms.Label()
        Me.BotonAdicional = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Etiqueta
        '
        Me.Etiqueta.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Etiqueta.Location = New System.Drawing.Point(26, 49)
        Me.Etiqueta.Name = "Etiqueta"
        Me.Etiqueta.Size = New System.Drawing.Size(639, 176)
        Me.Etiqueta.TabIndex = 0
        Me.Etiqueta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BotonSi
        '
        Me.BotonSi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BotonSi.Location = New System.Drawing.Point(245, 514)
        Me.BotonSi.Name = "BotonSi"
        Me.BotonSi.Size = New System.Drawing.Size(176, 27)
        Me.BotonSi.TabIndex = 2
        Me.BotonSi.Text = "&Sí"
        Me.BotonSi.UseVisualStyleBackColor = True
        '
        'BotonOk
        '
        Me.BotonOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BotonOk.Location = New System.Drawing.Point(367, 514)
        Me.BotonOk.Name = "BotonOk"
        Me.BotonOk.Size = New System.Drawing.Size(176, 27)
        Me.BotonOk.TabIndex = 3
        Me.BotonOk.Text = "&Aceptar"
        Me.BotonOk.UseVisualStyleBackColor = True
        '
        'BotonNo
        '
        Me.BotonNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BotonNo.Location = New System.Drawing.Point(482, 514)
        Me.BotonNo.Name = "BotonNo"
        Me.BotonNo.Size = New System.Drawing.Size(176, 27)
        Me.BotonNo.TabIndex = 4
        Me.BotonNo.Text = "&No"
        Me.BotonNo.UseVisualStyleBackColor = True
        '
        'Mensaje1
        '
        Me.Mensaje1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mensaje1.Location = New System.Drawing.Point(42, 17)
        Me.Mensaje1.Name = "Mensaje1"
        Me.Mensaje1.Size = New System.Drawing.Size(838, 407)
        Me.Mensaje1.TabIndex = 5
        Me.Mensaje1.Text = ""
        '
        'Mensaje2
        '
        Me.Mensaje2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mensaje2.Location = New System.Drawing.Point(14, 457)
        Me.Mensaje2.Name = "Mensaje2"
        Me.Mensaje2.Size = New System.Drawing.Size(888, 42)
        Me.Mensaje2.TabIndex = 6
        Me.Mensaje2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BotonAdicional
        '
        Me.BotonAdicional.ForeColor = System.Drawing.Color.Red
        Me.BotonAdicional.Location = New System.Drawing.Point(696, 430)
        Me.BotonAdicional.Name = "BotonAdicional"
        Me.BotonAdicional.Size = New System.Drawing.Size(184, 20)
        Me.BotonAdicional.TabIndex = 7
        Me.BotonAdicional.UseVisualStyleBackColor = True
        Me.BotonAdicional.Visible = False
        '
        'frmMensajes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(926, 553)
        Me.Controls.Add(Me.BotonAdicional)
        Me.Controls.Add(Me.Mensaje2)
        Me.Controls.Add(Me.BotonSi)
        Me.Controls.Add(Me.Mensaje1)
        Me.Controls.Add(Me.BotonNo)
        Me.Controls.Add(Me.BotonOk)
        Me.Controls.Add(Me.Etiqueta)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMensajes"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Información"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Etiqueta As System.Windows.Forms.Label
    Friend WithEvents BotonSi As System.Windows.Forms.Button
    Friend WithEvents BotonOk As System.Windows.Forms.Button
    Friend WithEvents BotonNo As System.Windows.Forms.Button
    Friend WithEvents Mensaje1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Mensaje2 As System.Windows.Forms.Label
    Friend WithEvents BotonAdicional As System.Windows.Forms.Button
End Class
