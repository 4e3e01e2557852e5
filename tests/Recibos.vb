Imports System.IO
Imports System.IO.Compression
Imports MySql.Data.MySqlClient
Imports ProcesosClienteTaltatecSocios

''' <summary>Test data and grid work of the receipts jobs' tests.</summary>
Public Module DatosRecibos

    ''' <summary>socios.sql plus recibos.sql, the receipts jobs' data.</summary>
    Public Sub CargaDatosRecibos()
        ' The database is reset first, so recibos.sql always loads on fresh data and its rows
        ' never pile up across tests.
        ReiniciaBaseDatos()
        ' AllowUserVariables lets Connector/NET send @variables in the script to the server
        ' instead of treating them as missing parameters.
        Using cn As New MySqlConnection("server=127.0.0.1;port=" & Puerto & ";database=asajasocios;user id=socios;password=socios;SslMode=None;AllowUserVariables=True;CharSet=utf8mb4")
            cn.Open()
            Call New MySqlScript(cn, File.ReadAllText(Path.Combine(Raiz, "tests", "datos", "recibos.sql"))).Execute()
        End Using
        ' Files the screens open (Process.Start) would go to xdg-open, which with no desktop falls back on
        ' a console browser.
        Environment.SetEnvironmentVariable("BROWSER", "true")
    End Sub

    ''' <summary>The rows the screen's grid holds.</summary>
    Public Function Filas(ByVal Rejilla As DataGridView) As IEnumerable(Of DataRow)
        ' The grid must be bound to a DataView, or the cast throws. Rows come from the view's
        ' whole table, so they include rows the view filters out and follow table order, not the
        ' grid's sort.
        Return CType(Rejilla.DataSource, DataView).Table.Rows.Cast(Of DataRow)
    End Function

    ''' <summary>Ticks or unticks (space bar) the check box Columna of the row whose Clave column holds Valor.</summary>
    Public Sub Marca(ByVal a As Anfitrion, ByVal Rejilla As DataGridView, ByVal Clave As String, ByVal Valor As String, ByVal Columna As String)
        ' Focus goes to the grid first so that the space bar lands on it.
        Rejilla.Focus()
        ' Matching uses Contains, so Valor may be only part of the key (a farm name inside a
        ' concept, for instance), and the first matching row wins. First throws if no row matches.
        Dim Fila = Rejilla.Rows.Cast(Of DataGridViewRow).First(Function(r) CType(r.DataBoundItem, DataRowView)(Clave).ToString.Contains(Valor))
        ' The column is found by its bound DataPropertyName, so Columna names the DataTable
        ' column, not the header.
        Rejilla.CurrentCell = Fila.Cells(Rejilla.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.DataPropertyName = Columna).Index)
        ' On a check box cell the space bar flips the value, so a second Marca on the same row
        ' restores it.
        a.Pulsa(Keys.Space)
    End Sub

    ''' <summary>The newest file of the temp folder with that extension written since Desde.</summary>
    Public Function FicheroTemporal(ByVal Extension As String, ByVal Desde As Date) As String
        ' Callers pass a time one second before the action to allow for coarse write times.
        ' Returns Nothing when no file qualifies.
        Return New DirectoryInfo(Path.GetTempPath).GetFiles("*." & Extension).Where(Function(x) x.LastWriteTime >= Desde).
            OrderByDescending(Function(x) x.LastWriteTime).Select(Function(x) x.FullName).FirstOrDefault
    End Function

End Module

''' <summary>
''' The receipts jobs, each screen opened as the host opens it and worked as a user works it, on
''' socios.sql plus recibos.sql; then the rules they rest on (instalments and fee differences of
''' GeneraRecibos, the bank's return file). Receipt generation is in RecibosSocios.vb.
''' </summary>
Public Class Recibos
    Implements IDisposable

    Private ReadOnly a As New Anfitrion
    Private ReadOnly d As New Dialogos

    ''' <summary>
    ''' Each test reloads the receipts data, so what one test changes in receipts never reaches
    ''' another.
    ''' </summary>
    Public Sub New()
        CargaDatosRecibos()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        a.Dispose()
    End Sub

    ''' <summary>Last movement of a receipt: type, value date and detail.</summary>
    Friend Shared Function UltimoMovimiento(ByVal Recibo As String) As String
        ' The newest movement is the one with the highest idmovimiento. The result reads like
        ' MOVREC.DEVBAN|2026-03-10|detail.
        Return Valor("select concat(e.Codigo, '|', date(m.FechaValor), '|', m.Detalles) from movimientosrecibos m join enumeraciones e on e.idenumeracion=m.idTipoMovimiento where m.CodigoRecibo='" & Recibo & "' order by m.idmovimiento desc limit 1").ToString
    End Function

    ''' <summary>A receipt's last economic movement and its date, its payment and cancellation dates.</summary>
    Friend Shared Function EstadoRecibo(ByVal Recibo As String) As String
        ' ifnull turns missing payment and cancellation dates into empty fields, so an unpaid,
        ' live receipt ends in two bars, as in MOVREC.DEVBAN|2026-03-10||.
        Return Valor("select concat(e.Codigo, '|', date(r.FechaUltimoMovimientoEconomico), '|', ifnull(date(r.FechaPago), ''), '|', ifnull(date(r.FechaAnulacion), '')) from recibos r join enumeraciones e on e.idenumeracion=r.idUltimoMovimientoEconomico where r.CodigoRecibo='" & Recibo & "'").ToString
    End Function

    <Fact>
    Public Sub EnvioABanco_EscribeElFicheroSepaYMarcaLosEnviados()
        Dim f = a.Abre(Of frmEnvioRecibosABanco)()
        ' Only CU26-000005 and CU26-000006 are offered for sending. They are sorted before the
        ' comparison because grid order is not asserted.
        Assert.Equal({"CU26-000005", "CU26-000006"}, Filas(f.TDRejilla).Select(Function(r) r("CodigoRecibo").ToString).OrderBy(Function(x) x))
        ' Both rows start ticked, so this space bar unticks CU26-000006. That is why it stays out
        ' of the file and keeps its MOVREC.GR state below.
        Marca(a, f.TDRejilla, "CodigoRecibo", "CU26-000006", "Enviar")
        a.Escribe("N-E:Presentador", "ASOCIACION")
        f.Fecha.Value = #3/20/2026#
        Dim Fichero = Path.Combine(Path.GetTempPath, "remesa-recibos.xml")
        File.Delete(Fichero)
        ' The file dialog raised by F1 is answered with Fichero, which was deleted just before, so
        ' the read below can only see this run's output.
        d.Luego(Sub(m) Dialogos.Fichero(m, Fichero)).Ejecuta(Sub() a.Pulsa(Keys.F1))
        Dim Xml = File.ReadAllText(Fichero)
        ' The SEPA end-to-end id is the receipt code without its hyphen: CU26-000005 becomes
        ' CU26000005.
        Assert.Contains("<EndToEndId>CU26000005</EndToEndId>", Xml)
        Assert.Contains("<InstdAmt Ccy=""EUR"">30.00</InstdAmt>", Xml)
        Assert.Contains("<ReqdColltnDt>2026-03-20</ReqdColltnDt>", Xml)
        Assert.DoesNotContain("CU26000006", Xml)
        Assert.Equal("remesa-recibos.xml|TIPFIC.SEPA1914", Valor("select concat(f.NombreFichero, '|', e.Codigo) from ficheros f join enumeraciones e on e.idenumeracion=f.idTipo"))
        ' Sending both adds a MOVREC.EC movement and sets it as the receipt's last economic
        ' movement, so both helpers see it.
        Assert.StartsWith("MOVREC.EC|", UltimoMovimiento("CU26-000005"))
        Assert.StartsWith("MOVREC.EC|", EstadoRecibo("CU26-000005"))
        Assert.StartsWith("MOVREC.GR|", EstadoRecibo("CU26-000006"))
        ' Saving closes the screen.
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub DevolucionRecibos_GuardaElFicheroYDevuelveLosMarcados()
        Dim f = a.Abre(Of frmDevolucionRecibos)()
        ' The bank's return file is loaded through the open dialog before anything is stored.
        d.Luego(Sub(m) Dialogos.Fichero(m, Path.Combine(Raiz, "tests", "datos", "devolucion.txt"))).Ejecuta(Sub() a.PulsaBoton("tlbAbrir"))
        ' Only lines ticked Devolver are stored. In this file that is CU26-000001 alone, as
        ' FicheroDevolucion_LeeCadaReciboConSusIncidencias shows, hence the count of 1.
        d.Ejecuta(Sub() a.PulsaBoton("tlbAlmacenar"))
        Assert.Contains(d.Vistos, Function(t) t.Contains("Se han marcado como devueltos 1 recibos."))
        ' The movement's value date is the return date read from the file, and its detail carries
        ' the reason text.
        Assert.Equal("MOVREC.DEVBAN|2026-03-10|CAUSA DEVOLUCIÓN: SALDO INSUFICIENTE", UltimoMovimiento("CU26-000001"))
        ' The stored file is linked to the movement through idFicheroAsociado and typed
        ' TIPFIC.DEVSEPA1914.
        Assert.Equal("devolucion.txt|TIPFIC.DEVSEPA1914", Valor("select concat(f.NombreFichero, '|', e.Codigo) from movimientosrecibos m join ficheros f on f.idFichero=m.idFicheroAsociado join enumeraciones e on e.idenumeracion=f.idTipo where m.CodigoRecibo='CU26-000001' and m.idFicheroAsociado is not null"))
        Assert.Equal("MOVREC.DEVBAN|2026-03-10||", EstadoRecibo("CU26-000001"))
        ' The reason code from the receipt's file line is kept as its last economic enumeration.
        Assert.Equal("CAUDEV.AM04", Valor("select e.Codigo from recibos r join enumeraciones e on e.idenumeracion=r.idUltimoEnumAsociadoEconomico where r.CodigoRecibo='CU26-000001'"))
        ' CU26-000005, whose line has a different amount, stays as generated.
        Assert.StartsWith("MOVREC.GR|", EstadoRecibo("CU26-000005"))
    End Sub

    <Fact>
    Public Sub PasarAlCobro_VuelveAlCobroLosDevueltosMarcados()
        Dim f = a.Abre(Of frmPasarAlCobro)()
        ' This unticks CU26-000003, so only CU26-000002 goes back to collection, while CU26-000003
        ' keeps its return movement.
        Marca(a, f.TDRejilla, "CodigoRecibo", "CU26-000003", "Marcar")
        f.Fecha.Value = #4/1/2026#
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        Assert.Equal("MOVREC.PASCOB|2026-04-01|PASADO DE NUEVO AL COBRO", UltimoMovimiento("CU26-000002"))
        Assert.Equal("MOVREC.PASCOB|2026-04-01||", EstadoRecibo("CU26-000002"))
        Assert.StartsWith("MOVREC.DEVBAN|", UltimoMovimiento("CU26-000003"))
        ' Unlike the return screen, this save shows no message at all.
        Assert.Empty(d.Vistos)
    End Sub

    <Fact>
    Public Sub CobrosDirectosPendientes_MarcaPendientesLosCobrosDirectos()
        Dim f = a.Abre(Of frmPonerCobrosDirectosPendientes)()
        ' Single also proves that CU26-000004 is the only direct-payment receipt offered.
        Assert.Equal("CU26-000004", Filas(f.TDRejilla).Single()("CodigoRecibo"))
        f.Fecha.Value = #4/2/2026#
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        Assert.Equal("MOVREC.CDPP|2026-04-02|COBRO DIRECTO PENDIENTE DE PAGO", UltimoMovimiento("CU26-000004"))
        Assert.Equal("MOVREC.CDPP|2026-04-02||", EstadoRecibo("CU26-000004"))
        Assert.Empty(d.Vistos)
    End Sub

    <Fact>
    Public Sub RecibosPagados_MarcaPagadosLosEnviadosEntreFechas()
        Dim f = a.Abre(Of frmPonerRecibosPagados)()
        ' Only the end date is set; the start keeps the screen's own value.
        f.FechaFin.Value = #12/31/2026#
        d.Ejecuta(Sub() a.PulsaBoton("tlbSeleccionarRecibos"))
        Assert.Equal("CU26-000001", Filas(f.TDRejilla).Single()("CodigoRecibo"))
        f.Fecha.Value = #4/15/2026#
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        Assert.Equal("MOVREC.PAG|2026-04-15|PAGADO", UltimoMovimiento("CU26-000001"))
        ' Paying sets FechaPago to the chosen date, so the third field fills while the
        ' cancellation field stays empty.
        Assert.Equal("MOVREC.PAG|2026-04-15|2026-04-15|", EstadoRecibo("CU26-000001"))
        Assert.Empty(d.Vistos)
    End Sub

    <Fact>
    Public Sub BajaSocios_DaDeBajaALosMorososYAnulaSusRecibos()
        Dim f = a.Abre(Of frmBajaSocios)()
        f.FechaEfectoInicial.Value = #1/1/2026#
        f.FechaEfectoFinal.Value = #12/31/2026#
        ' With Minimo at 2 and the whole of 2026 as effect range, only E-000002 is selected.
        f.Minimo.Value = 2
        d.Ejecuta(Sub() a.PulsaBoton("tlbSeleccionarRecibos"))
        Assert.Equal("E-000002", Filas(f.TDRejilla).Single()("CodigoEntidad"))
        f.FechaBaja.Value = #6/30/2026#
        d.Ejecuta(Sub() a.Pulsa(Keys.F1))
        Assert.Contains(d.Vistos, Function(t) t.Contains("Se han dado de baja 1 socios."))
        ' The leaving date is the chosen FechaBaja and the cause is CAUBAJ.IMPAGO, with a matching
        ' history entry below.
        Assert.Equal("2026-06-30|CAUBAJ.IMPAGO", Valor("select concat(date(s.FechaBaja), '|', e.Codigo) from entidades s join enumeraciones e on e.idenumeracion=s.idCausaBaja where CodigoEntidad='E-000002'"))
        Assert.Equal("TIPHIS.BAJA|Causa: IMPAGO DE CUOTAS", Valor("select concat(e.Codigo, '|', h.Detalle) from historicoentidades h join enumeraciones e on e.idenumeracion=h.idTipo where h.CodigoEntidad='E-000002'"))
        ' Both of this member's receipts are cancelled on the leaving date: CU26-000002, already
        ' returned, and CU26-000006, only generated. Cancelling fills the fourth field of
        ' EstadoRecibo.
        For Each Recibo In {"CU26-000002", "CU26-000006"}
            Assert.Equal("MOVREC.ANUREC|2026-06-30||2026-06-30", EstadoRecibo(Recibo))
            Assert.StartsWith("MOVREC.ANUREC|2026-06-30|", UltimoMovimiento(Recibo))
        Next
        ' The other member is untouched: no leaving date, and CU26-000001 is still in the sent
        ' state.
        Assert.Equal(DBNull.Value, Valor("select FechaBaja from entidades where CodigoEntidad='E-000001'"))
        Assert.StartsWith("MOVREC.EC|", EstadoRecibo("CU26-000001"))
    End Sub

    <Fact>
    Public Sub Exportaciones_LibroConLosMarcadosYPdfDeLaRejilla()
        Dim f = a.Abre(Of frmPasarAlCobro)()
        ' The same untick as in PasarAlCobro leaves CU26-000002 as the only ticked row, and the
        ' workbook holds only ticked rows.
        Marca(a, f.TDRejilla, "CodigoRecibo", "CU26-000003", "Marcar")
        Dim Desde = Now.AddSeconds(-1)
        d.Ejecuta(Sub() a.PulsaBoton("tlbExportarAExcel"))
        Using Libro As New ClosedXML.Excel.XLWorkbook(FicheroTemporal("xlsx", Desde))
            Dim Hoja = Libro.Worksheets.First
            ' The column is found by its header text in the first used row, so column order in the
            ' export does not matter.
            Dim Columna = Hoja.FirstRowUsed.CellsUsed.First(Function(c) c.GetString = "CodigoRecibo").Address.ColumnNumber
            ' Skip(1) drops the header cell.
            Assert.Equal({"CU26-000002"}, Hoja.Column(Columna).CellsUsed.Skip(1).Select(Function(c) c.GetString))
        End Using
        Dim Pdf = Path.Combine(Path.GetTempPath, "recibos-al-cobro.pdf")
        File.Delete(Pdf)
        d.Luego(Sub(m) Dialogos.Fichero(m, Pdf)).Ejecuta(Sub() a.PulsaBoton("TlbCrearPdf"))
        ' The PDF is checked only by its %PDF header.
        Assert.StartsWith("%PDF", File.ReadAllText(Pdf))
    End Sub

    <Fact>
    Public Sub ReciboaOdt_RellenaLaPlantillaRecibo()
        ' The .odt is found afterwards as the newest one in the temp folder written since this
        ' moment.
        Dim Desde = Now.AddSeconds(-1)
        Using cn = Conexion()
            d.Ejecuta(Sub() ProcesosClienteTaltatecSocios.ProcesosClienteTaltatecSocios.ReciboaOdt(cn, "CU26-000001"))
        End Using
        ' An .odt file is a zip archive, and the filled text lives in its content.xml entry.
        Using Odt = ZipFile.OpenRead(FicheroTemporal("odt", Desde)), r As New StreamReader(Odt.GetEntry("content.xml").Open)
            Dim Texto = r.ReadToEnd
            Assert.Contains("RECIBO CU26-000001", Texto)
            Assert.Contains("Socio: GARCIA LOPEZ JUAN (12345678Z)", Texto)
            ' The amount is written with a decimal comma, unlike the decimal point in the SEPA
            ' file.
            Assert.Contains("Importe: 48,00 EUR", Texto)
            Assert.Contains("Expedido en SEVILLA, a 01/02/2026", Texto)
        End Using
    End Sub

    <Fact>
    Public Sub GeneraRecibos_FraccionaPorPlazosFincasYDiferencias()
        Dim Propuestos = Function(FechaEfecto As Date)
                             ' FillSchema brings the table's keys and non-null rules. With
                             ' EnforceConstraints off, the proposed rows are not checked against
                             ' them.
                             Dim ds As New DataSet With {.EnforceConstraints = False}
                             Using cn = Conexion()
                                 Dim ad As New MySqlDataAdapter("select * from recibos", cn)
                                 ad.FillSchema(ds, SchemaType.Mapped, "recibos")
                                 ' GeneraRecibos fills these columns beside the table's own, so
                                 ' they must exist before the call.
                                 For Each c In {"Advertencia", "Generar"}
                                     ds.Tables("recibos").Columns.Add(c, GetType(Boolean))
                                 Next
                                 For Each c In {"NumeroSocio", "FormaPago"}
                                     ds.Tables("recibos").Columns.Add(c, GetType(String))
                                 Next
                                 ds.Tables("recibos").Columns.Add("FechaAlta", GetType(Date))
                                 ' Every run passes the year 2026, the effect date being tried, an
                                 ' empty string and 1.
                                 d.Ejecuta(Sub() ProcesosClienteTaltatecSocios.ProcesosClienteTaltatecSocios.GeneraRecibos(a, cn, ds, 2026, FechaEfecto, "", 1))
                             End Using
                             ' Each proposal is flattened to entity|months|amount|warning|concept
                             ' and sorted, so the order in which proposals are produced does not
                             ' matter.
                             Return ds.Tables("recibos").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r("CodigoEntidad"), r("MesInicial") & "-" & r("MesFinal"), CDec(r("Importe")).ToString("0.00"), r("Advertencia"), r("Concepto"))).OrderBy(Function(x) x)
                         End Function
        ' At 10 May, E-000005 gets one receipt per farm (60.00 and 90.00) and E-000004 the second
        ' quarter (months 4-6). E-000006 gets the first half with a warning, and E-000001 only a
        ' 12.00 difference for more hectares.
        Assert.Equal({"E-000001|1-12|12.00|True|DIFERENCIA POR AUMENTO DE Has. CUOTA 2026 10 Has Frutal, 2 Has Dehesa",
                      "E-000004|4-6|30.00|False|CUOTA 2026 2º Trimestre ",
                      "E-000005|1-12|60.00|False|CUOTA 2026 4 Has Dehesa Finca: HUERTA BAJA",
                      "E-000005|1-12|90.00|False|CUOTA 2026 20 Has Frutal Finca: CORTIJO ALTO",
                      "E-000006|1-6|45.00|True|CUOTA 2026 1º Semestre "}, Propuestos(#5/10/2026#))
        ' Billed for the first time in December, the member who joined this year pays the yearly fee once.
        Assert.Equal({"E-000006|1-6|30.00|False|CUOTA 2026 1º Semestre ", "E-000006|7-12|30.00|False|CUOTA 2026 2º Semestre "},
                     Propuestos(#12/10/2026#).Where(Function(x) x.StartsWith("E-000006")))
        ' Neither run raises a message.
        Assert.Empty(d.Vistos)
    End Sub

    <Fact>
    Public Sub FicheroDevolucion_LeeCadaReciboConSusIncidencias()
        Dim f = a.Abre(Of frmDevolucionRecibos)()
        d.Luego(Sub(m) Dialogos.Fichero(m, Path.Combine(Raiz, "tests", "datos", "devolucion.txt"))).Ejecuta(Sub() a.PulsaBoton("tlbAbrir"))
        ' Dates are formatted explicitly so the comparison does not depend on culture.
        Dim Leidos = Filas(f.TDRejilla).Select(Function(r) String.Join("|", r("NumeroRecibo"), r("Importe"), CDate(r("FechaEnvio")).ToString("yyyy-MM-dd"), CDate(r("FechaDevolucion")).ToString("yyyy-MM-dd"), r("CodigoMotivo"), r("Devolver"), r("Incidencias")))
        ' Each line is checked against the database. CU26-000001 is clean and ticked; CU26-000002
        ' is already returned; CU26-000005 has another amount; CU26-000099 is unknown and so is
        ' its reason. Only the clean line is ticked.
        Assert.Equal({"CU26-000001|48|2026-02-05|2026-03-10|CAUDEV.AM04|True|",
                      "CU26-000002|60|2026-02-05|2026-03-10|CAUDEV.MD06|False|El recibo ya está marcado como devuelto",
                      "CU26-000005|35|2026-03-01|2026-03-10|CAUDEV.AC04|False|Importe del recibo actual diferente 35",
                      "CU26-000099|25|2026-02-05|2026-03-10||False|Recibo no encontrado en la B.D.Motivo XX99 desconocido"}, Leidos)
        ' The count and total cover all four lines, incidences included: 48 + 60 + 35 + 25 = 168.
        Assert.Equal(4, f.neNumeroRecibos.Value)
        Assert.Equal(168.0, f.neTotalImporte.Value)
        ' Unticking everything and then ticking everything still leaves the lines with incidences
        ' unticked.
        f.btDesmarcar.PerformClick()
        f.btMarcar.PerformClick()
        Assert.Equal({True, False, False, False}, Filas(f.TDRejilla).Select(Function(r) CBool(r("Devolver"))))
        ' A line with incidences is refused when ticked.
        d.Ejecuta(Sub() Marca(a, f.TDRejilla, "NumeroRecibo", "CU26-000005", "Devolver"))
        Assert.Contains(d.Vistos, Function(t) t.Contains("No se pueden devolver recibos con incidencias"))
        ' The refused tick leaves every value as it was.
        Assert.Equal({True, False, False, False}, Filas(f.TDRejilla).Select(Function(r) CBool(r("Devolver"))))
    End Sub

    <Fact>
    Public Sub Recibo_MuestraUnReciboConSusMovimientosYRechazaUnCodigoQueNoExiste()
        Dim f = a.Abre(Of frmRecibos)()
        ' An unknown code gives a message and leaves the header state at S/I.
        d.Ejecuta(Sub() a.Escribe("CodigoRecibo", "CU26-000099"))
        Assert.Contains(d.Vistos, Function(t) t.Contains("No existe el recibo CU26-000099"))
        Assert.Equal("S/I", f.clCab.Estado)
        a.Escribe("CodigoRecibo", "CU26-000002")
        Assert.Equal("EXISTE", f.clCab.Estado)
        Assert.Equal("DEVUELTO POR EL BANCO", a.Campo("N-E:UltimoMovimientoEconomico").Text)
        ' CU26-000002 has three movements in the loaded data.
        Assert.Equal(3, f.clCab.dsDatos.Tables("movimientosrecibos").Rows.Count)
    End Sub

End Class
