Imports ClosedXML
Imports ClosedXML.Excel
Imports tsl5.Datos
Imports MySql.Data.MySqlClient
Imports cablin
Imports tsl5
Imports tsl5.clFuncionesGenericas
Imports C1.Win.C1TrueDBGrid
Imports C1.Win.C1Input

''' <summary>
''' Lets the user pick receipts by emission date range, payment method, a minimum count and an
''' optional extra SQL condition, then review them in a grid and mark each one for email and/or
''' postal letter. The selected rows are sent as a whole DataSet to a remote service that generates
''' the receipt letters and returns a PDF. On load the form opens a MySQL connection and builds the
''' clCab helper with two lookup windows. The "select receipts" toolbar button then fills ds and dv.
''' The mark buttons, search box and grid edit ds rows, and clCab's key "1" sends ds to the service.
''' The "recibos" table only exists in ds after a selection, so the grid-based actions depend on a
''' selection having been run first.
''' </summary>
Public Class frmComunicacionesDeRecibos

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

	''' <summary>
	''' dcfg, dcn and dsc must be assigned by the caller before the form loads, because Load reads
	''' dcn.BasesDatos(0) and dsc.idUsuario.
	''' </summary>
	Public dcfg As DatosConfiguracionCliente
	Public dcn As DatosConexionCliente
    Public dsc As DatosSesionCliente
	Public OtrosParametros As String
    ''' <summary>
    ''' Opened in Load and disposed in FormClosed; shared by clCab, the lookups, Lee_Registro and
    ''' the receipts data adapter.
    ''' </summary>
    Dim bdTaltatecSocios As New MySqlConnection
    Private WithEvents tlbBarraGenerica As New ucBarraGenerica
	Public WithEvents clCab As cablin.clCabLin
    Public tp As New TabPage("Generación de cartas de recibos")
    ''' <summary>
    ''' Replaced by a new DataSet on every selection; its "recibos" table is what the grid, the mark
    ''' buttons, the exports and the letter service work on.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Stays Nothing until a selection returns rows, which is why the search handler checks it
    ''' before filtering.
    ''' </summary>
    Dim dv As DataView
    Dim adrecibos As MySqlDataAdapter
    Dim cbrecibos As MySqlCommandBuilder

    Private Sub frmComunicaciones_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            AgregaBarraGenerica(Me, tlbBarraGenerica)
            ' The connection is built from the first database entry of the client connection data.
            bdTaltatecSocios = New MySqlConnection(bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
            bdTaltatecSocios.Open()
            clCab = New clCabLin(Me, "ComunicacionRecibos", bdTaltatecSocios, False, "", "", "", "AP.COMUNICACIONESRECIBOS", dsc.idUsuario)
            ' Resolves the enumeration id of code 'GRUPLA.CRC' so that the Modelo lookup lists
            ' only templates in that group.
            Dim idgrupo As Integer = Lee_Registro(bdTaltatecSocios, "enumeraciones", "Codigo='GRUPLA.CRC'", "", 0, False, True, Nothing)("idenumeracion")
            ' The FormaPago lookup is limited to the FORPAG group; the chosen description is
            ' turned back into an id during selection.
            clCab.AnadeVentanas("N-E:FormaPago", New frmVDDEnumeraciones, bdTaltatecSocios, "*", "enumeraciones", "descripcion", "Grupo='FORPAG'", "descripcion", False, Nothing)
            clCab.AnadeVentanas("N-E:Modelo", New frmVDDPlantillas2, bdTaltatecSocios, "*", "Plantillas", "Descripcion", "idGrupo=" & idgrupo.ToString, "Descripcion", False, Nothing)
            clCab.Estado = "Introduzca Datos"
            tbBusqueda.Text = ""
            tlbBarraGenerica.tlbSeleccionarRecibos.Visible = True
            tlbBarraGenerica.tlbAlmacenar.Visible = True
            ' Storing and Excel export stay disabled until a selection returns rows.
            tlbBarraGenerica.tlbAlmacenar.Enabled = False

            tlbBarraGenerica.tlbLimpiarPantalla.Visible = False
            tlbBarraGenerica.tlbEliminaFicha.Visible = False
            tlbBarraGenerica.tlbImprimir.Visible = False
            tlbBarraGenerica.tlbSalir.Enabled = True
            tlbBarraGenerica.tlbExportarAExcel.Visible = True
            tlbBarraGenerica.tlbExportarAExcel.Enabled = False
            tlbBarraGenerica.TlbCrearPdf.Visible = True
            tlbBarraGenerica.tlbGenerarRecibos.Visible = False
            ' Called after the visibility changes so the toolbar width fits only the buttons now
            ' shown.
            RedibujaBarraGenerica(tlbBarraGenerica.tbGenerico)
            Fecha.Value = Now

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub frmComunicacionesDeRecibos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        bdTaltatecSocios.Dispose()
    End Sub

    ''' <summary>
    ''' Key "1" generates the letters and key "8" closes the form; other keys are ignored.
    ''' </summary>
    Private Sub clCab_DespuesFPulsado(ByVal Tecla As String) Handles clCab.DespuesFPulsado
        Dim GenerandoCartas As Boolean
        Try
            Select Case Tecla
                Case "1"
                    'Grabar
                    TDRejilla.UpdateData()
                    Dim objetoServicio As ITaltatecSociosNR.ITaltatecSociosNR = ObtieneObjetoServicioNR(dcfg.ServidorActivo.Servidor, dcfg.ServidorActivo.Puerto, dcfg.ConstantesCliente.NombreServicio)
                    ' A subject is required as soon as any row is marked for email.
                    If Asunto.Text = "" And ds.Tables("recibos").Select("ComPoremail=true").Length > 0 Then
                        Throw New Exception("El asunto es obligatorio si hay comunicaciones por email")
                    End If
                    If ds.Tables("recibos").Select("ComPorCorreoOrdinario=false and ComPoremail=false").Length > 0 Then
                        If MsgBox("Atención hay recibos a los que no se les enviará ni email ni carta. ¿Desea continuar de todas formas?", MsgBoxStyle.YesNo, "Atención") = MsgBoxResult.No Then
                            Exit Sub
                        Else
                            ' Select returns an array, so rows can be removed from the table while
                            ' looping over it; rows with neither channel never reach the service.
                            For Each reciborow As Data.DataRow In ds.Tables("recibos").Select("ComPorCorreoOrdinario=false and ComPoremail=false")
                                ds.Tables("recibos").Rows.Remove(reciborow)
                            Next
                        End If
                    End If
                    ' Lets the Finally block close the wait dialog if the service call throws
                    ' before the normal DetenerEspera below.
                    GenerandoCartas = True
                    ProcesosClienteTaltatecSocios.Esperar(ParentForm, "Generando cartas de recibos. Por favor espere.")
                    Dim arresultado As Byte()
                    Dim ex As Exception
                    Dim nombrefichero As String
                    ' The service receives the user id, the template description from the Modelo
                    ' control, the letter date, the subject and the whole DataSet. It returns a
                    ' message text, and through arguments the PDF bytes and any error.
                    Dim resultado As String = objetoServicio.GeneraCartaDeRecibos(dsc.idUsuario, clCab.colControles("N-E:Modelo").text, Fecha.Value, Asunto.Text, ds, arresultado, ex)
                    Debug.WriteLine(Now.ToString & " control programa cliente  ")
                    GenerandoCartas = False
                    ProcesosClienteTaltatecSocios.DetenerEspera(ParentForm)
                    ' Service errors come back in ex instead of being thrown, so they are rethrown
                    ' here to reach the Catch message box.
                    If ex IsNot Nothing Then Throw ex
                    ' When the service returns bytes, they are written to a random .pdf file and
                    ' opened with the associated application.
                    If Not (arresultado Is Nothing) Then
                        nombrefichero = tsl5.Utilidades.ObtieneFicheroAleatorio("pdf")
                        tsl5.Utilidades.ByteArrayAFichero(arresultado, nombrefichero, True)
                        Process.Start(nombrefichero)
                    End If

                    MsgBox(resultado, MsgBoxStyle.Information, "Generación Cartas de Recibos")
                Case "8"
                    Me.Close()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        Finally
            ' The inner Try keeps a failure while closing the wait dialog from replacing the
            ' original error.
            Try
                If GenerandoCartas Then ProcesosClienteTaltatecSocios.DetenerEspera(ParentForm)
            Catch
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Width is the button width times the number of visible buttons plus 10; for example, 3
    ''' visible buttons of width 24 give 82. The parent is resized to match.
    ''' </summary>
    Public Shared Sub RedibujaBarraGenerica(ByVal BarraHerramientas As ToolBar)
        Dim cont As Integer
        Try
            For Each Boton As ToolBarButton In BarraHerramientas.Buttons
                If Boton.Visible = True Then cont += 1
            Next
            BarraHerramientas.Width = BarraHerramientas.ButtonSize.Width * cont + 10
            BarraHerramientas.Parent.Width = BarraHerramientas.Width

        Catch ex As Exception
            MsgBox(ex.Message & ". En Redibujabarragenerica" & vbNewLine & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Filters live over name, receipt code and entity code; empty text removes the filter.
    ''' </summary>
    Private Sub tbBusqueda_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBusqueda.TextChanged
        If dv Is Nothing Then Exit Sub
        If tbBusqueda.Text = "" Then
            dv.RowFilter = ""
        Else
            dv.RowFilter = ObtieneFiltro(New String() {"RazonSocial", "CodigoRecibo", "CodigoEntidad"}, tbBusqueda.Text)
        End If
    End Sub

#Region "Metodos Reflejados en el Servidor"
    ''' <summary>
    ''' Builds one LIKE condition per column, joined by OR, for a DataView RowFilter. [, ], * and %
    ''' are wrapped in brackets so they match literally, and single quotes are doubled. Campos
    ''' {"A","B"} with "5%" gives " (A like '%5[%]%' OR B like '%5[%]%')". Substring(4) drops the
    ''' leading " OR ", so Campos must not be empty.
    ''' </summary>
    Public Function ObtieneFiltro(ByVal Campos As String(), ByVal Busqueda As String) As String
        Dim Filtro As String
        Try
            Filtro = ""
            For Each column As String In Campos
                Filtro += " OR " & column & " like '%" & Replace(System.Text.RegularExpressions.Regex.Replace(Busqueda, "[\[\]\*%]", "[$0]"), "'", "''") & "%'"
            Next
            Return " (" & Filtro.Substring(4) & ")"
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

    Private Sub tlbBarraGenerica_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbBarraGenerica.ButtonClick
        Try
            Select Case e.Button.Name.ToUpper
                Case "TLBSELECCIONARRECIBOS"
                    Dim where As String = ""
                    ' Both effect dates and the letter date are required before querying.
                    If FechaEfectoInicial.Value Is DBNull.Value Or FechaEfectoFinal.Value Is DBNull.Value Or Fecha.Value Is DBNull.Value Then
                        Throw New Exception("Todas las fechas son campos obligatorios")
                    End If
                    If FechaEfectoFinal.Value < FechaEfectoInicial.Value Then
                        Throw New Exception("La fecha final no puede ser menor que la inicial")
                    End If
                    If rbForpagSeleccionado.Checked Then
                        If FormaPago.Text = "" Then Throw New Exception("Antes debe escoger una forma de pago")
                        ' With a specific payment method, its description is resolved to
                        ' idEnumeracion and added as a condition on entidades.idFormaPago.
                        where = " and entidades.idFormaPago=" + Lee_Registro(bdTaltatecSocios, "enumeraciones", "grupo='FORPAG' and Descripcion='" & MySqlHelper.EscapeString(CStr(clCab.colControles("N-E:FormaPago").text)) & "'", "", 0, False, True, Nothing)("idEnumeracion").ToString
                    End If
                    ds = New DataSet
                    ds.EnforceConstraints = False
                    Dim fechas As String
                    Dim buscar As String
                    ' With Minimo = 1 a plain join is used; any other value uses the grouped query
                    ' below.
                    If Minimo.Value = 1 Then
                        buscar = "select recibos.*, entidades.* from recibos inner join entidades on entidades.codigoentidad=recibos.codigoentidad where $where$"
                        ' Keeps receipts of entities without fechabaja, not cancelled, emitted
                        ' within the date range, and unpaid unless cbIncluirPagados is checked.
                        fechas = "fechabaja is null and recibos.fechaanulacion is null and DATE(fechaemision)>=" + bbdd.FechaMySQL(clCab.colControles("N-E:FechaInicial").value) + " and DATE(fechaemision)<=" + bbdd.FechaMySQL(clCab.colControles("N-E:FechaFinal").value) + where
                        If Not (cbIncluirPagados.Checked) Then
                            fechas &= " and fechapago is null"
                        End If
                    Else
                        ' The innermost query groups the matching receipts by entity and period.
                        ' The middle one counts those periods per entity, and only entities with
                        ' at least Minimo periods are kept before joining back to their matching
                        ' receipts. For example, Minimo = 2 and receipts in periods P1 and P3 give
                        ' a count of 2, so the entity is included.
                        buscar = "select recibos.*, entidades.* from (select * from (select count(numerorecibosEP) as numerorecibosE, recibosentidadperiodo.CodigoEntidad from (select recibos.CodigoEntidad, count(codigorecibo) as numerorecibosEP from recibos inner join entidades on entidades.codigoentidad=recibos.codigoentidad where $where$ group by recibos.CodigoEntidad, Periodo) as recibosentidadperiodo group by Codigoentidad) as recibosentidad where numerorecibose>=$minimo$) as recibosagrupados left join recibos on recibos.codigoentidad=recibosagrupados.codigoentidad inner join entidades on entidades.codigoentidad=recibos.codigoentidad where $where$"
                        fechas = "fechabaja is null and recibos.fechaanulacion is null and DATE(fechaemision)>=" + bbdd.FechaMySQL(clCab.colControles("N-E:FechaInicial").value) + " and DATE(fechaemision)<=" + bbdd.FechaMySQL(clCab.colControles("N-E:FechaFinal").value) + where
                        If Not (cbIncluirPagados.Checked) Then
                            fechas &= " and fechapago is null"
                        End If
                    End If
                    ' The extra filter text is appended as it stands, so it must be a valid SQL
                    ' condition over the joined recibos and entidades columns.
                    If Not (tbFiltroAdicional.Text = "") Then
                        fechas &= " and " & tbFiltroAdicional.Text
                    End If
                    ' Replace substitutes every occurrence, so both $where$ places in the grouped
                    ' query get the same conditions.
                    buscar = buscar.Replace("$where$", fechas).Replace("$minimo$", Minimo.Value.ToString)
                    adrecibos = New MySqlDataAdapter(buscar, bdTaltatecSocios)
                    ' The schema is loaded before the data so the two flag columns can be retyped
                    ' to Boolean. This makes the grid show checkboxes and lets
                    ' Select("ComPoremail=true") work.
                    TSFillSchema(adrecibos, ds, SchemaType.Mapped, "recibos", 20000)
                    ds.Tables("recibos").Columns.Item("ComPorEmail").DataType = GetType(Boolean)
                    ds.Tables("recibos").Columns.Item("ComPorCorreoOrdinario").DataType = GetType(Boolean)

                    TSFill(adrecibos, ds, "recibos", 20000)
                    ' With no rows, the actions that need data are disabled again.
                    If ds.Tables("Recibos").Rows.Count = 0 Then
                        MsgBox("No existen recibos pendientes de pago entre las fechas relacionadas", MsgBoxStyle.Exclamation, "Atención")
                        tlbBarraGenerica.tlbAlmacenar.Enabled = False
                        tlbBarraGenerica.tlbExportarAExcel.Enabled = False
                        tlbBarraGenerica.TlbCrearPdf.Enabled = False
                        btDesmarcarCE.Enabled = False
                        btMarcarCE.Enabled = False
                        tbBusqueda.Enabled = False
                    Else
                        dv = New DataView(ds.Tables("recibos"))
                        TDRejilla.SetDataBinding(dv, "", True)
                        tlbBarraGenerica.tlbAlmacenar.Enabled = True
                        tlbBarraGenerica.tlbExportarAExcel.Enabled = True
                        tlbBarraGenerica.TlbCrearPdf.Enabled = True
                        btDesmarcarCE.Enabled = True
                        btMarcarCE.Enabled = True
                        tbBusqueda.Enabled = True
                    End If
                Case "TLBEXPORTARAEXCEL"
                    ' DataSource is the DataView, so .table is the full "recibos" table, and rows
                    ' hidden by the search box are exported too.
                    TDRejilla.UpdateData()
                    Dim Libro As New XLWorkbook()
                    Libro.AddWorksheet(TDRejilla.DataSource.table)
                    ProcesosClienteTaltatecSocios.ExportarAExcel(Libro, TDRejilla.DataSource.table, dcn, dsc)
                Case "TLBCREARPDF"
                    TDRejilla.UpdateData()
                    Dim dialogo As New SaveFileDialog
                    Dim nombredestino As String
                    dialogo.AddExtension = True
                    dialogo.Filter = "Pdf|*.pdf"
                    dialogo.ShowDialog()
                    nombredestino = dialogo.FileName
                    ' A cancelled dialog leaves FileName empty, so nothing is exported.
                    If nombredestino <> "" Then
                        TDRejilla.ExportToPDF(nombredestino)
                        Process.Start(nombredestino)
                    End If

            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Atención")
        End Try
    End Sub

    Private Sub frmComunicacionesDeRecibos_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

    End Sub

    Private Sub TDRejilla_AntesEditarColumna(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.C1DataColumn, ByRef Cancelar As Boolean) Handles TDRejilla.AntesEditarColumna
        Dim col As String = e.DataField.ToUpper
        Select Case col
            Case "COMPOREMAIL"
                If TDRejilla.Columns.Item("email1").Text = "" And TDRejilla.Columns.Item("email2").Text = "" Then
                    If TDRejilla.Columns.Item("ComPorEmail").Value = True Then
                        Cancelar = True
                    End If
                End If
        End Select
    End Sub

    Private Sub btMarcarCO_Click(sender As System.Object, e As System.EventArgs) Handles btMarcarCO.Click
        ' Marks every row of the table, including rows hidden by the search filter.
        For Each fila As Object In ds.Tables("recibos").Rows
            fila("ComPorCorreoOrdinario") = True
        Next
    End Sub

    Private Sub btDesmarcarCO_Click(sender As System.Object, e As System.EventArgs) Handles btDesmarcarCO.Click
        For Each fila As Object In ds.Tables("recibos").Rows
            fila("ComPorCorreoOrdinario") = False
        Next
    End Sub

    Private Sub btMarcarCE_Click(sender As System.Object, e As System.EventArgs) Handles btMarcarCE.Click
        For Each fila As Object In ds.Tables("recibos").Rows
            ' Only rows with at least one email address get the email flag; the others keep their
            ' current value.
            If fila("email1").ToString <> "" Or fila("email2").ToString <> "" Then fila("ComPorEmail") = True
        Next
    End Sub

    Private Sub btDesmarcarCE_Click(sender As System.Object, e As System.EventArgs) Handles btDesmarcarCE.Click
        For Each fila As Object In ds.Tables("recibos").Rows
            fila("ComPorEmail") = False
        Next
    End Sub

    Private Sub rbForpagTodos_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbForpagTodos.CheckedChanged
        ' Choosing "all" clears and disables FormaPago; the selection reads it only when
        ' rbForpagSeleccionado is checked.
        If rbForpagTodos.Checked Then
            FormaPago.Text = ""
            FormaPago.Enabled = False
        Else
            FormaPago.Enabled = True
        End If

    End Sub

End Class
