Partial Class frmVDDValoresBusqueda
  Inherits C1.Win.C1Input.DropDownForm

  Friend WithEvents btAceptar As System.Windows.Forms.Button

  'Form invalida a Dispose para limpiar la lista de componentes.
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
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
    Me.btAceptar = New System.Windows.Forms.Button
    Me.SuspendLayout()
    '
    'btAceptar
    '
    Me.btAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.btAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btAceptar.Location = New System.Drawing.Point(6, 371)
    Me.btAceptar.Name = "btAceptar"
    Me.btAceptar.Size = New System.Drawing.Size(150, 23)
    Me.btAceptar.TabIndex = 1
    Me.btAceptar.Text = "&Aceptar"
    Me.btAceptar.UseVisualStyleBackColor = True
    '
    'frmVDDValoresBusqueda
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(928, 406)
    Me.Controls.Add(Me.btAceptar)
    Me.DropDownAlign = C1.Win.C1Input.DropDownFormAlignmentEnum.Left
    Me.Name = "frmVDDValoresBusqueda"
    Me.Text = "Seleccione Tipo Socio"
    Me.ResumeLayout(False)

  End Sub
End Class
