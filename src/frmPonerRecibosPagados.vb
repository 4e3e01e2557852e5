' Lists receipts from the MySQL socios database whose last economic movement matches the
' 'MOVREC.EC' enumeration and whose latest movement value date falls in a chosen range, then lets
' the user mark some of them as paid on a given date. Load opens the connection and calls
' BuscaRecibos, which rebuilds the "recibos" table, adapter, DataView and clCab on every search.
' The grid binds to the view, and the Marcar column drives which rows are exported and saved.
' Saving through key "1" passes the shared DataSet and adapter to MarcaComoPagadosRecibos.
Imports tsl5
Imports tsl5.Datos
Imports tsl5.bbdd
Imports cablin
Imports cablin.clFuncionesGenericas
Imports C1.Win.C1TrueDBGrid
Imports C1.Win.C1Input
Imports MySql.Data.MySqlClient
Imports ITaltatecSociosNR
Imports BBDDTaltatecSocios.modelAsajasocios
Imports System.Data.Common
Public Class frmPonerRecibosPagados
    Public dcfg As DatosConfiguracionCliente
    Public dcn As DatosConexionCliente
    Public dsc As DatosSesionCliente
    Public OtrosParametros As String
    ''' <summary>
    ''' Opened in Load and kept open for every later query and the final save; it is disposed in
    ''' FormClosed.
    ''' </summary>
    Private bdTaltatecSocios As New MySqlConnection
    Private WithEvents tlbBarraGenerica As New ucBarraGenerica
    Public WithEvents clCab As cablin.clCabLin
    Public tp As New TabPage("Marcar Recibos como pagados")
    Dim ds As New DataSet
    Dim dv As DataView
    ''' <summary>
    ''' Kept as a field because the save step receives this same adapter with the filled DataSet.
    ''' </summary>
    Dim adrecibos As MySqlDataAdapter
    Dim cbrecibos As MySqlCommandBuilder
    Private Sub frmPonerRecibosPagados_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Barra de herramientas
        Try
            AgregaBarraGenerica(Me, tlbBarraGenerica)

            ' The connection uses the first configured database with a 60 passed as the last
            ' argument of the connection-string builder.
            bdTaltatecSocios = New MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
            bdTaltatecSocios.Open()
            Dim drEnviadoaBanco As DataRow = LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "Codigo='MOVREC.PAG'", "", 0, False, True, Nothing)
            Dim idUltimoMovimiento As String = LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "Codigo='MOVREC.EC'", "", 0, False, True, Nothing)("idenumeracion").ToString

            ds.EnforceConstraints = False
            ' The default end date is 59 days before today, and FechaEnvio must be on or before
            ' it, so only receipts whose latest movement is at least that old are listed at first.
            FechaFin.Value = Now.AddDays(-59)
            ' Clearing the start date sends BuscaRecibos down the branch that applies only the
            ' upper date bound.
            FechaInicio.Value = Nothing
            BuscaRecibos()

            tlbBarraGenerica.tlbSeleccionarRecibos.Visible = True
            tlbBarraGenerica.tlbSeleccionarRecibos.Enabled = True
            tlbBarraGenerica.tlbAlmacenar.Visible = True
            tlbBarraGenerica.tlbAlmacenar.Enabled = True
            tlbBarraGenerica.tlbLimpiarPantalla.Visible = False
            tlbBarraGenerica.tlbEliminaFicha.Visible = False
            tlbBarraGenerica.tlbImprimir.Visible = False
            tlbBarraGenerica.tlbSalir.Enabled = True
            tlbBarraGenerica.tlbExportarAExcel.Visible = True
            tlbBarraGenerica.tlbExportarAExcel.Enabled = True
            tlbBarraGenerica.TlbCrearPdf.Visible = True
            tlbBarraGenerica.TlbCrearPdf.Enabled = True
            tlbBarraGenerica.tlbGenerarRecibos.Visible = False
            ' Resizes the bar after the visibility changes above, because the width depends on how
            ' many buttons are visible.
            RedibujaBarraGenerica(tlbBarraGenerica.tbGenerico)
            WindowState = FormWindowState.Maximized
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub clCab_AntesValidarControl(ByVal Sender As Object, ByRef Cancelar As Boolean) Handles clCab.AntesValidarControl


    End Sub
    Private Sub clCab_DespuesFPulsado(ByVal Tecla As String) Handles clCab.DespuesFPulsado
        Select Case Tecla
            Case "1"
                ' Commits any pending grid edit so Marcar checkboxes changed in the current cell
                ' reach the DataSet before saving.
                TDRejilla.UpdateData()
                If Fecha.Value Is DBNull.Value Then
                    MsgBox("La fecha de pago es obligatoria.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                    Exit Sub
                End If

                ' The form closes right after this call, so it must finish all persistence.
                MarcaComoPagadosRecibos(bdTaltatecSocios, ds, adrecibos, Fecha.Value, dsc.idUsuario)

                Me.Close()
            Case "8"
                Me.Close()
        End Select

    End Sub
    ''' <summary>
    ''' Width is the button width times the visible button count plus 10, and the parent container
    ''' is set to match. Example: 5 visible buttons of width 23 give 5*23+10 = 125.
    ''' </summary>
    Public Shared Sub RedibujaBarraGenerica(ByVal BarraHerramientas As ToolBar)

        Try
            Dim numtiles As Integer
            For Each Boton As ToolBarButton In BarraHerramientas.Buttons
                If Boton.Visible Then numtiles += 1
            Next

            BarraHerramientas.Width = BarraHerramientas.ButtonSize.Width * numtiles + 10
            BarraHerramientas.Parent.Width = BarraHerramientas.Width
        Catch ex As Exception
            MsgBox(ex.Message + ". En Redibujabarragenerica" + vbCrLf + ex.StackTrace)
        End Try


    End Sub
    Private Sub tbBusqueda_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBusqueda.TextChanged

        ' An empty search removes the filter and shows all rows again.
        If tbBusqueda.Text = "" Then
            dv.RowFilter = ""
        Else
            dv.RowFilter = ObtieneFiltro(New String() {"RazonSocial", "Concepto", "CodigoEntidad"}, tbBusqueda.Text)
        End If

    End Sub
    ''' <summary>
    ''' Builds a DataView RowFilter that ORs a LIKE test over each field. Brackets, asterisks and
    ''' percent signs are wrapped in [] so they match literally, and quotes are doubled. Example:
    ''' fields {A,B} with "50%" give " (A like '%50[%]%' OR B like '%50[%]%')".
    ''' </summary>
    Function ObtieneFiltro(ByVal Campos As String(), ByVal Busqueda As String) As String
        Dim FiltroRetorno As String
        Dim Campo As String
        Try
            FiltroRetorno = ""
            For Each Campo In Campos
                FiltroRetorno = FiltroRetorno + " OR " + Campo + " like '%" + Replace(System.Text.RegularExpressions.Regex.Replace(Busqueda, "[\[\]\*%]", "[$0]"), "'", "''") + "%'"
            Next
            ' Substring(4) drops the leading " OR " added before the first field.
            Return " (" + FiltroRetorno.Substring(4) + ")"
        Catch ex As Exception
            Throw ex
        End Try

    End Function
    Private Sub tlbBarraGenerica_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbBarraGenerica.ButtonClick
        Try

            Select Case e.Button.Name.ToUpper
                Case "TLBEXPORTARAEXCEL"
                    TDRejilla.UpdateData()
                    Dim dt As DataTable = TDRejilla.DataSource.table
                    ' Works on a copy, so unmarked rows can be dropped for the export without
                    ' touching the bound table.
                    Dim newdt As DataTable = dt.Copy

                    ' Walks backwards so removing a row does not shift the indexes still to be
                    ' visited.
                    For i = newdt.Rows.Count - 1 To 0 Step -1
                        Dim dr As DataRow = newdt.Rows(i)
                        If dr.Item("Marcar") = False Then
                            newdt.Rows.Remove(dr)
                        End If
                    Next
                    Dim libro As New ClosedXML.Excel.XLWorkbook()
                    libro.AddWorksheet(newdt)
                    'exporto con el DAtatable nuevo que no incluye los def, pero me interesa que en Rejilla se mantenga para que se lea TDRejilla.CampoOrden y ordene el Excel
                    ExportarAExcel(libro, TDRejilla.DataSource.table, dcn, dsc)

                Case "TLBCREARPDF"
                    TDRejilla.UpdateData()
                    Dim dialogo As New SaveFileDialog
                    dialogo.AddExtension = True
                    dialogo.Filter = "Pdf|*.pdf"
                    dialogo.ShowDialog()
                    ' A cancelled dialog leaves FileName empty, so nothing is exported.
                    If dialogo.FileName <> "" Then
                        TDRejilla.ExportToPDF(dialogo.FileName)
                        ' Opens the new PDF with the system's default handler.
                        System.Diagnostics.Process.Start(dialogo.FileName)
                    End If

                Case "TLBSELECCIONARRECIBOS"
                    BuscaRecibos()
                    If ds.Tables("recibos").Rows.Count = 0 Then
                        MsgBox("No se ha encontrado ningún recibo.", MsgBoxStyle.Exclamation, "Atención")
                    End If


            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub
    Private Sub frmPonerRecibosPagados_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

    End Sub
    Private Sub frmPonerRecibosPagados_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        bdTaltatecSocios.Dispose()
    End Sub
    Private Sub btDesmarcar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDesmarcar.Click
        If ds.Tables.Contains("recibos") = True Then
            ' Iterates the table rather than the view, so rows hidden by the search filter are
            ' unmarked too.
            For Each dr In ds.Tables("recibos").Rows
                dr("marcar") = False
            Next
        End If
    End Sub
    Private Sub btMarcar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMarcar.Click
        If ds.Tables.Contains("recibos") = True Then
            ' Like Desmarcar, this marks every row in the table, including rows hidden by the
            ' search filter.
            For Each dr In ds.Tables("recibos").Rows
                dr("marcar") = True
            Next
        End If
    End Sub

    Private Sub BuscaRecibos()
        Dim drEnviadoaBanco As DataRow = LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "Codigo='MOVREC.PAG'", "", 0, False, True, Nothing)
        Dim idUltimoMovimiento As String = LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "Codigo='MOVREC.EC'", "", 0, False, True, Nothing)("idenumeracion").ToString

        Dim FDesdede As String
        Dim FDesdehasta As String
        ' The previous result table is dropped so the schema fill below recreates it with current
        ' columns.
        If ds.Tables.Contains("recibos") = True Then
            ds.Tables.Remove("recibos")
        End If
        ds.EnforceConstraints = False
        If FechaInicio.ValueIsDbNull Then
            FDesdehasta = FechaMySQL(FechaFin.Value)
            ' The inner query takes, per receipt, the latest movement FechaValor as FechaEnvio.
            ' The outer query filters on that derived date, since the aggregate cannot be tested
            ' in the inner WHERE.
            adrecibos = New MySqlDataAdapter("select * from (SELECT recibos.*, max(movimientosrecibos.FechaValor) as FechaEnvio FROM asajasocios.recibos left join movimientosrecibos on movimientosrecibos.codigorecibo=recibos.codigorecibo where recibos.idUltimoMovimientoEconomico=" + idUltimoMovimiento + " group by movimientosrecibos.codigorecibo) as recibosenviados where FechaEnvio<='" + FDesdehasta + "'", bdTaltatecSocios)
        Else
            FDesdede = FechaMySQL(FechaInicio.Value)
            FDesdehasta = FechaMySQL(FechaFin.Value)
            ' With a start date, FechaEnvio must lie between both dates inclusive.
            adrecibos = New MySqlDataAdapter("select * from (SELECT recibos.*, max(movimientosrecibos.FechaValor) as FechaEnvio FROM asajasocios.recibos left join movimientosrecibos on movimientosrecibos.codigorecibo=recibos.codigorecibo where recibos.idUltimoMovimientoEconomico=" + idUltimoMovimiento + " group by movimientosrecibos.codigorecibo) as recibosenviados where FechaEnvio<='" + FDesdehasta + "' and FechaEnvio>='" + FDesdede + "'", bdTaltatecSocios)
        End If
        ' The schema is loaded before the data so the two local Boolean columns exist when rows
        ' arrive. They are not in the query's SELECT.
        TSFillSchema(adrecibos, ds, SchemaType.Mapped, "recibos", 20000)
        ds.Tables("recibos").Columns.Add("Advertencia", GetType(Boolean))
        ds.Tables("recibos").Columns.Add("Marcar", GetType(Boolean))
        TSFill(adrecibos, ds, "recibos", 20000)

        ' Recreated on every search. Because clCab is declared WithEvents, its key handlers move
        ' to the new instance.
        clCab = New clCabLin(Me, "MarcarRecibosComoPagados", bdTaltatecSocios, False, "", "", "", "VAR.PONPAGREC", dsc.idUsuario)
        clCab.Estado = "Introduzca Datos"
        ' Every fetched receipt starts marked, so saving without changes processes them all.
        For Each dr In ds.Tables("recibos").Rows
            dr("Marcar") = True
        Next
        ''Carga de datos
        tbBusqueda.Text = ""
        ' A fresh view over the new table replaces the old one, so the search box filter always
        ' targets current data.
        dv = New DataView(ds.Tables("recibos"))
        TDRejilla.SetDataBinding(dv, "", True)

    End Sub

End Class
