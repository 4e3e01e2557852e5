Imports tsl5.clases
Imports tsl5.datos
Imports tsl5.bbdd
Imports cablin
Imports cablin.clFuncionesGenericas
Imports C1.Win.C1TrueDBGrid
Imports ClosedXML.Excel


''' <summary>
''' Lets the user pick members whose unpaid receipts reach a minimum count within a date range, tick
''' which of them to deregister, and then records the deregistration and annuls their pending
''' receipts. Load opens the MySQL connection and builds clCab on it. The select-receipts toolbar
''' button fills the "entidades" table of ds and binds it to the grid through dv, which the search
''' box then filters. The mark and unmark buttons edit the Baja column, and F1, raised through
''' clCab, writes every ticked row to the database. All handlers share the connection, ds and dv, so
''' selection must happen before export or F1 has rows to act on.
''' </summary>
Public Class frmBajaSocios
    ''' <summary>
    ''' Load reads dcn.BasesDatos(0) and later handlers read dsc.idUsuario, so these must be
    ''' assigned before the form is shown; otherwise Load only reports the error in a message box.
    ''' </summary>
    Public dcfg As DatosConfiguracionCliente
    Public dcn As DatosConexionCliente
    Public dsc As DatosSesionCliente
    Public OtrosParametros As String

    ''' <summary>
    ''' This single connection is used by every query and update in the form. Load replaces it with
    ''' an opened one and FormClosed disposes it.
    ''' </summary>
    Dim bdTaltatecSocios As New MySql.Data.MySqlClient.MySqlConnection
    Private WithEvents tlbBarraGenerica As New ucBarraGenerica
    Public tp As TabPage = New TabPage("Bajas de socios")

    Sub New()
        InitializeComponent()
    End Sub
    Private Sub frmBajaSocios_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            AgregaBarraGenerica(Me, tlbBarraGenerica)

            bdTaltatecSocios = New MySql.Data.MySqlClient.MySqlConnection(GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, _
               dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
            bdTaltatecSocios.Open()

            ' clCab is bound to the already opened connection, so the Open call above must come
            ' first.
            clCab = New clCabLin(Me, "BajaSocios", bdTaltatecSocios, False, "", "", "", "AP.BAJASOCIOS", dsc.idUsuario)
            clCab.Estado = "Introduzca Datos"

            tbBusqueda.Text = ""
            tlbBarraGenerica.tlbSeleccionarRecibos.Visible = True
            tlbBarraGenerica.tlbAlmacenar.Visible = True
            ' Store, export and PDF stay disabled until a selection returns at least one row.
            tlbBarraGenerica.tlbAlmacenar.Enabled = False
            tlbBarraGenerica.tlbLimpiarPantalla.Visible = False
            tlbBarraGenerica.tlbEliminaFicha.Visible = False
            tlbBarraGenerica.tlbImprimir.Visible = False
            tlbBarraGenerica.tlbSalir.Enabled = True
            tlbBarraGenerica.tlbExportarAExcel.Visible = True
            tlbBarraGenerica.tlbExportarAExcel.Enabled = False
            tlbBarraGenerica.TlbCrearPdf.Visible = True
            tlbBarraGenerica.TlbCrearPdf.Enabled = False
            tlbBarraGenerica.tlbGenerarRecibos.Visible = False
            RedibujaBarraGenerica(tlbBarraGenerica.tbGenerico)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmBajaSocios_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        bdTaltatecSocios.Dispose()
    End Sub

    ''' <summary>
    ''' Key "1" applies the deregistration of every row whose Baja is True, and "8" just closes the
    ''' form.
    ''' </summary>
    Private Sub clCab_DespuesFPulsado(ByVal Tecla As String) Handles clCab.DespuesFPulsado
        Try
            Select Case Tecla
                Case "1"
                    ' Commits any pending checkbox edit in the grid into ds, so the Baja=true
                    ' selection below sees the user's last click.
                    TDRejilla.UpdateData()
                    Dim causabaja As DataRow = Lee_Registro(bdTaltatecSocios, "enumeraciones", "Codigo='CAUBAJ.IMPAGO'", "", 0, False, True, Nothing)
                    ' Checked before any write, so a missing date aborts with nothing changed.
                    If FechaBaja.Value Is DBNull.Value Then Throw New Exception("La fecha de baja es obligatoria")
                    Dim fBaja As Date = FechaBaja.Value
                    Dim motivo As String
                    Dim sql As String
                    Dim idMovRec As String = Lee_Registro(bdTaltatecSocios, "enumeraciones", "codigo='MOVREC.ANUREC'", "", 0, False, True, Nothing)("idenumeracion").ToString
                    ' Each statement runs on its own. If one fails partway, the Catch only shows
                    ' the message and the rows already processed stay updated.
                    For Each fila As DataRow In ds.Tables("entidades").Select("Baja=true")
                        motivo = "Causa: " & causabaja("descripcion")
                        InsertaHistoricoEntidades(bdTaltatecSocios, fila("CodigoEntidad"), "TIPHIS.BAJA", motivo, dsc.idUsuario)
                        sql = "UPDATE Entidades SET FechaBaja=" & FechaHoraMySQL(fBaja) & ", idcausabaja=" & causabaja("idenumeracion") & "  where codigoentidad='" & fila("CodigoEntidad") & "'"
                        EjecutaSqlMySQL(bdTaltatecSocios, sql, False, True)
                        ' Pending receipts are read again per member with the same date range and
                        ' unpaid, unannulled test as the selection. The minimum count and the
                        ' extra filter are not reapplied here.
                        Dim dt As DataTable = LeeRegistrosMYSQL(bdTaltatecSocios, "recibos", "fechapago is null and fechaanulacion is null and codigoentidad='" & fila("CodigoEntidad") & "' and DATE(fechaemision)>=" & FechaMySQL(clCab.colControles.Item("N-E:FechaInicial").Value) & " and DATE(fechaemision)<=" & FechaMySQL(clCab.colControles.Item("N-E:FechaFinal").Value), "", True)
                        For Each fr In dt.Rows
                            ' Each receipt gets an annulment movement first. The receipt row is
                            ' then stamped with the annulment date and that movement as its latest
                            ' economic movement.
                            sql = "INSERT INTO movimientosrecibos SET CodigoRecibo='" & fr("CodigoRecibo") & "', " & _
                                "idTipoMovimiento=" & idMovRec & ", " & _
                                "Detalles='MOTIVO ANULACION: BAJA POR IMPAGO DEL SOCIO', " & _
                                "FechaMovimiento=" & FechaHoraMySQL(fBaja) & ", " & _
                                "FechaValor=" & FechaHoraMySQL(fBaja)
                            EjecutaSqlMySQL(bdTaltatecSocios, sql, False, True)
                            sql = "UPDATE recibos SET FechaAnulacion=" & FechaHoraMySQL(fBaja) & _
                                  ", idUltimoMovimientoEconomico=" & idMovRec & _
                                  ", FechaUltimoMovimientoEconomico='" & FechaMySQL(fBaja) & "' " & _
                                  "where codigorecibo='" & fr("codigorecibo") & "'"
                            EjecutaSqlMySQL(bdTaltatecSocios, sql, False, True)
                        Next
                    Next
                    ' Counts the ticked rows again after the loop. The number therefore matches
                    ' the rows processed only when all of them succeeded.
                    MsgBox("Se han dado de baja " & ds.Tables("entidades").Select("Baja=true").Count.ToString & " socios.", MsgBoxStyle.Information, "Bajas de socios")
                    Close()
                Case "8"
                    Close()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, , "Error")
        End Try
    End Sub

    ''' <summary>
    ''' The width is button width times visible buttons plus 10. For example, 6 visible buttons of
    ''' 23 pixels give 148, and the parent container is set to that same width.
    ''' </summary>
    Public Shared Sub RedibujaBarraGenerica(ByVal BarraHerramientas As ToolBar)
        Try
            Dim nVisibles As Integer
            For Each b As ToolBarButton In BarraHerramientas.Buttons
                If b.Visible = True Then nVisibles += 1
            Next
            BarraHerramientas.Width = BarraHerramientas.ButtonSize.Width * nVisibles + 10
            BarraHerramientas.Parent.Width = BarraHerramientas.Width
        Catch ex As Exception
            MsgBox(ex.Message & ". En Redibujabarragenerica" & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub tbBusqueda_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBusqueda.TextChanged
        ' dv only exists after a selection, so typing earlier does nothing.
        If dv Is Nothing Then Exit Sub
        If tbBusqueda.Text = "" Then
            dv.RowFilter = ""
        Else
            dv.RowFilter = ObtieneFiltro({"RazonSocial", "CodigoRecibo", "CodigoEntidad"}, tbBusqueda.Text)
        End If
    End Sub

    ''' <summary>
    ''' Builds a DataView RowFilter that ORs a LIKE test over each field. Brackets, * and % in the
    ''' search are wrapped in [ ] so they match literally, and single quotes are doubled. For
    ''' example, fields {A,B} with 50% give " (A like '%50[%]%' OR B like '%50[%]%')". Substring(4)
    ''' strips the leading " OR ", so an empty field list would throw.
    ''' </summary>
    Function ObtieneFiltro(ByVal Campos() As String, ByVal Busqueda As String) As String
        Try
            Dim strsql As String = ""
            For Each c As String In Campos
                strsql &= " OR " & c & " like '%" & Replace(System.Text.RegularExpressions.Regex.Replace(Busqueda, "[\[\]\*%]", "[$0]"), "'", "''") & "%'"
            Next
            Return " (" & strsql.Substring(4) & ")"
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Sub tlbBarraGenerica_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbBarraGenerica.ButtonClick
        Try
            Select Case e.Button.Name.ToUpper
                Case "TLBSELECCIONARRECIBOS"
                    Dim wClause As String = ""
                    ' Both dates must be filled and in order before anything is queried.
                    If FechaEfectoInicial.Value Is DBNull.Value Or FechaEfectoFinal.Value Is DBNull.Value Then Throw New Exception("Todas las fechas son campos obligatorios")
                    If FechaEfectoFinal.Value < FechaEfectoInicial.Value Then Throw New Exception("La fecha final no puede ser menor que la inicial")
                    ds = New DataSet
                    ds.EnforceConstraints = False
                    ' The inner query groups pending receipts by member, counting them and summing
                    ' importe. The outer query keeps only the members with at least Minimo
                    ' receipts. $where$ and $minimo$ are placeholders replaced below.
                    Dim sql As String = "select * from (select recibos.*, count(codigorecibo) as numerorecibos, sum(importe) as totalimporte from recibos inner join entidades on entidades.codigoentidad=recibos.codigoentidad where $where$ group by recibos.codigoentidad) as recibosagrupados where numerorecibos>=$minimo$"
                    wClause = "fechabaja is null and recibos.fechaanulacion is null and DATE(fechaemision)>=" & FechaMySQL(clCab.colControles.Item("N-E:FechaInicial").Value) & _
                        " and DATE(fechaemision)<=" & FechaMySQL(clCab.colControles.Item("N-E:FechaFinal").Value) & " and fechapago is null"
                    If tbFiltroAdicional.Text <> "" Then
                        ' The extra filter text is appended verbatim as SQL, so it must be a valid
                        ' condition over recibos and entidades columns.
                        wClause &= " and " & tbFiltroAdicional.Text
                    End If
                    sql = sql.Replace("$where$", wClause)
                    sql = sql.Replace("$minimo$", Minimo.Value.ToString)
                    adrecibos = New MySql.Data.MySqlClient.MySqlDataAdapter(sql, bdTaltatecSocios)
                    ' The schema is loaded first so the Baja column exists before the data fill.
                    ' Fill leaves it DBNull, and the loop below sets it.
                    TSFillSchema(adrecibos, ds, SchemaType.Mapped, "entidades", 20000)
                    ds.Tables("entidades").Columns.Add(New DataColumn("Baja", GetType(Boolean)))
                    TSFill(adrecibos, ds, "entidades", 20000)
                    ' With no rows, every action that needs data is disabled and the rest of this
                    ' case is skipped.
                    If ds.Tables("entidades").Rows.Count = 0 Then
                        MsgBox("No existen recibos pendientes de pago entre las fechas relacionadas", MsgBoxStyle.Exclamation, "Atención")
                        tlbBarraGenerica.tlbAlmacenar.Enabled = False
                        tlbBarraGenerica.tlbExportarAExcel.Enabled = False
                        tlbBarraGenerica.TlbCrearPdf.Enabled = False
                        btDesmarcarCE.Enabled = False
                        btMarcarCE.Enabled = False
                        Exit Select
                    End If
                    ' Every member starts ticked for deregistration.
                    For Each fila In ds.Tables("entidades").Rows
                        fila("Baja") = True
                    Next
                    dv = New DataView(ds.Tables("entidades"))
                    TDRejilla.SetDataBinding(dv, "", True)
                    tlbBarraGenerica.tlbAlmacenar.Enabled = True
                    tlbBarraGenerica.tlbExportarAExcel.Enabled = True
                    tlbBarraGenerica.TlbCrearPdf.Enabled = True
                    btDesmarcarCE.Enabled = True
                    btMarcarCE.Enabled = True
                    ' The totals are computed over all selected rows, ticked or not, and are not
                    ' updated when ticks change.
                    neNumRecibos.Value = ds.Tables("entidades").Compute("sum(numerorecibos)", "")
                    neTotalImporte.Value = ds.Tables("entidades").Compute("sum(totalimporte)", "")
                    neTotalEntidad.Value = ds.Tables("entidades").Rows.Count
                Case "TLBEXPORTARAEXCEL"
                    TDRejilla.UpdateData()
                    ' The grid's source is dv, so this reaches its underlying table. The copy lets
                    ' unticked rows be removed without touching the grid.
                    Dim dtbaja As DataTable = TDRejilla.DataSource.table
                    Dim dts As DataTable = dtbaja.Copy
                    ' Walks backwards so removing a row does not shift the indexes still to be
                    ' visited.
                    For i As Integer = dts.Rows.Count - 1 To 0 Step -1
                        Dim fr As DataRow = dts.Rows(i)
                        If fr("Baja") = False Then dts.Rows.Remove(fr)
                    Next
                    Dim wb = New XLWorkbook
                    wb.AddWorksheet(dts)
                    ExportarAExcel(wb, dts, dcn, dsc)
                Case "TLBCREARPDF"
                    TDRejilla.UpdateData()
                    Dim savedlg As SaveFileDialog = New SaveFileDialog
                    savedlg.AddExtension = True
                    savedlg.Filter = "Pdf|*.pdf"
                    savedlg.ShowDialog()
                    ' A cancelled dialog leaves FileName empty, so nothing is exported or opened.
                    If savedlg.FileName <> "" Then
                        Me.TDRejilla.ExportToPDF(savedlg.FileName)
                        Process.Start(savedlg.FileName)
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Atención")
        End Try
    End Sub

    Private Sub TDRejilla_AntesEditarColumna(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.C1DataColumn, ByRef Cancelar As Boolean) Handles TDRejilla.AntesEditarColumna
        Select Case e.DataField.ToUpper
            Case Else
        End Select
    End Sub

    Private Sub btMarcarCE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMarcarCE.Click
        ' ds starts as an empty DataSet, so the table lookup returns Nothing until the first
        ' selection. Changes made here show in the grid through dv.
        If ds.Tables("entidades") Is Nothing Then Exit Sub
        For Each fila In ds.Tables("entidades").Rows
            fila("Baja") = True
        Next
    End Sub

    Private Sub btDesmarcarCE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDesmarcarCE.Click
        If ds.Tables("entidades") Is Nothing Then Exit Sub
        For Each fila In ds.Tables("entidades").Rows
            fila("Baja") = False
        Next
    End Sub

#Region "Objetos"
    Public WithEvents clCab As clCabLin
    ''' <summary>
    ''' Created empty at construction, so the Tables("entidades") checks in the mark and unmark
    ''' handlers find Nothing instead of failing on a null DataSet.
    ''' </summary>
    Dim ds As New DataSet
    Dim dv As DataView
    Dim adrecibos As MySql.Data.MySqlClient.MySqlDataAdapter
    Dim cbrecibos As MySql.Data.MySqlClient.MySqlCommandBuilder
#End Region

    ''' <summary>
    ''' Each state change reported by clCab resets the deregistration date to the current date and
    ''' time.
    ''' </summary>
    Private Sub clCab_EstadoCambiado() Handles clCab.EstadoCambiado
        FechaBaja.Value = Now
    End Sub
End Class
