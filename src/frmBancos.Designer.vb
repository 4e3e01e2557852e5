<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBancos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBancos))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Estado = New System.Windows.Forms.Label()
        Me.Periodo = New cablin.tsDropDown()
        Me.cbFinalizado = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        CType(Me.Periodo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(93, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 16)
        Me.Label4.TabIndex = 312
        Me.Label4.Text = "Código:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(298, 154)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 24)
        Me.Label16.TabIndex = 288
        Me.Label16.Text = "BIC"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox6
        '
        Me.TextBox6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(359, 151)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(177, 22)
        Me.TextBox6.TabIndex = 287
        Me.TextBox6.Tag = "IND:4|NBD:BIC"
        '
        'Estado
        '
        Me.Estado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Estado.ForeColor = System.Drawing.Color.Red
        Me.Estado.Location = New System.Drawing.Point(28, 63)
        Me.Estado.Name = "Estado"
        Me.Estado.Size = New System.Drawing.Size(713, 16)
        Me.Estado.TabIndex = 260
        Me.Estado.Text = "Estado:"
        '
        'Periodo
        '
        Me.Periodo.AbrirAlPresionarTecla = False
        Me.Periodo.ColumnaEnlazada = Nothing
        Me.Periodo.DropDownFormClassName = "ProcesosClienteTaltatecSocios.frmVDDSocios"
        Me.Periodo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Periodo.Location = New System.Drawing.Point(169, 108)
        Me.Periodo.MostrarValorEspecial = False
        Me.Periodo.Name = "Periodo"
        Me.Periodo.Rejilla = Nothing
        Me.Periodo.Size = New System.Drawing.Size(95, 22)
        Me.Periodo.TabIndex = 273
        Me.Periodo.Tag = "IND:1|NBD:Codigo|CIN:S|BCO:n"
        Me.Periodo.ValorRealOculto = Nothing
        Me.Periodo.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'cbFinalizado
        '
        Me.cbFinalizado.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbFinalizado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFinalizado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbFinalizado.Location = New System.Drawing.Point(33, 151)
        Me.cbFinalizado.Name = "cbFinalizado"
        Me.cbFinalizado.Size = New System.Drawing.Size(231, 22)
        Me.cbFinalizado.TabIndex = 365
        Me.cbFinalizado.Tag = "IND:3|NBD:Obsoleto|USC:1"
        Me.cbFinalizado.Text = "Obsoleto"
        Me.cbFinalizado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(270, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 24)
        Me.Label1.TabIndex = 367
        Me.Label1.Text = "Nombre:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox1
        '
        Me.TextBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(359, 108)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(388, 22)
        Me.TextBox1.TabIndex = 366
        Me.TextBox1.Tag = "IND:2|NBD:Nombre|BCO:O"
        '
        'frmBancos
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(1325, 700)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(950, 290)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.cbFinalizado)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Periodo)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Estado)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBancos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bancos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Periodo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Periodo As cablin.tsDropDown
    Friend WithEvents Estado As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbFinalizado As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
