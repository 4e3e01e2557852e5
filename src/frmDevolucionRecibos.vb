' Lets the user load a bank file of returned receipts, checks each receipt against the database,
' and records the chosen ones as returned by the bank. Load opens the MySQL connection and binds
' an empty in-memory table to the grid through a filterable view. Opening a file fills that table
' with one validated row per receipt record and enables saving and export. The user can then
' narrow the grid with the search box and adjust the Devolver marks. Pressing F1 through clCab
' writes a movement for every marked row and updates its receipt, so a file must have been opened
' first, since the saved file record is taken from NombreFichero.
Imports BBDDTaltatecSocios
Imports tsl5.bbdd
Imports cablin.clFuncionesGenericas
Imports MySql.Data.MySqlClient
Imports C1.Win.C1TrueDBGrid
Imports tsl5.Datos
Imports cablin
Imports ClosedXML.Excel


Public Class frmDevolucionRecibos


    Public dcfg As DatosConfiguracionCliente
    Public dcn As DatosConexionCliente
    Public dsc As DatosSesionCliente
    Public OtrosParametros As String
    Private bdTaltatecSocios As New MySqlConnection
    Private WithEvents tlbBarraGenerica As New ucBarraGenerica
    Public WithEvents clCab As cablin.clCabLin
    Public tp As New System.Windows.Forms.TabPage("Devolución de Recibos")
    ''' <summary>
    ''' Holds the single table created in Load as "Recibos"; the rest of the form reaches it as
    ''' "recibos", which DataSet lookup resolves because names are matched without case when no
    ''' other table clashes.
    ''' </summary>
    Dim ds As DataSet = New DataSet()
    ''' <summary>
    ''' Grid source; tbBusqueda_TextChanged changes its RowFilter, so filtering hides rows without
    ''' removing them from the table.
    ''' </summary>
    Dim dv As DataView
    Dim adrecibos As MySqlDataAdapter
    Dim cbrecibos As MySqlCommandBuilder

    ''' <summary>
    ''' Set when a file is opened and read again when F1 stores that file in the database.
    ''' </summary>
    Private NombreFichero As String 'Nombre del fichero SEPA

    ''' <summary>
    ''' Builds the connection and the grid table, then configures the toolbar; any failure is only
    ''' shown in a message box, leaving the form open without a working connection or table.
    ''' </summary>
    Private Sub frmDevolucionRecibos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            cablin.clFuncionesGenericas.AgregaBarraGenerica(Me, tlbBarraGenerica)
            bdTaltatecSocios = New MySqlConnection(GeneraConnectionStringMySQL(dcn.BasesDatos(0).Servidor _
                                                                                             , dcn.BasesDatos(0).DataBase _
                                                                                             , dcn.BasesDatos(0).Usuario _
                                                                                             , dcn.BasesDatos(0).Password _
                                                                                             , dcn.BasesDatos(0).Puerto _
                                                                                             , 60))
            ' The connection is opened once here and reused for every lookup while reading files;
            ' FormClosed disposes it.
            bdTaltatecSocios.Open()
            Dim dt As DataTable
            Dim dc As DataColumn

            ' Columns are filled when reading the file: Devolver starts True only for receipts
            ' that pass every check, and a non-empty Incidencias blocks marking in the grid and in
            ' btMarcar_Click.
            dt = New DataTable("Recibos")
            dc = New DataColumn("NumeroRecibo", GetType(String)) : dt.Columns.Add(dc)
            dc = New DataColumn("CodigoEntidad", GetType(String)) : dt.Columns.Add(dc)
            dc = New DataColumn("RazonSocial", GetType(String)) : dt.Columns.Add(dc)
            dc = New DataColumn("Motivo", GetType(String)) : dt.Columns.Add(dc)
            dc = New DataColumn("CodigoMotivo", GetType(String)) : dt.Columns.Add(dc)
            dc = New DataColumn("Incidencias", GetType(String)) : dt.Columns.Add(dc)

            dc = New DataColumn("FechaEnvio", GetType(Date)) : dt.Columns.Add(dc)
            dc = New DataColumn("FechaDevolucion", GetType(Date)) : dt.Columns.Add(dc)
            dc = New DataColumn("Importe", GetType(Double)) : dt.Columns.Add(dc)
            dc = New DataColumn("Devolver", GetType(Boolean)) : dt.Columns.Add(dc)
            ds.Tables.Add(dt)

            dv = New DataView(ds.Tables("recibos"))
            TDRejilla.SetDataBinding(dv, "", True)

            tlbBarraGenerica.tlbAbrir.Visible = True
            tlbBarraGenerica.tlbAbrir.Enabled = True
            tlbBarraGenerica.tlbAlmacenar.Visible = True
            ' Save and Excel export stay disabled until a file has been read without error; the
            ' open handler turns them on.
            tlbBarraGenerica.tlbAlmacenar.Enabled = False
            tlbBarraGenerica.tlbLimpiarPantalla.Visible = False
            tlbBarraGenerica.tlbEliminaFicha.Visible = False
            tlbBarraGenerica.tlbImprimir.Visible = False
            tlbBarraGenerica.tlbSalir.Enabled = True
            tlbBarraGenerica.tlbExportarAExcel.Visible = True
            tlbBarraGenerica.tlbExportarAExcel.Enabled = False
            tlbBarraGenerica.TlbCrearPdf.Visible = False
            tlbBarraGenerica.TlbCrearPdf.Enabled = False
            tlbBarraGenerica.tlbGenerarRecibos.Visible = False

            ds.EnforceConstraints = False
            ' clCab receives the open connection and the user id and raises DespuesFPulsado, which
            ' drives saving (key 1) and closing (key 8).
            clCab = New clCabLin(Me, "Marcar recibos como devueltos de banco", bdTaltatecSocios, False, "", "", "", "AP.DEVOLUCIONRECIBOS", dsc.idUsuario)
            clCab.Estado = "Introduzca Datos"
            RedibujaBarraGenerica(tlbBarraGenerica.tbGenerico)
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub frmDevolucionRecibos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        bdTaltatecSocios.Dispose()
    End Sub

    ''' <summary>
    ''' On F1 all marked rows are written through an Entity Framework context and committed by one
    ''' SaveChanges at the end, so either the whole batch is sent or, if a lookup throws first, none
    ''' of it is.
    ''' </summary>
    Private Sub clCab_DespuesFPulsado(Tecla As String) Handles clCab.DespuesFPulsado
        Select Case Tecla
            Case "1"
                Dim NumeroRecibos As Integer
                ' Commits any cell still being edited so its Devolver value reaches the table
                ' before the loop reads it.
                TDRejilla.UpdateData()
                Dim bd As New BBDDTaltatecSocios.asajasociosEntities(Utilidades.Conectar(dcn.BasesDatos(0)))
                Dim idenumagregarecibosdevueltos As Integer
                Dim idficheroafu As Integer
                ' First throws if no enumeration has this code, which stops the save before
                ' anything is added.
                idenumagregarecibosdevueltos = (From e In bd.enumeraciones Where e.Codigo = "MOVREC.DEVBAN" Select e).First.idenumeracion
                ' Stores the file read earlier and returns its id, which links every movement
                ' created below to that file.
                idficheroafu = GuardaFicheroenBD(dcn.BasesDatos(0), NombreFichero, "DEVSEPA1914", "FICHERO DE DEVOLUCION DE RECIBOS")
                For Each fila In ds.Tables("recibos").Rows
                    If fila("Devolver") = True Then
                        NumeroRecibos += 1
                        Dim cau As String = fila("CodigoMotivo")
                        ' CodigoMotivo holds the full "CAUDEV.xxxx" code built while reading;
                        ' First throws when a marked row has a code not found here.
                        Dim miid As Integer = (From e In bd.enumeraciones Where e.Codigo = cau Select e).First.idenumeracion
                        Dim recibodev = fila("NumeroRecibo").ToString
                        Dim movrec As New BBDDTaltatecSocios.movimientosrecibos
                        movrec.CodigoRecibo = recibodev
                        movrec.idTipoMovimiento = idenumagregarecibosdevueltos
                        movrec.Detalles = "CAUSA DEVOLUCIÓN: " & fila("Motivo").ToString
                        movrec.FechaMovimiento = Now
                        movrec.FechaValor = fila("FechaDevolucion")
                        movrec.Observaciones = ""
                        movrec.idUsuario = dsc.idUsuario
                        movrec.idenumasociado = miid
                        movrec.idFicheroAsociado = idficheroafu
                        bd.AddTomovimientosrecibos(movrec)
                        ' Besides the new movement, the receipt itself records the return as its
                        ' latest economic movement, dated with the return date from the file; that
                        ' same field is what the open handler checks to flag receipts already
                        ' returned.
                        Dim recu = (From r In bd.recibos Where r.CodigoRecibo = recibodev Select r).First
                        recu.idUltimoMovimientoEconomico = idenumagregarecibosdevueltos
                        recu.FechaUltimoMovimientoEconomico = fila("FechaDevolucion")
                        recu.idUltimoEnumAsociadoEconomico = miid
                    End If
                Next
                bd.SaveChanges()
                MsgBox("Se han marcado como devueltos " & NumeroRecibos.ToString & " recibos.", MsgBoxStyle.Information, "Recibos devueltos")
                Me.Close()
            Case "8"
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Shrinks the toolbar and its parent to fit the visible buttons, e.g. 4 visible buttons 24
    ''' wide give 24 * 4 + 10 = 106.
    ''' </summary>
    Public Shared Sub RedibujaBarraGenerica(ByVal BarraHerramientas As ToolBar)
        Try
            Dim NumeroBotonesVisibles As Integer
            'Obtener el numero de botones visibles
            For Each Boton As ToolBarButton In BarraHerramientas.Buttons

                If Boton.Visible Then
                    NumeroBotonesVisibles += 1
                End If
            Next
            'Ajustar el ancho de la barra al necesario
            BarraHerramientas.Width = BarraHerramientas.ButtonSize.Width * NumeroBotonesVisibles + 10
            BarraHerramientas.Parent.Width = BarraHerramientas.Width
        Catch ex As Exception
            MsgBox(ex.Message() & ". En Redibujabarragenerica" & vbCrLf & ex.StackTrace())
        End Try
    End Sub

    ''' <summary>
    ''' An empty box clears the filter; otherwise the typed text is searched in four text columns at
    ''' once.
    ''' </summary>
    Private Sub tbBusqueda_TextChanged(sender As Object, e As EventArgs) Handles tbBusqueda.TextChanged
        If tbBusqueda.Text = "" Then
            dv.RowFilter = ""
        Else
            dv.RowFilter = ObtieneFiltro(New String() {"RazonSocial", "CodigoEntidad", "Motivo", "Incidencias"}, tbBusqueda.Text)
        End If
    End Sub

    ''' <summary>
    ''' Builds a DataView filter that ORs a LIKE test per field; wildcard characters and brackets in
    ''' the text are wrapped in brackets and quotes doubled so they match literally. For fields
    ''' {"A","B"} and text "5%" the result is " (A like '%5[%]%' OR B like '%5[%]%')". Substring(4)
    ''' removes the leading " OR "; an empty field list makes it throw.
    ''' </summary>
    Function ObtieneFiltro(ByVal Campos() As String, ByVal Busqueda As String) As String
        Try
            Dim miCadena As String = ""
            For Each campo In Campos
                miCadena &= " OR " & campo & " like '%" & System.Text.RegularExpressions.Regex.Replace(Busqueda, "[\[\]\*%]", "[$0]").Replace("'", "''") & "%'"
            Next

            Return " (" & miCadena.Substring(4) & ")"
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Sub tlbBarraGenerica_ButtonClick(sender As Object, e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbBarraGenerica.ButtonClick
        Try
            ' Only the open and export buttons are handled here; saving goes through clCab's F1
            ' key.
            Select Case e.Button.Name.ToUpper
                Case "TLBABRIR"
                    Dim dlg As New OpenFileDialog()
                    dlg.Filter = "Todos los archivos|*.*"
                    dlg.ShowDialog()

                    ' FileName stays empty when the dialog is cancelled, so nothing is cleared or
                    ' read.
                    If dlg.FileName <> "" Then
                        NombreFichero = dlg.FileName
                        ' Rows from any earlier file are discarded; if reading then fails, the
                        ' rows added before the error remain while totals and buttons are left
                        ' unchanged.
                        ds.Tables("recibos").Rows.Clear()
                        Dim idagregarecibo As Integer
                        Dim row As DataRow
                        Dim TotalRecibosLeidos As Integer
                        Dim TotalImporteLeido As Double

                        ' Id of the returned-by-bank movement type, used below to detect receipts
                        ' already returned.
                        idagregarecibo = (LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "Codigo='MOVREC.DEVBAN'", "", 0, False, True, Nothing)("idenumeracion"))

                        Dim lector As IO.TextReader = IO.File.OpenText(dlg.FileName)
                        Dim linea As String = Nothing
                        Dim FechaRemesa As Date
                        Dim reciboexistente As DataRow
                        Dim row2 As DataRow
                        Try
                            linea = lector.ReadLine()
                            While Not linea Is Nothing
                                ' Records are picked by their first two characters; a line shorter
                                ' than two characters throws and ends reading with the offending
                                ' line shown.
                                Select Case linea.Substring(0, 2)
                                    Case "22", "12"
                                        ' Header records give the date (year at 45, month at 49,
                                        ' day at 51) used as the return date of every following
                                        ' receipt record until the next header; records before any
                                        ' header get the default Date.
                                        FechaRemesa = New Date(Integer.Parse(linea.Substring(45, 4)) _
                                                               , Integer.Parse(linea.Substring(49, 2)), Integer.Parse(linea.Substring(51, 2)))
                                    Case "23", "13"
                                        row = ds.Tables("recibos").NewRow
                                        ' Receipt code is four characters at 10 joined by a dash
                                        ' to the trimmed ten characters at 14, e.g. "2023" and
                                        ' "000123    " give "2023-000123".
                                        row("NumeroRecibo") = linea.Substring(10, 4) & "-" & linea.Substring(14, 10).Trim
                                        ' The eleven digits are cents, so "00000012345" becomes
                                        ' 123.45.
                                        row("Importe") = Double.Parse(linea.Substring(88, 11)) / 100
                                        row("FechaDevolucion") = FechaRemesa
                                        row("FechaEnvio") = New Date(Integer.Parse(linea.Substring(585, 4)) _
                                                               , Integer.Parse(linea.Substring(589, 2)), Integer.Parse(linea.Substring(591, 2)))
                                        row("Incidencias") = ""
                                        ' Looks up the receipt by code; when found, the checks
                                        ' below each clear Devolver, and each later failing check
                                        ' overwrites Incidencias, so only the last problem found
                                        ' is shown.
                                        reciboexistente = clFuncionesGenericas.LeeRegistroMySQL(bdTaltatecSocios, "Recibos", "CodigoRecibo='" & MySqlHelper.EscapeString(row("NumeroRecibo").ToString) & "'", "", 0, False, True, Nothing)
                                        If reciboexistente Is Nothing Then
                                            row("RazonSocial") = linea.Substring(118, 70)
                                            row("Incidencias") = "Recibo no encontrado en la B.D."
                                            row("Devolver") = False
                                        Else
                                            row("RazonSocial") = reciboexistente("RazonSocial")
                                            row("Incidencias") = ""
                                            row("CodigoEntidad") = reciboexistente("CodigoEntidad")
                                            row("Devolver") = True
                                            ' Both amounts are rounded to two decimals so tiny
                                            ' floating-point differences do not count as a
                                            ' mismatch.
                                            If Math.Round(row("Importe"), 2) <> Math.Round(reciboexistente("Importe"), 2) Then
                                                row("Incidencias") = "Importe del recibo actual diferente " & row("Importe").ToString
                                                row("Devolver") = False
                                            End If

                                            If reciboexistente("FechaPago") IsNot DBNull.Value Then
                                                row("Incidencias") = "El recibo ya está marcado como pagado"
                                                row("Devolver") = False
                                            End If
                                            If reciboexistente("FechaAnulacion") IsNot DBNull.Value Then
                                                row("Incidencias") = "El recibo está anulado"
                                                row("Devolver") = False
                                            End If
                                            If reciboexistente("idUltimoMovimientoEconomico") = idagregarecibo Then
                                                row("Incidencias") = "El recibo ya está marcado como devuelto"
                                                row("Devolver") = False
                                            End If
                                        End If
                                        ' The four-character reason at 581 is looked up as an
                                        ' enumeration "CAUDEV." code; an unknown reason is
                                        ' appended to any earlier incidence and also clears
                                        ' Devolver.
                                        row2 = clFuncionesGenericas.LeeRegistroMySQL(bdTaltatecSocios, "enumeraciones", "codigo='CAUDEV." & MySqlHelper.EscapeString(linea.Substring(581, 4)) & "'", "", 0, False, True, Nothing)
                                        If row2 Is Nothing Then
                                            row("Incidencias") &= "Motivo " & linea.Substring(581, 4) & " desconocido"
                                            row("CodigoMotivo") = ""
                                            row("Devolver") = False
                                        Else
                                            row("Motivo") = row2("descripcion")
                                            row("CodigoMotivo") = "CAUDEV." & linea.Substring(581, 4)
                                        End If
                                        ' Trimmed so a row whose checks all passed ends with
                                        ' exactly "", which the marking code compares against.
                                        row("incidencias") = row("incidencias").ToString.Trim
                                        ds.Tables("recibos").Rows.Add(row)
                                        TotalRecibosLeidos += 1
                                        TotalImporteLeido += row("Importe")
                                End Select
                                linea = lector.ReadLine
                            End While
                            lector.Close()
                            tlbBarraGenerica.tlbAlmacenar.Enabled = True
                            tlbBarraGenerica.tlbExportarAExcel.Enabled = True
                            neTotalImporte.Value = TotalImporteLeido
                            neNumeroRecibos.Value = TotalRecibosLeidos
                        Catch ex As Exception
                            ' The reader is closed here too, ignoring any error from that, before
                            ' the error is reported.
                            Try
                                lector.Close()
                            Catch ex2 As Exception
                            End Try

                            MsgBox(ex.Message & vbCrLf & "Linea: " & vbCrLf & linea, MsgBoxStyle.Exclamation, "Error")
                        End Try
                    End If
                ' Exports only the rows marked to be returned: a copy of the table is filtered and
                ' put into a new workbook.
                Case "TLBEXPORTARAEXCEL"
                    Dim dt As DataTable
                    Dim dttmp As DataTable
                    ' Commits the cell being edited so the copy includes the latest marks.
                    TDRejilla.UpdateData()
                    dt = CType(TDRejilla.DataSource.table, DataTable)
                    dttmp = dt.Copy()
                    ' Rows are removed from the end backwards so removing one does not shift the
                    ' indexes still to be visited.
                    For i = dttmp.Rows.Count - 1 To 0 Step -1
                        Dim row = dttmp.Rows(i)
                        If row("Devolver") = False Then
                            dttmp.Rows.Remove(row)
                        End If
                    Next
                    Dim wb As New XLWorkbook
                    wb.AddWorksheet(dttmp)
                    ' Receives the workbook of marked rows together with the grid's full table.
                    ExportarAExcel(wb, CType(TDRejilla.DataSource.table, DataTable), dcn, dsc)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Runs before a grid cell is edited; only the Devolver column is checked.
    ''' </summary>
    Private Sub TDRejilla_AntesEditarColumna(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.C1DataColumn, ByRef Cancelar As Boolean) Handles TDRejilla.AntesEditarColumna
        Dim CampoAModificar As String = e.DataField.ToUpper

        If CampoAModificar = "DEVOLVER" Then
            ' When the row has incidences and the cell already holds True, it is reset to False
            ' and the edit is cancelled.
            If Not TDRejilla.Columns("Incidencias").Text = "" And TDRejilla.Columns("Devolver").Value = True Then
                TDRejilla.Columns("Devolver").Value = False
                Cancelar = True
                MsgBox("No se pueden devolver recibos con incidencias", MsgBoxStyle.Exclamation, "Error")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears every row, including rows hidden by the search filter, because it walks the table
    ''' rather than the view.
    ''' </summary>
    Private Sub btDesmarcar_Click(sender As Object, e As EventArgs) Handles btDesmarcar.Click
        If ds.Tables.Contains("recibos") Then
            For Each fila In ds.Tables("recibos").Rows
                fila("Devolver") = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Marks every row, filtered out or not, but only those without incidences, matching the rule
    ''' the grid enforces.
    ''' </summary>
    Private Sub btMarcar_Click(sender As Object, e As EventArgs) Handles btMarcar.Click
        If ds.Tables.Contains("recibos") Then
            For Each fila In ds.Tables("recibos").Rows
                If fila("Incidencias") = "" Then
                    fila("Devolver") = True
                End If
            Next
        End If
    End Sub
End Class
