<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNumericInputBox
    Inherits System.Windows.Forms.Form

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
        Me.btAceptar = New System.Windows.Forms.Button()
        Me.btCancelar = New System.Windows.Forms.Button()
        Me.lMensaje2 = New System.Windows.Forms.Label()
        Me.c1Numero = New C1.Win.C1Input.C1NumericEdit()
        Me.lMensaje1 = New System.Windows.Forms.Label()
        CType(Me.c1Numero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btAceptar
        '
        Me.btAceptar.Location = New System.Drawing.Point(361, 39)
        Me.btAceptar.Name = "btAceptar"
        Me.btAceptar.Size = New System.Drawing.Size(75, 23)
        Me.btAceptar.TabIndex = 0
        Me.btAceptar.Text = "&Aceptar"
        Me.btAceptar.UseVisualStyleBackColor = True
        '
        'btCancelar
        '
        Me.btCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btCancelar.Location = New System.Drawing.Point(360, 72)
        Me.btCancelar.Name = "btCancelar"
        Me.btCancelar.Size = New System.Drawing.Size(75, 23)
        Me.btCancelar.TabIndex = 1
        Me.btCancelar.Text = "&Cancelar"
        Me.btCancelar.UseVisualStyleBackColor = True
        '
        'lMensaje2
        '
        Me.lMensaje2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMensaje2.Location = New System.Drawing.Point(12, 39)
        Me.lMensaje2.Name = "lMensaje2"
        Me.lMensaje2.Size = New System.Drawing.Size(184, 23)
        Me.lMensaje2.TabIndex = 2
        Me.lMensaje2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'c1Numero
        '
        Me.c1Numero.DataType = GetType(Double)
        Me.c1Numero.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1Numero.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.c1Numero.Location = New System.Drawing.Point(202, 39)
        Me.c1Numero.Name = "c1Numero"
        Me.c1Numero.Size = New System.Drawing.Size(122, 22)
        Me.c1Numero.TabIndex = 319
        Me.c1Numero.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.c1Numero.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'lMensaje1
        '
        Me.lMensaje1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMensaje1.Location = New System.Drawing.Point(12, 9)
        Me.lMensaje1.Name = "lMensaje1"
        Me.lMensaje1.Size = New System.Drawing.Size(312, 23)
        Me.lMensaje1.TabIndex = 320
        '
        'frmNumericInputBox
        '
        Me.AcceptButton = Me.btAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btCancelar
        Me.ClientSize = New System.Drawing.Size(462, 118)
        Me.Controls.Add(Me.lMensaje1)
        Me.Controls.Add(Me.c1Numero)
        Me.Controls.Add(Me.lMensaje2)
        Me.Controls.Add(Me.btCancelar)
        Me.Controls.Add(Me.btAceptar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNumericInputBox"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.c1Numero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btAceptar As System.Windows.Forms.Button
    Friend WithEvents btCancelar As System.Windows.Forms.Button
    Friend WithEvents lMensaje2 As System.Windows.Forms.Label
    Friend WithEvents c1Numero As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lMensaje1 As System.Windows.Forms.Label
End Class
