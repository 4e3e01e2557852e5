<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVDDComarcas
    Inherits C1.Win.C1Input.DropDownForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    Public WithEvents TDRejilla As cablin.TSRejilla

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVDDComarcas))
        Me.TDRejilla = New cablin.TSRejilla()
        CType(Me.TDRejilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TDRejilla
        '
        Me.TDRejilla.AllowUpdate = False
        Me.TDRejilla.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TDRejilla.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.TDRejilla.Name = "TDRejilla"
        Me.TDRejilla.TabIndex = 0
        Me.TDRejilla.PropBag = resources.GetString("TDRejilla.PropBag")
        '
        'frmVDDComarcas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(364, 296)
        Me.Controls.Add(Me.TDRejilla)
        Me.Name = "frmVDDComarcas"
        Me.Text = "Seleccione Comarca"
        CType(Me.TDRejilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
