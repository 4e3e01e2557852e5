' Loads the receipts that are not cancelled, whose entities are not deregistered and have full
' bank details, that use one payment method and whose last movement is one of three states, then
' shows them in a grid with each row marked to send. When the user confirms with a presenter and a
' date, the whole dataset goes to GeneraDiscoBanco. Load opens the one connection that every later
' step reuses, and FormClosed disposes it. The added Enviar column holds the per-row selection
' that the mark, unmark and Excel export handlers read. The search box narrows the grid through a
' DataView row filter built by ObtieneFiltro.
Imports cablin
Imports tsl5

Public Class frmEnvioRecibosABanco
    Inherits System.Windows.Forms.Form
    Public dcfg As tsl5.Datos.DatosConfiguracionCliente
    Public dcn As tsl5.Datos.DatosConexionCliente
    Public dsc As tsl5.Datos.DatosSesionCliente

    Public OtrosParametros As String
    ''' <summary>
    ''' Replaced in Load by a connection built from the first BasesDatos entry, which stays open for
    ''' the form's lifetime and is disposed in FormClosed.
    ''' </summary>
    Dim bdTaltatecSocios As New MySql.Data.MySqlClient.MySqlConnection
    Private WithEvents tlbBarraGenerica As New ucBarraGenerica
    Public WithEvents clCab As cablin.clCabLin
    Public tp As New TabPage("Envio Recibos A Banco")
    ''' <summary>
    ''' Holds the single "recibos" table shared by the grid, the mark and unmark buttons, the
    ''' exports and GeneraDiscoBanco.
    ''' </summary>
    Dim ds As New DataSet
    Dim dv As DataView
    ''' <summary>
    ''' Kept as a field because GeneraDiscoBanco receives it together with ds.
    ''' </summary>
    Dim adrecibos As MySql.Data.MySqlClient.MySqlDataAdapter
    Dim cbrecibos As MySql.Data.MySqlClient.MySqlCommandBuilder

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmEnvioABanco_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            AgregaBarraGenerica(Me, tlbBarraGenerica)
            bdTaltatecSocios = New MySql.Data.MySqlClient.MySqlConnection(bbdd.GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor, dcn.BasesDatos(0).DataBase, dcn.BasesDatos(0).Usuario, dcn.BasesDatos(0).Password, dcn.BasesDatos(0).Puerto, 60))
            bdTaltatecSocios.Open()
            ' Each lookup fetches the enumeraciones row for one code, and its idenumeracion is
            ' concatenated into the receipt query below.
            Dim dpres As DataRow = LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "Codigo='MOVREC.PASCOB'", "", 0, False, True, Nothing)
            Dim dord As DataRow = LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "Codigo='MOVREC.GR'", "", 0, False, True, Nothing)
            Dim drq As DataRow = LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "Codigo='MOVREC.CRC'", "", 0, False, True, Nothing)
            Dim dfp As DataRow = Lee_Registro(bdTaltatecSocios, "enumeraciones", "codigo='FORPAG.DOMICILIACION'", "", 0, False, True, Nothing)

            ' Turned off before the schema is mapped and rows are loaded, so the DataSet does not
            ' check constraints while rows arrive.
            ds.EnforceConstraints = False
            adrecibos = New MySql.Data.MySqlClient.MySqlDataAdapter("select recibos.* from recibos inner join entidades on entidades.codigoentidad=recibos.codigoentidad where recibos.FechaAnulacion is null and entidades.FechaBaja is null and recibos.idFormaPago=" & dfp.Item("idenumeracion") & " and entidades.codigobanco<>'' and entidades.CodigoOficinaBanco<>'' and digitocontrolcuenta<>'' and cuentabancaria<>'' and (idUltimoMovimientoEconomico=" & dord.Item("idenumeracion").ToString() & " or idUltimoMovimientoEconomico=" & dpres.Item("idenumeracion").ToString() & " or idUltimoMovimientoEconomico=" & drq.Item("idenumeracion").ToString() & ")", bdTaltatecSocios)
            ' The schema is created first so that Advertencia and Enviar can be added before
            ' TSFill, which leaves both columns null in each loaded row.
            TSFillSchema(adrecibos, ds, SchemaType.Mapped, "recibos", 20000)
            ds.Tables("recibos").Columns.Add("Advertencia", GetType(Boolean))
            ds.Tables("recibos").Columns.Add("Enviar", GetType(Boolean))
            TSFill(adrecibos, ds, "recibos", 20000)
            clCab = New clCabLin(Me, "EnvioRecibosABanco", bdTaltatecSocios, False, "", "", "", "AP.ENVIOABANCORECIBOS", dsc.idUsuario)
            clCab.Estado = "Introduzca Datos"
            ' Every loaded receipt starts selected for sending.
            For Each dr In ds.Tables("recibos").Rows
                dr("Enviar") = True
            Next
            tbBusqueda.Text = ""
            ' The grid binds to a view rather than the table, so the search filter hides rows
            ' without removing them from ds.
            dv = New DataView(ds.Tables("recibos"))
            TDRejilla.SetDataBinding(dv, "", True)
            'Configuraciones de botones y labels 
            tlbBarraGenerica.tlbSeleccionarRecibos.Visible = False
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
            ' Registers the lookup window for the Presentador field, limited to enumeraciones of
            ' grupo 'PRESREC' and ordered by description.
            clCab.AnadeVentanas("N-E:Presentador", New frmVDDEnumeraciones, bdTaltatecSocios, "*", "enumeraciones", "descripcion", "grupo='PRESREC'", "descripcion", False, Nothing)
            RedibujaBarraGenerica(Me.tlbBarraGenerica.tbGenerico)
            Fecha.Value = Now
            Me.WindowState = Windows.Forms.FormWindowState.Maximized
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmEnvioRecibosABanco_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        bdTaltatecSocios.Dispose()
    End Sub

    Private Sub clCab_AntesValidarControl(ByVal Sender As Object, ByRef Cancelar As Boolean) Handles clCab.AntesValidarControl

    End Sub
    Private Sub clCab_DespuesFPulsado(ByVal Tecla As String) Handles clCab.DespuesFPulsado

        ' Key "1" validates and generates, and "8" only closes the form.
        Select Case Tecla
            Case "1"
                ' Commits a pending grid edit, such as a checkbox just clicked, into ds before the
                ' data is handed on.
                TDRejilla.UpdateData()
                If Presentador.Text = "" Or Fecha.Value Is DBNull.Value Then
                    MsgBox("El presentador y la fecha son obligatorios.", MsgBoxStyle.Critical, "Error")
                Else
                    ' The form closes only after generation returns, because an exception from it
                    ' propagates out of this handler.
                    GeneraDiscoBanco(bdTaltatecSocios, ds, adrecibos, Presentador.Text, Fecha.Value, dsc.idUsuario)
                    Me.Close()
                End If
            Case "8"
                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' Sizes the toolbar to its visible buttons, for example 5 visible buttons of width 24 give
    ''' 24*5+10 = 130. The parent control is then set to the same width.
    ''' </summary>
    Public Shared Sub RedibujaBarraGenerica(ByVal BarraHerramientas As ToolBar)
        Try
            Dim num As Integer
            For Each tbb As ToolBarButton In BarraHerramientas.Buttons
                If tbb.Visible = True Then
                    num = num + 1
                End If
            Next
            BarraHerramientas.Width = BarraHerramientas.ButtonSize.Width * num + 10
            BarraHerramientas.Parent.Width = BarraHerramientas.Width
        Catch ex As Exception
            MsgBox(ex.Message & ". En Redibujabarragenerica" & vbCrLf & ex.StackTrace)
        End Try
    End Sub
    Private Sub tbBusqueda_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBusqueda.TextChanged
        ' An empty search clears the filter so every row shows again.
        If tbBusqueda.Text = "" Then
            dv.RowFilter = ""
        Else
            dv.RowFilter = ObtieneFiltro(New String() {"RazonSocial", "Concepto", "CodigoEntidad"}, tbBusqueda.Text)
        End If
    End Sub
    ''' <summary>
    ''' Escapes the search text for a DataView LIKE expression by doubling quotes and wrapping [, ],
    ''' * and % in brackets. It then ORs one contains-test per field. For example, fields {"A","B"}
    ''' and text "50%" give " (A like '%50[%]%' OR B like '%50[%]%')".
    ''' </summary>
    Public Function ObtieneFiltro(ByVal Campos() As String, ByVal Busqueda As String) As String
        Try
            Dim sfiltro As String = ""
            Dim sValor As String = ""
            If Busqueda IsNot Nothing Then
                For Each c As Char In Busqueda
                    Select Case c
                        Case "'"c
                            sValor = sValor & "''"
                        Case "["c, "]"c, "*"c, "%"c
                            sValor = sValor & "[" & c & "]"
                        Case Else
                            sValor = sValor & c
                    End Select
                Next
            End If
            For Each s As String In Campos
                sfiltro = sfiltro & " OR " & s & " like '%" & sValor & "%'"
            Next
            ' Substring(4) strips the leading " OR ". With an empty Campos array the string is
            ' empty, and Substring throws.
            Return " (" & sfiltro.Substring(4) & ")"
        Catch ex As Exception
            Throw ex

        End Try
    End Function
    Private Sub tlbBarraGenerica_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbBarraGenerica.ButtonClick
        Try
            Select Case e.Button.Name.ToUpper
                Case "TLBEXPORTARAEXCEL"
                    TDRejilla.UpdateData()
                    ' DataView.Table is the whole underlying table, so the export ignores the
                    ' search filter and selects rows only by Enviar.
                    Dim t As DataTable = TDRejilla.DataSource.table
                    Dim td As DataTable = t.Copy
                    ' Walks backwards so removing a row does not shift the indices still to be
                    ' visited.
                    For ii As Integer = td.Rows.Count - 1 To 0 Step -1
                        Dim dr As DataRow = td.Rows(ii)
                        If dr("Enviar") = False Then
                            td.Rows.Remove(dr)
                        End If
                    Next
                    ' The filtered copy becomes a worksheet before ExportarAExcel receives both
                    ' the workbook and the table.
                    Dim workBook As New ClosedXML.Excel.XLWorkbook
                    workBook.AddWorksheet(td)
                    ExportarAExcel(workBook, td, dcn, dsc)
                Case "TLBCREARPDF"
                    TDRejilla.UpdateData() 'Es necesario al exportar a PDF
                    Dim dlgSave As New SaveFileDialog
                    dlgSave.AddExtension = True
                    dlgSave.Filter = "Pdf|*.pdf"
                    dlgSave.ShowDialog()
                    ' Cancelling the dialog leaves FileName empty, so nothing is written or
                    ' opened.
                    If dlgSave.FileName <> "" Then
                        TDRejilla.ExportToPDF(dlgSave.FileName)
                        ' Opens the new file with the program associated with .pdf.
                        Process.Start(dlgSave.FileName)
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub frmEnvioRecibosABanco_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown runs after Load, so an empty result closes the form at once. The Contains check
        ' covers a Load that failed before the table existed.
        If ds.Tables.Contains("recibos") AndAlso ds.Tables("recibos").Rows.Count = 0 Then
            MsgBox("No hay recibos que enviar al banco", MsgBoxStyle.Information, "Atención")
            Me.Close()
        End If
    End Sub

    Private Sub btMarcar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMarcar.Click
        If ds.Tables.Contains("recibos") Then
            ' Walks the table rather than the view, so rows hidden by the search are marked as
            ' well.
            For Each dr In ds.Tables("recibos").Rows
                dr("enviar") = True
            Next
        End If
    End Sub

    Private Sub btDesmarcar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDesmarcar.Click
        If ds.Tables.Contains("recibos") Then
            ' Also clears the rows hidden by the current filter.
            For Each dr In ds.Tables("recibos").Rows
                dr("enviar") = False
            Next
        End If
    End Sub
End Class
