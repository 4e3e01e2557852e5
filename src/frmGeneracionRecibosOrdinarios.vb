' Lets the user pick an open fee period from the cuotas table and an effect date, build a batch of
' receipt rows in an in-memory recibos table, review and tick them in a grid, and then save them.
' Load opens the MySQL connection, reads the recibos structure, adds five memory-only columns and
' registers the period field with clCab. Function key 5 fills the table through GeneraRecibos, and
' key 1 passes it to GuardaRecibos and closes the form. PeriodoAnterior and FechaAnterior hold the
' last accepted period and date, so that a change made after rows exist can ask for confirmation
' and clear them.
Imports MySql.Data.MySqlClient

Public Class frmGeneracionRecibosOrdinarios
    Public dcfg As tsl5.Datos.DatosConfiguracionCliente
    Public dcn As tsl5.Datos.DatosConexionCliente
    Public dsc As tsl5.Datos.DatosSesionCliente
    Public OtrosParametros As String
    Dim bdTaltatecSocios As New MySqlConnection
    Private WithEvents tlbBarraGenerica As New ucBarraGenerica()
    Public WithEvents clCab As cablin.clCabLin
    Public tp As TabPage = New TabPage("Generación de Recibos")
    ''' <summary>
    ''' ds holds the recibos table that generation fills. dv is the filtered view bound to the grid,
    ''' and it stays Nothing until the first generation that returns rows.
    ''' </summary>
    Dim ds As New DataSet
    Dim dv As DataView
    Dim adrecibos As MySqlDataAdapter
    Dim cbrecibos As MySqlCommandBuilder
    ''' <summary>
    ''' These are the last accepted period and date. DespuesAsignarValor updates them and
    ''' AntesValidarControl compares against them.
    ''' </summary>
    Dim PeriodoAnterior As Integer
    Dim FechaAnterior As Date
    ''' <summary>
    ''' This is passed to GeneraRecibos. When it is not empty, the form generates as soon as it is
    ''' shown, and after saving it moves fSocios back to this entity.
    ''' </summary>
    Friend CodigoEntidad As String = ""
    Friend fSocios As frmSocios

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    End Sub

    Private Sub frmGeneracionRecibos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            cablin.clFuncionesGenericas.AgregaBarraGenerica(Me, tlbBarraGenerica)
            bdTaltatecSocios = New MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, _
              dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
            bdTaltatecSocios.Open()
            ' Constraint checking is turned off so that rows built in memory are not rejected by
            ' key or null rules carried over from the database schema.
            ds.EnforceConstraints = False
            adrecibos = New MySqlDataAdapter("select * from recibos", bdTaltatecSocios)
            cablin.clFuncionesGenericas.TSFillSchema(adrecibos, ds, SchemaType.Mapped, "recibos", 20000)
            ' The builder derives the insert, update and delete commands from the adapter's
            ' select, so the adapter can later write the generated rows back.
            cbrecibos = New MySqlCommandBuilder(adrecibos)
            ' These columns exist only in memory. Generar drives export and marking, and
            ' NumeroSocio is one of the fields the search filter uses.
            ds.Tables("recibos").Columns.Add("Advertencia", GetType(System.Boolean))
            ds.Tables("recibos").Columns.Add("Generar", GetType(System.Boolean))
            ds.Tables("recibos").Columns.Add("NumeroSocio", GetType(System.String))
            ds.Tables("recibos").Columns.Add("FormaPago", GetType(System.String))
            ds.Tables("recibos").Columns.Add("FechaAlta", GetType(System.DateTime))
            clCab = New cablin.clCabLin(Me, "GeneracionRecibos", bdTaltatecSocios, False, "", "", "", "AP.GENERACIONRECIBOSORDINARIOS", dsc.idUsuario)
            ' Ties the period field to a lookup window over cuotas that lists only periods not yet
            ' finalized, newest first.
            clCab.AnadeVentanas("N-E:Periodo", New frmVDDPeriodo, bdTaltatecSocios, _
             "*", "cuotas", "Periodo desc", "Finalizado=false", "Periodo", False, Nothing)
            clCab.Estado = "Introduzca Datos"
            tlbBarraGenerica.tlbSeleccionarRecibos.Visible = False
            tlbBarraGenerica.tlbAlmacenar.Visible = True
            ' Save, export and PDF start disabled and are switched on together by
            ' EstableceHabilitacionBotones once generation yields rows.
            tlbBarraGenerica.tlbAlmacenar.Enabled = False
            tlbBarraGenerica.tlbLimpiarPantalla.Visible = False
            tlbBarraGenerica.tlbEliminaFicha.Visible = False
            tlbBarraGenerica.tlbImprimir.Visible = False
            tlbBarraGenerica.tlbSalir.Enabled = True
            tlbBarraGenerica.tlbExportarAExcel.Visible = True
            tlbBarraGenerica.tlbExportarAExcel.Enabled = False
            tlbBarraGenerica.TlbCrearPdf.Visible = True
            tlbBarraGenerica.TlbCrearPdf.Enabled = False
            tlbBarraGenerica.tlbGenerarRecibos.Visible = True
            RedibujaBarraGenerica(tlbBarraGenerica.tbGenerico)
            Dim drFichas As DataRow
            ' Reads the newest open period so the field starts on it. Any error while loading is
            ' only shown in a message box.
            drFichas = cablin.clFuncionesGenericas.Lee_Registro(bdTaltatecSocios, "cuotas", "finalizado=false order by Periodo desc", "", 0, False, True, Nothing)
            Me.FechaEfecto.Value = Now
            ' Seeds the baselines so the first validation compares against the preset values
            ' rather than defaults.
            FechaAnterior = CDate(FechaEfecto.Value)
            Periodo.Value = drFichas.Item("Periodo")
            PeriodoAnterior = CInt(Me.Periodo.Value)
            WindowState = FormWindowState.Maximized
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub clCab_AntesValidarControl(ByVal Sender As Object, ByRef Cancelar As Boolean) Handles clCab.AntesValidarControl
        Select Case cablin.clFuncionesGenericas.Ttag(Sender.tag, "NBD").ToString.ToUpper
            Case "N-E:PERIODO"
                ' A prompt appears only when the value really changed and rows already exist.
                ' Answering No sets Cancelar so clCab rejects the change, and Yes discards the
                ' rows and locks the buttons until the user regenerates.
                If Sender.value <> PeriodoAnterior Then
                    If ds.Tables("recibos").Rows.Count > 0 Then
                        If MsgBox("Si cambia el periodo, se perderán los cambios que haya podido realizar. ¿Desea continuar?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "Atención") = MsgBoxResult.No Then
                            Cancelar = True
                        Else
                            ds.Tables("recibos").Clear()
                            EstableceHabilitacionBotones(False)
                        End If
                    End If
                End If
            Case "N-E:FECHA"
                If Sender.value <> FechaAnterior Then
                    If ds.Tables("recibos").Rows.Count > 0 Then
                        If MsgBox("Si cambia la fecha, se perderán los cambios que haya podido realizar. ¿Desea continuar?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "Atención") = MsgBoxResult.No Then
                            Cancelar = True
                        Else
                            ds.Tables("recibos").Clear()
                            EstableceHabilitacionBotones(False)
                        End If
                    End If
                End If
        End Select
    End Sub


    Private Sub clCab_DespuesAsignarValor(ByVal sender As System.Object) Handles clCab.DespuesAsignarValor
        Select Case cablin.clFuncionesGenericas.Ttag(sender.tag, "NBD").ToString.ToUpper
            Case "N-E:PERIODO"
                ' Runs after clCab accepts a value, so the new value becomes the baseline for the
                ' next comparison.
                PeriodoAnterior = sender.VALUE
            Case "N-E:FECHA"
                FechaAnterior = sender.VALUE
        End Select
    End Sub

    Friend Sub clCab_DespuesFPulsado(ByVal Tecla As String) Handles clCab.DespuesFPulsado
        Select Case Tecla
            Case "1" 'Guardar
                ' Commits pending grid edits into the table first, so the last ticked Generar cell
                ' is included in the save.
                Me.TDRejilla.UpdateData()
                GuardaRecibos(bdTaltatecSocios, ds, adrecibos, CInt(Periodo.Value), CDate(FechaEfecto.Value), dsc.idUsuario)
                ' The reported count is every row in the table, not just those marked Generar.
                MsgBox("Se han generado " & ds.Tables("recibos").Rows.Count.ToString & " recibos.", , "Generación de recibos.")
                Me.Close()
                ' When the form was opened for a single entity, the members form is put back into
                ' search mode on that entity.
                If CodigoEntidad <> "" Then
                    fSocios.clCab.Estado = "S/I"
                    fSocios.clCab.colControles("CodigoEntidad").text = CodigoEntidad
                    fSocios.clCab.MueveCursor()
                    fSocios.tp.Focus()
                End If
            Case "5" 'Generar Recibos
                If ds.Tables("recibos").Rows.Count > 0 Then
                    ' Regenerating throws away the current rows and any ticks the user changed.
                    If MsgBox("Si vuelve a generar los recibos se perderán los cambios que haya podido realizar. ¿Desea continuar?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "Atención") = MsgBoxResult.No Then Return
                    ds.Tables("recibos").Clear()
                End If
                GeneraRecibos(Me.ParentForm, bdTaltatecSocios, ds, CInt(Periodo.Value), CDate(FechaEfecto.Value), CodigoEntidad, dsc.idUsuario)
                If ds.Tables("recibos").Rows.Count = 0 Then
                    MsgBox("No hay recibos que generar", MsgBoxStyle.Information, "Atención")
                    Me.EstableceHabilitacionBotones(False)
                Else
                    ' The search box is cleared before a fresh view is bound, so no old filter
                    ' hides new rows.
                    tbBusqueda.Text = ""
                    dv = New DataView(ds.Tables("recibos"))
                    TDRejilla.setdatabinding(dv, "", True)
                    Me.EstableceHabilitacionBotones(True)
                End If


            Case "8" 'Salir
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Sets the width to button width times visible buttons plus 10. For example, 6 visible buttons
    ''' of 24 px give 154, and the parent is resized to match.
    ''' </summary>
    Public Shared Sub RedibujaBarraGenerica(ByVal BarraHerramientas As System.Windows.Forms.ToolBar)
        Try
            Dim ContadorBotonesVisibles As Integer
            For Each Boton As ToolBarButton In BarraHerramientas.Buttons
                If Boton.Visible Then ContadorBotonesVisibles += 1
            Next
            BarraHerramientas.Width = BarraHerramientas.ButtonSize.Width * ContadorBotonesVisibles + 10

            BarraHerramientas.Parent.Width = BarraHerramientas.Width
        Catch ex As Exception
            MsgBox(ex.Message & ". En Redibujabarragenerica" & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub tbBusqueda_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBusqueda.TextChanged
        ' Typing before any generation does nothing, because no view exists yet.
        If dv Is Nothing Then Exit Sub
        If tbBusqueda.Text = "" Then
            dv.RowFilter = ""
        Else
            dv.RowFilter = ObtieneFiltro(New String() {"RazonSocial", "Concepto", "CodigoEntidad", "NumeroSocio"}, _
            tbBusqueda.Text)
        End If
    End Sub

    ''' <summary>
    ''' Builds "(F1 like '%x%' OR F2 like '%x%' ...)" for a DataView RowFilter. The characters [ ] *
    ''' % are wrapped in brackets so they match literally, and quotes are doubled. For example,
    ''' "50%" becomes like '%50[%]%'. Substring(4) drops the leading " OR ", so an empty field list
    ''' throws.
    ''' </summary>
    Public Function ObtieneFiltro(ByVal Campos() As String, ByVal Busqueda As String) As String
        Try
            Dim Filtro As String = ""
            Dim Campo As String
            For Each Campo In Campos
                Filtro = Filtro & " OR " & Campo & " like '%" & Replace(System.Text.RegularExpressions.Regex.Replace(Busqueda, "[\[\]\*%]", "[$0]"), "'", "''") & "%'"
            Next
            Return " (" & Filtro.Substring(4) & ")"
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Private Sub tlbBarraGenerica_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbBarraGenerica.ButtonClick
        Try
            Select Case e.Button.Name.ToUpper
                Case "TLBEXPORTARAEXCEL"
                    TDRejilla.UpdateData()
                    ' Exports only rows ticked Generar. When none are ticked, CopyToDataTable
                    ' throws, and the message box below reports it.
                    Dim dt As DataTable = TDRejilla.DataSource.table
                    Dim libro As New ClosedXML.Excel.XLWorkbook
                    Dim dt2 As New DataTable
                    dt2 = dt.Select("Generar=True").CopyToDataTable
                    dt2.TableName = "Recibos A Generar"
                    libro.AddWorksheet(dt2)
                    ExportarAExcel(libro, Nothing, dcn, dsc)
                Case "TLBCREARPDF"
                    Me.TDRejilla.UpdateData()
                    Dim objsfd As New SaveFileDialog
                    objsfd.AddExtension = True
                    objsfd.Filter = "Pdf|*.pdf"
                    objsfd.ShowDialog()
                    ' If the dialog is cancelled, FileName stays empty and nothing is written. A
                    ' saved PDF is opened with the program associated to the extension.
                    If objsfd.FileName <> "" Then
                        TDRejilla.ExportToPDF(objsfd.FileName)
                        System.Diagnostics.Process.Start(objsfd.FileName)
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' A single switch covers every action that needs generated rows, so the buttons and the search
    ''' box are enabled or disabled together.
    ''' </summary>
    Public Sub EstableceHabilitacionBotones(ByVal Habilitacion As Boolean)
        tlbBarraGenerica.tlbAlmacenar.Enabled = Habilitacion
        tlbBarraGenerica.TlbCrearPdf.Enabled = Habilitacion
        tlbBarraGenerica.tlbExportarAExcel.Enabled = Habilitacion
        btMarcar.Enabled = Habilitacion
        btDesmarcar.Enabled = Habilitacion
        tbBusqueda.Enabled = Habilitacion
    End Sub

    Private Sub frmGeneracionRecibosOrdinarios_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If CodigoEntidad <> "" Then
            ' Acts as if key 5 were pressed, so a form opened for one entity generates its
            ' receipts immediately.
            clCab_DespuesFPulsado("5")
        End If
    End Sub

    Private Sub frmGeneracionRecibosOrdinarios_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Releases the connection opened in Load.
        bdTaltatecSocios.Dispose()
    End Sub

    Private Sub btMarcar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMarcar.Click
        If ds.Tables.Contains("recibos") Then
            ' Walks the table rather than dv, so rows hidden by the current search are also
            ' marked.
            For Each DR As Object In ds.Tables("recibos").Rows
                DR("generar") = True
            Next
        End If
    End Sub

    Private Sub btDesmarcar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDesmarcar.Click
        If ds.Tables.Contains("recibos") Then
            ' Like marking, this also unticks rows that the current filter hides.
            For Each DR As Object In ds.Tables("recibos").Rows
                DR("generar") = False
            Next
        End If
    End Sub
End Class
