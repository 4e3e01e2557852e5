' Loads receipts from MySQL that can be marked as pending payment and lets the user choose which
' ones to mark. The Load handler opens a connection from the first configured database and looks
' up enumeration ids by code. It then fills a "recibos" table with unpaid, non-cancelled receipts
' whose payment form is 'FORPAG.CD', whose last economic movement is 'MOVREC.GR', and whose newest
' movement is older than Dias days. The table is shown through a filterable DataView with every
' row marked. F1 hands the dataset, adapter and date to
' ProcesosClienteTaltatecSocios.MarcaComoPendientedePagoRecibos, F8 closes unchanged, and the
' toolbar exports marked rows to Excel or the grid to PDF.
Imports MySql.Data.MySqlClient
Imports ClosedXML.Excel
Imports cablin

Public Class frmPonerCobrosDirectosPendientes

    Public dcfg As tsl5.Datos.DatosConfiguracionCliente
    Public dcn As tsl5.Datos.DatosConexionCliente
    Public dsc As tsl5.Datos.DatosSesionCliente
    Public OtrosParametros As String
    ''' <summary>
    ''' Replaced by a configured connection in Load and disposed in FormClosed, so it is open for
    ''' the form's whole lifetime.
    ''' </summary>
    Dim bdTaltatecSocios As MySqlConnection = New MySqlConnection
    Private WithEvents tlbBarraGenerica As ucBarraGenerica = New ucBarraGenerica
    Public WithEvents clCab As cablin.clCabLin
    Public tp As System.Windows.Forms.TabPage = New TabPage("Marcar Recibos como pendientes de pago")
    Dim ds As New DataSet
    Dim dv As DataView
    Dim adrecibos As MySql.Data.MySqlClient.MySqlDataAdapter
    Dim cbrecibos As MySql.Data.MySqlClient.MySqlCommandBuilder
    ''' <summary>
    ''' Age threshold in days read by Load, so it must be set before the form is shown; with 0 the
    ''' cutoff is the current moment.
    ''' </summary>
    Public Dias As Integer = 0

    Private Sub frmPonerCobrosDirectosPendientes_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            cablin.clFuncionesGenericas.AgregaBarraGenerica(Me, tlbBarraGenerica)
            bdTaltatecSocios = New MySql.Data.MySqlClient.MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
            bdTaltatecSocios.Open()
            Dim drenum As DataRow = cablin.clFuncionesGenericas.LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "Codigo='MOVREC.CDPP'", "", 0, False, True, Nothing)
            ' These ids are concatenated into the SQL text below as plain values.
            Dim IdEstadoAnterior As String = cablin.clFuncionesGenericas.LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "Codigo='MOVREC.GR'", "", 0, False, True, Nothing)("idenumeracion").ToString
            Dim idFormaPagoCuentas As String = cablin.clFuncionesGenericas.LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "Codigo='FORPAG.CD'", "", 0, False, True, Nothing)("idenumeracion").ToString
            ' Constraints are off so rows that break the mapped schema's keys do not throw while
            ' the grouped join result is filled.
            ds.EnforceConstraints = False
            ' Example: with Dias = 30, only receipts whose latest movement value date falls more
            ' than 30 days before now survive the outer filter.
            Dim FechaMax As String = tsl5.bbdd.FechaMySQL(Now.AddDays(-Me.Dias))
            ' The inner query takes each receipt's newest FechaValor as FechaGeneracion. A receipt
            ' with no movements gets a NULL date, and the outer "<" comparison then excludes it.
            adrecibos = New MySqlDataAdapter("select * from (" & _
                                                "SELECT recibos.*, max(movimientosrecibos.FechaValor) as FechaGeneracion " & _
                                                "FROM asajasocios.recibos " & _
                                                "left join movimientosrecibos on movimientosrecibos.codigorecibo=recibos.codigorecibo " & _
                                                "where recibos.FechaAnulacion is null and recibos.FechaPago is null and recibos.idFormaPago=" & idFormaPagoCuentas & " and recibos.idUltimoMovimientoEconomico=" & IdEstadoAnterior & " group by movimientosrecibos.codigorecibo) as recibosenviados where FechaGeneracion<'" & FechaMax & "'", bdTaltatecSocios)
            ' The schema is filled first so the table exists before the two extra columns are
            ' added and the data is loaded.
            cablin.clFuncionesGenericas.TSFillSchema(adrecibos, ds, SchemaType.Mapped, "recibos", 20000)
            ' Advertencia is added but left null by this form; Marcar holds the user's choice.
            ds.Tables("recibos").Columns.Add("Advertencia", GetType(Boolean))
            ds.Tables("recibos").Columns.Add("Marcar", GetType(Boolean))
            cablin.clFuncionesGenericas.TSFill(adrecibos, ds, "recibos", 20000)

            clCab = New cablin.clCabLin(Me, "MarcarRecibosComoPendientes", bdTaltatecSocios, False, "", "", "", "VAR.PONPAGREC", dsc.idUsuario)
            clCab.Estado = "Introduzca Datos"

            ' Every receipt starts selected; the buttons and grid checkboxes change this later.
            For Each dr In ds.Tables("recibos").Rows
                dr("Marcar") = True
            Next
            tbBusqueda.Text = ""
            ' The grid is bound to the view rather than the table so the search box's RowFilter
            ' narrows what is shown.
            dv = New DataView(ds.Tables("recibos"))
            Me.TDRejilla.SetDataBinding(dv, "", True)


            ' Only store, exit, Excel and PDF stay usable on this form.
            Me.tlbBarraGenerica.tlbSeleccionarRecibos.Visible = False
            Me.tlbBarraGenerica.tlbAlmacenar.Visible = True
            Me.tlbBarraGenerica.tlbAlmacenar.Enabled = True
            Me.tlbBarraGenerica.tlbLimpiarPantalla.Visible = False
            Me.tlbBarraGenerica.tlbEliminaFicha.Visible = False
            Me.tlbBarraGenerica.tlbImprimir.Visible = False
            Me.tlbBarraGenerica.tlbSalir.Enabled = True
            Me.tlbBarraGenerica.tlbExportarAExcel.Visible = True
            Me.tlbBarraGenerica.tlbExportarAExcel.Enabled = True
            Me.tlbBarraGenerica.TlbCrearPdf.Visible = True
            Me.tlbBarraGenerica.TlbCrearPdf.Enabled = True
            Me.tlbBarraGenerica.tlbGenerarRecibos.Visible = False

            ' Must run after the visibility changes above, since the width depends on the count of
            ' visible buttons.
            RedibujaBarraGenerica(Me.tlbBarraGenerica.tbGenerico)
            Fecha.Value = Now
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmPonerCobrosDirectosPendientes_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        bdTaltatecSocios.Dispose()
    End Sub

    Private Sub clCab_AntesValidarControl(ByVal Sender As Object, ByRef Cancelar As Boolean) Handles clCab.AntesValidarControl
    End Sub

    Private Sub clCab_DespuesFPulsado(ByVal Tecla As String) Handles clCab.DespuesFPulsado
        Select Case Tecla
            Case "1"
                ' Commits any cell still being edited so the last checkbox change reaches the
                ' dataset before processing.
                TDRejilla.UpdateData()
                If Fecha.Value Is DBNull.Value Then
                    MsgBox("La fecha de pendiente de pago es obligatoria.", MsgBoxStyle.Critical, "Error")
                Else
                    ProcesosClienteTaltatecSocios.MarcaComoPendientedePagoRecibos(bdTaltatecSocios, ds, adrecibos, Fecha.Value, dsc.idUsuario)
                    Me.Close()
                End If
            Case "8"
                'no añadimos nada
                Me.Close()
        End Select

    End Sub

    ''' <summary>
    ''' Width is button width times visible buttons plus 10. Example: 4 visible buttons of 23 px
    ''' give 102 px, and the parent is resized to match.
    ''' </summary>
    Public Shared Sub RedibujaBarraGenerica(ByVal BarraHerramientas As ToolBar)
        Try
            Dim btnVisibles As Integer
            For Each bt As ToolBarButton In BarraHerramientas.Buttons
                If bt.Visible Then
                    btnVisibles += 1
                End If
            Next
            BarraHerramientas.Width = (BarraHerramientas.ButtonSize.Width * btnVisibles) + 10
            BarraHerramientas.Parent.Width = BarraHerramientas.Width

        Catch ex As Exception
            MsgBox(ex.Message & ". En Redibujabarragenerica" & vbNewLine & ex.StackTrace)
        End Try

    End Sub
    Private Sub tbBusqueda_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBusqueda.TextChanged
        If tbBusqueda.Text = "" Then
            dv.RowFilter = ""
        Else
            ' One term is searched across three columns, and a row matches if any of them contains
            ' it.
            dv.RowFilter = ObtieneFiltro(New String() {"RazonSocial", "Concepto", "CodigoEntidad"}, tbBusqueda.Text)
        End If
    End Sub

    ''' <summary>
    ''' Builds "(A like '%x%' OR B like '%x%' ...)". Substring(4) strips the leading " OR ", so an
    ''' empty Campos array would throw. The characters [, ], * and % are wrapped in brackets and
    ''' quotes are doubled. Example: "50%" becomes like '%50[%]%'.
    ''' </summary>
    Function ObtieneFiltro(ByVal Campos() As String, ByVal Busqueda As String) As String
        Try
            Dim Filtro As String = ""
            For Each c As String In Campos
                Filtro = Filtro & " OR " & c & " like '%" & System.Text.RegularExpressions.Regex.Replace(Busqueda, "[\[\]\*%]", "[$0]").Replace("'", "''") & "%'"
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
                    ' DataSource is the DataView, so .table is the whole underlying table and the
                    ' export ignores the search filter.
                    Dim dt As DataTable = TDRejilla.DataSource.table
                    Dim dt2 As DataTable = dt.Copy
                    'quitamos los que no queremos
                    For x As Integer = dt2.Rows.Count - 1 To 0 Step -1
                        Dim dr As DataRow = dt2.Rows(x)
                        If dr("Marcar") = False Then
                            dt2.Rows.Remove(dr)
                        End If
                    Next
                    Dim libro As New XLWorkbook()
                    libro.AddWorksheet(dt2)
                    ProcesosClienteTaltatecSocios.ExportarAExcel(libro, dt2, dcn, dsc)
                Case "TLBCREARPDF"
                    TDRejilla.UpdateData()
                    Dim SaveFileDialog1 As New SaveFileDialog
                    With SaveFileDialog1
                        .AddExtension = True
                        .Filter = "Pdf|*.pdf"
                    End With
                    ' Cancelling leaves FileName empty, so nothing is exported or opened.
                    SaveFileDialog1.ShowDialog()
                    If SaveFileDialog1.FileName <> "" Then
                        TDRejilla.ExportToPDF(SaveFileDialog1.FileName)
                        Process.Start(SaveFileDialog1.FileName)
                    End If

            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub frmPonerCobrosDirectosPendientes_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' Shown runs after Load. If Load failed before the table was created, Contains is false
        ' and the form stays open without the message.
        If ds.Tables.Contains("recibos") AndAlso ds.Tables("recibos").Rows.Count = 0 Then
            MsgBox("No hay recibos que marcar como pendientes de pago", MsgBoxStyle.Information, "Atención")
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Walks the table rather than the view, so rows hidden by the search filter are also marked.
    ''' </summary>
    Private Sub btMarcar_Click(sender As Object, e As EventArgs) Handles btMarcar.Click
        If ds.Tables.Contains("recibos") Then
            For Each r In ds.Tables("recibos").Rows
                r("marcar") = True
            Next
        End If
    End Sub

    ''' <summary>
    ''' Like btMarcar, this clears the mark on every row regardless of the current filter.
    ''' </summary>
    Private Sub btDesmarcar_Click(sender As Object, e As EventArgs) Handles btDesmarcar.Click
        If ds.Tables.Contains("recibos") Then
            For Each r In ds.Tables("recibos").Rows
                r("marcar") = False
            Next
        End If
    End Sub
End Class
