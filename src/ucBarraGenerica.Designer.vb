<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucBarraGenerica
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Botones As System.Windows.Forms.ImageList

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucBarraGenerica))
        Me.tbGenerico = New System.Windows.Forms.ToolBar()
        Me.tlbSeleccionarRecibos = New System.Windows.Forms.ToolBarButton()
        Me.tlbGenerarRecibos = New System.Windows.Forms.ToolBarButton()
        Me.tlbVisualizarPDF = New System.Windows.Forms.ToolBarButton()
        Me.tlbAbrir = New System.Windows.Forms.ToolBarButton()
        Me.tlbAlmacenar = New System.Windows.Forms.ToolBarButton()
        Me.tlbBuscar = New System.Windows.Forms.ToolBarButton()
        Me.tlbGeneraRecibo = New System.Windows.Forms.ToolBarButton()
        Me.TlbCrearPdf = New System.Windows.Forms.ToolBarButton()
        Me.tlbExportarAExcel = New System.Windows.Forms.ToolBarButton()
        Me.tlbLimpiarPantalla = New System.Windows.Forms.ToolBarButton()
        Me.tlbEliminaFicha = New System.Windows.Forms.ToolBarButton()
        Me.tlbEnviar = New System.Windows.Forms.ToolBarButton()
        Me.tlbCancelar = New System.Windows.Forms.ToolBarButton()
        Me.tlbAyuda = New System.Windows.Forms.ToolBarButton()
        Me.tlbImprimir = New System.Windows.Forms.ToolBarButton()
        Me.tlbODT = New System.Windows.Forms.ToolBarButton()
        Me.tlbCambiarSocio = New System.Windows.Forms.ToolBarButton()
        Me.tlbSalir = New System.Windows.Forms.ToolBarButton()
        Me.Botones = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'tbGenerico
        '
        Me.tbGenerico.AutoSize = False
        Me.tbGenerico.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tlbSeleccionarRecibos, Me.tlbGenerarRecibos, Me.tlbVisualizarPDF, Me.tlbAbrir, Me.tlbAlmacenar, Me.tlbBuscar, Me.tlbGeneraRecibo, Me.TlbCrearPdf, Me.tlbExportarAExcel, Me.tlbLimpiarPantalla, Me.tlbEliminaFicha, Me.tlbEnviar, Me.tlbCancelar, Me.tlbAyuda, Me.tlbImprimir, Me.tlbODT, Me.tlbCambiarSocio, Me.tlbSalir})
        Me.tbGenerico.Dock = System.Windows.Forms.DockStyle.None
        Me.tbGenerico.DropDownArrows = True
        Me.tbGenerico.ImageList = Me.Botones
        Me.tbGenerico.Location = New System.Drawing.Point(0, 0)
        Me.tbGenerico.Name = "tbGenerico"
        Me.tbGenerico.ShowToolTips = True
        Me.tbGenerico.Size = New System.Drawing.Size(765, 44)
        Me.tbGenerico.TabIndex = 46
        Me.tbGenerico.Tag = "FUN:S"
        '
        'tlbSeleccionarRecibos
        '
        Me.tlbSeleccionarRecibos.ImageIndex = 33
        Me.tlbSeleccionarRecibos.Name = "tlbSeleccionarRecibos"
        Me.tlbSeleccionarRecibos.Tag = "NOM:SELECCIONARRECIBOS"
        Me.tlbSeleccionarRecibos.ToolTipText = "Seleccionar Recibos"
        Me.tlbSeleccionarRecibos.Visible = False
        '
        'tlbGenerarRecibos
        '
        Me.tlbGenerarRecibos.ImageIndex = 30
        Me.tlbGenerarRecibos.Name = "tlbGenerarRecibos"
        Me.tlbGenerarRecibos.Tag = "NOM:GENERARRECIBOS|FUN:5"
        Me.tlbGenerarRecibos.ToolTipText = "Generar Recibos"
        Me.tlbGenerarRecibos.Visible = False
        '
        'tlbVisualizarPDF
        '
        Me.tlbVisualizarPDF.Enabled = False
        Me.tlbVisualizarPDF.ImageIndex = 7
        Me.tlbVisualizarPDF.Name = "tlbVisualizarPDF"
        Me.tlbVisualizarPDF.Tag = "NOM:VISUALIZARPDF"
        Me.tlbVisualizarPDF.ToolTipText = "Visualizar PDF"
        Me.tlbVisualizarPDF.Visible = False
        '
        'tlbAbrir
        '
        Me.tlbAbrir.ImageIndex = 33
        Me.tlbAbrir.Name = "tlbAbrir"
        Me.tlbAbrir.Tag = "NOM:ABRIR"
        Me.tlbAbrir.ToolTipText = "Abrir fichero"
        Me.tlbAbrir.Visible = False
        '
        'tlbAlmacenar
        '
        Me.tlbAlmacenar.Enabled = False
        Me.tlbAlmacenar.ImageIndex = 5
        Me.tlbAlmacenar.Name = "tlbAlmacenar"
        Me.tlbAlmacenar.Tag = "NOM:ALMCENAR|FUN:1|IMGN:26|IMGA:5"
        Me.tlbAlmacenar.ToolTipText = "Almacenar (F1)"
        '
        'tlbBuscar
        '
        Me.tlbBuscar.ImageIndex = 34
        Me.tlbBuscar.Name = "tlbBuscar"
        Me.tlbBuscar.Tag = "NOM:BUSCAR|FUN:2"
        Me.tlbBuscar.ToolTipText = "Buscar (F2)"
        Me.tlbBuscar.Visible = False
        '
        'tlbGeneraRecibo
        '
        Me.tlbGeneraRecibo.ImageIndex = 30
        Me.tlbGeneraRecibo.Name = "tlbGeneraRecibo"
        Me.tlbGeneraRecibo.ToolTipText = "Genera Recibo Cuota"
        Me.tlbGeneraRecibo.Visible = False
        '
        'TlbCrearPdf
        '
        Me.TlbCrearPdf.Enabled = False
        Me.TlbCrearPdf.ImageIndex = 4
        Me.TlbCrearPdf.Name = "TlbCrearPdf"
        Me.TlbCrearPdf.Tag = "NOM:CREARPDF"
        Me.TlbCrearPdf.ToolTipText = "Crear PDF "
        Me.TlbCrearPdf.Visible = False
        '
        'tlbExportarAExcel
        '
        Me.tlbExportarAExcel.Enabled = False
        Me.tlbExportarAExcel.ImageIndex = 31
        Me.tlbExportarAExcel.Name = "tlbExportarAExcel"
        Me.tlbExportarAExcel.Tag = "NOM:EXPORTARAEXCEL"
        Me.tlbExportarAExcel.ToolTipText = "Exportar a Excel "
        Me.tlbExportarAExcel.Visible = False
        '
        'tlbLimpiarPantalla
        '
        Me.tlbLimpiarPantalla.Enabled = False
        Me.tlbLimpiarPantalla.ImageIndex = 13
        Me.tlbLimpiarPantalla.Name = "tlbLimpiarPantalla"
        Me.tlbLimpiarPantalla.Tag = "NOM:LIMPIARPANTALLA|FUN:6"
        Me.tlbLimpiarPantalla.ToolTipText = "Limpiar Pantalla (F6)"
        '
        'tlbEliminaFicha
        '
        Me.tlbEliminaFicha.Enabled = False
        Me.tlbEliminaFicha.ImageIndex = 11
        Me.tlbEliminaFicha.Name = "tlbEliminaFicha"
        Me.tlbEliminaFicha.Tag = "NOM:ELIMINAFICHA|FUN:7"
        Me.tlbEliminaFicha.ToolTipText = "Elimina Ficha (F7)"
        '
        'tlbEnviar
        '
        Me.tlbEnviar.Enabled = False
        Me.tlbEnviar.ImageIndex = 19
        Me.tlbEnviar.Name = "tlbEnviar"
        Me.tlbEnviar.Tag = "NOM:ENVIAR"
        Me.tlbEnviar.ToolTipText = "Enviar por internet"
        Me.tlbEnviar.Visible = False
        '
        'tlbCancelar
        '
        Me.tlbCancelar.Enabled = False
        Me.tlbCancelar.ImageIndex = 6
        Me.tlbCancelar.Name = "tlbCancelar"
        Me.tlbCancelar.Tag = "NOM:CANCELAR"
        Me.tlbCancelar.ToolTipText = "Cancelar"
        Me.tlbCancelar.Visible = False
        '
        'tlbAyuda
        '
        Me.tlbAyuda.Enabled = False
        Me.tlbAyuda.ImageIndex = 8
        Me.tlbAyuda.Name = "tlbAyuda"
        Me.tlbAyuda.Tag = "NOM:AYUDA"
        Me.tlbAyuda.ToolTipText = "Ayuda"
        Me.tlbAyuda.Visible = False
        '
        'tlbImprimir
        '
        Me.tlbImprimir.Enabled = False
        Me.tlbImprimir.ImageIndex = 29
        Me.tlbImprimir.Name = "tlbImprimir"
        Me.tlbImprimir.Tag = "NOM:IMPRIMIR|FUN:9"
        Me.tlbImprimir.ToolTipText = "Imprimir (F9)"
        Me.tlbImprimir.Visible = False
        '
        'tlbODT
        '
        Me.tlbODT.ImageIndex = 32
        Me.tlbODT.Name = "tlbODT"
        Me.tlbODT.ToolTipText = "Genera Documento ODT"
        Me.tlbODT.Visible = False
        '
        'tlbCambiarSocio
        '
        Me.tlbCambiarSocio.ImageIndex = 35
        Me.tlbCambiarSocio.Name = "tlbCambiarSocio"
        Me.tlbCambiarSocio.ToolTipText = "Cambiar Nº Socio"
        Me.tlbCambiarSocio.Visible = False
        '
        'tlbSalir
        '
        Me.tlbSalir.Enabled = False
        Me.tlbSalir.ImageIndex = 3
        Me.tlbSalir.Name = "tlbSalir"
        Me.tlbSalir.Tag = "NOM:SALIR|FUN:8"
        Me.tlbSalir.ToolTipText = "Salir (F8)"
        '
        'Botones
        '
        Me.Botones.ImageStream = CType(resources.GetObject("Botones.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Botones.TransparentColor = System.Drawing.Color.Blue
        Me.Botones.Images.SetKeyName(0, "")
        Me.Botones.Images.SetKeyName(1, "")
        Me.Botones.Images.SetKeyName(2, "")
        Me.Botones.Images.SetKeyName(3, "")
        Me.Botones.Images.SetKeyName(4, "")
        Me.Botones.Images.SetKeyName(5, "")
        Me.Botones.Images.SetKeyName(6, "")
        Me.Botones.Images.SetKeyName(7, "")
        Me.Botones.Images.SetKeyName(8, "")
        Me.Botones.Images.SetKeyName(9, "")
        Me.Botones.Images.SetKeyName(10, "")
        Me.Botones.Images.SetKeyName(11, "")
        Me.Botones.Images.SetKeyName(12, "")
        Me.Botones.Images.SetKeyName(13, "")
        Me.Botones.Images.SetKeyName(14, "")
        Me.Botones.Images.SetKeyName(15, "")
        Me.Botones.Images.SetKeyName(16, "")
        Me.Botones.Images.SetKeyName(17, "")
        Me.Botones.Images.SetKeyName(18, "")
        Me.Botones.Images.SetKeyName(19, "")
        Me.Botones.Images.SetKeyName(20, "")
        Me.Botones.Images.SetKeyName(21, "")
        Me.Botones.Images.SetKeyName(22, "")
        Me.Botones.Images.SetKeyName(23, "")
        Me.Botones.Images.SetKeyName(24, "")
        Me.Botones.Images.SetKeyName(25, "")
        Me.Botones.Images.SetKeyName(26, "")
        Me.Botones.Images.SetKeyName(27, "folder_time.png")
        Me.Botones.Images.SetKeyName(28, "data_time.png")
        Me.Botones.Images.SetKeyName(29, "printer.png")
        Me.Botones.Images.SetKeyName(30, "factura.png")
        Me.Botones.Images.SetKeyName(31, "1989812955.png")
        Me.Botones.Images.SetKeyName(32, "OpenOffice.org_3_icon.png")
        Me.Botones.Images.SetKeyName(33, "devueltos.png")
        Me.Botones.Images.SetKeyName(34, "lupa.png")
        Me.Botones.Images.SetKeyName(35, "cambioNumeroSocio.png")
        '
        'ucBarraGenerica
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.tbGenerico)
        Me.Name = "ucBarraGenerica"
        Me.Size = New System.Drawing.Size(768, 48)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents TlbCrearPdf As System.Windows.Forms.ToolBarButton
    Public WithEvents tlbVisualizarPDF As System.Windows.Forms.ToolBarButton
    Public WithEvents tlbLimpiarPantalla As System.Windows.Forms.ToolBarButton
    Public WithEvents tlbAlmacenar As System.Windows.Forms.ToolBarButton
    Public WithEvents tlbEliminaFicha As System.Windows.Forms.ToolBarButton
    Public WithEvents tlbAyuda As System.Windows.Forms.ToolBarButton
    Public WithEvents tlbEnviar As System.Windows.Forms.ToolBarButton
    Public WithEvents tlbCancelar As System.Windows.Forms.ToolBarButton
    Public WithEvents tlbSalir As System.Windows.Forms.ToolBarButton
    Public WithEvents tbGenerico As System.Windows.Forms.ToolBar
    Friend WithEvents tlbImprimir As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbExportarAExcel As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbGeneraRecibo As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbODT As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbSeleccionarRecibos As System.Windows.Forms.ToolBarButton
    Public WithEvents tlbBuscar As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbCambiarSocio As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbAbrir As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbGenerarRecibos As System.Windows.Forms.ToolBarButton
End Class
