' Loads direct-debit receipts that the bank returned and that are still unpaid, not cancelled and
' not already in one of two later economic states, shows them in a grid with every row marked, and
' lets the user filter, unmark, export or send the marked ones back for collection. Load opens a
' MySQL connection from the first database in dcn, resolves four enumeration ids by code, fills
' the "recibos" table with an extra Marcar column and binds a DataView to the grid. The clCab F1
' key commits grid edits and passes the connection, dataset, adapter, date and user to
' PasarAlCobroRecibos before closing. The connection lives as long as the form and is disposed
' when it closes.
Imports cablin
Imports tsl5.bbdd
Public Class frmPasarAlCobro
    ''' <summary>
    ''' Configuración obtenida del archivo INI, caragda al arrancar por la clase funcionesGenericas.
    ''' </summary>
    ''' <remarks></remarks>
    Public dcfg As tsl5.Datos.DatosConfiguracionCliente

    ''' <summary>
    ''' Configura la conexión a la base de datos a utilizar arrancando la aplicación.
    ''' Contiene los parámetros para conectar con el servidor de base de datos: puerto, usuarios, base de datos, etc
    ''' </summary>
    ''' <remarks></remarks>
    Public dcn As tsl5.Datos.DatosConexionCliente

    ''' <summary>
    ''' Contiene los datos para la sesión de trabjaso del usuario. Está formado por el login del usuario, empresa, ejercicio contable asociado al usuario y otros datos generales.
    ''' </summary>
    ''' <remarks></remarks>
    Public dsc As tsl5.Datos.DatosSesionCliente

    Public OtrosParametros As String

    ''' <summary>
    ''' Conexión a la BBDD de MySql
    ''' </summary>
    ''' <remarks></remarks>
    Dim bdTaltatecSocios As New MySql.Data.MySqlClient.MySqlConnection
    ''' <summary>
    ''' Toolbar placed on the form in Load; its visible buttons are set there and its clicks are
    ''' handled in tlbBarraGenerica_ButtonClick.
    ''' </summary>
    Private WithEvents tlbBarraGenerica As New Global.ProcesosClienteTaltatecSocios.ucBarraGenerica
    ''' <summary>
    ''' Created in Load for this process; its DespuesFPulsado event is what triggers saving (F1) or
    ''' closing (F8).
    ''' </summary>
    Public WithEvents clCab As cablin.clCabLin
    Public tp As New TabPage("Pasar al cobro recibos devueltos")
    ''' <summary>
    ''' Holds the "recibos" table shared by Load, the mark buttons, the Shown check, the exports and
    ''' the F1 save.
    ''' </summary>
    Dim ds As New DataSet
    Dim dv As DataView
    ''' <summary>
    ''' Kept at form level so the same adapter that filled the table can be handed to
    ''' PasarAlCobroRecibos with the dataset.
    ''' </summary>
    Dim adrecibos As MySql.Data.MySqlClient.MySqlDataAdapter
    Dim cbrecibos As MySql.Data.MySqlClient.MySqlCommandBuilder

    Private Sub frmPasarAlCobro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            cablin.clFuncionesGenericas.AgregaBarraGenerica(Me, Me.tlbBarraGenerica)

            ' Only the first entry of dcn.BasesDatos is used to build the connection string.
            bdTaltatecSocios = New MySql.Data.MySqlClient.MySqlConnection(tsl5.bbdd.GeneraConnectionStringMySQL(Dcn.BasesDatos(0).Servidor, Dcn.BasesDatos(0).DataBase, Dcn.BasesDatos(0).Usuario, Dcn.BasesDatos(0).Password, Dcn.BasesDatos(0).Puerto, 60))
            bdTaltatecSocios.Open()

            'MOVREC.PASCOB  - PASARCOBRO maraca el recibo de las devoluciones para que pueda pasar al banco
            Dim idMovRecPasCob As String = cablin.clFuncionesGenericas.LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "Codigo='MOVREC.PASCOB'", "", 0, False, True, Nothing).Item("idenumeracion").ToString()

            'MOVREC.DEVBAN  - Fecha de devolución del recibo (de Banco)
            Dim idMovRecDevBan As String = cablin.clFuncionesGenericas.LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "Codigo='MOVREC.DEVBAN'", "", 0, False, True, Nothing).Item("idenumeracion").ToString()

            'MOVREC.EC - existe en MySql
            Dim idMovRecEC As String = cablin.clFuncionesGenericas.LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "Codigo='MOVREC.EC'", "", 0, False, True, Nothing).Item("idenumeracion").ToString()

            Dim idFormaPagoDomiciliado As String = cablin.clFuncionesGenericas.LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "Codigo='FORPAG.DOMICILIACION'", "", 0, False, True, Nothing).Item("idenumeracion").ToString()

            ds.EnforceConstraints = False
            'Si no ha habido fecha de pago y hubo una devolución de tipo BANCO, es que se devolvió el recibo al pasarlo al cobro
            'Marcamos los recibos para su tratamiento
            Dim fechaUltimas As String = tsl5.bbdd.FechaMySQL(Now.AddDays(-58))

            ' Joining to movimientosrecibos can return a receipt once per bank-return movement, so
            ' grouping by codigorecibo leaves one row per receipt. The enumeration ids are
            ' concatenated straight into the SQL text.
            adrecibos = New MySql.Data.MySqlClient.MySqlDataAdapter("SELECT recibos.* from recibos inner join movimientosrecibos on movimientosrecibos.CodigoRecibo=recibos.CodigoRecibo where recibos.FechaPago is null and recibos.idFormaPago=" & idFormaPagoDomiciliado & " and movimientosrecibos.idTipoMovimiento=" & idMovRecDevBan & " and fechaanulacion is null and idUltimoMovimientoEconomico<> " & idMovRecPasCob & " and idUltimoMovimientoEconomico<> " & idMovRecEC & " group by recibos.codigorecibo", bdTaltatecSocios)
            ' The schema is loaded before the data so Marcar can be added as an extra column; it
            ' is not in the SELECT, so it stays DBNull after the fill until the loop below sets
            ' it.
            cablin.clFuncionesGenericas.TSFillSchema(adrecibos, ds, SchemaType.Mapped, "recibos", 20000)
            ds.Tables("recibos").Columns.Add("Marcar", GetType(Boolean))
            cablin.clFuncionesGenericas.TSFill(adrecibos, ds, "recibos", 20000)

            clCab = New clCabLin(Me, "PasarAlCobro", bdTaltatecSocios, False, "", "", "", "VAR.PASARALCOBRO", Dsc.idUsuario)

            clCab.Estado = "Introduzca Datos"

            ' Every loaded receipt starts marked; the user unmarks the ones that must not go back
            ' to collection.
            For Each Obj In ds.Tables("recibos").Rows
                Obj("Marcar") = True
            Next

            tbBusqueda.Text = ""
            ' The grid binds to a view, so the search filter only hides rows; marks on hidden rows
            ' stay in the table.
            dv = New DataView(ds.Tables("recibos"))

            TDRejilla.SetDataBinding(dv, "", True)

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

            ' Called after the visibility changes above, because the width depends on how many
            ' buttons are visible.
            RedibujaBarraGenerica(tlbBarraGenerica.tbGenerico)

            Fecha.Value = Now()
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmPasarAlCobro_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        bdTaltatecSocios.Dispose()
    End Sub

    Private Sub clCab_AntesValidarControl(ByVal Sender As Object, ByRef Cancelar As Boolean) Handles clCab.AntesValidarControl

    End Sub
    Private Sub clCab_DespuesFPulsado(ByVal Tecla As String) Handles clCab.DespuesFPulsado

        Select Case Tecla
            Case "1"
                ' Commits any pending cell edit, such as a Marcar checkbox just clicked, into the
                ' table before the date check and the save.
                TDRejilla.UpdateData()
                If Fecha.Value Is DBNull.Value Then
                    MsgBox("La fecha del movimiento es obligatoria.", MsgBoxStyle.Critical, "Error")
                    Return
                End If

                PasarAlCobroRecibos(bdTaltatecSocios, ds, adrecibos, Fecha.Value, Dsc.idUsuario)
                Me.Close()

            ' F8 closes without saving anything.
            Case "8"
                Me.Close()
        End Select

    End Sub
    ''' <summary>
    ''' Width is the button width times the number of visible buttons plus 10; for example, 4
    ''' visible buttons 24 pixels wide give 4 × 24 + 10 = 106. The parent control is then given the
    ''' same width.
    ''' </summary>
    Public Shared Sub RedibujaBarraGenerica(ByVal BarraHerramientas As System.Windows.Forms.ToolBar)

        Try
            Dim Cuenta As Integer
            For Each Boton As ToolBarButton In BarraHerramientas.Buttons
                If Boton.Visible Then Cuenta += 1
            Next
            BarraHerramientas.Width = BarraHerramientas.ButtonSize.Width * Cuenta + 10
            BarraHerramientas.Parent.Width = BarraHerramientas.Width

        Catch ex As Exception
            MsgBox(ex.Message & ". En Redibujabarragenerica" & vbCrLf & ex.StackTrace)
        End Try
    End Sub
    
    Private Sub tbBusqueda_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBusqueda.TextChanged

        If tbBusqueda.Text = "" Then
            dv.RowFilter = ""
            Return
        End If
        ' Search text is matched against three fields at once, and any match keeps the row.
        dv.RowFilter = ObtieneFiltro(New String() {"RazonSocial", "Concepto", "CodigoEntidad"}, tbBusqueda.Text)

    End Sub


    ''' <summary>
    ''' Each field adds " OR field like '%text%'", and Substring(4) strips the first " OR ".
    ''' Brackets, asterisks and percent signs are wrapped in brackets so the row filter treats them
    ''' literally, and single quotes are doubled. For fields A and B with the text 50%, the result
    ''' is " (A like '%50[%]%' OR B like '%50[%]%')". An empty Campos array makes Substring(4) fail
    ''' on the empty string, and that exception is rethrown.
    ''' </summary>
    Public Function ObtieneFiltro(ByVal Campos() As String, ByVal Busqueda As String) As String
        Try

            Dim s As String = ""
            Dim miCampo As String
            For Each miCampo In Campos
                s = s & " OR " & miCampo & " like '%" & Replace(System.Text.RegularExpressions.Regex.Replace(Busqueda, "[\[\]\*%]", "[$0]"), "'", "''") & "%'"
            Next
            Return " (" & s.Substring(4) & ")"

        Catch ex As Exception
            Throw ex
        End Try
    End Function


    Private Sub tlbBarraGenerica_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbBarraGenerica.ButtonClick

        Try
            ' Button names are upper-cased so the match does not depend on how the names are
            ' capitalised.
            Select Case e.Button.Name.ToUpper
                Case "TLBEXPORTARAEXCEL"

                    TDRejilla.UpdateData()
                    ' The view's underlying table is used, so the search filter does not apply
                    ' here: the copy starts with all rows.
                    Dim dt As DataTable = TDRejilla.DataSource.[table]
                    Dim dtcopy As DataTable = dt.Copy
                    ' Walks backwards so removing a row does not shift the indices still to be
                    ' visited.
                    For i = dtcopy.Rows.Count - 1 To 0 Step -1
                        Dim dr = dtcopy.Rows(i)
                        If dr("Marcar") = False Then
                            dtcopy.Rows.Remove(dr)
                        End If
                    Next

                    Dim wb As New ClosedXML.Excel.XLWorkbook
                    wb.AddWorksheet(dtcopy)

                    ExportarAExcel(wb, TDRejilla.DataSource.[table], Dcn, Dsc)

                Case "TLBCREARPDF"
                    TDRejilla.UpdateData()
                    Dim sd As New SaveFileDialog()
                    sd.AddExtension = True
                    sd.Filter = "Pdf|*.pdf"
                    sd.ShowDialog()
                    ' FileName stays empty when the dialog is cancelled; otherwise the grid is
                    ' exported and the file is opened with its default program.
                    If sd.FileName <> "" Then
                        TDRejilla.ExportToPDF(sd.FileName)
                        Process.Start(sd.FileName)
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    Private Sub frmPasarAlCobro_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Shown runs after Load, so an empty result is reported once the form is visible and the
        ' form then closes; Contains guards against a failed load.
        If ds.Tables.Contains("recibos") AndAlso ds.Tables("recibos").Rows.Count = 0 Then
            MsgBox("No hay recibos que pasar al cobro", MsgBoxStyle.Information, "Atención")
            Me.Close()
        End If
    End Sub

    Private Sub btDesmarcar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDesmarcar.Click
        If ds.Tables.Contains("recibos") Then
            ' Acts on every row of the table, including rows hidden by the current search filter.
            For Each Obj In ds.Tables("recibos").Rows
                Obj("marcar") = False
            Next
        End If
    End Sub

    Private Sub btMarcar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMarcar.Click
        If ds.Tables.Contains("recibos") Then
            For Each Obj In ds.Tables("recibos").Rows
                Obj("marcar") = True
            Next
        End If
    End Sub
End Class
